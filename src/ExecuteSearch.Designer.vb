Partial Class ExecuteSearch
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExecuteSearch))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLbl1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLblZeit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusActObs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Lbl_lastexecute = New System.Windows.Forms.Label()
        Me.Lbl_lastexe = New System.Windows.Forms.Label()
        Me.Lbl_Explanations = New System.Windows.Forms.Label()
        Me.But_explanations = New System.Windows.Forms.Button()
        Me.Lbl_obs = New System.Windows.Forms.Label()
        Me.Lbl_observatory = New System.Windows.Forms.Label()
        Me.Lbl_obscode = New System.Windows.Forms.Label()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.Siderialtime = New System.Windows.Forms.TextBox()
        Me.Lbl_siderialtime = New System.Windows.Forms.Label()
        Me.Lbl_CCDfield = New System.Windows.Forms.Label()
        Me.Widthx = New System.Windows.Forms.TextBox()
        Me.Lbl_CCDfield3 = New System.Windows.Forms.Label()
        Me.Lbl_CCDfield2 = New System.Windows.Forms.Label()
        Me.Heightx = New System.Windows.Forms.TextBox()
        Me.Overlap = New System.Windows.Forms.TextBox()
        Me.Lbl_Overlap = New System.Windows.Forms.Label()
        Me.Lbl_Overlap2 = New System.Windows.Forms.Label()
        Me.Lbl_rows2 = New System.Windows.Forms.Label()
        Me.Rowsx = New System.Windows.Forms.TextBox()
        Me.Lbl_rows = New System.Windows.Forms.Label()
        Me.Lbl_columns2 = New System.Windows.Forms.Label()
        Me.Columnsx = New System.Windows.Forms.TextBox()
        Me.Lbl_columns = New System.Windows.Forms.Label()
        Me.Lbl_mosaic = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Decz = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RAz = New System.Windows.Forms.TextBox()
        Me.Lbl_RaDec = New System.Windows.Forms.Label()
        Me.Lbl_RaDec2 = New System.Windows.Forms.Label()
        Me.But_Execute = New System.Windows.Forms.Button()
        Me.Heightm = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Widthm = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Vmaglx = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.But_Print = New System.Windows.Forms.Button()
        Me.CheckBox_galaxies = New System.Windows.Forms.CheckBox()
        Me.CheckBox_NS = New System.Windows.Forms.CheckBox()
        Me.Lbl_NS = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Lbl_nina = New System.Windows.Forms.Label()
        Me.Lbl_starmap = New System.Windows.Forms.Label()
        Me.Lbl_camera = New System.Windows.Forms.Label()
        Me.Executestart = New System.Windows.Forms.TextBox()
        Me.Lbl_executestart = New System.Windows.Forms.Label()
        Me.Lbl_hhmm = New System.Windows.Forms.Label()
        Me.Lbl_expt = New System.Windows.Forms.Label()
        Me.exptime = New System.Windows.Forms.TextBox()
        Me.Lbl_exptime = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.numimg = New System.Windows.Forms.TextBox()
        Me.Lbl_anzimg = New System.Windows.Forms.Label()
        Me.But_full = New System.Windows.Forms.Button()
        Me.CheckBox_EW = New System.Windows.Forms.CheckBox()
        Me.Lbl_FOV = New System.Windows.Forms.Label()
        Me.SiderialtimeLT = New System.Windows.Forms.TextBox()
        Me.Lbl_siderialtimeLT = New System.Windows.Forms.Label()
        Me.Lbl_objtyp = New System.Windows.Forms.Label()
        Me.Lbl_objekt = New System.Windows.Forms.Label()
        Me.Lbl_objtrail = New System.Windows.Forms.Label()
        Me.Lbl_U = New System.Windows.Forms.Label()
        Me.Lbl_objPA = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Lbl_racenter = New System.Windows.Forms.Label()
        Me.Lbl_DecCenter = New System.Windows.Forms.Label()
        Me.Lbl_center = New System.Windows.Forms.Label()
        Me.Lbl_dec = New System.Windows.Forms.Label()
        Me.Lbl_startdate = New System.Windows.Forms.Label()
        Me.Lbl_origin = New System.Windows.Forms.Label()
        Me.Lbl_Search = New System.Windows.Forms.Label()
        Me.Content = New System.Windows.Forms.TextBox()
        Me.CheckBox_desig = New System.Windows.Forms.CheckBox()
        Me.But_find = New System.Windows.Forms.Button()
        Me.Lbl_exp1 = New System.Windows.Forms.Label()
        Me.CheckBox_SF = New System.Windows.Forms.CheckBox()
        Me.CheckBox_radec = New System.Windows.Forms.CheckBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Lbl_hintPB = New System.Windows.Forms.Label()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Lbl_hintexe = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Lbl_infotext = New System.Windows.Forms.Label()
        Me.Lbl_hint3 = New System.Windows.Forms.Label()
        Me.Lbl_hint2 = New System.Windows.Forms.Label()
        Me.Lbl_hint1 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLbl1, Me.StatusLblZeit, Me.StatusActObs})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 739)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1458, 22)
        Me.StatusStrip1.TabIndex = 3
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
        'Lbl_lastexecute
        '
        Me.Lbl_lastexecute.AutoSize = True
        Me.Lbl_lastexecute.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_lastexecute.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_lastexecute.Location = New System.Drawing.Point(280, 631)
        Me.Lbl_lastexecute.MinimumSize = New System.Drawing.Size(120, 0)
        Me.Lbl_lastexecute.Name = "Lbl_lastexecute"
        Me.Lbl_lastexecute.Size = New System.Drawing.Size(120, 13)
        Me.Lbl_lastexecute.TabIndex = 139
        '
        'Lbl_lastexe
        '
        Me.Lbl_lastexe.AutoSize = True
        Me.Lbl_lastexe.Location = New System.Drawing.Point(72, 631)
        Me.Lbl_lastexe.Name = "Lbl_lastexe"
        Me.Lbl_lastexe.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_lastexe.TabIndex = 138
        Me.Lbl_lastexe.Text = "last execute"
        '
        'Lbl_Explanations
        '
        Me.Lbl_Explanations.AutoSize = True
        Me.Lbl_Explanations.Location = New System.Drawing.Point(1288, 42)
        Me.Lbl_Explanations.Name = "Lbl_Explanations"
        Me.Lbl_Explanations.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_Explanations.TabIndex = 137
        '
        'But_explanations
        '
        Me.But_explanations.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_explanations.ForeColor = System.Drawing.SystemColors.Window
        Me.But_explanations.Location = New System.Drawing.Point(1375, 12)
        Me.But_explanations.Name = "But_explanations"
        Me.But_explanations.Size = New System.Drawing.Size(75, 23)
        Me.But_explanations.TabIndex = 21
        Me.But_explanations.Text = "Explanations"
        Me.ToolTip1.SetToolTip(Me.But_explanations, "A window-related help page is displayed on the Internet.")
        Me.But_explanations.UseVisualStyleBackColor = False
        '
        'Lbl_obs
        '
        Me.Lbl_obs.AutoSize = True
        Me.Lbl_obs.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_obs.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obs.Location = New System.Drawing.Point(283, 57)
        Me.Lbl_obs.MinimumSize = New System.Drawing.Size(35, 0)
        Me.Lbl_obs.Name = "Lbl_obs"
        Me.Lbl_obs.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_obs.TabIndex = 136
        '
        'Lbl_observatory
        '
        Me.Lbl_observatory.AutoSize = True
        Me.Lbl_observatory.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Lbl_observatory.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_observatory.Location = New System.Drawing.Point(434, 57)
        Me.Lbl_observatory.MinimumSize = New System.Drawing.Size(400, 0)
        Me.Lbl_observatory.Name = "Lbl_observatory"
        Me.Lbl_observatory.Size = New System.Drawing.Size(400, 13)
        Me.Lbl_observatory.TabIndex = 135
        '
        'Lbl_obscode
        '
        Me.Lbl_obscode.AutoSize = True
        Me.Lbl_obscode.ForeColor = System.Drawing.SystemColors.Window
        Me.Lbl_obscode.Location = New System.Drawing.Point(70, 57)
        Me.Lbl_obscode.Name = "Lbl_obscode"
        Me.Lbl_obscode.Size = New System.Drawing.Size(113, 13)
        Me.Lbl_obscode.TabIndex = 134
        Me.Lbl_obscode.Text = "IAU Observatory Code"
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ButClose.Location = New System.Drawing.Point(238, 698)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(151, 23)
        Me.ButClose.TabIndex = 19
        Me.ButClose.Text = "Close"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'Siderialtime
        '
        Me.Siderialtime.Location = New System.Drawing.Point(777, 21)
        Me.Siderialtime.Name = "Siderialtime"
        Me.Siderialtime.ReadOnly = True
        Me.Siderialtime.Size = New System.Drawing.Size(45, 20)
        Me.Siderialtime.TabIndex = 151
        '
        'Lbl_siderialtime
        '
        Me.Lbl_siderialtime.AutoSize = True
        Me.Lbl_siderialtime.Location = New System.Drawing.Point(685, 24)
        Me.Lbl_siderialtime.Name = "Lbl_siderialtime"
        Me.Lbl_siderialtime.Size = New System.Drawing.Size(79, 13)
        Me.Lbl_siderialtime.TabIndex = 150
        Me.Lbl_siderialtime.Text = "at true midnight"
        '
        'Lbl_CCDfield
        '
        Me.Lbl_CCDfield.AutoSize = True
        Me.Lbl_CCDfield.Location = New System.Drawing.Point(72, 104)
        Me.Lbl_CCDfield.Name = "Lbl_CCDfield"
        Me.Lbl_CCDfield.Size = New System.Drawing.Size(181, 13)
        Me.Lbl_CCDfield.TabIndex = 152
        Me.Lbl_CCDfield.Text = "Width and height of the camera field "
        Me.ToolTip1.SetToolTip(Me.Lbl_CCDfield, "The size of the active camera's sensor in arcmin.")
        '
        'Widthx
        '
        Me.Widthx.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Widthx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Widthx.ForeColor = System.Drawing.SystemColors.Window
        Me.Widthx.Location = New System.Drawing.Point(288, 106)
        Me.Widthx.Name = "Widthx"
        Me.Widthx.ReadOnly = True
        Me.Widthx.Size = New System.Drawing.Size(43, 20)
        Me.Widthx.TabIndex = 153
        '
        'Lbl_CCDfield3
        '
        Me.Lbl_CCDfield3.AutoSize = True
        Me.Lbl_CCDfield3.Location = New System.Drawing.Point(72, 117)
        Me.Lbl_CCDfield3.Name = "Lbl_CCDfield3"
        Me.Lbl_CCDfield3.Size = New System.Drawing.Size(194, 13)
        Me.Lbl_CCDfield3.TabIndex = 154
        Me.Lbl_CCDfield3.Text = "in arcmin, according to CCD parameters"
        Me.ToolTip1.SetToolTip(Me.Lbl_CCDfield3, "The size of the active camera's sensor in arcmin.")
        '
        'Lbl_CCDfield2
        '
        Me.Lbl_CCDfield2.AutoSize = True
        Me.Lbl_CCDfield2.Location = New System.Drawing.Point(342, 110)
        Me.Lbl_CCDfield2.Name = "Lbl_CCDfield2"
        Me.Lbl_CCDfield2.Size = New System.Drawing.Size(12, 13)
        Me.Lbl_CCDfield2.TabIndex = 155
        Me.Lbl_CCDfield2.Text = "/"
        '
        'Heightx
        '
        Me.Heightx.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Heightx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Heightx.ForeColor = System.Drawing.SystemColors.Window
        Me.Heightx.Location = New System.Drawing.Point(363, 106)
        Me.Heightx.Name = "Heightx"
        Me.Heightx.ReadOnly = True
        Me.Heightx.Size = New System.Drawing.Size(43, 20)
        Me.Heightx.TabIndex = 156
        '
        'Overlap
        '
        Me.Overlap.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Overlap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Overlap.ForeColor = System.Drawing.SystemColors.Window
        Me.Overlap.Location = New System.Drawing.Point(288, 207)
        Me.Overlap.Name = "Overlap"
        Me.Overlap.Size = New System.Drawing.Size(43, 20)
        Me.Overlap.TabIndex = 0
        '
        'Lbl_Overlap
        '
        Me.Lbl_Overlap.AutoSize = True
        Me.Lbl_Overlap.Location = New System.Drawing.Point(72, 210)
        Me.Lbl_Overlap.Name = "Lbl_Overlap"
        Me.Lbl_Overlap.Size = New System.Drawing.Size(205, 13)
        Me.Lbl_Overlap.TabIndex = 158
        Me.Lbl_Overlap.Text = "Overlap of the mosaic in %                     xx"
        Me.ToolTip1.SetToolTip(Me.Lbl_Overlap, resources.GetString("Lbl_Overlap.ToolTip"))
        '
        'Lbl_Overlap2
        '
        Me.Lbl_Overlap2.AutoSize = True
        Me.Lbl_Overlap2.Location = New System.Drawing.Point(354, 210)
        Me.Lbl_Overlap2.Name = "Lbl_Overlap2"
        Me.Lbl_Overlap2.Size = New System.Drawing.Size(40, 13)
        Me.Lbl_Overlap2.TabIndex = 159
        Me.Lbl_Overlap2.Text = "00 - 20"
        '
        'Lbl_rows2
        '
        Me.Lbl_rows2.AutoSize = True
        Me.Lbl_rows2.Location = New System.Drawing.Point(354, 240)
        Me.Lbl_rows2.Name = "Lbl_rows2"
        Me.Lbl_rows2.Size = New System.Drawing.Size(52, 13)
        Me.Lbl_rows2.TabIndex = 162
        Me.Lbl_rows2.Text = "001 - 010"
        '
        'Rowsx
        '
        Me.Rowsx.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Rowsx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Rowsx.ForeColor = System.Drawing.SystemColors.Window
        Me.Rowsx.Location = New System.Drawing.Point(288, 237)
        Me.Rowsx.Name = "Rowsx"
        Me.Rowsx.Size = New System.Drawing.Size(43, 20)
        Me.Rowsx.TabIndex = 1
        '
        'Lbl_rows
        '
        Me.Lbl_rows.AutoSize = True
        Me.Lbl_rows.Location = New System.Drawing.Point(72, 240)
        Me.Lbl_rows.Name = "Lbl_rows"
        Me.Lbl_rows.Size = New System.Drawing.Size(205, 13)
        Me.Lbl_rows.TabIndex = 161
        Me.Lbl_rows.Text = "Rows                                                    xxx"
        Me.ToolTip1.SetToolTip(Me.Lbl_rows, "Specifies the size of the mosaic. A maximum of 10 rows and 10 columns is possible." &
        "")
        '
        'Lbl_columns2
        '
        Me.Lbl_columns2.AutoSize = True
        Me.Lbl_columns2.Location = New System.Drawing.Point(354, 271)
        Me.Lbl_columns2.Name = "Lbl_columns2"
        Me.Lbl_columns2.Size = New System.Drawing.Size(52, 13)
        Me.Lbl_columns2.TabIndex = 165
        Me.Lbl_columns2.Text = "001 - 010"
        '
        'Columnsx
        '
        Me.Columnsx.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Columnsx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Columnsx.ForeColor = System.Drawing.SystemColors.Window
        Me.Columnsx.Location = New System.Drawing.Point(288, 268)
        Me.Columnsx.Name = "Columnsx"
        Me.Columnsx.Size = New System.Drawing.Size(43, 20)
        Me.Columnsx.TabIndex = 2
        '
        'Lbl_columns
        '
        Me.Lbl_columns.AutoSize = True
        Me.Lbl_columns.Location = New System.Drawing.Point(72, 271)
        Me.Lbl_columns.Name = "Lbl_columns"
        Me.Lbl_columns.Size = New System.Drawing.Size(206, 13)
        Me.Lbl_columns.TabIndex = 164
        Me.Lbl_columns.Text = "Columns                                                xxx"
        Me.ToolTip1.SetToolTip(Me.Lbl_columns, "Specifies the size of the mosaic. A maximum of 10 rows and 10 columns is possible." &
        "")
        '
        'Lbl_mosaic
        '
        Me.Lbl_mosaic.AutoSize = True
        Me.Lbl_mosaic.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_mosaic.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_mosaic.Location = New System.Drawing.Point(70, 175)
        Me.Lbl_mosaic.Name = "Lbl_mosaic"
        Me.Lbl_mosaic.Size = New System.Drawing.Size(132, 18)
        Me.Lbl_mosaic.TabIndex = 166
        Me.Lbl_mosaic.Text = "Mosaic selection:  "
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.Location = New System.Drawing.Point(431, 103)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(500, 500)
        Me.PictureBox1.TabIndex = 167
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, ".")
        '
        'Decz
        '
        Me.Decz.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Decz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Decz.ForeColor = System.Drawing.SystemColors.Window
        Me.Decz.Location = New System.Drawing.Point(357, 299)
        Me.Decz.Name = "Decz"
        Me.Decz.Size = New System.Drawing.Size(49, 20)
        Me.Decz.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(339, 303)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 13)
        Me.Label1.TabIndex = 171
        Me.Label1.Text = "/"
        '
        'RAz
        '
        Me.RAz.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.RAz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RAz.ForeColor = System.Drawing.SystemColors.Window
        Me.RAz.Location = New System.Drawing.Point(288, 299)
        Me.RAz.Name = "RAz"
        Me.RAz.Size = New System.Drawing.Size(43, 20)
        Me.RAz.TabIndex = 3
        '
        'Lbl_RaDec
        '
        Me.Lbl_RaDec.AutoSize = True
        Me.Lbl_RaDec.Location = New System.Drawing.Point(72, 303)
        Me.Lbl_RaDec.Name = "Lbl_RaDec"
        Me.Lbl_RaDec.Size = New System.Drawing.Size(206, 13)
        Me.Lbl_RaDec.TabIndex = 168
        Me.Lbl_RaDec.Text = "R.A. and Declination   hhmmss / sddmmss"
        Me.ToolTip1.SetToolTip(Me.Lbl_RaDec, "Central position of the mosaic. This also forms the center of the mosaic in the st" &
        "ar field.")
        '
        'Lbl_RaDec2
        '
        Me.Lbl_RaDec2.AutoSize = True
        Me.Lbl_RaDec2.Location = New System.Drawing.Point(72, 327)
        Me.Lbl_RaDec2.Name = "Lbl_RaDec2"
        Me.Lbl_RaDec2.Size = New System.Drawing.Size(330, 13)
        Me.Lbl_RaDec2.TabIndex = 173
        Me.Lbl_RaDec2.Text = "center position of the mosaic                    e.g. 121500    /    +353000"
        '
        'But_Execute
        '
        Me.But_Execute.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Execute.Location = New System.Drawing.Point(73, 664)
        Me.But_Execute.Name = "But_Execute"
        Me.But_Execute.Size = New System.Drawing.Size(151, 23)
        Me.But_Execute.TabIndex = 17
        Me.But_Execute.Text = "Execute Search"
        Me.But_Execute.UseVisualStyleBackColor = False
        '
        'Heightm
        '
        Me.Heightm.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Heightm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Heightm.ForeColor = System.Drawing.SystemColors.Window
        Me.Heightm.Location = New System.Drawing.Point(363, 138)
        Me.Heightm.Name = "Heightm"
        Me.Heightm.ReadOnly = True
        Me.Heightm.Size = New System.Drawing.Size(43, 20)
        Me.Heightm.TabIndex = 179
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(342, 142)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 13)
        Me.Label2.TabIndex = 178
        Me.Label2.Text = "/"
        '
        'Widthm
        '
        Me.Widthm.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Widthm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Widthm.ForeColor = System.Drawing.SystemColors.Window
        Me.Widthm.Location = New System.Drawing.Point(288, 138)
        Me.Widthm.Name = "Widthm"
        Me.Widthm.ReadOnly = True
        Me.Widthm.Size = New System.Drawing.Size(43, 20)
        Me.Widthm.TabIndex = 176
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(72, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(199, 13)
        Me.Label4.TabIndex = 175
        Me.Label4.Text = "Width and height of the mosaic in arcmin"
        Me.ToolTip1.SetToolTip(Me.Label4, "Size of the entire recording area according to the mosaic size. (Mosaic selection " &
        "area)")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(354, 550)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "070 - 200"
        '
        'Vmaglx
        '
        Me.Vmaglx.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Vmaglx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Vmaglx.ForeColor = System.Drawing.SystemColors.Window
        Me.Vmaglx.Location = New System.Drawing.Point(288, 547)
        Me.Vmaglx.Name = "Vmaglx"
        Me.Vmaglx.Size = New System.Drawing.Size(43, 20)
        Me.Vmaglx.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(72, 550)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(206, 13)
        Me.Label5.TabIndex = 181
        Me.Label5.Text = "weakest Vmag                                      xxx"
        '
        'But_Print
        '
        Me.But_Print.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Print.ForeColor = System.Drawing.SystemColors.Window
        Me.But_Print.Location = New System.Drawing.Point(1278, 12)
        Me.But_Print.Name = "But_Print"
        Me.But_Print.Size = New System.Drawing.Size(85, 23)
        Me.But_Print.TabIndex = 20
        Me.But_Print.Text = "Save list"
        Me.ToolTip1.SetToolTip(Me.But_Print, "A hard copy is stored as .jpg, but also as .txt and .csv files if possible in the" &
        " Daily Planning Archive folder. ")
        Me.But_Print.UseVisualStyleBackColor = False
        '
        'CheckBox_galaxies
        '
        Me.CheckBox_galaxies.AutoSize = True
        Me.CheckBox_galaxies.Location = New System.Drawing.Point(73, 576)
        Me.CheckBox_galaxies.Name = "CheckBox_galaxies"
        Me.CheckBox_galaxies.Size = New System.Drawing.Size(91, 17)
        Me.CheckBox_galaxies.TabIndex = 11
        Me.CheckBox_galaxies.Text = "with deep sky"
        Me.CheckBox_galaxies.UseVisualStyleBackColor = True
        '
        'CheckBox_NS
        '
        Me.CheckBox_NS.AutoSize = True
        Me.CheckBox_NS.Location = New System.Drawing.Point(184, 576)
        Me.CheckBox_NS.Name = "CheckBox_NS"
        Me.CheckBox_NS.Size = New System.Drawing.Size(79, 17)
        Me.CheckBox_NS.TabIndex = 12
        Me.CheckBox_NS.Text = "switch N/S"
        Me.CheckBox_NS.UseVisualStyleBackColor = True
        '
        'Lbl_NS
        '
        Me.Lbl_NS.AutoSize = True
        Me.Lbl_NS.ForeColor = System.Drawing.Color.SpringGreen
        Me.Lbl_NS.Location = New System.Drawing.Point(435, 87)
        Me.Lbl_NS.Name = "Lbl_NS"
        Me.Lbl_NS.Size = New System.Drawing.Size(53, 13)
        Me.Lbl_NS.TabIndex = 186
        Me.Lbl_NS.Text = "Northeast"
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.OrangeRed
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(431, 610)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(854, 64)
        Me.ListBox1.TabIndex = 187
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ListBox2.Enabled = False
        Me.ListBox2.ForeColor = System.Drawing.SystemColors.Window
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(1331, 103)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(115, 498)
        Me.ListBox2.TabIndex = 188
        Me.ToolTip1.SetToolTip(Me.ListBox2, "The position map shows the R.A. and declination positions of the mosaic and their " &
        "values in milliseconds." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Milliseconds: from R.A. 00h00m00s and from " &
        "Declination -90° on.")
        '
        'Lbl_nina
        '
        Me.Lbl_nina.AutoSize = True
        Me.Lbl_nina.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_nina.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_nina.Location = New System.Drawing.Point(72, 383)
        Me.Lbl_nina.Name = "Lbl_nina"
        Me.Lbl_nina.Size = New System.Drawing.Size(133, 18)
        Me.Lbl_nina.TabIndex = 189
        Me.Lbl_nina.Text = "N.I.N.A. selection:  "
        '
        'Lbl_starmap
        '
        Me.Lbl_starmap.AutoSize = True
        Me.Lbl_starmap.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_starmap.ForeColor = System.Drawing.Color.DarkOrange
        Me.Lbl_starmap.Location = New System.Drawing.Point(70, 521)
        Me.Lbl_starmap.Name = "Lbl_starmap"
        Me.Lbl_starmap.Size = New System.Drawing.Size(143, 18)
        Me.Lbl_starmap.TabIndex = 190
        Me.Lbl_starmap.Text = "Star map selection:  "
        Me.ToolTip1.SetToolTip(Me.Lbl_starmap, resources.GetString("Lbl_starmap.ToolTip"))
        '
        'Lbl_camera
        '
        Me.Lbl_camera.AutoSize = True
        Me.Lbl_camera.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_camera.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_camera.Location = New System.Drawing.Point(69, 15)
        Me.Lbl_camera.Name = "Lbl_camera"
        Me.Lbl_camera.Size = New System.Drawing.Size(57, 20)
        Me.Lbl_camera.TabIndex = 191
        Me.Lbl_camera.Text = "Label1"
        Me.ToolTip1.SetToolTip(Me.Lbl_camera, "Active camera. Clicking takes you to the CCD parameters and you can select the ac" &
        "tive camera there.")
        '
        'Executestart
        '
        Me.Executestart.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Executestart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Executestart.ForeColor = System.Drawing.SystemColors.Window
        Me.Executestart.Location = New System.Drawing.Point(288, 419)
        Me.Executestart.Name = "Executestart"
        Me.Executestart.Size = New System.Drawing.Size(45, 20)
        Me.Executestart.TabIndex = 7
        '
        'Lbl_executestart
        '
        Me.Lbl_executestart.AutoSize = True
        Me.Lbl_executestart.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_executestart.Location = New System.Drawing.Point(72, 421)
        Me.Lbl_executestart.Name = "Lbl_executestart"
        Me.Lbl_executestart.Size = New System.Drawing.Size(191, 13)
        Me.Lbl_executestart.TabIndex = 193
        Me.Lbl_executestart.Text = "Execute start time in hours and minutes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ToolTip1.SetToolTip(Me.Lbl_executestart, "in local time.")
        '
        'Lbl_hhmm
        '
        Me.Lbl_hhmm.AutoSize = True
        Me.Lbl_hhmm.Location = New System.Drawing.Point(354, 421)
        Me.Lbl_hhmm.Name = "Lbl_hhmm"
        Me.Lbl_hhmm.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_hhmm.TabIndex = 194
        Me.Lbl_hhmm.Text = "hhmm LT"
        '
        'Lbl_expt
        '
        Me.Lbl_expt.AutoSize = True
        Me.Lbl_expt.Location = New System.Drawing.Point(255, 452)
        Me.Lbl_expt.Name = "Lbl_expt"
        Me.Lbl_expt.Size = New System.Drawing.Size(22, 13)
        Me.Lbl_expt.TabIndex = 197
        Me.Lbl_expt.Text = "xxx"
        '
        'exptime
        '
        Me.exptime.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.exptime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.exptime.ForeColor = System.Drawing.SystemColors.Window
        Me.exptime.Location = New System.Drawing.Point(288, 450)
        Me.exptime.Name = "exptime"
        Me.exptime.Size = New System.Drawing.Size(45, 20)
        Me.exptime.TabIndex = 8
        '
        'Lbl_exptime
        '
        Me.Lbl_exptime.AutoSize = True
        Me.Lbl_exptime.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_exptime.Location = New System.Drawing.Point(72, 452)
        Me.Lbl_exptime.Name = "Lbl_exptime"
        Me.Lbl_exptime.Size = New System.Drawing.Size(127, 13)
        Me.Lbl_exptime.TabIndex = 196
        Me.Lbl_exptime.Text = "Exposure time in seconds" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(255, 482)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 13)
        Me.Label6.TabIndex = 200
        Me.Label6.Text = "xxx"
        '
        'numimg
        '
        Me.numimg.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.numimg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.numimg.ForeColor = System.Drawing.SystemColors.Window
        Me.numimg.Location = New System.Drawing.Point(288, 480)
        Me.numimg.Name = "numimg"
        Me.numimg.Size = New System.Drawing.Size(45, 20)
        Me.numimg.TabIndex = 9
        '
        'Lbl_anzimg
        '
        Me.Lbl_anzimg.AutoSize = True
        Me.Lbl_anzimg.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_anzimg.Location = New System.Drawing.Point(72, 482)
        Me.Lbl_anzimg.Name = "Lbl_anzimg"
        Me.Lbl_anzimg.Size = New System.Drawing.Size(173, 13)
        Me.Lbl_anzimg.TabIndex = 199
        Me.Lbl_anzimg.Text = "Number of images/one mosaic field" & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'But_full
        '
        Me.But_full.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_full.Location = New System.Drawing.Point(73, 698)
        Me.But_full.Name = "But_full"
        Me.But_full.Size = New System.Drawing.Size(151, 23)
        Me.But_full.TabIndex = 18
        Me.But_full.Text = "Full screen"
        Me.But_full.UseVisualStyleBackColor = False
        '
        'CheckBox_EW
        '
        Me.CheckBox_EW.AutoSize = True
        Me.CheckBox_EW.Location = New System.Drawing.Point(288, 576)
        Me.CheckBox_EW.Name = "CheckBox_EW"
        Me.CheckBox_EW.Size = New System.Drawing.Size(82, 17)
        Me.CheckBox_EW.TabIndex = 13
        Me.CheckBox_EW.Text = "switch E/W"
        Me.CheckBox_EW.UseVisualStyleBackColor = True
        '
        'Lbl_FOV
        '
        Me.Lbl_FOV.AutoSize = True
        Me.Lbl_FOV.ForeColor = System.Drawing.Color.SpringGreen
        Me.Lbl_FOV.Location = New System.Drawing.Point(553, 87)
        Me.Lbl_FOV.Name = "Lbl_FOV"
        Me.Lbl_FOV.Size = New System.Drawing.Size(26, 13)
        Me.Lbl_FOV.TabIndex = 201
        Me.Lbl_FOV.Text = "FoV"
        '
        'SiderialtimeLT
        '
        Me.SiderialtimeLT.Location = New System.Drawing.Point(627, 21)
        Me.SiderialtimeLT.Name = "SiderialtimeLT"
        Me.SiderialtimeLT.ReadOnly = True
        Me.SiderialtimeLT.Size = New System.Drawing.Size(45, 20)
        Me.SiderialtimeLT.TabIndex = 203
        '
        'Lbl_siderialtimeLT
        '
        Me.Lbl_siderialtimeLT.AutoSize = True
        Me.Lbl_siderialtimeLT.Location = New System.Drawing.Point(435, 24)
        Me.Lbl_siderialtimeLT.Name = "Lbl_siderialtimeLT"
        Me.Lbl_siderialtimeLT.Size = New System.Drawing.Size(186, 13)
        Me.Lbl_siderialtimeLT.TabIndex = 202
        Me.Lbl_siderialtimeLT.Text = "Sidereal time RA at midnight local time"
        '
        'Lbl_objtyp
        '
        Me.Lbl_objtyp.AutoSize = True
        Me.Lbl_objtyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_objtyp.ForeColor = System.Drawing.Color.Salmon
        Me.Lbl_objtyp.Location = New System.Drawing.Point(847, 21)
        Me.Lbl_objtyp.Name = "Lbl_objtyp"
        Me.Lbl_objtyp.Size = New System.Drawing.Size(51, 20)
        Me.Lbl_objtyp.TabIndex = 204
        Me.Lbl_objtyp.Text = "objtyp"
        '
        'Lbl_objekt
        '
        Me.Lbl_objekt.AutoSize = True
        Me.Lbl_objekt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_objekt.ForeColor = System.Drawing.Color.Salmon
        Me.Lbl_objekt.Location = New System.Drawing.Point(926, 21)
        Me.Lbl_objekt.Name = "Lbl_objekt"
        Me.Lbl_objekt.Size = New System.Drawing.Size(52, 20)
        Me.Lbl_objekt.TabIndex = 205
        Me.Lbl_objekt.Text = "object"
        '
        'Lbl_objtrail
        '
        Me.Lbl_objtrail.AutoSize = True
        Me.Lbl_objtrail.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_objtrail.ForeColor = System.Drawing.Color.Salmon
        Me.Lbl_objtrail.Location = New System.Drawing.Point(1052, 21)
        Me.Lbl_objtrail.Name = "Lbl_objtrail"
        Me.Lbl_objtrail.Size = New System.Drawing.Size(38, 20)
        Me.Lbl_objtrail.TabIndex = 206
        Me.Lbl_objtrail.Text = "Trail"
        '
        'Lbl_U
        '
        Me.Lbl_U.AutoSize = True
        Me.Lbl_U.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_U.ForeColor = System.Drawing.Color.Salmon
        Me.Lbl_U.Location = New System.Drawing.Point(1233, 21)
        Me.Lbl_U.Name = "Lbl_U"
        Me.Lbl_U.Size = New System.Drawing.Size(21, 20)
        Me.Lbl_U.TabIndex = 207
        Me.Lbl_U.Text = "U"
        '
        'Lbl_objPA
        '
        Me.Lbl_objPA.AutoSize = True
        Me.Lbl_objPA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_objPA.ForeColor = System.Drawing.Color.Salmon
        Me.Lbl_objPA.Location = New System.Drawing.Point(1147, 21)
        Me.Lbl_objPA.Name = "Lbl_objPA"
        Me.Lbl_objPA.Size = New System.Drawing.Size(30, 20)
        Me.Lbl_objPA.TabIndex = 208
        Me.Lbl_objPA.Text = "PA"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.uncertainty
        Me.PictureBox2.Location = New System.Drawing.Point(1089, 103)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(236, 313)
        Me.PictureBox2.TabIndex = 213
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'Lbl_racenter
        '
        Me.Lbl_racenter.AutoSize = True
        Me.Lbl_racenter.ForeColor = System.Drawing.Color.SpringGreen
        Me.Lbl_racenter.Location = New System.Drawing.Point(763, 87)
        Me.Lbl_racenter.Name = "Lbl_racenter"
        Me.Lbl_racenter.Size = New System.Drawing.Size(22, 13)
        Me.Lbl_racenter.TabIndex = 214
        Me.Lbl_racenter.Text = "RA"
        '
        'Lbl_DecCenter
        '
        Me.Lbl_DecCenter.AutoSize = True
        Me.Lbl_DecCenter.ForeColor = System.Drawing.Color.SpringGreen
        Me.Lbl_DecCenter.Location = New System.Drawing.Point(862, 87)
        Me.Lbl_DecCenter.Name = "Lbl_DecCenter"
        Me.Lbl_DecCenter.Size = New System.Drawing.Size(30, 13)
        Me.Lbl_DecCenter.TabIndex = 215
        Me.Lbl_DecCenter.Text = "Dec."
        '
        'Lbl_center
        '
        Me.Lbl_center.AutoSize = True
        Me.Lbl_center.ForeColor = System.Drawing.Color.SpringGreen
        Me.Lbl_center.Location = New System.Drawing.Point(700, 87)
        Me.Lbl_center.Name = "Lbl_center"
        Me.Lbl_center.Size = New System.Drawing.Size(59, 13)
        Me.Lbl_center.TabIndex = 216
        Me.Lbl_center.Text = "Center RA:"
        '
        'Lbl_dec
        '
        Me.Lbl_dec.AutoSize = True
        Me.Lbl_dec.ForeColor = System.Drawing.Color.SpringGreen
        Me.Lbl_dec.Location = New System.Drawing.Point(827, 87)
        Me.Lbl_dec.Name = "Lbl_dec"
        Me.Lbl_dec.Size = New System.Drawing.Size(30, 13)
        Me.Lbl_dec.TabIndex = 217
        Me.Lbl_dec.Text = "Dec:"
        '
        'Lbl_startdate
        '
        Me.Lbl_startdate.AutoSize = True
        Me.Lbl_startdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_startdate.ForeColor = System.Drawing.Color.Salmon
        Me.Lbl_startdate.Location = New System.Drawing.Point(847, 54)
        Me.Lbl_startdate.Name = "Lbl_startdate"
        Me.Lbl_startdate.Size = New System.Drawing.Size(74, 20)
        Me.Lbl_startdate.TabIndex = 218
        Me.Lbl_startdate.Text = "Obs.date"
        '
        'Lbl_origin
        '
        Me.Lbl_origin.AutoSize = True
        Me.Lbl_origin.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_origin.ForeColor = System.Drawing.Color.Salmon
        Me.Lbl_origin.Location = New System.Drawing.Point(1052, 54)
        Me.Lbl_origin.Name = "Lbl_origin"
        Me.Lbl_origin.Size = New System.Drawing.Size(50, 20)
        Me.Lbl_origin.TabIndex = 219
        Me.Lbl_origin.Text = "Origin"
        '
        'Lbl_Search
        '
        Me.Lbl_Search.AutoSize = True
        Me.Lbl_Search.Location = New System.Drawing.Point(72, 353)
        Me.Lbl_Search.Name = "Lbl_Search"
        Me.Lbl_Search.Size = New System.Drawing.Size(140, 13)
        Me.Lbl_Search.TabIndex = 220
        Me.Lbl_Search.Text = "Search for Deep Sky Object"
        '
        'Content
        '
        Me.Content.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Content.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Content.ForeColor = System.Drawing.SystemColors.Window
        Me.Content.Location = New System.Drawing.Point(286, 351)
        Me.Content.Name = "Content"
        Me.Content.Size = New System.Drawing.Size(120, 20)
        Me.Content.TabIndex = 6
        '
        'CheckBox_desig
        '
        Me.CheckBox_desig.AutoSize = True
        Me.CheckBox_desig.Location = New System.Drawing.Point(73, 599)
        Me.CheckBox_desig.Name = "CheckBox_desig"
        Me.CheckBox_desig.Size = New System.Drawing.Size(107, 17)
        Me.CheckBox_desig.TabIndex = 14
        Me.CheckBox_desig.Text = "with designations"
        Me.CheckBox_desig.UseVisualStyleBackColor = True
        '
        'But_find
        '
        Me.But_find.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_find.Location = New System.Drawing.Point(235, 349)
        Me.But_find.Name = "But_find"
        Me.But_find.Size = New System.Drawing.Size(42, 23)
        Me.But_find.TabIndex = 5
        Me.But_find.Text = "Find"
        Me.But_find.UseVisualStyleBackColor = False
        '
        'Lbl_exp1
        '
        Me.Lbl_exp1.AutoSize = True
        Me.Lbl_exp1.ForeColor = System.Drawing.Color.Orange
        Me.Lbl_exp1.Location = New System.Drawing.Point(1326, 48)
        Me.Lbl_exp1.Name = "Lbl_exp1"
        Me.Lbl_exp1.Size = New System.Drawing.Size(124, 26)
        Me.Lbl_exp1.TabIndex = 221
        Me.Lbl_exp1.Text = "Click = Info of the Object" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Double Click = center"
        '
        'CheckBox_SF
        '
        Me.CheckBox_SF.AutoSize = True
        Me.CheckBox_SF.Location = New System.Drawing.Point(184, 599)
        Me.CheckBox_SF.Name = "CheckBox_SF"
        Me.CheckBox_SF.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox_SF.TabIndex = 15
        Me.CheckBox_SF.Text = "without SFx"
        Me.CheckBox_SF.UseVisualStyleBackColor = True
        '
        'CheckBox_radec
        '
        Me.CheckBox_radec.AutoSize = True
        Me.CheckBox_radec.Location = New System.Drawing.Point(288, 599)
        Me.CheckBox_radec.Name = "CheckBox_radec"
        Me.CheckBox_radec.Size = New System.Drawing.Size(108, 17)
        Me.CheckBox_radec.TabIndex = 16
        Me.CheckBox_radec.Text = "with info RA/Dec"
        Me.CheckBox_radec.UseVisualStyleBackColor = True
        '
        'ListBox3
        '
        Me.ListBox3.BackColor = System.Drawing.SystemColors.WindowText
        Me.ListBox3.ForeColor = System.Drawing.SystemColors.Window
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(972, 499)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(159, 69)
        Me.ListBox3.TabIndex = 222
        '
        'Lbl_hintPB
        '
        Me.Lbl_hintPB.AutoSize = True
        Me.Lbl_hintPB.ForeColor = System.Drawing.Color.GreenYellow
        Me.Lbl_hintPB.Location = New System.Drawing.Point(969, 87)
        Me.Lbl_hintPB.Name = "Lbl_hintPB"
        Me.Lbl_hintPB.Size = New System.Drawing.Size(24, 13)
        Me.Lbl_hintPB.TabIndex = 227
        Me.Lbl_hintPB.Text = "hint"
        '
        'ListBox4
        '
        Me.ListBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListBox4.ForeColor = System.Drawing.Color.Blue
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Location = New System.Drawing.Point(429, 103)
        Me.ListBox4.MultiColumn = True
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(537, 498)
        Me.ListBox4.TabIndex = 228
        Me.ListBox4.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label22.Location = New System.Drawing.Point(64, 452)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(9, 13)
        Me.Label22.TabIndex = 229
        Me.Label22.Text = "i"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label7.Location = New System.Drawing.Point(64, 482)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(9, 13)
        Me.Label7.TabIndex = 230
        Me.Label7.Text = "i"
        '
        'Lbl_hintexe
        '
        Me.Lbl_hintexe.AutoSize = True
        Me.Lbl_hintexe.ForeColor = System.Drawing.Color.GreenYellow
        Me.Lbl_hintexe.Location = New System.Drawing.Point(48, 669)
        Me.Lbl_hintexe.Name = "Lbl_hintexe"
        Me.Lbl_hintexe.Size = New System.Drawing.Size(24, 13)
        Me.Lbl_hintexe.TabIndex = 231
        Me.Lbl_hintexe.Text = "hint"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label14.Location = New System.Drawing.Point(424, 708)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 13)
        Me.Label14.TabIndex = 233
        Me.Label14.Text = "i:"
        '
        'Lbl_infotext
        '
        Me.Lbl_infotext.AutoSize = True
        Me.Lbl_infotext.Location = New System.Drawing.Point(435, 708)
        Me.Lbl_infotext.Name = "Lbl_infotext"
        Me.Lbl_infotext.Size = New System.Drawing.Size(497, 13)
        Me.Lbl_infotext.TabIndex = 232
        Me.Lbl_infotext.Text = "Click on the text for detailed information, exit = click again. Other texts may c" &
    "ontain tooltips -> mouseover"
        '
        'Lbl_hint3
        '
        Me.Lbl_hint3.AutoSize = True
        Me.Lbl_hint3.Location = New System.Drawing.Point(1031, 708)
        Me.Lbl_hint3.Name = "Lbl_hint3"
        Me.Lbl_hint3.Size = New System.Drawing.Size(84, 13)
        Me.Lbl_hint3.TabIndex = 236
        Me.Lbl_hint3.Text = "for explanations "
        '
        'Lbl_hint2
        '
        Me.Lbl_hint2.AutoSize = True
        Me.Lbl_hint2.ForeColor = System.Drawing.Color.GreenYellow
        Me.Lbl_hint2.Location = New System.Drawing.Point(1008, 708)
        Me.Lbl_hint2.Name = "Lbl_hint2"
        Me.Lbl_hint2.Size = New System.Drawing.Size(24, 13)
        Me.Lbl_hint2.TabIndex = 235
        Me.Lbl_hint2.Text = "hint"
        '
        'Lbl_hint1
        '
        Me.Lbl_hint1.AutoSize = True
        Me.Lbl_hint1.Location = New System.Drawing.Point(966, 708)
        Me.Lbl_hint1.Name = "Lbl_hint1"
        Me.Lbl_hint1.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_hint1.TabIndex = 234
        Me.Lbl_hint1.Text = "Click on"
        '
        'ExecuteSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1458, 761)
        Me.Controls.Add(Me.Lbl_hint3)
        Me.Controls.Add(Me.Lbl_hint2)
        Me.Controls.Add(Me.Lbl_hint1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Lbl_infotext)
        Me.Controls.Add(Me.Lbl_hintexe)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Lbl_hintPB)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.CheckBox_radec)
        Me.Controls.Add(Me.CheckBox_SF)
        Me.Controls.Add(Me.Lbl_exp1)
        Me.Controls.Add(Me.But_find)
        Me.Controls.Add(Me.CheckBox_desig)
        Me.Controls.Add(Me.Content)
        Me.Controls.Add(Me.Lbl_Search)
        Me.Controls.Add(Me.Lbl_origin)
        Me.Controls.Add(Me.Lbl_startdate)
        Me.Controls.Add(Me.Lbl_dec)
        Me.Controls.Add(Me.Lbl_center)
        Me.Controls.Add(Me.Lbl_DecCenter)
        Me.Controls.Add(Me.Lbl_racenter)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Lbl_objPA)
        Me.Controls.Add(Me.Lbl_U)
        Me.Controls.Add(Me.Lbl_objtrail)
        Me.Controls.Add(Me.Lbl_objekt)
        Me.Controls.Add(Me.Lbl_objtyp)
        Me.Controls.Add(Me.SiderialtimeLT)
        Me.Controls.Add(Me.Lbl_siderialtimeLT)
        Me.Controls.Add(Me.Lbl_FOV)
        Me.Controls.Add(Me.CheckBox_EW)
        Me.Controls.Add(Me.But_full)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.numimg)
        Me.Controls.Add(Me.Lbl_anzimg)
        Me.Controls.Add(Me.Lbl_expt)
        Me.Controls.Add(Me.exptime)
        Me.Controls.Add(Me.Lbl_exptime)
        Me.Controls.Add(Me.Lbl_hhmm)
        Me.Controls.Add(Me.Executestart)
        Me.Controls.Add(Me.Lbl_executestart)
        Me.Controls.Add(Me.Lbl_camera)
        Me.Controls.Add(Me.Lbl_starmap)
        Me.Controls.Add(Me.Lbl_nina)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Lbl_NS)
        Me.Controls.Add(Me.CheckBox_NS)
        Me.Controls.Add(Me.CheckBox_galaxies)
        Me.Controls.Add(Me.But_Print)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Vmaglx)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Heightm)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Widthm)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.But_Execute)
        Me.Controls.Add(Me.Lbl_RaDec2)
        Me.Controls.Add(Me.Decz)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RAz)
        Me.Controls.Add(Me.Lbl_RaDec)
        Me.Controls.Add(Me.Lbl_mosaic)
        Me.Controls.Add(Me.Lbl_columns2)
        Me.Controls.Add(Me.Columnsx)
        Me.Controls.Add(Me.Lbl_columns)
        Me.Controls.Add(Me.Lbl_rows2)
        Me.Controls.Add(Me.Rowsx)
        Me.Controls.Add(Me.Lbl_rows)
        Me.Controls.Add(Me.Lbl_Overlap2)
        Me.Controls.Add(Me.Overlap)
        Me.Controls.Add(Me.Lbl_Overlap)
        Me.Controls.Add(Me.Heightx)
        Me.Controls.Add(Me.Lbl_CCDfield2)
        Me.Controls.Add(Me.Lbl_CCDfield3)
        Me.Controls.Add(Me.Widthx)
        Me.Controls.Add(Me.Lbl_CCDfield)
        Me.Controls.Add(Me.Siderialtime)
        Me.Controls.Add(Me.Lbl_siderialtime)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Lbl_lastexecute)
        Me.Controls.Add(Me.Lbl_lastexe)
        Me.Controls.Add(Me.Lbl_Explanations)
        Me.Controls.Add(Me.But_explanations)
        Me.Controls.Add(Me.Lbl_obs)
        Me.Controls.Add(Me.Lbl_observatory)
        Me.Controls.Add(Me.Lbl_obscode)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ExecuteSearch"
        Me.Text = "Execute Search"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
