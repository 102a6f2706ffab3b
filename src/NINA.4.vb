Partial Public Class NINA
    Inherits System.Windows.Forms.Form

    Public Sub RefreshNINAx()
    End Sub

End Class
