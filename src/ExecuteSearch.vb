' Declares a Windows Forms form as a Partial class marked designer-generated. The Friend
' WithEvents fields are the form's controls: status strip labels, text boxes, check boxes, four
' list boxes, buttons, two picture boxes and a tooltip. The long run of Private Shared fields is
' typed storage of strings, integers, doubles, a single Long, booleans and DateTime values.
' Because these fields are Shared, their storage belongs to the type rather than to one form
' object. Values written while one instance is open stay in place for the next instance, and every
' instance open at the same time sees them. Apart from components and the control fields, only
' fehler and the three Public string fields are per-instance, and every field starts at its type
' default, since none has an initializer.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ExecuteSearch
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' StatusStrip1 and the status labels after it are declared WithEvents, so VB compiles each
    ''' into a property. That property's setter removes Handles-clause handlers from the old control
    ''' and attaches them to the new one. Replacing a control by plain assignment therefore keeps
    ''' its handlers wired, while setting the field to Nothing drops them.
    ''' </summary>
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents StatusLbl1 As ToolStripStatusLabel
    Friend WithEvents StatusLblZeit As ToolStripStatusLabel
    Friend WithEvents StatusActObs As ToolStripStatusLabel
    Friend WithEvents Lbl_lastexecute As Label
    Friend WithEvents Lbl_lastexe As Label
    Friend WithEvents Lbl_Explanations As Label
    Friend WithEvents But_explanations As Button
    Friend WithEvents Lbl_obs As Label
    Friend WithEvents Lbl_observatory As Label
    Friend WithEvents Lbl_obscode As Label
    Friend WithEvents ButClose As Button
    Friend WithEvents Siderialtime As TextBox
    Friend WithEvents Lbl_siderialtime As Label
    Friend WithEvents Lbl_CCDfield As Label
    ''' <summary>
    ''' Widthx, Heightx, Overlap, Rowsx and Columnsx give their values only as Text strings. CInt or
    ''' CDbl convert using the current culture and throw InvalidCastException on empty or
    ''' non-numeric text. Val reads only a leading number with a period as decimal separator, so
    ''' Val("12,5") is 12 and Val("") is 0.
    ''' </summary>
    Friend WithEvents Widthx As TextBox
    Friend WithEvents Lbl_CCDfield3 As Label
    Friend WithEvents Lbl_CCDfield2 As Label
    Friend WithEvents Heightx As TextBox
    Friend WithEvents Overlap As TextBox
    Friend WithEvents Lbl_Overlap As Label
    Friend WithEvents Lbl_Overlap2 As Label
    Friend WithEvents Lbl_rows2 As Label
    Friend WithEvents Rowsx As TextBox
    Friend WithEvents Lbl_rows As Label
    Friend WithEvents Lbl_columns2 As Label
    Friend WithEvents Columnsx As TextBox
    Friend WithEvents Lbl_columns As Label
    Friend WithEvents Lbl_mosaic As Label
    ''' <summary>
    ''' PictureBox1 and PictureBox2 each keep their own Image. Assigning a new Image to either does
    ''' not dispose the image it replaces.
    ''' </summary>
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Decz As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents RAz As TextBox
    Friend WithEvents Lbl_RaDec As Label
    Friend WithEvents Lbl_RaDec2 As Label
    ''' <summary>
    ''' A Button raises Click on a mouse release and on Enter or Space while it has focus.
    ''' PerformClick raises Click from code only when the button can be selected, which means it
    ''' must be visible and enabled.
    ''' </summary>
    Friend WithEvents But_Execute As Button
    Friend WithEvents Heightm As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Widthm As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Vmaglx As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents But_Print As Button
    ''' <summary>
    ''' The Checked state of the CheckBox_ controls is stored separately from the Shared Boolean
    ''' fields checkgalaxies, checkdesig, checkNS, checkEW, checkSF and checkRaDec. Nothing in these
    ''' declarations links the two, so each copy changes only where it is assigned.
    ''' </summary>
    Friend WithEvents CheckBox_galaxies As CheckBox
    Friend WithEvents CheckBox_NS As CheckBox
    Friend WithEvents Lbl_NS As Label
    ''' <summary>
    ''' ListBox1 through ListBox4 hold Items as Object. SelectedIndex is -1 when nothing is
    ''' selected, so indexing Items with it in that state throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents Lbl_nina As Label
    Friend WithEvents Lbl_starmap As Label
    Friend WithEvents Lbl_camera As Label
    Friend WithEvents Executestart As TextBox
    Friend WithEvents Lbl_executestart As Label
    Friend WithEvents Lbl_hhmm As Label
    Friend WithEvents Lbl_expt As Label
    Friend WithEvents exptime As TextBox
    Friend WithEvents Lbl_exptime As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents numimg As TextBox
    Friend WithEvents Lbl_anzimg As Label
    Friend WithEvents But_full As Button
    Friend WithEvents CheckBox_EW As CheckBox
    Friend WithEvents Lbl_FOV As Label
    Friend WithEvents SiderialtimeLT As TextBox
    Friend WithEvents Lbl_siderialtimeLT As Label
    Friend WithEvents Lbl_objtyp As Label
    Friend WithEvents Lbl_objekt As Label
    Friend WithEvents Lbl_objtrail As Label
    Friend WithEvents Lbl_U As Label
    Friend WithEvents Lbl_objPA As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Lbl_racenter As Label
    Friend WithEvents Lbl_DecCenter As Label
    Friend WithEvents Lbl_center As Label
    Friend WithEvents Lbl_dec As Label
    Friend WithEvents Lbl_startdate As Label
    Friend WithEvents Lbl_origin As Label
    Friend WithEvents Lbl_Search As Label
    Friend WithEvents Content As TextBox
    Friend WithEvents CheckBox_desig As CheckBox
    Friend WithEvents But_find As Button
    Friend WithEvents Lbl_exp1 As Label
    Friend WithEvents CheckBox_SF As CheckBox
    Friend WithEvents CheckBox_radec As CheckBox
    Friend WithEvents ListBox3 As ListBox
    ''' <summary>
    ''' One ToolTip component can carry a different text for each control through SetToolTip. It is
    ''' a component rather than a control, so it never appears in the form's Controls collection.
    ''' </summary>
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Lbl_hintPB As Label
    Friend WithEvents ListBox4 As ListBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Lbl_hintexe As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Lbl_infotext As Label
    Friend WithEvents Lbl_hint3 As Label
    Friend WithEvents Lbl_hint2 As Label
    Friend WithEvents Lbl_hint1 As Label

    ''' <summary>
    ''' Unlike the fields after it, fehler is an instance field, so each ExecuteSearch object has
    ''' its own copy. Declared with Dim at class level, it is Private. With no As clause and no
    ''' initializer, it is typed Object when Option Strict is Off, and it starts as Nothing.
    ''' </summary>
    Dim fehler
    ''' <summary>
    ''' The Shared fields start here. A Shared String starts as Nothing, which VB's = operator and
    ''' Len treat like an empty string, so Len(bstr) is 0 before any assignment. Calling a member
    ''' such as .Length or .Substring on it while it is Nothing throws NullReferenceException.
    ''' </summary>
    Private Shared bstr As String
    ''' <summary>
    ''' ladenfirst starts False. Being Shared, it keeps its last value when the form is closed and a
    ''' new instance is created, so a first-time test on it fires only once per run of the program.
    ''' </summary>
    Private Shared ladenfirst As Boolean
    Private Shared s12k As String
    Private Shared s12s As String
    Private Shared s10b As String
    Private Shared s10d As String
    Private Shared s2 As String
    Private Shared s2a As String
    Private Shared s2n As Integer
    Private Shared s2l As String
    Private Shared s2l1 As String
    Private Shared set80 As String
    Private Shared set160 As String
    Private Shared b As Integer
    Private Shared b1 As Integer
    Private Shared b2 As Double
    Private Shared b2m As Double
    Private Shared b3 As Integer
    Private Shared b4 As Integer
    Private Shared c As Integer
    Private Shared c1 As Integer
    Private Shared c2 As Integer
    Private Shared c3 As Integer
    Private Shared c4 As Integer
    Private Shared d As Integer
    Private Shared d1 As Integer
    Private Shared d2 As Double
    Private Shared d3 As Integer
    Private Shared d4 As Integer
    Private Shared dl As Integer
    Private Shared d1d As Double
    Private Shared d2d As Double
    Private Shared d3d As Double
    Private Shared d4d As Double
    Private Shared dnh As Integer
    Private Shared dnm As Integer
    Private Shared dns As Double
    Private Shared dnsnk As Integer
    Private Shared decsign2 As String
    Private Shared decnh2 As Integer
    Private Shared decnm2 As Integer
    Private Shared decns2 As Double
    Private Shared decnsnk2 As Integer
    Private Shared decvon As String
    Private Shared decbis As String
    Private Shared decvonn As Integer
    Private Shared decbisn As Integer
    Private Shared decposn As Integer
    Private Shared decxyz As Integer
    Private Shared dou As Double
    Private Shared dou2 As Double
    Private Shared e As Integer
    Private Shared e1 As Integer
    Private Shared e2 As Integer
    Private Shared e2x As Integer
    Private Shared e3 As Integer
    Private Shared e4 As Integer
    Private Shared e1d As Double
    Private Shared e2d As Double
    Private Shared e3d As Double
    Private Shared e4d As Double
    Private Shared f As Integer
    Private Shared f1 As Integer
    Private Shared f1d As Double
    Private Shared f2 As Double
    Private Shared f2m As Double
    Private Shared f2x As Integer
    Private Shared f2cos As Double
    Private Shared f3 As Integer
    Private Shared f4 As Integer
    Private Shared f8 As Integer
    Private Shared f9 As Integer
    Private Shared f81 As Integer
    Private Shared f83 As Integer
    Private Shared f84 As Integer
    Private Shared f85 As Integer
    Private Shared f89 As Integer
    Private Shared f91 As Integer
    Private Shared f91e As Integer
    Private Shared f91f As Integer
    Private Shared g As Integer
    Private Shared h As Integer
    Private Shared h1 As Integer
    Private Shared i As Integer
    Private Shared i1 As Integer
    Private Shared i2 As Integer
    Private Shared i3 As Integer
    Private Shared i4 As Integer
    Private Shared i9 As Integer
    Private Shared j As Integer
    Private Shared j5 As Integer
    Private Shared j6 As Integer
    Private Shared j9 As Integer
    Private Shared j91 As Integer
    Private Shared j91s As Integer
    Private Shared j91s2 As Integer
    Private Shared j91t As Integer
    Private Shared provref As String
    Private Shared kni As Integer
    Private Shared NGC_X As String
    Private Shared NGC_Xd As Double
    Private Shared NGC_Y As String
    Private Shared NGC_Yd As Double
    Private Shared NGC_PA As String
    ''' <summary>
    ''' Unlike the Double fields around them, NGC_PAn and NGC_PAn2 are Single and hold about seven
    ''' significant digits. Widening a Single into a Double keeps its binary rounding: 0.1F becomes
    ''' 0.100000001490116, so comparing such a value for equality with a Double literal 0.1 fails.
    ''' </summary>
    Private Shared NGC_PAn As Single
    Private Shared NGC_PAn2 As Single
    Private Shared Eli_Xd As Double
    Private Shared vmagxe As Integer
    Private Shared Eli_Yd As Double
    Private Shared vmagye As Integer
    Private Shared xkor As Integer
    Private Shared ykor As Integer
    Private Shared lae As Integer
    Private Shared lae2 As Integer
    Private Shared l9 As Integer
    Private Shared n As Integer
    Private Shared n1 As Integer
    Private Shared objzae As Integer
    Private Shared p1 As Double
    Private Shared p2 As Double
    Private Shared p3 As Double
    Private Shared p4 As Double
    Private Shared p5 As Double
    Private Shared p6 As Double
    Private Shared rc As Integer
    Private Shared rr As Integer
    Private Shared rcn As Integer
    Private Shared rrn As Integer
    Private Shared rrn2 As Integer
    Private Shared rcnd As Double
    Private Shared rrnd As Double
    Private Shared rrnd2 As Double
    Private Shared rcra As String
    Private Shared rrdec As String
    Private Shared rraum As Integer
    Private Shared rschritt As Double
    Private Shared rschritt2 As Double
    Private Shared rgerade As Double
    Private Shared t1f As Integer
    Private Shared vz As String
    Private Shared y As Integer
    Private Shared y1 As Integer
    Private Shared y2 As Integer
    Private Shared y2b As Integer
    Private Shared y2h As Integer
    Private Shared y2t As Integer
    Private Shared y2u As Integer
    Private Shared y3 As Integer
    Private Shared y4 As Integer
    Private Shared y5 As Integer
    Private Shared y6 As Integer
    Private Shared y61 As Integer
    Private Shared y7 As Integer
    Private Shared y8 As Integer
    Private Shared y9 As Integer
    Private Shared y91 As Integer
    Private Shared y92 As Integer
    Private Shared y93 As Integer
    Private Shared z1 As Integer
    Private Shared z9 As String
    Private Shared z50 As String
    Private Shared z100 As String
    Private Shared z130 As String
    Private Shared z225 As String
    Private Shared z226 As String
    Private Shared z227 As String
    Private Shared z300 As String
    Private Shared run As Integer
    Private Shared enterx As Integer
    ''' <summary>
    ''' prog is the only Long field and spans about ±9.2×10^18. A count that passes Integer's limit
    ''' of 2,147,483,647 fits here without an OverflowException.
    ''' </summary>
    Private Shared prog As Long
    Private Shared ordner As String
    Private Shared ordner1 As String
    Private Shared ordner2 As String
    Private Shared ordner3 As String
    Private Shared ordner4 As String
    Private Shared ordnerorch As String
    Private Shared ordneruploadfrom As String
    Private Shared ordners As String
    Private Shared ordnerset As String
    Private Shared ordnerarchiv As String
    Private Shared ordnerstar As String
    Private Shared s_dailyplanarchiv As String
    Private Shared latitude As String
    Private Shared hemisphere As String
    Private Shared s_starcat As String
    ''' <summary>
    ''' Unlike the surrounding Shared fields, these three are Public instance fields. Each
    ''' ExecuteSearch object carries its own values, and code outside the class can read or assign
    ''' them directly on that object, for example before the form is shown. They start as Nothing on
    ''' every new instance.
    ''' </summary>
    Public ordnerupload As String
    Public ordneruploadhttp As String
    Public aufruf As String
    Private Shared s_observ_done As String
    Private Shared s_selec_done As String
    Private Shared s_neocp_done As String
    Private Shared ladenerlaubt As String
    Private Shared hardware As String
    Private Shared hwlog As String
    Private Shared s_obslist As String
    Private Shared s_obscode As String
    Private Shared s_obsparm As String
    Private Shared s_obsactiv As String
    Private Shared s_obsselect As String
    Private Shared s_drive As String
    Private Shared s_basefolder As String
    Private Shared s_downast As String
    Private Shared s_downcomet As String
    Private Shared s_dailyplan As String
    Private Shared s_lastexecute As String
    Private Shared s_latitude As String
    Private Shared s_longitude As String
    Private Shared s_IPGeoKey As String
    Private Shared s_center As String
    Private Shared check_center As Boolean
    Private Shared twst5 As String
    Private Shared twst5ut As String
    Private Shared twst2 As String
    Private Shared twst2n As Integer
    Private Shared twrise5 As String
    Private Shared twrise5ut As String
    Private Shared twrise2 As String
    Private Shared twrise2n As Integer
    Private Shared twrisen As Integer
    Private Shared twrisens As String
    Private Shared solarnoon As String
    Private Shared midnight As String
    Private Shared midnightut As String
    Private Shared midnightut4 As String
    Private Shared midnightutn As Integer
    Private Shared ramidnight As String
    Private Shared ramidnight4 As String
    Private Shared transitut4 As String
    Private Shared transitut42 As String
    Private Shared transitut4n As Integer
    Private Shared offset As String
    Private Shared offsetn As Integer
    Private Shared ra As String
    Private Shared ran As Integer
    Private Shared rax4 As String
    Private Shared ra4xn As Integer
    Private Shared raxe4 As String
    Private Shared ra4xen As Integer
    Private Shared RaStd As String
    Private Shared RaMin As String
    Private Shared RaSek As String
    Private Shared rabezugn As Double
    Private Shared overlapn As Integer
    Private Shared ovl As Integer
    Private Shared klickend As String
    Private Shared objekt As String
    Private Shared objekttyp As String
    Private Shared objekttypn As Integer
    Private Shared objektse As String
    Private Shared vmags As String
    Private Shared vmagm As String
    Private Shared vmagn As Integer
    Private Shared vmagx As Integer
    Private Shared vmagy As Integer
    Private Shared posr As Integer
    Private Shared posr2 As Integer
    Private Shared posrs As String
    Private Shared posd As Integer
    Private Shared posd2 As Integer
    Private Shared posds As String
    Private Shared posranger As Integer
    Private Shared posranged As Integer
    Private Shared anzspalte As Integer
    Private Shared anzzeile As Integer
    Private Shared picboxw As Double
    Private Shared picboxwn As Integer
    Private Shared picboxwn2 As Integer
    Private Shared picboxhw500 As Double
    Private Shared picboxhnw500 As Integer
    Private Shared picboxhn2w500 As Integer
    Private Shared picboxhw As Double
    Private Shared picboxhnw As Integer
    Private Shared picboxhn2w As Integer
    Private Shared picboxhf As Double
    Private Shared picboxhnf As Integer
    Private Shared picboxhn2f As Integer
    ''' <summary>
    ''' When a Double is assigned to an Integer field such as heightn, VB rounds half to even, so
    ''' 2.5 becomes 2, 3.5 becomes 4 and 2.4999 becomes 2. With the default overflow checks, a value
    ''' beyond ±2,147,483,647 raises OverflowException instead of wrapping.
    ''' </summary>
    Private Shared heightn As Integer
    Private Shared heightp As Integer
    Private Shared heightp2 As Integer
    Private Shared heightpd As Double
    Private Shared widthn As Integer
    Private Shared widthp As Integer
    Private Shared widthp2 As Integer
    Private Shared widthpd As Double
    Private Shared widthpd0 As Double
    Private Shared fovwid As Double
    Private Shared fovwidn As Double
    Private Shared fovhei As Double
    Private Shared fovhein As Double
    Private Shared nordpold As Double
    Private Shared obenchip As Double
    Private Shared hd As Double
    Private Shared ad As Double
    Private Shared ramind As Double
    Private Shared radegd As Double
    Private Shared rowsn As Integer
    Private Shared rowsr As Integer
    Private Shared Columnsn As Integer
    Private Shared Columnsr As Integer
    Private Shared nummern As Integer
    Private Shared nummers As String
    Private Shared razn As Integer
    Private Shared raznh As Integer
    Private Shared raznm As Integer
    Private Shared razns As Integer
    Private Shared zonecenter As Integer
    Private Shared deczn As Integer
    Private Shared deczng As Integer
    Private Shared decznm As Integer
    Private Shared deczns As Integer
    Private Shared deczs As String
    Private Shared dectn As Integer
    Private Shared dects As String
    Private Shared raa As String
    Private Shared raan As Double
    Private Shared dec As String
    Private Shared decvz As String
    Private Shared decn As Double
    Private Shared decng As Integer
    Private Shared decnm As Integer
    Private Shared decns As Integer
    Private Shared decnsnk As Integer
    Private Shared RAsich As String
    Private Shared Decsich As String
    Private Shared sidra As String
    Private Shared sidran As Double
    Private Shared siddec As String
    Private Shared siddecn As Double
    Private Shared differ As Double
    Private Shared differl2 As Double
    Private Shared differr2 As Double
    Private Shared posran As Double
    Private Shared posran2 As Double
    Private Shared posrans As Integer
    Private Shared posransx As Integer
    Private Shared posransxs As Integer
    Private Shared posransxe As Integer
    Private Shared posdec As Double
    Private Shared posdec2 As Double
    Private Shared posdecs As Integer
    Private Shared posdecsx As Integer
    Private Shared posdecsxs As Integer
    Private Shared posdecsxe As Integer
    Private Shared localmittag As String
    Private Shared localmittagn As Integer
    Private Shared ut As String
    Private Shared utn As Integer
    Private Shared ras2 As String
    Private Shared ran2 As Integer
    Private Shared midut2 As String
    Private Shared midutn2 As Integer
    Private Shared midutn3 As Integer
    Private Shared midutn4 As Integer
    Private Shared midlocal As String
    Private Shared midutminute2 As String
    Private Shared midutminuten2 As Integer
    Private Shared mitternachtplus1tag As Integer
    Private Shared twst As String
    Private Shared twstn As Integer
    Private Shared twmi As String
    Private Shared twmin As Integer
    Private Shared twstunde As Integer
    Private Shared twstart As String
    Private Shared twend As String
    Private Shared twilightend As String
    Private Shared twilightendn As Integer
    Private Shared twilightstart As String
    Private Shared twilightstartn As Integer
    Private Shared twilightminend As String
    Private Shared twilightminendn As Integer
    Private Shared twilightminstart As String
    Private Shared twilightminstartn As Integer
    ''' <summary>
    ''' SerialA through SerialF, and ymd below, are DateTime fields that start at DateTime.MinValue.
    ''' Subtracting one from another yields a TimeSpan. Stepping below MinValue, for example by
    ''' adding a negative TimeSpan to an unassigned field, throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Shared SerialA As DateTime
    Private Shared SerialB As DateTime
    Private Shared SerialC As DateTime
    Private Shared SerialD As DateTime
    Private Shared SerialE As DateTime
    Private Shared SerialF As DateTime
    Private Shared ymd As DateTime
    Private Shared vgldat2 As String
    Private Shared radat As String
    Private Shared radat1 As String
    Private Shared radat2 As String
    Private Shared fordat As String
    Private Shared httpcode As String
    Private Shared sBuffer As String
    Private Shared sUrl As String
    Private Shared response As String
    Private Shared str1 As String
    Private Shared str2 As String
    Private Shared str3 As String
    Private Shared str4 As String
    Private Shared s_executestrt As String
    Private Shared s_exptime As String
    Private Shared s_numimg As String
    Private Shared s_executestart As String
    Private Shared s_startdatum As String
    Private Shared s_camera As String
    Private Shared s_cameran As Integer
    Private Shared camneu As Boolean
    Private Shared s_cam1 As String
    Private Shared s_cam2 As String
    Private Shared s_cam3 As String
    Private Shared s_cam4 As String
    Private Shared s_cam5 As String
    Private Shared fehler2 As Integer
    Private Shared sdummy As String
    Private Shared sdummy2 As String
    Private Shared sdummyx As String
    Private Shared sdummyy As String
    Private Shared link As String
    Private Shared linkobj As String
    Private Shared result As Integer
    ''' <summary>
    ''' The six check Booleans start False whatever Checked value the check boxes are given. Being
    ''' Shared, they keep the value last assigned when the form is reopened, even though the new
    ''' check box controls start afresh.
    ''' </summary>
    Private Shared checkgalaxies As Boolean
    Private Shared checkdesig As Boolean
    Private Shared checkNS As Boolean
    Private Shared checkEW As Boolean
    Private Shared checkSF As Boolean
    Private Shared checkRaDec As Boolean
    Private Shared longitude As String
    Private Shared longituden As Double
    Private Shared longitudenstern As Double
    Private Shared slew1 As String
    Private Shared slew2 As String
    Private Shared center1 As String
    Private Shared center2 As String
    Private Shared wait1 As String
    Private Shared wait2 As String
    Private Shared solve1 As String
    Private Shared solve2 As String
    Private Shared Autofocus1 As String
    Private Shared Autofocus2 As String
    Private Shared objnr As Integer
    Private Shared RANina As String
    Private Shared RANinan As Double
    Private Shared DecNina As String
    Private Shared DecNinan As Double
    Private Shared binning As String
    Private Shared feldname As String
    Private Shared feldnummer As Integer
    Private Shared num As Integer
    Private Shared id As Integer
    Private Shared z3 As String
    Private Shared z4 As String
    Private Shared zae As Integer
    Private Shared hemistop As String
    Private Shared s75 As String
    Private Shared S30 As String
    Private Shared objtrailn As Double
    Private Shared objPAn As Double
    Private Shared objU As String
    Private Shared ObjVmag As String
    Private Shared ObjVmagn As Double
    Private Shared sternbild As String
    Private Shared RAobjs As String
    Private Shared Decobjs As String
    Private Shared RAobje As String
    Private Shared Decobje As String
    Private Shared RAobjm As String
    Private Shared Decobjm As String
    Private Shared ObjVmag2 As String
    Private Shared ObjVmagn2 As Double
    Private Shared RAobjs2 As String
    Private Shared Decobjs2 As String
    Private Shared NGCICtyp As String
    Private Shared NGCICnummer As String
    Private Shared NGCICTYPE As String
    Private Shared NGCICCON As String
    Private Shared NGCICX As String
    Private Shared NGCICY As String
    Private Shared NGCICPA As String
    Private Shared NGCICPGC As String
    Private Shared NGCICID1 As String
    Private Shared NGCICID1_11 As String
    Private Shared const2 As String
    Private Shared ngcx2 As String
    Private Shared ngcy2 As String
    Private Shared ngcxPA2 As String
    Private Shared NGCICname As String
    Private Shared NGCRA As Integer
    Private Shared NGCDec As Integer
    Private Shared s_search As String
    ''' <summary>
    ''' fullscreen starts False. As a Shared field, it still holds the last value set when a later
    ''' instance of the form is opened, so a new window can begin with this flag True.
    ''' </summary>
    Private Shared fullscreen As Boolean
    Private Shared shn As Integer
    Private Shared shn2 As Double
    Private Shared wwn As Integer
    Private Shared lb1pos As Integer
    Private Shared lb2pos As Integer
    Private Shared faktord As Double
    Private Shared faktori As Integer
    Private Shared faktorsf As Double
    Private Shared breite As Integer
    Private Shared hoehe As Integer
    Private Shared pbx As Double
    ''' <summary>
    ''' tooltip is a plain String field. It is separate from the ToolTip1 component, whose
    ''' per-control texts are kept inside the component through SetToolTip.
    ''' </summary>
    Private Shared tooltip As String
    Private Shared listboxy As Boolean
    Private Shared laenge As Integer

End Class
