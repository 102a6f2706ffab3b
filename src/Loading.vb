Imports Newtonsoft.Json
Imports WinSCP
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Net.Mail

Partial Public Class Loading
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the target path of the most recent download. But_NI_Click and But_starzip_Click reuse
    ''' it for their status text.
    ''' </summary>
    Private Shared ordner As String
    ''' <summary>
    ''' Star catalogue folder built in Loading_Load. It is empty when the settings have no starcat
    ''' entry, and file names are appended to it directly.
    ''' </summary>
    Private Shared ordnerstar As String
    Private Shared sUrl As String
    Private Shared response As String
    ''' <summary>
    ''' Running byte count of starcat.zip, updated after each block written in But_starzip_Click.
    ''' </summary>
    Private Shared loaded As Long
    ''' <summary>
    ''' Folder paths assembled in Loading_Load. ordnerset is the settings file of the selected
    ''' station, which But_CometEls_Click rewrites and hands to the comet program.
    ''' </summary>
    Private Shared ordner1, ordner2, ordner3, ordner4, ordnerarchiv, ordnerset As String
    ''' <summary>
    ''' Raw fixed-width fields cut from settings lines. They keep their trailing blanks until
    ''' Loading_Load trims them.
    ''' </summary>
    Private Shared s_drive, s_basefolder, s_downast, s_downcomet, s_dailyplanarchiv, s_starcat As String
    ''' <summary>
    ''' set80 holds the settings line being read or rewritten. Those lines are treated as 80-column
    ''' records.
    ''' </summary>
    Private Shared s_obslist, s_obsselect, s_obsactiv, set80, set160, vgldat2 As String
    ''' <summary>
    ''' Buffer for the settings file while it is rewritten, filled from index 1 with z1 as the line
    ''' count.
    ''' </summary>
    Private Shared tset(1000) As String
    ''' <summary>
    ''' fehler is the shared error flag. It is 1 when the folder settings are unsaved or a field
    ''' check refused an entry, and callers test it after validation.
    ''' </summary>
    Private Shared z1, result, fehler As Integer

    ''' <summary>
    ''' Hides the zip progress display because this download reports no progress, then fetches the
    ''' NGC/IC catalogue into the star folder.
    ''' </summary>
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
            Exit Sub
        End Try

        Lbl_MapInfo.Text = ""
        StatusLbl1.Text = ordner & " is loaded"
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads the settings in two passes. The main settings.dat names the selected station, and only
    ''' then can ordnerset point at the file that holds the folders and comet limits.
    ''' </summary>
    Private Sub Loading_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        fehler = 0
        StatusLbl1.Text = ""
        ' Three blanks mean no station is selected, which is the value left when no <obslist> line
        ' exists.
        s_obsselect = "   "
        Dim a_streamReader As New IO.StreamReader(New IO.FileStream("C:\neosettings\settings.dat", IO.FileMode.Open))
        Do While a_streamReader.Peek <> -1
            set80 = a_streamReader.ReadLine
            ' Mid is 1-based, so the list sits in columns 10-69 and the station code in columns
            ' 78-80. Every matching line is read, so the last <obslist> line wins.
            If Mid(set80, 1, 9) = "<obslist>" Then
                s_obslist = Mid(set80, 10, 60)
                s_obsselect = Mid(set80, 78, 3)
                s_obsactiv = Mid(set80, 78, 3)
            End If
        Loop
        a_streamReader.Close()

        ' A line shorter than 78 characters yields an empty code, which is not the three-blank
        ' value, so the second branch is taken with an empty name.
        If s_obsselect = "   " Then
            ordnerset = "C:\neosettings\settings.dat"
        Else
            ordnerset = "C:\neosettings\settings_" & RTrim(s_obsselect) & ".dat"
        End If

        s_starcat = ""
        Lbl_obs.Text = "   "
        Dim c_streamReader As New IO.StreamReader(New IO.FileStream(ordnerset, IO.FileMode.Open))
        Do While c_streamReader.Peek <> -1
            set80 = c_streamReader.ReadLine
            ' Only checked against the default settings file. A ". folder" line without "done" in
            ' columns 77-80 stops the reading, and the form closes once the file is released.
            If s_obsselect = "   " And Mid(set80, 1, 8) = ". folder" And Mid(set80, 77, 4) <> "done" Then
                StatusLbl1.Text = "Save the settings for Folder and file structure first, please!"
                MessageBox.Show("Save the settings For Folder And file Structure first, please!")
                fehler = 1
                Exit Do
            End If
            ' Each field is cut at a fixed offset with its padding kept. For example, "<drive>C:\"
            ' gives "C:\" followed by blanks up to 10 characters.
            If Mid(set80, 1, 7) = "<drive>" Then s_drive = Mid(set80, 8, 10)
            If Mid(set80, 1, 12) = "<basefolder>" Then s_basefolder = Mid(set80, 13, 20)
            If Mid(set80, 1, 9) = "<downast>" Then s_downast = Mid(set80, 10, 20)
            If Mid(set80, 1, 11) = "<downcomet>" Then s_downcomet = Mid(set80, 12, 20)
            If Mid(set80, 1, 17) = "<dailyplanarchiv>" Then s_dailyplanarchiv = Mid(set80, 18, 20)
            If Mid(set80, 1, 9) = "<starcat>" Then s_starcat = Mid(set80, 10, 20)
            If Mid(set80, 1, 13) = "<observatory>" Then Lbl_obs.Text = Mid(set80, 14, 3)
            If Mid(set80, 1, 11) = "<vmagcomet>" Then vmagcomet.Text = Mid(set80, 12, 4)
            If Mid(set80, 1, 10) = "<mbackcom>" Then mbackcom.Text = Mid(set80, 11, 3)
        Loop
        c_streamReader.Close()
        ' The form is closed only after the reader is closed, so settings.dat is not left open.
        If fehler = 1 Then
            Me.Close()
            Exit Sub
        End If

        ' Paths are joined with no separator, so each settings field must end in a backslash.
        ' Drive "C:\", basefolder "neo\" and downast "ast\" give ordner3 = "C:\neo\ast\".
        ordner1 = RTrim(s_drive)
        ordner2 = RTrim(ordner1) & RTrim(s_basefolder)
        ordner3 = RTrim(ordner2) & RTrim(s_downast)
        ordner4 = RTrim(ordner2) & RTrim(s_downcomet)
        ordnerarchiv = RTrim(ordner2) & RTrim(s_dailyplanarchiv)
        ordnerstar = If(RTrim(s_starcat) = "", "", RTrim(ordner2) & RTrim(s_starcat))
        ' Needs Lbl_obs, which the second reading loop has just filled.
        ObservatoryCheck()

        StatusLblZeit.Text = DateTime.Now()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
    End Sub

    ''' <summary>
    ''' A code of XXX with no name found is shown as "Default Observatory". Any other code keeps
    ''' whatever name the lookup returns.
    ''' </summary>
    Private Sub ObservatoryCheck()
        Lbl_observatory.Text = Stationsname(Lbl_obs.Text)
        If Lbl_observatory.Text = "" And Lbl_obs.Text = "XXX" Then Lbl_observatory.Text = "Default Observatory"
    End Sub

    ''' <summary>
    ''' Fetches one file as But_NI_Click does. A failed download is reported and gives False; only
    ''' a file that arrived is reported as loaded.
    ''' </summary>
    Private Function download(url As String, ziel As String, name As String) As Boolean
        Cursor = Cursors.WaitCursor
        Try
            My.Computer.Network.DownloadFile(url, ziel, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of " & name & ", check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
        ' The status line changes only on success, so a failed download leaves the previous status
        ' text in place.
        StatusLbl1.Text = ziel & " is loaded"
        Cursor = Cursors.Default
        Return True
    End Function

    Private Sub But_Neocp_Click(sender As Object, e As EventArgs) Handles But_Neocp.Click
        ' The Boolean result is not needed here, because download already reports a failure
        ' itself.
        download("https://minorplanetcenter.net/iau/NEO/neocp.txt", RTrim(ordner3) & "neocp.txt", "neocp.txt")
    End Sub

    Private Sub But_NEAm00_Click(sender As Object, e As EventArgs) Handles But_NEAm00.Click
        Lbl_warten_NEAM00.Visible = True
        ' Refresh paints the label at once; without it the label would not appear before the
        ' synchronous download blocks the UI thread.
        Lbl_warten_NEAM00.Refresh()
        download("https://minorplanetcenter.net/iau/MPCORB/NEAm00.txt", RTrim(ordner3) & "NEAm00.txt", "NEAm00.txt")
        ' The label is hidden again whether the download succeeded or failed.
        Lbl_warten_NEAM00.Visible = False
    End Sub

    Private Sub But_MPCOrb_Click(sender As Object, e As EventArgs) Handles But_MPCOrb.Click
        Lbl_warten_MPCORB.Visible = True
        Lbl_warten_MPCORB.Refresh()
        download("https://minorplanetcenter.net/iau/MPCORB/MPCORB.DAT", RTrim(ordner3) & "MPCORB.DAT", "MPCORB.DAT")
        Lbl_warten_MPCORB.Visible = False
    End Sub

    Private Sub But_DAILY_Click(sender As Object, e As EventArgs) Handles But_DAILY.Click
        download("https://minorplanetcenter.net/iau/MPCORB/DAILY.DAT", RTrim(ordner3) & "DAILY.DAT", "DAILY.DAT")
    End Sub

    ''' <summary>
    ''' Stores the comet selection (V up to xx.x, last observation within xxx months) in the
    ''' station's settings, fetches the MPC's comet elements and runs the comet program on them.
    ''' </summary>
    Private Sub But_CometEls_Click(sender As Object, e As EventArgs) Handles But_CometEls.Click
        ' mbackcom is checked only if vmagcomet passed. Otherwise its passing check would reset
        ' fehler to 0 and overwrite the first refusal.
        vmagcomet_Leave(sender, e)
        If fehler = 0 Then mbackcom_Leave(sender, e)
        If fehler = 1 Then Exit Sub

        z1 = 0
        Dim b_streamReader As New IO.StreamReader(New IO.FileStream(ordnerset, IO.FileMode.Open))
        Do While b_streamReader.Peek <> -1
            z1 = z1 + 1
            tset(z1) = b_streamReader.ReadLine
        Loop
        b_streamReader.Close()
        Dim f_streamWriter As New IO.StreamWriter(New IO.FileStream(ordnerset, IO.FileMode.Create))
        Dim mback As Boolean = False
        For i = 1 To z1
            set80 = tset(i)
            ' After validation vmagcomet holds exactly 4 characters, such as "15.5". The padded
            ' line keeps columns 1-11, inserts the value in columns 12-15 and resumes at column
            ' 16, so the record stays 80 wide.
            If Mid(set80, 1, 11) = "<vmagcomet>" Then set80 = Mid(set80.PadRight(80), 1, 11) & vmagcomet.Text & Mid(set80.PadRight(80), 16)
            If Mid(set80, 1, 10) = "<mbackcom>" Then
                ' Same splice for the 3-digit months in columns 11-13. For example,
                ' "<mbackcom>012" becomes "<mbackcom>024" followed by padding.
                set80 = Mid(set80.PadRight(80), 1, 10) & mbackcom.Text & Mid(set80.PadRight(80), 14)
                mback = True
            End If
            f_streamWriter.WriteLine(set80)
        Next
        ' Adds the line when the file had none, so the next Loading_Load can read the months back.
        If Not mback Then f_streamWriter.WriteLine(("<mbackcom>" & mbackcom.Text).PadRight(80))
        f_streamWriter.Close()

        Lbl_warten.Visible = True
        Lbl_warten.Refresh()
        ' The comet program runs only when the elements actually arrived.
        If download("https://minorplanetcenter.net/iau/MPCORB/CometEls.txt", RTrim(ordner4) & "CometEls.txt", "CometEls.txt") Then
            Cursor = Cursors.WaitCursor
            Try
                ' The program receives the path of the settings file just rewritten. WaitForExit
                ' blocks the form until it ends, so "Comets are selected" follows its completion.
                Dim p = Programmstart("update_CometasObs_vbparm.exe", ordnerset)
                p.WaitForExit()
                p.Close()
                StatusLbl1.Text = "Comets are selected"
            Catch ex As Exception
                MessageBox.Show("Error process update_CometasObs_vbparm.exe")
            End Try
            Cursor = Cursors.Default
        End If
        Lbl_warten.Visible = False
    End Sub

    Private Sub But_star_Click(sender As Object, e As EventArgs) Handles But_star.Click
        Lbl_warten_starcat.Visible = True
        Lbl_warten_starcat.Refresh()
        ' Files are fetched in this order. The first failure stops the rest, and files already
        ' fetched stay in place.
        For Each datei In {"notes.txt", "k_bsc5.txt", "k_hip.txt", "k_tycho.txt"}
            If Not download("https://www.observatory.example/hip_tyc/" & datei, ordnerstar & datei, datei) Then Exit For
        Next
        Lbl_warten_starcat.Visible = False
    End Sub

    ''' <summary>
    ''' Fetches starcat.zip with the size, loaded bytes, percent and progress bar shown as it comes,
    ''' then unpacks its files into the star catalogue folder.
    ''' </summary>
    Private Sub But_starzip_Click(sender As Object, e As EventArgs) Handles But_starzip.Click
        Lbl_prozent.Text = "0"
        Lbl_size.Text = "0"
        Lbl_loaded.Text = "0"
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        Cursor = Cursors.WaitCursor
        ordner = ordnerstar & "starcat.zip"
        Try
            Using antwort = Net.WebRequest.Create("https://www.observatory.example/hip_tyc/starcat.zip").GetResponse(),
                  quelle = antwort.GetResponseStream(), ziel As New IO.FileStream(ordner, IO.FileMode.Create)
                ' ContentLength is -1 when the server gives no length. The size label then shows
                ' -1, and the percent and bar are skipped.
                Lbl_size.Text = antwort.ContentLength
                Dim puffer(65535) As Byte
                loaded = 0
                Dim n = quelle.Read(puffer, 0, puffer.Length)
                Do While n > 0
                    ziel.Write(puffer, 0, n)
                    loaded = loaded + n
                    Lbl_loaded.Text = loaded
                    If antwort.ContentLength > 0 Then
                        ' The division is integer division on Long values. For 3,276,800 of
                        ' 13,107,200 bytes it gives 25, and the bar gets 25 * Maximum \ 100.
                        Lbl_prozent.Text = loaded * 100 \ antwort.ContentLength
                        ProgressBar1.Value = CInt(Lbl_prozent.Text) * ProgressBar1.Maximum \ 100
                    End If
                    ' Processes pending window messages so the labels and bar repaint between
                    ' blocks, because the loop runs on the UI thread.
                    Application.DoEvents()
                    n = quelle.Read(puffer, 0, puffer.Length)
                Loop
            End Using
            Using zip = IO.Compression.ZipFile.OpenRead(ordner)
                For Each eintrag In zip.Entries
                    ' Entries with an empty Name are folders and are skipped. Only the file name
                    ' is used, so subfolders are flattened, and equal names overwrite each other
                    ' because overwrite is True.
                    If eintrag.Name <> "" Then IO.Compression.ZipFileExtensions.ExtractToFile(eintrag, ordnerstar & eintrag.Name, True)
                Next
            End Using
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of starcat.zip, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        StatusLbl1.Text = ordner & " is loaded and unpacked"
        Cursor = Cursors.Default
    End Sub

    ''' <summary>V of the comets: xx.x, between 01.0 and 25.9, as Execute checks it.</summary>
    Private Sub vmagcomet_Leave(sender As Object, e As EventArgs) Handles vmagcomet.Leave
        Dim meldung = ""
        ' The first failing check decides the message. For example, "7.5" fails the dot test,
        ' while "07.5" passes. Together the checks leave only 4-character values.
        If Len(vmagcomet.Text) > 4 Then
            meldung = "maximal field length for Select comets = 4; reduce your entry, please"
        ElseIf Mid(vmagcomet.Text, 3, 1) <> "." Then
            meldung = "Select comets : insert Vmag with format xx.x; change your entry, please"
        ElseIf Not Int32.TryParse(Mid(vmagcomet.Text, 1, 2), result) Then
            meldung = "Select Comets not numeric; change your entry, please"
        ElseIf Mid(vmagcomet.Text, 1, 2) < "01" Or Mid(vmagcomet.Text, 1, 2) > "25" Then
            meldung = "Select comets: Vmag between 01 and 25; change your entry, please"
        ElseIf Mid(vmagcomet.Text, 4, 1) < "0" Or Mid(vmagcomet.Text, 4, 1) > "9" Then
            meldung = "Select comets: Vmag between 01.0 and 25.9; change your entry, please"
        End If
        feldpruefung(vmagcomet, meldung)
    End Sub

    ''' <summary>Months since the last observation: three digits.</summary>
    Private Sub mbackcom_Leave(sender As Object, e As EventArgs) Handles mbackcom.Leave
        Dim meldung = ""
        If Len(mbackcom.Text) <> 3 Then
            meldung = "Last observation: 3 digits for the months; change your entry, please"
        ElseIf Not mbackcom.Text.All(AddressOf Char.IsDigit) Then
            meldung = "Last observation: months not numeric; change your entry, please"
        End If
        feldpruefung(mbackcom, meldung)
    End Sub

    ''' <summary>
    ''' A refused entry gets the focus back first (which may leave the other field) and then its
    ''' message in orange; fehler tells the caller.
    ''' </summary>
    Private Sub feldpruefung(feld As TextBox, meldung As String)
        ' Focus can fire the other field's Leave, which writes its own message. This field's
        ' message is therefore set after the focus change. A passing field clears both the text
        ' and fehler.
        If meldung <> "" Then feld.Focus()
        StatusLbl1.ForeColor = Color.Orange
        StatusLbl1.Text = meldung
        fehler = If(meldung = "", 0, 1)
    End Sub

    Private Sub But_Print_Click(sender As Object, e As EventArgs) Handles But_Print.Click
        ' The timestamp to the second names the hardcopy, so two clicks within the same second
        ' write the same file.
        vgldat2 = Format(Date.Now, "yyyy-MM-dd-HH-mm-ss")
        ' Captures the form that has focus, normally this one while its button is being clicked.
        Dim frm As Form = Form.ActiveForm
        Using bmp As New Bitmap(frm.Width, frm.Height)
            frm.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
            bmp.Save(ordnerarchiv & "Loading_" & Trim(vgldat2) & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        StatusLbl1.Text = "Loading Hardcopy saved to: " & ordnerarchiv & "Loading_" & Trim(vgldat2) & ".jpg"
    End Sub

    Private Sub But_explanations_Click(sender As Object, e As EventArgs) Handles But_explanations.Click
        ' The URL is handed to Help.ShowHelp with Lbl_explanations as the parent control.
        Help.ShowHelp(Lbl_explanations, "https://www.observatory.example/neoplanner_loading.htm")
    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

End Class
