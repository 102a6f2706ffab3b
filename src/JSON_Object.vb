' Reads the JSON file whose path is in the shared field ordnerobject, parses only its first line
' as an object and stores its "moid" value in the shared field Object_moid. The path must
' therefore be set before JSONObj is called. Rootobject and Signature mirror the fields of such a
' record, keeping every value as text.
Imports System.IO
Imports Newtonsoft.Json.Linq

Module JSON_Object
    Public ordnerobject, JSONObject As String
    Public Object_moid As String

    Sub JSONObj()
        ' FileMode.Open throws if the file does not exist; disposing the reader at the end of
        ' Using also closes this stream.
        Dim jsonFile As New FileStream(ordnerobject, FileMode.Open)
        Using sr As New StreamReader(jsonFile)
            'Lesen der ersten Zeile weil das JSON nur aus einer Zeile mit den gesammelten Daten besteht
            Dim data As String = sr.ReadLine
            'Abholen der moid aus der ersten Zeile und setzen als String
            Dim Obj As JObject = JObject.Parse(data)
            Object_moid = Obj("moid")

            sr.Close()
        End Using
    End Sub


    Public Class Rootobject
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
        Public Property vInf As String
        Public Property H As String
        Public Property rmsN As String
        Public Property ieoScore As String
        ''' <summary>
        ''' The "signature" field is a nested object, so it maps to its own class rather than a
        ''' string.
        ''' </summary>
        Public Property signature As Signature
        Public Property geocentricScore As String
        Public Property moid As String
        Public Property Vmag As String
    End Class

    Public Class Signature
        Public Property source As String
        Public Property version As String
    End Class
End Module
