Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Math
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TrackBar
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Globalization.CultureInfo
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Menu

Imports WinSCP
Imports System.ServiceProcess

Partial Public Class [NEOPlanner]
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Resets the observatory list fields, makes sure the settings folder exists, then downloads
    ''' each program file, helper, library and data file in a fixed order and finally places two
    ''' desktop shortcuts. The first download that fails shows its message and leaves the method, so
    ''' the files after it in the sequence are not fetched and no shortcuts are made.
    ''' </summary>
    Sub ladenfiles()
        s_obslist = ""
        s_obsactiv = ""

        ' The empty Then branch does nothing when the folder already exists; only a missing folder
        ' leads to Foldercreate.
        If IO.Directory.Exists(ordners) Then
        Else
            Foldercreate()
            ' enterx still being 0 after Foldercreate is taken to mean the settings are not
            ' available, and End stops the process at once without further form events.
            If enterx = 0 Then
                MessageBox.Show("The program can't run without the settings file, abort.")
                End
            End If
        End If

        'Update of NEOPlanner - wird für alle user - nicht für jede config segmentierbar  - alle User müssen auf dem gleichen Pfad sein

        Cursor = Cursors.WaitCursor
        ' The wait cursor and this status text stay in place until all downloads succeed; each
        ' failure path resets the cursor itself.
        StatusLbl1.Text = "Loading of Neo planner active - wait please !"

        ' hier die liste der files zum auto down / update laden - start
        Try
            ' Executables and libraries are written to the fixed C:\neosettings folder, while the
            ' icon, codes and settings files further down go under ordners. The shortcuts at the
            ' end point into ordners, so they only reach these executables when ordners names that
            ' same folder.
            sUrl = "https://www.planner-downloads.example/Neoplanner/Neo Planner.exe"
            ordner = "C:\neosettings\Neo Planner.exe"
            ' The arguments are an empty user name and password, no progress dialog, a 50000 ms
            ' timeout and True to overwrite, so every run replaces the local copy with the
            ' server's file.
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            ' The cursor is reset before the message box so the user is not left with the wait
            ' cursor while reading the error.
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of Neo Planner.exe, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            ' Application.Exit only asks the message loop to close. Exit Sub is still needed so
            ' the remaining downloads and the shortcut code do not run during shutdown.
            Application.Exit()
            Exit Sub
        End Try
        Try
            sUrl = "https://www.planner-downloads.example/Neoplanner/update_CometasObs_vbparm.exe"
            ordner = "C:\neosettings\update_CometasObs_vbparm.exe"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of update_CometasObs_vbparm.exe, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try
        Try
            sUrl = "https://www.planner-downloads.example/Neoplanner/MPCephemLoad.exe"
            ordner = "C:\neosettings\MPCephemLoad.exe"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of MPCephemLoad.exe, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try
        Try
            sUrl = "https://www.planner-downloads.example/Neoplanner/NeocpLoad.exe"
            ordner = "C:\neosettings\NeocpLoad.exe"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of NeocpLoad.exe, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try
        Try
            sUrl = "https://www.planner-downloads.example/Neoplanner/NeoelementsLoad.exe"
            ordner = "C:\neosettings\NeoelementsLoad.exe"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of NeoelementsLoad.exe, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try
        Try
            sUrl = "https://www.planner-downloads.example/Neoplanner/NeoelementsselectLoad.exe"
            ordner = "C:\neosettings\NeoelementsselectLoad.exe"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of NeoelementsselectLoad.exe, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try
        Try
            sUrl = "https://www.planner-downloads.example/Neoplanner/NeoelementssortLoad.exe"
            ordner = "C:\neosettings\NeoelementssortLoad.exe"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of NeoelementssortLoad.exe, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try
        Try
            sUrl = "https://www.planner-downloads.example/Neoplanner/OrchestratescriptLoad.exe"
            ordner = "C:\neosettings\OrchestratescriptLoad.exe"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of OrchestratescriptLoad.exe, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try

        Try
            sUrl = "https://www.planner-downloads.example/Neoplanner/NeoPlannerUpdater.exe"
            ordner = "C:\neosettings\NeoPlannerUpdater.exe"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of NeoPlannerUpdater.exe, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try

        ' The WinSCP executable and its .NET assembly are fetched as a pair, followed by the JSON
        ' library and its documentation file.
        Try
            sUrl = "https://www.planner-downloads.example/Neoplanner/WinSCP.exe"
            ordner = "C:\neosettings\WinSCP.exe"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of WinSCP.exe, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try
        Try
            sUrl = "https://www.planner-downloads.example/Neoplanner/WinSCPnet.dll"
            ordner = "C:\neosettings\WinSCPnet.dll"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of WinSCPnet.dll, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try
        Try
            sUrl = "https://www.planner-downloads.example/Neoplanner/Newtonsoft.Json.dll"
            ordner = "C:\neosettings\Newtonsoft.Json.dll"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of Newtonsoft.Json.dll, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try
        Try
            sUrl = "https://www.planner-downloads.example/Neoplanner/Newtonsoft.Json.xml"
            ordner = "C:\neosettings\Newtonsoft.Json.xml"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of Newtonsoft.Json.xml, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try
        Try
            ' From here on, files go under ordners; RTrim strips trailing spaces from the folder
            ' name before the file name is appended.
            sUrl = "https://www.planner-downloads.example/Neoplanner/NeoPlannerIcon.ico"
            ordner = RTrim(ordners) & "NeoPlannerIcon.ico"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of NeoPlannerIcon.ico, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try
        Try
            sUrl = "https://www.planner-downloads.example/Neoplanner/ObsCodes.txt"
            ordner = RTrim(ordners) & "ObsCodes.txt"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of ObsCodes.txt, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try
        Try
            ' The remote initial settings file is saved under the name settings.dat, overwriting
            ' any existing local settings that activobs later reads.
            sUrl = "https://www.planner-downloads.example/Neoplanner/settings_init.dat"
            ordner = RTrim(ordners) & "settings.dat"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of settings_init.dat, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try
        Try
            ' Saved locally under a different name than the remote file; the same overwrite rule
            ' applies.
            sUrl = "https://www.planner-downloads.example/Neoplanner/settings_XYZ.dat"
            ordner = RTrim(ordners) & "settings_XXX.dat"
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Download Error of settings_XXX.dat, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Application.Exit()
            Exit Sub
        End Try
        ' Only reached when every download above succeeded.
        StatusLbl1.Text = "The last Version of Neo Planner is loaded."
        Cursor = Cursors.Default

        'Link erstellen
        ' CREATE Shortcut to EXCUTABLE.
        Dim shell As New IWshRuntimeLibrary.WshShell
        Dim shortcutLocationAndName As String
        ' The link is named after Application.ProductName and placed on the current user's
        ' desktop. CreateShortcut on an existing .lnk path loads that link, so Save updates it
        ' rather than adding a second one.
        shortcutLocationAndName = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & Application.ProductName & ".lnk"
        Dim shortcut As IWshRuntimeLibrary.IWshShortcut = shell.CreateShortcut(shortcutLocationAndName)

        ' Set shortcut path.
        shortcut.TargetPath = ordners & "Neo Planner.exe"

        ' Set icon path.
        shortcut.IconLocation = ordners & "NeoPlannerIcon.ico"

        ' Save.
        shortcut.Save()


        ' A second, independent shortcut for the updater with a fixed name; it reuses the same
        ' icon file downloaded above.
        Dim shell2 As New IWshRuntimeLibrary.WshShell
        Dim shortcutLocationAndName2 As String
        shortcutLocationAndName2 = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & "NeoPlannerUpdater.lnk"
        Dim shortcut2 As IWshRuntimeLibrary.IWshShortcut = shell2.CreateShortcut(shortcutLocationAndName2)
        ' Set shortcut path.
        shortcut2.TargetPath = ordners & "NeoPlannerUpdater.exe"
        ' Set icon path.
        shortcut2.IconLocation = ordners & "NeoPlannerIcon.ico"

        ' Save.
        shortcut2.Save()


    End Sub
    ''' <summary>
    ''' Fetches a forecast for the stored latitude and longitude into a per-observatory file named
    ''' weather_ plus s_obscode plus .dat under ordners. A coordinate holding exactly one space
    ''' skips the download altogether.
    ''' </summary>
    Sub Wettersub()
        If s_latitude <> " " And s_longitude <> " " Then
            Try
                sUrl = "https://weather-ydn-yql.media.yahoo.com/forecastrss?lat=" & RTrim(s_latitude) & "&lon=" & RTrim(s_longitude) & "&u=c"
                ordner = RTrim(ordners) & "weather_" & s_obscode & ".dat"
                My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
            Catch ex As Exception
                Cursor = Cursors.Default
                ' A failed weather download only shows a warning; the program keeps running,
                ' unlike the failures in ladenfiles.
                response = MessageBox.Show(ex.Message, "Download Error of weather_" & s_obscode & ".dat, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Captures whichever form is active at the moment of the click and saves it as a JPEG under
    ''' ordnerarchiv, named with the current time as yyyy-MM-dd-HH-mm-ss. Two clicks within the same
    ''' second produce the same file name.
    ''' </summary>
    Private Sub But_Print_Click(sender As Object, e As EventArgs) Handles But_Print.Click ' screenshot
        SerialB = Date.Now
        vgldat2 = Format(SerialB, "yyyy-MM-dd-HH-mm-ss")
        Dim frm As Form = Form.ActiveForm

        ' DrawToBitmap renders the whole form at its current size, title bar included; Using
        ' disposes the bitmap once it is saved.
        Using bmp As New Bitmap(frm.Width, frm.Height)
            frm.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
            bmp.Save(ordnerarchiv & "NEOPlanner_" & Trim(vgldat2) & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg) ' Speicherort
        End Using
        ' The status text rebuilds the same path as the save call, so both must change together.
        StatusLbl1.Text = "Screen Hardcopy saved to: " & ordnerarchiv & "NEOPlanner_" & Trim(vgldat2) & ".jpg"

    End Sub

    Private Sub Lbl_camera_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Lbl_camera.Click


        ' Uses the default instance of CCDParameters, so repeated clicks show the same form again
        ' instead of opening new copies.
        CCDParameters.Show()

    End Sub

    Private Sub But_Restart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles But_Restart.Click


        ' restartx is set just before End, which terminates the process at once without raising
        ' FormClosing or other form events.
        restartx = True
        End

    End Sub


    ''' <summary>
    ''' Assigns fixed text fragments to shared fields and builds ordnerpapa from some of them.
    ''' Nothing depends on input, so calling it again only restores the same values.
    ''' </summary>
    Sub Codes2()

        'codes
        buggi = "www"
        clara = "2p7"
        bande = "Neo"
        corona = "#%"
        pfeil = "online."
        hardware = "hardware"
        raclette = "                  "
        muss = "home"
        ' beule is joined from two-character groups with trenn between them, so trenn must already
        ' be set before this method runs.
        beule = "51" & trenn & "05" & trenn & "70" & trenn & "7a" & trenn & "6e" & trenn & "5d" & trenn & "64" & trenn & "03" & trenn & "f7" & trenn & "a3" & trenn & "00" & trenn & "f9" & trenn & "fb" & trenn & "79" & trenn & "96"
        leberwurst = "ron"
        ati = "@"
        susi = "html"
        lucas = "w05"
        tablette = "public"
        bogen = "ge.t-"
        basta = "ssh"
        spessart = "planner"
        ' Mid as a statement overwrites characters in place inside the 18-space raclette buffer:
        ' positions 17 to 18 first, then 11 to 16, leaving the first ten as spaces.
        Mid(raclette, 17, 2) = "de"
        Mid(raclette, 11, 6) = "lekom."
        hwlog = "hw_log"

        ' besserwisser also ends with trenn, which again needs trenn set beforehand.
        besserwisser = "519 255 7f" & trenn
        brause = "www"

        ' ordnerpapa is a slash-separated path assembled from muss, buggi, tablette and susi and
        ' ending in a Screenshot folder; changing any of those fragments changes this path.
        ordnerpapa = "/" & muss & "/" & buggi & "/" & tablette & "_" & susi & "/" & susi & "/Screenshot"

    End Sub

    ''' <summary>
    ''' Reads settings.dat line by line and takes its values from the last line starting with
    ''' "&lt;obslist&gt;". Without such a line, s_obslist and s_obsactiv stay empty and s_obsselect
    ''' stays three spaces.
    ''' </summary>
    Sub activobs()
        ordnerset = RTrim(ordners) & "settings.dat"
        ' FileMode.Open throws if settings.dat is missing; ladenfiles is the code shown that
        ' writes this file.
        Dim sread As New IO.FileStream(ordnerset, IO.FileMode.Open)
        Dim reader As New IO.StreamReader(sread)
        s_obslist = ""
        s_obsactiv = ""
        s_obsselect = "   "
        z1 = 0
        Do While reader.Peek <> -1

            set80 = reader.ReadLine
            z1 = z1 + 1
            ' The record uses fixed columns: characters 10 to 69 hold the list, character 77 the
            ' flag stored in ladenerlaubt, and characters 78 to 80 the active code, which also
            ' becomes the initial selection.
            If Mid(set80, 1, 9) = "<obslist>" Then
                s_obslist = Mid(set80, 10, 60)
                s_obsactiv = Mid(set80, 78, 3)
                s_obsselect = Mid(set80, 78, 3)
                ladenerlaubt = Mid(set80, 77, 1)
                ' The menu item is enabled only when the list has text beyond its first three
                ' characters; a blank fourth character, as with a single three-character entry,
                ' disables it.
                If Mid(s_obslist, 4, 1) = " " Then
                    SelectObservatoryToolStripMenuItem.Enabled = False
                Else
                    SelectObservatoryToolStripMenuItem.Enabled = True
                End If


            End If
        Loop
        ' Closing the reader also closes the underlying FileStream, so the file is not left
        ' locked.
        reader.Close()

    End Sub

End Class
