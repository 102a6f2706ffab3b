Partial Class Execute
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Execute))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLbl1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLblZeit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusActObs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.But_Execute = New System.Windows.Forms.Button()
        Me.Lbl_NeoPlannerInfo = New System.Windows.Forms.Label()
        Me.NeoPlannerMap = New System.Windows.Forms.WebBrowser()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Lbl_obs = New System.Windows.Forms.Label()
        Me.Lbl_observatory = New System.Windows.Forms.Label()
        Me.Lbl_obscode = New System.Windows.Forms.Label()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.Withcomets = New System.Windows.Forms.TextBox()
        Me.Lbl_Withcomets = New System.Windows.Forms.Label()
        Me.Fromyear = New System.Windows.Forms.TextBox()
        Me.Lbl_Neosfromyear = New System.Windows.Forms.Label()
        Me.Toyear = New System.Windows.Forms.TextBox()
        Me.Lbl_Toyear = New System.Windows.Forms.Label()
        Me.But_Revise = New System.Windows.Forms.Button()
        Me.Lbl_ExecuteInfo = New System.Windows.Forms.Label()
        Me.Lbl_UpdateInfo = New System.Windows.Forms.Label()
        Me.Lbl_warten = New System.Windows.Forms.Label()
        Me.Withnumbered = New System.Windows.Forms.TextBox()
        Me.Withownobjects = New System.Windows.Forms.TextBox()
        Me.Withneo = New System.Windows.Forms.TextBox()
        Me.Withneocp = New System.Windows.Forms.TextBox()
        Me.WithMCA = New System.Windows.Forms.TextBox()
        Me.NumMCA = New System.Windows.Forms.TextBox()
        Me.NumTJN = New System.Windows.Forms.TextBox()
        Me.WithTJN = New System.Windows.Forms.TextBox()
        Me.NumCEN = New System.Windows.Forms.TextBox()
        Me.WithCEN = New System.Windows.Forms.TextBox()
        Me.NumTNO = New System.Windows.Forms.TextBox()
        Me.WithTNO = New System.Windows.Forms.TextBox()
        Me.NumHYA = New System.Windows.Forms.TextBox()
        Me.WithHYA = New System.Windows.Forms.TextBox()
        Me.But_NEOCPCheck = New System.Windows.Forms.Button()
        Me.Lbl_fromyear = New System.Windows.Forms.Label()
        Me.Lbl_eg = New System.Windows.Forms.Label()
        Me.Lbl_fromname = New System.Windows.Forms.Label()
        Me.Lbl_toname = New System.Windows.Forms.Label()
        Me.Lbl_eg2 = New System.Windows.Forms.Label()
        Me.Lbl_toy = New System.Windows.Forms.Label()
        Me.Lbl_Withnumbered = New System.Windows.Forms.Label()
        Me.Lbl_depending = New System.Windows.Forms.Label()
        Me.Lbl_ownobjects = New System.Windows.Forms.Label()
        Me.Lbl_own = New System.Windows.Forms.Label()
        Me.Lbl_withcometsx = New System.Windows.Forms.Label()
        Me.Lbl_NEOcheckx = New System.Windows.Forms.Label()
        Me.Executestart = New System.Windows.Forms.TextBox()
        Me.Lbl_executestart = New System.Windows.Forms.Label()
        Me.But_explanations = New System.Windows.Forms.Button()
        Me.Lbl_Explanations = New System.Windows.Forms.Label()
        Me.Lbl_vmagneoInfo = New System.Windows.Forms.Label()
        Me.vmagneo = New System.Windows.Forms.TextBox()
        Me.Lbl_vmagneo = New System.Windows.Forms.Label()
        Me.Lbl_mfInfo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mf = New System.Windows.Forms.TextBox()
        Me.Lbl_withneocp = New System.Windows.Forms.Label()
        Me.vmagcomet = New System.Windows.Forms.TextBox()
        Me.Vmaxnumbered = New System.Windows.Forms.TextBox()
        Me.Lbl_lastexe = New System.Windows.Forms.Label()
        Me.Lbl_lastexecute = New System.Windows.Forms.Label()
        Me.But_sortout = New System.Windows.Forms.Button()
        Me.Lbl_camera = New System.Windows.Forms.Label()
        Me.But_Print = New System.Windows.Forms.Button()
        Me.But_selec = New System.Windows.Forms.Button()
        Me.Vminnumbered = New System.Windows.Forms.TextBox()
        Me.Lbl_to = New System.Windows.Forms.Label()
        Me.vmagneofrom = New System.Windows.Forms.TextBox()
        Me.Lbl_withMCA = New System.Windows.Forms.Label()
        Me.VminMCA = New System.Windows.Forms.TextBox()
        Me.VmaxMCA = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lbl_MCAnum = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.VminTJN = New System.Windows.Forms.TextBox()
        Me.VmaxTJN = New System.Windows.Forms.TextBox()
        Me.Lbl_withTJN = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.VminCEN = New System.Windows.Forms.TextBox()
        Me.VmaxCEN = New System.Windows.Forms.TextBox()
        Me.Lbl_withCEN = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.VminTNO = New System.Windows.Forms.TextBox()
        Me.VmaxTNO = New System.Windows.Forms.TextBox()
        Me.Lbl_withTNO = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.VminHYA = New System.Windows.Forms.TextBox()
        Me.VmaxHYA = New System.Windows.Forms.TextBox()
        Me.Lbl_withHYP = New System.Windows.Forms.Label()
        Me.startdatum = New System.Windows.Forms.TextBox()
        Me.Lbl_ors = New System.Windows.Forms.Label()
        Me.Lbl_zeit = New System.Windows.Forms.Label()
        Me.CheckBox_center = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Skybackground = New System.Windows.Forms.Label()
        Me.Lbl_SB = New System.Windows.Forms.Label()
        Me.Lbl_SB2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Lbl_i1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Lbl_infotext = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Lbl_hintexe = New System.Windows.Forms.Label()
        Me.Lbl_hintrevise = New System.Windows.Forms.Label()
        Me.Lbl_neocp = New System.Windows.Forms.Label()
        Me.Lbl_rejected = New System.Windows.Forms.Label()
        Me.Lbl_hint1 = New System.Windows.Forms.Label()
        Me.Lbl_hint2 = New System.Windows.Forms.Label()
        Me.Lbl_hint3 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLbl1, Me.StatusLblZeit, Me.StatusActObs})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 666)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1307, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StatusLbl1
        '
        Me.StatusLbl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.StatusLbl1.Name = "StatusLbl1"
        Me.StatusLbl1.Size = New System.Drawing.Size(61, 17)
        Me.StatusLbl1.Text = "StatusLbl1"
        Me.StatusLbl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusLblZeit
        '
        Me.StatusLblZeit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'But_Execute
        '
        Me.But_Execute.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Execute.Location = New System.Drawing.Point(75, 499)
        Me.But_Execute.Name = "But_Execute"
        Me.But_Execute.Size = New System.Drawing.Size(191, 23)
        Me.But_Execute.TabIndex = 35
        Me.But_Execute.Text = "Execute Planning"
        Me.But_Execute.UseVisualStyleBackColor = False
        '
        'Lbl_NeoPlannerInfo
        '
        Me.Lbl_NeoPlannerInfo.AutoSize = True
        Me.Lbl_NeoPlannerInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_NeoPlannerInfo.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_NeoPlannerInfo.Location = New System.Drawing.Point(756, 609)
        Me.Lbl_NeoPlannerInfo.MinimumSize = New System.Drawing.Size(520, 0)
        Me.Lbl_NeoPlannerInfo.Name = "Lbl_NeoPlannerInfo"
        Me.Lbl_NeoPlannerInfo.Size = New System.Drawing.Size(520, 13)
        Me.Lbl_NeoPlannerInfo.TabIndex = 25
        Me.Lbl_NeoPlannerInfo.Visible = False
        '
        'NeoPlannerMap
        '
        Me.NeoPlannerMap.Location = New System.Drawing.Point(748, 96)
        Me.NeoPlannerMap.MinimumSize = New System.Drawing.Size(20, 20)
        Me.NeoPlannerMap.Name = "NeoPlannerMap"
        Me.NeoPlannerMap.Size = New System.Drawing.Size(537, 500)
        Me.NeoPlannerMap.TabIndex = 24
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.NavajoWhite
        Me.ProgressBar1.Location = New System.Drawing.Point(748, 632)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(537, 23)
        Me.ProgressBar1.Step = 20
        Me.ProgressBar1.TabIndex = 26
        Me.ProgressBar1.Visible = False
        '
        'Lbl_obs
        '
        Me.Lbl_obs.AutoSize = True
        Me.Lbl_obs.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_obs.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obs.Location = New System.Drawing.Point(285, 47)
        Me.Lbl_obs.MinimumSize = New System.Drawing.Size(35, 0)
        Me.Lbl_obs.Name = "Lbl_obs"
        Me.Lbl_obs.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_obs.TabIndex = 76
        '
        'Lbl_observatory
        '
        Me.Lbl_observatory.AutoSize = True
        Me.Lbl_observatory.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_observatory.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_observatory.Location = New System.Drawing.Point(428, 47)
        Me.Lbl_observatory.MinimumSize = New System.Drawing.Size(700, 0)
        Me.Lbl_observatory.Name = "Lbl_observatory"
        Me.Lbl_observatory.Size = New System.Drawing.Size(700, 13)
        Me.Lbl_observatory.TabIndex = 75
        '
        'Lbl_obscode
        '
        Me.Lbl_obscode.AutoSize = True
        Me.Lbl_obscode.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obscode.Location = New System.Drawing.Point(72, 47)
        Me.Lbl_obscode.Name = "Lbl_obscode"
        Me.Lbl_obscode.Size = New System.Drawing.Size(113, 13)
        Me.Lbl_obscode.TabIndex = 74
        Me.Lbl_obscode.Text = "IAU Observatory Code"
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ButClose.Location = New System.Drawing.Point(75, 632)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(191, 23)
        Me.ButClose.TabIndex = 40
        Me.ButClose.Text = "Close"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'Withcomets
        '
        Me.Withcomets.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Withcomets.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Withcomets.ForeColor = System.Drawing.SystemColors.Window
        Me.Withcomets.Location = New System.Drawing.Point(288, 115)
        Me.Withcomets.Name = "Withcomets"
        Me.Withcomets.Size = New System.Drawing.Size(18, 20)
        Me.Withcomets.TabIndex = 0
        '
        'Lbl_Withcomets
        '
        Me.Lbl_Withcomets.AutoSize = True
        Me.Lbl_Withcomets.Location = New System.Drawing.Point(72, 120)
        Me.Lbl_Withcomets.Name = "Lbl_Withcomets"
        Me.Lbl_Withcomets.Size = New System.Drawing.Size(167, 13)
        Me.Lbl_Withcomets.TabIndex = 78
        Me.Lbl_Withcomets.Text = "With comets   y/n   V = -30 to xx.x"
        Me.ToolTip1.SetToolTip(Me.Lbl_Withcomets, resources.GetString("Lbl_Withcomets.ToolTip"))
        '
        'Fromyear
        '
        Me.Fromyear.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Fromyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fromyear.ForeColor = System.Drawing.SystemColors.Window
        Me.Fromyear.Location = New System.Drawing.Point(327, 170)
        Me.Fromyear.Name = "Fromyear"
        Me.Fromyear.Size = New System.Drawing.Size(61, 20)
        Me.Fromyear.TabIndex = 5
        '
        'Lbl_Neosfromyear
        '
        Me.Lbl_Neosfromyear.AutoSize = True
        Me.Lbl_Neosfromyear.Location = New System.Drawing.Point(72, 175)
        Me.Lbl_Neosfromyear.Name = "Lbl_Neosfromyear"
        Me.Lbl_Neosfromyear.Size = New System.Drawing.Size(125, 13)
        Me.Lbl_Neosfromyear.TabIndex = 80
        Me.Lbl_Neosfromyear.Text = "NEOs from year        xxxx"
        '
        'Toyear
        '
        Me.Toyear.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Toyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Toyear.ForeColor = System.Drawing.SystemColors.Window
        Me.Toyear.Location = New System.Drawing.Point(327, 196)
        Me.Toyear.Name = "Toyear"
        Me.Toyear.Size = New System.Drawing.Size(61, 20)
        Me.Toyear.TabIndex = 6
        '
        'Lbl_Toyear
        '
        Me.Lbl_Toyear.AutoSize = True
        Me.Lbl_Toyear.Location = New System.Drawing.Point(72, 200)
        Me.Lbl_Toyear.Name = "Lbl_Toyear"
        Me.Lbl_Toyear.Size = New System.Drawing.Size(123, 13)
        Me.Lbl_Toyear.TabIndex = 82
        Me.Lbl_Toyear.Text = "NEOs to year           xxxx"
        Me.ToolTip1.SetToolTip(Me.Lbl_Toyear, "Enter the final year of designations of objects not yet numbered.")
        '
        'But_Revise
        '
        Me.But_Revise.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Revise.Location = New System.Drawing.Point(75, 533)
        Me.But_Revise.Name = "But_Revise"
        Me.But_Revise.Size = New System.Drawing.Size(191, 23)
        Me.But_Revise.TabIndex = 37
        Me.But_Revise.Text = "Revise Planning"
        Me.But_Revise.UseVisualStyleBackColor = False
        '
        'Lbl_ExecuteInfo
        '
        Me.Lbl_ExecuteInfo.AutoSize = True
        Me.Lbl_ExecuteInfo.Location = New System.Drawing.Point(366, 491)
        Me.Lbl_ExecuteInfo.Name = "Lbl_ExecuteInfo"
        Me.Lbl_ExecuteInfo.Size = New System.Drawing.Size(363, 39)
        Me.Lbl_ExecuteInfo.TabIndex = 86
        Me.Lbl_ExecuteInfo.Text = resources.GetString("Lbl_ExecuteInfo.Text")
        '
        'Lbl_UpdateInfo
        '
        Me.Lbl_UpdateInfo.AutoSize = True
        Me.Lbl_UpdateInfo.Location = New System.Drawing.Point(285, 537)
        Me.Lbl_UpdateInfo.Name = "Lbl_UpdateInfo"
        Me.Lbl_UpdateInfo.Size = New System.Drawing.Size(89, 13)
        Me.Lbl_UpdateInfo.TabIndex = 87
        Me.Lbl_UpdateInfo.Text = "Refine the results"
        '
        'Lbl_warten
        '
        Me.Lbl_warten.AutoSize = True
        Me.Lbl_warten.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_warten.ForeColor = System.Drawing.Color.Salmon
        Me.Lbl_warten.Location = New System.Drawing.Point(283, 632)
        Me.Lbl_warten.Name = "Lbl_warten"
        Me.Lbl_warten.Size = New System.Drawing.Size(324, 25)
        Me.Lbl_warten.TabIndex = 90
        Me.Lbl_warten.Text = "Wait please, calculation proceed"
        Me.Lbl_warten.Visible = False
        '
        'Withnumbered
        '
        Me.Withnumbered.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Withnumbered.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Withnumbered.ForeColor = System.Drawing.SystemColors.Window
        Me.Withnumbered.Location = New System.Drawing.Point(288, 225)
        Me.Withnumbered.Name = "Withnumbered"
        Me.Withnumbered.Size = New System.Drawing.Size(18, 20)
        Me.Withnumbered.TabIndex = 7
        '
        'Withownobjects
        '
        Me.Withownobjects.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Withownobjects.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Withownobjects.ForeColor = System.Drawing.SystemColors.Window
        Me.Withownobjects.Location = New System.Drawing.Point(288, 424)
        Me.Withownobjects.Name = "Withownobjects"
        Me.Withownobjects.Size = New System.Drawing.Size(18, 20)
        Me.Withownobjects.TabIndex = 32
        '
        'Withneo
        '
        Me.Withneo.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Withneo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Withneo.ForeColor = System.Drawing.SystemColors.Window
        Me.Withneo.Location = New System.Drawing.Point(288, 143)
        Me.Withneo.Name = "Withneo"
        Me.Withneo.Size = New System.Drawing.Size(18, 20)
        Me.Withneo.TabIndex = 2
        '
        'Withneocp
        '
        Me.Withneocp.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Withneocp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Withneocp.ForeColor = System.Drawing.SystemColors.Window
        Me.Withneocp.Location = New System.Drawing.Point(288, 256)
        Me.Withneocp.Name = "Withneocp"
        Me.Withneocp.Size = New System.Drawing.Size(18, 20)
        Me.Withneocp.TabIndex = 10
        '
        'WithMCA
        '
        Me.WithMCA.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.WithMCA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WithMCA.ForeColor = System.Drawing.SystemColors.Window
        Me.WithMCA.Location = New System.Drawing.Point(288, 288)
        Me.WithMCA.Name = "WithMCA"
        Me.WithMCA.Size = New System.Drawing.Size(18, 20)
        Me.WithMCA.TabIndex = 12
        '
        'NumMCA
        '
        Me.NumMCA.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.NumMCA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumMCA.ForeColor = System.Drawing.SystemColors.Window
        Me.NumMCA.Location = New System.Drawing.Point(613, 290)
        Me.NumMCA.Name = "NumMCA"
        Me.NumMCA.Size = New System.Drawing.Size(18, 20)
        Me.NumMCA.TabIndex = 15
        '
        'NumTJN
        '
        Me.NumTJN.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.NumTJN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumTJN.ForeColor = System.Drawing.SystemColors.Window
        Me.NumTJN.Location = New System.Drawing.Point(613, 316)
        Me.NumTJN.Name = "NumTJN"
        Me.NumTJN.Size = New System.Drawing.Size(18, 20)
        Me.NumTJN.TabIndex = 19
        '
        'WithTJN
        '
        Me.WithTJN.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.WithTJN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WithTJN.ForeColor = System.Drawing.SystemColors.Window
        Me.WithTJN.Location = New System.Drawing.Point(288, 314)
        Me.WithTJN.Name = "WithTJN"
        Me.WithTJN.Size = New System.Drawing.Size(18, 20)
        Me.WithTJN.TabIndex = 16
        '
        'NumCEN
        '
        Me.NumCEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.NumCEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumCEN.ForeColor = System.Drawing.SystemColors.Window
        Me.NumCEN.Location = New System.Drawing.Point(613, 342)
        Me.NumCEN.Name = "NumCEN"
        Me.NumCEN.Size = New System.Drawing.Size(18, 20)
        Me.NumCEN.TabIndex = 23
        '
        'WithCEN
        '
        Me.WithCEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.WithCEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WithCEN.ForeColor = System.Drawing.SystemColors.Window
        Me.WithCEN.Location = New System.Drawing.Point(288, 340)
        Me.WithCEN.Name = "WithCEN"
        Me.WithCEN.Size = New System.Drawing.Size(18, 20)
        Me.WithCEN.TabIndex = 20
        '
        'NumTNO
        '
        Me.NumTNO.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.NumTNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumTNO.ForeColor = System.Drawing.SystemColors.Window
        Me.NumTNO.Location = New System.Drawing.Point(613, 368)
        Me.NumTNO.Name = "NumTNO"
        Me.NumTNO.Size = New System.Drawing.Size(18, 20)
        Me.NumTNO.TabIndex = 27
        '
        'WithTNO
        '
        Me.WithTNO.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.WithTNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WithTNO.ForeColor = System.Drawing.SystemColors.Window
        Me.WithTNO.Location = New System.Drawing.Point(288, 366)
        Me.WithTNO.Name = "WithTNO"
        Me.WithTNO.Size = New System.Drawing.Size(18, 20)
        Me.WithTNO.TabIndex = 24
        '
        'NumHYA
        '
        Me.NumHYA.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.NumHYA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumHYA.ForeColor = System.Drawing.SystemColors.Window
        Me.NumHYA.Location = New System.Drawing.Point(613, 394)
        Me.NumHYA.Name = "NumHYA"
        Me.NumHYA.Size = New System.Drawing.Size(18, 20)
        Me.NumHYA.TabIndex = 31
        '
        'WithHYA
        '
        Me.WithHYA.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.WithHYA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WithHYA.ForeColor = System.Drawing.SystemColors.Window
        Me.WithHYA.Location = New System.Drawing.Point(288, 392)
        Me.WithHYA.Name = "WithHYA"
        Me.WithHYA.Size = New System.Drawing.Size(18, 20)
        Me.WithHYA.TabIndex = 28
        '
        'But_NEOCPCheck
        '
        Me.But_NEOCPCheck.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_NEOCPCheck.Location = New System.Drawing.Point(75, 565)
        Me.But_NEOCPCheck.Name = "But_NEOCPCheck"
        Me.But_NEOCPCheck.Size = New System.Drawing.Size(191, 23)
        Me.But_NEOCPCheck.TabIndex = 38
        Me.But_NEOCPCheck.Text = "NEOCP Check"
        Me.But_NEOCPCheck.UseVisualStyleBackColor = False
        '
        'Lbl_fromyear
        '
        Me.Lbl_fromyear.AutoSize = True
        Me.Lbl_fromyear.ForeColor = System.Drawing.Color.Red
        Me.Lbl_fromyear.Location = New System.Drawing.Point(459, 175)
        Me.Lbl_fromyear.Name = "Lbl_fromyear"
        Me.Lbl_fromyear.Size = New System.Drawing.Size(31, 13)
        Me.Lbl_fromyear.TabIndex = 99
        Me.Lbl_fromyear.Text = "1999"
        '
        'Lbl_eg
        '
        Me.Lbl_eg.AutoSize = True
        Me.Lbl_eg.Location = New System.Drawing.Point(428, 175)
        Me.Lbl_eg.Name = "Lbl_eg"
        Me.Lbl_eg.Size = New System.Drawing.Size(25, 13)
        Me.Lbl_eg.TabIndex = 100
        Me.Lbl_eg.Text = "e.g."
        '
        'Lbl_fromname
        '
        Me.Lbl_fromname.AutoSize = True
        Me.Lbl_fromname.Location = New System.Drawing.Point(491, 174)
        Me.Lbl_fromname.Name = "Lbl_fromname"
        Me.Lbl_fromname.Size = New System.Drawing.Size(211, 13)
        Me.Lbl_fromname.TabIndex = 101
        Me.Lbl_fromname.Text = "for all NEO designations from the year 1999"
        '
        'Lbl_toname
        '
        Me.Lbl_toname.AutoSize = True
        Me.Lbl_toname.Location = New System.Drawing.Point(491, 200)
        Me.Lbl_toname.Name = "Lbl_toname"
        Me.Lbl_toname.Size = New System.Drawing.Size(200, 13)
        Me.Lbl_toname.TabIndex = 104
        Me.Lbl_toname.Text = "for all NEO designations to the year 2030"
        '
        'Lbl_eg2
        '
        Me.Lbl_eg2.AutoSize = True
        Me.Lbl_eg2.Location = New System.Drawing.Point(428, 200)
        Me.Lbl_eg2.Name = "Lbl_eg2"
        Me.Lbl_eg2.Size = New System.Drawing.Size(25, 13)
        Me.Lbl_eg2.TabIndex = 103
        Me.Lbl_eg2.Text = "e.g."
        '
        'Lbl_toy
        '
        Me.Lbl_toy.AutoSize = True
        Me.Lbl_toy.ForeColor = System.Drawing.Color.Red
        Me.Lbl_toy.Location = New System.Drawing.Point(459, 200)
        Me.Lbl_toy.Name = "Lbl_toy"
        Me.Lbl_toy.Size = New System.Drawing.Size(31, 13)
        Me.Lbl_toy.TabIndex = 102
        Me.Lbl_toy.Text = "2030"
        '
        'Lbl_Withnumbered
        '
        Me.Lbl_Withnumbered.AutoSize = True
        Me.Lbl_Withnumbered.Location = New System.Drawing.Point(72, 230)
        Me.Lbl_Withnumbered.Name = "Lbl_Withnumbered"
        Me.Lbl_Withnumbered.Size = New System.Drawing.Size(214, 13)
        Me.Lbl_Withnumbered.TabIndex = 105
        Me.Lbl_Withnumbered.Text = "With numbered NEO  y/n  / V = -xx.x to xx.x"
        '
        'Lbl_depending
        '
        Me.Lbl_depending.AutoSize = True
        Me.Lbl_depending.Location = New System.Drawing.Point(506, 219)
        Me.Lbl_depending.Name = "Lbl_depending"
        Me.Lbl_depending.Size = New System.Drawing.Size(208, 26)
        Me.Lbl_depending.TabIndex = 107
        Me.Lbl_depending.Text = "Please limit the number of numbered NEOs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by entering a min./max: Vmag limit siz" &
    "e!"
        '
        'Lbl_ownobjects
        '
        Me.Lbl_ownobjects.AutoSize = True
        Me.Lbl_ownobjects.Location = New System.Drawing.Point(428, 421)
        Me.Lbl_ownobjects.Name = "Lbl_ownobjects"
        Me.Lbl_ownobjects.Size = New System.Drawing.Size(175, 26)
        Me.Lbl_ownobjects.TabIndex = 110
        Me.Lbl_ownobjects.Text = "depending your own list of asteroids" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the more objects settings"
        '
        'Lbl_own
        '
        Me.Lbl_own.AutoSize = True
        Me.Lbl_own.Location = New System.Drawing.Point(72, 429)
        Me.Lbl_own.Name = "Lbl_own"
        Me.Lbl_own.Size = New System.Drawing.Size(124, 13)
        Me.Lbl_own.TabIndex = 108
        Me.Lbl_own.Text = "With own object list   y/n"
        Me.ToolTip1.SetToolTip(Me.Lbl_own, ".")
        '
        'Lbl_withcometsx
        '
        Me.Lbl_withcometsx.AutoSize = True
        Me.Lbl_withcometsx.Location = New System.Drawing.Point(428, 111)
        Me.Lbl_withcometsx.Name = "Lbl_withcometsx"
        Me.Lbl_withcometsx.Size = New System.Drawing.Size(159, 26)
        Me.Lbl_withcometsx.TabIndex = 111
        Me.Lbl_withcometsx.Text = "depending of loaded comets " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "performed in the loading settings"
        '
        'Lbl_NEOcheckx
        '
        Me.Lbl_NEOcheckx.AutoSize = True
        Me.Lbl_NEOcheckx.Location = New System.Drawing.Point(285, 571)
        Me.Lbl_NEOcheckx.Name = "Lbl_NEOcheckx"
        Me.Lbl_NEOcheckx.Size = New System.Drawing.Size(429, 13)
        Me.Lbl_NEOcheckx.TabIndex = 112
        Me.Lbl_NEOcheckx.Text = "Follow the changes on the NEOCP and integrate them into Revise and Object Informati" &
    "on"
        '
        'Executestart
        '
        Me.Executestart.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Executestart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Executestart.ForeColor = System.Drawing.SystemColors.Window
        Me.Executestart.Location = New System.Drawing.Point(288, 456)
        Me.Executestart.Name = "Executestart"
        Me.Executestart.Size = New System.Drawing.Size(61, 20)
        Me.Executestart.TabIndex = 33
        '
        'Lbl_executestart
        '
        Me.Lbl_executestart.AutoSize = True
        Me.Lbl_executestart.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_executestart.Location = New System.Drawing.Point(72, 455)
        Me.Lbl_executestart.Name = "Lbl_executestart"
        Me.Lbl_executestart.Size = New System.Drawing.Size(146, 26)
        Me.Lbl_executestart.TabIndex = 113
        Me.Lbl_executestart.Text = "Execute start 'auto'  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "empty if special date and time"
        '
        'But_explanations
        '
        Me.But_explanations.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_explanations.ForeColor = System.Drawing.SystemColors.Window
        Me.But_explanations.Location = New System.Drawing.Point(1210, 12)
        Me.But_explanations.Name = "But_explanations"
        Me.But_explanations.Size = New System.Drawing.Size(75, 23)
        Me.But_explanations.TabIndex = 43
        Me.But_explanations.Text = "Explanations"
        Me.ToolTip1.SetToolTip(Me.But_explanations, "A window-related help page is displayed on the Internet.")
        Me.But_explanations.UseVisualStyleBackColor = False
        '
        'Lbl_Explanations
        '
        Me.Lbl_Explanations.AutoSize = True
        Me.Lbl_Explanations.Location = New System.Drawing.Point(1245, 42)
        Me.Lbl_Explanations.Name = "Lbl_Explanations"
        Me.Lbl_Explanations.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_Explanations.TabIndex = 117
        '
        'Lbl_vmagneoInfo
        '
        Me.Lbl_vmagneoInfo.AutoSize = True
        Me.Lbl_vmagneoInfo.Location = New System.Drawing.Point(506, 147)
        Me.Lbl_vmagneoInfo.Name = "Lbl_vmagneoInfo"
        Me.Lbl_vmagneoInfo.Size = New System.Drawing.Size(234, 13)
        Me.Lbl_vmagneoInfo.TabIndex = 122
        Me.Lbl_vmagneoInfo.Text = "Realistic V value depending on the Moon phase" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'vmagneo
        '
        Me.vmagneo.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.vmagneo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vmagneo.ForeColor = System.Drawing.SystemColors.Window
        Me.vmagneo.Location = New System.Drawing.Point(431, 143)
        Me.vmagneo.Name = "vmagneo"
        Me.vmagneo.Size = New System.Drawing.Size(61, 20)
        Me.vmagneo.TabIndex = 4
        '
        'Lbl_vmagneo
        '
        Me.Lbl_vmagneo.AutoSize = True
        Me.Lbl_vmagneo.Location = New System.Drawing.Point(72, 147)
        Me.Lbl_vmagneo.Name = "Lbl_vmagneo"
        Me.Lbl_vmagneo.Size = New System.Drawing.Size(156, 13)
        Me.Lbl_vmagneo.TabIndex = 120
        Me.Lbl_vmagneo.Text = "With NEO  y/n   V = xx.x to xx.x"
        '
        'Lbl_mfInfo
        '
        Me.Lbl_mfInfo.AutoSize = True
        Me.Lbl_mfInfo.Location = New System.Drawing.Point(428, 261)
        Me.Lbl_mfInfo.Name = "Lbl_mfInfo"
        Me.Lbl_mfInfo.Size = New System.Drawing.Size(180, 13)
        Me.Lbl_mfInfo.TabIndex = 126
        Me.Lbl_mfInfo.Text = "Some weaker than NEO recommend"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(428, 496)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 13)
        Me.Label3.TabIndex = 125
        '
        'mf
        '
        Me.mf.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.mf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mf.ForeColor = System.Drawing.SystemColors.Window
        Me.mf.Location = New System.Drawing.Point(327, 256)
        Me.mf.Name = "mf"
        Me.mf.Size = New System.Drawing.Size(61, 20)
        Me.mf.TabIndex = 11
        '
        'Lbl_withneocp
        '
        Me.Lbl_withneocp.AutoSize = True
        Me.Lbl_withneocp.Location = New System.Drawing.Point(72, 260)
        Me.Lbl_withneocp.Name = "Lbl_withneocp"
        Me.Lbl_withneocp.Size = New System.Drawing.Size(161, 13)
        Me.Lbl_withneocp.TabIndex = 123
        Me.Lbl_withneocp.Text = "All NEOCP  y/n  / V = -30 to xx.x"
        '
        'vmagcomet
        '
        Me.vmagcomet.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.vmagcomet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vmagcomet.ForeColor = System.Drawing.SystemColors.Window
        Me.vmagcomet.Location = New System.Drawing.Point(327, 115)
        Me.vmagcomet.Name = "vmagcomet"
        Me.vmagcomet.Size = New System.Drawing.Size(61, 20)
        Me.vmagcomet.TabIndex = 1
        '
        'Vmaxnumbered
        '
        Me.Vmaxnumbered.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Vmaxnumbered.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Vmaxnumbered.ForeColor = System.Drawing.SystemColors.Window
        Me.Vmaxnumbered.Location = New System.Drawing.Point(429, 225)
        Me.Vmaxnumbered.Name = "Vmaxnumbered"
        Me.Vmaxnumbered.Size = New System.Drawing.Size(61, 20)
        Me.Vmaxnumbered.TabIndex = 9
        '
        'Lbl_lastexe
        '
        Me.Lbl_lastexe.AutoSize = True
        Me.Lbl_lastexe.Location = New System.Drawing.Point(72, 77)
        Me.Lbl_lastexe.Name = "Lbl_lastexe"
        Me.Lbl_lastexe.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_lastexe.TabIndex = 131
        Me.Lbl_lastexe.Text = "last execute"
        '
        'Lbl_lastexecute
        '
        Me.Lbl_lastexecute.AutoSize = True
        Me.Lbl_lastexecute.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_lastexecute.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_lastexecute.Location = New System.Drawing.Point(285, 77)
        Me.Lbl_lastexecute.MinimumSize = New System.Drawing.Size(200, 0)
        Me.Lbl_lastexecute.Name = "Lbl_lastexecute"
        Me.Lbl_lastexecute.Size = New System.Drawing.Size(200, 13)
        Me.Lbl_lastexecute.TabIndex = 132
        '
        'But_sortout
        '
        Me.But_sortout.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_sortout.Location = New System.Drawing.Point(75, 599)
        Me.But_sortout.Name = "But_sortout"
        Me.But_sortout.Size = New System.Drawing.Size(191, 23)
        Me.But_sortout.TabIndex = 39
        Me.But_sortout.Text = "Rejected objects"
        Me.But_sortout.UseVisualStyleBackColor = False
        '
        'Lbl_camera
        '
        Me.Lbl_camera.AutoSize = True
        Me.Lbl_camera.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_camera.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_camera.Location = New System.Drawing.Point(71, 15)
        Me.Lbl_camera.Name = "Lbl_camera"
        Me.Lbl_camera.Size = New System.Drawing.Size(57, 20)
        Me.Lbl_camera.TabIndex = 133
        Me.Lbl_camera.Text = "Label1"
        Me.ToolTip1.SetToolTip(Me.Lbl_camera, "Active camera. Clicking takes you to the CCD parameters and you can select the ac" &
        "tive camera there.")
        '
        'But_Print
        '
        Me.But_Print.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Print.ForeColor = System.Drawing.SystemColors.Window
        Me.But_Print.Location = New System.Drawing.Point(1108, 12)
        Me.But_Print.Name = "But_Print"
        Me.But_Print.Size = New System.Drawing.Size(85, 23)
        Me.But_Print.TabIndex = 42
        Me.But_Print.Text = "Save list"
        Me.ToolTip1.SetToolTip(Me.But_Print, "A hard copy is stored as .jpg, in the Daily Planning Archive folder. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.But_Print.UseVisualStyleBackColor = False
        '
        'But_selec
        '
        Me.But_selec.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_selec.Location = New System.Drawing.Point(956, 12)
        Me.But_selec.Name = "But_selec"
        Me.But_selec.Size = New System.Drawing.Size(135, 23)
        Me.But_selec.TabIndex = 41
        Me.But_selec.Text = "Settings object selection"
        Me.ToolTip1.SetToolTip(Me.But_selec, "Adaptation of the Settings of Object Selection are possible before the Execute Pl" &
        "anning")
        Me.But_selec.UseVisualStyleBackColor = False
        '
        'Vminnumbered
        '
        Me.Vminnumbered.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Vminnumbered.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Vminnumbered.ForeColor = System.Drawing.SystemColors.Window
        Me.Vminnumbered.Location = New System.Drawing.Point(327, 225)
        Me.Vminnumbered.Name = "Vminnumbered"
        Me.Vminnumbered.Size = New System.Drawing.Size(61, 20)
        Me.Vminnumbered.TabIndex = 8
        '
        'Lbl_to
        '
        Me.Lbl_to.AutoSize = True
        Me.Lbl_to.Location = New System.Drawing.Point(403, 230)
        Me.Lbl_to.Name = "Lbl_to"
        Me.Lbl_to.Size = New System.Drawing.Size(16, 13)
        Me.Lbl_to.TabIndex = 137
        Me.Lbl_to.Text = "to"
        '
        'vmagneofrom
        '
        Me.vmagneofrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.vmagneofrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vmagneofrom.ForeColor = System.Drawing.SystemColors.Window
        Me.vmagneofrom.Location = New System.Drawing.Point(327, 143)
        Me.vmagneofrom.Name = "vmagneofrom"
        Me.vmagneofrom.Size = New System.Drawing.Size(61, 20)
        Me.vmagneofrom.TabIndex = 3
        '
        'Lbl_withMCA
        '
        Me.Lbl_withMCA.AutoSize = True
        Me.Lbl_withMCA.Location = New System.Drawing.Point(72, 292)
        Me.Lbl_withMCA.Name = "Lbl_withMCA"
        Me.Lbl_withMCA.Size = New System.Drawing.Size(188, 13)
        Me.Lbl_withMCA.TabIndex = 138
        Me.Lbl_withMCA.Text = "With Mars Crossers               MCA  y/n"
        '
        'VminMCA
        '
        Me.VminMCA.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.VminMCA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VminMCA.ForeColor = System.Drawing.SystemColors.Window
        Me.VminMCA.Location = New System.Drawing.Point(327, 288)
        Me.VminMCA.Name = "VminMCA"
        Me.VminMCA.Size = New System.Drawing.Size(61, 20)
        Me.VminMCA.TabIndex = 13
        '
        'VmaxMCA
        '
        Me.VmaxMCA.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.VmaxMCA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VmaxMCA.ForeColor = System.Drawing.SystemColors.Window
        Me.VmaxMCA.Location = New System.Drawing.Point(431, 288)
        Me.VmaxMCA.Name = "VmaxMCA"
        Me.VmaxMCA.Size = New System.Drawing.Size(61, 20)
        Me.VmaxMCA.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(403, 292)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 142
        Me.Label1.Text = "to"
        '
        'Lbl_MCAnum
        '
        Me.Lbl_MCAnum.AutoSize = True
        Me.Lbl_MCAnum.Location = New System.Drawing.Point(509, 293)
        Me.Lbl_MCAnum.Name = "Lbl_MCAnum"
        Me.Lbl_MCAnum.Size = New System.Drawing.Size(98, 13)
        Me.Lbl_MCAnum.TabIndex = 144
        Me.Lbl_MCAnum.Text = "with numbered  y/n"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(509, 319)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "with numbered  y/n"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(403, 318)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 149
        Me.Label4.Text = "to"
        '
        'VminTJN
        '
        Me.VminTJN.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.VminTJN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VminTJN.ForeColor = System.Drawing.SystemColors.Window
        Me.VminTJN.Location = New System.Drawing.Point(327, 314)
        Me.VminTJN.Name = "VminTJN"
        Me.VminTJN.Size = New System.Drawing.Size(61, 20)
        Me.VminTJN.TabIndex = 17
        '
        'VmaxTJN
        '
        Me.VmaxTJN.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.VmaxTJN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VmaxTJN.ForeColor = System.Drawing.SystemColors.Window
        Me.VmaxTJN.Location = New System.Drawing.Point(431, 314)
        Me.VmaxTJN.Name = "VmaxTJN"
        Me.VmaxTJN.Size = New System.Drawing.Size(61, 20)
        Me.VmaxTJN.TabIndex = 18
        '
        'Lbl_withTJN
        '
        Me.Lbl_withTJN.AutoSize = True
        Me.Lbl_withTJN.Location = New System.Drawing.Point(72, 318)
        Me.Lbl_withTJN.Name = "Lbl_withTJN"
        Me.Lbl_withTJN.Size = New System.Drawing.Size(185, 13)
        Me.Lbl_withTJN.TabIndex = 145
        Me.Lbl_withTJN.Text = "With Jupiter Trojans              TJN  y/n"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(509, 345)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 158
        Me.Label6.Text = "with numbered  y/n"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(403, 344)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 13)
        Me.Label7.TabIndex = 156
        Me.Label7.Text = "to"
        '
        'VminCEN
        '
        Me.VminCEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.VminCEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VminCEN.ForeColor = System.Drawing.SystemColors.Window
        Me.VminCEN.Location = New System.Drawing.Point(327, 340)
        Me.VminCEN.Name = "VminCEN"
        Me.VminCEN.Size = New System.Drawing.Size(61, 20)
        Me.VminCEN.TabIndex = 21
        '
        'VmaxCEN
        '
        Me.VmaxCEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.VmaxCEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VmaxCEN.ForeColor = System.Drawing.SystemColors.Window
        Me.VmaxCEN.Location = New System.Drawing.Point(431, 340)
        Me.VmaxCEN.Name = "VmaxCEN"
        Me.VmaxCEN.Size = New System.Drawing.Size(61, 20)
        Me.VmaxCEN.TabIndex = 22
        '
        'Lbl_withCEN
        '
        Me.Lbl_withCEN.AutoSize = True
        Me.Lbl_withCEN.Location = New System.Drawing.Point(72, 344)
        Me.Lbl_withCEN.Name = "Lbl_withCEN"
        Me.Lbl_withCEN.Size = New System.Drawing.Size(184, 13)
        Me.Lbl_withCEN.TabIndex = 152
        Me.Lbl_withCEN.Text = "With Centaurs                      CEN  y/n"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(509, 371)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 13)
        Me.Label9.TabIndex = 165
        Me.Label9.Text = "with numbered  y/n"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(403, 370)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.TabIndex = 163
        Me.Label10.Text = "to"
        '
        'VminTNO
        '
        Me.VminTNO.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.VminTNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VminTNO.ForeColor = System.Drawing.SystemColors.Window
        Me.VminTNO.Location = New System.Drawing.Point(327, 366)
        Me.VminTNO.Name = "VminTNO"
        Me.VminTNO.Size = New System.Drawing.Size(61, 20)
        Me.VminTNO.TabIndex = 25
        '
        'VmaxTNO
        '
        Me.VmaxTNO.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.VmaxTNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VmaxTNO.ForeColor = System.Drawing.SystemColors.Window
        Me.VmaxTNO.Location = New System.Drawing.Point(431, 366)
        Me.VmaxTNO.Name = "VmaxTNO"
        Me.VmaxTNO.Size = New System.Drawing.Size(61, 20)
        Me.VmaxTNO.TabIndex = 26
        '
        'Lbl_withTNO
        '
        Me.Lbl_withTNO.AutoSize = True
        Me.Lbl_withTNO.Location = New System.Drawing.Point(72, 370)
        Me.Lbl_withTNO.Name = "Lbl_withTNO"
        Me.Lbl_withTNO.Size = New System.Drawing.Size(187, 13)
        Me.Lbl_withTNO.TabIndex = 159
        Me.Lbl_withTNO.Text = "With Trans Neptun Objects  TNO  y/n"
        Me.ToolTip1.SetToolTip(Me.Lbl_withTNO, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(509, 397)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 13)
        Me.Label12.TabIndex = 172
        Me.Label12.Text = "with numbered  y/n"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(403, 396)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 13)
        Me.Label13.TabIndex = 170
        Me.Label13.Text = "to"
        '
        'VminHYA
        '
        Me.VminHYA.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.VminHYA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VminHYA.ForeColor = System.Drawing.SystemColors.Window
        Me.VminHYA.Location = New System.Drawing.Point(327, 392)
        Me.VminHYA.Name = "VminHYA"
        Me.VminHYA.Size = New System.Drawing.Size(61, 20)
        Me.VminHYA.TabIndex = 29
        '
        'VmaxHYA
        '
        Me.VmaxHYA.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.VmaxHYA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VmaxHYA.ForeColor = System.Drawing.SystemColors.Window
        Me.VmaxHYA.Location = New System.Drawing.Point(431, 392)
        Me.VmaxHYA.Name = "VmaxHYA"
        Me.VmaxHYA.Size = New System.Drawing.Size(61, 20)
        Me.VmaxHYA.TabIndex = 30
        '
        'Lbl_withHYP
        '
        Me.Lbl_withHYP.AutoSize = True
        Me.Lbl_withHYP.Location = New System.Drawing.Point(72, 396)
        Me.Lbl_withHYP.Name = "Lbl_withHYP"
        Me.Lbl_withHYP.Size = New System.Drawing.Size(187, 13)
        Me.Lbl_withHYP.TabIndex = 166
        Me.Lbl_withHYP.Text = "With Hyperbolic Asteroids     HYA  y/n"
        '
        'startdatum
        '
        Me.startdatum.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.startdatum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.startdatum.ForeColor = System.Drawing.SystemColors.Window
        Me.startdatum.Location = New System.Drawing.Point(429, 456)
        Me.startdatum.Name = "startdatum"
        Me.startdatum.Size = New System.Drawing.Size(146, 20)
        Me.startdatum.TabIndex = 34
        '
        'Lbl_ors
        '
        Me.Lbl_ors.AutoSize = True
        Me.Lbl_ors.Location = New System.Drawing.Point(382, 458)
        Me.Lbl_ors.Name = "Lbl_ors"
        Me.Lbl_ors.Size = New System.Drawing.Size(16, 13)
        Me.Lbl_ors.TabIndex = 174
        Me.Lbl_ors.Text = "or"
        '
        'Lbl_zeit
        '
        Me.Lbl_zeit.AutoSize = True
        Me.Lbl_zeit.Location = New System.Drawing.Point(610, 458)
        Me.Lbl_zeit.Name = "Lbl_zeit"
        Me.Lbl_zeit.Size = New System.Drawing.Size(110, 13)
        Me.Lbl_zeit.TabIndex = 175
        Me.Lbl_zeit.Text = "yyyy.MM.dd hh mm ss"
        '
        'CheckBox_center
        '
        Me.CheckBox_center.AutoSize = True
        Me.CheckBox_center.Location = New System.Drawing.Point(288, 503)
        Me.CheckBox_center.Name = "CheckBox_center"
        Me.CheckBox_center.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox_center.TabIndex = 36
        Me.CheckBox_center.Text = "Center Pos."
        Me.ToolTip1.SetToolTip(Me.CheckBox_center, resources.GetString("CheckBox_center.ToolTip"))
        Me.CheckBox_center.UseVisualStyleBackColor = True
        '
        'Skybackground
        '
        Me.Skybackground.AutoSize = True
        Me.Skybackground.Location = New System.Drawing.Point(610, 77)
        Me.Skybackground.Name = "Skybackground"
        Me.Skybackground.Size = New System.Drawing.Size(10, 13)
        Me.Skybackground.TabIndex = 177
        Me.Skybackground.Text = "."
        Me.ToolTip1.SetToolTip(Me.Skybackground, resources.GetString("Skybackground.ToolTip"))
        '
        'Lbl_SB
        '
        Me.Lbl_SB.AutoSize = True
        Me.Lbl_SB.Location = New System.Drawing.Point(507, 77)
        Me.Lbl_SB.Name = "Lbl_SB"
        Me.Lbl_SB.Size = New System.Drawing.Size(89, 13)
        Me.Lbl_SB.TabIndex = 176
        Me.Lbl_SB.Text = "Sky Background:"
        '
        'Lbl_SB2
        '
        Me.Lbl_SB2.AutoSize = True
        Me.Lbl_SB2.Location = New System.Drawing.Point(654, 77)
        Me.Lbl_SB2.Name = "Lbl_SB2"
        Me.Lbl_SB2.Size = New System.Drawing.Size(67, 13)
        Me.Lbl_SB2.TabIndex = 178
        Me.Lbl_SB2.Text = "mag/arcsec²"
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListBox1.ForeColor = System.Drawing.Color.Blue
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(748, 95)
        Me.ListBox1.MultiColumn = True
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(537, 498)
        Me.ListBox1.TabIndex = 207
        Me.ListBox1.Visible = False
        '
        'Lbl_i1
        '
        Me.Lbl_i1.AutoSize = True
        Me.Lbl_i1.ForeColor = System.Drawing.Color.GreenYellow
        Me.Lbl_i1.Location = New System.Drawing.Point(66, 120)
        Me.Lbl_i1.Name = "Lbl_i1"
        Me.Lbl_i1.Size = New System.Drawing.Size(9, 13)
        Me.Lbl_i1.TabIndex = 208
        Me.Lbl_i1.Text = "i"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label5.Location = New System.Drawing.Point(501, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(9, 13)
        Me.Label5.TabIndex = 209
        Me.Label5.Text = "i"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label8.Location = New System.Drawing.Point(66, 175)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(9, 13)
        Me.Label8.TabIndex = 210
        Me.Label8.Text = "i"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label11.Location = New System.Drawing.Point(66, 147)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(9, 13)
        Me.Label11.TabIndex = 211
        Me.Label11.Text = "i"
        '
        'Lbl_infotext
        '
        Me.Lbl_infotext.AutoSize = True
        Me.Lbl_infotext.Location = New System.Drawing.Point(437, 18)
        Me.Lbl_infotext.Name = "Lbl_infotext"
        Me.Lbl_infotext.Size = New System.Drawing.Size(497, 13)
        Me.Lbl_infotext.TabIndex = 212
        Me.Lbl_infotext.Text = "Click on the text for detailed information, exit = click again. Other texts may c" &
    "ontain tooltips -> mouseover"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label14.Location = New System.Drawing.Point(426, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 13)
        Me.Label14.TabIndex = 213
        Me.Label14.Text = "i:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label15.Location = New System.Drawing.Point(66, 230)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(9, 13)
        Me.Label15.TabIndex = 214
        Me.Label15.Text = "i"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label16.Location = New System.Drawing.Point(66, 260)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(9, 13)
        Me.Label16.TabIndex = 215
        Me.Label16.Text = "i"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label17.Location = New System.Drawing.Point(66, 292)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(9, 13)
        Me.Label17.TabIndex = 216
        Me.Label17.Text = "i"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label18.Location = New System.Drawing.Point(66, 318)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(9, 13)
        Me.Label18.TabIndex = 217
        Me.Label18.Text = "i"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label19.Location = New System.Drawing.Point(66, 344)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(9, 13)
        Me.Label19.TabIndex = 218
        Me.Label19.Text = "i"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label20.Location = New System.Drawing.Point(66, 370)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(9, 13)
        Me.Label20.TabIndex = 219
        Me.Label20.Text = "i"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label21.Location = New System.Drawing.Point(66, 396)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(9, 13)
        Me.Label21.TabIndex = 220
        Me.Label21.Text = "i"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label22.Location = New System.Drawing.Point(66, 429)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(9, 13)
        Me.Label22.TabIndex = 221
        Me.Label22.Text = "i"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label23.Location = New System.Drawing.Point(66, 461)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(9, 13)
        Me.Label23.TabIndex = 222
        Me.Label23.Text = "i"
        '
        'Lbl_hintexe
        '
        Me.Lbl_hintexe.AutoSize = True
        Me.Lbl_hintexe.ForeColor = System.Drawing.Color.GreenYellow
        Me.Lbl_hintexe.Location = New System.Drawing.Point(51, 505)
        Me.Lbl_hintexe.Name = "Lbl_hintexe"
        Me.Lbl_hintexe.Size = New System.Drawing.Size(24, 13)
        Me.Lbl_hintexe.TabIndex = 223
        Me.Lbl_hintexe.Text = "hint"
        '
        'Lbl_hintrevise
        '
        Me.Lbl_hintrevise.AutoSize = True
        Me.Lbl_hintrevise.ForeColor = System.Drawing.Color.GreenYellow
        Me.Lbl_hintrevise.Location = New System.Drawing.Point(51, 538)
        Me.Lbl_hintrevise.Name = "Lbl_hintrevise"
        Me.Lbl_hintrevise.Size = New System.Drawing.Size(24, 13)
        Me.Lbl_hintrevise.TabIndex = 224
        Me.Lbl_hintrevise.Text = "hint"
        '
        'Lbl_neocp
        '
        Me.Lbl_neocp.AutoSize = True
        Me.Lbl_neocp.ForeColor = System.Drawing.Color.GreenYellow
        Me.Lbl_neocp.Location = New System.Drawing.Point(51, 569)
        Me.Lbl_neocp.Name = "Lbl_neocp"
        Me.Lbl_neocp.Size = New System.Drawing.Size(24, 13)
        Me.Lbl_neocp.TabIndex = 225
        Me.Lbl_neocp.Text = "hint"
        '
        'Lbl_rejected
        '
        Me.Lbl_rejected.AutoSize = True
        Me.Lbl_rejected.ForeColor = System.Drawing.Color.GreenYellow
        Me.Lbl_rejected.Location = New System.Drawing.Point(51, 603)
        Me.Lbl_rejected.Name = "Lbl_rejected"
        Me.Lbl_rejected.Size = New System.Drawing.Size(24, 13)
        Me.Lbl_rejected.TabIndex = 226
        Me.Lbl_rejected.Text = "hint"
        '
        'Lbl_hint1
        '
        Me.Lbl_hint1.AutoSize = True
        Me.Lbl_hint1.Location = New System.Drawing.Point(286, 604)
        Me.Lbl_hint1.Name = "Lbl_hint1"
        Me.Lbl_hint1.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_hint1.TabIndex = 227
        Me.Lbl_hint1.Text = "Click on"
        '
        'Lbl_hint2
        '
        Me.Lbl_hint2.AutoSize = True
        Me.Lbl_hint2.ForeColor = System.Drawing.Color.GreenYellow
        Me.Lbl_hint2.Location = New System.Drawing.Point(328, 604)
        Me.Lbl_hint2.Name = "Lbl_hint2"
        Me.Lbl_hint2.Size = New System.Drawing.Size(24, 13)
        Me.Lbl_hint2.TabIndex = 228
        Me.Lbl_hint2.Text = "hint"
        '
        'Lbl_hint3
        '
        Me.Lbl_hint3.AutoSize = True
        Me.Lbl_hint3.Location = New System.Drawing.Point(351, 604)
        Me.Lbl_hint3.Name = "Lbl_hint3"
        Me.Lbl_hint3.Size = New System.Drawing.Size(131, 13)
        Me.Lbl_hint3.TabIndex = 229
        Me.Lbl_hint3.Text = "for explanations of buttons"
        '
        'Execute
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1307, 688)
        Me.Controls.Add(Me.Lbl_hint3)
        Me.Controls.Add(Me.Lbl_hint2)
        Me.Controls.Add(Me.Lbl_hint1)
        Me.Controls.Add(Me.Lbl_rejected)
        Me.Controls.Add(Me.Lbl_neocp)
        Me.Controls.Add(Me.Lbl_hintrevise)
        Me.Controls.Add(Me.Lbl_hintexe)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Lbl_infotext)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Lbl_i1)
        Me.Controls.Add(Me.Lbl_SB2)
        Me.Controls.Add(Me.Skybackground)
        Me.Controls.Add(Me.Lbl_SB)
        Me.Controls.Add(Me.CheckBox_center)
        Me.Controls.Add(Me.Lbl_zeit)
        Me.Controls.Add(Me.Lbl_ors)
        Me.Controls.Add(Me.startdatum)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.NumHYA)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.VminHYA)
        Me.Controls.Add(Me.WithHYA)
        Me.Controls.Add(Me.VmaxHYA)
        Me.Controls.Add(Me.Lbl_withHYP)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.NumTNO)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.VminTNO)
        Me.Controls.Add(Me.WithTNO)
        Me.Controls.Add(Me.VmaxTNO)
        Me.Controls.Add(Me.Lbl_withTNO)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.NumCEN)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.VminCEN)
        Me.Controls.Add(Me.WithCEN)
        Me.Controls.Add(Me.VmaxCEN)
        Me.Controls.Add(Me.Lbl_withCEN)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NumTJN)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.VminTJN)
        Me.Controls.Add(Me.WithTJN)
        Me.Controls.Add(Me.VmaxTJN)
        Me.Controls.Add(Me.Lbl_withTJN)
        Me.Controls.Add(Me.Lbl_MCAnum)
        Me.Controls.Add(Me.NumMCA)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.VminMCA)
        Me.Controls.Add(Me.WithMCA)
        Me.Controls.Add(Me.VmaxMCA)
        Me.Controls.Add(Me.Lbl_withMCA)
        Me.Controls.Add(Me.vmagneofrom)
        Me.Controls.Add(Me.Lbl_to)
        Me.Controls.Add(Me.Vminnumbered)
        Me.Controls.Add(Me.But_selec)
        Me.Controls.Add(Me.But_Print)
        Me.Controls.Add(Me.Lbl_camera)
        Me.Controls.Add(Me.Withneocp)
        Me.Controls.Add(Me.Withneo)
        Me.Controls.Add(Me.But_sortout)
        Me.Controls.Add(Me.Lbl_lastexecute)
        Me.Controls.Add(Me.Lbl_lastexe)
        Me.Controls.Add(Me.Vmaxnumbered)
        Me.Controls.Add(Me.vmagcomet)
        Me.Controls.Add(Me.Lbl_mfInfo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.mf)
        Me.Controls.Add(Me.Lbl_withneocp)
        Me.Controls.Add(Me.Lbl_vmagneoInfo)
        Me.Controls.Add(Me.vmagneo)
        Me.Controls.Add(Me.Lbl_vmagneo)
        Me.Controls.Add(Me.Lbl_Explanations)
        Me.Controls.Add(Me.But_explanations)
        Me.Controls.Add(Me.Executestart)
        Me.Controls.Add(Me.Lbl_executestart)
        Me.Controls.Add(Me.Lbl_NEOcheckx)
        Me.Controls.Add(Me.Lbl_withcometsx)
        Me.Controls.Add(Me.Lbl_ownobjects)
        Me.Controls.Add(Me.Withownobjects)
        Me.Controls.Add(Me.Lbl_own)
        Me.Controls.Add(Me.Lbl_depending)
        Me.Controls.Add(Me.Withnumbered)
        Me.Controls.Add(Me.Lbl_Withnumbered)
        Me.Controls.Add(Me.Lbl_toname)
        Me.Controls.Add(Me.Lbl_eg2)
        Me.Controls.Add(Me.Lbl_toy)
        Me.Controls.Add(Me.Lbl_fromname)
        Me.Controls.Add(Me.Lbl_eg)
        Me.Controls.Add(Me.Lbl_fromyear)
        Me.Controls.Add(Me.But_NEOCPCheck)
        Me.Controls.Add(Me.Lbl_warten)
        Me.Controls.Add(Me.Lbl_UpdateInfo)
        Me.Controls.Add(Me.Lbl_ExecuteInfo)
        Me.Controls.Add(Me.But_Revise)
        Me.Controls.Add(Me.Toyear)
        Me.Controls.Add(Me.Lbl_Toyear)
        Me.Controls.Add(Me.Fromyear)
        Me.Controls.Add(Me.Lbl_Neosfromyear)
        Me.Controls.Add(Me.Withcomets)
        Me.Controls.Add(Me.Lbl_Withcomets)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Lbl_obs)
        Me.Controls.Add(Me.Lbl_observatory)
        Me.Controls.Add(Me.Lbl_obscode)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Lbl_NeoPlannerInfo)
        Me.Controls.Add(Me.But_Execute)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.NeoPlannerMap)
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Execute"
        Me.Text = "Execute Planning"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
