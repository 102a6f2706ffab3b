<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sortout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sortout))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLbl1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLblZeit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusActObs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Lbl_object = New System.Windows.Forms.Label()
        Me.But_WA = New System.Windows.Forms.Button()
        Me.Lbl_lastexecute = New System.Windows.Forms.Label()
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.But_explanations = New System.Windows.Forms.Button()
        Me.Lbl_tipp = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLbl1, Me.StatusLblZeit, Me.StatusActObs})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 776)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(896, 22)
        Me.StatusStrip1.TabIndex = 81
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
        'Lbl_object
        '
        Me.Lbl_object.AutoSize = True
        Me.Lbl_object.Location = New System.Drawing.Point(40, 29)
        Me.Lbl_object.Name = "Lbl_object"
        Me.Lbl_object.Size = New System.Drawing.Size(68, 13)
        Me.Lbl_object.TabIndex = 128
        Me.Lbl_object.Text = "Last execute"
        '
        'But_WA
        '
        Me.But_WA.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_WA.ForeColor = System.Drawing.SystemColors.Window
        Me.But_WA.Location = New System.Drawing.Point(610, 24)
        Me.But_WA.Name = "But_WA"
        Me.But_WA.Size = New System.Drawing.Size(85, 23)
        Me.But_WA.TabIndex = 0
        Me.But_WA.Text = "Height"
        Me.But_WA.UseVisualStyleBackColor = False
        '
        'Lbl_lastexecute
        '
        Me.Lbl_lastexecute.AutoSize = True
        Me.Lbl_lastexecute.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_lastexecute.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_lastexecute.Location = New System.Drawing.Point(139, 29)
        Me.Lbl_lastexecute.MinimumSize = New System.Drawing.Size(200, 0)
        Me.Lbl_lastexecute.Name = "Lbl_lastexecute"
        Me.Lbl_lastexecute.Size = New System.Drawing.Size(200, 13)
        Me.Lbl_lastexecute.TabIndex = 133
        '
        'ListView3
        '
        Me.ListView3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListView3.ForeColor = System.Drawing.Color.Blue
        Me.ListView3.HideSelection = False
        Me.ListView3.Location = New System.Drawing.Point(12, 87)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(873, 638)
        Me.ListView3.TabIndex = 134
        Me.ListView3.UseCompatibleStateImageBehavior = False
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ButClose.Location = New System.Drawing.Point(12, 740)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(191, 23)
        Me.ButClose.TabIndex = 2
        Me.ButClose.Text = "Close"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'But_explanations
        '
        Me.But_explanations.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_explanations.ForeColor = System.Drawing.SystemColors.Window
        Me.But_explanations.Location = New System.Drawing.Point(713, 24)
        Me.But_explanations.Name = "But_explanations"
        Me.But_explanations.Size = New System.Drawing.Size(75, 23)
        Me.But_explanations.TabIndex = 1
        Me.But_explanations.Text = "Explanations"
        Me.But_explanations.UseVisualStyleBackColor = False
        '
        'Lbl_tipp
        '
        Me.Lbl_tipp.AutoSize = True
        Me.Lbl_tipp.Location = New System.Drawing.Point(142, 62)
        Me.Lbl_tipp.Name = "Lbl_tipp"
        Me.Lbl_tipp.Size = New System.Drawing.Size(39, 13)
        Me.Lbl_tipp.TabIndex = 135
        Me.Lbl_tipp.Text = "Label1"
        '
        'Sortout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(896, 798)
        Me.Controls.Add(Me.Lbl_tipp)
        Me.Controls.Add(Me.But_explanations)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.Lbl_lastexecute)
        Me.Controls.Add(Me.But_WA)
        Me.Controls.Add(Me.Lbl_object)
        Me.Controls.Add(Me.StatusStrip1)
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(817, 837)
        Me.Name = "Sortout"
        Me.Text = "Rejected objects"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents StatusLbl1 As ToolStripStatusLabel
    Friend WithEvents StatusLblZeit As ToolStripStatusLabel
    Friend WithEvents StatusActObs As ToolStripStatusLabel
    Friend WithEvents Lbl_object As Label
    Friend WithEvents But_WA As Button
    Friend WithEvents Lbl_lastexecute As Label
    Friend WithEvents ListView3 As ListView
    Friend WithEvents ButClose As Button
    Friend WithEvents But_explanations As Button
    Friend WithEvents Lbl_tipp As Label
End Class
