Partial Class NEOPlanner
    Inherits System.Windows.Forms.Form

    Friend WithEvents CCDParametersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UpdateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UpdateToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Lbl_hardware As Label
    Friend WithEvents ImpressumToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Lbl_impressum As Label
    Friend WithEvents StatisticsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents DailyObservationsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MonthlyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MoreObjectsManuallyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectObservatoryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UtilitiesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScreenshotsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Chart1 As DataVisualization.Charting.Chart
    Friend WithEvents UpdateChartToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents DiscoveryLocationsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NINAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents But_Print As Button
    Friend WithEvents ExecuteSearchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Lbl_camera As Label
    Friend WithEvents TransmissionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents But_Restart As Button
    Friend WithEvents ParkingStarsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AllObservationsToolStripMenuItem As ToolStripMenuItem
End Class
