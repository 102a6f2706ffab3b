' Startup and observatory-switch logic for the main planner form. Main_Load runs once. It blocks a
' second running instance and finds the machine's public IP. It then checks the current Windows
' account SID against a downloaded license list. An unlicensed machine is registered and the
' program ends. A licensed one reads C:\neosettings\settings.dat, may pick an observatory, runs
' loadsettings, statistik and versioncheck, and loads the star catalogue text files into arrays.
' main_load2 handles a later change of the active observatory by offering to close open windows
' and reloading settings. Both share state through the Shared fields below, which each step
' overwrites as it goes.
Imports System.IO
Imports System.Net

Partial Public Class NEOPlanner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Line buffer reused for every file read here, and also as the 90-column registration record
    ''' built for an unlicensed machine.
    ''' </summary>
    Private Shared set80 As String
    Private Shared z100 As String
    Private Shared i As Integer
    ''' <summary>
    ''' Line counter for the file being read. After the license list is read it holds that list's
    ''' line count, which becomes the slot in hwl for the new registration record.
    ''' </summary>
    Private Shared z1 As Integer
    Private Shared ordnerhard As String
    Private Shared ordnerstar As String
    Private Shared s_obslist As String
    Private Shared s_IPGeoKey As String
    Private Shared sUrl As String
    Private Shared response As String
    ''' <summary>
    ''' Number of failed public-IP lookups so far; lookups stop after 10 retries.
    ''' </summary>
    Private Shared ipcheck As Integer
    ''' <summary>
    ''' Reset to 0 just before UploadInt; a value of 1 afterwards ends the program.
    ''' </summary>
    Private Shared licence As Integer
    Private Shared UTdate As DateTime
    Private Shared logdat As String
    ''' <summary>
    ''' Set to 1 when C:\neosettings already existed at startup, so a refused registration deletes
    ''' the folder only if this run created it.
    ''' </summary>
    Private Shared neoset As Integer
    Private Shared windowsversion As String

    Private Sub main_load2()

        ' Runs only when the observatory chosen in obslist differs from the one this form is
        ' using; otherwise only the cursor and repaint below happen.
        If s_obsactiv <> obslist.s_obsactiv Then

            Me.Cursor = Cursors.Default

            Dim str_observatory_changed = "Do you want to close all open NEO Planner windows of " & s_obsactiv & "? " & Chr(13) & Chr(10) & _
                "If not, you have to manually close the open windows yourself" & Chr(13) & Chr(10) & _
                "in order to work with the selected observatory."

            Dim response As Object
            ' Style 276 is YesNo (4) + Critical (16) + DefaultButton2 (256), so No is preselected.
            If MsgBox(str_observatory_changed, 276, "Observatory changed") = MsgBoxResult.Yes Then
                response = "Yes"
            Else
                response = "No"
            End If

            If response = "Yes" Then

                ' Each form is closed only if it is still alive and shown. The same two-step check
                ' repeats for every window below.
                If CCDParameters.IsDisposed = False Then
                    If CCDParameters.Visible = True Then
                        CCDParameters.Close()
                    End If
                End If

                If Common.IsDisposed = False Then
                    If Common.Visible = True Then
                        Common.Close()
                    End If
                End If

                If Eph_Detail.IsDisposed = False Then
                    If Eph_Detail.Visible = True Then
                        Eph_Detail.Close()
                    End If
                End If

                If Execute.IsDisposed = False Then
                    If Execute.Visible = True Then
                        Execute.Close()
                    End If
                End If

                If ExecuteSearch.IsDisposed = False Then
                    If ExecuteSearch.Visible = True Then
                        ExecuteSearch.Close()
                    End If
                End If

                If FileStructure.IsDisposed = False Then
                    If FileStructure.Visible = True Then
                        FileStructure.Close()
                    End If
                End If

                If GeoSettings.IsDisposed = False Then
                    If GeoSettings.Visible = True Then
                        GeoSettings.Close()
                    End If
                End If

                If Loading.IsDisposed = False Then
                    If Loading.Visible = True Then
                        Loading.Close()
                    End If
                End If

                If Log_Changes.IsDisposed = False Then
                    If Log_Changes.Visible = True Then
                        Log_Changes.Close()
                    End If
                End If

                If Monthly.IsDisposed = False Then
                    If Monthly.Visible = True Then
                        Monthly.Close()
                    End If
                End If

                If Monthly_Details.IsDisposed = False Then
                    If Monthly_Details.Visible = True Then
                        Monthly_Details.Close()
                    End If
                End If

                If Moon.IsDisposed = False Then
                    If Moon.Visible = True Then
                        Moon.Close()
                    End If
                End If

                If MoreObjects.IsDisposed = False Then
                    If MoreObjects.Visible = True Then
                        MoreObjects.Close()
                    End If
                End If

                If NEOCPCheck.IsDisposed = False Then
                    If NEOCPCheck.Visible = True Then
                        NEOCPCheck.Close()
                    End If
                End If

                If NEORanking.IsDisposed = False Then
                    If NEORanking.Visible = True Then
                        NEORanking.Close()
                    End If
                End If

                If NoGoArea.IsDisposed = False Then
                    If NoGoArea.Visible = True Then
                        NoGoArea.Close()
                    End If
                End If

                If Object_Anzeige.IsDisposed = False Then
                    If Object_Anzeige.Visible = True Then
                        Object_Anzeige.Close()
                    End If
                End If

                If Object_Information.IsDisposed = False Then
                    If Object_Information.Visible = True Then
                        Object_Information.Close()
                    End If
                End If

                If ObjectSelection.IsDisposed = False Then
                    If ObjectSelection.Visible = True Then
                        ObjectSelection.Close()
                    End If
                End If

                If Observations.IsDisposed = False Then
                    If Observations.Visible = True Then
                        Observations.Close()
                    End If
                End If

                If Revise.IsDisposed = False Then
                    If Revise.Visible = True Then
                        Revise.Close()
                    End If
                End If

                If Screenshot.IsDisposed = False Then
                    If Screenshot.Visible = True Then
                        Screenshot.Close()
                    End If
                End If

                If ShowChanges.IsDisposed = False Then
                    If ShowChanges.Visible = True Then
                        ShowChanges.Close()
                    End If
                End If

                If Sortout.IsDisposed = False Then
                    If Sortout.Visible = True Then
                        Sortout.Close()
                    End If
                End If
            End If

            ' The new observatory is adopted whether or not the windows were closed. Any window
            ' left open keeps data from the previous observatory, which is what the prompt warns
            ' about.
            s_obsactiv = obslist.s_obsactiv

            loadsettings()
            statistik()

        End If

        Me.Cursor = Cursors.Default
        Me.Refresh()

    End Sub

    Private Sub Main_Load()

        neodisccall = " "
        ' Startup order matters: Codes2 and codes run before HardwareId, hardware or hwlog are
        ' used below.
        windowsversion = My.Computer.Info.OSVersion
        Codes2()
        codes()


        ' The license key is the SID of the current Windows account, so a different user on the
        ' same computer has a different key.
        HardwareId = System.Security.Principal.WindowsIdentity.GetCurrent().User.Value

        pgmcount = 1
        ' One fixed SID is allowed two running processes instead of one.
        If HardwareId = "S-1-5-21-1000000000-2000000000-3000000000-1001" Then
            pgmcount = 2
        End If

        ' End stops the whole application at once, so nothing after this runs for a duplicate
        ' start.
        If Process.GetProcessesByName("Neo Planner").Length > pgmcount Then ' andere Programme zählen damit
            MessageBox.Show("NEO Planner is already activ! Not more than one session allowed, leave this message, please")
            End
        Else

        End If

        'test ipnummer
        ipadr = ""
        ipcheck = 0
101:

        ' An IP echo service is asked for the public address. On failure it retries after 200 ms,
        ' up to 10 retries (11 attempts, about 2 s of waiting), then ends the program.
        Try

            Dim wClient As New WebClient
            WANip = wClient.DownloadString("http://checkip.dyndns.org/")

        Catch ex As Exception
            If ipcheck < 10 Then
                ipcheck = ipcheck + 1
                Threading.Thread.Sleep(200)
                GoTo 101
            End If

            MessageBox.Show("Check your internet connection, please! - NEO Planner IP is ended")
            End
        End Try

        Dim strTemp() As String = WANip.Split(" ")
        WANip = strTemp(5)

        i = InStr(WANip, "<")

        If i > 0 Then

            ipadr = Mid(WANip, 1, i - 1)

        End If

        neoset = 0
        ordners = "C:\neosettings\"

        ' The folder is created here if missing, because the license file is downloaded into it
        ' next.
        If IO.Directory.Exists(ordners) Then
            neoset = 1
        Else
            My.Computer.FileSystem.CreateDirectory(RTrim(ordners))
        End If

        Me.Cursor = Cursors.WaitCursor

        StatusLbl1.Text = "Checking License - wait please !"
        Try
            sUrl = "https://www.stargazer-site.example/Neoplanner/" & hardware & ".txt"
            ordner = ordners & hardware & ".txt"
            ' Arguments: no user name or password, no progress UI, 50 000 ms connection timeout,
            ' overwrite an existing file.
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        Catch ex As Exception

            Me.Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Check of License failed, check your Internet connection and try again, please", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End

        End Try

        hardok = 0
        Dim rcb As New FileStream(ordner, FileMode.Open)
        Dim rc As New StreamReader(rcb)

        z1 = 0
        ' Any line exactly equal to HardwareId licenses the machine. The downloaded copy is
        ' deleted after reading.
        Do While rc.Peek <> -1

            set80 = rc.ReadLine

            z1 = z1 + 1

            If set80 = HardwareId Then
                hardok = 1
            End If

        Loop
        rc.Close()
        My.Computer.FileSystem.DeleteFile(ordner)
        StatusLbl1.Text = ""

        ' Unlicensed path. Whatever the answer, this branch finishes with End, so an unlicensed
        ' machine never reaches the settings load below.
        If hardok = 0 Then

            Me.Cursor = Cursors.Default
            Dim set81 As Object
            Dim response As Object
            set81 = "Answer yes if you want to request a license for Neo Planner, the tool for optimizing your observation night. " & Chr(13) & Chr(10) & _
                "The program is free of charge and some hardware-related measures are taken for licensing." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                "A license is linked to your computer and cannot be transferred to other computers. A separate license must be requested for each computer." & Chr(13) & Chr(10) & _
                "Please do this process only once for a single Computer!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                "After you answered Y, send me an email to: neoplanner@skywatch.example please." & Chr(13) & Chr(10) & _
                "Then I activate your computer for NEO Planner." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                "Clear skies, Max Mustermann, Z99 Hilltop Station"

            set81 = MsgBox(set81, 276, "Request a license of Neo Planner")

            If set81 = MsgBoxResult.Yes Then
                response = "Yes"
            Else
                response = "No"
                ' Refusing removes C:\neosettings only when it did not exist before this run.
                If IO.Directory.Exists(ordners) And neoset = 0 Then
                    IO.Directory.Delete(ordners)
                End If
                End
            End If

            If response = "Yes" Then

                Try
                    sUrl = "https://www.stargazer-site.example/Neoplanner/" & hwlog & ".txt"

                    ordner = "C:\neosettings\" & hwlog & ".txt"
                    My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
                Catch ex As Exception

                    Me.Cursor = Cursors.Default
                    set81 = MessageBox.Show(ex.Message, "Request a license failed, check your Internet connection and try again, please", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End

                End Try
                ' Builds a fixed-width record: SID in columns 1-46, IP in 50-69, and a timestamp
                ' formatted like "yyyy.MM.dd HH mm ss" (19 characters) in 71-89. The gaps stay
                ' spaces, and longer values are cut to their field width by the Mid statement.
                set80 = Space(90)

                Mid(set80, 1, 46) = HardwareId
                Mid(set80, 50, 20) = ipadr

                UTdate = Date.Now
                logdat = (Format$(UTdate, "yyyy.MM.dd HH mm ss"))
                Mid(set80, 71, 19) = logdat
                hwl(z1) = set80

                ordnerhard = ordners & hardware & "_sich.txt"

                ' The record is appended both to a local *_sich.txt file that is kept and to the
                ' downloaded hwlog file. Only the hwlog file is handed to UploadInt and then
                ' deleted.
                Dim rcbh As New FileStream(ordnerhard, FileMode.Append)
                Dim rch As New StreamWriter(rcbh)
                rch.WriteLine(set80)
                rch.Close()

                ' append new entry to each login-file

                Dim rcb2 As New FileStream(ordner, FileMode.Append)
                Dim rc2 As New StreamWriter(rcb2)

                rc2.WriteLine(set80)
                rc2.Close()
                ordnerupload = ordner
                licence = 0

                If IO.File.Exists(ordnerupload) Then
                    UploadInt()

                End If
                My.Computer.FileSystem.DeleteFile(ordner)

                If licence = 1 Then
                    MessageBox.Show("no internet connection, NEO Planner is ended")
                    End
                End If

                '  settingsfiles
                ordners = "C:\neosettings\"

                ' After registration the settings files are still loaded and a confirmation is
                ' shown, but the program then ends without entering normal startup.
                ladenfiles()

                Me.Cursor = Cursors.Default

                Lbl_welcome.Enabled = False
                Lbl_welcome.Visible = False
                Lbl_hardware.Visible = True
                Lbl_hardware.Show()
                Me.Show()
                MessageBox.Show("The program is loaded successfully! " & Chr(13) & Chr(10) & "Now send me an email so that I can enter your hardware code in the authorization list." & Chr(13) & Chr(10) & "I'll get back to you when it's done.!")
            End If

            End

        End If

        ' admin check end
        SelectObservatoryToolStripMenuItem.Enabled = False
        ordners = "C:\neosettings\"

        ' Without settings.dat all observatory parsing is skipped, and loadsettings and statistik
        ' still run with the defaults set here.
        If IO.File.Exists(RTrim(ordners) & "settings.dat") Then
            ordnerset = RTrim(ordners) & "settings.dat"

            Dim raz As New FileStream(ordnerset, FileMode.Open)
            Dim ra As New StreamReader(raz)

            s_obslist = ""
            s_obsactiv = ""
            s_obsselect = "   "

            z1 = 0
            Do While ra.Peek <> -1

                set80 = ra.ReadLine
                z1 = z1 + 1

                ' Fixed layout: "<ipgeokey>" occupies columns 1-10 and the key follows in 11-42.
                ' For "<obslist>", columns 10-69 hold the list as 3-character codes, column 77
                ' holds ladenerlaubt, and 78-80 hold the active code.
                If Mid(set80, 1, 10) = "<ipgeokey>" Then
                    s_IPGeoKey = Mid(set80, 11, 32)  'ipgeokey
                End If

                If Mid(set80, 1, 9) = "<obslist>" Then
                    s_obslist = Mid(set80, 10, 60) 'obslist
                    s_obsactiv = Mid(set80, 78, 3)  'obsactive
                    s_obsselect = Mid(set80, 78, 3)

                    ladenerlaubt = Mid(set80, 77, 1)

                    ' A blank second code slot (column 4 of the list) means a single observatory,
                    ' so switching is disabled.
                    If Mid(s_obslist, 4, 1) = " " Then
                        SelectObservatoryToolStripMenuItem.Enabled = False
                    Else
                        SelectObservatoryToolStripMenuItem.Enabled = True
                    End If
                End If
            Loop

            ra.Close()

            ' The code "XXX" marks the welcome state: the welcome label replaces the hardware
            ' label, and versioncheck is skipped further down.
            If Mid(s_obsselect, 1, 3) = "XXX" Then
                Lbl_hardware.Enabled = False
                Lbl_hardware.Visible = False
                Lbl_welcome.Enabled = True
                Lbl_welcome.Visible = True
                Lbl_welcome.Show()

            Else

                ' With a second code present the user picks an observatory first. settings.dat is
                ' then read again, taking only the <obslist> line, so the active code reflects the
                ' file after the dialog closes. s_IPGeoKey keeps its value from the first pass.
                If Mid(s_obslist, 4, 3) <> "   " Then
                    obslist.ShowDialog()

                    ordnerset = RTrim(ordners) & "settings.dat"

                    Dim raz3 As New FileStream(ordnerset, FileMode.Open)
                    Dim ra3 As New StreamReader(raz3)

                    s_obslist = ""
                    s_obsactiv = ""
                    s_obsselect = "   "

                    z1 = 0
                    Do While ra3.Peek <> -1

                        set80 = ra3.ReadLine
                        z1 = z1 + 1

                        If Mid(set80, 1, 9) = "<obslist>" Then
                            s_obslist = Mid(set80, 10, 60) 'obslist
                            s_obsactiv = Mid(set80, 78, 3)  'obsactive
                            s_obsselect = Mid(set80, 78, 3)

                            ladenerlaubt = Mid(set80, 77, 1)

                            If Mid(s_obslist, 4, 1) = " " Then
                                SelectObservatoryToolStripMenuItem.Enabled = False
                            Else
                                SelectObservatoryToolStripMenuItem.Enabled = True
                            End If
                        End If
                    Loop

                    ra3.Close()

                End If

            End If

        Else

        End If

        loadsettings()

        statistik()
        If Mid(s_obsselect, 1, 3) <> "XXX" Then
            versioncheck()
        End If

        ' An empty catalogue folder skips all catalogue reading but still updates the status bar
        ' at label 77.
        If ordnerstar = "" Then
            MessageBox.Show("Define the file structure of the star catalogue in the settings and load it with the Loading tab, please")
            GoTo 77
        End If

        ordner = RTrim(ordnerstar) & "notes.txt"

        ' notes.txt acts as the marker that the catalogue was loaded. Only its existence is
        ' checked before the four catalogue files are opened.
        If IO.File.Exists(ordner) Then

            'lesen cfg_notes
            y2n = 0
            Dim rbu As New FileStream(ordner, FileMode.Open)
            Dim ru As New StreamReader(rbu)
            ' Each array is filled from index 1 because its counter is incremented before storing.
            ' After the loop the counter equals the number of lines read.
            Do While ru.Peek <> -1
                z100 = ru.ReadLine
                y2n += 1
                notes(y2n) = z100
            Loop

            ru.Close()

            'lesen k$_bsc5

            ordner = (RTrim(ordnerstar) & "k_bsc5.txt")
            y2b = 0
            Dim rbb As New FileStream(ordner, FileMode.Open)
            Dim rb As New StreamReader(rbb)
            Do While rb.Peek <> -1
                z100 = rb.ReadLine
                y2b += 1

                bsc5(y2b) = z100

            Loop

            rb.Close()

            'lesen k$_hipparcos

            ordner = (RTrim(ordnerstar) & "k_hip.txt")
            y2h = 0
            Dim rbh As New FileStream(ordner, FileMode.Open)
            Dim rh As New StreamReader(rbh)
            Do While rh.Peek <> -1
                z100 = rh.ReadLine
                y2h += 1

                hip(y2h) = z100

            Loop

            rh.Close()

            'lesen k$_tycho

            ordner = (RTrim(ordnerstar) & "k_tycho.txt")
            y2t = 0
            Dim rbt As New FileStream(ordner, FileMode.Open)
            Dim rt As New StreamReader(rbt)
            Do While rt.Peek <> -1
                z100 = rt.ReadLine
                y2t += 1

                tyc(y2t) = z100

            Loop

            rt.Close()

            'lesen k$_ngc

            ordner = (RTrim(ordnerstar) & "k_NI2021.txt")
            Dim rbc As New FileStream(ordner, FileMode.Open)
            rc = New StreamReader(rbc)
            Do While rc.Peek <> -1
                z100 = rc.ReadLine
                y2ngc += 1

                ngc(y2ngc) = z100

            Loop
            rc.Close()

        Else

            MessageBox.Show("load the star catalog with the Preparation/Loading files tab, please")

        End If
77:
        ' Reached on both the normal path and the GoTo 77 skip, so the active observatory is
        ' always shown once startup completes.
        StatusActObs.Text = "Active observatory: " & s_obsactiv

        StatusStrip1.Update()

        Me.Cursor = Cursors.Default

    End Sub
End Class
