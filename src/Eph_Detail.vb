''' <summary>
''' The MPC ephemeris of the object chosen in Revise.
''' </summary>
Public Class Eph_Detail
    Inherits System.Windows.Forms.Form

    Public Sub RefreshEphDetail()
    End Sub

End Class
