Partial Public Class Execute
    Inherits System.Windows.Forms.Form

    Public Sub RefreshExecutex()
    End Sub

End Class
