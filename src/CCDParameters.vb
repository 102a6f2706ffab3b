' Declares the CCDParameters form's state as class-level fields, grouped under folder,
' observatory, camera, timing and working-data headings. The file has no methods, so it holds only
' values and their defaults. Almost every field is Shared, so all instances of the form read and
' write one common copy. A value set through one form object stays in place after that form
' closes.
Imports System.Math
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class CCDParameters
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Shared String fields start as Nothing until first assigned, so reading one early yields
    ''' Nothing.
    ''' </summary>
    Shared set160 As String

    ' Common Observatory / directories / folders
    ' ==========================================

    Shared ipt300 As String

    ' Form variables
    ' ==============

    Shared ic As Integer
    ''' <summary>
    ''' These counters start at 0 and are Shared, so a value left by earlier use carries over to the
    ''' next form instance.
    ''' </summary>
    Shared ic2 As Integer
    Shared ir As Integer

    Shared i2 As Integer
    Shared z2 As Integer

    Shared enterx As Integer

    Shared lR As Integer

    Shared ordner As String
    Shared ordner1 As String
    Shared ordner2 As String
    Shared ordner3 As String
    Shared ordner4 As String
    Shared ordner5 As String
    Shared ordner7 As String
    Shared ordnerupload As String
    Shared ordnerarchiv As String


    ' Observatory criteria
    ' ====================

    Shared s_dailyplanarchiv As String
    Shared s_drive As String
    Shared s_basefolder As String

    Shared s_downast As String
    Shared s_downcomet As String
    Shared s_downneo As String
    Shared s_downobs As String

    ''' <summary>
    ''' Coordinates are kept as text, so any calculation with them needs parsing first.
    ''' </summary>
    Shared s_latitude As String
    Shared s_longitude As String
    Shared s_IPGeoKey As String
    Shared s_solarnoon As String
    ''' <summary>
    ''' s_offsetut and i_offsetut are separate fields, and nothing here links them, so each must be
    ''' assigned on its own.
    ''' </summary>
    Shared s_offsetut As String
    Shared i_offsetut As Integer
    Shared s_obslist As String
    Shared s_obsactiv As String
    ''' <summary>
    ''' Unlike its neighbours, s_camera is a Public instance field: each form object holds its own
    ''' value, and other classes can read or set it.
    ''' </summary>
    Public s_camera As String
    Shared s_cameran As Integer
    Shared camneu As Boolean

    Shared s_binning As String
    Shared s_resccd As String
    Shared s_resFWHM As String
    Shared s_useres As String


    Shared s_skybackground As String
    Shared s_maxbel As String
    Shared s_downloadtime As String
    Shared s_numgroups As String
    Shared s_groups As String
    Shared s_swingtime As String
    Shared s_waittime As String

    Shared s_autofocustime As String


    Shared s_WArevise As String


    Shared s_WAobjinf As String


    Shared s_WAobjdet As String

    Shared s_WAmthdet As String

    Shared s_WAmonthl As String

    Shared s_WAephdet As String


    Shared neuehoehe As String
    Shared neuehoehen As Integer

    Shared s_st As String
    Shared s_mi As String
    Shared s_sk As String

    Shared httpcode As String
    Shared sBuffer As String
    Shared sUrl As String
    Shared response As String
    ''' <summary>
    ''' Unassigned Date fields hold Date.MinValue, midnight on 1 January of year 1.
    ''' </summary>
    Shared SerialA As Date
    Shared SerialB As Date
    Shared SerialC As Date
    Shared vgldat2 As String
    Shared tooltip As String


End Class
