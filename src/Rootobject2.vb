' Declares the shape of a JSON document for Json.NET to fill, with Rootobject2 as the root and its
' properties nesting into object, signature, orbit and ephemeris parts. Keys are matched to
' property names, so renaming a property without a JsonProperty attribute stops that key from
' being read. Most values, numbers included, are kept as strings for callers to parse.
Imports Newtonsoft.Json

Public Class Rootobject2
    Public Property count As String
    ''' <summary>
    ''' The JSON key "object" is a Visual Basic keyword, so the attribute maps it onto _object.
    ''' </summary>
    <JsonProperty("object")> Public Property _object As _Object
    Public Property signature As Signature
    Public Property orbits As Orbits
    Public Property eph As Eph
    Public Property datafields As String
    ''' <summary>
    ''' This is the only Integer on the root, so Json.NET throws if the incoming value can't be
    ''' converted to one.
    ''' </summary>
    Public Property orbitcount As Integer
End Class

Public Class _Object
    Public Property neo1kmScore As String
    Public Property lastRun As String
    Public Property uncP1 As String
    Public Property dec As String
    Public Property neoScore As String
    Public Property rating As String
    Public Property rate As String
    Public Property unc As String
    Public Property phaScore As String
    Public Property ra As String
    Public Property elong As String
    Public Property nObs As String
    Public Property arc As String
    Public Property tEphem As String
    Public Property objectName As String
    Public Property tisserandScore As String
    Public Property caDist As String
    ''' <summary>
    ''' Because this is typed As Object, Json.NET keeps the raw token it reads rather than
    ''' converting it to a fixed type.
    ''' </summary>
    Public Property vInf As Object
    Public Property H As String
    Public Property rmsN As String
    Public Property ieoScore As String
    Public Property geocentricScore As String
    Public Property moid As String
    Public Property Vmag As String
End Class

Public Class Signature2
    Public Property source As String
    Public Property version As String
End Class

Public Class Orbits
    Public Property count As String
    Public Property fields As String
    ''' <summary>
    ''' The data payload is left untyped, so it arrives as a Json.NET token, such as a JArray, that
    ''' callers must walk themselves.
    ''' </summary>
    Public Property data As Object
End Class

Public Class Eph
    Public Property sigmapos As String
    Public Property limits As Limits
    Public Property time As String
    Public Property data As Object
    Public Property sunflag As Object
    Public Property median As Median
    Public Property sigmalimits As SigmaLimits
End Class

''' <summary>
''' Each property holds a min/max pair of strings for the quantity it is named after.
''' </summary>
Public Class Limits
    Public Property dec As Dec
    Public Property rate As Rate
    Public Property pa As Pa
    Public Property moon As Moon
    Public Property dra As Dra
    Public Property ra As Ra
    Public Property ddec As Ddec
    Public Property el As El
    Public Property vmag As Vmag
    Public Property elong As Elong
End Class

Public Class Dec
    Public Property min As String
    Public Property max As String
End Class

Public Class Rate
    Public Property min As String
    Public Property max As String
End Class

Public Class Pa
    Public Property min As String
    Public Property max As String
End Class
