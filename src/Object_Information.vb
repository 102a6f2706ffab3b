' Defines a Windows Forms window. Its constructor runs InitializeComponent, which fills the
' WithEvents control fields, and its Dispose override frees the designer's component container
' before the base form cleans up. Every field except the controls, components, Item, Item1 and the
' four Public fields is Shared. Those Shared fields and fixed-size arrays therefore hold one set
' of values for the whole program: every open instance of this form reads and writes the same
' values, and whatever one instance leaves behind is still there when the next instance runs.
' Imports System.IO.Path lets the shared members of Path be called without the Path prefix.
Imports System.Data.SqlClient
Imports Newtonsoft.Json.Linq
Imports System.IO.Path

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Object_Information
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' window handle and child controls are still released.
        Try
            ' When disposing is False, the call comes from finalization and other managed objects
            ' must not be touched. components stays Nothing when no designer component needed a
            ' container, so the check avoids a NullReferenceException.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form releases its handle and disposes the child controls in its Controls
            ' collection, so these fields need no disposal of their own.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls with Handles clauses. If a field is assigned
    ''' a different control, that binding moves to the new control.
    ''' </summary>
    Friend WithEvents Lbl_obs As Label
    Friend WithEvents Lbl_observatory As Label
    Friend WithEvents Lbl_obscode As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents StatusLbl1 As ToolStripStatusLabel
    Friend WithEvents StatusLblZeit As ToolStripStatusLabel
    Friend WithEvents StatusActObs As ToolStripStatusLabel
    ''' <summary>
    ''' Two ListView fields exist, ListView and ListView1. Each list holds its own items, so
    ''' anything that fills or reads a list must name the right field.
    ''' </summary>
    Friend WithEvents ListView As ListView
    Friend WithEvents Lbl_startdatum As Label
    Friend WithEvents Startzeit As TextBox
    Friend WithEvents ButClose As Button
    Friend WithEvents Lbl_siderialtime As Label
    Friend WithEvents Siderialtime As TextBox
    Friend WithEvents Lbl_observationslotstart As Label
    Friend WithEvents Lbl_observationslotend As Label
    Friend WithEvents observationslotstart As TextBox
    Friend WithEvents observationslotend As TextBox
    Friend WithEvents Lbl_earth_1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Lbl_flyby_1 As Label
    ''' <summary>
    ''' The two PrintDialog and PrintDocument pairs are independent, so each document keeps its own
    ''' printer settings and PrintPage handling.
    ''' </summary>
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents PrintDialog2 As PrintDialog
    Friend WithEvents PrintDocument2 As Printing.PrintDocument
    Friend WithEvents But_Print As System.Windows.Forms.Button
    Friend WithEvents But_explanations As Button
    Friend WithEvents Lbl_explantions As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents But_WA As Button
    Friend WithEvents Lbl_lastobs As Label
    Friend WithEvents But_MOID As Button
    Friend WithEvents Lbl_lastobs_red As Label
    Friend WithEvents Lbl_earth_blue As Label
    Friend WithEvents Lbl_earth_2 As Label
    Friend WithEvents Lbl_earth_green As Label
    Friend WithEvents Lbl_earth_3 As Label
    Friend WithEvents Lbl_earth_darkred As Label
    Friend WithEvents Lbl_flyby_blueviolet As Label
    Friend WithEvents Lbl_flyby_2 As Label
    Friend WithEvents Lbl_flyby_green As Label
    Friend WithEvents Lbl_flyby_3 As Label
    Friend WithEvents Lbl_flyby_orangered As Label
    Friend WithEvents Lbl_earth_red As Label
    Friend WithEvents Lbl_earth_4 As Label
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents Lbl_or As Label
    Friend WithEvents Lbl_origin As Label
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents But_orbit As Button
    Friend WithEvents ListView1 As ListView
    Friend WithEvents txtRow As Label
    Friend WithEvents txtColumn As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Lbl_earth_6 As Label
    Friend WithEvents Lbl_earth_pink As Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' These Shared strings start as Nothing rather than an empty string. Concatenation treats
    ''' Nothing as empty, but calling a String method on one before it is assigned throws a
    ''' NullReferenceException.
    ''' </summary>
    Private Shared z2 As String
    Private Shared z50 As String
    Private Shared z120 As String
    Private Shared z225 As String
    Private Shared zesar As String
    Private Shared zesau As String
    Private Shared zesao As String
    Private Shared z300 As String

    ''' <summary>
    ''' Shared integers start at 0 only once per program run. A second instance of the form sees
    ''' whatever values the last instance left, so any counter a run depends on must be reset
    ''' explicitly.
    ''' </summary>
    Private Shared a As Integer
    Private Shared b As Integer
    Private Shared b9 As Integer
    Private Shared bstr As String
    Private Shared bstr1 As String
    Private Shared c As Integer
    Private Shared d As Integer
    Private Shared d7 As Integer
    Private Shared d8 As Integer
    Private Shared d9 As Integer
    Private Shared d7c As Integer
    Private Shared d8c As Integer
    Private Shared d9c As Integer
    Private Shared d9f As Integer
    Private Shared dor As Integer
    Private Shared e As Integer
    Private Shared ea As Integer
    Private Shared e1 As Integer
    Private Shared esar As Integer
    Private Shared esau As Integer
    Private Shared esao As Integer
    Private Shared cado As Integer
    Private Shared e9 As Integer
    Private Shared f As Integer
    Private Shared g As Integer
    Private Shared g1 As Integer
    Private Shared k As Integer
    Private Shared kd As Integer
    Private Shared ke As Integer
    Private Shared kn As Integer
    Private Shared m As Integer
    Private Shared oc As Integer
    Private Shared ox As Integer
    Private Shared kmn As Integer
    ''' <summary>
    ''' kmd is the only Double in this block of integers, so assigning it to one of its Integer
    ''' neighbours rounds the value, with halves going to the even number: 2.5 becomes 2 and 3.5
    ''' becomes 4.
    ''' </summary>
    Private Shared kmd As Double
    Private Shared ir As Integer
    Private Shared ic As Integer
    Private Shared ic2 As Integer
    Private Shared i As Integer
    Private Shared i1 As Integer
    Private Shared i2 As Integer
    Private Shared i3 As Integer
    Private Shared i4 As Integer
    Private Shared i5 As Integer
    Private Shared i6 As Integer
    Private Shared i4sich As Integer
    Private Shared j As Integer
    Private Shared j1 As Integer
    Private Shared j2 As Integer
    Private Shared j3 As Integer
    Private Shared n1 As Integer
    Private Shared n2 As Integer
    Private Shared n3 As Integer
    Private Shared succ As Integer
    Private Shared fail As Integer
    Private Shared z As Integer
    Private Shared z1 As Integer
    Private Shared obj As String
    Private Shared objesa As String
    Private Shared klasse As String
    Private Shared text1 As String
    Private Shared text2 As String
    Private Shared farbe As String
    Private Shared obs As String
    Private Shared obstext As String
    Private Shared uncer As String
    ''' <summary>
    ''' These flags start False and keep their last value across instances, just like the other
    ''' Shared fields.
    ''' </summary>
    Private Shared neocpchk As Boolean
    Private Shared ncfound As Boolean
    Private Shared ncChanged As Boolean
    Private Shared ncScore As Boolean
    Private Shared ncVmag As Boolean
    Private Shared ncUpdate As Boolean
    Private Shared ncNobs As Boolean
    Private Shared ncH As Boolean
    Private Shared ncNotSeen As Boolean
    Private Shared ncDel As Boolean
    Private Shared ncNew As Boolean
    Private Shared ncTarget As Boolean
    ''' <summary>
    ''' An unassigned Date holds Date.MinValue, and comparing it with a real date always orders it
    ''' first.
    ''' </summary>
    Private Shared SerialA As Date
    Private Shared SerialB As Date
    Private Shared SerialC As Date
    Private Shared SerialD As Date
    Private Shared SerialX As Date
    Private Shared odate As Date
    Private Shared datformat As String
    Private Shared vgldat As String
    Private Shared vgldat2 As String
    Private Shared vgldat3 As String
    Private Shared vgldat4 As String
    Private Shared comdat As String
    Private Shared komdat As String
    Private Shared kometmag As String
    Private Shared kometlastobs As String
    Private Shared kometlastdat As String
    Private Shared kometclass As String
    Private Shared lastdat As String
    Private Shared light As Boolean
    Private Shared moidn As Double
    Private Shared score As String
    Private Shared Hvalue As String
    ''' <summary>
    ''' Hvaluen, Hdurchn and Hdurchpot are Decimal, which stores base-10 fractions exactly. Mixing
    ''' them with Double values needs an explicit conversion, and CDec of a Double can lose digits.
    ''' </summary>
    Private Shared Hvaluen As Decimal
    Private Shared Hdurchn As Decimal
    Private Shared Hdurchi As Integer
    Private Shared Hdurchpot As Decimal
    Private Shared nomdist As String
    Private Shared nomdistn As Double
    Private Shared nomdistc As String
    Private Shared nomdistcn As Double
    Private Shared divisor As String
    Private Shared divisorn As Integer
    Private Shared closeAU As Double
    Private Shared closeAUs As String
    Private Shared closeAUcs As String
    Private Shared closeKM As Double
    Private Shared closeKMs As String
    Private Shared closeKMn As Integer
    Private Shared closeKMc As Double
    Private Shared closeKMcs As String
    Private Shared closeKMcn As Integer
    Private Shared TopoAU As String
    Private Shared TopoAUn As Double
    Private Shared TopoKM As String
    Private Shared TopoKMd As Double
    Private Shared TopoKMd2 As Double
    Private Shared TopoKMn As Integer
    Private Shared TopoLuna As String
    Private Shared TopoLunan As Integer
    Private Shared TopoLunad As Double
    Private Shared orbittext As String
    Private Shared priotext As String

    Private Shared TopocAU As String
    Private Shared TopocAUn As Double
    Private Shared TopocKM As String
    Private Shared TopocKMd As Double
    Private Shared TopocKMd2 As Double
    Private Shared TopocKMn As Integer
    Private Shared TopocLuna As String
    Private Shared TopocLunan As Integer
    Private Shared TopocLunad As Double
    Private Shared orbittextc As String
    Private Shared flybydate As String
    Private Shared flybydatec As String
    Private Shared flybyvgl As String
    Private Shared colorflag As String
    Private Shared colorflagc As String
    Private Shared colorflagr As String
    Private Shared colorflagu As String
    Private Shared moondist As String
    Private Shared moondistn As Double
    Private Shared moondistc As String
    Private Shared moondistcn As Double
    Private Shared jahr As String
    Private Shared jahrn As Integer
    Private Shared esafound As String
    ''' <summary>
    ''' Item and Item1 are per instance, not Shared. A ListViewItem can sit in only one ListView at
    ''' a time, and adding one that is already in a list throws ArgumentException.
    ''' </summary>
    Private Item As System.Windows.Forms.ListViewItem
    Private Item1 As System.Windows.Forms.ListViewItem
    Private Shared Objekt As String
    Private Shared Posi As String
    Private Shared K87 As String
    Private Shared t1 As String
    Private Shared setfile As String
    Private Shared set80 As String
    Private Shared set160 As String
    Private Shared s_obslist As String
    Private Shared s_obsactiv As String
    Private Shared s_obsselect As String
    Private Shared s_drive As String
    Private Shared s_basefolder As String
    Private Shared s_downast As String
    Private Shared s_downcomet As String
    Private Shared s_downneo As String
    Private Shared s_downobs As String
    Private Shared s_dailyplan As String
    Private Shared s_dailyplanarchiv As String
    Private Shared observatory As String
    Private Shared s_executestart As String
    Private Shared s_startdatum As String
    Private Shared s_WArevise As String
    Private Shared s_WAobjinf As String
    Private Shared s_WAobjdet As String
    Private Shared s_WAmthdet As String
    Private Shared s_WAmonthl As String
    Private Shared s_WAephdet As String
    Private Shared s_WAobserv As String
    Private Shared WAheight As Integer
    Private Shared ordner1 As String
    Private Shared ordner2 As String
    Private Shared ordner3 As String
    Private Shared ordner4 As String
    Private Shared ordner5 As String
    Private Shared ordner7 As String
    Private Shared ordnerplanning As String
    Private Shared ordnerorch As String
    Private Shared ordnerset As String
    Private Shared s1 As String
    Private Shared s10 As String
    Private Shared sdummy2 As String
    ''' <summary>
    ''' The Public instance fields can be read or set by code outside the class, unlike the Shared
    ''' state above them.
    ''' </summary>
    Public objektname As String
    Public objektname2 As String
    Public origin As String
    Private Shared laenge As Integer
    Private Shared httpcode As String
    Private Shared sBuffer As String
    Private Shared response As String
    Private Shared raclette As String
    Private Shared bogen As String
    Private Shared muss As String
    Private Shared haben As String
    Private Shared beule As String
    Private Shared bande As String
    Private Shared spessart As String
    Private Shared kimme As String
    Private Shared clara As String
    Private Shared paul As String
    Private Shared lucas As String
    Private Shared pfeil As String
    Private Shared corona As String
    Private Shared leberwurst As String
    Private Shared blutwurst As String
    Private Shared besserwisser As String
    Private Shared senf As String
    Private Shared ati As String
    Private Shared basta As String
    Private Shared spitze As String
    Private Shared hardware As String
    Private Shared hwlog As String
    Private Shared nWorkingWidth As Integer
    Private Shared nWorkingHeight As Integer
    Private Shared hoehe As String
    Private Shared hoehen As Integer
    Private Shared breite As String
    Private Shared breiten As Integer
    Private Shared minhoehe As String
    Private Shared minhoehen As Integer
    Private Shared neuehoehe As String
    Private Shared neuehoehen As Integer
    Private Shared diff As Integer
    Private Shared betrag As Integer
    Private Shared firstcall As Integer
    Public objinf As Boolean
    Private Shared neomembers As String
    ''' <summary>
    ''' A VB array bound is the highest index, so tset and tsetd each hold 1001 entries, indexed 0
    ''' to 1000. Index 1001 throws IndexOutOfRangeException.
    ''' </summary>
    Private Shared tset(1000) As String
    Private Shared tsetd(1000) As String
    ''' <summary>
    ''' a1 holds 401 entries. If scans index a1 up to and including MPCORB1, MPCORB1 must stay at
    ''' 400 or less.
    ''' </summary>
    Private Shared a1(400) As String
    ' The template's line count, the bound of every scan over a1.
    Private Shared MPCORB1 As Integer

    ''' <summary>
    ''' The delegate matches any parameterless Sub, so such a method can be wrapped and passed as a
    ''' value, for example to Control.Invoke.
    ''' </summary>
    Delegate Sub procedureAktObs()
    Private Shared b1(400) As String
    Private Shared c1(400) As String
    Private Shared d1(400) As String
    Private Shared k1(500) As String
    ''' <summary>
    ''' m1, m1c and fixall hold 5001 entries each, more than ten times the 401 of a1 through d1 and
    ''' nc. A loop that uses one array's bound must not index a smaller array with that same bound.
    ''' </summary>
    Private Shared m1(5000) As String
    Private Shared m1c(5000) As String
    Private Shared eu(500) As String
    Private Shared er(500) As String
    Private Shared eo(500) As String
    Private Shared co(100) As String
    Private Shared comobs(1000) As String
    Private Shared orbcl(100) As String
    Private Shared fixall(5000) As String
    Private Shared nc(400) As String
    Private Shared bo(400) As String
    ''' <summary>
    ''' http is the largest buffer at 20001 entries, while httpdef and httpend hold 51 each. An
    ''' index that runs over http cannot be reused directly on httpdef or httpend.
    ''' </summary>
    Private Shared http(20000) As String
    Private Shared httpdef(50) As String
    Private Shared httpend(50) As String
    ''' <summary>
    ''' xrow and xcolumn are Shared, so a row or column stored by one form instance is still present
    ''' in the next.
    ''' </summary>
    Private Shared xrow As Integer
    Private Shared xcolumn As Integer
    Private Shared httperlaubt As String

    ''' <summary>
    ''' InitializeComponent has to run first. Until it returns, every WithEvents control field is
    ''' Nothing, so any code added to this constructor that touches a control must come after the
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
