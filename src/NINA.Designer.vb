Partial Class NINA
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NINA))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLbl1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLblZeit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusActObs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.But_Print = New System.Windows.Forms.Button()
        Me.Lbl_explanations = New System.Windows.Forms.Label()
        Me.But_explanations = New System.Windows.Forms.Button()
        Me.Lbl_obs = New System.Windows.Forms.Label()
        Me.Lbl_observatory = New System.Windows.Forms.Label()
        Me.Lbl_obscode = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Lbl_version = New System.Windows.Forms.Label()
        Me.Binning = New System.Windows.Forms.TextBox()
        Me.Lbl_Binning = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.Bot_schreiben_selection = New System.Windows.Forms.Button()
        Me.Lbl_json = New System.Windows.Forms.Label()
        Me.Lbl_slew = New System.Windows.Forms.Label()
        Me.Lbl_Wait = New System.Windows.Forms.Label()
        Me.Lbl_Solve = New System.Windows.Forms.Label()
        Me.Slew1 = New System.Windows.Forms.TextBox()
        Me.Lbl_SlewInfo = New System.Windows.Forms.Label()
        Me.Lbl_SlewInfo2 = New System.Windows.Forms.Label()
        Me.Lbl_WaitInfo2 = New System.Windows.Forms.Label()
        Me.Lbl_WaitInfo = New System.Windows.Forms.Label()
        Me.Wait1 = New System.Windows.Forms.TextBox()
        Me.Lbl_SolveInfo2 = New System.Windows.Forms.Label()
        Me.Lbl_SolveInfo = New System.Windows.Forms.Label()
        Me.Solve1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Solve2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Wait2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Slew2 = New System.Windows.Forms.TextBox()
        Me.Lbl_sequences = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Center2 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Center1 = New System.Windows.Forms.TextBox()
        Me.Lbl_center = New System.Windows.Forms.Label()
        Me.Lbl_zero = New System.Windows.Forms.Label()
        Me.Lbl_start = New System.Windows.Forms.Label()
        Me.Lbl_start2 = New System.Windows.Forms.Label()
        Me.Lbl_BinningInfo = New System.Windows.Forms.Label()
        Me.Lbl_camera = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Center4 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Center3 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Solve4 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Wait4 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Slew4 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Solve3 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Wait3 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Slew3 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Autofocus2 = New System.Windows.Forms.TextBox()
        Me.Lbl_AutofokusInfo2 = New System.Windows.Forms.Label()
        Me.Lbl_AutofokusInfo = New System.Windows.Forms.Label()
        Me.Autofocus1 = New System.Windows.Forms.TextBox()
        Me.Lbl_Autofokus = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Autofocus4 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Autofocus3 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Lbl_hint3 = New System.Windows.Forms.Label()
        Me.Lbl_hint2 = New System.Windows.Forms.Label()
        Me.Lbl_hint1 = New System.Windows.Forms.Label()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLbl1, Me.StatusLblZeit, Me.StatusActObs})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 699)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1334, 22)
        Me.StatusStrip1.TabIndex = 3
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
        'But_Print
        '
        Me.But_Print.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Print.ForeColor = System.Drawing.SystemColors.Window
        Me.But_Print.Location = New System.Drawing.Point(1140, 12)
        Me.But_Print.Name = "But_Print"
        Me.But_Print.Size = New System.Drawing.Size(85, 23)
        Me.But_Print.TabIndex = 23
        Me.But_Print.Text = "Save list"
        Me.ToolTip1.SetToolTip(Me.But_Print, "A hard copy is stored as .jpg, but also as .txt and .csv files if possible in the" &
        " Daily Planning Archive folder. ")
        Me.But_Print.UseVisualStyleBackColor = False
        '
        'Lbl_explanations
        '
        Me.Lbl_explanations.AutoSize = True
        Me.Lbl_explanations.Location = New System.Drawing.Point(1237, 29)
        Me.Lbl_explanations.Name = "Lbl_explanations"
        Me.Lbl_explanations.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_explanations.TabIndex = 112
        '
        'But_explanations
        '
        Me.But_explanations.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_explanations.ForeColor = System.Drawing.SystemColors.Window
        Me.But_explanations.Location = New System.Drawing.Point(1237, 12)
        Me.But_explanations.Name = "But_explanations"
        Me.But_explanations.Size = New System.Drawing.Size(75, 23)
        Me.But_explanations.TabIndex = 24
        Me.But_explanations.Text = "Explanations"
        Me.ToolTip1.SetToolTip(Me.But_explanations, "A window-related help page is displayed on the Internet.")
        Me.But_explanations.UseVisualStyleBackColor = False
        '
        'Lbl_obs
        '
        Me.Lbl_obs.AutoSize = True
        Me.Lbl_obs.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_obs.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obs.Location = New System.Drawing.Point(285, 54)
        Me.Lbl_obs.MinimumSize = New System.Drawing.Size(35, 0)
        Me.Lbl_obs.Name = "Lbl_obs"
        Me.Lbl_obs.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_obs.TabIndex = 111
        '
        'Lbl_observatory
        '
        Me.Lbl_observatory.AutoSize = True
        Me.Lbl_observatory.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_observatory.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_observatory.Location = New System.Drawing.Point(428, 54)
        Me.Lbl_observatory.MinimumSize = New System.Drawing.Size(700, 0)
        Me.Lbl_observatory.Name = "Lbl_observatory"
        Me.Lbl_observatory.Size = New System.Drawing.Size(700, 13)
        Me.Lbl_observatory.TabIndex = 110
        '
        'Lbl_obscode
        '
        Me.Lbl_obscode.AutoSize = True
        Me.Lbl_obscode.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obscode.Location = New System.Drawing.Point(72, 54)
        Me.Lbl_obscode.Name = "Lbl_obscode"
        Me.Lbl_obscode.Size = New System.Drawing.Size(113, 13)
        Me.Lbl_obscode.TabIndex = 109
        Me.Lbl_obscode.Text = "IAU Observatory Code"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(775, 130)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(537, 500)
        Me.PictureBox1.TabIndex = 124
        Me.PictureBox1.TabStop = False
        '
        'Lbl_version
        '
        Me.Lbl_version.AutoSize = True
        Me.Lbl_version.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_version.ForeColor = System.Drawing.Color.Red
        Me.Lbl_version.Location = New System.Drawing.Point(775, 85)
        Me.Lbl_version.Name = "Lbl_version"
        Me.Lbl_version.Size = New System.Drawing.Size(372, 18)
        Me.Lbl_version.TabIndex = 125
        Me.Lbl_version.Text = "compatible with Jan Muster's N.I.N.A. Version 2.0 Beta "
        '
        'Binning
        '
        Me.Binning.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Binning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Binning.ForeColor = System.Drawing.SystemColors.Window
        Me.Binning.Location = New System.Drawing.Point(399, 87)
        Me.Binning.Name = "Binning"
        Me.Binning.ReadOnly = True
        Me.Binning.Size = New System.Drawing.Size(32, 20)
        Me.Binning.TabIndex = 0
        '
        'Lbl_Binning
        '
        Me.Lbl_Binning.AutoSize = True
        Me.Lbl_Binning.Location = New System.Drawing.Point(72, 90)
        Me.Lbl_Binning.Name = "Lbl_Binning"
        Me.Lbl_Binning.Size = New System.Drawing.Size(107, 13)
        Me.Lbl_Binning.TabIndex = 127
        Me.Lbl_Binning.Text = "Binning XML + JSON"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Red
        Me.LinkLabel1.Location = New System.Drawing.Point(775, 642)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(87, 13)
        Me.LinkLabel1.TabIndex = 25
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "N.I.N.A. Website"
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ButClose.Location = New System.Drawing.Point(75, 656)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(191, 23)
        Me.ButClose.TabIndex = 21
        Me.ButClose.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.ButClose, "Exits the window without saving.")
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'Bot_schreiben_selection
        '
        Me.Bot_schreiben_selection.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Bot_schreiben_selection.Location = New System.Drawing.Point(286, 656)
        Me.Bot_schreiben_selection.Name = "Bot_schreiben_selection"
        Me.Bot_schreiben_selection.Size = New System.Drawing.Size(189, 23)
        Me.Bot_schreiben_selection.TabIndex = 22
        Me.Bot_schreiben_selection.Text = "Save Settings"
        Me.ToolTip1.SetToolTip(Me.Bot_schreiben_selection, "Saves all current information of the window.")
        Me.Bot_schreiben_selection.UseVisualStyleBackColor = False
        '
        'Lbl_json
        '
        Me.Lbl_json.AutoSize = True
        Me.Lbl_json.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_json.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_json.Location = New System.Drawing.Point(70, 125)
        Me.Lbl_json.Name = "Lbl_json"
        Me.Lbl_json.Size = New System.Drawing.Size(250, 18)
        Me.Lbl_json.TabIndex = 132
        Me.Lbl_json.Text = "advanced sequencing  JSON format:"
        '
        'Lbl_slew
        '
        Me.Lbl_slew.AutoSize = True
        Me.Lbl_slew.Location = New System.Drawing.Point(72, 191)
        Me.Lbl_slew.Name = "Lbl_slew"
        Me.Lbl_slew.Size = New System.Drawing.Size(104, 26)
        Me.Lbl_slew.TabIndex = 134
        Me.Lbl_slew.Text = "Slew to RA/Dec" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " (without plate solve)"
        '
        'Lbl_Wait
        '
        Me.Lbl_Wait.AutoSize = True
        Me.Lbl_Wait.Location = New System.Drawing.Point(72, 262)
        Me.Lbl_Wait.Name = "Lbl_Wait"
        Me.Lbl_Wait.Size = New System.Drawing.Size(70, 13)
        Me.Lbl_Wait.TabIndex = 136
        Me.Lbl_Wait.Text = "Wait for Time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Lbl_Solve
        '
        Me.Lbl_Solve.AutoSize = True
        Me.Lbl_Solve.Location = New System.Drawing.Point(72, 298)
        Me.Lbl_Solve.Name = "Lbl_Solve"
        Me.Lbl_Solve.Size = New System.Drawing.Size(85, 26)
        Me.Lbl_Solve.TabIndex = 138
        Me.Lbl_Solve.Text = "Solve and Sync " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(no slew)"
        '
        'Slew1
        '
        Me.Slew1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Slew1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Slew1.ForeColor = System.Drawing.SystemColors.Window
        Me.Slew1.Location = New System.Drawing.Point(399, 187)
        Me.Slew1.Name = "Slew1"
        Me.Slew1.Size = New System.Drawing.Size(32, 20)
        Me.Slew1.TabIndex = 1
        '
        'Lbl_SlewInfo
        '
        Me.Lbl_SlewInfo.AutoSize = True
        Me.Lbl_SlewInfo.Location = New System.Drawing.Point(291, 193)
        Me.Lbl_SlewInfo.Name = "Lbl_SlewInfo"
        Me.Lbl_SlewInfo.Size = New System.Drawing.Size(89, 13)
        Me.Lbl_SlewInfo.TabIndex = 141
        Me.Lbl_SlewInfo.Text = "Start sequence #"
        '
        'Lbl_SlewInfo2
        '
        Me.Lbl_SlewInfo2.AutoSize = True
        Me.Lbl_SlewInfo2.Location = New System.Drawing.Point(446, 192)
        Me.Lbl_SlewInfo2.Name = "Lbl_SlewInfo2"
        Me.Lbl_SlewInfo2.Size = New System.Drawing.Size(28, 13)
        Me.Lbl_SlewInfo2.TabIndex = 142
        Me.Lbl_SlewInfo2.Text = "0 - 5"
        '
        'Lbl_WaitInfo2
        '
        Me.Lbl_WaitInfo2.AutoSize = True
        Me.Lbl_WaitInfo2.Location = New System.Drawing.Point(446, 264)
        Me.Lbl_WaitInfo2.Name = "Lbl_WaitInfo2"
        Me.Lbl_WaitInfo2.Size = New System.Drawing.Size(28, 13)
        Me.Lbl_WaitInfo2.TabIndex = 145
        Me.Lbl_WaitInfo2.Text = "0 - 5"
        '
        'Lbl_WaitInfo
        '
        Me.Lbl_WaitInfo.AutoSize = True
        Me.Lbl_WaitInfo.Location = New System.Drawing.Point(291, 265)
        Me.Lbl_WaitInfo.Name = "Lbl_WaitInfo"
        Me.Lbl_WaitInfo.Size = New System.Drawing.Size(89, 13)
        Me.Lbl_WaitInfo.TabIndex = 144
        Me.Lbl_WaitInfo.Text = "Start sequence #"
        '
        'Wait1
        '
        Me.Wait1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Wait1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Wait1.ForeColor = System.Drawing.SystemColors.Window
        Me.Wait1.Location = New System.Drawing.Point(399, 259)
        Me.Wait1.Name = "Wait1"
        Me.Wait1.Size = New System.Drawing.Size(32, 20)
        Me.Wait1.TabIndex = 5
        '
        'Lbl_SolveInfo2
        '
        Me.Lbl_SolveInfo2.AutoSize = True
        Me.Lbl_SolveInfo2.Location = New System.Drawing.Point(446, 301)
        Me.Lbl_SolveInfo2.Name = "Lbl_SolveInfo2"
        Me.Lbl_SolveInfo2.Size = New System.Drawing.Size(28, 13)
        Me.Lbl_SolveInfo2.TabIndex = 148
        Me.Lbl_SolveInfo2.Text = "0 - 5"
        '
        'Lbl_SolveInfo
        '
        Me.Lbl_SolveInfo.AutoSize = True
        Me.Lbl_SolveInfo.Location = New System.Drawing.Point(291, 302)
        Me.Lbl_SolveInfo.Name = "Lbl_SolveInfo"
        Me.Lbl_SolveInfo.Size = New System.Drawing.Size(89, 13)
        Me.Lbl_SolveInfo.TabIndex = 147
        Me.Lbl_SolveInfo.Text = "Start sequence #"
        '
        'Solve1
        '
        Me.Solve1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Solve1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Solve1.ForeColor = System.Drawing.SystemColors.Window
        Me.Solve1.Location = New System.Drawing.Point(399, 296)
        Me.Solve1.Name = "Solve1"
        Me.Solve1.Size = New System.Drawing.Size(32, 20)
        Me.Solve1.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(673, 299)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 160
        Me.Label1.Text = "0 - 5"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(507, 299)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 159
        Me.Label2.Text = "Object sequence #"
        '
        'Solve2
        '
        Me.Solve2.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Solve2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Solve2.ForeColor = System.Drawing.SystemColors.Window
        Me.Solve2.Location = New System.Drawing.Point(626, 294)
        Me.Solve2.Name = "Solve2"
        Me.Solve2.Size = New System.Drawing.Size(32, 20)
        Me.Solve2.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(673, 262)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 158
        Me.Label3.Text = "0 - 5"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(507, 262)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 157
        Me.Label4.Text = "Object sequence #"
        '
        'Wait2
        '
        Me.Wait2.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Wait2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Wait2.ForeColor = System.Drawing.SystemColors.Window
        Me.Wait2.Location = New System.Drawing.Point(626, 257)
        Me.Wait2.Name = "Wait2"
        Me.Wait2.Size = New System.Drawing.Size(32, 20)
        Me.Wait2.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(673, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 156
        Me.Label5.Text = "0 - 5"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(507, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 155
        Me.Label6.Text = "Object sequence #"
        '
        'Slew2
        '
        Me.Slew2.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Slew2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Slew2.ForeColor = System.Drawing.SystemColors.Window
        Me.Slew2.Location = New System.Drawing.Point(626, 185)
        Me.Slew2.Name = "Slew2"
        Me.Slew2.Size = New System.Drawing.Size(32, 20)
        Me.Slew2.TabIndex = 2
        '
        'Lbl_sequences
        '
        Me.Lbl_sequences.AutoSize = True
        Me.Lbl_sequences.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sequences.ForeColor = System.Drawing.Color.Lime
        Me.Lbl_sequences.Location = New System.Drawing.Point(70, 153)
        Me.Lbl_sequences.Name = "Lbl_sequences"
        Me.Lbl_sequences.Size = New System.Drawing.Size(313, 16)
        Me.Lbl_sequences.TabIndex = 161
        Me.Lbl_sequences.Text = "Target preparation instructions for execute planning "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(673, 225)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 168
        Me.Label7.Text = "0 - 5"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(507, 225)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 13)
        Me.Label8.TabIndex = 167
        Me.Label8.Text = "Object sequence #"
        '
        'Center2
        '
        Me.Center2.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Center2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Center2.ForeColor = System.Drawing.SystemColors.Window
        Me.Center2.Location = New System.Drawing.Point(626, 220)
        Me.Center2.Name = "Center2"
        Me.Center2.Size = New System.Drawing.Size(32, 20)
        Me.Center2.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(446, 227)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 13)
        Me.Label9.TabIndex = 166
        Me.Label9.Text = "0 - 5"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(291, 228)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 13)
        Me.Label10.TabIndex = 165
        Me.Label10.Text = "Start sequence #"
        '
        'Center1
        '
        Me.Center1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Center1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Center1.ForeColor = System.Drawing.SystemColors.Window
        Me.Center1.Location = New System.Drawing.Point(399, 222)
        Me.Center1.Name = "Center1"
        Me.Center1.Size = New System.Drawing.Size(32, 20)
        Me.Center1.TabIndex = 3
        '
        'Lbl_center
        '
        Me.Lbl_center.AutoSize = True
        Me.Lbl_center.Location = New System.Drawing.Point(72, 226)
        Me.Lbl_center.Name = "Lbl_center"
        Me.Lbl_center.Size = New System.Drawing.Size(144, 13)
        Me.Lbl_center.TabIndex = 164
        Me.Lbl_center.Text = "Slew and center (plate solve)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Lbl_zero
        '
        Me.Lbl_zero.AutoSize = True
        Me.Lbl_zero.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_zero.Location = New System.Drawing.Point(399, 155)
        Me.Lbl_zero.Name = "Lbl_zero"
        Me.Lbl_zero.Size = New System.Drawing.Size(257, 13)
        Me.Lbl_zero.TabIndex = 169
        Me.Lbl_zero.Text = "Sequence #:  0 = no action, 1 - 4 = order in the script"
        '
        'Lbl_start
        '
        Me.Lbl_start.AutoSize = True
        Me.Lbl_start.ForeColor = System.Drawing.Color.Turquoise
        Me.Lbl_start.Location = New System.Drawing.Point(291, 374)
        Me.Lbl_start.Name = "Lbl_start"
        Me.Lbl_start.Size = New System.Drawing.Size(151, 13)
        Me.Lbl_start.TabIndex = 170
        Me.Lbl_start.Text = "Start sequence and first object"
        '
        'Lbl_start2
        '
        Me.Lbl_start2.AutoSize = True
        Me.Lbl_start2.ForeColor = System.Drawing.Color.Turquoise
        Me.Lbl_start2.Location = New System.Drawing.Point(507, 374)
        Me.Lbl_start2.Name = "Lbl_start2"
        Me.Lbl_start2.Size = New System.Drawing.Size(88, 13)
        Me.Lbl_start2.TabIndex = 171
        Me.Lbl_start2.Text = "Following objects"
        '
        'Lbl_BinningInfo
        '
        Me.Lbl_BinningInfo.AutoSize = True
        Me.Lbl_BinningInfo.Location = New System.Drawing.Point(446, 90)
        Me.Lbl_BinningInfo.Name = "Lbl_BinningInfo"
        Me.Lbl_BinningInfo.Size = New System.Drawing.Size(91, 13)
        Me.Lbl_BinningInfo.TabIndex = 128
        Me.Lbl_BinningInfo.Text = "from CCD settings"
        '
        'Lbl_camera
        '
        Me.Lbl_camera.AutoSize = True
        Me.Lbl_camera.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_camera.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_camera.Location = New System.Drawing.Point(71, 15)
        Me.Lbl_camera.Name = "Lbl_camera"
        Me.Lbl_camera.Size = New System.Drawing.Size(57, 20)
        Me.Lbl_camera.TabIndex = 172
        Me.Lbl_camera.Text = "Label1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Turquoise
        Me.Label11.Location = New System.Drawing.Point(507, 625)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 13)
        Me.Label11.TabIndex = 204
        Me.Label11.Text = "Following objects"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Turquoise
        Me.Label12.Location = New System.Drawing.Point(291, 625)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(151, 13)
        Me.Label12.TabIndex = 203
        Me.Label12.Text = "Start sequence and first object"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label13.Location = New System.Drawing.Point(401, 412)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(257, 13)
        Me.Label13.TabIndex = 202
        Me.Label13.Text = "Sequence #:  0 = no action, 1 - 4 = order in the script"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(673, 482)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 13)
        Me.Label14.TabIndex = 201
        Me.Label14.Text = "0 - 5"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(507, 482)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(98, 13)
        Me.Label15.TabIndex = 200
        Me.Label15.Text = "Object sequence #"
        '
        'Center4
        '
        Me.Center4.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Center4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Center4.ForeColor = System.Drawing.SystemColors.Window
        Me.Center4.Location = New System.Drawing.Point(626, 477)
        Me.Center4.Name = "Center4"
        Me.Center4.Size = New System.Drawing.Size(32, 20)
        Me.Center4.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(446, 484)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(28, 13)
        Me.Label16.TabIndex = 199
        Me.Label16.Text = "0 - 5"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(291, 485)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 13)
        Me.Label17.TabIndex = 198
        Me.Label17.Text = "Start sequence #"
        '
        'Center3
        '
        Me.Center3.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Center3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Center3.ForeColor = System.Drawing.SystemColors.Window
        Me.Center3.Location = New System.Drawing.Point(399, 479)
        Me.Center3.Name = "Center3"
        Me.Center3.Size = New System.Drawing.Size(32, 20)
        Me.Center3.TabIndex = 13
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(72, 483)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(144, 13)
        Me.Label18.TabIndex = 197
        Me.Label18.Text = "Slew and center (plate solve)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Lime
        Me.Label19.Location = New System.Drawing.Point(72, 410)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(300, 16)
        Me.Label19.TabIndex = 196
        Me.Label19.Text = "Target preparation instructions for execute search"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(673, 555)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 13)
        Me.Label20.TabIndex = 195
        Me.Label20.Text = "0 - 5"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(507, 555)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(98, 13)
        Me.Label21.TabIndex = 194
        Me.Label21.Text = "Object sequence #"
        '
        'Solve4
        '
        Me.Solve4.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Solve4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Solve4.ForeColor = System.Drawing.SystemColors.Window
        Me.Solve4.Location = New System.Drawing.Point(626, 550)
        Me.Solve4.Name = "Solve4"
        Me.Solve4.Size = New System.Drawing.Size(32, 20)
        Me.Solve4.TabIndex = 18
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(673, 519)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(28, 13)
        Me.Label22.TabIndex = 193
        Me.Label22.Text = "0 - 5"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(507, 519)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(98, 13)
        Me.Label23.TabIndex = 192
        Me.Label23.Text = "Object sequence #"
        '
        'Wait4
        '
        Me.Wait4.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Wait4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Wait4.ForeColor = System.Drawing.SystemColors.Window
        Me.Wait4.Location = New System.Drawing.Point(626, 514)
        Me.Wait4.Name = "Wait4"
        Me.Wait4.Size = New System.Drawing.Size(32, 20)
        Me.Wait4.TabIndex = 16
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(673, 447)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(28, 13)
        Me.Label24.TabIndex = 191
        Me.Label24.Text = "0 - 5"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(507, 447)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(98, 13)
        Me.Label25.TabIndex = 190
        Me.Label25.Text = "Object sequence #"
        '
        'Slew4
        '
        Me.Slew4.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Slew4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Slew4.ForeColor = System.Drawing.SystemColors.Window
        Me.Slew4.Location = New System.Drawing.Point(626, 442)
        Me.Slew4.Name = "Slew4"
        Me.Slew4.Size = New System.Drawing.Size(32, 20)
        Me.Slew4.TabIndex = 12
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(446, 557)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(28, 13)
        Me.Label26.TabIndex = 189
        Me.Label26.Text = "0 - 5"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(291, 558)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(89, 13)
        Me.Label27.TabIndex = 188
        Me.Label27.Text = "Start sequence #"
        '
        'Solve3
        '
        Me.Solve3.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Solve3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Solve3.ForeColor = System.Drawing.SystemColors.Window
        Me.Solve3.Location = New System.Drawing.Point(399, 552)
        Me.Solve3.Name = "Solve3"
        Me.Solve3.Size = New System.Drawing.Size(32, 20)
        Me.Solve3.TabIndex = 17
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(446, 521)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(28, 13)
        Me.Label28.TabIndex = 187
        Me.Label28.Text = "0 - 5"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(291, 522)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(89, 13)
        Me.Label29.TabIndex = 186
        Me.Label29.Text = "Start sequence #"
        '
        'Wait3
        '
        Me.Wait3.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Wait3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Wait3.ForeColor = System.Drawing.SystemColors.Window
        Me.Wait3.Location = New System.Drawing.Point(399, 516)
        Me.Wait3.Name = "Wait3"
        Me.Wait3.Size = New System.Drawing.Size(32, 20)
        Me.Wait3.TabIndex = 15
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(446, 449)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(28, 13)
        Me.Label30.TabIndex = 185
        Me.Label30.Text = "0 - 5"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(291, 450)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(89, 13)
        Me.Label31.TabIndex = 184
        Me.Label31.Text = "Start sequence #"
        '
        'Slew3
        '
        Me.Slew3.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Slew3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Slew3.ForeColor = System.Drawing.SystemColors.Window
        Me.Slew3.Location = New System.Drawing.Point(399, 444)
        Me.Slew3.Name = "Slew3"
        Me.Slew3.Size = New System.Drawing.Size(32, 20)
        Me.Slew3.TabIndex = 11
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(72, 555)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(85, 26)
        Me.Label32.TabIndex = 183
        Me.Label32.Text = "Solve and Sync " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(no slew)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(72, 519)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(70, 13)
        Me.Label33.TabIndex = 182
        Me.Label33.Text = "Wait for Time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(72, 448)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(104, 26)
        Me.Label34.TabIndex = 181
        Me.Label34.Text = "Slew to RA/Dec" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " (without plate solve)"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(673, 337)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(28, 13)
        Me.Label35.TabIndex = 212
        Me.Label35.Text = "0 - 5"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(507, 337)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(98, 13)
        Me.Label36.TabIndex = 211
        Me.Label36.Text = "Object sequence #"
        '
        'Autofocus2
        '
        Me.Autofocus2.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Autofocus2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Autofocus2.ForeColor = System.Drawing.SystemColors.Window
        Me.Autofocus2.Location = New System.Drawing.Point(626, 332)
        Me.Autofocus2.Name = "Autofocus2"
        Me.Autofocus2.Size = New System.Drawing.Size(32, 20)
        Me.Autofocus2.TabIndex = 10
        '
        'Lbl_AutofokusInfo2
        '
        Me.Lbl_AutofokusInfo2.AutoSize = True
        Me.Lbl_AutofokusInfo2.Location = New System.Drawing.Point(446, 339)
        Me.Lbl_AutofokusInfo2.Name = "Lbl_AutofokusInfo2"
        Me.Lbl_AutofokusInfo2.Size = New System.Drawing.Size(28, 13)
        Me.Lbl_AutofokusInfo2.TabIndex = 210
        Me.Lbl_AutofokusInfo2.Text = "0 - 5"
        '
        'Lbl_AutofokusInfo
        '
        Me.Lbl_AutofokusInfo.AutoSize = True
        Me.Lbl_AutofokusInfo.Location = New System.Drawing.Point(291, 340)
        Me.Lbl_AutofokusInfo.Name = "Lbl_AutofokusInfo"
        Me.Lbl_AutofokusInfo.Size = New System.Drawing.Size(89, 13)
        Me.Lbl_AutofokusInfo.TabIndex = 209
        Me.Lbl_AutofokusInfo.Text = "Start sequence #"
        '
        'Autofocus1
        '
        Me.Autofocus1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Autofocus1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Autofocus1.ForeColor = System.Drawing.SystemColors.Window
        Me.Autofocus1.Location = New System.Drawing.Point(399, 334)
        Me.Autofocus1.Name = "Autofocus1"
        Me.Autofocus1.Size = New System.Drawing.Size(32, 20)
        Me.Autofocus1.TabIndex = 9
        '
        'Lbl_Autofokus
        '
        Me.Lbl_Autofokus.AutoSize = True
        Me.Lbl_Autofokus.Location = New System.Drawing.Point(72, 336)
        Me.Lbl_Autofokus.Name = "Lbl_Autofokus"
        Me.Lbl_Autofokus.Size = New System.Drawing.Size(55, 13)
        Me.Lbl_Autofokus.TabIndex = 208
        Me.Lbl_Autofokus.Text = "Autofocus"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(673, 591)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(28, 13)
        Me.Label37.TabIndex = 219
        Me.Label37.Text = "0 - 5"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(507, 591)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(98, 13)
        Me.Label38.TabIndex = 218
        Me.Label38.Text = "Object sequence #"
        '
        'Autofocus4
        '
        Me.Autofocus4.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Autofocus4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Autofocus4.ForeColor = System.Drawing.SystemColors.Window
        Me.Autofocus4.Location = New System.Drawing.Point(626, 586)
        Me.Autofocus4.Name = "Autofocus4"
        Me.Autofocus4.Size = New System.Drawing.Size(32, 20)
        Me.Autofocus4.TabIndex = 20
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(446, 593)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(28, 13)
        Me.Label39.TabIndex = 217
        Me.Label39.Text = "0 - 5"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(291, 594)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(89, 13)
        Me.Label40.TabIndex = 216
        Me.Label40.Text = "Start sequence #"
        '
        'Autofocus3
        '
        Me.Autofocus3.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Autofocus3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Autofocus3.ForeColor = System.Drawing.SystemColors.Window
        Me.Autofocus3.Location = New System.Drawing.Point(399, 588)
        Me.Autofocus3.Name = "Autofocus3"
        Me.Autofocus3.Size = New System.Drawing.Size(32, 20)
        Me.Autofocus3.TabIndex = 19
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(73, 590)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(55, 13)
        Me.Label41.TabIndex = 215
        Me.Label41.Text = "Autofocus"
        '
        'Lbl_hint3
        '
        Me.Lbl_hint3.AutoSize = True
        Me.Lbl_hint3.Location = New System.Drawing.Point(827, 666)
        Me.Lbl_hint3.Name = "Lbl_hint3"
        Me.Lbl_hint3.Size = New System.Drawing.Size(84, 13)
        Me.Lbl_hint3.TabIndex = 239
        Me.Lbl_hint3.Text = "for explanations "
        '
        'Lbl_hint2
        '
        Me.Lbl_hint2.AutoSize = True
        Me.Lbl_hint2.ForeColor = System.Drawing.Color.GreenYellow
        Me.Lbl_hint2.Location = New System.Drawing.Point(804, 666)
        Me.Lbl_hint2.Name = "Lbl_hint2"
        Me.Lbl_hint2.Size = New System.Drawing.Size(24, 13)
        Me.Lbl_hint2.TabIndex = 238
        Me.Lbl_hint2.Text = "hint"
        '
        'Lbl_hint1
        '
        Me.Lbl_hint1.AutoSize = True
        Me.Lbl_hint1.Location = New System.Drawing.Point(776, 666)
        Me.Lbl_hint1.Name = "Lbl_hint1"
        Me.Lbl_hint1.Size = New System.Drawing.Size(30, 13)
        Me.Lbl_hint1.TabIndex = 237
        Me.Lbl_hint1.Text = "Click"
        '
        'ListBox4
        '
        Me.ListBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListBox4.ForeColor = System.Drawing.Color.Blue
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Location = New System.Drawing.Point(676, 132)
        Me.ListBox4.MultiColumn = True
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(639, 498)
        Me.ListBox4.TabIndex = 240
        Me.ListBox4.Visible = False
        '
        'NINA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1334, 721)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.Lbl_hint3)
        Me.Controls.Add(Me.Lbl_hint2)
        Me.Controls.Add(Me.Lbl_hint1)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Autofocus4)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Autofocus3)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Autofocus2)
        Me.Controls.Add(Me.Lbl_AutofokusInfo2)
        Me.Controls.Add(Me.Lbl_AutofokusInfo)
        Me.Controls.Add(Me.Autofocus1)
        Me.Controls.Add(Me.Lbl_Autofokus)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Center4)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Center3)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Solve4)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Wait4)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Slew4)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Solve3)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Wait3)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Slew3)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Lbl_camera)
        Me.Controls.Add(Me.Lbl_start2)
        Me.Controls.Add(Me.Lbl_start)
        Me.Controls.Add(Me.Lbl_zero)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Center2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Center1)
        Me.Controls.Add(Me.Lbl_center)
        Me.Controls.Add(Me.Lbl_sequences)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Solve2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Wait2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Slew2)
        Me.Controls.Add(Me.Lbl_SolveInfo2)
        Me.Controls.Add(Me.Lbl_SolveInfo)
        Me.Controls.Add(Me.Solve1)
        Me.Controls.Add(Me.Lbl_WaitInfo2)
        Me.Controls.Add(Me.Lbl_WaitInfo)
        Me.Controls.Add(Me.Wait1)
        Me.Controls.Add(Me.Lbl_SlewInfo2)
        Me.Controls.Add(Me.Lbl_SlewInfo)
        Me.Controls.Add(Me.Slew1)
        Me.Controls.Add(Me.Lbl_Solve)
        Me.Controls.Add(Me.Lbl_Wait)
        Me.Controls.Add(Me.Lbl_slew)
        Me.Controls.Add(Me.Lbl_json)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Bot_schreiben_selection)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Lbl_BinningInfo)
        Me.Controls.Add(Me.Binning)
        Me.Controls.Add(Me.Lbl_Binning)
        Me.Controls.Add(Me.Lbl_version)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.But_Print)
        Me.Controls.Add(Me.Lbl_explanations)
        Me.Controls.Add(Me.But_explanations)
        Me.Controls.Add(Me.Lbl_obs)
        Me.Controls.Add(Me.Lbl_observatory)
        Me.Controls.Add(Me.Lbl_obscode)
        Me.Controls.Add(Me.StatusStrip1)
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "NINA"
        Me.Text = " N.I.N.A. Sequenzer parameters"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
