<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Loading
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Loading))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLbl1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLblZeit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusActObs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Lbl_obs = New System.Windows.Forms.Label()
        Me.Lbl_observatory = New System.Windows.Forms.Label()
        Me.Lbl_obscode = New System.Windows.Forms.Label()
        Me.But_Neocp = New System.Windows.Forms.Button()
        Me.Lbl_loadNeocp = New System.Windows.Forms.Label()
        Me.LoadFilesMap = New System.Windows.Forms.WebBrowser()
        Me.Lbl_NeocpInfo = New System.Windows.Forms.Label()
        Me.Lbl_MapInfo = New System.Windows.Forms.Label()
        Me.Lbl_NEAm00Info = New System.Windows.Forms.Label()
        Me.But_NEAm00 = New System.Windows.Forms.Button()
        Me.Lbl_LoadNEAm00 = New System.Windows.Forms.Label()
        Me.Lbl_LoadComets = New System.Windows.Forms.Label()
        Me.Lbl_MPCOrbInfo = New System.Windows.Forms.Label()
        Me.But_MPCOrb = New System.Windows.Forms.Button()
        Me.Lbl_LoadMPCOrb = New System.Windows.Forms.Label()
        Me.But_CometEls = New System.Windows.Forms.Button()
        Me.Lbl_LoadDAILYInfo = New System.Windows.Forms.Label()
        Me.But_DAILY = New System.Windows.Forms.Button()
        Me.Lbl_LoadDAILY = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Lbl_warten = New System.Windows.Forms.Label()
        Me.But_explanations = New System.Windows.Forms.Button()
        Me.Lbl_explanations = New System.Windows.Forms.Label()
        Me.Lbl_warten_MPCORB = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.But_star = New System.Windows.Forms.Button()
        Me.Lbl_starcat = New System.Windows.Forms.Label()
        Me.Lbl_starcat2 = New System.Windows.Forms.Label()
        Me.Lbl_warten_starcat = New System.Windows.Forms.Label()
        Me.But_Print = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.But_starzip = New System.Windows.Forms.Button()
        Me.vmagcomet = New System.Windows.Forms.TextBox()
        Me.Lbl_comVmax = New System.Windows.Forms.Label()
        Me.Lbl_NI2 = New System.Windows.Forms.Label()
        Me.But_NI = New System.Windows.Forms.Button()
        Me.Lbl_NI = New System.Windows.Forms.Label()
        Me.mbackcom = New System.Windows.Forms.TextBox()
        Me.Lbl_mback = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Lbl_zip = New System.Windows.Forms.Label()
        Me.Lbl_prozent = New System.Windows.Forms.Label()
        Me.Lbl_p = New System.Windows.Forms.Label()
        Me.Lbl_size = New System.Windows.Forms.Label()
        Me.Lbl_s = New System.Windows.Forms.Label()
        Me.Lbl_l = New System.Windows.Forms.Label()
        Me.Lbl_loaded = New System.Windows.Forms.Label()
        Me.Lbl_warten_NEAM00 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        'StatusStrip1
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLbl1, Me.StatusLblZeit, Me.StatusActObs})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 679)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1307, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        'StatusLbl1
        Me.StatusLbl1.ForeColor = System.Drawing.SystemColors.Window
        Me.StatusLbl1.Name = "StatusLbl1"
        Me.StatusLbl1.Size = New System.Drawing.Size(61, 17)
        Me.StatusLbl1.Text = "StatusLbl1"
        Me.StatusLbl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'StatusLblZeit
        Me.StatusLblZeit.ForeColor = System.Drawing.SystemColors.Window
        Me.StatusLblZeit.Name = "StatusLblZeit"
        Me.StatusLblZeit.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.StatusLblZeit.Size = New System.Drawing.Size(95, 17)
        Me.StatusLblZeit.Text = "StatusLblZeit"
        Me.StatusLblZeit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'StatusActObs
        Me.StatusActObs.ForeColor = System.Drawing.SystemColors.Window
        Me.StatusActObs.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.StatusActObs.Name = "StatusActObs"
        Me.StatusActObs.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.StatusActObs.Size = New System.Drawing.Size(98, 17)
        Me.StatusActObs.Text = "StatusActObs"
        Me.StatusActObs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Lbl_obs
        Me.Lbl_obs.AutoSize = True
        Me.Lbl_obs.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_obs.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obs.Location = New System.Drawing.Point(285, 67)
        Me.Lbl_obs.MinimumSize = New System.Drawing.Size(35, 0)
        Me.Lbl_obs.Name = "Lbl_obs"
        Me.Lbl_obs.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_obs.TabIndex = 15
        'Lbl_observatory
        Me.Lbl_observatory.AutoSize = True
        Me.Lbl_observatory.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_observatory.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_observatory.Location = New System.Drawing.Point(428, 67)
        Me.Lbl_observatory.MinimumSize = New System.Drawing.Size(700, 0)
        Me.Lbl_observatory.Name = "Lbl_observatory"
        Me.Lbl_observatory.Size = New System.Drawing.Size(700, 13)
        Me.Lbl_observatory.TabIndex = 14
        'Lbl_obscode
        Me.Lbl_obscode.AutoSize = True
        Me.Lbl_obscode.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obscode.Location = New System.Drawing.Point(72, 67)
        Me.Lbl_obscode.Name = "Lbl_obscode"
        Me.Lbl_obscode.Size = New System.Drawing.Size(113, 13)
        Me.Lbl_obscode.TabIndex = 13
        Me.Lbl_obscode.Text = "IAU Observatory Code"
        'But_Neocp
        Me.But_Neocp.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Neocp.ForeColor = System.Drawing.SystemColors.Window
        Me.But_Neocp.Location = New System.Drawing.Point(288, 153)
        Me.But_Neocp.Name = "But_Neocp"
        Me.But_Neocp.Size = New System.Drawing.Size(189, 23)
        Me.But_Neocp.TabIndex = 0
        Me.But_Neocp.Text = "Load"
        Me.But_Neocp.UseVisualStyleBackColor = False
        'Lbl_loadNeocp
        Me.Lbl_loadNeocp.AutoSize = True
        Me.Lbl_loadNeocp.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_loadNeocp.Location = New System.Drawing.Point(72, 163)
        Me.Lbl_loadNeocp.Name = "Lbl_loadNeocp"
        Me.Lbl_loadNeocp.Size = New System.Drawing.Size(184, 13)
        Me.Lbl_loadNeocp.TabIndex = 17
        Me.Lbl_loadNeocp.Text = "current NEOCP listing - not necessary"
        Me.ToolTip1.SetToolTip(Me.Lbl_loadNeocp, "It is possible here to load the current NEOCP objects for information. This is not necessary for the actual planning" &
        ", as the NEOCP data is always reloaded there.")
        'LoadFilesMap
        Me.LoadFilesMap.Location = New System.Drawing.Point(756, 99)
        Me.LoadFilesMap.MinimumSize = New System.Drawing.Size(20, 20)
        Me.LoadFilesMap.Name = "LoadFilesMap"
        Me.LoadFilesMap.Size = New System.Drawing.Size(537, 500)
        Me.LoadFilesMap.TabIndex = 19
        Me.LoadFilesMap.Visible = False
        'Lbl_NeocpInfo
        Me.Lbl_NeocpInfo.AutoSize = True
        Me.Lbl_NeocpInfo.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_NeocpInfo.Location = New System.Drawing.Point(531, 162)
        Me.Lbl_NeocpInfo.Name = "Lbl_NeocpInfo"
        Me.Lbl_NeocpInfo.Size = New System.Drawing.Size(106, 13)
        Me.Lbl_NeocpInfo.TabIndex = 20
        Me.Lbl_NeocpInfo.Text = "neocp.txt (from MPC)"
        'Lbl_MapInfo
        Me.Lbl_MapInfo.AutoSize = True
        Me.Lbl_MapInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_MapInfo.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_MapInfo.Location = New System.Drawing.Point(764, 609)
        Me.Lbl_MapInfo.MinimumSize = New System.Drawing.Size(520, 0)
        Me.Lbl_MapInfo.Name = "Lbl_MapInfo"
        Me.Lbl_MapInfo.Size = New System.Drawing.Size(520, 13)
        Me.Lbl_MapInfo.TabIndex = 21
        'Lbl_NEAm00Info
        Me.Lbl_NEAm00Info.AutoSize = True
        Me.Lbl_NEAm00Info.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_NEAm00Info.Location = New System.Drawing.Point(531, 186)
        Me.Lbl_NEAm00Info.Name = "Lbl_NEAm00Info"
        Me.Lbl_NEAm00Info.Size = New System.Drawing.Size(118, 13)
        Me.Lbl_NEAm00Info.TabIndex = 24
        Me.Lbl_NEAm00Info.Text = "NEAm00.txt (from MPC)"
        'But_NEAm00
        Me.But_NEAm00.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_NEAm00.ForeColor = System.Drawing.SystemColors.Window
        Me.But_NEAm00.Location = New System.Drawing.Point(288, 183)
        Me.But_NEAm00.Name = "But_NEAm00"
        Me.But_NEAm00.Size = New System.Drawing.Size(189, 23)
        Me.But_NEAm00.TabIndex = 1
        Me.But_NEAm00.Text = "Load"
        Me.But_NEAm00.UseVisualStyleBackColor = False
        'Lbl_LoadNEAm00
        Me.Lbl_LoadNEAm00.AutoSize = True
        Me.Lbl_LoadNEAm00.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_LoadNEAm00.Location = New System.Drawing.Point(72, 187)
        Me.Lbl_LoadNEAm00.Name = "Lbl_LoadNEAm00"
        Me.Lbl_LoadNEAm00.Size = New System.Drawing.Size(182, 13)
        Me.Lbl_LoadNEAm00.TabIndex = 22
        Me.Lbl_LoadNEAm00.Text = "current NEO - optional for own usage"
        Me.ToolTip1.SetToolTip(Me.Lbl_LoadNEAm00, resources.GetString("Lbl_LoadNEAm00.ToolTip"))
        'Lbl_LoadComets
        Me.Lbl_LoadComets.AutoSize = True
        Me.Lbl_LoadComets.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_LoadComets.Location = New System.Drawing.Point(72, 231)
        Me.Lbl_LoadComets.Name = "Lbl_LoadComets"
        Me.Lbl_LoadComets.Size = New System.Drawing.Size(120, 13)
        Me.Lbl_LoadComets.TabIndex = 25
        Me.Lbl_LoadComets.Text = "current Comets - weekly"
        Me.ToolTip1.SetToolTip(Me.Lbl_LoadComets, resources.GetString("Lbl_LoadComets.ToolTip"))
        'Lbl_MPCOrbInfo
        Me.Lbl_MPCOrbInfo.AutoSize = True
        Me.Lbl_MPCOrbInfo.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_MPCOrbInfo.Location = New System.Drawing.Point(531, 419)
        Me.Lbl_MPCOrbInfo.Name = "Lbl_MPCOrbInfo"
        Me.Lbl_MPCOrbInfo.Size = New System.Drawing.Size(120, 13)
        Me.Lbl_MPCOrbInfo.TabIndex = 30
        Me.Lbl_MPCOrbInfo.Text = "MPCOrb.dat (from MPC)"
        'But_MPCOrb
        Me.But_MPCOrb.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_MPCOrb.ForeColor = System.Drawing.SystemColors.Window
        Me.But_MPCOrb.Location = New System.Drawing.Point(288, 410)
        Me.But_MPCOrb.Name = "But_MPCOrb"
        Me.But_MPCOrb.Size = New System.Drawing.Size(189, 23)
        Me.But_MPCOrb.TabIndex = 6
        Me.But_MPCOrb.Text = "Load"
        Me.But_MPCOrb.UseVisualStyleBackColor = False
        'Lbl_LoadMPCOrb
        Me.Lbl_LoadMPCOrb.AutoSize = True
        Me.Lbl_LoadMPCOrb.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_LoadMPCOrb.Location = New System.Drawing.Point(72, 410)
        Me.Lbl_LoadMPCOrb.Name = "Lbl_LoadMPCOrb"
        Me.Lbl_LoadMPCOrb.Size = New System.Drawing.Size(101, 13)
        Me.Lbl_LoadMPCOrb.TabIndex = 28
        Me.Lbl_LoadMPCOrb.Text = "current MPCOrb.dat"
        Me.ToolTip1.SetToolTip(Me.Lbl_LoadMPCOrb, resources.GetString("Lbl_LoadMPCOrb.ToolTip"))
        'But_CometEls
        Me.But_CometEls.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_CometEls.ForeColor = System.Drawing.SystemColors.Window
        Me.But_CometEls.Location = New System.Drawing.Point(288, 225)
        Me.But_CometEls.Name = "But_CometEls"
        Me.But_CometEls.Size = New System.Drawing.Size(189, 23)
        Me.But_CometEls.TabIndex = 2
        Me.But_CometEls.Text = "Load"
        Me.But_CometEls.UseVisualStyleBackColor = False
        'Lbl_LoadDAILYInfo
        Me.Lbl_LoadDAILYInfo.AutoSize = True
        Me.Lbl_LoadDAILYInfo.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_LoadDAILYInfo.Location = New System.Drawing.Point(531, 362)
        Me.Lbl_LoadDAILYInfo.Name = "Lbl_LoadDAILYInfo"
        Me.Lbl_LoadDAILYInfo.Size = New System.Drawing.Size(118, 13)
        Me.Lbl_LoadDAILYInfo.TabIndex = 36
        Me.Lbl_LoadDAILYInfo.Text = "DAILY.DAT (from MPC)"
        'But_DAILY
        Me.But_DAILY.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_DAILY.ForeColor = System.Drawing.SystemColors.Window
        Me.But_DAILY.Location = New System.Drawing.Point(288, 358)
        Me.But_DAILY.Name = "But_DAILY"
        Me.But_DAILY.Size = New System.Drawing.Size(189, 23)
        Me.But_DAILY.TabIndex = 5
        Me.But_DAILY.Text = "Load"
        Me.But_DAILY.UseVisualStyleBackColor = False
        'Lbl_LoadDAILY
        Me.Lbl_LoadDAILY.AutoSize = True
        Me.Lbl_LoadDAILY.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_LoadDAILY.Location = New System.Drawing.Point(72, 363)
        Me.Lbl_LoadDAILY.Name = "Lbl_LoadDAILY"
        Me.Lbl_LoadDAILY.Size = New System.Drawing.Size(99, 13)
        Me.Lbl_LoadDAILY.TabIndex = 34
        Me.Lbl_LoadDAILY.Text = "current DAILY.DAT"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Location = New System.Drawing.Point(75, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(483, 28)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Meanwhile only the manuel download of  current comets is required for the plannin" &
    "g process," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the star and deep sky catalogs are requi" &
    "red for the Execute Search, all other downloads are optional." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'ButClose
        Me.ButClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ButClose.ForeColor = System.Drawing.SystemColors.Window
        Me.ButClose.Location = New System.Drawing.Point(75, 607)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(191, 23)
        Me.ButClose.TabIndex = 10
        Me.ButClose.Text = "Close"
        Me.ButClose.UseVisualStyleBackColor = False
        'ProgressBar1
        Me.ProgressBar1.ForeColor = System.Drawing.Color.NavajoWhite
        Me.ProgressBar1.Location = New System.Drawing.Point(756, 633)
        Me.ProgressBar1.MarqueeAnimationSpeed = 200
        Me.ProgressBar1.Maximum = 200
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(537, 23)
        Me.ProgressBar1.Step = 20
        Me.ProgressBar1.TabIndex = 59
        Me.ProgressBar1.Visible = False
        'Lbl_warten
        Me.Lbl_warten.AutoSize = True
        Me.Lbl_warten.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_warten.ForeColor = System.Drawing.Color.Salmon
        Me.Lbl_warten.Location = New System.Drawing.Point(283, 315)
        Me.Lbl_warten.Name = "Lbl_warten"
        Me.Lbl_warten.Size = New System.Drawing.Size(390, 25)
        Me.Lbl_warten.TabIndex = 91
        Me.Lbl_warten.Text = "Wait please, loading of comets proceed"
        Me.Lbl_warten.Visible = False
        'But_explanations
        Me.But_explanations.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_explanations.ForeColor = System.Drawing.SystemColors.Window
        Me.But_explanations.Location = New System.Drawing.Point(1220, 12)
        Me.But_explanations.Name = "But_explanations"
        Me.But_explanations.Size = New System.Drawing.Size(75, 23)
        Me.But_explanations.TabIndex = 12
        Me.But_explanations.Text = "Explanations"
        Me.ToolTip1.SetToolTip(Me.But_explanations, "A window-related help page is displayed on the Internet.")
        Me.But_explanations.UseVisualStyleBackColor = False
        'Lbl_explanations
        Me.Lbl_explanations.AutoSize = True
        Me.Lbl_explanations.Location = New System.Drawing.Point(1293, 38)
        Me.Lbl_explanations.Name = "Lbl_explanations"
        Me.Lbl_explanations.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_explanations.TabIndex = 97
        'Lbl_warten_MPCORB
        Me.Lbl_warten_MPCORB.AutoSize = True
        Me.Lbl_warten_MPCORB.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_warten_MPCORB.ForeColor = System.Drawing.Color.Salmon
        Me.Lbl_warten_MPCORB.Location = New System.Drawing.Point(283, 555)
        Me.Lbl_warten_MPCORB.Name = "Lbl_warten_MPCORB"
        Me.Lbl_warten_MPCORB.Size = New System.Drawing.Size(445, 25)
        Me.Lbl_warten_MPCORB.TabIndex = 98
        Me.Lbl_warten_MPCORB.Text = "Wait please, loading of MPCOrb.dat  proceed"
        Me.Lbl_warten_MPCORB.Visible = False
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Location = New System.Drawing.Point(72, 427)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 99
        Me.Label2.Text = "is used for adding own objects"
        'But_star
        Me.But_star.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_star.ForeColor = System.Drawing.SystemColors.Window
        Me.But_star.Location = New System.Drawing.Point(288, 462)
        Me.But_star.Name = "But_star"
        Me.But_star.Size = New System.Drawing.Size(189, 23)
        Me.But_star.TabIndex = 7
        Me.But_star.Text = "Load"
        Me.But_star.UseVisualStyleBackColor = False
        'Lbl_starcat
        Me.Lbl_starcat.AutoSize = True
        Me.Lbl_starcat.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_starcat.Location = New System.Drawing.Point(72, 467)
        Me.Lbl_starcat.Name = "Lbl_starcat"
        Me.Lbl_starcat.Size = New System.Drawing.Size(198, 13)
        Me.Lbl_starcat.TabIndex = 101
        Me.Lbl_starcat.Text = "star catalogues Yale, HIP, TYC,  UCAC3"
        Me.ToolTip1.SetToolTip(Me.Lbl_starcat, resources.GetString("Lbl_starcat.ToolTip"))
        'Lbl_starcat2
        Me.Lbl_starcat2.AutoSize = True
        Me.Lbl_starcat2.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_starcat2.Location = New System.Drawing.Point(531, 467)
        Me.Lbl_starcat2.Name = "Lbl_starcat2"
        Me.Lbl_starcat2.Size = New System.Drawing.Size(192, 13)
        Me.Lbl_starcat2.TabIndex = 102
        Me.Lbl_starcat2.Text = "3.73 GB *.txt files, > 1 hour loading time"
        'Lbl_warten_starcat
        Me.Lbl_warten_starcat.AutoSize = True
        Me.Lbl_warten_starcat.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_warten_starcat.ForeColor = System.Drawing.Color.Salmon
        Me.Lbl_warten_starcat.Location = New System.Drawing.Point(283, 580)
        Me.Lbl_warten_starcat.Name = "Lbl_warten_starcat"
        Me.Lbl_warten_starcat.Size = New System.Drawing.Size(399, 25)
        Me.Lbl_warten_starcat.TabIndex = 103
        Me.Lbl_warten_starcat.Text = "Wait please, loading of UCAC-3 proceed"
        Me.Lbl_warten_starcat.Visible = False
        'But_Print
        Me.But_Print.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Print.ForeColor = System.Drawing.SystemColors.Window
        Me.But_Print.Location = New System.Drawing.Point(1115, 12)
        Me.But_Print.Name = "But_Print"
        Me.But_Print.Size = New System.Drawing.Size(85, 23)
        Me.But_Print.TabIndex = 11
        Me.But_Print.Text = "Save list"
        Me.ToolTip1.SetToolTip(Me.But_Print, "A hard copy is stored as .jpg, but also as .txt and .csv files if possible in th" &
        "e Daily Planning Archive folder. ")
        Me.But_Print.UseVisualStyleBackColor = False
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Location = New System.Drawing.Point(531, 496)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(173, 13)
        Me.Label3.TabIndex = 138
        Me.Label3.Text = "0.97 GB  starcat.zip - some minutes"
        'But_starzip
        Me.But_starzip.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_starzip.ForeColor = System.Drawing.SystemColors.Window
        Me.But_starzip.Location = New System.Drawing.Point(288, 491)
        Me.But_starzip.Name = "But_starzip"
        Me.But_starzip.Size = New System.Drawing.Size(189, 23)
        Me.But_starzip.TabIndex = 8
        Me.But_starzip.Text = "Load"
        Me.But_starzip.UseVisualStyleBackColor = False
        'vmagcomet
        Me.vmagcomet.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.vmagcomet.ForeColor = System.Drawing.SystemColors.Window
        Me.vmagcomet.Location = New System.Drawing.Point(307, 254)
        Me.vmagcomet.Name = "vmagcomet"
        Me.vmagcomet.Size = New System.Drawing.Size(49, 20)
        Me.vmagcomet.TabIndex = 3
        'Lbl_comVmax
        Me.Lbl_comVmax.AutoSize = True
        Me.Lbl_comVmax.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_comVmax.Location = New System.Drawing.Point(372, 258)
        Me.Lbl_comVmax.Name = "Lbl_comVmax"
        Me.Lbl_comVmax.Size = New System.Drawing.Size(158, 13)
        Me.Lbl_comVmax.TabIndex = 140
        Me.Lbl_comVmax.Text = "comet magnitude V = -30 to xx.x"
        'Lbl_NI2
        Me.Lbl_NI2.AutoSize = True
        Me.Lbl_NI2.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_NI2.Location = New System.Drawing.Point(531, 525)
        Me.Lbl_NI2.Name = "Lbl_NI2"
        Me.Lbl_NI2.Size = New System.Drawing.Size(102, 13)
        Me.Lbl_NI2.TabIndex = 143
        Me.Lbl_NI2.Text = "1.92 MB  NI2021.txt"
        'But_NI
        Me.But_NI.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_NI.ForeColor = System.Drawing.SystemColors.Window
        Me.But_NI.Location = New System.Drawing.Point(288, 520)
        Me.But_NI.Name = "But_NI"
        Me.But_NI.Size = New System.Drawing.Size(189, 23)
        Me.But_NI.TabIndex = 9
        Me.But_NI.Text = "Load"
        Me.But_NI.UseVisualStyleBackColor = False
        'Lbl_NI
        Me.Lbl_NI.AutoSize = True
        Me.Lbl_NI.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_NI.Location = New System.Drawing.Point(72, 525)
        Me.Lbl_NI.Name = "Lbl_NI"
        Me.Lbl_NI.Size = New System.Drawing.Size(147, 13)
        Me.Lbl_NI.TabIndex = 142
        Me.Lbl_NI.Text = "deep sky catalogues NGC, IC"
        Me.ToolTip1.SetToolTip(Me.Lbl_NI, resources.GetString("Lbl_NI.ToolTip"))
        'mbackcom
        Me.mbackcom.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.mbackcom.ForeColor = System.Drawing.SystemColors.Window
        Me.mbackcom.Location = New System.Drawing.Point(307, 280)
        Me.mbackcom.Name = "mbackcom"
        Me.mbackcom.Size = New System.Drawing.Size(49, 20)
        Me.mbackcom.TabIndex = 4
        'Lbl_mback
        Me.Lbl_mback.AutoSize = True
        Me.Lbl_mback.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_mback.Location = New System.Drawing.Point(372, 283)
        Me.Lbl_mback.Name = "Lbl_mback"
        Me.Lbl_mback.Size = New System.Drawing.Size(164, 13)
        Me.Lbl_mback.TabIndex = 145
        Me.Lbl_mback.Text = "last observation since xxx months"
        'Lbl_zip
        Me.Lbl_zip.AutoSize = True
        Me.Lbl_zip.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_zip.Location = New System.Drawing.Point(72, 496)
        Me.Lbl_zip.Name = "Lbl_zip"
        Me.Lbl_zip.Size = New System.Drawing.Size(198, 13)
        Me.Lbl_zip.TabIndex = 137
        Me.Lbl_zip.Text = "star catalogues Yale, HIP, TYC,  UCAC3"
        Me.ToolTip1.SetToolTip(Me.Lbl_zip, resources.GetString("Lbl_zip.ToolTip"))
        'Lbl_prozent
        Me.Lbl_prozent.AutoSize = True
        Me.Lbl_prozent.Location = New System.Drawing.Point(705, 642)
        Me.Lbl_prozent.Name = "Lbl_prozent"
        Me.Lbl_prozent.Size = New System.Drawing.Size(13, 13)
        Me.Lbl_prozent.TabIndex = 146
        Me.Lbl_prozent.Text = "0"
        'Lbl_p
        Me.Lbl_p.AutoSize = True
        Me.Lbl_p.Location = New System.Drawing.Point(729, 642)
        Me.Lbl_p.Name = "Lbl_p"
        Me.Lbl_p.Size = New System.Drawing.Size(15, 13)
        Me.Lbl_p.TabIndex = 147
        Me.Lbl_p.Text = "%"
        'Lbl_size
        Me.Lbl_size.AutoSize = True
        Me.Lbl_size.Location = New System.Drawing.Point(434, 642)
        Me.Lbl_size.Name = "Lbl_size"
        Me.Lbl_size.Size = New System.Drawing.Size(13, 13)
        Me.Lbl_size.TabIndex = 148
        Me.Lbl_size.Text = "0"
        'Lbl_s
        Me.Lbl_s.AutoSize = True
        Me.Lbl_s.Location = New System.Drawing.Point(336, 642)
        Me.Lbl_s.Name = "Lbl_s"
        Me.Lbl_s.Size = New System.Drawing.Size(87, 13)
        Me.Lbl_s.TabIndex = 149
        Me.Lbl_s.Text = "total size in bytes"
        'Lbl_l
        Me.Lbl_l.AutoSize = True
        Me.Lbl_l.Location = New System.Drawing.Point(531, 642)
        Me.Lbl_l.Name = "Lbl_l"
        Me.Lbl_l.Size = New System.Drawing.Size(60, 13)
        Me.Lbl_l.TabIndex = 150
        Me.Lbl_l.Text = "loaded size"
        'Lbl_loaded
        Me.Lbl_loaded.AutoSize = True
        Me.Lbl_loaded.Location = New System.Drawing.Point(608, 643)
        Me.Lbl_loaded.Name = "Lbl_loaded"
        Me.Lbl_loaded.Size = New System.Drawing.Size(13, 13)
        Me.Lbl_loaded.TabIndex = 151
        Me.Lbl_loaded.Text = "0"
        'Lbl_warten_NEAM00
        Me.Lbl_warten_NEAM00.AutoSize = True
        Me.Lbl_warten_NEAM00.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_warten_NEAM00.ForeColor = System.Drawing.Color.Salmon
        Me.Lbl_warten_NEAM00.Location = New System.Drawing.Point(283, 605)
        Me.Lbl_warten_NEAM00.Name = "Lbl_warten_NEAM00"
        Me.Lbl_warten_NEAM00.Size = New System.Drawing.Size(441, 25)
        Me.Lbl_warten_NEAM00.TabIndex = 152
        Me.Lbl_warten_NEAM00.Text = "Wait please, loading of NEAM00.txt  proceed"
        Me.Lbl_warten_NEAM00.Visible = False
        'Loading
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1307, 701)
        Me.Controls.Add(Me.Lbl_warten_NEAM00)
        Me.Controls.Add(Me.Lbl_loaded)
        Me.Controls.Add(Me.Lbl_l)
        Me.Controls.Add(Me.Lbl_s)
        Me.Controls.Add(Me.Lbl_size)
        Me.Controls.Add(Me.Lbl_p)
        Me.Controls.Add(Me.Lbl_prozent)
        Me.Controls.Add(Me.Lbl_mback)
        Me.Controls.Add(Me.mbackcom)
        Me.Controls.Add(Me.Lbl_NI2)
        Me.Controls.Add(Me.But_NI)
        Me.Controls.Add(Me.Lbl_NI)
        Me.Controls.Add(Me.Lbl_comVmax)
        Me.Controls.Add(Me.vmagcomet)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.But_starzip)
        Me.Controls.Add(Me.Lbl_zip)
        Me.Controls.Add(Me.But_Print)
        Me.Controls.Add(Me.Lbl_warten_starcat)
        Me.Controls.Add(Me.Lbl_starcat2)
        Me.Controls.Add(Me.But_star)
        Me.Controls.Add(Me.Lbl_starcat)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Lbl_warten_MPCORB)
        Me.Controls.Add(Me.Lbl_explanations)
        Me.Controls.Add(Me.But_explanations)
        Me.Controls.Add(Me.Lbl_warten)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lbl_LoadDAILYInfo)
        Me.Controls.Add(Me.But_DAILY)
        Me.Controls.Add(Me.Lbl_LoadDAILY)
        Me.Controls.Add(Me.But_CometEls)
        Me.Controls.Add(Me.Lbl_MPCOrbInfo)
        Me.Controls.Add(Me.But_MPCOrb)
        Me.Controls.Add(Me.Lbl_LoadMPCOrb)
        Me.Controls.Add(Me.Lbl_LoadComets)
        Me.Controls.Add(Me.Lbl_NEAm00Info)
        Me.Controls.Add(Me.But_NEAm00)
        Me.Controls.Add(Me.Lbl_LoadNEAm00)
        Me.Controls.Add(Me.Lbl_MapInfo)
        Me.Controls.Add(Me.Lbl_NeocpInfo)
        Me.Controls.Add(Me.LoadFilesMap)
        Me.Controls.Add(Me.But_Neocp)
        Me.Controls.Add(Me.Lbl_loadNeocp)
        Me.Controls.Add(Me.Lbl_obs)
        Me.Controls.Add(Me.Lbl_observatory)
        Me.Controls.Add(Me.Lbl_obscode)
        Me.Controls.Add(Me.StatusStrip1)
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Loading"
        Me.Text = "Loading actual  NEO and comet informations"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
