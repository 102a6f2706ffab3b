Partial Class Revise
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Revise))
        Me.Lbl_obs = New System.Windows.Forms.Label()
        Me.Lbl_observatory = New System.Windows.Forms.Label()
        Me.Lbl_obscode = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLbl1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLblZeit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusActObs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ListView = New System.Windows.Forms.ListView()
        Me.Lbl_startdatum = New System.Windows.Forms.Label()
        Me.Startzeit = New System.Windows.Forms.TextBox()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.Lbl_siderialtime = New System.Windows.Forms.Label()
        Me.Siderialtime = New System.Windows.Forms.TextBox()
        Me.Lbl_observationslotstart = New System.Windows.Forms.Label()
        Me.Lbl_observationslotend = New System.Windows.Forms.Label()
        Me.observationslotstart = New System.Windows.Forms.TextBox()
        Me.observationslotend = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.But_ori = New System.Windows.Forms.Button()
        Me.But_Object_Information = New System.Windows.Forms.Button()
        Me.Lbl_KeyInfos = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.But_explanations = New System.Windows.Forms.Button()
        Me.Lbl_explantions = New System.Windows.Forms.Label()
        Me.But_NEOCPCheck = New System.Windows.Forms.Button()
        Me.But_Print = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDialog2 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument3 = New System.Drawing.Printing.PrintDocument()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.L3 = New System.Windows.Forms.Label()
        Me.But_Ephem = New System.Windows.Forms.Button()
        Me.But_WA = New System.Windows.Forms.Button()
        Me.altstart = New System.Windows.Forms.Label()
        Me.Executestart = New System.Windows.Forms.TextBox()
        Me.But_Execute = New System.Windows.Forms.Button()
        Me.Lbl_warten = New System.Windows.Forms.Label()
        Me.SiderialtimeLT = New System.Windows.Forms.TextBox()
        Me.Lbl_mid = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.But_light = New System.Windows.Forms.Button()
        Me.But_fixerobserve = New System.Windows.Forms.Button()
        Me.But_NEOfixer = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl_obs
        '
        Me.Lbl_obs.AutoSize = True
        Me.Lbl_obs.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_obs.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obs.Location = New System.Drawing.Point(615, 17)
        Me.Lbl_obs.MinimumSize = New System.Drawing.Size(35, 0)
        Me.Lbl_obs.Name = "Lbl_obs"
        Me.Lbl_obs.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_obs.TabIndex = 36
        '
        'Lbl_observatory
        '
        Me.Lbl_observatory.AutoSize = True
        Me.Lbl_observatory.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_observatory.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_observatory.Location = New System.Drawing.Point(656, 17)
        Me.Lbl_observatory.MinimumSize = New System.Drawing.Size(350, 0)
        Me.Lbl_observatory.Name = "Lbl_observatory"
        Me.Lbl_observatory.Size = New System.Drawing.Size(350, 13)
        Me.Lbl_observatory.TabIndex = 35
        '
        'Lbl_obscode
        '
        Me.Lbl_obscode.AutoSize = True
        Me.Lbl_obscode.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obscode.Location = New System.Drawing.Point(432, 17)
        Me.Lbl_obscode.Name = "Lbl_obscode"
        Me.Lbl_obscode.Size = New System.Drawing.Size(113, 13)
        Me.Lbl_obscode.TabIndex = 34
        Me.Lbl_obscode.Text = "IAU Observatory Code"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLbl1, Me.StatusLblZeit, Me.StatusActObs})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 776)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1451, 22)
        Me.StatusStrip1.TabIndex = 37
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
        'ListView
        '
        Me.ListView.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListView.ForeColor = System.Drawing.Color.Blue
        Me.ListView.HideSelection = False
        Me.ListView.Location = New System.Drawing.Point(20, 90)
        Me.ListView.Name = "ListView"
        Me.ListView.Size = New System.Drawing.Size(1411, 638)
        Me.ListView.TabIndex = 38
        Me.ListView.UseCompatibleStateImageBehavior = False
        '
        'Lbl_startdatum
        '
        Me.Lbl_startdatum.AutoSize = True
        Me.Lbl_startdatum.Location = New System.Drawing.Point(14, 42)
        Me.Lbl_startdatum.Name = "Lbl_startdatum"
        Me.Lbl_startdatum.Size = New System.Drawing.Size(59, 13)
        Me.Lbl_startdatum.TabIndex = 40
        Me.Lbl_startdatum.Text = "START LT"
        Me.ToolTip1.SetToolTip(Me.Lbl_startdatum, resources.GetString("Lbl_startdatum.ToolTip"))
        '
        'Startzeit
        '
        Me.Startzeit.Location = New System.Drawing.Point(79, 37)
        Me.Startzeit.Name = "Startzeit"
        Me.Startzeit.ReadOnly = True
        Me.Startzeit.Size = New System.Drawing.Size(119, 20)
        Me.Startzeit.TabIndex = 0
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ButClose.Location = New System.Drawing.Point(16, 739)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(191, 23)
        Me.ButClose.TabIndex = 8
        Me.ButClose.Text = "Close"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'Lbl_siderialtime
        '
        Me.Lbl_siderialtime.AutoSize = True
        Me.Lbl_siderialtime.Location = New System.Drawing.Point(14, 15)
        Me.Lbl_siderialtime.Name = "Lbl_siderialtime"
        Me.Lbl_siderialtime.Size = New System.Drawing.Size(106, 13)
        Me.Lbl_siderialtime.TabIndex = 59
        Me.Lbl_siderialtime.Text = "Siderial time 00:00LT"
        Me.ToolTip1.SetToolTip(Me.Lbl_siderialtime, resources.GetString("Lbl_siderialtime.ToolTip"))
        '
        'Siderialtime
        '
        Me.Siderialtime.Location = New System.Drawing.Point(303, 12)
        Me.Siderialtime.Name = "Siderialtime"
        Me.Siderialtime.ReadOnly = True
        Me.Siderialtime.Size = New System.Drawing.Size(45, 20)
        Me.Siderialtime.TabIndex = 60
        '
        'Lbl_observationslotstart
        '
        Me.Lbl_observationslotstart.AutoSize = True
        Me.Lbl_observationslotstart.Location = New System.Drawing.Point(430, 40)
        Me.Lbl_observationslotstart.Name = "Lbl_observationslotstart"
        Me.Lbl_observationslotstart.Size = New System.Drawing.Size(106, 13)
        Me.Lbl_observationslotstart.TabIndex = 61
        Me.Lbl_observationslotstart.Text = "Observation slot start"
        Me.ToolTip1.SetToolTip(Me.Lbl_observationslotstart, resources.GetString("Lbl_observationslotstart.ToolTip"))
        '
        'Lbl_observationslotend
        '
        Me.Lbl_observationslotend.AutoSize = True
        Me.Lbl_observationslotend.Location = New System.Drawing.Point(587, 40)
        Me.Lbl_observationslotend.Name = "Lbl_observationslotend"
        Me.Lbl_observationslotend.Size = New System.Drawing.Size(25, 13)
        Me.Lbl_observationslotend.TabIndex = 62
        Me.Lbl_observationslotend.Text = "end"
        '
        'observationslotstart
        '
        Me.observationslotstart.Location = New System.Drawing.Point(543, 36)
        Me.observationslotstart.Name = "observationslotstart"
        Me.observationslotstart.ReadOnly = True
        Me.observationslotstart.Size = New System.Drawing.Size(38, 20)
        Me.observationslotstart.TabIndex = 63
        '
        'observationslotend
        '
        Me.observationslotend.Location = New System.Drawing.Point(618, 36)
        Me.observationslotend.Name = "observationslotend"
        Me.observationslotend.ReadOnly = True
        Me.observationslotend.Size = New System.Drawing.Size(43, 20)
        Me.observationslotend.TabIndex = 64
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.NavajoWhite
        Me.ProgressBar1.Location = New System.Drawing.Point(1175, 739)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(256, 23)
        Me.ProgressBar1.Step = 20
        Me.ProgressBar1.TabIndex = 65
        Me.ProgressBar1.Visible = False
        '
        'But_ori
        '
        Me.But_ori.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_ori.Location = New System.Drawing.Point(225, 739)
        Me.But_ori.Name = "But_ori"
        Me.But_ori.Size = New System.Drawing.Size(191, 23)
        Me.But_ori.TabIndex = 9
        Me.But_ori.Text = "Reset"
        Me.ToolTip1.SetToolTip(Me.But_ori, "All changes are reversed and the original planning is restored.")
        Me.But_ori.UseVisualStyleBackColor = False
        '
        'But_Object_Information
        '
        Me.But_Object_Information.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Object_Information.Location = New System.Drawing.Point(435, 739)
        Me.But_Object_Information.Name = "But_Object_Information"
        Me.But_Object_Information.Size = New System.Drawing.Size(191, 23)
        Me.But_Object_Information.TabIndex = 10
        Me.But_Object_Information.Text = "Object Information"
        Me.ToolTip1.SetToolTip(Me.But_Object_Information, "Displays a window with special information about the objects such as number of pre" &
        "vious observations, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "date and observatory of the last observation, type of object, orb" &
        "it element data or flyby data.")
        Me.But_Object_Information.UseVisualStyleBackColor = False
        '
        'Lbl_KeyInfos
        '
        Me.Lbl_KeyInfos.AutoSize = True
        Me.Lbl_KeyInfos.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_KeyInfos.Location = New System.Drawing.Point(697, 36)
        Me.Lbl_KeyInfos.Name = "Lbl_KeyInfos"
        Me.Lbl_KeyInfos.Size = New System.Drawing.Size(410, 13)
        Me.Lbl_KeyInfos.TabIndex = 93
        Me.Lbl_KeyInfos.Text = "Mark one or several positions and push G = Change No. of groups or  DEL = Delete, " &
    " "
        Me.ToolTip1.SetToolTip(Me.Lbl_KeyInfos, "By marking positions you can perform various actions such as C-copy, M-move, DEL-d" &
        "elete, G-adjust stack groups, E-ephemeris details, S-scout or M-MPC details.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label1.Location = New System.Drawing.Point(697, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 13)
        Me.Label1.TabIndex = 94
        Me.Label1.Text = "Mark one position for C = Copy, M = Move position."
        Me.ToolTip1.SetToolTip(Me.Label1, "By marking positions you can perform various actions such as C-copy, M-move, DEL-d" &
        "elete, G-adjust stack groups, E-ephemeris details, S-scout or M-MPC details.")
        '
        'But_explanations
        '
        Me.But_explanations.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_explanations.ForeColor = System.Drawing.SystemColors.Window
        Me.But_explanations.Location = New System.Drawing.Point(1355, 12)
        Me.But_explanations.Name = "But_explanations"
        Me.But_explanations.Size = New System.Drawing.Size(75, 23)
        Me.But_explanations.TabIndex = 5
        Me.But_explanations.Text = "Explanations"
        Me.ToolTip1.SetToolTip(Me.But_explanations, "A window-related help page is displayed on the Internet.")
        Me.But_explanations.UseVisualStyleBackColor = False
        '
        'Lbl_explantions
        '
        Me.Lbl_explantions.AutoSize = True
        Me.Lbl_explantions.Location = New System.Drawing.Point(1282, 53)
        Me.Lbl_explantions.Name = "Lbl_explantions"
        Me.Lbl_explantions.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_explantions.TabIndex = 96
        '
        'But_NEOCPCheck
        '
        Me.But_NEOCPCheck.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_NEOCPCheck.Location = New System.Drawing.Point(844, 739)
        Me.But_NEOCPCheck.Name = "But_NEOCPCheck"
        Me.But_NEOCPCheck.Size = New System.Drawing.Size(191, 23)
        Me.But_NEOCPCheck.TabIndex = 12
        Me.But_NEOCPCheck.Text = "NEOCP Check"
        Me.ToolTip1.SetToolTip(Me.But_NEOCPCheck, resources.GetString("But_NEOCPCheck.ToolTip"))
        Me.But_NEOCPCheck.UseVisualStyleBackColor = False
        '
        'But_Print
        '
        Me.But_Print.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Print.ForeColor = System.Drawing.SystemColors.Window
        Me.But_Print.Location = New System.Drawing.Point(1264, 12)
        Me.But_Print.Name = "But_Print"
        Me.But_Print.Size = New System.Drawing.Size(85, 23)
        Me.But_Print.TabIndex = 4
        Me.But_Print.Text = "Save list"
        Me.ToolTip1.SetToolTip(Me.But_Print, resources.GetString("But_Print.ToolTip"))
        Me.But_Print.UseVisualStyleBackColor = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDialog2
        '
        Me.PrintDialog2.UseEXDialog = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label2.Location = New System.Drawing.Point(697, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(679, 13)
        Me.Label2.TabIndex = 99
        Me.Label2.Text = "Mark one position for E = Details of ephemeris, I = Scout or MPC Ephemeris, Doubl" &
    "e Click = Orbit details on MPC and JPL, S = Execute Search"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label4.Location = New System.Drawing.Point(977, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(187, 13)
        Me.Label4.TabIndex = 101
        Me.Label4.Text = "Save list for .txt, .csv, .jpg, .htm output"
        '
        'L3
        '
        Me.L3.AutoSize = True
        Me.L3.Location = New System.Drawing.Point(667, 40)
        Me.L3.Name = "L3"
        Me.L3.Size = New System.Drawing.Size(20, 13)
        Me.L3.TabIndex = 102
        Me.L3.Text = "LT"
        '
        'But_Ephem
        '
        Me.But_Ephem.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Ephem.Location = New System.Drawing.Point(646, 739)
        Me.But_Ephem.Name = "But_Ephem"
        Me.But_Ephem.Size = New System.Drawing.Size(178, 23)
        Me.But_Ephem.TabIndex = 11
        Me.But_Ephem.Text = "Ephemeris links"
        Me.ToolTip1.SetToolTip(Me.But_Ephem, resources.GetString("But_Ephem.ToolTip"))
        Me.But_Ephem.UseVisualStyleBackColor = False
        '
        'But_WA
        '
        Me.But_WA.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_WA.ForeColor = System.Drawing.SystemColors.Window
        Me.But_WA.Location = New System.Drawing.Point(1173, 12)
        Me.But_WA.Name = "But_WA"
        Me.But_WA.Size = New System.Drawing.Size(85, 23)
        Me.But_WA.TabIndex = 3
        Me.But_WA.Text = "Height"
        Me.ToolTip1.SetToolTip(Me.But_WA, "Change the height of the Window")
        Me.But_WA.UseVisualStyleBackColor = False
        '
        'altstart
        '
        Me.altstart.AutoSize = True
        Me.altstart.Location = New System.Drawing.Point(17, 67)
        Me.altstart.Name = "altstart"
        Me.altstart.Size = New System.Drawing.Size(120, 13)
        Me.altstart.TabIndex = 103
        Me.altstart.Text = "new start LT 0000-2359"
        Me.ToolTip1.SetToolTip(Me.altstart, resources.GetString("altstart.ToolTip"))
        '
        'Executestart
        '
        Me.Executestart.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Executestart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Executestart.ForeColor = System.Drawing.SystemColors.Window
        Me.Executestart.Location = New System.Drawing.Point(143, 63)
        Me.Executestart.Name = "Executestart"
        Me.Executestart.Size = New System.Drawing.Size(55, 20)
        Me.Executestart.TabIndex = 104
        '
        'But_Execute
        '
        Me.But_Execute.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Execute.Location = New System.Drawing.Point(215, 60)
        Me.But_Execute.Name = "But_Execute"
        Me.But_Execute.Size = New System.Drawing.Size(133, 23)
        Me.But_Execute.TabIndex = 2
        Me.But_Execute.Text = "Execute smart Planning"
        Me.ToolTip1.SetToolTip(Me.But_Execute, resources.GetString("But_Execute.ToolTip"))
        Me.But_Execute.UseVisualStyleBackColor = False
        '
        'Lbl_warten
        '
        Me.Lbl_warten.AutoSize = True
        Me.Lbl_warten.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_warten.ForeColor = System.Drawing.Color.Salmon
        Me.Lbl_warten.Location = New System.Drawing.Point(363, 62)
        Me.Lbl_warten.Name = "Lbl_warten"
        Me.Lbl_warten.Size = New System.Drawing.Size(324, 25)
        Me.Lbl_warten.TabIndex = 106
        Me.Lbl_warten.Text = "Wait please, calculation proceed"
        Me.Lbl_warten.Visible = False
        '
        'SiderialtimeLT
        '
        Me.SiderialtimeLT.Location = New System.Drawing.Point(153, 12)
        Me.SiderialtimeLT.Name = "SiderialtimeLT"
        Me.SiderialtimeLT.ReadOnly = True
        Me.SiderialtimeLT.Size = New System.Drawing.Size(45, 20)
        Me.SiderialtimeLT.TabIndex = 204
        '
        'Lbl_mid
        '
        Me.Lbl_mid.AutoSize = True
        Me.Lbl_mid.Location = New System.Drawing.Point(218, 15)
        Me.Lbl_mid.Name = "Lbl_mid"
        Me.Lbl_mid.Size = New System.Drawing.Size(79, 13)
        Me.Lbl_mid.TabIndex = 205
        Me.Lbl_mid.Text = "at true midnight"
        Me.ToolTip1.SetToolTip(Me.Lbl_mid, resources.GetString("Lbl_mid.ToolTip"))
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ListBox1.ForeColor = System.Drawing.SystemColors.Window
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(590, 275)
        Me.ListBox1.MultiColumn = True
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(321, 264)
        Me.ListBox1.TabIndex = 206
        Me.ListBox1.Visible = False
        '
        'But_light
        '
        Me.But_light.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_light.Location = New System.Drawing.Point(215, 34)
        Me.But_light.Name = "But_light"
        Me.But_light.Size = New System.Drawing.Size(133, 23)
        Me.But_light.TabIndex = 1
        Me.But_light.Text = "Light conditions on/off"
        Me.ToolTip1.SetToolTip(Me.But_light, "Display of the light conditions via a list box. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "At higher latitudes in th" &
        "e hemispheres, reduced data is shown around the time of the summer solstice and " &
        "missing astronomical time.")
        Me.But_light.UseVisualStyleBackColor = False
        '
        'But_fixerobserve
        '
        Me.But_fixerobserve.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_fixerobserve.Location = New System.Drawing.Point(1304, 44)
        Me.But_fixerobserve.Name = "But_fixerobserve"
        Me.But_fixerobserve.Size = New System.Drawing.Size(126, 23)
        Me.But_fixerobserve.TabIndex = 7
        Me.But_fixerobserve.Text = "NEO Fixer will observe"
        Me.But_fixerobserve.UseVisualStyleBackColor = False
        '
        'But_NEOfixer
        '
        Me.But_NEOfixer.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_NEOfixer.Location = New System.Drawing.Point(1170, 44)
        Me.But_NEOfixer.Name = "But_NEOfixer"
        Me.But_NEOfixer.Size = New System.Drawing.Size(128, 23)
        Me.But_NEOfixer.TabIndex = 6
        Me.But_NEOfixer.Text = "NEO Fixer Homepage"
        Me.But_NEOfixer.UseVisualStyleBackColor = False
        '
        'Revise
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1451, 798)
        Me.Controls.Add(Me.But_NEOfixer)
        Me.Controls.Add(Me.But_fixerobserve)
        Me.Controls.Add(Me.But_light)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Lbl_mid)
        Me.Controls.Add(Me.SiderialtimeLT)
        Me.Controls.Add(Me.Lbl_warten)
        Me.Controls.Add(Me.But_Execute)
        Me.Controls.Add(Me.Executestart)
        Me.Controls.Add(Me.altstart)
        Me.Controls.Add(Me.But_WA)
        Me.Controls.Add(Me.But_Ephem)
        Me.Controls.Add(Me.L3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.But_Print)
        Me.Controls.Add(Me.But_NEOCPCheck)
        Me.Controls.Add(Me.Lbl_explantions)
        Me.Controls.Add(Me.But_explanations)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lbl_KeyInfos)
        Me.Controls.Add(Me.But_Object_Information)
        Me.Controls.Add(Me.But_ori)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.observationslotend)
        Me.Controls.Add(Me.observationslotstart)
        Me.Controls.Add(Me.Lbl_observationslotend)
        Me.Controls.Add(Me.Lbl_observationslotstart)
        Me.Controls.Add(Me.Siderialtime)
        Me.Controls.Add(Me.Lbl_siderialtime)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Startzeit)
        Me.Controls.Add(Me.Lbl_startdatum)
        Me.Controls.Add(Me.ListView)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Lbl_obs)
        Me.Controls.Add(Me.Lbl_observatory)
        Me.Controls.Add(Me.Lbl_obscode)
        Me.ForeColor = System.Drawing.Color.Wheat
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Revise"
        Me.Text = "Revise"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Lbl_obs As Label
    Friend WithEvents Lbl_observatory As Label
    Friend WithEvents Lbl_obscode As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents StatusLbl1 As ToolStripStatusLabel
    Friend WithEvents StatusLblZeit As ToolStripStatusLabel
    Friend WithEvents StatusActObs As ToolStripStatusLabel
    Friend WithEvents ListView As ListView
    Friend WithEvents Lbl_startdatum As Label
    Friend WithEvents Startzeit As TextBox
    Friend WithEvents ButClose As Button
End Class
