Partial Public Class Execute
    Inherits System.Windows.Forms.Form

    Private Shared tset(1000) As String

    ''' <summary>
    ''' Keeps the running maximum of Len(z50) in laenge. Shorter lines leave laenge unchanged.
    ''' </summary>
    Private Sub laengex()
        lae = Len(z50)
        If lae > laenge Then
            laenge = lae
        End If
    End Sub

    Private Sub But_Print_Click(sender As Object, e As EventArgs) Handles But_Print.Click
        SerialB = DateTime.Now
        ' "HH" is the 24-hour clock, so 14:05:09 becomes 14-05-09.
        vgldat2 = Format(SerialB, "yyyy-MM-dd-HH-mm-ss")
        Dim f As Form = Form.ActiveForm
        Using bmp As New Bitmap(f.Width, f.Height)
            f.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
            ' ordnerarchiv is joined without a separator, so it must already end with one.
            bmp.Save(ordnerarchiv + "ExecutePlanning_" + Trim(vgldat2) + ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        StatusLbl1.Text = "Execute Search Hardcopy saved to: " + ordnerarchiv + "ExecutePlanning_" + Trim(vgldat2) + ".jpg"
    End Sub

End Class
