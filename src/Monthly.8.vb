Partial Public Class Monthly
    Inherits System.Windows.Forms.Form

    Private Sub Laden()
    End Sub

    Private Sub Liste_fuellen()
    End Sub

    Private Sub ObservatoryReadWiki()
    End Sub

    Private Sub sortieren_land()
    End Sub

    Private Sub sortieren_discoveries()
    End Sub

    Private Sub sortieren_mpecs()
    End Sub

    Private Sub sortieren_mpecsobj()
    End Sub

    Private Sub sortieren_neocps()
    End Sub

    Private Sub sortieren_neocpsobj()
    End Sub

    Private Sub sortieren_newcomets()
    End Sub

    Private Sub sortieren_newcometsobj()
    End Sub

    Private Sub sortieren_dailies()
    End Sub

    Private Sub sortieren_dailiesobj()
    End Sub

    Private Sub sortieren_comets()
    End Sub

    Private Sub sortieren_cometsobj()
    End Sub

    Private Sub sortieren_observations()
    End Sub

    Private Sub sortieren_observationsobj()
    End Sub

End Class
