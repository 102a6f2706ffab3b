Imports Newtonsoft.Json
Imports WinSCP
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Net.Mail

Partial Public Class Loading
    Inherits System.Windows.Forms.Form

    Private Shared ordner As String
    Private Shared ordnerstar As String
    Private Shared sUrl As String
    Private Shared response As String
    Private Shared loaded As Long

    Private Sub But_NI_Click(sender As Object, e As EventArgs) Handles But_NI.Click
        Lbl_prozent.Text = "0"
        Lbl_size.Text = "0"
        Lbl_loaded.Text = "0"
        ProgressBar1.Visible = False
        LoadFilesMap.Visible = False
        Lbl_MapInfo.Text = ""
        Cursor = Cursors.WaitCursor
        Try
            sUrl = "https://www.observatory.example/hip_tyc/k_NI2021.txt"
            ' ordnerstar is concatenated with no separator, so it must end with a backslash. If it
            ' is Nothing, VB treats it as empty and the file lands relative to the working
            ' directory.
            ordner = ordnerstar & "k_NI2021.txt"
            ' No credentials, no progress dialog, a 50000 ms connection timeout, and any existing
            ' file is overwritten.
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            ' Restore the cursor before the modal message box so it is not shown as busy.
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of NGC, IC catalogues k_NI2021.txt, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        Lbl_MapInfo.Text = ""
        StatusLbl1.Text = ordner & " is loaded"
        Cursor = Cursors.Default
    End Sub

End Class
