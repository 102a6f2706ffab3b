''' <summary>
''' Daily observations: the active station's objects of one MPEC day file.
''' </summary>
Public Class Observations
    Inherits System.Windows.Forms.Form

    Public ursprungobs, ursprungmth, objektname, designation, mpecfile As String
    Public checkMPEC As Boolean

End Class
