Partial Public Class ExecuteSearch
    Inherits System.Windows.Forms.Form

    Private Sub ninavorlage()
    End Sub

    Private Sub Executesub()
    End Sub

    Private Sub Executeorch()
    End Sub

    Public Sub RefreshExecutes()
    End Sub

    Public Sub RefreshExecuteSearch()
    End Sub

End Class
