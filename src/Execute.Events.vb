Partial Public Class Execute
    Inherits System.Windows.Forms.Form

    ''' <summary>The planning programs of a run, in the order they build on each other.</summary>
    Private Shared ReadOnly planung As String() = {"NeocpLoad.exe", "NeoelementsLoad.exe", "NeoelementsselectLoad.exe",
        "MPCephemLoad.exe", "NeoelementssortLoad.exe", "OrchestratescriptLoad.exe"}

    ''' <summary>
    ''' Reads the station, its folders and camera and the selection Executesub saves (tag, first
    ''' column, length, field) back into the window.
    ''' </summary>
    Private Sub Execute_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Handlers declared with Handles bgw.* attach when this new worker is assigned;
        ' WorkerReportsProgress must be True because bgw_DoWork calls ReportProgress.
        bgw = New System.ComponentModel.BackgroundWorker With {.WorkerSupportsCancellation = True, .WorkerReportsProgress = True}
        s_obsactiv = Stationsordner.Station()
        Lbl_obs.Text = Einstellung("<observatory>", 14, 3)
        Lbl_observatory.Text = Stationsordner.Stationsname(Lbl_obs.Text)
        ordner3 = Stationsordner.Ordner("<downast>")
        ordnerplanning = Stationsordner.Ordner("<dailyplan>")
        ordnerarchiv = Stationsordner.Ordner("<dailyplanarchiv>")
        ' Each entry is tag, first column, length and the control that gets the value; one tag
        ' line can hold several fields, e.g. the <withcomets> line holds three one-character flags
        ' at columns 13, 15 and 17.
        Dim felder = {Tuple.Create("<withcomets>", 13, 1, Withcomets), Tuple.Create("<withcomets>", 15, 1, Withneo),
            Tuple.Create("<withcomets>", 17, 1, Withneocp), Tuple.Create("<fromyear>", 11, 4, Fromyear), Tuple.Create("<toyear>", 9, 4, Toyear),
            Tuple.Create("<withnumbered>", 15, 1, Withnumbered), Tuple.Create("<withnumbered>", 17, 4, Vmaxnumbered),
            Tuple.Create("<withnumbered>", 22, 4, Vminnumbered), Tuple.Create("<withownobjects>", 17, 1, Withownobjects),
            Tuple.Create("<executestart>", 15, 4, Executestart), Tuple.Create("<executestart>", 40, 19, startdatum), Tuple.Create("<mf>", 5, 4, mf),
            Tuple.Create("<vmagneo>", 10, 4, vmagneo), Tuple.Create("<vmagneo>", 15, 4, vmagneofrom), Tuple.Create("<vmagcomet>", 12, 4, vmagcomet),
            Tuple.Create("<withMCA>", 10, 1, WithMCA), Tuple.Create("<withMCA>", 12, 4, VmaxMCA), Tuple.Create("<withMCA>", 17, 4, VminMCA), Tuple.Create("<withMCA>", 25, 1, NumMCA),
            Tuple.Create("<withTJN>", 10, 1, WithTJN), Tuple.Create("<withTJN>", 12, 4, VmaxTJN), Tuple.Create("<withTJN>", 17, 4, VminTJN), Tuple.Create("<withTJN>", 25, 1, NumTJN),
            Tuple.Create("<withCEN>", 10, 1, WithCEN), Tuple.Create("<withCEN>", 12, 4, VmaxCEN), Tuple.Create("<withCEN>", 17, 4, VminCEN), Tuple.Create("<withCEN>", 25, 1, NumCEN),
            Tuple.Create("<withTNO>", 10, 1, WithTNO), Tuple.Create("<withTNO>", 12, 4, VmaxTNO), Tuple.Create("<withTNO>", 17, 4, VminTNO), Tuple.Create("<withTNO>", 25, 1, NumTNO),
            Tuple.Create("<withHYA>", 10, 1, WithHYA), Tuple.Create("<withHYA>", 12, 4, VmaxHYA), Tuple.Create("<withHYA>", 17, 4, VminHYA), Tuple.Create("<withHYA>", 25, 1, NumHYA)}
        ' The station file is read once here, so every field below comes from the same snapshot of
        ' its lines.
        Dim zeilen = IO.File.ReadAllLines(Stationsdatei())
        For Each feld In felder
            ' RTrim drops the padding that fills each fixed-width field.
            feld.Item4.Text = RTrim(Einstellung(zeilen, feld.Item1, feld.Item2, feld.Item3))
        Next
        ' The center flag sits at column 96 of the <maxbel> line; the box is checked only for an
        ' exact "Y".
        s_center = Einstellung(zeilen, "<maxbel>", 96, 1)
        ' Changing Checked can raise CheckedChanged, which writes the same "Y" or "N" back into
        ' s_center.
        CheckBox_center.Checked = s_center = "Y"
        Lbl_lastexecute.Text = Einstellung(zeilen, "<dailyplan>", 40, 20)
        ' Camera name and sky background come from the active camera's tags, set in
        ' RefreshExecutex.
        RefreshExecutex()
        StatusLblZeit.Text = Date.Now
        StatusActObs.Text = "Active observatory: " & s_obsactiv
    End Sub

    ''' <summary>After a camera change: the active camera's name and sky background.</summary>
    Public Sub RefreshExecutex()
        ' Another thread may call this, so the call is moved onto the UI thread and this pass
        ' returns.
        If InvokeRequired Then
            Invoke(Sub() RefreshExecutex())
            Exit Sub
        End If
        ' The camera digit builds tags such as <camera2> and <skybackgroun2>, the same tags the
        ' camera window writes.
        Dim k = Kamera()
        Lbl_camera.Text = RTrim(Einstellung("<camera" & k & ">", 10, 71))
        Skybackground.Text = Einstellung("<skybackgroun" & k & ">", 16, 5)
        Cursor = Cursors.Default
        Refresh()
    End Sub

    ''' <summary>
    ''' The planning run: the planning programs one after the other, each with the settings file as
    ''' argument and waited for.
    ''' </summary>
    Private Sub bgw_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgw.DoWork
        ' The programs run strictly in array order, each started only after the previous one has
        ' exited.
        For n = 0 To planung.Length - 1
            Try
                ' Using releases the process handle once the program has exited.
                Using p = Programmstart(planung(n), ordnerset)
                    p.WaitForExit()
                End Using
            Catch ex As Exception
                ' Only an exception stops the run; the programs after this one are not started,
                ' and the message reaches bgw_RunWorkerCompleted through e.Result.
                e.Result = "Error process " & planung(n)
                Exit Sub
            End Try
            ' Integer division with six programs: after the third (n = 2), 3 * 100 \ 6 = 50
            ' percent.
            bgw.ReportProgress((n + 1) * 100 \ planung.Length)
        Next
        e.Result = "Planning of the coming night finished"
    End Sub

    Private Sub bgw_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgw.ProgressChanged
        ' Multiplying before dividing keeps precision: with Maximum 1000, 50 percent gives 500.
        ProgressBar1.Value = e.ProgressPercentage * ProgressBar1.Maximum \ 100
    End Sub

    Private Sub bgw_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgw.RunWorkerCompleted
        ' RunWorkerCompleted runs on the UI thread, so the label can be set directly; e.Result
        ' holds one of the two messages DoWork sets.
        StatusLbl1.Text = CStr(e.Result)
    End Sub

    Private Sub But_Execute_Click(sender As Object, e As EventArgs) Handles But_Execute.Click
        Executesub()
    End Sub

    Private Sub But_Revise_Click(sender As Object, e As EventArgs) Handles But_Revise.Click
        Revise.Show()
    End Sub

    Private Sub But_NEOCPCheck_Click(sender As Object, e As EventArgs) Handles But_NEOCPCheck.Click
        NEOCPCheck.Show()
    End Sub

    Private Sub But_sortout_Click(sender As Object, e As EventArgs) Handles But_sortout.Click
        Sortout.Show()
    End Sub

    Private Sub But_selec_Click(sender As Object, e As EventArgs) Handles But_selec.Click
        ObjectSelection.Show()
    End Sub

    Private Sub But_explanations_Click(sender As Object, e As EventArgs) Handles But_explanations.Click
        Help.ShowHelp(Lbl_Explanations, "https://www.observatory.example/neoplanner_execute.htm")
    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    Private Sub CheckBox_center_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_center.CheckedChanged
        s_center = If(CheckBox_center.Checked, "Y", "N")
    End Sub

End Class
