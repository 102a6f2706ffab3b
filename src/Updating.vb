Imports System
Imports System.Math
Imports System.IO
Imports System.Xml
Imports System.Security
Imports System.Text.Encoding
Imports Microsoft.VisualBasic
Imports Newtonsoft.Json
Imports WinSCP
Imports IWshRuntimeLibrary
Imports System.Windows.Forms.DataVisualization.Charting


Public Class Updating
    Private Shared set80, set160, ipt300 As String
    Private Shared olst(20) As String
    Private Shared tset(1000), tsetd(1000) As String
    Private Shared i, i1, i2, enterx, lR, result, ipcheck As Integer
    Private Shared pfeil As String
    Public HardwareId As String
    Private WANip As String
    Private Shared ipadr As String
    Private Shared ordner, ordner1, ordner2, ordner3, ordner4, ordnerset, ordnerdownload, ordnerplanning, ordnerupload As String
    Private Shared ordneruploadfrom, ordnervon, ordnernach As String
    Private Shared s_drive, s_basefolder, s_downast, s_downcomet, s_dailyplan, s_latitude, s_longitude, s_IPGeoKey, s_solarnoon, s_offsetut As String
    Private Shared i_offsetut As Integer
    Private Shared s_obslist, s_obsselect, s_obsactiv As String
    Private Shared s_st, s_mi, s_sk As String
    Private Shared str2, str3 As String
    Private Shared SerialA As DateTime
    Private Shared SerialB As DateTime
    Private Shared SerialC As DateTime
    Private Shared vgldat As String
    Private Shared ladenerlaubt As String
    Private Shared raclette, bogen, muss, haben, beule, bande, spessart, kimme, clara, paul, lucas, corona As String
    Private Shared leberwurst, blutwurst, besserwisser, senf, ati, basta, spitze, hardware, hwlog As String
    Private Shared httpcode As String
    Private Shared sBuffer, sUrl, response, sdummy, versionakt, versionneu As String
    Private Shared fehler As Integer
    Public loadupdater As Boolean

    Private Sub Update_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        versionakt = Trim(NEOPlanner.versionakt)
        versionneu = Trim(NEOPlanner.versionneu)
        loadupdater = False

        execute.Visible = False
        Lbl_akt.Text = versionakt
        Lbl_neu.Text = versionneu

        If versionakt < versionneu Then
            Lbl_better.ForeColor = Color.Red
            Lbl_better.Text = "New version available"
        Else
            Lbl_better.ForeColor = Color.LimeGreen
            Lbl_better.Text = "Version is up-to-date"
        End If

        Call Codes2()
        Call codes()

        fehler = 0

        ordnerset = "C:\neosettings\settings.dat"

        Dim settolesen As New FileStream(ordnerset, FileMode.Open)

        Dim settolese As New StreamReader(settolesen)

        StatusLbl1.Text = ""
        Lbl_obs.Text = "   "
        s_obsselect = "   "

        Do Until settolese.Peek = -1

            set80 = settolese.ReadLine()

            If Mid(set80, 1, 9) = "<obslist>" Then
                s_obslist = Mid(set80, 10, 60)
                s_obsselect = Mid(set80, 78, 3)
                s_obsactiv = Mid(set80, 78, 3)
                ladenerlaubt = Mid(set80, 77, 1)
            End If

        Loop

        Call settolese.Close()

        If s_obsselect = "   " Then
            ordnerset = "C:\neosettings\settings.dat"
        Else
            ordnerset = "C:\neosettings\settings_" & RTrim(s_obsselect) & ".dat"
        End If

        Dim settolesen2 As New FileStream(ordnerset, FileMode.Open)
        Dim settolese2 As New StreamReader(settolesen2)
        i1 = 0

        Lbl_obs.Text = "   "

        Try
            Do Until settolese2.Peek = -1

                set80 = settolese2.ReadLine()
                i1 = i1 + 1
                tset(i1) = set80

                If s_obsselect = "   " And Mid(set80, 1, 8) = ". folder" And Mid(set80, 77, 4) <> "done" Then
                    StatusLbl1.Text = "Save the settings for Folder and file structure first, please!"
                    MessageBox.Show("Save the settings For Folder And file Structure first, please!")
                    Call settolese2.Close()
                    fehler = 1
                    GoTo ende3
                End If

                If Mid(set80, 1, 7) = "<drive>" Then
                    s_drive = Mid(set80, 8, 10)
                End If
                If Mid(set80, 1, 12) = "<basefolder>" Then
                    s_basefolder = Mid(set80, 13, 20)
                End If
                If Mid(set80, 1, 9) = "<downast>" Then
                    s_downast = Mid(set80, 10, 20)
                End If
                If Mid(set80, 1, 11) = "<downcomet>" Then
                    s_downcomet = Mid(set80, 12, 20)
                End If
                If Mid(set80, 1, 11) = "<dailyplan>" Then
                    s_dailyplan = Mid(set80, 12, 20)
                End If

                ordner1 = RTrim(s_drive)
                ordner2 = RTrim(ordner1) & RTrim(s_basefolder)
                ordner3 = RTrim(ordner2) & RTrim(s_downast)
                ordner4 = RTrim(ordner2) & RTrim(s_downcomet)
                ordnerplanning = RTrim(ordner2) & RTrim(s_dailyplan)

                If Mid(set80, 1, 13) = "<observatory>" Then
                    Lbl_obs.Text = Mid(set80, 14, 3)
                    Call ObservatoryCheck()
                End If

                If Mid(set80, 1, 10) = "<latitude>" Then
                    s_latitude = Mid(set80, 11, 10)
                End If
                If Mid(set80, 1, 11) = "<longitude>" Then
                    s_longitude = Mid(set80, 12, 10)
                End If

                If Mid(set80, 1, 10) = "<ipgeokey>" Then
                    s_IPGeoKey = Mid(set80, 11, 32)
                End If

            Loop
        Finally
            Call settolese2.Close()
        End Try

        StatusLblZeit.Text = CStr(DateTime.Now)
        StatusActObs.Text = "Active observatory: " & s_obsactiv

ende3:
        If fehler = 1 Then
            Call Me.Close()
        End If

    End Sub

    Public Sub codes()

        spitze = NEOPlanner.spitze

        Mid(raclette, 5, 6) = "ing.te"
        senf = NEOPlanner.senf
        Mid(raclette, 1, 4) = "host"
        paul = NEOPlanner.paul
        haben = NEOPlanner.haben
        blutwurst = NEOPlanner.blutwurst
        kimme = NEOPlanner.kimme

    End Sub

    Private Sub ObservatoryCheck()
        Lbl_observatory.Text = ""
        StatusLbl1.Text = ""

        ordner = RTrim(ordner3) & "ObsCodes.txt"
        Dim obstolesen As New FileStream(ordner, FileMode.Open)
        Dim obstolese As New StreamReader(obstolesen)

        Lbl_observatory.Text = ""
        Do Until obstolese.Peek = -1

            set160 = obstolese.ReadLine()

            If Mid(set160, 1, 3) = Lbl_obs.Text Then
                Lbl_observatory.Text = Mid(set160, 31, 70)
                GoTo ende
            End If
        Loop

        If Lbl_obs.Text <> "XXX" Then
            StatusLbl1.Text = "not listed Observatory; retry your entry, please"
        Else
            Lbl_observatory.Text = "Default Observatory"
        End If
ende:
        Call obstolese.Close()

    End Sub

    Private Sub Codes2()
        clara = NEOPlanner.clara
        bande = NEOPlanner.bande
        corona = NEOPlanner.corona
        pfeil = NEOPlanner.pfeil

        hardware = NEOPlanner.hardware

        raclette = "                  "
        muss = NEOPlanner.muss
        beule = NEOPlanner.beule
        leberwurst = NEOPlanner.leberwurst
        ati = NEOPlanner.ati
        lucas = NEOPlanner.lucas
        bogen = NEOPlanner.bogen
        basta = NEOPlanner.basta
        spessart = NEOPlanner.spessart

        Mid(raclette, 17, 2) = "de"
        Mid(raclette, 11, 6) = "lekom."
        hwlog = NEOPlanner.hwlog
        besserwisser = NEOPlanner.besserwisser

    End Sub

    Private Sub But_Updating_Click(sender As Object, e As EventArgs) Handles But_Updating.Click

        execute.Visible = False
        StatusLbl1.Text = ""

        loadupdater = False

        Me.Cursor = Cursors.WaitCursor

        execute.Visible = True
        StatusLbl1.Text = "Update running"

        Try

            sUrl = "https://www.updates-host.example/Neoplanner/Neo Planner.exe"

            ordner = "C:\neosettings\Neo Plannernew.exe"

            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

            sUrl = "https://www.updates-host.example/Neoplanner/update_CometasObs_vbparm.exe"

            ordner = "C:\neosettings\update_CometasObs_vbparm_new.exe"

            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

            sUrl = "https://www.updates-host.example/Neoplanner/MPCephemLoad.exe"

            ordner = "C:\neosettings\MPCephemLoad_new.exe"

            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

            sUrl = "https://www.updates-host.example/Neoplanner/NeocpLoad.exe"

            ordner = "C:\neosettings\NeocpLoad_new.exe"

            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

            sUrl = "https://www.updates-host.example/Neoplanner/NeoelementsLoad.exe"

            ordner = "C:\neosettings\NeoelementsLoad_new.exe"

            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

            sUrl = "https://www.updates-host.example/Neoplanner/NeoelementsselectLoad.exe"

            ordner = "C:\neosettings\NeoelementsselectLoad_new.exe"

            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

            sUrl = "https://www.updates-host.example/Neoplanner/NeoelementssortLoad.exe"

            ordner = "C:\neosettings\NeoelementssortLoad_new.exe"

            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

            sUrl = "https://www.updates-host.example/Neoplanner/OrchestratescriptLoad.exe"

            ordner = "C:\neosettings\orchestratescriptLoad_new.exe"

            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

            sUrl = "https://www.updates-host.example/Neoplanner/NeoPlannerUpdater.exe"

            ordner = "C:\neosettings\NeoPlannerUpdater.exe"

            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

            sUrl = "https://www.updates-host.example/Neoplanner/Newtonsoft.Json.dll"

            ordner = "C:\neosettings\Newtonsoft.Json.dll"

            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

            sUrl = "https://www.updates-host.example/Neoplanner/Newtonsoft.Json.xml"

            ordner = "C:\neosettings\Newtonsoft.Json.xml"

            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

            sUrl = "https://www.updates-host.example/Neoplanner/WinSCP.exe"

            ordner = "C:\neosettings\WinSCP.exe"

            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

            sUrl = "https://www.updates-host.example/Neoplanner/WinSCPnet.dll"

            ordner = "C:\neosettings\WinSCPnet.dll"

            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

            Dim WshShell As New IWshRuntimeLibrary.WshShell

            Dim strDesktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            Dim strShortcutTarget As String = strDesktop & "\NeoPlannerUpdater.lnk"

            Dim shortcut As IWshRuntimeLibrary.IWshShortcut = CType(WshShell.CreateShortcut(strShortcutTarget), IWshRuntimeLibrary.IWshShortcut)

            shortcut.TargetPath = "C:\neosettings\NeoPlannerUpdater.exe"

            shortcut.IconLocation = "C:\neosettings\NeoPlannerIcon.ico"

            shortcut.Save()

            Call Upload()
            StatusLbl1.Text = "The lastest version of Neo Planner is loaded."
            Me.Cursor = Cursors.Default
            execute.Visible = False

            loadupdater = True
            Call System.Windows.Forms.Application.Exit()

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Dim button1 As System.Windows.Forms.MessageBoxButtons = System.Windows.Forms.MessageBoxButtons.OK
            Dim msgIcon As System.Windows.Forms.MessageBoxIcon = System.Windows.Forms.MessageBoxIcon.Exclamation

            Dim result As System.Windows.Forms.DialogResult =
            System.Windows.Forms.MessageBox.Show(ex.Message.ToString, "Download Error of the last Neo Planner.exe, check your Internet connection", button1, msgIcon)
            Call Close()

        End Try

        execute.Visible = False
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Upload()
        ordner = RTrim(ordnerplanning) & "update_" & s_obsselect & ".txt"

        Dim osources1 As New FileStream(ordner, FileMode.Append)
        Dim osources2 As New StreamWriter(osources1)

        SerialC = Now
        vgldat = Format(SerialC, "yyyy.MM.dd HH mm ss")
        HardwareId = NEOPlanner.HardwareId
        ipadr = NEOPlanner.ipadr

        sdummy = vgldat & "       " & HardwareId & "       " & ipadr
        osources2.WriteLine(sdummy)
        osources2.Close()
        ordnerupload = ordner

        If File.Exists(ordnerupload) = True Then
            Call UploadInt()
        End If

        ordnervon = "C:\neosettings\versionnew.txt"
        ordnernach = "C:\neosettings\versionact.txt"

        If File.Exists(ordnervon) Then
            My.Computer.FileSystem.CopyFile(ordnervon, ordnernach, True)

        End If

    End Sub

    Private Sub UploadInt()
        sdummy = "ssh-rsa" & besserwisser & beule
        Try
            ' Initialize WinSCP
            Dim sessionOptions As New SessionOptions With
                 {.Protocol = Protocol.Sftp,
                  .HostName = raclette,
                  .UserName = ("admin" & RTrim(ati) & RTrim(lucas) & RTrim(clara) & RTrim(paul) & RTrim(kimme) & RTrim(bogen) & RTrim(pfeil) & RTrim(spitze)),
                  .Password = (RTrim(blutwurst) & RTrim(leberwurst) & RTrim(senf) & RTrim(corona)),
                  .SshHostKeyFingerprint = basta & "-ed25" & besserwisser & beule}

            Using session As New Session
                ' Connect
                session.Open(sessionOptions)

                ' Upload files
                Dim transferOptions As New TransferOptions With {.TransferMode = TransferMode.Binary}

                Dim transferResult As TransferOperationResult
                transferResult =
                    session.PutFiles(ordnerupload, ("/" & muss & "/www/" & haben & "_html/" & bande & spessart & "/"), False, transferOptions)

                ' Throw on any error
                transferResult.Check()

                For Each transfer In transferResult.Transfers
                Next
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Update_FormClosing(sender As Object, ex As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Call Close()
    End Sub
End Class
