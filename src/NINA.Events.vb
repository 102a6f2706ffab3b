Partial Public Class NINA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order numbers in the N.I.N.A. instruction lists, as the &lt;nina&gt; line holds them from
    ''' column 7: slew, center, wait, solve, autofocus of the planning start, of its following
    ''' objects, of the search start and of its following objects.
    ''' </summary>
    Private Function Nummern() As TextBox()
        Return {Slew1, Center1, Wait1, Solve1, Autofocus1, Slew2, Center2, Wait2, Solve2, Autofocus2,
                Slew3, Center3, Wait3, Solve3, Autofocus3, Slew4, Center4, Wait4, Solve4, Autofocus4}
    End Function

    Private Sub NINA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Lbl_obs.Text = Einstellung("<observatory>", 14, 3)
        ordner3 = Stationsordner.Ordner("<downast>")
        ordnerarchiv = Stationsordner.Ordner("<dailyplanarchiv>")
        ObservatoryCheck()
        Dim nina = Einstellung("<nina>", 7, 20)
        For n = 0 To 19
            Nummern()(n).Text = Mid(nina, n + 1, 1)
        Next
        RefreshNINAx()
        StatusLblZeit.Text = Date.Now
        StatusActObs.Text = "Active observatory: " & Station()
    End Sub

    ''' <summary>After a camera change: the active camera and its binning.</summary>
    Public Sub RefreshNINAx()
        If InvokeRequired Then
            Invoke(Sub() RefreshNINAx())
            Exit Sub
        End If
        Dim k = Kamera()
        Lbl_camera.Text = RTrim(Einstellung("<camera" & k & ">", 10, 71))
        Binning.Text = Einstellung("<usere" & k & ">", 15, 1)
        Cursor = Cursors.Default
        Refresh()
    End Sub

    ''' <summary>
    ''' Stores the 20 order numbers (one digit 0-5 each) in the &lt;nina&gt; line of the station's
    ''' settings; Wait for Time of the planning start must not be 0.
    ''' </summary>
    Private Sub Bot_schreiben_selection_Click(sender As Object, e As EventArgs) Handles Bot_schreiben_selection.Click
        StatusLbl1.ForeColor = Color.Orange
        For Each feld In Nummern()
            If Not feld.Text Like "[0-5]" Then
                StatusLbl1.Text = "Order numbers: one digit between 0 and 5 allowed; change your entry, please"
                feld.Focus()
                Exit Sub
            End If
        Next
        If Wait1.Text = "0" Then
            StatusLbl1.Text = "Wait for Time is mandatory in the start sequence; change your entry, please"
            Wait1.Focus()
            Exit Sub
        End If
        Dim zeile = ("<nina>" & String.Concat(Nummern().Select(Function(f) f.Text))).PadRight(80)
        Dim datei = Stationsdatei()
        Dim zeilen = IO.File.ReadAllLines(datei).ToList()
        Dim n = zeilen.FindIndex(Function(z) Mid(z, 1, 6) = "<nina>")
        If n < 0 Then zeilen.Add(zeile) Else zeilen(n) = zeile
        IO.File.WriteAllLines(datei, zeilen)
        StatusLbl1.ForeColor = Color.White
        StatusLbl1.Text = "Saving successful."
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://nighttime-imaging.eu/")
    End Sub

End Class
