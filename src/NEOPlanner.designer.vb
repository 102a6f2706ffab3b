Partial Class NEOPlanner
    Inherits System.Windows.Forms.Form

    'WICHTIG: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEOPlanner))
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GEOSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderAndFileStructureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoGoAreasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommonRestrictionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CCDParametersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NINAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoreObjectsManuallyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParkingStarsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectObservatoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransmissionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreparationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExecutePlanningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExecuteSearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilitiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScreenshotsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DailyObservationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonthlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiscoveryLocationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllObservationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpressumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLbl1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLblZeit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusActObs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Lbl_welcome = New System.Windows.Forms.Label()
        Me.Lbl_hardware = New System.Windows.Forms.Label()
        Me.Lbl_impressum = New System.Windows.Forms.Label()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.But_Print = New System.Windows.Forms.Button()
        Me.Lbl_camera = New System.Windows.Forms.Label()
        Me.But_Restart = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Menu
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.PreparationToolStripMenuItem, Me.UtilitiesToolStripMenuItem, Me.StatisticsToolStripMenuItem, Me.UpdateToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1307, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.BackColor = System.Drawing.SystemColors.Window
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GEOSettingsToolStripMenuItem, Me.FolderAndFileStructureToolStripMenuItem, Me.SelectionToolStripMenuItem, Me.NoGoAreasToolStripMenuItem, Me.CommonRestrictionsToolStripMenuItem, Me.CCDParametersToolStripMenuItem, Me.NINAToolStripMenuItem, Me.MoreObjectsManuallyToolStripMenuItem, Me.ParkingStarsToolStripMenuItem, Me.SelectObservatoryToolStripMenuItem, Me.TransmissionToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'GEOSettingsToolStripMenuItem
        '
        Me.GEOSettingsToolStripMenuItem.Name = "GEOSettingsToolStripMenuItem"
        Me.GEOSettingsToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.GEOSettingsToolStripMenuItem.Text = "GEO settings"
        '
        'FolderAndFileStructureToolStripMenuItem
        '
        Me.FolderAndFileStructureToolStripMenuItem.Name = "FolderAndFileStructureToolStripMenuItem"
        Me.FolderAndFileStructureToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.FolderAndFileStructureToolStripMenuItem.Text = "Folder and file structure"
        '
        'SelectionToolStripMenuItem
        '
        Me.SelectionToolStripMenuItem.Name = "SelectionToolStripMenuItem"
        Me.SelectionToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.SelectionToolStripMenuItem.Text = "Object selection"
        '
        'NoGoAreasToolStripMenuItem
        '
        Me.NoGoAreasToolStripMenuItem.Name = "NoGoAreasToolStripMenuItem"
        Me.NoGoAreasToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.NoGoAreasToolStripMenuItem.Text = "No-Go-Areas"
        '
        'CommonRestrictionsToolStripMenuItem
        '
        Me.CommonRestrictionsToolStripMenuItem.Name = "CommonRestrictionsToolStripMenuItem"
        Me.CommonRestrictionsToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CommonRestrictionsToolStripMenuItem.Text = "Common restrictions"
        '
        'CCDParametersToolStripMenuItem
        '
        Me.CCDParametersToolStripMenuItem.Name = "CCDParametersToolStripMenuItem"
        Me.CCDParametersToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CCDParametersToolStripMenuItem.Text = "CCD parameters"
        '
        'NINAToolStripMenuItem
        '
        Me.NINAToolStripMenuItem.Name = "NINAToolStripMenuItem"
        Me.NINAToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.NINAToolStripMenuItem.Text = "N.I.N.A."
        '
        'MoreObjectsManuallyToolStripMenuItem
        '
        Me.MoreObjectsManuallyToolStripMenuItem.Name = "MoreObjectsManuallyToolStripMenuItem"
        Me.MoreObjectsManuallyToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.MoreObjectsManuallyToolStripMenuItem.Text = "More objects manually"
        '
        'ParkingStarsToolStripMenuItem
        '
        Me.ParkingStarsToolStripMenuItem.Name = "ParkingStarsToolStripMenuItem"
        Me.ParkingStarsToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ParkingStarsToolStripMenuItem.Text = "Parking stars"
        '
        'SelectObservatoryToolStripMenuItem
        '
        Me.SelectObservatoryToolStripMenuItem.Name = "SelectObservatoryToolStripMenuItem"
        Me.SelectObservatoryToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.SelectObservatoryToolStripMenuItem.Text = "Select observatory"
        '
        'TransmissionToolStripMenuItem
        '
        Me.TransmissionToolStripMenuItem.Name = "TransmissionToolStripMenuItem"
        Me.TransmissionToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.TransmissionToolStripMenuItem.Text = "Privacy"
        '
        'PreparationToolStripMenuItem
        '
        Me.PreparationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadingToolStripMenuItem, Me.ExecutePlanningToolStripMenuItem, Me.ExecuteSearchToolStripMenuItem})
        Me.PreparationToolStripMenuItem.Name = "PreparationToolStripMenuItem"
        Me.PreparationToolStripMenuItem.Size = New System.Drawing.Size(80, 20)
        Me.PreparationToolStripMenuItem.Text = "Preparation"
        '
        'LoadingToolStripMenuItem
        '
        Me.LoadingToolStripMenuItem.Name = "LoadingToolStripMenuItem"
        Me.LoadingToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.LoadingToolStripMenuItem.Text = "Loading files"
        '
        'ExecutePlanningToolStripMenuItem
        '
        Me.ExecutePlanningToolStripMenuItem.Name = "ExecutePlanningToolStripMenuItem"
        Me.ExecutePlanningToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ExecutePlanningToolStripMenuItem.Text = "Execute Planning"
        '
        'ExecuteSearchToolStripMenuItem
        '
        Me.ExecuteSearchToolStripMenuItem.Name = "ExecuteSearchToolStripMenuItem"
        Me.ExecuteSearchToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ExecuteSearchToolStripMenuItem.Text = "Execute Search"
        '
        'UtilitiesToolStripMenuItem
        '
        Me.UtilitiesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScreenshotsToolStripMenuItem, Me.UpdateChartToolStripMenuItem, Me.ToolStripMenuItem2})
        Me.UtilitiesToolStripMenuItem.Name = "UtilitiesToolStripMenuItem"
        Me.UtilitiesToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.UtilitiesToolStripMenuItem.Text = "Utilities"
        '
        'ScreenshotsToolStripMenuItem
        '
        Me.ScreenshotsToolStripMenuItem.Name = "ScreenshotsToolStripMenuItem"
        Me.ScreenshotsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ScreenshotsToolStripMenuItem.Text = "Screenshots"
        '
        'UpdateChartToolStripMenuItem
        '
        Me.UpdateChartToolStripMenuItem.Name = "UpdateChartToolStripMenuItem"
        Me.UpdateChartToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.UpdateChartToolStripMenuItem.Text = "Update Chart"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem2.Text = "NEO graphics"
        '
        'StatisticsToolStripMenuItem
        '
        Me.StatisticsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DailyObservationsToolStripMenuItem, Me.MonthlyToolStripMenuItem, Me.DiscoveryLocationsToolStripMenuItem, Me.AllObservationsToolStripMenuItem})
        Me.StatisticsToolStripMenuItem.Name = "StatisticsToolStripMenuItem"
        Me.StatisticsToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.StatisticsToolStripMenuItem.Text = "Statistics"
        '
        'DailyObservationsToolStripMenuItem
        '
        Me.DailyObservationsToolStripMenuItem.Name = "DailyObservationsToolStripMenuItem"
        Me.DailyObservationsToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.DailyObservationsToolStripMenuItem.Text = "Daily observations"
        '
        'MonthlyToolStripMenuItem
        '
        Me.MonthlyToolStripMenuItem.Name = "MonthlyToolStripMenuItem"
        Me.MonthlyToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.MonthlyToolStripMenuItem.Text = "Monthly"
        '
        'DiscoveryLocationsToolStripMenuItem
        '
        Me.DiscoveryLocationsToolStripMenuItem.Name = "DiscoveryLocationsToolStripMenuItem"
        Me.DiscoveryLocationsToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.DiscoveryLocationsToolStripMenuItem.Text = "Discovery Locations"
        '
        'AllObservationsToolStripMenuItem
        '
        Me.AllObservationsToolStripMenuItem.Name = "AllObservationsToolStripMenuItem"
        Me.AllObservationsToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AllObservationsToolStripMenuItem.Text = "All observations"
        '
        'UpdateToolStripMenuItem
        '
        Me.UpdateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdateToolStripMenuItem1, Me.ImpressumToolStripMenuItem})
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.UpdateToolStripMenuItem.Size = New System.Drawing.Size(88, 20)
        Me.UpdateToolStripMenuItem.Text = "Maintenance"
        '
        'UpdateToolStripMenuItem1
        '
        Me.UpdateToolStripMenuItem1.Name = "UpdateToolStripMenuItem1"
        Me.UpdateToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.UpdateToolStripMenuItem1.Text = "Update"
        '
        'ImpressumToolStripMenuItem
        '
        Me.ImpressumToolStripMenuItem.Name = "ImpressumToolStripMenuItem"
        Me.ImpressumToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.ImpressumToolStripMenuItem.Text = "Impressum"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLbl1, Me.StatusLblZeit, Me.StatusActObs})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 666)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1307, 22)
        Me.StatusStrip1.TabIndex = 1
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
        'Lbl_welcome
        '
        Me.Lbl_welcome.AutoSize = True
        Me.Lbl_welcome.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_welcome.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_welcome.Location = New System.Drawing.Point(147, 77)
        Me.Lbl_welcome.Name = "Lbl_welcome"
        Me.Lbl_welcome.Size = New System.Drawing.Size(1000, 248)
        Me.Lbl_welcome.TabIndex = 2
        Me.Lbl_welcome.Text = resources.GetString("Lbl_welcome.Text")
        Me.Lbl_welcome.Visible = False
        '
        'Lbl_hardware
        '
        Me.Lbl_hardware.AutoSize = True
        Me.Lbl_hardware.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_hardware.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_hardware.Location = New System.Drawing.Point(147, 117)
        Me.Lbl_hardware.Name = "Lbl_hardware"
        Me.Lbl_hardware.Size = New System.Drawing.Size(983, 310)
        Me.Lbl_hardware.TabIndex = 3
        Me.Lbl_hardware.Text = resources.GetString("Lbl_hardware.Text")
        Me.Lbl_hardware.Visible = False
        '
        'Lbl_impressum
        '
        Me.Lbl_impressum.AutoSize = True
        Me.Lbl_impressum.Location = New System.Drawing.Point(1256, 28)
        Me.Lbl_impressum.Name = "Lbl_impressum"
        Me.Lbl_impressum.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_impressum.TabIndex = 4
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.Transparent
        Me.Chart1.BackImageTransparentColor = System.Drawing.Color.Transparent
        Me.Chart1.BackSecondaryColor = System.Drawing.Color.Transparent
        Me.Chart1.BorderlineColor = System.Drawing.Color.Transparent
        Me.Chart1.BorderSkin.BackColor = System.Drawing.Color.Transparent
        Me.Chart1.BorderSkin.BackImageTransparentColor = System.Drawing.Color.Transparent
        Me.Chart1.BorderSkin.PageColor = System.Drawing.Color.Transparent
        ChartArea2.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea2)
        Legend2.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend2)
        Me.Chart1.Location = New System.Drawing.Point(114, 430)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Series2.ChartArea = "ChartArea1"
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.Chart1.Series.Add(Series2)
        Me.Chart1.Size = New System.Drawing.Size(1104, 189)
        Me.Chart1.TabIndex = 5
        Me.Chart1.Text = "Chart1"
        '
        'But_Print
        '
        Me.But_Print.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Print.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_Print.ForeColor = System.Drawing.SystemColors.Window
        Me.But_Print.Location = New System.Drawing.Point(1222, 0)
        Me.But_Print.Name = "But_Print"
        Me.But_Print.Size = New System.Drawing.Size(85, 23)
        Me.But_Print.TabIndex = 12
        Me.But_Print.Text = "Save Window"
        Me.But_Print.UseVisualStyleBackColor = False
        '
        'Lbl_camera
        '
        Me.Lbl_camera.AutoSize = True
        Me.Lbl_camera.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_camera.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_camera.Location = New System.Drawing.Point(26, 42)
        Me.Lbl_camera.Name = "Lbl_camera"
        Me.Lbl_camera.Size = New System.Drawing.Size(57, 20)
        Me.Lbl_camera.TabIndex = 13
        Me.Lbl_camera.Text = "Label1"
        '
        'But_Restart
        '
        Me.But_Restart.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.But_Restart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_Restart.Location = New System.Drawing.Point(1070, 0)
        Me.But_Restart.Name = "But_Restart"
        Me.But_Restart.Size = New System.Drawing.Size(133, 23)
        Me.But_Restart.TabIndex = 14
        Me.But_Restart.Text = "End and keep planning"
        Me.But_Restart.UseVisualStyleBackColor = False
        '
        'NEOPlanner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.C2020F3_200712_0338_2400_K87
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1307, 688)
        Me.Controls.Add(Me.But_Restart)
        Me.Controls.Add(Me.Lbl_camera)
        Me.Controls.Add(Me.But_Print)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.Lbl_impressum)
        Me.Controls.Add(Me.Lbl_hardware)
        Me.Controls.Add(Me.Lbl_welcome)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "NEOPlanner"
        Me.Text = "NEO Planner V4.5.0 May,24 2023)"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents SettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FolderAndFileStructureToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GEOSettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents PreparationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExecutePlanningToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatusLbl1 As ToolStripStatusLabel
    Friend WithEvents Lbl_welcome As Label
    Friend WithEvents StatusLblZeit As ToolStripStatusLabel
    Friend WithEvents StatusActObs As ToolStripStatusLabel
    Friend WithEvents SelectionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoadingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NoGoAreasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CommonRestrictionsToolStripMenuItem As ToolStripMenuItem
End Class
