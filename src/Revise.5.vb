Partial Public Class Revise
    Inherits System.Windows.Forms.Form

    Delegate Sub del_RefreshRevise()

    Private Sub Templateladen()
    End Sub

    Private Sub Liste_fuellen()
    End Sub

    Private Sub workingarea()
    End Sub

End Class
