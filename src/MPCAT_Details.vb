''' <summary>
''' All observations: the active station's objects in all MPEC day files.
''' </summary>
Public Class MPCAT_Details
    Inherits System.Windows.Forms.Form

    Public ursprungall, ursprungobs, objektname, designation, mpecfile As String
    Public checkMPEC As Boolean

End Class
