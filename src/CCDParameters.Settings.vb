Partial Public Class CCDParameters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the name of the observatory of Lbl_obs in Lbl_observatory, from ObsCodes.txt in the
    ''' asteroid folder (code in columns 1 to 3, name from column 31).
    ''' </summary>
    Private Sub ObservatoryCheck()
        Lbl_observatory.Text = Stationsname(Lbl_obs.Text)
        If Lbl_observatory.Text = "" And Lbl_obs.Text = "XXX" Then Lbl_observatory.Text = "Default Observatory"
        If Lbl_observatory.Text = "" Then StatusLbl1.Text = "not listed Observatory; retry your entry, please"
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

    ''' <summary>
    ''' Writes the lines held in tset (1 to i1) back to the observatory's settings file: the active
    ''' camera's digit in column 20 of ". CCD parameters", the five camera names, and the nine lines
    ''' of the active camera from the form, each value padded to its width. Other lines stay as read.
    ''' </summary>
    Private Sub writesettings()
        z1 = i1
        Dim n = s_camera
        Dim f_streamWriter As New IO.StreamWriter(New IO.FileStream(ordnerset, IO.FileMode.Create))
        For i = 1 To z1
            set80 = tset(i)
            If Mid(set80, 1, 9) = ". CCD par" Then set80 = spalte(set80, 20, s_camera, 1)
            If Mid(set80, 1, 9) = "<camera1>" Then set80 = spalte(set80, 10, s_cam1, 71)
            If Mid(set80, 1, 9) = "<camera2>" Then set80 = spalte(set80, 10, s_cam2, 71)
            If Mid(set80, 1, 9) = "<camera3>" Then set80 = spalte(set80, 10, s_cam3, 71)
            If Mid(set80, 1, 9) = "<camera4>" Then set80 = spalte(set80, 10, s_cam4, 71)
            If Mid(set80, 1, 9) = "<camera5>" Then set80 = spalte(set80, 10, s_cam5, 71)
            If Mid(set80, 1, 8) = "<rescc" & n & ">" Then set80 = spalte(set80, 9, Resccd.Text, 5)
            If Mid(set80, 1, 9) = "<resFWH" & n & ">" Then set80 = spalte(set80, 10, ResFWHM.Text, 5)
            If Mid(set80, 1, 8) = "<usere" & n & ">" Then set80 = spalte(spalte(set80, 9, Useres.Text, 1), 15, Binning.Text, 1)
            If Mid(set80, 1, 15) = "<skybackgroun" & n & ">" Then set80 = spalte(set80, 16, Skybackground.Text, 5)
            If Mid(set80, 1, 8) = "<maxbe" & n & ">" Then
                set80 = spalte(spalte(spalte(set80, 9, Maxbel.Text, 3), 13, MinImg.Text, 3), 17, Widthx.Text, 3)
                set80 = spalte(spalte(set80, 21, Heightx.Text, 3), 25, Maxpath.Text, 3)
            End If
            If Mid(set80, 1, 14) = "<downloadtim" & n & ">" Then set80 = spalte(set80, 15, Downloadtime.Text, 2)
            If Mid(set80, 1, 11) = "<numgroup" & n & ">" Then set80 = spalte(spalte(set80, 12, Numgroups.Text, 2), 15, s_groups, 1)
            If Mid(set80, 1, 11) = "<swingtim" & n & ">" Then set80 = spalte(spalte(set80, 12, Swingtime.Text, 3), 20, Autofocustime.Text, 3)
            If Mid(set80, 1, 10) = "<waittim" & n & ">" Then set80 = spalte(set80, 11, Waittime.Text, 2)
            tset(i) = set80
            f_streamWriter.WriteLine(set80)
        Next
        f_streamWriter.Close()
    End Sub

    ''' <summary>
    ''' Reads the settings file again into tset (1 to i1) just before a write, so that the lines
    ''' other windows saved meanwhile stay.
    ''' </summary>
    Private Sub settingslesen()
        Dim b_streamReader As New IO.StreamReader(New IO.FileStream(ordnerset, IO.FileMode.Open))
        i1 = 0
        Do While b_streamReader.Peek <> -1
            i1 = i1 + 1
            tset(i1) = b_streamReader.ReadLine
        Loop
        b_streamReader.Close()
    End Sub

    ''' <summary>The line padded to 80, with the value padded to its width from column von.</summary>
    Private Shared Function spalte(zeile As String, von As Integer, wert As String, breite As Integer) As String
        zeile = zeile.PadRight(Math.Max(80, von + breite - 1))
        Return zeile.Substring(0, von - 1) & (wert & "").PadRight(breite).Substring(0, breite) & zeile.Substring(von - 1 + breite)
    End Function

    Private Sub CheckBox_groups_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_groups.CheckedChanged
        s_groups = If(CheckBox_groups.Checked, "Y", "N")
    End Sub

    Private Sub But_Print_Click(sender As Object, e As EventArgs) Handles But_Print.Click
        SerialB = Date.Now
        vgldat2 = Format(SerialB, "yyyy-MM-dd-HH-mm-ss")
        Dim frm As Form = Form.ActiveForm
        Using bmp As New Bitmap(frm.Width, frm.Height)
            frm.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
            bmp.Save(ordnerarchiv & "CCDParameters_" & Trim(vgldat2) & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        StatusLbl1.Text = "CCD parameters Hardcopy saved to: " & ordnerarchiv & "CCDParameters_" & Trim(vgldat2) & ".jpg"
    End Sub

    Private Sub But_explanations_Click(sender As Object, e As EventArgs) Handles But_explanations.Click
        Help.ShowHelp(Lbl_explanations, "https://www.observatory.example/neoplanner_ccdparameters.htm")
    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

End Class
