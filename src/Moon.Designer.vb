<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Moon
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Moon))
        Me.moon100 = New System.Windows.Forms.TextBox()
        Me.moon089 = New System.Windows.Forms.TextBox()
        Me.moon079 = New System.Windows.Forms.TextBox()
        Me.moon069 = New System.Windows.Forms.TextBox()
        Me.moon059 = New System.Windows.Forms.TextBox()
        Me.moon049 = New System.Windows.Forms.TextBox()
        Me.moon039 = New System.Windows.Forms.TextBox()
        Me.moon029 = New System.Windows.Forms.TextBox()
        Me.moon019 = New System.Windows.Forms.TextBox()
        Me.moon009 = New System.Windows.Forms.TextBox()
        Me.Lbl_moon100 = New System.Windows.Forms.Label()
        Me.Lbl_moon100Info = New System.Windows.Forms.Label()
        Me.Lbl_moon089Info = New System.Windows.Forms.Label()
        Me.Lbl_moon079Info = New System.Windows.Forms.Label()
        Me.Lbl_moon069Info = New System.Windows.Forms.Label()
        Me.Lbl_moon059Info = New System.Windows.Forms.Label()
        Me.Lbl_moon049Info = New System.Windows.Forms.Label()
        Me.Lbl_moon039Info = New System.Windows.Forms.Label()
        Me.Lbl_moon029Info = New System.Windows.Forms.Label()
        Me.Lbl_moon019Info = New System.Windows.Forms.Label()
        Me.Lbl_moon009Info = New System.Windows.Forms.Label()
        Me.Bot_schreiben_moon = New System.Windows.Forms.Button()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLbl1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLblZeit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusActObs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Lbl_obscode = New System.Windows.Forms.Label()
        Me.Lbl_obs = New System.Windows.Forms.Label()
        Me.Lbl_observatory = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Lbl_eclipse = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'moon100
        '
        Me.moon100.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.moon100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.moon100.ForeColor = System.Drawing.SystemColors.Window
        Me.moon100.Location = New System.Drawing.Point(270, 103)
        Me.moon100.Name = "moon100"
        Me.moon100.Size = New System.Drawing.Size(100, 20)
        Me.moon100.TabIndex = 0
        '
        'moon089
        '
        Me.moon089.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.moon089.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.moon089.ForeColor = System.Drawing.SystemColors.Window
        Me.moon089.Location = New System.Drawing.Point(270, 143)
        Me.moon089.Name = "moon089"
        Me.moon089.Size = New System.Drawing.Size(100, 20)
        Me.moon089.TabIndex = 1
        '
        'moon079
        '
        Me.moon079.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.moon079.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.moon079.ForeColor = System.Drawing.SystemColors.Window
        Me.moon079.Location = New System.Drawing.Point(270, 183)
        Me.moon079.Name = "moon079"
        Me.moon079.Size = New System.Drawing.Size(100, 20)
        Me.moon079.TabIndex = 2
        '
        'moon069
        '
        Me.moon069.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.moon069.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.moon069.ForeColor = System.Drawing.SystemColors.Window
        Me.moon069.Location = New System.Drawing.Point(270, 223)
        Me.moon069.Name = "moon069"
        Me.moon069.Size = New System.Drawing.Size(100, 20)
        Me.moon069.TabIndex = 3
        '
        'moon059
        '
        Me.moon059.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.moon059.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.moon059.ForeColor = System.Drawing.SystemColors.Window
        Me.moon059.Location = New System.Drawing.Point(270, 263)
        Me.moon059.Name = "moon059"
        Me.moon059.Size = New System.Drawing.Size(100, 20)
        Me.moon059.TabIndex = 4
        '
        'moon049
        '
        Me.moon049.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.moon049.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.moon049.ForeColor = System.Drawing.SystemColors.Window
        Me.moon049.Location = New System.Drawing.Point(270, 303)
        Me.moon049.Name = "moon049"
        Me.moon049.Size = New System.Drawing.Size(100, 20)
        Me.moon049.TabIndex = 5
        '
        'moon039
        '
        Me.moon039.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.moon039.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.moon039.ForeColor = System.Drawing.SystemColors.Window
        Me.moon039.Location = New System.Drawing.Point(270, 343)
        Me.moon039.Name = "moon039"
        Me.moon039.Size = New System.Drawing.Size(100, 20)
        Me.moon039.TabIndex = 6
        '
        'moon029
        '
        Me.moon029.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.moon029.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.moon029.ForeColor = System.Drawing.SystemColors.Window
        Me.moon029.Location = New System.Drawing.Point(270, 383)
        Me.moon029.Name = "moon029"
        Me.moon029.Size = New System.Drawing.Size(100, 20)
        Me.moon029.TabIndex = 7
        '
        'moon019
        '
        Me.moon019.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.moon019.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.moon019.ForeColor = System.Drawing.SystemColors.Window
        Me.moon019.Location = New System.Drawing.Point(270, 423)
        Me.moon019.Name = "moon019"
        Me.moon019.Size = New System.Drawing.Size(100, 20)
        Me.moon019.TabIndex = 8
        '
        'moon009
        '
        Me.moon009.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.moon009.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.moon009.ForeColor = System.Drawing.SystemColors.Window
        Me.moon009.Location = New System.Drawing.Point(270, 463)
        Me.moon009.Name = "moon009"
        Me.moon009.Size = New System.Drawing.Size(100, 20)
        Me.moon009.TabIndex = 9
        '
        'Lbl_moon100
        '
        Me.Lbl_moon100.AutoSize = True
        Me.Lbl_moon100.Location = New System.Drawing.Point(33, 103)
        Me.Lbl_moon100.Name = "Lbl_moon100"
        Me.Lbl_moon100.Size = New System.Drawing.Size(194, 26)
        Me.Lbl_moon100.TabIndex = 10
        Me.Lbl_moon100.Text = "Minimal Distance in degree to the Moon" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "depending on Moon phase in %"
        '
        'Lbl_moon100Info
        '
        Me.Lbl_moon100Info.AutoSize = True
        Me.Lbl_moon100Info.Location = New System.Drawing.Point(407, 105)
        Me.Lbl_moon100Info.Name = "Lbl_moon100Info"
        Me.Lbl_moon100Info.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_moon100Info.TabIndex = 11
        Me.Lbl_moon100Info.Text = "100 %"
        '
        'Lbl_moon089Info
        '
        Me.Lbl_moon089Info.AutoSize = True
        Me.Lbl_moon089Info.Location = New System.Drawing.Point(392, 145)
        Me.Lbl_moon089Info.Name = "Lbl_moon089Info"
        Me.Lbl_moon089Info.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_moon089Info.TabIndex = 12
        Me.Lbl_moon089Info.Text = "90 - 99 %"
        '
        'Lbl_moon079Info
        '
        Me.Lbl_moon079Info.AutoSize = True
        Me.Lbl_moon079Info.Location = New System.Drawing.Point(392, 185)
        Me.Lbl_moon079Info.Name = "Lbl_moon079Info"
        Me.Lbl_moon079Info.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_moon079Info.TabIndex = 13
        Me.Lbl_moon079Info.Text = "80 - 89 %"
        '
        'Lbl_moon069Info
        '
        Me.Lbl_moon069Info.AutoSize = True
        Me.Lbl_moon069Info.Location = New System.Drawing.Point(392, 225)
        Me.Lbl_moon069Info.Name = "Lbl_moon069Info"
        Me.Lbl_moon069Info.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_moon069Info.TabIndex = 14
        Me.Lbl_moon069Info.Text = "70 - 79 %"
        '
        'Lbl_moon059Info
        '
        Me.Lbl_moon059Info.AutoSize = True
        Me.Lbl_moon059Info.Location = New System.Drawing.Point(392, 265)
        Me.Lbl_moon059Info.Name = "Lbl_moon059Info"
        Me.Lbl_moon059Info.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_moon059Info.TabIndex = 15
        Me.Lbl_moon059Info.Text = "60 - 69 %"
        '
        'Lbl_moon049Info
        '
        Me.Lbl_moon049Info.AutoSize = True
        Me.Lbl_moon049Info.Location = New System.Drawing.Point(392, 305)
        Me.Lbl_moon049Info.Name = "Lbl_moon049Info"
        Me.Lbl_moon049Info.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_moon049Info.TabIndex = 16
        Me.Lbl_moon049Info.Text = "50 - 59 %"
        '
        'Lbl_moon039Info
        '
        Me.Lbl_moon039Info.AutoSize = True
        Me.Lbl_moon039Info.Location = New System.Drawing.Point(392, 345)
        Me.Lbl_moon039Info.Name = "Lbl_moon039Info"
        Me.Lbl_moon039Info.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_moon039Info.TabIndex = 17
        Me.Lbl_moon039Info.Text = "40 - 49 %"
        '
        'Lbl_moon029Info
        '
        Me.Lbl_moon029Info.AutoSize = True
        Me.Lbl_moon029Info.Location = New System.Drawing.Point(392, 385)
        Me.Lbl_moon029Info.Name = "Lbl_moon029Info"
        Me.Lbl_moon029Info.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_moon029Info.TabIndex = 18
        Me.Lbl_moon029Info.Text = "30 - 39 %"
        '
        'Lbl_moon019Info
        '
        Me.Lbl_moon019Info.AutoSize = True
        Me.Lbl_moon019Info.Location = New System.Drawing.Point(392, 425)
        Me.Lbl_moon019Info.Name = "Lbl_moon019Info"
        Me.Lbl_moon019Info.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_moon019Info.TabIndex = 19
        Me.Lbl_moon019Info.Text = "20 - 29 %"
        '
        'Lbl_moon009Info
        '
        Me.Lbl_moon009Info.AutoSize = True
        Me.Lbl_moon009Info.Location = New System.Drawing.Point(392, 465)
        Me.Lbl_moon009Info.Name = "Lbl_moon009Info"
        Me.Lbl_moon009Info.Size = New System.Drawing.Size(48, 13)
        Me.Lbl_moon009Info.TabIndex = 20
        Me.Lbl_moon009Info.Text = "10 -19 %"
        '
        'Bot_schreiben_moon
        '
        Me.Bot_schreiben_moon.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Bot_schreiben_moon.Location = New System.Drawing.Point(270, 566)
        Me.Bot_schreiben_moon.Name = "Bot_schreiben_moon"
        Me.Bot_schreiben_moon.Size = New System.Drawing.Size(191, 23)
        Me.Bot_schreiben_moon.TabIndex = 11
        Me.Bot_schreiben_moon.Text = "Save Settings"
        Me.Bot_schreiben_moon.UseVisualStyleBackColor = False
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ButClose.ForeColor = System.Drawing.SystemColors.Window
        Me.ButClose.Location = New System.Drawing.Point(36, 566)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(191, 23)
        Me.ButClose.TabIndex = 10
        Me.ButClose.Text = "Close"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLbl1, Me.StatusLblZeit, Me.StatusActObs})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 634)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(483, 22)
        Me.StatusStrip1.TabIndex = 65
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StatusLbl1
        '
        Me.StatusLbl1.ForeColor = System.Drawing.SystemColors.Window
        Me.StatusLbl1.Name = "StatusLbl1"
        Me.StatusLbl1.Size = New System.Drawing.Size(61, 17)
        Me.StatusLbl1.Text = "StatusLbl1"
        Me.StatusLbl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusLblZeit
        '
        Me.StatusLblZeit.ForeColor = System.Drawing.SystemColors.Window
        Me.StatusLblZeit.Name = "StatusLblZeit"
        Me.StatusLblZeit.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.StatusLblZeit.Size = New System.Drawing.Size(95, 17)
        Me.StatusLblZeit.Text = "StatusLblZeit"
        Me.StatusLblZeit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusActObs
        '
        Me.StatusActObs.ForeColor = System.Drawing.SystemColors.Window
        Me.StatusActObs.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.StatusActObs.Name = "StatusActObs"
        Me.StatusActObs.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.StatusActObs.Size = New System.Drawing.Size(98, 17)
        Me.StatusActObs.Text = "StatusActObs"
        Me.StatusActObs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_obscode
        '
        Me.Lbl_obscode.AutoSize = True
        Me.Lbl_obscode.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obscode.Location = New System.Drawing.Point(33, 29)
        Me.Lbl_obscode.Name = "Lbl_obscode"
        Me.Lbl_obscode.Size = New System.Drawing.Size(113, 13)
        Me.Lbl_obscode.TabIndex = 66
        Me.Lbl_obscode.Text = "IAU Observatory Code"
        '
        'Lbl_obs
        '
        Me.Lbl_obs.AutoSize = True
        Me.Lbl_obs.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_obs.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obs.Location = New System.Drawing.Point(152, 29)
        Me.Lbl_obs.MinimumSize = New System.Drawing.Size(35, 0)
        Me.Lbl_obs.Name = "Lbl_obs"
        Me.Lbl_obs.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_obs.TabIndex = 67
        '
        'Lbl_observatory
        '
        Me.Lbl_observatory.AutoSize = True
        Me.Lbl_observatory.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_observatory.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_observatory.Location = New System.Drawing.Point(204, 29)
        Me.Lbl_observatory.MinimumSize = New System.Drawing.Size(250, 0)
        Me.Lbl_observatory.Name = "Lbl_observatory"
        Me.Lbl_observatory.Size = New System.Drawing.Size(250, 13)
        Me.Lbl_observatory.TabIndex = 68
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(36, 190)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(191, 173)
        Me.PictureBox1.TabIndex = 69
        Me.PictureBox1.TabStop = False
        '
        'Lbl_eclipse
        '
        Me.Lbl_eclipse.AutoSize = True
        Me.Lbl_eclipse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_eclipse.Location = New System.Drawing.Point(66, 366)
        Me.Lbl_eclipse.Name = "Lbl_eclipse"
        Me.Lbl_eclipse.Size = New System.Drawing.Size(127, 13)
        Me.Lbl_eclipse.TabIndex = 70
        Me.Lbl_eclipse.Text = "Lunar eclipse 07-27-2018"
        '
        'Moon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(483, 656)
        Me.Controls.Add(Me.Lbl_eclipse)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Lbl_observatory)
        Me.Controls.Add(Me.Lbl_obs)
        Me.Controls.Add(Me.Lbl_obscode)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Bot_schreiben_moon)
        Me.Controls.Add(Me.Lbl_moon009Info)
        Me.Controls.Add(Me.Lbl_moon019Info)
        Me.Controls.Add(Me.Lbl_moon029Info)
        Me.Controls.Add(Me.Lbl_moon039Info)
        Me.Controls.Add(Me.Lbl_moon049Info)
        Me.Controls.Add(Me.Lbl_moon059Info)
        Me.Controls.Add(Me.Lbl_moon069Info)
        Me.Controls.Add(Me.Lbl_moon079Info)
        Me.Controls.Add(Me.Lbl_moon089Info)
        Me.Controls.Add(Me.Lbl_moon100Info)
        Me.Controls.Add(Me.Lbl_moon100)
        Me.Controls.Add(Me.moon009)
        Me.Controls.Add(Me.moon019)
        Me.Controls.Add(Me.moon029)
        Me.Controls.Add(Me.moon039)
        Me.Controls.Add(Me.moon049)
        Me.Controls.Add(Me.moon059)
        Me.Controls.Add(Me.moon069)
        Me.Controls.Add(Me.moon079)
        Me.Controls.Add(Me.moon089)
        Me.Controls.Add(Me.moon100)
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Moon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Moon restrictions"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents moon100 As TextBox
    Friend WithEvents moon089 As TextBox
    Friend WithEvents moon079 As TextBox
    Friend WithEvents moon069 As TextBox
    Friend WithEvents moon059 As TextBox
    Friend WithEvents moon049 As TextBox
    Friend WithEvents moon039 As TextBox
    Friend WithEvents moon029 As TextBox
    Friend WithEvents moon019 As TextBox
    Friend WithEvents moon009 As TextBox
    Friend WithEvents Lbl_moon100 As Label
    Friend WithEvents Lbl_moon100Info As Label
    Friend WithEvents Lbl_moon089Info As Label
    Friend WithEvents Lbl_moon079Info As Label
    Friend WithEvents Lbl_moon069Info As Label
    Friend WithEvents Lbl_moon059Info As Label
    Friend WithEvents Lbl_moon049Info As Label
    Friend WithEvents Lbl_moon039Info As Label
    Friend WithEvents Lbl_moon029Info As Label
    Friend WithEvents Lbl_moon019Info As Label
    Friend WithEvents Lbl_moon009Info As Label
    Friend WithEvents Bot_schreiben_moon As Button
    Friend WithEvents ButClose As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents StatusLbl1 As ToolStripStatusLabel
    Friend WithEvents StatusLblZeit As ToolStripStatusLabel
    Friend WithEvents StatusActObs As ToolStripStatusLabel
    Friend WithEvents Lbl_obscode As Label
    Friend WithEvents Lbl_obs As Label
    Friend WithEvents Lbl_observatory As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Lbl_eclipse As Label
End Class
