''' <summary>
''' The objects one station observed in a month or a year, from the MPEC day files.
''' </summary>
Public Class Monthly_Details
    Inherits System.Windows.Forms.Form

    Public ursprungmth, ursprungobs, objektname, designation, mpecfile, vgldatpub As String
    Public checkMPEC As Boolean

    Public Sub RefreshMonthlyDetails()
    End Sub

End Class
