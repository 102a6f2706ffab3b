<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Object_Anzeige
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Object_Anzeige))
        Me.Lbl_object_name = New System.Windows.Forms.Label()
        Me.Lbl_object = New System.Windows.Forms.Label()
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLbl1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLblZeit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusActObs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.But_WA = New System.Windows.Forms.Button()
        Me.CheckBox_MPEC = New System.Windows.Forms.CheckBox()
        Me.Lbl_check = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl_object_name
        '
        Me.Lbl_object_name.AutoSize = True
        Me.Lbl_object_name.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_object_name.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_object_name.Location = New System.Drawing.Point(151, 29)
        Me.Lbl_object_name.MinimumSize = New System.Drawing.Size(400, 0)
        Me.Lbl_object_name.Name = "Lbl_object_name"
        Me.Lbl_object_name.Size = New System.Drawing.Size(400, 13)
        Me.Lbl_object_name.TabIndex = 77
        '
        'Lbl_object
        '
        Me.Lbl_object.AutoSize = True
        Me.Lbl_object.Location = New System.Drawing.Point(40, 29)
        Me.Lbl_object.Name = "Lbl_object"
        Me.Lbl_object.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_object.TabIndex = 76
        Me.Lbl_object.Text = "Object"
        '
        'ListView3
        '
        Me.ListView3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListView3.ForeColor = System.Drawing.Color.Blue
        Me.ListView3.HideSelection = False
        Me.ListView3.Location = New System.Drawing.Point(12, 87)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(776, 638)
        Me.ListView3.TabIndex = 78
        Me.ListView3.UseCompatibleStateImageBehavior = False
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ButClose.Location = New System.Drawing.Point(12, 740)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(191, 23)
        Me.ButClose.TabIndex = 1
        Me.ButClose.Text = "Close"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLbl1, Me.StatusLblZeit, Me.StatusActObs})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 776)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(801, 22)
        Me.StatusStrip1.TabIndex = 80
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
        'But_WA
        '
        Me.But_WA.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_WA.ForeColor = System.Drawing.SystemColors.Window
        Me.But_WA.Location = New System.Drawing.Point(703, 24)
        Me.But_WA.Name = "But_WA"
        Me.But_WA.Size = New System.Drawing.Size(85, 23)
        Me.But_WA.TabIndex = 0
        Me.But_WA.Text = "Height"
        Me.But_WA.UseVisualStyleBackColor = False
        '
        'CheckBox_MPEC
        '
        Me.CheckBox_MPEC.AutoSize = True
        Me.CheckBox_MPEC.Enabled = False
        Me.CheckBox_MPEC.Location = New System.Drawing.Point(43, 58)
        Me.CheckBox_MPEC.Name = "CheckBox_MPEC"
        Me.CheckBox_MPEC.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox_MPEC.TabIndex = 128
        Me.CheckBox_MPEC.Text = ". "
        Me.CheckBox_MPEC.UseVisualStyleBackColor = True
        '
        'Lbl_check
        '
        Me.Lbl_check.AutoSize = True
        Me.Lbl_check.Location = New System.Drawing.Point(81, 58)
        Me.Lbl_check.Name = "Lbl_check"
        Me.Lbl_check.Size = New System.Drawing.Size(234, 13)
        Me.Lbl_check.TabIndex = 129
        Me.Lbl_check.Text = "checked = without informations of MPC and JPL"
        '
        'Object_Anzeige
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(801, 798)
        Me.Controls.Add(Me.Lbl_check)
        Me.Controls.Add(Me.CheckBox_MPEC)
        Me.Controls.Add(Me.But_WA)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.Lbl_object_name)
        Me.Controls.Add(Me.Lbl_object)
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(817, 837)
        Me.Name = "Object_Anzeige"
        Me.Text = "Object Details"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Lbl_object_name As System.Windows.Forms.Label
    Friend WithEvents Lbl_object As System.Windows.Forms.Label
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLbl1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusLblZeit As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusActObs As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents But_WA As System.Windows.Forms.Button
    Friend WithEvents CheckBox_MPEC As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_check As System.Windows.Forms.Label
End Class
