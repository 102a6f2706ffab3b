' Declares the controls of a Windows Forms window, plus a block of Shared fields holding folder
' paths, location and time offsets, observatory and camera choices, dates and counters. The
' controls are WithEvents fields, so any handler that names one of them in a Handles clause is
' attached when the field is assigned and detached when it is replaced. The input text boxes come
' in four numbered copies each for the slew, wait, solve, center and autofocus settings,
' surrounded by descriptive labels. Because the other fields are Shared, one copy serves every
' instance of the form and keeps its value for the life of the process.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.Odbc
Imports WinSCP
Imports Newtonsoft.Json
Imports System.ComponentModel



<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class NINA
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents StatusLbl1 As ToolStripStatusLabel
    Friend WithEvents StatusLblZeit As ToolStripStatusLabel
    Friend WithEvents StatusActObs As ToolStripStatusLabel
    Friend WithEvents But_Print As Button
    Friend WithEvents Lbl_explanations As Label
    Friend WithEvents But_explanations As Button
    Friend WithEvents Lbl_obs As Label
    Friend WithEvents Lbl_observatory As Label
    Friend WithEvents Lbl_obscode As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Lbl_version As Label
    ''' <summary>
    ''' Binning is a free-text TextBox rather than a numeric control, so whatever is typed there
    ''' reaches the code as a String and has to be converted before any arithmetic.
    ''' </summary>
    Friend WithEvents Binning As TextBox
    Friend WithEvents Lbl_Binning As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents ButClose As Button
    Friend WithEvents Bot_schreiben_selection As Button
    Friend WithEvents Lbl_json As Label
    Friend WithEvents Lbl_slew As Label
    Friend WithEvents Lbl_Wait As Label
    Friend WithEvents Lbl_Solve As Label
    ''' <summary>
    ''' The Slew, Wait, Solve, Center and Autofocus boxes are TextBox controls as well, so each of
    ''' their twenty values (five settings times four copies) arrives as a String.
    ''' </summary>
    Friend WithEvents Slew1 As TextBox
    Friend WithEvents Lbl_SlewInfo As Label
    Friend WithEvents Lbl_SlewInfo2 As Label
    Friend WithEvents Lbl_WaitInfo2 As Label
    Friend WithEvents Lbl_WaitInfo As Label
    Friend WithEvents Wait1 As TextBox
    Friend WithEvents Lbl_SolveInfo2 As Label
    Friend WithEvents Lbl_SolveInfo As Label
    Friend WithEvents Solve1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Solve2 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Wait2 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Slew2 As TextBox
    Friend WithEvents Lbl_sequences As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Center2 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Center1 As TextBox
    Friend WithEvents Lbl_center As Label
    Friend WithEvents Lbl_zero As Label
    Friend WithEvents Lbl_start As Label
    Friend WithEvents Lbl_start2 As Label
    Friend WithEvents Lbl_BinningInfo As Label
    Friend WithEvents Lbl_camera As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Center4 As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Center3 As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Solve4 As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Wait4 As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Slew4 As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Solve3 As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Wait3 As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Slew3 As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Autofocus2 As TextBox
    Friend WithEvents Lbl_AutofokusInfo2 As Label
    Friend WithEvents Lbl_AutofokusInfo As Label
    Friend WithEvents Autofocus1 As TextBox
    Friend WithEvents Lbl_Autofokus As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Autofocus4 As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Autofocus3 As TextBox
    Friend WithEvents Label41 As Label
    ''' <summary>
    ''' ToolTip1 is a component rather than a visible control; tooltip texts are registered on it
    ''' per control, not stored on the controls themselves.
    ''' </summary>
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Lbl_hint3 As Label
    Friend WithEvents Lbl_hint2 As Label
    Friend WithEvents Lbl_hint1 As Label
    Friend WithEvents ListBox4 As ListBox

    ''' <summary>
    ''' Shared fields start at their type defaults until something assigns them: String fields are
    ''' Nothing, Integer fields are 0 and Boolean fields are False.
    ''' </summary>
    Private Shared set80 As String
    Private Shared set160 As String
    Private Shared ipt300 As String
    Private Shared z50 As String
    Private Shared lae As Integer
    Private Shared listboxy As Boolean
    Private Shared laenge As Integer
    ''' <summary>
    ''' i and y are Shared, so using them as loop counters means every method and every form
    ''' instance that uses these names shares the same two counters.
    ''' </summary>
    Private Shared i As Integer
    Private Shared y As Integer
    Private Shared z1 As Integer
    Private Shared z2 As Integer
    Private Shared enterx As Integer
    Private Shared lR As Integer
    Private Shared result As Integer
    Private Shared ordner As String
    Private Shared ordner1 As String
    Private Shared ordner2 As String
    Private Shared ordner3 As String
    Private Shared ordnerset As String
    Private Shared ordnerupload As String
    Private Shared ordnerarchiv As String
    Private Shared s_dailyplanarchiv As String
    Private Shared s_drive As String
    Private Shared s_basefolder As String
    Private Shared s_downast As String
    Private Shared s_latitude As String
    Private Shared s_longitude As String
    Private Shared s_IPGeoKey As String
    Private Shared s_solarnoon As String
    Private Shared s_offsetut As String
    ''' <summary>
    ''' i_offsetut is an Integer kept apart from the String s_offsetut, and nothing in these
    ''' declarations links the two, so assigning one leaves the other unchanged.
    ''' </summary>
    Private Shared i_offsetut As Integer
    Private Shared s_obslist As String
    Private Shared s_obsselect As String
    Private Shared s_obsactiv As String
    Private Shared checkobs As Boolean

    Private Shared s_binning As String
    Private Shared checkautofokus As Boolean
    Private Shared s_camera As String
    Private Shared s_cameran As Integer
    Private Shared camneu As Boolean
    ''' <summary>
    ''' The five camera strings are separate fields rather than an array, so code that goes through
    ''' them in turn has to name each one explicitly.
    ''' </summary>
    Private Shared s_cam1 As String
    Private Shared s_cam2 As String
    Private Shared s_cam3 As String
    Private Shared s_cam4 As String
    Private Shared s_cam5 As String
    ''' <summary>
    ''' SerialA, SerialB and SerialC are DateTime structures, so before assignment each holds
    ''' DateTime.MinValue rather than Nothing, and compares as earlier than any real time.
    ''' </summary>
    Private Shared SerialA As DateTime
    Private Shared SerialB As DateTime
    Private Shared SerialC As DateTime
    Private Shared vgldat2 As String
    Private Shared ladenerlaubt As String
    Private Shared str2 As String
    Private Shared str3 As String
    ''' <summary>
    ''' fehler starts at 0 and, being Shared, keeps whatever value it last received across every use
    ''' of the form within the process.
    ''' </summary>
    Private Shared fehler As Integer
End Class
