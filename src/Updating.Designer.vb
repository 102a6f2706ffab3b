<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Updating
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Updating))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLbl1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLblZeit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusActObs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.But_Updating = New System.Windows.Forms.Button()
        Me.Lbl_observatory = New System.Windows.Forms.Label()
        Me.Lbl_obs = New System.Windows.Forms.Label()
        Me.Lbl_obscode = New System.Windows.Forms.Label()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.Lbl_UpdatingInfo = New System.Windows.Forms.Label()
        Me.Lbl_Update = New System.Windows.Forms.Label()
        Me.Lbl_aktInfo = New System.Windows.Forms.Label()
        Me.Lbl_neuInfo = New System.Windows.Forms.Label()
        Me.Lbl_akt = New System.Windows.Forms.Label()
        Me.Lbl_neu = New System.Windows.Forms.Label()
        Me.Lbl_better = New System.Windows.Forms.Label()
        Me.execute = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLbl1, Me.StatusLblZeit, Me.StatusActObs})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 428)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(533, 22)
        Me.StatusStrip1.TabIndex = 66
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
        'But_Updating
        '
        Me.But_Updating.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Updating.Location = New System.Drawing.Point(43, 81)
        Me.But_Updating.Name = "But_Updating"
        Me.But_Updating.Size = New System.Drawing.Size(191, 23)
        Me.But_Updating.TabIndex = 0
        Me.But_Updating.Text = "Update programs"
        Me.But_Updating.UseVisualStyleBackColor = False
        '
        'Lbl_observatory
        '
        Me.Lbl_observatory.AutoSize = True
        Me.Lbl_observatory.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_observatory.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_observatory.Location = New System.Drawing.Point(204, 29)
        Me.Lbl_observatory.MinimumSize = New System.Drawing.Size(300, 0)
        Me.Lbl_observatory.Name = "Lbl_observatory"
        Me.Lbl_observatory.Size = New System.Drawing.Size(300, 13)
        Me.Lbl_observatory.TabIndex = 71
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
        Me.Lbl_obs.TabIndex = 70
        '
        'Lbl_obscode
        '
        Me.Lbl_obscode.AutoSize = True
        Me.Lbl_obscode.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obscode.Location = New System.Drawing.Point(33, 29)
        Me.Lbl_obscode.Name = "Lbl_obscode"
        Me.Lbl_obscode.Size = New System.Drawing.Size(113, 13)
        Me.Lbl_obscode.TabIndex = 69
        Me.Lbl_obscode.Text = "IAU Observatory Code"
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ButClose.ForeColor = System.Drawing.SystemColors.Window
        Me.ButClose.Location = New System.Drawing.Point(43, 374)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(191, 23)
        Me.ButClose.TabIndex = 1
        Me.ButClose.Text = "Close"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'Lbl_UpdatingInfo
        '
        Me.Lbl_UpdatingInfo.AutoSize = True
        Me.Lbl_UpdatingInfo.Location = New System.Drawing.Point(273, 86)
        Me.Lbl_UpdatingInfo.Name = "Lbl_UpdatingInfo"
        Me.Lbl_UpdatingInfo.Size = New System.Drawing.Size(92, 13)
        Me.Lbl_UpdatingInfo.TabIndex = 73
        Me.Lbl_UpdatingInfo.Text = "Restart necessary"
        '
        'Lbl_Update
        '
        Me.Lbl_Update.AutoSize = True
        Me.Lbl_Update.Location = New System.Drawing.Point(40, 116)
        Me.Lbl_Update.Name = "Lbl_Update"
        Me.Lbl_Update.Size = New System.Drawing.Size(458, 78)
        Me.Lbl_Update.TabIndex = 74
        Me.Lbl_Update.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Procedure for the update:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Push the Update " &
    "Programs button." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "After the latest version of t" &
    "he program has been loaded, Neo Planner will automatically restarted." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Lbl_aktInfo
        '
        Me.Lbl_aktInfo.AutoSize = True
        Me.Lbl_aktInfo.Location = New System.Drawing.Point(43, 255)
        Me.Lbl_aktInfo.Name = "Lbl_aktInfo"
        Me.Lbl_aktInfo.Size = New System.Drawing.Size(85, 13)
        Me.Lbl_aktInfo.TabIndex = 75
        Me.Lbl_aktInfo.Text = "running version: "
        '
        'Lbl_neuInfo
        '
        Me.Lbl_neuInfo.AutoSize = True
        Me.Lbl_neuInfo.Location = New System.Drawing.Point(43, 282)
        Me.Lbl_neuInfo.Name = "Lbl_neuInfo"
        Me.Lbl_neuInfo.Size = New System.Drawing.Size(78, 13)
        Me.Lbl_neuInfo.TabIndex = 76
        Me.Lbl_neuInfo.Text = "Server version:"
        '
        'Lbl_akt
        '
        Me.Lbl_akt.AutoSize = True
        Me.Lbl_akt.Location = New System.Drawing.Point(138, 255)
        Me.Lbl_akt.Name = "Lbl_akt"
        Me.Lbl_akt.Size = New System.Drawing.Size(39, 13)
        Me.Lbl_akt.TabIndex = 77
        Me.Lbl_akt.Text = "Label1"
        '
        'Lbl_neu
        '
        Me.Lbl_neu.AutoSize = True
        Me.Lbl_neu.Location = New System.Drawing.Point(138, 282)
        Me.Lbl_neu.Name = "Lbl_neu"
        Me.Lbl_neu.Size = New System.Drawing.Size(39, 13)
        Me.Lbl_neu.TabIndex = 78
        Me.Lbl_neu.Text = "Label2"
        '
        'Lbl_better
        '
        Me.Lbl_better.AutoSize = True
        Me.Lbl_better.Location = New System.Drawing.Point(195, 282)
        Me.Lbl_better.Name = "Lbl_better"
        Me.Lbl_better.Size = New System.Drawing.Size(39, 13)
        Me.Lbl_better.TabIndex = 79
        Me.Lbl_better.Text = "Label3"
        '
        'execute
        '
        Me.execute.AutoSize = True
        Me.execute.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.execute.ForeColor = System.Drawing.Color.Red
        Me.execute.Location = New System.Drawing.Point(43, 317)
        Me.execute.Name = "execute"
        Me.execute.Size = New System.Drawing.Size(162, 20)
        Me.execute.TabIndex = 80
        Me.execute.Text = "Download in progress"
        '
        'Updating
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(533, 450)
        Me.Controls.Add(Me.execute)
        Me.Controls.Add(Me.Lbl_better)
        Me.Controls.Add(Me.Lbl_neu)
        Me.Controls.Add(Me.Lbl_akt)
        Me.Controls.Add(Me.Lbl_neuInfo)
        Me.Controls.Add(Me.Lbl_aktInfo)
        Me.Controls.Add(Me.Lbl_Update)
        Me.Controls.Add(Me.Lbl_UpdatingInfo)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Lbl_observatory)
        Me.Controls.Add(Me.Lbl_obs)
        Me.Controls.Add(Me.Lbl_obscode)
        Me.Controls.Add(Me.But_Updating)
        Me.Controls.Add(Me.StatusStrip1)
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Updating"
        Me.Text = "Update"
        Me.TopMost = True
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents StatusLbl1 As ToolStripStatusLabel
    Friend WithEvents StatusLblZeit As ToolStripStatusLabel
    Friend WithEvents StatusActObs As ToolStripStatusLabel
    Friend WithEvents But_Updating As Button
    Friend WithEvents Lbl_observatory As Label
    Friend WithEvents Lbl_obs As Label
    Friend WithEvents Lbl_obscode As Label
    Friend WithEvents ButClose As Button
    Friend WithEvents Lbl_UpdatingInfo As Label
    Friend WithEvents Lbl_Update As Label
    Friend WithEvents Lbl_aktInfo As Label
    Friend WithEvents Lbl_neuInfo As Label
    Friend WithEvents Lbl_akt As Label
    Friend WithEvents Lbl_neu As Label
    Friend WithEvents Lbl_better As Label
    Friend WithEvents execute As Label
End Class
