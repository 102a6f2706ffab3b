Partial Class CCDParameters
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CCDParameters))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLbl1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLblZeit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusActObs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Lbl_CCDParametersInfo = New System.Windows.Forms.Label()
        Me.Lbl_obs = New System.Windows.Forms.Label()
        Me.Lbl_observatory = New System.Windows.Forms.Label()
        Me.Lbl_obscode = New System.Windows.Forms.Label()
        Me.Bot_schreiben_CCDParameters = New System.Windows.Forms.Button()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.Lbl_CCDResolutionInfo = New System.Windows.Forms.Label()
        Me.Resccd = New System.Windows.Forms.TextBox()
        Me.Lbl_CCDResolution = New System.Windows.Forms.Label()
        Me.Lbl_FWHMInfo = New System.Windows.Forms.Label()
        Me.ResFWHM = New System.Windows.Forms.TextBox()
        Me.Lbl_FWHM = New System.Windows.Forms.Label()
        Me.Lbl_UseresInfo = New System.Windows.Forms.Label()
        Me.Useres = New System.Windows.Forms.TextBox()
        Me.Lbl_Useres = New System.Windows.Forms.Label()
        Me.Lbl_SkybackgroundInfo = New System.Windows.Forms.Label()
        Me.Skybackground = New System.Windows.Forms.TextBox()
        Me.Lbl_Skybackground = New System.Windows.Forms.Label()
        Me.Lbl_MaxbelInfo = New System.Windows.Forms.Label()
        Me.Maxbel = New System.Windows.Forms.TextBox()
        Me.Lbl_Maxbel = New System.Windows.Forms.Label()
        Me.Downloadtime = New System.Windows.Forms.TextBox()
        Me.Lbl_Downloadtime = New System.Windows.Forms.Label()
        Me.Numgroups = New System.Windows.Forms.TextBox()
        Me.Lbl_Numgroups = New System.Windows.Forms.Label()
        Me.Lbl_SwingtimeInfo = New System.Windows.Forms.Label()
        Me.Swingtime = New System.Windows.Forms.TextBox()
        Me.Lbl_Swingtime = New System.Windows.Forms.Label()
        Me.Lbl_WaittimeInfo = New System.Windows.Forms.Label()
        Me.Waittime = New System.Windows.Forms.TextBox()
        Me.Lbl_Waittime = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.But_explanations = New System.Windows.Forms.Button()
        Me.Lbl_explanations = New System.Windows.Forms.Label()
        Me.MinImg = New System.Windows.Forms.TextBox()
        Me.Lbl_MinImages = New System.Windows.Forms.Label()
        Me.Label1Lbl_MinImagesInfo = New System.Windows.Forms.Label()
        Me.ZeroPoint = New System.Windows.Forms.TextBox()
        Me.Lbl_SB1 = New System.Windows.Forms.Label()
        Me.Lbl_SB2 = New System.Windows.Forms.Label()
        Me.ADU = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lbl_SB3 = New System.Windows.Forms.Label()
        Me.Lbl_SB4 = New System.Windows.Forms.Label()
        Me.Lbl_SB1a = New System.Windows.Forms.Label()
        Me.Lbl_SB1b = New System.Windows.Forms.Label()
        Me.Lbl_sb2c = New System.Windows.Forms.Label()
        Me.Lbl_SB2b = New System.Windows.Forms.Label()
        Me.Lbl_TychoInfo = New System.Windows.Forms.Label()
        Me.CheckBox_groups = New System.Windows.Forms.CheckBox()
        Me.But_Print = New System.Windows.Forms.Button()
        Me.Lbl_Width = New System.Windows.Forms.Label()
        Me.Widthx = New System.Windows.Forms.TextBox()
        Me.Lbl_WidthInfo = New System.Windows.Forms.Label()
        Me.Lbl_HeightInfo = New System.Windows.Forms.Label()
        Me.Heightx = New System.Windows.Forms.TextBox()
        Me.Lbl_Height = New System.Windows.Forms.Label()
        Me.Maxpath = New System.Windows.Forms.TextBox()
        Me.Lbl_Fraction = New System.Windows.Forms.Label()
        Me.Lbl_FractionInfo = New System.Windows.Forms.Label()
        Me.Lbl_DownloadtimeInfo = New System.Windows.Forms.Label()
        Me.Lbl_camera = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.But_resetnames = New System.Windows.Forms.Button()
        Me.Lbl_cam = New System.Windows.Forms.Label()
        Me.Lbl_c1 = New System.Windows.Forms.Label()
        Me.Lbl_double = New System.Windows.Forms.Label()
        Me.Lbl_Binx = New System.Windows.Forms.Label()
        Me.Binning = New System.Windows.Forms.TextBox()
        Me.Lbl_Binning = New System.Windows.Forms.Label()
        Me.Lbl_search = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Autofocustime = New System.Windows.Forms.TextBox()
        Me.Lbl_Autofocus = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Lbl_SQM = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Lbl_i1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Lbl_infotext = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Lbl_hint1 = New System.Windows.Forms.Label()
        Me.Lbl_hint3 = New System.Windows.Forms.Label()
        Me.Lbl_hint2 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLbl1, Me.StatusLblZeit, Me.StatusActObs})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 800)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1334, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StatusLbl1
        '
        Me.StatusLbl1.Name = "StatusLbl1"
        Me.StatusLbl1.Size = New System.Drawing.Size(61, 17)
        Me.StatusLbl1.Text = "StatusLbl1"
        Me.StatusLbl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusLblZeit
        '
        Me.StatusLblZeit.Name = "StatusLblZeit"
        Me.StatusLblZeit.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.StatusLblZeit.Size = New System.Drawing.Size(95, 17)
        Me.StatusLblZeit.Text = "StatusLblZeit"
        Me.StatusLblZeit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusActObs
        '
        Me.StatusActObs.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.StatusActObs.Name = "StatusActObs"
        Me.StatusActObs.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.StatusActObs.Size = New System.Drawing.Size(98, 17)
        Me.StatusActObs.Text = "StatusActObs"
        Me.StatusActObs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_CCDParametersInfo
        '
        Me.Lbl_CCDParametersInfo.AutoSize = True
        Me.Lbl_CCDParametersInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_CCDParametersInfo.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_CCDParametersInfo.Location = New System.Drawing.Point(783, 609)
        Me.Lbl_CCDParametersInfo.MinimumSize = New System.Drawing.Size(520, 0)
        Me.Lbl_CCDParametersInfo.Name = "Lbl_CCDParametersInfo"
        Me.Lbl_CCDParametersInfo.Size = New System.Drawing.Size(520, 13)
        Me.Lbl_CCDParametersInfo.TabIndex = 69
        Me.Lbl_CCDParametersInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_obs
        '
        Me.Lbl_obs.AutoSize = True
        Me.Lbl_obs.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_obs.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obs.Location = New System.Drawing.Point(285, 18)
        Me.Lbl_obs.MinimumSize = New System.Drawing.Size(35, 0)
        Me.Lbl_obs.Name = "Lbl_obs"
        Me.Lbl_obs.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_obs.TabIndex = 73
        '
        'Lbl_observatory
        '
        Me.Lbl_observatory.AutoSize = True
        Me.Lbl_observatory.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_observatory.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_observatory.Location = New System.Drawing.Point(428, 18)
        Me.Lbl_observatory.MinimumSize = New System.Drawing.Size(500, 0)
        Me.Lbl_observatory.Name = "Lbl_observatory"
        Me.Lbl_observatory.Size = New System.Drawing.Size(500, 13)
        Me.Lbl_observatory.TabIndex = 72
        '
        'Lbl_obscode
        '
        Me.Lbl_obscode.AutoSize = True
        Me.Lbl_obscode.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obscode.Location = New System.Drawing.Point(72, 18)
        Me.Lbl_obscode.Name = "Lbl_obscode"
        Me.Lbl_obscode.Size = New System.Drawing.Size(113, 13)
        Me.Lbl_obscode.TabIndex = 71
        Me.Lbl_obscode.Text = "IAU Observatory Code"
        '
        'Bot_schreiben_CCDParameters
        '
        Me.Bot_schreiben_CCDParameters.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Bot_schreiben_CCDParameters.Location = New System.Drawing.Point(431, 741)
        Me.Bot_schreiben_CCDParameters.Name = "Bot_schreiben_CCDParameters"
        Me.Bot_schreiben_CCDParameters.Size = New System.Drawing.Size(189, 23)
        Me.Bot_schreiben_CCDParameters.TabIndex = 20
        Me.Bot_schreiben_CCDParameters.Text = "Save Settings"
        Me.ToolTip1.SetToolTip(Me.Bot_schreiben_CCDParameters, "Saves all current information of the window.")
        Me.Bot_schreiben_CCDParameters.UseVisualStyleBackColor = False
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ButClose.ForeColor = System.Drawing.SystemColors.Window
        Me.ButClose.Location = New System.Drawing.Point(75, 741)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(191, 23)
        Me.ButClose.TabIndex = 19
        Me.ButClose.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.ButClose, "Exits the window without saving.")
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'Lbl_CCDResolutionInfo
        '
        Me.Lbl_CCDResolutionInfo.AutoSize = True
        Me.Lbl_CCDResolutionInfo.Location = New System.Drawing.Point(428, 173)
        Me.Lbl_CCDResolutionInfo.Name = "Lbl_CCDResolutionInfo"
        Me.Lbl_CCDResolutionInfo.Size = New System.Drawing.Size(175, 13)
        Me.Lbl_CCDResolutionInfo.TabIndex = 80
        Me.Lbl_CCDResolutionInfo.Text = "If binning = 2 --> CCD resolution  * 2"
        '
        'Resccd
        '
        Me.Resccd.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Resccd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Resccd.ForeColor = System.Drawing.SystemColors.Window
        Me.Resccd.Location = New System.Drawing.Point(288, 166)
        Me.Resccd.Name = "Resccd"
        Me.Resccd.Size = New System.Drawing.Size(100, 20)
        Me.Resccd.TabIndex = 2
        '
        'Lbl_CCDResolution
        '
        Me.Lbl_CCDResolution.AutoSize = True
        Me.Lbl_CCDResolution.Location = New System.Drawing.Point(72, 174)
        Me.Lbl_CCDResolution.Name = "Lbl_CCDResolution"
        Me.Lbl_CCDResolution.Size = New System.Drawing.Size(189, 13)
        Me.Lbl_CCDResolution.TabIndex = 77
        Me.Lbl_CCDResolution.Text = "Resolution CCD in arcsec/pixel    x.xxx"
        '
        'Lbl_FWHMInfo
        '
        Me.Lbl_FWHMInfo.AutoSize = True
        Me.Lbl_FWHMInfo.Location = New System.Drawing.Point(428, 206)
        Me.Lbl_FWHMInfo.Name = "Lbl_FWHMInfo"
        Me.Lbl_FWHMInfo.Size = New System.Drawing.Size(319, 13)
        Me.Lbl_FWHMInfo.TabIndex = 83
        Me.Lbl_FWHMInfo.Text = "the FWHM value is recommend for calculating the exposure times!"
        '
        'ResFWHM
        '
        Me.ResFWHM.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ResFWHM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ResFWHM.ForeColor = System.Drawing.SystemColors.Window
        Me.ResFWHM.Location = New System.Drawing.Point(288, 199)
        Me.ResFWHM.Name = "ResFWHM"
        Me.ResFWHM.Size = New System.Drawing.Size(100, 20)
        Me.ResFWHM.TabIndex = 3
        '
        'Lbl_FWHM
        '
        Me.Lbl_FWHM.AutoSize = True
        Me.Lbl_FWHM.Location = New System.Drawing.Point(72, 207)
        Me.Lbl_FWHM.Name = "Lbl_FWHM"
        Me.Lbl_FWHM.Size = New System.Drawing.Size(201, 13)
        Me.Lbl_FWHM.TabIndex = 81
        Me.Lbl_FWHM.Text = "Resolution FWHM in arcsec/pixel    x.xxx"
        '
        'Lbl_UseresInfo
        '
        Me.Lbl_UseresInfo.AutoSize = True
        Me.Lbl_UseresInfo.Location = New System.Drawing.Point(428, 240)
        Me.Lbl_UseresInfo.Name = "Lbl_UseresInfo"
        Me.Lbl_UseresInfo.Size = New System.Drawing.Size(332, 13)
        Me.Lbl_UseresInfo.TabIndex = 86
        Me.Lbl_UseresInfo.Text = "select your preference C or F  ( F is recommend for most equipments!)"
        '
        'Useres
        '
        Me.Useres.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Useres.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Useres.ForeColor = System.Drawing.SystemColors.Window
        Me.Useres.Location = New System.Drawing.Point(288, 233)
        Me.Useres.Name = "Useres"
        Me.Useres.Size = New System.Drawing.Size(100, 20)
        Me.Useres.TabIndex = 4
        '
        'Lbl_Useres
        '
        Me.Lbl_Useres.AutoSize = True
        Me.Lbl_Useres.Location = New System.Drawing.Point(73, 240)
        Me.Lbl_Useres.Name = "Lbl_Useres"
        Me.Lbl_Useres.Size = New System.Drawing.Size(182, 13)
        Me.Lbl_Useres.TabIndex = 84
        Me.Lbl_Useres.Text = "Use resolution CCD (C) or FWHM (F) "
        '
        'Lbl_SkybackgroundInfo
        '
        Me.Lbl_SkybackgroundInfo.AutoSize = True
        Me.Lbl_SkybackgroundInfo.Location = New System.Drawing.Point(428, 275)
        Me.Lbl_SkybackgroundInfo.Name = "Lbl_SkybackgroundInfo"
        Me.Lbl_SkybackgroundInfo.Size = New System.Drawing.Size(235, 13)
        Me.Lbl_SkybackgroundInfo.TabIndex = 89
        Me.Lbl_SkybackgroundInfo.Text = "SB from .log file ADES Astrometrica or computed"
        '
        'Skybackground
        '
        Me.Skybackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Skybackground.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Skybackground.ForeColor = System.Drawing.SystemColors.Window
        Me.Skybackground.Location = New System.Drawing.Point(288, 268)
        Me.Skybackground.Name = "Skybackground"
        Me.Skybackground.Size = New System.Drawing.Size(100, 20)
        Me.Skybackground.TabIndex = 5
        '
        'Lbl_Skybackground
        '
        Me.Lbl_Skybackground.AutoSize = True
        Me.Lbl_Skybackground.Location = New System.Drawing.Point(72, 276)
        Me.Lbl_Skybackground.Name = "Lbl_Skybackground"
        Me.Lbl_Skybackground.Size = New System.Drawing.Size(183, 13)
        Me.Lbl_Skybackground.TabIndex = 87
        Me.Lbl_Skybackground.Text = "Sky background mag/arcsec²    xx.xx"
        '
        'Lbl_MaxbelInfo
        '
        Me.Lbl_MaxbelInfo.AutoSize = True
        Me.Lbl_MaxbelInfo.Location = New System.Drawing.Point(428, 521)
        Me.Lbl_MaxbelInfo.Name = "Lbl_MaxbelInfo"
        Me.Lbl_MaxbelInfo.Size = New System.Drawing.Size(151, 13)
        Me.Lbl_MaxbelInfo.TabIndex = 92
        Me.Lbl_MaxbelInfo.Text = "max. 180 seconds recommend"
        '
        'Maxbel
        '
        Me.Maxbel.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Maxbel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Maxbel.ForeColor = System.Drawing.SystemColors.Window
        Me.Maxbel.Location = New System.Drawing.Point(288, 514)
        Me.Maxbel.Name = "Maxbel"
        Me.Maxbel.Size = New System.Drawing.Size(100, 20)
        Me.Maxbel.TabIndex = 12
        '
        'Lbl_Maxbel
        '
        Me.Lbl_Maxbel.AutoSize = True
        Me.Lbl_Maxbel.Location = New System.Drawing.Point(72, 522)
        Me.Lbl_Maxbel.Name = "Lbl_Maxbel"
        Me.Lbl_Maxbel.Size = New System.Drawing.Size(203, 13)
        Me.Lbl_Maxbel.TabIndex = 90
        Me.Lbl_Maxbel.Text = "Maximum exposure time in seconds    xxx "
        '
        'Downloadtime
        '
        Me.Downloadtime.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Downloadtime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Downloadtime.ForeColor = System.Drawing.SystemColors.Window
        Me.Downloadtime.Location = New System.Drawing.Point(288, 549)
        Me.Downloadtime.Name = "Downloadtime"
        Me.Downloadtime.Size = New System.Drawing.Size(100, 20)
        Me.Downloadtime.TabIndex = 13
        '
        'Lbl_Downloadtime
        '
        Me.Lbl_Downloadtime.AutoSize = True
        Me.Lbl_Downloadtime.Location = New System.Drawing.Point(72, 557)
        Me.Lbl_Downloadtime.Name = "Lbl_Downloadtime"
        Me.Lbl_Downloadtime.Size = New System.Drawing.Size(214, 13)
        Me.Lbl_Downloadtime.TabIndex = 93
        Me.Lbl_Downloadtime.Text = "Download time of one image in seconds   xx"
        '
        'Numgroups
        '
        Me.Numgroups.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Numgroups.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Numgroups.ForeColor = System.Drawing.SystemColors.Window
        Me.Numgroups.Location = New System.Drawing.Point(288, 585)
        Me.Numgroups.Name = "Numgroups"
        Me.Numgroups.Size = New System.Drawing.Size(100, 20)
        Me.Numgroups.TabIndex = 14
        '
        'Lbl_Numgroups
        '
        Me.Lbl_Numgroups.AutoSize = True
        Me.Lbl_Numgroups.Location = New System.Drawing.Point(72, 593)
        Me.Lbl_Numgroups.Name = "Lbl_Numgroups"
        Me.Lbl_Numgroups.Size = New System.Drawing.Size(215, 13)
        Me.Lbl_Numgroups.TabIndex = 95
        Me.Lbl_Numgroups.Text = "Number of measurements/object for MPC xx"
        '
        'Lbl_SwingtimeInfo
        '
        Me.Lbl_SwingtimeInfo.AutoSize = True
        Me.Lbl_SwingtimeInfo.Location = New System.Drawing.Point(428, 628)
        Me.Lbl_SwingtimeInfo.Name = "Lbl_SwingtimeInfo"
        Me.Lbl_SwingtimeInfo.Size = New System.Drawing.Size(146, 13)
        Me.Lbl_SwingtimeInfo.TabIndex = 100
        Me.Lbl_SwingtimeInfo.Text = "to the next object  in seconds"
        '
        'Swingtime
        '
        Me.Swingtime.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Swingtime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Swingtime.ForeColor = System.Drawing.SystemColors.Window
        Me.Swingtime.Location = New System.Drawing.Point(288, 621)
        Me.Swingtime.Name = "Swingtime"
        Me.Swingtime.Size = New System.Drawing.Size(100, 20)
        Me.Swingtime.TabIndex = 16
        '
        'Lbl_Swingtime
        '
        Me.Lbl_Swingtime.AutoSize = True
        Me.Lbl_Swingtime.Location = New System.Drawing.Point(72, 629)
        Me.Lbl_Swingtime.Name = "Lbl_Swingtime"
        Me.Lbl_Swingtime.Size = New System.Drawing.Size(164, 13)
        Me.Lbl_Swingtime.TabIndex = 98
        Me.Lbl_Swingtime.Text = "Swing time of the telescope    xxx"
        '
        'Lbl_WaittimeInfo
        '
        Me.Lbl_WaittimeInfo.AutoSize = True
        Me.Lbl_WaittimeInfo.Location = New System.Drawing.Point(428, 663)
        Me.Lbl_WaittimeInfo.Name = "Lbl_WaittimeInfo"
        Me.Lbl_WaittimeInfo.Size = New System.Drawing.Size(143, 13)
        Me.Lbl_WaittimeInfo.TabIndex = 103
        Me.Lbl_WaittimeInfo.Text = "of the telescope in seconds  "
        '
        'Waittime
        '
        Me.Waittime.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Waittime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Waittime.ForeColor = System.Drawing.SystemColors.Window
        Me.Waittime.Location = New System.Drawing.Point(288, 656)
        Me.Waittime.Name = "Waittime"
        Me.Waittime.Size = New System.Drawing.Size(100, 20)
        Me.Waittime.TabIndex = 17
        '
        'Lbl_Waittime
        '
        Me.Lbl_Waittime.AutoSize = True
        Me.Lbl_Waittime.Location = New System.Drawing.Point(72, 664)
        Me.Lbl_Waittime.Name = "Lbl_Waittime"
        Me.Lbl_Waittime.Size = New System.Drawing.Size(163, 13)
        Me.Lbl_Waittime.TabIndex = 101
        Me.Lbl_Waittime.Text = "waiting period after the swing   xx"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(775, 99)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(537, 500)
        Me.PictureBox1.TabIndex = 104
        Me.PictureBox1.TabStop = False
        '
        'But_explanations
        '
        Me.But_explanations.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_explanations.ForeColor = System.Drawing.SystemColors.Window
        Me.But_explanations.Location = New System.Drawing.Point(1237, 12)
        Me.But_explanations.Name = "But_explanations"
        Me.But_explanations.Size = New System.Drawing.Size(75, 23)
        Me.But_explanations.TabIndex = 22
        Me.But_explanations.Text = "Explanations"
        Me.ToolTip1.SetToolTip(Me.But_explanations, "A window-related help page is displayed on the Internet.")
        Me.But_explanations.UseVisualStyleBackColor = False
        '
        'Lbl_explanations
        '
        Me.Lbl_explanations.AutoSize = True
        Me.Lbl_explanations.Location = New System.Drawing.Point(1237, 42)
        Me.Lbl_explanations.Name = "Lbl_explanations"
        Me.Lbl_explanations.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_explanations.TabIndex = 106
        '
        'MinImg
        '
        Me.MinImg.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.MinImg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MinImg.ForeColor = System.Drawing.SystemColors.Window
        Me.MinImg.Location = New System.Drawing.Point(288, 479)
        Me.MinImg.Name = "MinImg"
        Me.MinImg.Size = New System.Drawing.Size(100, 20)
        Me.MinImg.TabIndex = 11
        '
        'Lbl_MinImages
        '
        Me.Lbl_MinImages.AutoSize = True
        Me.Lbl_MinImages.Location = New System.Drawing.Point(72, 487)
        Me.Lbl_MinImages.Name = "Lbl_MinImages"
        Me.Lbl_MinImages.Size = New System.Drawing.Size(188, 13)
        Me.Lbl_MinImages.TabIndex = 107
        Me.Lbl_MinImages.Text = "Minimum number of images   003 - 099"
        Me.ToolTip1.SetToolTip(Me.Lbl_MinImages, ".")
        '
        'Label1Lbl_MinImagesInfo
        '
        Me.Label1Lbl_MinImagesInfo.AutoSize = True
        Me.Label1Lbl_MinImagesInfo.Location = New System.Drawing.Point(428, 478)
        Me.Label1Lbl_MinImagesInfo.Name = "Label1Lbl_MinImagesInfo"
        Me.Label1Lbl_MinImagesInfo.Size = New System.Drawing.Size(280, 26)
        Me.Label1Lbl_MinImagesInfo.TabIndex = 109
        Me.Label1Lbl_MinImagesInfo.Text = "over the entire observation time per object," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "at least 011 are required for" &
    " the synthetic tracker of Tycho"
        '
        'ZeroPoint
        '
        Me.ZeroPoint.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ZeroPoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZeroPoint.ForeColor = System.Drawing.SystemColors.Window
        Me.ZeroPoint.Location = New System.Drawing.Point(288, 304)
        Me.ZeroPoint.Name = "ZeroPoint"
        Me.ZeroPoint.Size = New System.Drawing.Size(100, 20)
        Me.ZeroPoint.TabIndex = 6
        '
        'Lbl_SB1
        '
        Me.Lbl_SB1.AutoSize = True
        Me.Lbl_SB1.Location = New System.Drawing.Point(72, 311)
        Me.Lbl_SB1.Name = "Lbl_SB1"
        Me.Lbl_SB1.Size = New System.Drawing.Size(78, 13)
        Me.Lbl_SB1.TabIndex = 111
        Me.Lbl_SB1.Text = "Compute SB = "
        '
        'Lbl_SB2
        '
        Me.Lbl_SB2.AutoSize = True
        Me.Lbl_SB2.Location = New System.Drawing.Point(428, 311)
        Me.Lbl_SB2.Name = "Lbl_SB2"
        Me.Lbl_SB2.Size = New System.Drawing.Size(78, 13)
        Me.Lbl_SB2.TabIndex = 112
        Me.Lbl_SB2.Text = "- 2.5 *  LOG10("
        '
        'ADU
        '
        Me.ADU.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ADU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ADU.ForeColor = System.Drawing.SystemColors.Window
        Me.ADU.Location = New System.Drawing.Point(585, 304)
        Me.ADU.Name = "ADU"
        Me.ADU.Size = New System.Drawing.Size(100, 20)
        Me.ADU.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(705, 311)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "="
        '
        'Lbl_SB3
        '
        Me.Lbl_SB3.AutoSize = True
        Me.Lbl_SB3.Location = New System.Drawing.Point(121, 341)
        Me.Lbl_SB3.Name = "Lbl_SB3"
        Me.Lbl_SB3.Size = New System.Drawing.Size(154, 13)
        Me.Lbl_SB3.TabIndex = 115
        Me.Lbl_SB3.Text = "Sky background mag/arcsec²  "
        '
        'Lbl_SB4
        '
        Me.Lbl_SB4.AutoSize = True
        Me.Lbl_SB4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SB4.ForeColor = System.Drawing.Color.Lime
        Me.Lbl_SB4.Location = New System.Drawing.Point(285, 341)
        Me.Lbl_SB4.Name = "Lbl_SB4"
        Me.Lbl_SB4.Size = New System.Drawing.Size(28, 16)
        Me.Lbl_SB4.TabIndex = 116
        Me.Lbl_SB4.Text = "SB "
        '
        'Lbl_SB1a
        '
        Me.Lbl_SB1a.AutoSize = True
        Me.Lbl_SB1a.ForeColor = System.Drawing.Color.Lime
        Me.Lbl_SB1a.Location = New System.Drawing.Point(158, 311)
        Me.Lbl_SB1a.Name = "Lbl_SB1a"
        Me.Lbl_SB1a.Size = New System.Drawing.Size(56, 13)
        Me.Lbl_SB1a.TabIndex = 117
        Me.Lbl_SB1a.Text = "ZeroPoint "
        '
        'Lbl_SB1b
        '
        Me.Lbl_SB1b.AutoSize = True
        Me.Lbl_SB1b.Location = New System.Drawing.Point(223, 311)
        Me.Lbl_SB1b.Name = "Lbl_SB1b"
        Me.Lbl_SB1b.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_SB1b.TabIndex = 118
        Me.Lbl_SB1b.Text = "xx.xxxxxx"
        '
        'Lbl_sb2c
        '
        Me.Lbl_sb2c.AutoSize = True
        Me.Lbl_sb2c.Location = New System.Drawing.Point(531, 311)
        Me.Lbl_sb2c.Name = "Lbl_sb2c"
        Me.Lbl_sb2c.Size = New System.Drawing.Size(44, 13)
        Me.Lbl_sb2c.TabIndex = 119
        Me.Lbl_sb2c.Text = ")   xxxxx"
        '
        'Lbl_SB2b
        '
        Me.Lbl_SB2b.AutoSize = True
        Me.Lbl_SB2b.ForeColor = System.Drawing.Color.Lime
        Me.Lbl_SB2b.Location = New System.Drawing.Point(504, 311)
        Me.Lbl_SB2b.Name = "Lbl_SB2b"
        Me.Lbl_SB2b.Size = New System.Drawing.Size(30, 13)
        Me.Lbl_SB2b.TabIndex = 120
        Me.Lbl_SB2b.Text = "ADU"
        '
        'Lbl_TychoInfo
        '
        Me.Lbl_TychoInfo.AutoSize = True
        Me.Lbl_TychoInfo.Location = New System.Drawing.Point(428, 341)
        Me.Lbl_TychoInfo.Name = "Lbl_TychoInfo"
        Me.Lbl_TychoInfo.Size = New System.Drawing.Size(294, 13)
        Me.Lbl_TychoInfo.TabIndex = 121
        Me.Lbl_TychoInfo.Text = "SB calculated with Zero Point and ADU from Tycho or others"
        '
        'CheckBox_groups
        '
        Me.CheckBox_groups.AutoSize = True
        Me.CheckBox_groups.Location = New System.Drawing.Point(433, 592)
        Me.CheckBox_groups.Name = "CheckBox_groups"
        Me.CheckBox_groups.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox_groups.TabIndex = 15
        Me.CheckBox_groups.Text = "automatic increase at lower arcsec/min (if num. meas. < 6)"
        Me.CheckBox_groups.UseVisualStyleBackColor = True
        '
        'But_Print
        '
        Me.But_Print.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Print.ForeColor = System.Drawing.SystemColors.Window
        Me.But_Print.Location = New System.Drawing.Point(1140, 12)
        Me.But_Print.Name = "But_Print"
        Me.But_Print.Size = New System.Drawing.Size(85, 23)
        Me.But_Print.TabIndex = 21
        Me.But_Print.Text = "Save list"
        Me.ToolTip1.SetToolTip(Me.But_Print, "A hard copy is stored as .jpg, but also as .txt and .csv files if possible in the" &
        " Daily Planning Archive folder. ")
        Me.But_Print.UseVisualStyleBackColor = False
        '
        'Lbl_Width
        '
        Me.Lbl_Width.AutoSize = True
        Me.Lbl_Width.Location = New System.Drawing.Point(72, 378)
        Me.Lbl_Width.Name = "Lbl_Width"
        Me.Lbl_Width.Size = New System.Drawing.Size(197, 13)
        Me.Lbl_Width.TabIndex = 123
        Me.Lbl_Width.Text = "Width of the camera field in arcmin    xxx"
        Me.ToolTip1.SetToolTip(Me.Lbl_Width, "Total width of the FoV")
        '
        'Widthx
        '
        Me.Widthx.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Widthx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Widthx.ForeColor = System.Drawing.SystemColors.Window
        Me.Widthx.Location = New System.Drawing.Point(288, 371)
        Me.Widthx.Name = "Widthx"
        Me.Widthx.Size = New System.Drawing.Size(100, 20)
        Me.Widthx.TabIndex = 8
        '
        'Lbl_WidthInfo
        '
        Me.Lbl_WidthInfo.AutoSize = True
        Me.Lbl_WidthInfo.Location = New System.Drawing.Point(428, 375)
        Me.Lbl_WidthInfo.Name = "Lbl_WidthInfo"
        Me.Lbl_WidthInfo.Size = New System.Drawing.Size(253, 13)
        Me.Lbl_WidthInfo.TabIndex = 125
        Me.Lbl_WidthInfo.Text = "W/H are required for the calculation of the maximum"
        '
        'Lbl_HeightInfo
        '
        Me.Lbl_HeightInfo.AutoSize = True
        Me.Lbl_HeightInfo.Location = New System.Drawing.Point(428, 393)
        Me.Lbl_HeightInfo.Name = "Lbl_HeightInfo"
        Me.Lbl_HeightInfo.Size = New System.Drawing.Size(235, 13)
        Me.Lbl_HeightInfo.TabIndex = 128
        Me.Lbl_HeightInfo.Text = "permissible length of the object trail in one stack."
        '
        'Heightx
        '
        Me.Heightx.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Heightx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Heightx.ForeColor = System.Drawing.SystemColors.Window
        Me.Heightx.Location = New System.Drawing.Point(288, 406)
        Me.Heightx.Name = "Heightx"
        Me.Heightx.Size = New System.Drawing.Size(100, 20)
        Me.Heightx.TabIndex = 9
        '
        'Lbl_Height
        '
        Me.Lbl_Height.AutoSize = True
        Me.Lbl_Height.Location = New System.Drawing.Point(72, 413)
        Me.Lbl_Height.Name = "Lbl_Height"
        Me.Lbl_Height.Size = New System.Drawing.Size(197, 13)
        Me.Lbl_Height.TabIndex = 126
        Me.Lbl_Height.Text = "Height of the camera field in arcmin   xxx"
        Me.ToolTip1.SetToolTip(Me.Lbl_Height, "Total height of the FoV.")
        '
        'Maxpath
        '
        Me.Maxpath.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Maxpath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Maxpath.ForeColor = System.Drawing.SystemColors.Window
        Me.Maxpath.Location = New System.Drawing.Point(288, 442)
        Me.Maxpath.Name = "Maxpath"
        Me.Maxpath.Size = New System.Drawing.Size(100, 20)
        Me.Maxpath.TabIndex = 10
        '
        'Lbl_Fraction
        '
        Me.Lbl_Fraction.AutoSize = True
        Me.Lbl_Fraction.Location = New System.Drawing.Point(72, 449)
        Me.Lbl_Fraction.Name = "Lbl_Fraction"
        Me.Lbl_Fraction.Size = New System.Drawing.Size(198, 13)
        Me.Lbl_Fraction.TabIndex = 129
        Me.Lbl_Fraction.Text = "Maximum path of the object trail         xxx"
        '
        'Lbl_FractionInfo
        '
        Me.Lbl_FractionInfo.AutoSize = True
        Me.Lbl_FractionInfo.Location = New System.Drawing.Point(430, 449)
        Me.Lbl_FractionInfo.Name = "Lbl_FractionInfo"
        Me.Lbl_FractionInfo.Size = New System.Drawing.Size(211, 13)
        Me.Lbl_FractionInfo.TabIndex = 131
        Me.Lbl_FractionInfo.Text = "from the center to the edge in % (050 - 100)"
        '
        'Lbl_DownloadtimeInfo
        '
        Me.Lbl_DownloadtimeInfo.AutoSize = True
        Me.Lbl_DownloadtimeInfo.Location = New System.Drawing.Point(430, 557)
        Me.Lbl_DownloadtimeInfo.Name = "Lbl_DownloadtimeInfo"
        Me.Lbl_DownloadtimeInfo.Size = New System.Drawing.Size(168, 13)
        Me.Lbl_DownloadtimeInfo.TabIndex = 132
        Me.Lbl_DownloadtimeInfo.Text = "time span between two recordings" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Lbl_camera
        '
        Me.Lbl_camera.AutoSize = True
        Me.Lbl_camera.Location = New System.Drawing.Point(72, 51)
        Me.Lbl_camera.Name = "Lbl_camera"
        Me.Lbl_camera.Size = New System.Drawing.Size(88, 13)
        Me.Lbl_camera.TabIndex = 133
        Me.Lbl_camera.Text = "Camera selection"
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ListBox1.ForeColor = System.Drawing.SystemColors.Window
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(288, 51)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(418, 69)
        Me.ListBox1.TabIndex = 0
        '
        'But_resetnames
        '
        Me.But_resetnames.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_resetnames.Enabled = False
        Me.But_resetnames.Location = New System.Drawing.Point(712, 51)
        Me.But_resetnames.Name = "But_resetnames"
        Me.But_resetnames.Size = New System.Drawing.Size(75, 23)
        Me.But_resetnames.TabIndex = 135
        Me.But_resetnames.Text = "reset names"
        Me.But_resetnames.UseVisualStyleBackColor = False
        Me.But_resetnames.Visible = False
        '
        'Lbl_cam
        '
        Me.Lbl_cam.AutoSize = True
        Me.Lbl_cam.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_cam.ForeColor = System.Drawing.Color.OrangeRed
        Me.Lbl_cam.Location = New System.Drawing.Point(782, 693)
        Me.Lbl_cam.Name = "Lbl_cam"
        Me.Lbl_cam.Size = New System.Drawing.Size(57, 20)
        Me.Lbl_cam.TabIndex = 136
        Me.Lbl_cam.Text = "Label1"
        '
        'Lbl_c1
        '
        Me.Lbl_c1.AutoSize = True
        Me.Lbl_c1.Location = New System.Drawing.Point(783, 672)
        Me.Lbl_c1.Name = "Lbl_c1"
        Me.Lbl_c1.Size = New System.Drawing.Size(71, 13)
        Me.Lbl_c1.TabIndex = 137
        Me.Lbl_c1.Text = "activ camera:"
        '
        'Lbl_double
        '
        Me.Lbl_double.AutoSize = True
        Me.Lbl_double.ForeColor = System.Drawing.Color.OrangeRed
        Me.Lbl_double.Location = New System.Drawing.Point(75, 77)
        Me.Lbl_double.Name = "Lbl_double"
        Me.Lbl_double.Size = New System.Drawing.Size(166, 39)
        Me.Lbl_double.TabIndex = 138
        Me.Lbl_double.Text = "Click in the camera selection area" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to change the name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and select the act" &
    "ive camera"
        '
        'Lbl_Binx
        '
        Me.Lbl_Binx.AutoSize = True
        Me.Lbl_Binx.Location = New System.Drawing.Point(430, 140)
        Me.Lbl_Binx.Name = "Lbl_Binx"
        Me.Lbl_Binx.Size = New System.Drawing.Size(40, 13)
        Me.Lbl_Binx.TabIndex = 143
        Me.Lbl_Binx.Text = "1,2,3,4"
        '
        'Binning
        '
        Me.Binning.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Binning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Binning.ForeColor = System.Drawing.SystemColors.Window
        Me.Binning.Location = New System.Drawing.Point(288, 133)
        Me.Binning.Name = "Binning"
        Me.Binning.Size = New System.Drawing.Size(32, 20)
        Me.Binning.TabIndex = 1
        '
        'Lbl_Binning
        '
        Me.Lbl_Binning.AutoSize = True
        Me.Lbl_Binning.Location = New System.Drawing.Point(73, 140)
        Me.Lbl_Binning.Name = "Lbl_Binning"
        Me.Lbl_Binning.Size = New System.Drawing.Size(163, 13)
        Me.Lbl_Binning.TabIndex = 141
        Me.Lbl_Binning.Text = "Binning XML + JSON for N.I.N.A."
        Me.ToolTip1.SetToolTip(Me.Lbl_Binning, "Binning is required for the XML and JSON transaction files for N.I.N.A.'s advanced" &
        " sequencer ")
        '
        'Lbl_search
        '
        Me.Lbl_search.AutoSize = True
        Me.Lbl_search.Location = New System.Drawing.Point(428, 413)
        Me.Lbl_search.Name = "Lbl_search"
        Me.Lbl_search.Size = New System.Drawing.Size(297, 13)
        Me.Lbl_search.TabIndex = 144
        Me.Lbl_search.Text = "In addition, the information for the Execute Search is essential"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(428, 700)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 147
        Me.Label1.Text = "for N.I.N.A. in seconds  "
        '
        'Autofocustime
        '
        Me.Autofocustime.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Autofocustime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Autofocustime.ForeColor = System.Drawing.SystemColors.Window
        Me.Autofocustime.Location = New System.Drawing.Point(288, 693)
        Me.Autofocustime.Name = "Autofocustime"
        Me.Autofocustime.Size = New System.Drawing.Size(100, 20)
        Me.Autofocustime.TabIndex = 18
        '
        'Lbl_Autofocus
        '
        Me.Lbl_Autofocus.AutoSize = True
        Me.Lbl_Autofocus.Location = New System.Drawing.Point(72, 701)
        Me.Lbl_Autofocus.Name = "Lbl_Autofocus"
        Me.Lbl_Autofocus.Size = New System.Drawing.Size(164, 13)
        Me.Lbl_Autofocus.TabIndex = 146
        Me.Lbl_Autofocus.Text = "Autofocus time                        xxx"
        '
        'Lbl_SQM
        '
        Me.Lbl_SQM.AutoSize = True
        Me.Lbl_SQM.ForeColor = System.Drawing.Color.Salmon
        Me.Lbl_SQM.Location = New System.Drawing.Point(670, 275)
        Me.Lbl_SQM.Name = "Lbl_SQM"
        Me.Lbl_SQM.Size = New System.Drawing.Size(86, 13)
        Me.Lbl_SQM.TabIndex = 148
        Me.Lbl_SQM.Text = "NOT from SQM !"
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListBox2.ForeColor = System.Drawing.Color.Blue
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(775, 99)
        Me.ListBox2.MultiColumn = True
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(537, 498)
        Me.ListBox2.TabIndex = 208
        Me.ListBox2.Visible = False
        '
        'Lbl_i1
        '
        Me.Lbl_i1.AutoSize = True
        Me.Lbl_i1.ForeColor = System.Drawing.Color.GreenYellow
        Me.Lbl_i1.Location = New System.Drawing.Point(65, 51)
        Me.Lbl_i1.Name = "Lbl_i1"
        Me.Lbl_i1.Size = New System.Drawing.Size(9, 13)
        Me.Lbl_i1.TabIndex = 209
        Me.Lbl_i1.Text = "i"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label14.Location = New System.Drawing.Point(784, 751)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 13)
        Me.Label14.TabIndex = 215
        Me.Label14.Text = "i:"
        '
        'Lbl_infotext
        '
        Me.Lbl_infotext.AutoSize = True
        Me.Lbl_infotext.Location = New System.Drawing.Point(795, 751)
        Me.Lbl_infotext.Name = "Lbl_infotext"
        Me.Lbl_infotext.Size = New System.Drawing.Size(497, 13)
        Me.Lbl_infotext.TabIndex = 214
        Me.Lbl_infotext.Text = "Click on the text for detailed information, exit = click again. Other texts may c" &
    "ontain tooltips -> mouseover"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label3.Location = New System.Drawing.Point(65, 174)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(9, 13)
        Me.Label3.TabIndex = 216
        Me.Label3.Text = "i"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label4.Location = New System.Drawing.Point(65, 207)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(9, 13)
        Me.Label4.TabIndex = 217
        Me.Label4.Text = "i"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label5.Location = New System.Drawing.Point(65, 240)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(9, 13)
        Me.Label5.TabIndex = 218
        Me.Label5.Text = "i"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label6.Location = New System.Drawing.Point(65, 276)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(9, 13)
        Me.Label6.TabIndex = 219
        Me.Label6.Text = "i"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label7.Location = New System.Drawing.Point(65, 311)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(9, 13)
        Me.Label7.TabIndex = 220
        Me.Label7.Text = "i"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label8.Location = New System.Drawing.Point(65, 449)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(9, 13)
        Me.Label8.TabIndex = 221
        Me.Label8.Text = "i"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label9.Location = New System.Drawing.Point(65, 487)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(9, 13)
        Me.Label9.TabIndex = 222
        Me.Label9.Text = "i"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label10.Location = New System.Drawing.Point(65, 522)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(9, 13)
        Me.Label10.TabIndex = 223
        Me.Label10.Text = "i"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label11.Location = New System.Drawing.Point(65, 557)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(9, 13)
        Me.Label11.TabIndex = 224
        Me.Label11.Text = "i"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label12.Location = New System.Drawing.Point(65, 593)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(9, 13)
        Me.Label12.TabIndex = 225
        Me.Label12.Text = "i"
        '
        'Lbl_hint1
        '
        Me.Lbl_hint1.AutoSize = True
        Me.Lbl_hint1.ForeColor = System.Drawing.Color.GreenYellow
        Me.Lbl_hint1.Location = New System.Drawing.Point(405, 594)
        Me.Lbl_hint1.Name = "Lbl_hint1"
        Me.Lbl_hint1.Size = New System.Drawing.Size(26, 13)
        Me.Lbl_hint1.TabIndex = 226
        Me.Lbl_hint1.Text = "Hint"
        '
        'Lbl_hint3
        '
        Me.Lbl_hint3.AutoSize = True
        Me.Lbl_hint3.Location = New System.Drawing.Point(860, 769)
        Me.Lbl_hint3.Name = "Lbl_hint3"
        Me.Lbl_hint3.Size = New System.Drawing.Size(161, 13)
        Me.Lbl_hint3.TabIndex = 232
        Me.Lbl_hint3.Text = "for explanations of the checkbox"
        '
        'Lbl_hint2
        '
        Me.Lbl_hint2.AutoSize = True
        Me.Lbl_hint2.ForeColor = System.Drawing.Color.GreenYellow
        Me.Lbl_hint2.Location = New System.Drawing.Point(837, 769)
        Me.Lbl_hint2.Name = "Lbl_hint2"
        Me.Lbl_hint2.Size = New System.Drawing.Size(24, 13)
        Me.Lbl_hint2.TabIndex = 231
        Me.Lbl_hint2.Text = "hint"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(795, 769)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 13)
        Me.Label13.TabIndex = 230
        Me.Label13.Text = "Click on"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label15.Location = New System.Drawing.Point(65, 629)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(9, 13)
        Me.Label15.TabIndex = 233
        Me.Label15.Text = "i"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label16.Location = New System.Drawing.Point(65, 664)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(9, 13)
        Me.Label16.TabIndex = 234
        Me.Label16.Text = "i"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label17.Location = New System.Drawing.Point(65, 700)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(9, 13)
        Me.Label17.TabIndex = 235
        Me.Label17.Text = "i"
        '
        'CCDParameters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1334, 822)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Lbl_hint3)
        Me.Controls.Add(Me.Lbl_hint2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Lbl_hint1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Lbl_infotext)
        Me.Controls.Add(Me.Lbl_i1)
        Me.Controls.Add(Me.Lbl_SQM)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Autofocustime)
        Me.Controls.Add(Me.Lbl_Autofocus)
        Me.Controls.Add(Me.Lbl_search)
        Me.Controls.Add(Me.Lbl_Binx)
        Me.Controls.Add(Me.Binning)
        Me.Controls.Add(Me.Lbl_Binning)
        Me.Controls.Add(Me.Lbl_double)
        Me.Controls.Add(Me.Lbl_c1)
        Me.Controls.Add(Me.Lbl_cam)
        Me.Controls.Add(Me.But_resetnames)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Lbl_camera)
        Me.Controls.Add(Me.Lbl_DownloadtimeInfo)
        Me.Controls.Add(Me.Lbl_FractionInfo)
        Me.Controls.Add(Me.Maxpath)
        Me.Controls.Add(Me.Lbl_Fraction)
        Me.Controls.Add(Me.Lbl_HeightInfo)
        Me.Controls.Add(Me.Heightx)
        Me.Controls.Add(Me.Lbl_Height)
        Me.Controls.Add(Me.Lbl_WidthInfo)
        Me.Controls.Add(Me.Widthx)
        Me.Controls.Add(Me.Lbl_Width)
        Me.Controls.Add(Me.But_Print)
        Me.Controls.Add(Me.CheckBox_groups)
        Me.Controls.Add(Me.Lbl_TychoInfo)
        Me.Controls.Add(Me.Lbl_SB2b)
        Me.Controls.Add(Me.Lbl_sb2c)
        Me.Controls.Add(Me.Lbl_SB1b)
        Me.Controls.Add(Me.Lbl_SB1a)
        Me.Controls.Add(Me.Lbl_SB4)
        Me.Controls.Add(Me.Lbl_SB3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ADU)
        Me.Controls.Add(Me.Lbl_SB2)
        Me.Controls.Add(Me.Lbl_SB1)
        Me.Controls.Add(Me.ZeroPoint)
        Me.Controls.Add(Me.Label1Lbl_MinImagesInfo)
        Me.Controls.Add(Me.MinImg)
        Me.Controls.Add(Me.Lbl_MinImages)
        Me.Controls.Add(Me.Lbl_explanations)
        Me.Controls.Add(Me.But_explanations)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Lbl_WaittimeInfo)
        Me.Controls.Add(Me.Waittime)
        Me.Controls.Add(Me.Lbl_Waittime)
        Me.Controls.Add(Me.Lbl_SwingtimeInfo)
        Me.Controls.Add(Me.Swingtime)
        Me.Controls.Add(Me.Lbl_Swingtime)
        Me.Controls.Add(Me.Numgroups)
        Me.Controls.Add(Me.Lbl_Numgroups)
        Me.Controls.Add(Me.Downloadtime)
        Me.Controls.Add(Me.Lbl_Downloadtime)
        Me.Controls.Add(Me.Lbl_MaxbelInfo)
        Me.Controls.Add(Me.Maxbel)
        Me.Controls.Add(Me.Lbl_Maxbel)
        Me.Controls.Add(Me.Lbl_SkybackgroundInfo)
        Me.Controls.Add(Me.Skybackground)
        Me.Controls.Add(Me.Lbl_Skybackground)
        Me.Controls.Add(Me.Lbl_UseresInfo)
        Me.Controls.Add(Me.Useres)
        Me.Controls.Add(Me.Lbl_Useres)
        Me.Controls.Add(Me.Lbl_FWHMInfo)
        Me.Controls.Add(Me.ResFWHM)
        Me.Controls.Add(Me.Lbl_FWHM)
        Me.Controls.Add(Me.Lbl_CCDResolutionInfo)
        Me.Controls.Add(Me.Resccd)
        Me.Controls.Add(Me.Lbl_CCDResolution)
        Me.Controls.Add(Me.Bot_schreiben_CCDParameters)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Lbl_obs)
        Me.Controls.Add(Me.Lbl_observatory)
        Me.Controls.Add(Me.Lbl_obscode)
        Me.Controls.Add(Me.Lbl_CCDParametersInfo)
        Me.Controls.Add(Me.StatusStrip1)
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CCDParameters"
        Me.Text = "CCD / CMOS Parameters"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
