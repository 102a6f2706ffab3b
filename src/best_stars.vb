Imports Newtonsoft.Json

''' <summary>
''' Bounds stay as strings as read; parse before comparing. A key absent from the JSON leaves its
''' property Nothing.
''' </summary>
Public Class Dra
    Public Property min As String
    Public Property max As String
End Class

Public Class Ra
    Public Property min As String
    Public Property max As String
End Class

Public Class Ddec
    Public Property min As String
    Public Property max As String
End Class

Public Class El
    Public Property min As String
    Public Property max As String
End Class

Public Class Vmag
    Public Property min As String
    Public Property max As String
End Class

Public Class Elong
    Public Property min As String
    Public Property max As String
End Class

''' <summary>
''' Names double as JSON keys, so renaming one leaves it unfilled.
''' </summary>
Public Class Median
    Public Property dec As String
    Public Property rate As String
    Public Property pa As String
    Public Property moon As String
    Public Property dra As String
    Public Property ra As String
    Public Property ddec As String
    Public Property el As String
    Public Property vmag As String
    Public Property elong As String
End Class
