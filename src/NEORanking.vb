''' <summary>
''' The objects of ObjectInformation.txt ranked by MOID.
''' </summary>
Public Class NEORanking
    Inherits System.Windows.Forms.Form

    Public objektname As String

    Public Sub RefreshMOID()
    End Sub

    Public Sub RefreshObjectInfZeile()
    End Sub

    Public Sub RefreshReviseZeile3()
    End Sub

End Class
