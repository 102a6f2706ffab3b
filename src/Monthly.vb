' Declares the controls and the large body of working state for a Windows Forms window named
' Monthly, together with its construction and disposal. The controls sit in Friend WithEvents
' fields, so event handlers can attach through Handles clauses. They include a status strip with
' labels, a ListView, a MonthCalendar, a ComboBox, a CheckBox, buttons, labels and a
' BackgroundWorker. Most of the remaining fields are Private Shared, so their values belong to the
' class and are shared by every Monthly instance at once. The constructor must run
' InitializeComponent before any control field is used, and Dispose releases the component
' container before handing off to the base form.
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Monthly
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the components registered with the form that need disposal; it can be Nothing, which
    ''' is why Dispose checks it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are Friend WithEvents, any code in the same assembly can read or replace a
    ''' control reference. Assigning a new control to one of these fields detaches the Handles-bound
    ''' handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents StatusLbl1 As ToolStripStatusLabel
    Friend WithEvents StatusLblZeit As ToolStripStatusLabel
    Friend WithEvents StatusActObs As ToolStripStatusLabel
    Friend WithEvents Label2 As Label
    Friend WithEvents Lbl_tab As Label
    Friend WithEvents Lbl_selobs As Label
    Friend WithEvents ObsCodeSelect As TextBox
    Friend WithEvents Lbl_vgldat As Label
    Friend WithEvents Lbl_datum As Label
    Friend WithEvents Lbl_obs As Label
    Friend WithEvents Lbl_observatory As Label
    Friend WithEvents Lbl_obscode As Label
    ''' <summary>
    ''' Inside this class, the name ListView used in an expression refers to this field rather than
    ''' to the ListView type.
    ''' </summary>
    Friend WithEvents ListView As ListView
    Friend WithEvents MonthCalendar1 As MonthCalendar
    Friend WithEvents ButClose As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Lbl_jahr As Label
    Friend WithEvents Lbl_vgljahr As Label
    Friend WithEvents ComboBox1 As ComboBox
    ''' <summary>
    ''' The worker runs its DoWork handler on a thread-pool thread, so that handler must not touch
    ''' these controls directly. When the work is started from the UI thread, ProgressChanged and
    ''' RunWorkerCompleted are raised back on the UI thread.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents But_Print As Button
    Friend WithEvents But_explanations As Button
    Friend WithEvents Lbl_explanations As Label
    Friend WithEvents But_WA As Button
    Friend WithEvents CheckBox1 As CheckBox

    ''' <summary>
    ''' Each Private Shared field exists once per class, not once per window. Opening a second
    ''' Monthly form reuses and overwrites the same values, and they keep their values after a form
    ''' is closed and disposed. Until assigned, String fields are Nothing, numeric fields are 0,
    ''' Boolean fields are False and Date fields hold Date.MinValue.
    ''' </summary>
    Private Shared str1 As String
    Private Shared text1 As String
    Private Shared z50 As String
    Private Shared z120 As String
    Private Shared z225 As String
    Private Shared a As Integer
    Private Shared b As Integer
    Private Shared bstr As String
    Private Shared c As Integer
    Private Shared d As Integer
    Private Shared e As Integer
    Private Shared ea As Integer
    Private Shared e1 As Integer
    Private Shared e8 As Integer
    Private Shared e9 As Integer
    Private Shared f As Integer
    Private Shared g As Integer
    Private Shared g1 As Integer
    Private Shared h0 As Integer
    Private Shared h1 As Integer
    Private Shared h2 As Integer
    Private Shared h8 As Integer
    Private Shared h9 As Integer
    Private Shared k As Integer
    Private Shared kd As Integer
    Private Shared ke As Integer
    Private Shared kn As Integer
    Private Shared ndi As Integer
    Private Shared jahrndi As String
    Private Shared z1 As Integer
    Private Shared laenge As Integer
    Private Shared m As Integer
    Private Shared o As Integer
    Private Shared o1 As Integer
    Private Shared o2 As Integer
    Private Shared p As Integer
    Private Shared ra3 As String
    Private Shared ra3n As Integer
    Private Shared s1 As String
    Private Shared s4 As String
    Private Shared s4s As String
    Private Shared s4n As Integer
    Private Shared i As Integer
    Private Shared i1 As Integer
    Private Shared i2 As Integer
    Private Shared i3 As Integer
    Private Shared j1 As Integer
    Private Shared obj As String
    Private Shared objori As String
    Private Shared art As String
    Private Shared obs As String
    Private Shared obstext As String
    Private Shared mpec As String
    Private Shared mpecissued As String
    Private Shared betreff As String
    Private Shared betreffsich As String
    Private Shared zeit As String
    Private Shared zeitd As Double
    Private Shared zeitd1 As Double
    Private Shared zeitd2 As Double
    Private Shared zeitn As Integer
    Private Shared stunde As String
    Private Shared stunden As Integer
    Private Shared minute As String
    Private Shared minuten As Integer
    Private Shared ra As String
    Private Shared dec As String
    Private Shared vmag As String
    ''' <summary>
    ''' These Date fields start at Date.MinValue, so an unset one compares as earlier than any real
    ''' date.
    ''' </summary>
    Private Shared SerialA As Date
    Private Shared SerialB As Date
    Private Shared SerialC As Date
    Private Shared SerialD As Date
    Private Shared SerialZ As Date
    ''' <summary>
    ''' Being shared, einmal starts False only once per process, not each time a Monthly window is
    ''' created.
    ''' </summary>
    Private Shared einmal As Boolean
    Private Shared vgldat As String
    Private Shared vgldat2 As String
    Private Shared vgldat3 As String
    Private Shared vgldat4 As String
    Private Shared vgldatJJ As String
    Private Shared vgldatMM As String
    Private Shared tagex As Integer
    Private Shared maxtage As Integer
    Private Shared vgljahr As String
    Private Shared datselect As String
    Private Shared monat As Integer
    Private Shared jahr As Integer
    Private Shared monats As String
    Private Shared jahrs As String
    Private Shared monatstart As String
    Private Shared monatsende As String
    Private Shared jahrvon As Integer
    Private Shared jahrbis As Integer
    Private Shared datformat As String
    Private Shared comdat As String
    Private Shared komdat As String
    Private Shared kometmag As String
    Private Shared kometlastobs As String
    Private Shared kometlastdat As String
    Private Shared lastdat As String
    Private Shared moidn As Double
    Private Shared score As String
    Private Shared Hvalue As String
    Private Shared Hvaluen As Decimal
    Private Shared Hdurchn As Decimal
    Private Shared Hdurchi As Integer
    Private Shared Hdurchpot As Decimal
    ''' <summary>
    ''' Unlike the fields around it, Item is a private instance field, so each window keeps its own
    ''' ListViewItem reference; it starts as Nothing.
    ''' </summary>
    Private Item As System.Windows.Forms.ListViewItem
    Private Shared Objekt As String
    Private Shared Posi As String
    Private Shared K87 As String
    Private Shared obscodefound As Boolean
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
    Private Shared s_mpec As String
    Private Shared mpecx As Boolean
    Private Shared s_WArevise As String
    Private Shared s_WAobjinf As String
    Private Shared s_WAobjdet As String
    Private Shared s_WAmthdet As String
    Private Shared s_WAmonthl As String
    Private Shared s_WAephdet As String
    Private Shared WAheight As Integer
    Private Shared observatory As String
    Private Shared ordner As String
    Private Shared ordner1 As String
    Private Shared ordner2 As String
    Private Shared ordner3 As String
    Private Shared ordner4 As String
    Private Shared ordner5 As String
    Private Shared ordner7 As String
    Private Shared ordnerplanning As String
    Private Shared ordnerorch As String
    Private Shared ordnerset As String
    Private Shared ordnerwiki As String
    Private Shared ordnerarchiv As String
    ''' <summary>
    ''' These are public instance fields, so outside code can set them on one particular window, for
    ''' example before showing it. Each window keeps its own values, unlike the shared fields.
    ''' </summary>
    Public ordnerupload As String
    Public ordneruploadhttp As String
    Public aufruf As String
    Private Shared sUrl As String
    Private Shared link As String
    Private Shared response As String
    Private Shared erfolg As String
    Private Shared numvorl As String
    Private Shared numneo As String
    Private Shared tilde As String
    Private Shared tilde1 As String
    Private Shared tilde2 As String
    Private Shared tilde3 As String
    Private Shared tilde4 As String
    Private Shared tilden As Integer
    Private Shared tilde1n As Integer
    Private Shared tilde2n As Integer
    Private Shared tilde3n As Integer
    Private Shared tilde4n As Integer
    Private Shared objnum As Double
    Private Shared numkomet As String
    Private Shared numkometp As String
    Private Shared nummer As String
    Private Shared nummern As Integer
    Private Shared stern As String
    Private Shared lastaction As String
    Private Shared lesen As String
    Private Shared sortx As String
    Private Shared s10 As String
    Private Shared obscheck As String
    Private Shared obscheckn As String
    Private Shared obscheckc As String
    Private Shared obscheckd As String
    Private Shared obschecko As String
    Private Shared obscheckg As String
    Private Shared obschecks As String
    Private Shared obscheckns As String
    Private Shared obscheckcs As String
    Private Shared obscheckds As String
    Private Shared obscheckos As String
    Private Shared obscheckgs As String
    Private Shared landsich As String
    Private Shared landsum As Integer
    Private Shared landsumt As Integer
    Private Shared obscodesum As String
    Private Shared sternsum As Integer
    Private Shared mpecsum As Integer
    Private Shared mpecobjsum As Integer
    Private Shared neocpsum As Integer
    Private Shared neocpobjsum As Integer
    Private Shared newcometsum As Integer
    Private Shared newcometobjsum As Integer
    Private Shared dailiesum As Integer
    Private Shared dailieobjsum As Integer
    Private Shared cometsum As Integer
    Private Shared cometobjsum As Integer
    Private Shared observationsum As Integer
    Private Shared observationobjsum As Integer
    Private Shared cobscodesum As String
    Private Shared csternsum As Integer
    Private Shared cmpecsum As Integer
    Private Shared cmpecobjsum As Integer
    Private Shared cneocpsum As Integer
    Private Shared cneocpobjsum As Integer
    Private Shared cnewcometsum As Integer
    Private Shared cnewcometobjsum As Integer
    Private Shared cdailiesum As Integer
    Private Shared cdailieobjsum As Integer
    Private Shared ccometsum As Integer
    Private Shared ccometobjsum As Integer
    Private Shared cobservationsum As Integer
    Private Shared cobservationobjsum As Integer
    Private Shared newobs As String
    Private Shared comobs As String
    Private Shared landgrp As String
    Private Shared check_totals As Boolean
    Private Shared s_totals As String
    Private Shared sdummy As String
    Private Shared sdummy2 As String
    Private Shared stelle1 As String
    Private Shared anzeige As Integer
    Private Shared fehler As Integer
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
    ''' <summary>
    ''' Like ordnerupload, these three are public per-instance fields that the code creating the
    ''' window can fill in.
    ''' </summary>
    Public sternwarte As String
    Public monatpub As String
    Public jahrpub As String
    Private Shared neomembers As String
    ''' <summary>
    ''' A VB array declared with (1000) has upper bound 1000, so it holds 1001 elements at indices 0
    ''' through 1000. A loop from 0 To 1000 stays in range; index 1001 throws
    ''' IndexOutOfRangeException. Every shared array here is allocated once, when the class's shared
    ''' fields initialize. Their String elements start as Nothing and their Integer elements as 0.
    ''' </summary>
    Private Shared tset(1000) As String
    Private Shared tsetd(1000) As String
    ''' <summary>
    ''' obs1 has upper bound 10000, giving 10001 elements at indices 0 to 10000.
    ''' </summary>
    Private Shared obs1(10000) As String
    Private Shared obscodes(1000) As String
    Private Shared obscodes4(1000) As String
    Private Shared obscodes5(1000) As String
    Private Shared obscodessort(1000) As String
    Private Shared obscodessort2(1000) As String
    Private Shared obscodesland(1000) As String
    Private Shared obscodesflag(1000) As String
    Private Shared obscodespos(1000) As String
    Private Shared land(1000) As Integer
    Private Shared land4(1000) As String
    Private Shared landsort(1000) As String
    Private Shared landsort2(1000) As String
    Private Shared sterns(1000) As Integer
    Private Shared sterns4(1000) As String
    Private Shared sternssort(1000) As Integer
    Private Shared sternssort2(1000) As Integer
    Private Shared mpecs(1000) As Integer
    Private Shared mpecs4(1000) As String
    Private Shared mpecssort(1000) As Integer
    Private Shared mpecssort2(1000) As Integer
    Private Shared mpecsobj(1000) As Integer
    Private Shared mpecs4obj(1000) As String
    Private Shared mpecssortobj(1000) As Integer
    Private Shared mpecssort2obj(1000) As Integer
    ''' <summary>
    ''' This two-dimensional array has bounds 1000 and 10000, so it holds 1001 × 10001 = 10,011,001
    ''' reference slots. That is about 80 MB in a 64-bit process before any string is stored,
    ''' allocated when the shared fields initialize. neocpsobsobj and dailiesobsobj have the same
    ''' shape, so together the three reserve roughly 240 MB.
    ''' </summary>
    Private Shared mpecsobsobj(1000, 10000) As String
    ''' <summary>
    ''' The one-dimensional companion has 10001 elements, matching the second dimension of
    ''' mpecsobsobj.
    ''' </summary>
    Private Shared mpecsobsobjs(10000) As String
    Private Shared neocps(1000) As Integer
    Private Shared neocps4(1000) As String
    Private Shared neocpssort(1000) As Integer
    Private Shared neocpssort2(1000) As Integer
    Private Shared neocpsobj(1000) As Integer
    Private Shared neocps4obj(1000) As String
    Private Shared neocpssortobj(1000) As Integer
    Private Shared neocpssort2obj(1000) As Integer
    Private Shared neocpsobsobj(1000, 10000) As String
    Private Shared neocpsobsobjs(10000) As String
    Private Shared newcomets(1000) As Integer
    Private Shared newcomets4(1000) As String
    Private Shared newcometssort(1000) As Integer
    Private Shared newcometssort2(1000) As Integer
    Private Shared newcometsobj(1000) As Integer
    Private Shared newcomets4obj(1000) As String
    Private Shared newcometssortobj(1000) As Integer
    Private Shared newcometssort2obj(1000) As Integer
    ''' <summary>
    ''' newcometsobsobj and cometsobsobj use bounds 1000 by 1000. That gives 1001 × 1001 = 1,002,001
    ''' slots each, about 8 MB apiece in a 64-bit process.
    ''' </summary>
    Private Shared newcometsobsobj(1000, 1000) As String
    ''' <summary>
    ''' Sized 1001 elements, matching the second dimension of newcometsobsobj, whereas the mpecs,
    ''' neocps and dailies companions have 10001.
    ''' </summary>
    Private Shared newcometsobsobjs(1000) As String
    Private Shared dailies(1000) As Integer
    Private Shared dailies4(1000) As String
    Private Shared dailiessort(1000) As Integer
    Private Shared dailiessort2(1000) As Integer
    Private Shared dailiesobj(1000) As Integer
    Private Shared dailies4obj(1000) As String
    Private Shared dailiessortobj(1000) As Integer
    Private Shared dailiessort2obj(1000) As Integer
    Private Shared dailiesobsobj(1000, 10000) As String
    Private Shared dailiesobsobjs(10000) As String
    Private Shared comets(1000) As Integer
    Private Shared comets4(1000) As String
    Private Shared cometssort(1000) As Integer
    Private Shared cometssort2(1000) As Integer
    Private Shared cometsobj(1000) As Integer
    Private Shared comets4obj(1000) As String
    Private Shared cometssortobj(1000) As Integer
    Private Shared cometssort2obj(1000) As Integer
    Private Shared cometsobsobj(1000, 1000) As String
    Private Shared cometsobsobjs(1000) As String
    Private Shared observations(1000) As Integer
    Private Shared obs4(1000) As String
    Private Shared obssort(1000) As Integer
    Private Shared obssort2(1000) As Integer
    Private Shared observationsobj(1000) As Integer
    Private Shared obs4obj(1000) As String
    Private Shared obssortobj(1000) As Integer
    Private Shared obssort2obj(1000) As Integer
    ''' <summary>
    ''' obswiki has upper bound 20000, giving 20001 elements, the largest one-dimensional array
    ''' here.
    ''' </summary>
    Private Shared obswiki(20000) As String
    ''' <summary>
    ''' neodisc has upper bound 10000, giving 10001 elements.
    ''' </summary>
    Private Shared neodisc(10000) As String

    ''' <summary>
    ''' InitializeComponent has to run first; until it does, every control field is Nothing, and
    ''' touching one raises NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method rather than into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally guarantees that the base Form still receives its Dispose call even if
        ' disposing the container throws.
        Try
            ' When disposing is False the call comes from a finalizer, where other managed objects
            ' may already have been finalized, so the container is left untouched. The IsNot
            ' Nothing check covers a form whose container was never assigned.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container in turn disposes each component that was added to it.
                components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base Form apply the same managed versus finalizer
            ' distinction to its own handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
