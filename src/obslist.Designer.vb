<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class obslist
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(obslist))
        Me.ListBoxObs = New System.Windows.Forms.ListBox()
        Me.Lbl_hinweis = New System.Windows.Forms.Label()
        Me.Lbl_anzahl = New System.Windows.Forms.Label()
        Me.Lbl_countnum = New System.Windows.Forms.Label()
        Me.Lbl_selobs = New System.Windows.Forms.Label()
        Me.Lbl_selobserv = New System.Windows.Forms.Label()
        Me.But_confirm = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ListBoxObs
        '
        Me.ListBoxObs.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ListBoxObs.ForeColor = System.Drawing.SystemColors.Window
        Me.ListBoxObs.FormattingEnabled = True
        Me.ListBoxObs.Location = New System.Drawing.Point(4, 33)
        Me.ListBoxObs.Name = "ListBoxObs"
        Me.ListBoxObs.Size = New System.Drawing.Size(354, 355)
        Me.ListBoxObs.TabIndex = 3
        '
        'Lbl_hinweis
        '
        Me.Lbl_hinweis.AutoSize = True
        Me.Lbl_hinweis.Location = New System.Drawing.Point(390, 33)
        Me.Lbl_hinweis.Name = "Lbl_hinweis"
        Me.Lbl_hinweis.Size = New System.Drawing.Size(147, 13)
        Me.Lbl_hinweis.TabIndex = 4
        Me.Lbl_hinweis.Text = "Select an observatory, please"
        '
        'Lbl_anzahl
        '
        Me.Lbl_anzahl.AutoSize = True
        Me.Lbl_anzahl.Location = New System.Drawing.Point(393, 68)
        Me.Lbl_anzahl.Name = "Lbl_anzahl"
        Me.Lbl_anzahl.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_anzahl.TabIndex = 5
        Me.Lbl_anzahl.Text = "Count"
        '
        'Lbl_countnum
        '
        Me.Lbl_countnum.AutoSize = True
        Me.Lbl_countnum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_countnum.Location = New System.Drawing.Point(584, 67)
        Me.Lbl_countnum.MinimumSize = New System.Drawing.Size(100, 2)
        Me.Lbl_countnum.Name = "Lbl_countnum"
        Me.Lbl_countnum.Size = New System.Drawing.Size(100, 15)
        Me.Lbl_countnum.TabIndex = 6
        '
        'Lbl_selobs
        '
        Me.Lbl_selobs.AutoSize = True
        Me.Lbl_selobs.Location = New System.Drawing.Point(393, 101)
        Me.Lbl_selobs.Name = "Lbl_selobs"
        Me.Lbl_selobs.Size = New System.Drawing.Size(107, 13)
        Me.Lbl_selobs.TabIndex = 7
        Me.Lbl_selobs.Text = "Selected observatory"
        '
        'Lbl_selobserv
        '
        Me.Lbl_selobserv.AutoSize = True
        Me.Lbl_selobserv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_selobserv.Location = New System.Drawing.Point(584, 101)
        Me.Lbl_selobserv.MinimumSize = New System.Drawing.Size(100, 2)
        Me.Lbl_selobserv.Name = "Lbl_selobserv"
        Me.Lbl_selobserv.Size = New System.Drawing.Size(100, 15)
        Me.Lbl_selobserv.TabIndex = 8
        '
        'But_confirm
        '
        Me.But_confirm.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_confirm.Location = New System.Drawing.Point(400, 364)
        Me.But_confirm.Name = "But_confirm"
        Me.But_confirm.Size = New System.Drawing.Size(100, 23)
        Me.But_confirm.TabIndex = 9
        Me.But_confirm.Text = "Confirm"
        Me.But_confirm.UseVisualStyleBackColor = False
        '
        'obslist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(760, 420)
        Me.Controls.Add(Me.But_confirm)
        Me.Controls.Add(Me.Lbl_selobserv)
        Me.Controls.Add(Me.Lbl_selobs)
        Me.Controls.Add(Me.Lbl_countnum)
        Me.Controls.Add(Me.Lbl_anzahl)
        Me.Controls.Add(Me.Lbl_hinweis)
        Me.Controls.Add(Me.ListBoxObs)
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "obslist"
        Me.Text = "list of observatories"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ListBoxObs As ListBox
    Friend WithEvents Lbl_hinweis As Label
    Friend WithEvents Lbl_anzahl As Label
    Friend WithEvents Lbl_countnum As Label
    Friend WithEvents Lbl_selobs As Label
    Friend WithEvents Lbl_selobserv As Label
    Friend WithEvents But_confirm As Button
End Class
