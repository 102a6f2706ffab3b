''' <summary>
''' A limit absent from the JSON stays Nothing; check before reading min or max.
''' </summary>
Public Class SigmaLimits
    Public Property ra As Ra1
    Public Property vmag As Vmag1
    Public Property dec As Dec1
End Class

Public Class Ra1
    Public Property min As String
    Public Property max As String
End Class

Public Class Vmag1
    Public Property min As String
    Public Property max As String
End Class

Public Class Dec1
    Public Property min As String
    Public Property max As String
End Class
