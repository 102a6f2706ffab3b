' Main window of the planner: its menu and status-strip handlers open the program's other forms
' and then refresh the status strip with the active observatory code and the current time. Large
' shared and public arrays and strings declared here hold catalogue lines, twilight times and
' settings as class-level state, so they outlive any single handler. The Load handler sets
' restartx and trenn before handing over to the parameterless Main_Load. Two public Refresh
' methods let code on other threads trigger a reload by marshalling onto the UI thread first. Two
' menu entries act only when the active observatory code is K87.
Imports System
Imports System.Drawing.Printing
Imports System.IO
Imports System.Math
Imports System.Net.Sockets
Imports System.Net.WebRequestMethods
Imports WinSCP
Imports System.Security.Cryptography
Imports File = System.IO.File
Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class NEOPlanner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared arrays belong to the class, not to one form instance, so every NEOPlanner instance
    ''' sees the same contents; a declared bound n gives n+1 slots, indices 0 through n.
    ''' </summary>
    Private Shared tset(1000) As String
    Shared olst(20) As String
    Shared a2(50) As String
    Shared stat(3600) As Integer
    Shared staty(360) As String
    Shared statz(3600) As String
    Shared hard(10000) As String
    Shared hwl(10000) As String

    ''' <summary>
    ''' Instance arrays are allocated when the form is constructed, before InitializeComponent runs.
    ''' tyc alone has 1,060,001 string slots, so creating the form reserves several megabytes of
    ''' references even while every slot is still Nothing.
    ''' </summary>
    Public notes(10000) As String
    Public bsc5(3500) As String
    Public hip(120000) As String
    Public tyc(1060000) As String
    Public ngc(14000) As String

    ''' <summary>
    ''' Sun, twilight and moon event times are kept as text. begin_civil is typed Object, so
    ''' assignments to it are not limited to strings.
    ''' </summary>
    Public sun_set As String
    Public end_civil As String
    Public end_nautical As String
    Public end_astronomical As String
    Public begin_astronomical As String
    Public begin_nautical As String
    Public begin_civil As Object
    Public sun_rise As String
    Public sun_transit As String
    Public moon_set_phase As String
    Public moon_set As String
    Public moon_rise_phase As String
    Public moon_rise As String
    Public mid_dark As String
    Public dark_timeast As String
    Public dark_timenau As String
    Public dark_timeciv As String
    Public numjpl As Integer

    Shared localmittag As String
    Shared observatoryJPL As String
    Public neverdark As Boolean
    Shared z130 As String
    Shared monat2 As String
    Shared tag2 As String
    Shared q2 As Integer
    Shared q3 As Integer
    Shared y3 As Integer
    Shared y4 As Integer
    Shared run As Integer
    Public pfeil As String
    Shared stat160 As String

    Public y2n As Integer
    Public y2b As Integer
    Public y2h As Integer
    Public y2t As Integer
    Public y2ngc As Integer

    Shared ordner1 As String
    Shared ordner2 As String
    Shared ordner4 As String
    Shared ordner5 As String
    Shared ordner6 As String
    Shared set160 As String
    Shared s_observ_done As String
    Shared s_selec_done As String
    Shared s_neocp_done As String
    Shared s_obscode As String
    Shared s_obsparm As String
    Shared s_drive As String
    Shared s_basefolder As String
    Shared s_downast As String
    Shared s_downcomet As String
    Shared s_downneo As String
    Shared s_downobs As String
    Shared s_dailyplan As String
    Shared s_dailyplanarchiv As String
    Shared s_starcat As String
    Shared s_latitude As String
    Shared s_longitude As String
    Shared s_withnumbered As String
    Shared s_withownobjects As String
    Shared s_executestart As String
    Shared s_camera As String
    Shared s_cameran As Integer
    Shared camneu As Boolean
    Shared s_jpl As String
    Shared jplneu As Boolean

    Shared latitude As String
    Shared hemisphere As String
    Shared dl As String
    Shared du As String
    Shared dln As Integer
    Shared dun As Integer
    Shared s_cam1 As String
    Shared s_cam2 As String
    Shared s_cam3 As String
    Shared s_cam4 As String
    Shared s_cam5 As String
    Shared s_Audiofile As String

    Shared s_WArevise As String
    Shared s_WAobjinf As String
    Shared s_WAobjdet As String
    Shared s_WAmthdet As String
    Shared s_WAmonthl As String
    Shared s_WAephdet As String
    Shared s_WAobserv As String
    Shared s_WAshowchg As String
    Shared s_WAsortout As String
    Shared s_WArankin As String

    Shared httpcode As String
    Shared sBuffer As String

    Shared SerialA As Date
    Shared SerialB As Date
    Shared SerialC As Date
    Shared vgldat As String
    Shared vgldat2 As String
    Shared fordat As String
    Public raclette As String
    ''' <summary>
    ''' Set to a colon in the Load handler before Main_Load runs.
    ''' </summary>
    Shared trenn As String
    Public bogen As String
    Public muss As String
    Public haben As String
    Public beule As String
    Public bande As String
    Public spessart As String
    Public kimme As String
    Public clara As String
    Public paul As String
    Public lucas As String
    Public corona As String
    Public leberwurst As String
    Public blutwurst As String
    Public besserwisser As String
    Public senf As String
    Public ati As String
    Public basta As String
    Public spitze As String
    Public buggi As String
    Public susi As String
    Public tablette As String
    Public brause As String
    Public ordnerpapa As String
    Public hardware As String
    Public hwlog As String
    Public HardwareId As String
    Public ipadr As String
    Shared adaname As String
    Shared adadesc As String
    Shared adatype As String
    Public versionakt As String
    Public versionneu As String

    Private WANip As String
    Public pgmcount As Integer
    Public done As String
    Public hardok As Integer
    ''' <summary>
    ''' Declares two strings in one statement. neodisccall holds X only while
    ''' DiscoveryLocationsToolStripMenuItem_Click is running.
    ''' </summary>
    Public neodisccall, neomembers As String

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Builds the designer controls. The handlers below write to StatusActObs, StatusLblZeit and
    ''' menu items, so this must complete before any of them can fire.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub StatusStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles StatusStrip1.ItemClicked
        ' activobs is called before the label is written, so the text shows s_obsactiv as it
        ' stands after that call. Date.Now becomes text through implicit conversion in the current
        ' culture's format.
        Call activobs()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked
        Call activobs()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub FolderAndFileStructureToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FolderAndFileStructureToolStripMenuItem.Click
        ' Show opens the form modeless and returns at once, so the status update below runs
        ' immediately rather than after the user closes FileStructure.
        FileStructure.Show()
        Call activobs()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub GEOSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GEOSettingsToolStripMenuItem.Click
        GeoSettings.Show()
        Call activobs()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub SelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectionToolStripMenuItem.Click
        ObjectSelection.Show()
        Call activobs()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub LoadingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadingToolStripMenuItem.Click
        Loading.Show()
        Call activobs()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub NoGoAreasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NoGoAreasToolStripMenuItem.Click
        NoGoArea.Show()
        Call activobs()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub CommonRestrictionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CommonRestrictionsToolStripMenuItem.Click
        Common.Show()
        Call activobs()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub CCDParametersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CCDParametersToolStripMenuItem.Click
        CCDParameters.Show()
        Call activobs()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub NINAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NINAToolStripMenuItem.Click
        NINA.Show()
        Call activobs()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub MoreObjectsManuallyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoreObjectsManuallyToolStripMenuItem.Click
        MoreObjects.Show()
        Call activobs()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub ParkingStarsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParkingStarsToolStripMenuItem.Click
        Park.Show()
        Call activobs()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub SelectObservatoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectObservatoryToolStripMenuItem.Click
        obslist.Show()
        Call activobs()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
        ' Only this handler puts the cursor back to the default after opening its form.
        Cursor = Cursors.Default
    End Sub

    Private Sub ExecutePlanningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExecutePlanningToolStripMenuItem.Click
        ' Unlike the handlers above, this one and those that follow do not call activobs. They
        ' display s_obsactiv unchanged.
        Execute.Show()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub ExecuteSearchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExecuteSearchToolStripMenuItem.Click
        ExecuteSearch.Show()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub UpdateToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles UpdateToolStripMenuItem1.Click
        Updating.Show()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub AllObservationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllObservationsToolStripMenuItem.Click
        MPCAT_Details.Show()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub ImpressumToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpressumToolStripMenuItem.Click
        ' Opens the impressum page through Help.ShowHelp with Lbl_impressum as the parent control.
        ' No status update follows.
        Help.ShowHelp(Lbl_impressum, "https://www.observatory-site.example/impressum.htm")
    End Sub

    Private Sub DailyObservationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DailyObservationsToolStripMenuItem.Click
        Observations.Show()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub MonthlyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MonthlyToolStripMenuItem.Click
        Monthly.Show()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub ScreenshotsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ScreenshotsToolStripMenuItem.Click
        Screenshot.Show()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    Private Sub UpdateChartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateChartToolStripMenuItem.Click
        ' Opens the chart form only when the active observatory code equals K87. For any other
        ' code the click does nothing, and the status strip is left as it was.
        If s_obsactiv = "K87" Then
            MPECStat.Show()
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ' The same K87 gate as the chart entry applies here. The platform form stays closed for
        ' every other observatory code.
        If s_obsactiv = "K87" Then
            NEOgraphicalplatform.Show()
        End If
    End Sub

    Private Sub DiscoveryLocationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DiscoveryLocationsToolStripMenuItem.Click
        ' The flag is raised before the platform form is refreshed or shown, so anything reading
        ' neodisccall during that call sees X.
        neodisccall = "X"
        ' AndAlso keeps Visible from being read on a disposed form. If the platform form is
        ' already on screen it is refreshed in place; otherwise Show opens it.
        If Not NEOgraphicalplatform.IsDisposed AndAlso NEOgraphicalplatform.Visible Then
            NEOgraphicalplatform.RefreshNEOgraphicalplatform()
        Else
            NEOgraphicalplatform.Show()
        End If
        ' Reset to a single space, not an empty string, once the refresh or show call returns.
        neodisccall = " "
    End Sub

    Private Sub TransmissionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TransmissionToolStripMenuItem.Click
        Privacy.Show()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
        StatusLblZeit.Text = Date.Now
    End Sub

    ''' <summary>
    ''' Can be called from any thread. Off the UI thread it re-invokes itself through Invoke, which
    ''' is synchronous, so the caller waits until loadsettings3 has run and the form has repainted
    ''' on the UI thread.
    ''' </summary>
    Public Sub RefreshNEOPlannerx()
        If Me.InvokeRequired Then
            Me.Invoke(Sub() RefreshNEOPlannerx())
        Else
            ' The cursor is reset after loadsettings3 returns, and Refresh forces an immediate
            ' repaint so the reloaded values appear at once.
            Call loadsettings3()
            Cursor = Cursors.Default
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Handler for the form's Load event. It shares its name with the parameterless Main_Load it
    ''' calls, and VB selects that overload by the empty argument list.
    ''' </summary>
    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' restartx and trenn are assigned first so Main_Load starts with both already set.
        restartx = False
        trenn = ":"
        Call Main_Load()
    End Sub

    ''' <summary>
    ''' Uses the same thread marshalling as RefreshNEOPlannerx, but runs main_load2 and neither
    ''' resets the cursor nor forces a repaint.
    ''' </summary>
    Public Sub RefreshNEOPlanner()
        If Me.InvokeRequired Then
            Me.Invoke(Sub() RefreshNEOPlanner())
        Else
            Call main_load2()
        End If
    End Sub
End Class
