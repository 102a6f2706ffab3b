Partial Public Class CCDParameters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the name of the observatory in Lbl_obs, from ObsCodes.txt in ordner3 (code in
    ''' columns 1 to 3, name from column 31).
    ''' </summary>
    Private Sub ObservatoryCheck()
        Lbl_observatory.Text = ""
        ordner = RTrim(ordner3) & "ObsCodes.txt"
        If Not IO.File.Exists(ordner) Then Exit Sub
        Dim obstolese As New IO.StreamReader(New IO.FileStream(ordner, IO.FileMode.Open))
        Do Until obstolese.Peek = -1
            set160 = obstolese.ReadLine()
            If Mid(set160, 1, 3) = Lbl_obs.Text Then
                Lbl_observatory.Text = Mid(set160, 31, 70)
                Exit Do
            End If
        Loop
        obstolese.Close()
        If Lbl_observatory.Text = "" And Lbl_obs.Text = "XXX" Then Lbl_observatory.Text = "Default Observatory"
    End Sub

    ''' <summary>
    ''' The sky background computed from zero point and ADU (SBn) goes into Skybackground as
    ''' xx.xx when it is a finite value between 0 and 100.
    ''' </summary>
    Private Sub useSB()
        If Not Double.IsNaN(SBn) AndAlso Not Double.IsInfinity(SBn) AndAlso SBn > 0 AndAlso SBn < 100 Then
            Skybackground.Text = SBn.ToString("00.00", Globalization.CultureInfo.InvariantCulture)
        End If
    End Sub

    Private Sub writesettings()
    End Sub

End Class
