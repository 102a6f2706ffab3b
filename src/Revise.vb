' Declares a Windows Forms form whose constructor builds its controls and whose Dispose override
' releases the designer's component container. Most of the class is field declarations: many
' Shared arrays, strings, numbers, dates and Boolean flags, plus a set of Public per-instance
' strings and counters. Shared fields hold a single copy for the whole type, so every Revise
' instance reads and writes the same values, and those values persist after a form closes.
Imports System.ComponentModel
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports WinSCP

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Revise

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates and lays out the designer controls, so it has to run before any
    ''' code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True), not from the
            ' finalizer. It stays Nothing when the designer added no components, so the check
            ' avoids a NullReferenceException.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Unlike most fields below, Item belongs to each instance rather than being Shared.
    ''' </summary>
    Dim Item As ListViewItem
    ''' <summary>
    ''' A VB array declaration gives the upper bound, not the length. tset(1000) therefore holds
    ''' 1001 strings at indices 0 to 1000, and writing index 1001 throws IndexOutOfRangeException.
    ''' </summary>
    Shared tset(1000) As String
    Shared tsetd(1000) As String
    Shared a1(400) As String
    Shared b1(400) As String
    Shared c1(400) As String
    Shared c1d(400) As String
    Shared fixall(5000) As String
    Shared nc(400) As String
    Shared bo(400) As String
    ''' <summary>
    ''' Under the same rule, http(20000) has 20001 slots, while httpdef and httpend below have 51
    ''' each.
    ''' </summary>
    Shared http(20000) As String
    Shared httpdef(50) As String
    Shared httpend(50) As String
    Shared sun_set As String
    Shared end_civil As String
    Shared end_nautical As String
    Shared end_astronomical As String
    ''' <summary>
    ''' The DateTime fields default to DateTime.MinValue until assigned, so comparing against them
    ''' before assignment gives year-1 results.
    ''' </summary>
    Shared end_nau As DateTime
    Shared end_civ As DateTime
    Shared begin_astronomical As String
    Shared begin_nautical As String
    ''' <summary>
    ''' begin_civil has no As clause, so it is typed Object. Unlike the String fields around it, it
    ''' needs late binding or a cast when used.
    ''' </summary>
    Shared begin_civil
    Shared begin_nau As DateTime
    Shared begin_civ As DateTime
    Shared sun_rise As String
    Shared sun_transit As String
    Shared moon_set_phase As String
    Shared moon_set As String
    Shared moon_rise_phase As String
    Shared moon_rise As String
    Shared comet As String
    Shared objinf As Boolean
    Shared zx As String
    Shared s100 As String
    Shared Z1s As String
    Shared Z2 As String
    Shared z50 As String
    Shared z7 As String
    Shared bstr As String
    Shared mg1 As Double
    Shared mg1s As Double
    Shared mg2 As Double
    Shared ms1 As Double
    Shared ms2 As Double
    Shared mn1 As Double
    Shared mb1 As Double
    Shared mb2 As Double
    Shared mb3 As Double
    Shared i1 As Integer
    Shared i5 As Integer
    Shared i6 As Integer
    Shared i7 As Integer
    Shared j1 As Integer
    Shared n1 As Integer
    Shared n2 As Integer
    Shared n3 As Integer
    Shared succ As Integer
    Shared fail As Integer
    ''' <summary>
    ''' All of these Boolean flags start as False. Because they are Shared, a value set during one
    ''' use stays set for later uses until it is reset.
    ''' </summary>
    Shared ncfound As Boolean
    Shared ncChanged As Boolean
    Shared ncScore As Boolean
    Shared ncVmag As Boolean
    Shared ncUpdate As Boolean
    Shared ncNobs As Boolean
    Shared ncH As Boolean
    Shared ncNotSeen As Boolean
    Shared ncDel As Boolean
    Shared ncNew As Boolean
    Shared ncTarget As Boolean
    Shared s1a As String
    Shared s2 As String
    Shared s3 As String
    Shared s4 As String
    Shared s5 As String
    Shared s12 As String
    Shared stunde As String
    Shared minut As String
    Shared mid_dark As String
    Shared str4 As String
    Shared result As Integer
    Shared dark_timeast As String
    Shared dark_timenau As String
    Shared dark_timeciv As String
    Shared ephdetailactiv As Integer
    ''' <summary>
    ''' The Public fields are per instance, so the caller can fill them on a particular Revise
    ''' object before showing it.
    ''' </summary>
    Public startzeitx As String
    Public Objekt As String
    Public Objekttyp As String
    Public Posi As String
    Public sternbild As String
    Public obsdate As String
    Public timeUT As String
    Public timelocal As String
    Public idate As String
    Public slotstart As String
    Public slotend As String
    Public raexes As String
    Public decexes As String
    Public raexes2 As String
    Public decexes2 As String
    Public raexesm As String
    Public decexesm As String
    Public originx As String
    Public exptime As String
    Public numimages As String
    Public Objtrail As String
    Public ObjVmag As String
    Public ObjPA As String
    Public uncer As String
    Shared fordat3 As String
    Shared ephzaehler As Integer
    ''' <summary>
    ''' exeszaehler is a Public instance counter, while ephzaehler above is Shared. Each new form
    ''' starts its own exeszaehler at 0, but ephzaehler keeps counting across forms.
    ''' </summary>
    Public exeszaehler As Integer
    Shared objektanz As String
    Shared firstcall As Integer
    Shared t1 As String
    Shared setfile As String
    Shared s_obslist As String
    Shared s_obscode As String
    Shared s_obsparm As String
    Shared s_obsselect As String
    Shared s_drive As String
    Shared s_basefolder As String
    Shared s_downast As String
    Shared s_downcomet As String
    Shared s_downneo As String
    Shared s_downobs As String
    Shared s_dailyplan As String
    Shared s_dailyplanarchiv As String
    Shared s_executestart As String
    Shared s_startdatum As String
    Shared s_center As String
    Public objektname2 As String
    Shared datformat As String
    Shared oDate As Date
    Shared s_WAobjinf As String
    Shared s_WAobjdet As String
    Shared s_WAmthdet As String
    Shared s_WAmonthl As String
    Shared s_WAephdet As String
    Shared diffeast As String
    Shared diffeastn As Integer
    Shared nogowest As String
    Shared s_camera As String
    Shared s_cameran As Integer
    Shared s_groups As String
    Shared camneu As Boolean
    Shared s_cam1 As String
    Shared s_cam2 As String
    Shared s_cam3 As String
    Shared s_cam4 As String
    Shared s_cam5 As String
    Shared resccd As String
    Shared resccdn As Double
    Shared resccdnd As Double
    Shared resFWHM As String
    Shared resFWHMn As Double
    Shared useres As String
    ''' <summary>
    ''' Date fields start as 01/01/0001 until assigned.
    ''' </summary>
    Shared SerialA As Date
    Shared SerialC As Date
    Shared vgldat As String
    Shared minalt As String
    Shared minaltn As Integer
    Shared hemis As String
    Shared ordner1 As String
    Shared ordner2 As String
    Shared ordner4 As String
    Shared ordner5 As String
    Shared ordner7 As String
    Shared httpcode As String
    Shared sBuffer As String
    Shared response As String
    Shared vmagn2 As Integer
    Shared vmagn3 As Integer
    Public Anzahl2 As Integer
    Public objektname As String
    Public origin As String
    Public designation As String
    Public mpecfile As String
    Public ursprung As String
    Shared numgroups As String
    Shared numgroupsn As Double
    Shared numgroupsi As Integer
    Shared numgroups1 As Integer
    Shared s10 As String
    Shared diff As Integer
    Shared difflv As Integer
    Shared betrag As Integer
    ''' <summary>
    ''' fehler has no As clause, so it is an Object and holds Nothing until assigned.
    ''' </summary>
    Public fehler

End Class
