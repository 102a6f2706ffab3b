Partial Class Object_Information
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Object_Information))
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
        Me.Lbl_earth_1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lbl_flyby_1 = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog2 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.But_Print = New System.Windows.Forms.Button()
        Me.But_explanations = New System.Windows.Forms.Button()
        Me.Lbl_explantions = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.But_WA = New System.Windows.Forms.Button()
        Me.Lbl_lastobs = New System.Windows.Forms.Label()
        Me.But_MOID = New System.Windows.Forms.Button()
        Me.Lbl_lastobs_red = New System.Windows.Forms.Label()
        Me.Lbl_earth_blue = New System.Windows.Forms.Label()
        Me.Lbl_earth_2 = New System.Windows.Forms.Label()
        Me.Lbl_earth_green = New System.Windows.Forms.Label()
        Me.Lbl_earth_3 = New System.Windows.Forms.Label()
        Me.Lbl_earth_darkred = New System.Windows.Forms.Label()
        Me.Lbl_flyby_blueviolet = New System.Windows.Forms.Label()
        Me.Lbl_flyby_2 = New System.Windows.Forms.Label()
        Me.Lbl_flyby_green = New System.Windows.Forms.Label()
        Me.Lbl_flyby_3 = New System.Windows.Forms.Label()
        Me.Lbl_flyby_orangered = New System.Windows.Forms.Label()
        Me.Lbl_earth_red = New System.Windows.Forms.Label()
        Me.Lbl_earth_4 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Lbl_or = New System.Windows.Forms.Label()
        Me.Lbl_origin = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.But_orbit = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.txtRow = New System.Windows.Forms.Label()
        Me.txtColumn = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Lbl_earth_6 = New System.Windows.Forms.Label()
        Me.Lbl_earth_pink = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl_obs
        '
        Me.Lbl_obs.AutoSize = True
        Me.Lbl_obs.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_obs.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obs.Location = New System.Drawing.Point(286, 17)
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
        Me.Lbl_observatory.Location = New System.Drawing.Point(366, 17)
        Me.Lbl_observatory.MinimumSize = New System.Drawing.Size(500, 0)
        Me.Lbl_observatory.Name = "Lbl_observatory"
        Me.Lbl_observatory.Size = New System.Drawing.Size(500, 13)
        Me.Lbl_observatory.TabIndex = 35
        '
        'Lbl_obscode
        '
        Me.Lbl_obscode.AutoSize = True
        Me.Lbl_obscode.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obscode.Location = New System.Drawing.Point(73, 17)
        Me.Lbl_obscode.Name = "Lbl_obscode"
        Me.Lbl_obscode.Size = New System.Drawing.Size(113, 13)
        Me.Lbl_obscode.TabIndex = 34
        Me.Lbl_obscode.Text = "IAU Observatory Code"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLbl1, Me.StatusLblZeit, Me.StatusActObs})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 794)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1334, 22)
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
        Me.ListView.HoverSelection = True
        Me.ListView.Location = New System.Drawing.Point(14, 90)
        Me.ListView.Name = "ListView"
        Me.ListView.Size = New System.Drawing.Size(1306, 638)
        Me.ListView.TabIndex = 38
        Me.ListView.UseCompatibleStateImageBehavior = False
        '
        'Lbl_startdatum
        '
        Me.Lbl_startdatum.AutoSize = True
        Me.Lbl_startdatum.Location = New System.Drawing.Point(13, 54)
        Me.Lbl_startdatum.Name = "Lbl_startdatum"
        Me.Lbl_startdatum.Size = New System.Drawing.Size(43, 13)
        Me.Lbl_startdatum.TabIndex = 40
        Me.Lbl_startdatum.Text = "START"
        Me.ToolTip1.SetToolTip(Me.Lbl_startdatum, resources.GetString("Lbl_startdatum.ToolTip"))
        '
        'Startzeit
        '
        Me.Startzeit.Location = New System.Drawing.Point(76, 51)
        Me.Startzeit.Name = "Startzeit"
        Me.Startzeit.ReadOnly = True
        Me.Startzeit.Size = New System.Drawing.Size(119, 20)
        Me.Startzeit.TabIndex = 41
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ButClose.Location = New System.Drawing.Point(16, 739)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(191, 23)
        Me.ButClose.TabIndex = 3
        Me.ButClose.Text = "Close"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'Lbl_siderialtime
        '
        Me.Lbl_siderialtime.AutoSize = True
        Me.Lbl_siderialtime.Location = New System.Drawing.Point(217, 53)
        Me.Lbl_siderialtime.Name = "Lbl_siderialtime"
        Me.Lbl_siderialtime.Size = New System.Drawing.Size(63, 13)
        Me.Lbl_siderialtime.TabIndex = 59
        Me.Lbl_siderialtime.Text = "Siderial time"
        Me.ToolTip1.SetToolTip(Me.Lbl_siderialtime, resources.GetString("Lbl_siderialtime.ToolTip"))
        '
        'Siderialtime
        '
        Me.Siderialtime.Location = New System.Drawing.Point(289, 51)
        Me.Siderialtime.Name = "Siderialtime"
        Me.Siderialtime.ReadOnly = True
        Me.Siderialtime.Size = New System.Drawing.Size(45, 20)
        Me.Siderialtime.TabIndex = 60
        '
        'Lbl_observationslotstart
        '
        Me.Lbl_observationslotstart.AutoSize = True
        Me.Lbl_observationslotstart.Location = New System.Drawing.Point(366, 54)
        Me.Lbl_observationslotstart.Name = "Lbl_observationslotstart"
        Me.Lbl_observationslotstart.Size = New System.Drawing.Size(106, 13)
        Me.Lbl_observationslotstart.TabIndex = 61
        Me.Lbl_observationslotstart.Text = "Observation slot start"
        Me.ToolTip1.SetToolTip(Me.Lbl_observationslotstart, resources.GetString("Lbl_observationslotstart.ToolTip"))
        '
        'Lbl_observationslotend
        '
        Me.Lbl_observationslotend.AutoSize = True
        Me.Lbl_observationslotend.Location = New System.Drawing.Point(522, 54)
        Me.Lbl_observationslotend.Name = "Lbl_observationslotend"
        Me.Lbl_observationslotend.Size = New System.Drawing.Size(25, 13)
        Me.Lbl_observationslotend.TabIndex = 62
        Me.Lbl_observationslotend.Text = "end"
        '
        'observationslotstart
        '
        Me.observationslotstart.Location = New System.Drawing.Point(478, 51)
        Me.observationslotstart.Name = "observationslotstart"
        Me.observationslotstart.ReadOnly = True
        Me.observationslotstart.Size = New System.Drawing.Size(37, 20)
        Me.observationslotstart.TabIndex = 63
        '
        'observationslotend
        '
        Me.observationslotend.Location = New System.Drawing.Point(553, 51)
        Me.observationslotend.Name = "observationslotend"
        Me.observationslotend.ReadOnly = True
        Me.observationslotend.Size = New System.Drawing.Size(38, 20)
        Me.observationslotend.TabIndex = 64
        '
        'Lbl_earth_1
        '
        Me.Lbl_earth_1.AutoSize = True
        Me.Lbl_earth_1.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_earth_1.Location = New System.Drawing.Point(451, 736)
        Me.Lbl_earth_1.Name = "Lbl_earth_1"
        Me.Lbl_earth_1.Size = New System.Drawing.Size(230, 13)
        Me.Lbl_earth_1.TabIndex = 65
        Me.Lbl_earth_1.Text = "Earth MOID - Approximately outside Moon orbit:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label2.Location = New System.Drawing.Point(987, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(334, 13)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "Mark one position and Double Click = Object details on MPC and JPL"
        '
        'Lbl_flyby_1
        '
        Me.Lbl_flyby_1.AutoSize = True
        Me.Lbl_flyby_1.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_flyby_1.Location = New System.Drawing.Point(451, 753)
        Me.Lbl_flyby_1.Name = "Lbl_flyby_1"
        Me.Lbl_flyby_1.Size = New System.Drawing.Size(319, 13)
        Me.Lbl_flyby_1.TabIndex = 96
        Me.Lbl_flyby_1.Text = "Flyby date only within 0.5 AU distance - Colors: upcoming objects: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PrintDialog1
        '
        Me.PrintDialog1.AllowCurrentPage = True
        Me.PrintDialog1.AllowSelection = True
        Me.PrintDialog1.PrintToFile = True
        Me.PrintDialog1.ShowHelp = True
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDialog2
        '
        Me.PrintDialog2.UseEXDialog = True
        '
        'But_Print
        '
        Me.But_Print.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Print.Location = New System.Drawing.Point(1151, 12)
        Me.But_Print.Name = "But_Print"
        Me.But_Print.Size = New System.Drawing.Size(84, 23)
        Me.But_Print.TabIndex = 1
        Me.But_Print.Text = "Save list"
        Me.ToolTip1.SetToolTip(Me.But_Print, resources.GetString("But_Print.ToolTip"))
        Me.But_Print.UseVisualStyleBackColor = False
        '
        'But_explanations
        '
        Me.But_explanations.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_explanations.ForeColor = System.Drawing.SystemColors.Window
        Me.But_explanations.Location = New System.Drawing.Point(1245, 12)
        Me.But_explanations.Name = "But_explanations"
        Me.But_explanations.Size = New System.Drawing.Size(75, 23)
        Me.But_explanations.TabIndex = 2
        Me.But_explanations.Text = "Explanations"
        Me.ToolTip1.SetToolTip(Me.But_explanations, "A window-related help page is displayed on the Internet.")
        Me.But_explanations.UseVisualStyleBackColor = False
        '
        'Lbl_explantions
        '
        Me.Lbl_explantions.AutoSize = True
        Me.Lbl_explantions.Location = New System.Drawing.Point(1280, 71)
        Me.Lbl_explantions.Name = "Lbl_explantions"
        Me.Lbl_explantions.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_explantions.TabIndex = 99
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label4.Location = New System.Drawing.Point(987, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(187, 13)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "Save list for .txt, .csv, .jpg, .htm output"
        '
        'But_WA
        '
        Me.But_WA.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_WA.ForeColor = System.Drawing.SystemColors.Window
        Me.But_WA.Location = New System.Drawing.Point(1054, 12)
        Me.But_WA.Name = "But_WA"
        Me.But_WA.Size = New System.Drawing.Size(85, 23)
        Me.But_WA.TabIndex = 0
        Me.But_WA.Text = "Height"
        Me.ToolTip1.SetToolTip(Me.But_WA, "Change the height of the Window")
        Me.But_WA.UseVisualStyleBackColor = False
        '
        'Lbl_lastobs
        '
        Me.Lbl_lastobs.AutoSize = True
        Me.Lbl_lastobs.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_lastobs.Location = New System.Drawing.Point(839, 47)
        Me.Lbl_lastobs.Name = "Lbl_lastobs"
        Me.Lbl_lastobs.Size = New System.Drawing.Size(132, 26)
        Me.Lbl_lastobs.TabIndex = 130
        Me.Lbl_lastobs.Text = "last observation was more " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "than 90 days ago:"
        '
        'But_MOID
        '
        Me.But_MOID.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_MOID.Location = New System.Drawing.Point(230, 739)
        Me.But_MOID.Name = "But_MOID"
        Me.But_MOID.Size = New System.Drawing.Size(191, 23)
        Me.But_MOID.TabIndex = 4
        Me.But_MOID.Text = "NEO Ranking"
        Me.ToolTip1.SetToolTip(Me.But_MOID, resources.GetString("But_MOID.ToolTip"))
        Me.But_MOID.UseVisualStyleBackColor = False
        '
        'Lbl_lastobs_red
        '
        Me.Lbl_lastobs_red.AutoSize = True
        Me.Lbl_lastobs_red.ForeColor = System.Drawing.Color.Red
        Me.Lbl_lastobs_red.Location = New System.Drawing.Point(930, 60)
        Me.Lbl_lastobs_red.Name = "Lbl_lastobs_red"
        Me.Lbl_lastobs_red.Size = New System.Drawing.Size(27, 13)
        Me.Lbl_lastobs_red.TabIndex = 132
        Me.Lbl_lastobs_red.Text = "Red"
        '
        'Lbl_earth_blue
        '
        Me.Lbl_earth_blue.AutoSize = True
        Me.Lbl_earth_blue.ForeColor = System.Drawing.Color.SkyBlue
        Me.Lbl_earth_blue.Location = New System.Drawing.Point(680, 736)
        Me.Lbl_earth_blue.Name = "Lbl_earth_blue"
        Me.Lbl_earth_blue.Size = New System.Drawing.Size(28, 13)
        Me.Lbl_earth_blue.TabIndex = 133
        Me.Lbl_earth_blue.Text = "Blue"
        '
        'Lbl_earth_2
        '
        Me.Lbl_earth_2.AutoSize = True
        Me.Lbl_earth_2.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_earth_2.Location = New System.Drawing.Point(722, 736)
        Me.Lbl_earth_2.Name = "Lbl_earth_2"
        Me.Lbl_earth_2.Size = New System.Drawing.Size(90, 13)
        Me.Lbl_earth_2.TabIndex = 134
        Me.Lbl_earth_2.Text = "inside Moon orbit:"
        '
        'Lbl_earth_green
        '
        Me.Lbl_earth_green.AutoSize = True
        Me.Lbl_earth_green.ForeColor = System.Drawing.Color.LimeGreen
        Me.Lbl_earth_green.Location = New System.Drawing.Point(810, 736)
        Me.Lbl_earth_green.Name = "Lbl_earth_green"
        Me.Lbl_earth_green.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_earth_green.TabIndex = 135
        Me.Lbl_earth_green.Text = "Green"
        '
        'Lbl_earth_3
        '
        Me.Lbl_earth_3.AutoSize = True
        Me.Lbl_earth_3.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_earth_3.Location = New System.Drawing.Point(853, 736)
        Me.Lbl_earth_3.Name = "Lbl_earth_3"
        Me.Lbl_earth_3.Size = New System.Drawing.Size(110, 13)
        Me.Lbl_earth_3.TabIndex = 136
        Me.Lbl_earth_3.Text = "inside half Moon orbit:"
        '
        'Lbl_earth_darkred
        '
        Me.Lbl_earth_darkred.AutoSize = True
        Me.Lbl_earth_darkred.BackColor = System.Drawing.Color.Silver
        Me.Lbl_earth_darkred.ForeColor = System.Drawing.Color.DarkRed
        Me.Lbl_earth_darkred.Location = New System.Drawing.Point(1103, 736)
        Me.Lbl_earth_darkred.Name = "Lbl_earth_darkred"
        Me.Lbl_earth_darkred.Size = New System.Drawing.Size(53, 13)
        Me.Lbl_earth_darkred.TabIndex = 139
        Me.Lbl_earth_darkred.Text = "Dark Red"
        '
        'Lbl_flyby_blueviolet
        '
        Me.Lbl_flyby_blueviolet.AutoSize = True
        Me.Lbl_flyby_blueviolet.BackColor = System.Drawing.Color.Silver
        Me.Lbl_flyby_blueviolet.ForeColor = System.Drawing.Color.BlueViolet
        Me.Lbl_flyby_blueviolet.Location = New System.Drawing.Point(767, 753)
        Me.Lbl_flyby_blueviolet.Name = "Lbl_flyby_blueviolet"
        Me.Lbl_flyby_blueviolet.Size = New System.Drawing.Size(54, 13)
        Me.Lbl_flyby_blueviolet.TabIndex = 140
        Me.Lbl_flyby_blueviolet.Text = "BlueViolet"
        '
        'Lbl_flyby_2
        '
        Me.Lbl_flyby_2.AutoSize = True
        Me.Lbl_flyby_2.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_flyby_2.Location = New System.Drawing.Point(827, 753)
        Me.Lbl_flyby_2.Name = "Lbl_flyby_2"
        Me.Lbl_flyby_2.Size = New System.Drawing.Size(80, 13)
        Me.Lbl_flyby_2.TabIndex = 141
        Me.Lbl_flyby_2.Text = "today's objects:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Lbl_flyby_green
        '
        Me.Lbl_flyby_green.AutoSize = True
        Me.Lbl_flyby_green.ForeColor = System.Drawing.Color.LimeGreen
        Me.Lbl_flyby_green.Location = New System.Drawing.Point(905, 753)
        Me.Lbl_flyby_green.Name = "Lbl_flyby_green"
        Me.Lbl_flyby_green.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_flyby_green.TabIndex = 142
        Me.Lbl_flyby_green.Text = "Green"
        '
        'Lbl_flyby_3
        '
        Me.Lbl_flyby_3.AutoSize = True
        Me.Lbl_flyby_3.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_flyby_3.Location = New System.Drawing.Point(945, 753)
        Me.Lbl_flyby_3.Name = "Lbl_flyby_3"
        Me.Lbl_flyby_3.Size = New System.Drawing.Size(77, 13)
        Me.Lbl_flyby_3.TabIndex = 143
        Me.Lbl_flyby_3.Text = "recent objects:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Lbl_flyby_orangered
        '
        Me.Lbl_flyby_orangered.AutoSize = True
        Me.Lbl_flyby_orangered.ForeColor = System.Drawing.Color.OrangeRed
        Me.Lbl_flyby_orangered.Location = New System.Drawing.Point(1022, 753)
        Me.Lbl_flyby_orangered.Name = "Lbl_flyby_orangered"
        Me.Lbl_flyby_orangered.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_flyby_orangered.TabIndex = 144
        Me.Lbl_flyby_orangered.Text = "Orange Red"
        '
        'Lbl_earth_red
        '
        Me.Lbl_earth_red.AutoSize = True
        Me.Lbl_earth_red.ForeColor = System.Drawing.Color.Red
        Me.Lbl_earth_red.Location = New System.Drawing.Point(961, 736)
        Me.Lbl_earth_red.Name = "Lbl_earth_red"
        Me.Lbl_earth_red.Size = New System.Drawing.Size(27, 13)
        Me.Lbl_earth_red.TabIndex = 137
        Me.Lbl_earth_red.Text = "Red"
        '
        'Lbl_earth_4
        '
        Me.Lbl_earth_4.AutoSize = True
        Me.Lbl_earth_4.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_earth_4.Location = New System.Drawing.Point(998, 736)
        Me.Lbl_earth_4.Name = "Lbl_earth_4"
        Me.Lbl_earth_4.Size = New System.Drawing.Size(103, 13)
        Me.Lbl_earth_4.TabIndex = 138
        Me.Lbl_earth_4.Text = "inside satellite orbits:"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.LinkColor = System.Drawing.Color.Red
        Me.LinkLabel3.Location = New System.Drawing.Point(1163, 771)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(151, 13)
        Me.LinkLabel3.TabIndex = 155
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "JPL SSD/CNEOS API Service"
        '
        'Lbl_or
        '
        Me.Lbl_or.AutoSize = True
        Me.Lbl_or.Location = New System.Drawing.Point(1145, 771)
        Me.Lbl_or.Name = "Lbl_or"
        Me.Lbl_or.Size = New System.Drawing.Size(16, 13)
        Me.Lbl_or.TabIndex = 157
        Me.Lbl_or.Text = "or"
        '
        'Lbl_origin
        '
        Me.Lbl_origin.AutoSize = True
        Me.Lbl_origin.Location = New System.Drawing.Point(826, 771)
        Me.Lbl_origin.Name = "Lbl_origin"
        Me.Lbl_origin.Size = New System.Drawing.Size(81, 13)
        Me.Lbl_origin.TabIndex = 156
        Me.Lbl_origin.Text = "Flyby data from "
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Red
        Me.LinkLabel2.Location = New System.Drawing.Point(910, 771)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(229, 13)
        Me.LinkLabel2.TabIndex = 154
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "ESA API support"" for the NEOCC web services"
        '
        'But_orbit
        '
        Me.But_orbit.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_orbit.Location = New System.Drawing.Point(616, 50)
        Me.But_orbit.Name = "But_orbit"
        Me.But_orbit.Size = New System.Drawing.Size(143, 23)
        Me.But_orbit.TabIndex = 2
        Me.But_orbit.Text = "Orbit types/classes on/off"
        Me.ToolTip1.SetToolTip(Me.But_orbit, "Switches for displaying the orbit types and classes")
        Me.But_orbit.UseVisualStyleBackColor = False
        '
        'ListView1
        '
        Me.ListView1.AllowDrop = True
        Me.ListView1.BackColor = System.Drawing.Color.LavenderBlush
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(209, 148)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(909, 521)
        Me.ListView1.TabIndex = 209
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'txtRow
        '
        Me.txtRow.AutoSize = True
        Me.txtRow.Location = New System.Drawing.Point(873, 21)
        Me.txtRow.Name = "txtRow"
        Me.txtRow.Size = New System.Drawing.Size(29, 13)
        Me.txtRow.TabIndex = 210
        Me.txtRow.Text = "Row"
        Me.txtRow.Visible = False
        '
        'txtColumn
        '
        Me.txtColumn.AutoSize = True
        Me.txtColumn.Location = New System.Drawing.Point(924, 22)
        Me.txtColumn.Name = "txtColumn"
        Me.txtColumn.Size = New System.Drawing.Size(22, 13)
        Me.txtColumn.TabIndex = 211
        Me.txtColumn.Text = "Col"
        Me.txtColumn.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Neo_Planner.My.Resources.Resources.uncertainty
        Me.PictureBox1.Location = New System.Drawing.Point(247, 232)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(236, 313)
        Me.PictureBox1.TabIndex = 212
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Lbl_earth_6
        '
        Me.Lbl_earth_6.AutoSize = True
        Me.Lbl_earth_6.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_earth_6.Location = New System.Drawing.Point(1163, 736)
        Me.Lbl_earth_6.Name = "Lbl_earth_6"
        Me.Lbl_earth_6.Size = New System.Drawing.Size(82, 13)
        Me.Lbl_earth_6.TabIndex = 213
        Me.Lbl_earth_6.Text = "possible impact:"
        '
        'Lbl_earth_pink
        '
        Me.Lbl_earth_pink.AutoSize = True
        Me.Lbl_earth_pink.ForeColor = System.Drawing.Color.Fuchsia
        Me.Lbl_earth_pink.Location = New System.Drawing.Point(1243, 736)
        Me.Lbl_earth_pink.Name = "Lbl_earth_pink"
        Me.Lbl_earth_pink.Size = New System.Drawing.Size(44, 13)
        Me.Lbl_earth_pink.TabIndex = 214
        Me.Lbl_earth_pink.Text = "Fuchsia"
        '
        'Object_Information
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1334, 816)
        Me.Controls.Add(Me.Lbl_earth_pink)
        Me.Controls.Add(Me.Lbl_earth_6)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txtColumn)
        Me.Controls.Add(Me.txtRow)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.But_orbit)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.Lbl_or)
        Me.Controls.Add(Me.Lbl_origin)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.Lbl_flyby_orangered)
        Me.Controls.Add(Me.Lbl_flyby_3)
        Me.Controls.Add(Me.Lbl_flyby_green)
        Me.Controls.Add(Me.Lbl_flyby_2)
        Me.Controls.Add(Me.Lbl_flyby_blueviolet)
        Me.Controls.Add(Me.Lbl_earth_darkred)
        Me.Controls.Add(Me.Lbl_earth_4)
        Me.Controls.Add(Me.Lbl_earth_red)
        Me.Controls.Add(Me.Lbl_earth_3)
        Me.Controls.Add(Me.Lbl_earth_green)
        Me.Controls.Add(Me.Lbl_earth_2)
        Me.Controls.Add(Me.Lbl_earth_blue)
        Me.Controls.Add(Me.Lbl_lastobs_red)
        Me.Controls.Add(Me.But_MOID)
        Me.Controls.Add(Me.Lbl_lastobs)
        Me.Controls.Add(Me.But_WA)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Lbl_explantions)
        Me.Controls.Add(Me.But_explanations)
        Me.Controls.Add(Me.But_Print)
        Me.Controls.Add(Me.Lbl_flyby_1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Lbl_earth_1)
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
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Object_Information"
        Me.Text = "Object Information"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
