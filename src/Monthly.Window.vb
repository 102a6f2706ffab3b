Imports System.IO
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports Newtonsoft.Json
Imports System.Windows.Forms.DataVisualization.Charting
Imports WinSCP
Imports System.ComponentModel


Partial Public Class Monthly
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Monthly))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLbl1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLblZeit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusActObs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lbl_tab = New System.Windows.Forms.Label()
        Me.Lbl_selobs = New System.Windows.Forms.Label()
        Me.ObsCodeSelect = New System.Windows.Forms.TextBox()
        Me.Lbl_vgldat = New System.Windows.Forms.Label()
        Me.Lbl_datum = New System.Windows.Forms.Label()
        Me.Lbl_obs = New System.Windows.Forms.Label()
        Me.Lbl_observatory = New System.Windows.Forms.Label()
        Me.Lbl_obscode = New System.Windows.Forms.Label()
        Me.ListView = New System.Windows.Forms.ListView()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lbl_jahr = New System.Windows.Forms.Label()
        Me.Lbl_vgljahr = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.But_Print = New System.Windows.Forms.Button()
        Me.But_explanations = New System.Windows.Forms.Button()
        Me.Lbl_explanations = New System.Windows.Forms.Label()
        Me.But_WA = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLbl1, Me.StatusLblZeit, Me.StatusActObs})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 776)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1334, 22)
        Me.StatusStrip1.TabIndex = 74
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label2.Location = New System.Drawing.Point(1136, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 13)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "Double click a line for monthly details.  "
        '
        'Lbl_tab
        '
        Me.Lbl_tab.AutoSize = True
        Me.Lbl_tab.Location = New System.Drawing.Point(798, 53)
        Me.Lbl_tab.Name = "Lbl_tab"
        Me.Lbl_tab.Size = New System.Drawing.Size(89, 13)
        Me.Lbl_tab.TabIndex = 108
        Me.Lbl_tab.Text = "Press Tab please"
        '
        'Lbl_selobs
        '
        Me.Lbl_selobs.AutoSize = True
        Me.Lbl_selobs.Location = New System.Drawing.Point(548, 53)
        Me.Lbl_selobs.Name = "Lbl_selobs"
        Me.Lbl_selobs.Size = New System.Drawing.Size(190, 13)
        Me.Lbl_selobs.TabIndex = 107
        Me.Lbl_selobs.Text = "Obs code or empty for all observatories"
        '
        'ObsCodeSelect
        '
        Me.ObsCodeSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ObsCodeSelect.ForeColor = System.Drawing.SystemColors.Window
        Me.ObsCodeSelect.Location = New System.Drawing.Point(757, 50)
        Me.ObsCodeSelect.MinimumSize = New System.Drawing.Size(35, 4)
        Me.ObsCodeSelect.Name = "ObsCodeSelect"
        Me.ObsCodeSelect.Size = New System.Drawing.Size(35, 20)
        Me.ObsCodeSelect.TabIndex = 106
        '
        'Lbl_vgldat
        '
        Me.Lbl_vgldat.AutoSize = True
        Me.Lbl_vgldat.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_vgldat.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_vgldat.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_vgldat.Location = New System.Drawing.Point(288, 50)
        Me.Lbl_vgldat.MinimumSize = New System.Drawing.Size(70, 0)
        Me.Lbl_vgldat.Name = "Lbl_vgldat"
        Me.Lbl_vgldat.Size = New System.Drawing.Size(70, 15)
        Me.Lbl_vgldat.TabIndex = 3
        '
        'Lbl_datum
        '
        Me.Lbl_datum.AutoSize = True
        Me.Lbl_datum.Location = New System.Drawing.Point(76, 50)
        Me.Lbl_datum.Name = "Lbl_datum"
        Me.Lbl_datum.Size = New System.Drawing.Size(111, 13)
        Me.Lbl_datum.TabIndex = 103
        Me.Lbl_datum.Text = "Month (click to select)"
        '
        'Lbl_obs
        '
        Me.Lbl_obs.AutoSize = True
        Me.Lbl_obs.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_obs.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obs.Location = New System.Drawing.Point(287, 27)
        Me.Lbl_obs.MinimumSize = New System.Drawing.Size(35, 0)
        Me.Lbl_obs.Name = "Lbl_obs"
        Me.Lbl_obs.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_obs.TabIndex = 102
        '
        'Lbl_observatory
        '
        Me.Lbl_observatory.AutoSize = True
        Me.Lbl_observatory.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_observatory.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_observatory.Location = New System.Drawing.Point(430, 27)
        Me.Lbl_observatory.MinimumSize = New System.Drawing.Size(500, 0)
        Me.Lbl_observatory.Name = "Lbl_observatory"
        Me.Lbl_observatory.Size = New System.Drawing.Size(500, 13)
        Me.Lbl_observatory.TabIndex = 101
        '
        'Lbl_obscode
        '
        Me.Lbl_obscode.AutoSize = True
        Me.Lbl_obscode.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obscode.Location = New System.Drawing.Point(74, 27)
        Me.Lbl_obscode.Name = "Lbl_obscode"
        Me.Lbl_obscode.Size = New System.Drawing.Size(113, 13)
        Me.Lbl_obscode.TabIndex = 100
        Me.Lbl_obscode.Text = "IAU Observatory Code"
        '
        'ListView
        '
        Me.ListView.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListView.ForeColor = System.Drawing.Color.Blue
        Me.ListView.HideSelection = False
        Me.ListView.Location = New System.Drawing.Point(14, 100)
        Me.ListView.Name = "ListView"
        Me.ListView.Size = New System.Drawing.Size(1306, 638)
        Me.ListView.TabIndex = 110
        Me.ListView.UseCompatibleStateImageBehavior = False
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.CalendarDimensions = New System.Drawing.Size(4, 3)
        Me.MonthCalendar1.Location = New System.Drawing.Point(221, 121)
        Me.MonthCalendar1.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.MonthCalendar1.MaxSelectionCount = 1
        Me.MonthCalendar1.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.ShowWeekNumbers = True
        Me.MonthCalendar1.TabIndex = 111
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ButClose.Location = New System.Drawing.Point(16, 746)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(191, 23)
        Me.ButClose.TabIndex = 6
        Me.ButClose.Text = "Close"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label1.Location = New System.Drawing.Point(1136, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 13)
        Me.Label1.TabIndex = 113
        Me.Label1.Text = "Click on list header line for sort > 0.  "
        '
        'Lbl_jahr
        '
        Me.Lbl_jahr.AutoSize = True
        Me.Lbl_jahr.Location = New System.Drawing.Point(74, 69)
        Me.Lbl_jahr.Name = "Lbl_jahr"
        Me.Lbl_jahr.Size = New System.Drawing.Size(103, 13)
        Me.Lbl_jahr.TabIndex = 114
        Me.Lbl_jahr.Text = "Year (click to select)"
        '
        'Lbl_vgljahr
        '
        Me.Lbl_vgljahr.AutoSize = True
        Me.Lbl_vgljahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_vgljahr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_vgljahr.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_vgljahr.Location = New System.Drawing.Point(288, 71)
        Me.Lbl_vgljahr.MinimumSize = New System.Drawing.Size(70, 0)
        Me.Lbl_vgljahr.Name = "Lbl_vgljahr"
        Me.Lbl_vgljahr.Size = New System.Drawing.Size(70, 15)
        Me.Lbl_vgljahr.TabIndex = 4
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.IntegralHeight = False
        Me.ComboBox1.Location = New System.Drawing.Point(433, 67)
        Me.ComboBox1.MaxDropDownItems = 50
        Me.ComboBox1.MinimumSize = New System.Drawing.Size(87, 0)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(87, 21)
        Me.ComboBox1.TabIndex = 5
        '
        'BackgroundWorker1
        '
        '
        'But_Print
        '
        Me.But_Print.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Print.ForeColor = System.Drawing.SystemColors.Window
        Me.But_Print.Location = New System.Drawing.Point(1150, 23)
        Me.But_Print.Name = "But_Print"
        Me.But_Print.Size = New System.Drawing.Size(85, 23)
        Me.But_Print.TabIndex = 1
        Me.But_Print.Text = "Save list"
        Me.But_Print.UseVisualStyleBackColor = False
        '
        'But_explanations
        '
        Me.But_explanations.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_explanations.ForeColor = System.Drawing.SystemColors.Window
        Me.But_explanations.Location = New System.Drawing.Point(1245, 23)
        Me.But_explanations.Name = "But_explanations"
        Me.But_explanations.Size = New System.Drawing.Size(75, 23)
        Me.But_explanations.TabIndex = 2
        Me.But_explanations.Text = "Explanations"
        Me.But_explanations.UseVisualStyleBackColor = False
        '
        'Lbl_explanations
        '
        Me.Lbl_explanations.AutoSize = True
        Me.Lbl_explanations.Location = New System.Drawing.Point(1280, 50)
        Me.Lbl_explanations.Name = "Lbl_explanations"
        Me.Lbl_explanations.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_explanations.TabIndex = 120
        '
        'But_WA
        '
        Me.But_WA.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_WA.ForeColor = System.Drawing.SystemColors.Window
        Me.But_WA.Location = New System.Drawing.Point(1055, 22)
        Me.But_WA.Name = "But_WA"
        Me.But_WA.Size = New System.Drawing.Size(85, 23)
        Me.But_WA.TabIndex = 0
        Me.But_WA.Text = "Height"
        Me.But_WA.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(918, 52)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(153, 17)
        Me.CheckBox1.TabIndex = 121
        Me.CheckBox1.Text = "only totals if sort by country"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Monthly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1334, 798)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.But_WA)
        Me.Controls.Add(Me.Lbl_explanations)
        Me.Controls.Add(Me.But_Print)
        Me.Controls.Add(Me.But_explanations)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Lbl_vgljahr)
        Me.Controls.Add(Me.Lbl_jahr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.ListView)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Lbl_tab)
        Me.Controls.Add(Me.Lbl_selobs)
        Me.Controls.Add(Me.ObsCodeSelect)
        Me.Controls.Add(Me.Lbl_vgldat)
        Me.Controls.Add(Me.Lbl_datum)
        Me.Controls.Add(Me.Lbl_obs)
        Me.Controls.Add(Me.Lbl_observatory)
        Me.Controls.Add(Me.Lbl_obscode)
        Me.Controls.Add(Me.StatusStrip1)
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Monthly"
        Me.Text = "Monthly"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Sets the shared state that Laden and the list filling read, then builds the list. If fehler
    ''' is 0 the wait cursor is not reset in this handler.
    ''' </summary>
    Private Sub Monthly_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        anzeige = 0

        SerialA = DateTime.Today

        ' Empty means all observatories, so the first fill is unfiltered.
        ObsCodeSelect.Text = ""
        ' "only totals" starts as its box shows, unticked.
        check_totals = CheckBox1.Checked
        Laden()

        ' Copies NEOPlanner's shared neomembers into this form's field once per load, after Laden.
        neomembers = NEOPlanner.neomembers

        ' The list is built only when Laden leaves fehler at 0. Otherwise the wait cursor is reset
        ' here and the list stays unfilled.
        If fehler = 0 Then
            ' ordner is reused as a scratch path. RTrim(ordner3) gets the file name appended
            ' directly, so ordner3 must end with a path separator. Kill runs only when the file
            ' exists.
            ordner = RTrim(ordner3) + "ObsCodesWiki_notfound.txt"
            If File.Exists(ordner) Then Kill(ordner)
            lastaction = "    "
            Call workingarea()
            Call Liste_fuellen()
        Else
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub ListView_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView.MouseDoubleClick
        ' Only the last selected row is used, because the loop exits after its first pass.
        For i As Long = (ListView.SelectedIndices.Count - 1) To 0 Step -1
            ' Item, Posi and sternwarte are shared fields. Monthly_Details reads sternwarte,
            ' jahrpub and monatpub, so all three must be set before the details window is shown or
            ' refreshed.
            Item = ListView.Items(ListView.SelectedIndices(CInt(i)))
            Posi = Item.SubItems(0).Text
            sternwarte = Item.SubItems(1).Text

            ' The first four characters of the label are the year, e.g. "2024-03" gives "2024".
            jahrpub = Microsoft.VisualBasic.Mid(Lbl_vgldat.Text, 1, 4)
            ' Gray means year mode, so the month is fixed to "01". Otherwise chars 6-7 of the
            ' label give the month, e.g. "2024-03" gives "03".
            If Lbl_vgldat.BackColor = Color.Gray Then monatpub = "01" Else monatpub = Microsoft.VisualBasic.Mid(Lbl_vgldat.Text, 6, 2)
            ' An open details window is refreshed in place rather than shown a second time.
            If Monthly_Details.IsDisposed = False AndAlso Monthly_Details.Visible = True Then
                ' Show raises the details form's Load event, which also calls
                ' RefreshMonthlyDetails, so both branches list the chosen station and period.
                Monthly_Details.RefreshMonthlyDetails()
            Else
                Monthly_Details.Show()
            End If
            Exit For
        Next
    End Sub

End Class
