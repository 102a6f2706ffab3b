' Declares the controls and the class-level state of the Execute Windows Forms form. Every control
' is a Friend WithEvents field, so code in the same assembly can reach it and handlers in this
' class can bind to it with Handles clauses. Most other fields are Shared, so one copy serves
' every Execute instance and keeps its value after a form is closed. Apart from the controls and
' bgw, only fehler and s_center belong to each instance. Settings are mostly held as strings, with
' a few Integer, Double and Date fields beside them, and a BackgroundWorker lets work run off the
' UI thread.
Imports WinSCP
Imports Newtonsoft
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Execute
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a different control to one moves any
    ''' Handles-bound handlers to the new object and detaches them from the old one.
    ''' </summary>
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents StatusLbl1 As ToolStripStatusLabel
    Friend WithEvents StatusLblZeit As ToolStripStatusLabel
    Friend WithEvents StatusActObs As ToolStripStatusLabel
    Friend WithEvents But_Execute As Button
    Friend WithEvents Lbl_NeoPlannerInfo As Label
    Friend WithEvents NeoPlannerMap As WebBrowser
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Lbl_obs As Label
    Friend WithEvents Lbl_observatory As Label
    Friend WithEvents Lbl_obscode As Label
    Friend WithEvents ButClose As Button
    Friend WithEvents Withcomets As TextBox
    Friend WithEvents Lbl_Withcomets As Label
    Friend WithEvents Fromyear As TextBox
    Friend WithEvents Lbl_Neosfromyear As Label
    Friend WithEvents Toyear As TextBox
    Friend WithEvents Lbl_Toyear As Label
    Friend WithEvents But_Revise As Button
    Friend WithEvents Lbl_ExecuteInfo As Label
    Friend WithEvents Lbl_UpdateInfo As Label
    Friend WithEvents Lbl_warten As Label
    Friend WithEvents But_NEOCPCheck As Button
    Friend WithEvents Lbl_fromyear As Label
    Friend WithEvents Lbl_eg As Label
    Friend WithEvents Lbl_fromname As Label
    Friend WithEvents Lbl_toname As Label
    Friend WithEvents Lbl_eg2 As Label
    Friend WithEvents Lbl_toy As Label
    Friend WithEvents Withnumbered As TextBox
    Friend WithEvents Lbl_Withnumbered As Label
    Friend WithEvents Lbl_depending As Label
    Friend WithEvents Lbl_ownobjects As Label
    Friend WithEvents Withownobjects As TextBox
    Friend WithEvents Lbl_own As Label
    Friend WithEvents Lbl_withcometsx As Label
    Friend WithEvents Lbl_NEOcheckx As Label
    Friend WithEvents Executestart As TextBox
    Friend WithEvents Lbl_executestart As Label
    Friend WithEvents But_explanations As Button
    Friend WithEvents Lbl_Explanations As Label
    Friend WithEvents Lbl_vmagneoInfo As Label
    Friend WithEvents vmagneo As TextBox
    Friend WithEvents Lbl_vmagneo As Label
    Friend WithEvents Lbl_mfInfo As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents mf As TextBox
    Friend WithEvents Lbl_withneocp As Label
    Friend WithEvents vmagcomet As TextBox
    Friend WithEvents Vmaxnumbered As TextBox
    Friend WithEvents Lbl_lastexe As Label
    Friend WithEvents Lbl_lastexecute As Label
    Friend WithEvents But_sortout As Button
    Friend WithEvents Withneo As TextBox
    Friend WithEvents Withneocp As TextBox
    Friend WithEvents Lbl_camera As Label
    Friend WithEvents But_Print As Button
    Friend WithEvents But_selec As Button
    Friend WithEvents Vminnumbered As TextBox
    Friend WithEvents Lbl_to As Label
    Friend WithEvents vmagneofrom As TextBox
    Friend WithEvents Lbl_withMCA As Label
    Friend WithEvents VminMCA As TextBox
    Friend WithEvents VmaxMCA As TextBox
    Friend WithEvents WithMCA As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents NumMCA As TextBox
    Friend WithEvents Lbl_MCAnum As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents NumTJN As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents VminTJN As TextBox
    Friend WithEvents WithTJN As TextBox
    Friend WithEvents VmaxTJN As TextBox
    Friend WithEvents Lbl_withTJN As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents NumCEN As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents VminCEN As TextBox
    Friend WithEvents WithCEN As TextBox
    Friend WithEvents VmaxCEN As TextBox
    Friend WithEvents Lbl_withCEN As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents NumTNO As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents VminTNO As TextBox
    Friend WithEvents WithTNO As TextBox
    Friend WithEvents VmaxTNO As TextBox
    Friend WithEvents Lbl_withTNO As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents NumHYA As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents VminHYA As TextBox
    Friend WithEvents WithHYA As TextBox
    Friend WithEvents VmaxHYA As TextBox
    Friend WithEvents Lbl_withHYP As Label
    Friend WithEvents startdatum As TextBox
    Friend WithEvents Lbl_ors As Label
    Friend WithEvents Lbl_zeit As Label
    Friend WithEvents CheckBox_center As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Lbl_SB As Label
    Friend WithEvents Skybackground As Label
    Friend WithEvents Lbl_SB2 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Lbl_i1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Lbl_infotext As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Lbl_hintexe As Label
    Friend WithEvents Lbl_hintrevise As Label
    Friend WithEvents Lbl_neocp As Label
    Friend WithEvents Lbl_rejected As Label
    Friend WithEvents Lbl_hint1 As Label
    Friend WithEvents Lbl_hint2 As Label
    Friend WithEvents Lbl_hint3 As Label

    ''' <summary>
    ''' Dim at class level declares a Private instance field; with no As clause it is typed Object
    ''' under Option Strict Off, unlike the Shared Integer fehler2 further down.
    ''' </summary>
    Dim fehler
    Private Shared s12k As String
    Private Shared s12s As String
    Private Shared s10b As String
    Private Shared s10d As String
    ''' <summary>
    ''' In a VB declaration list the trailing As applies to every name, so SerialA, SerialB and
    ''' SerialC are all Date; the same rule makes every name on the later multi-name lines a String.
    ''' </summary>
    Private Shared SerialA, SerialB, SerialC As Date
    Private Shared vgldat2 As String
    Private Shared set80 As String
    Private Shared set160 As String
    ''' <summary>
    ''' These Integer fields are Shared, so every method and every Execute instance reads and writes
    ''' the same storage; each starts at 0, and a value left by one routine is still there when the
    ''' next one runs.
    ''' </summary>
    Private Shared c As Integer
    Private Shared g As Integer
    Private Shared h As Integer
    Private Shared i As Integer
    Private Shared i1 As Integer
    Private Shared i2 As Integer
    Private Shared i9 As Integer
    Private Shared J As Integer
    Private Shared n As Integer
    Private Shared y As Integer
    Private Shared z1 As Integer
    Private Shared z50 As String
    Private Shared z100 As String
    Private Shared z225 As String
    Private Shared run As Integer
    Private Shared enterx As Integer
    ''' <summary>
    ''' prog is a Long, so it can hold values beyond the Integer range of the fields above it.
    ''' </summary>
    Private Shared prog As Long

    ''' <summary>
    ''' The folder and s_ setting Strings are Shared and hold Nothing until something assigns them.
    ''' </summary>
    Private Shared ordner, ordner1, ordner2, ordner3, ordner4, ordnerorch, ordnerplanning, ordnerupload As String
    Private Shared ordneruploadfrom, ordnerarchiv, ordners, ordnerset, s_observ_done, s_selec_done As String
    Private Shared s_neocp_done As String
    Private Shared ladenerlaubt, corona, leberwurst, blutwurst, besserwisser, senf, ati, basta, spitze As String
    Private Shared hardware, hwlog As String
    Private Shared s_obslist, s_obscode, s_obsparm, s_obsactiv, s_obsselect As String
    Private Shared s_drive, s_basefolder, s_downast, s_downcomet, s_dailyplan, s_dailyplanarchiv, s_lastexecute As String
    Private Shared s_latitude, s_longitude, s_IPGeoKey As String

    'Einstellungen
    Private Shared s_withcomets, s_fromyear, s_toyear, s_withnumbered, s_Vmaxnumbered, s_Vminnumbered, s_withownobjects, s_executestart As String
    ''' <summary>
    ''' Each of the next five lines groups four String settings whose suffix matches the With, Vmin,
    ''' Vmax and Num TextBoxes above; because they are strings, any numeric comparison needs a
    ''' conversion first.
    ''' </summary>
    Private Shared s_startdatum As String
    Private Shared s_withMCA, s_VmaxMCA, s_VminMCA, s_NumMCA As String
    Private Shared s_withTJN, s_VmaxTJN, s_VminTJN, s_NumTJN As String
    Private Shared s_withCEN, s_VmaxCEN, s_VminCEN, s_NumCEN As String
    Private Shared s_withTNO, s_VmaxTNO, s_VminTNO, s_NumTNO As String
    Private Shared s_withHYA, s_VmaxHYA, s_VminHYA, s_NumHYA As String
    Private Shared s_camera As String
    Private Shared s_cameran As Integer
    Private Shared camneu As Boolean
    Private Shared s_cam1, s_cam2, s_cam3, s_cam4, s_cam5, s_binning As String
    Private Shared s_resccd, s_resFWHM, s_useres, s_skybackground As String
    ''' <summary>
    ''' SBack, vmagneon and vmagneofromn are the only Double fields, while the settings beside them,
    ''' such as s_skybackground, s_vmagneo and s_vmagneofrom, are Strings.
    ''' </summary>
    Private Shared SBack As Double
    Private Shared s_maxbel, s_downloadtime, s_numgroups, s_groups, s_swingtime, s_waittime, s_autofocustime As String
    Private Shared s_withneocp, s_mf, s_withneo, s_vmagneo, s_vmagneofrom, s_vmagcomet As String
    Private Shared vmagneon, vmagneofromn As Double
    ''' <summary>
    ''' s_center is Public and not Shared, so each Execute instance has its own copy, reachable
    ''' through a form reference; check_center on the next line is Shared across all instances.
    ''' </summary>
    Public s_center As String
    Private Shared check_center As Boolean
    ''' <summary>
    ''' These Shared working fields keep their last contents between calls, so a routine that reads
    ''' one before assigning it sees whatever an earlier routine or form instance left there.
    ''' </summary>
    Private Shared pfeil, httpcode, sBuffer, sUrl As String
    Private Shared response As String
    Private Shared str1, str2, str3, str4 As String
    Private Shared fehler2 As Integer
    Private Shared sdummy As String
    Private Shared link, linkobj As String
    Private Shared result As Integer
    Private Shared raclette, bogen, muss, haben, beule, bande, spessart, kimme, clara, paul, lucas As String
    ''' <summary>
    ''' The Shared Boolean flags start as False, and laenge and lae start at 0.
    ''' </summary>
    Private Shared wiederholung As Boolean
    Private Shared tooltip As String
    Private Shared listboxy As Boolean
    Private Shared laenge, lae As Integer
    ''' <summary>
    ''' bgw is a per-instance WithEvents field, so its DoWork, ProgressChanged and
    ''' RunWorkerCompleted handlers can be attached with Handles. DoWork runs on a thread-pool
    ''' thread, so the controls above should be updated from ProgressChanged or RunWorkerCompleted.
    ''' Those two events are raised on the UI thread when the worker is started from it.
    ''' </summary>
    Friend WithEvents bgw As BackgroundWorker

End Class
