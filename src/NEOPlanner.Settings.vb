Partial Public Class NEOPlanner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the active observatory from settings.dat, then its own settings file (settings.dat
    ''' itself while no code is chosen): the folders, the folder "done" mark, the position and the
    ''' camera. Each folder value carries its own trailing separator.
    ''' </summary>
    Private Sub loadsettings()
        ordnerset = "C:\neosettings\settings.dat"
        s_obsselect = "   "
        If Not IO.File.Exists(ordnerset) Then Exit Sub

        Dim settolese As New IO.StreamReader(New IO.FileStream(ordnerset, IO.FileMode.Open))
        Do Until settolese.Peek = -1
            set80 = settolese.ReadLine()
            If Mid(set80, 1, 9) = "<obslist>" Then
                s_obslist = Mid(set80, 10, 60)
                s_obsselect = Mid(set80, 78, 3)
                s_obsactiv = Mid(set80, 78, 3)
                ladenerlaubt = Mid(set80, 77, 1)
            End If
        Loop
        settolese.Close()

        If s_obsselect <> "   " Then ordnerset = "C:\neosettings\settings_" & RTrim(s_obsselect) & ".dat"
        If Not IO.File.Exists(ordnerset) Then Exit Sub

        s_starcat = ""
        Dim settolese2 As New IO.StreamReader(New IO.FileStream(ordnerset, IO.FileMode.Open))
        Do Until settolese2.Peek = -1
            set80 = settolese2.ReadLine()
            If Mid(set80, 1, 8) = ". folder" Then done = Mid(set80, 77, 4)
            If Mid(set80, 1, 7) = "<drive>" Then s_drive = Mid(set80, 8, 10)
            If Mid(set80, 1, 12) = "<basefolder>" Then s_basefolder = Mid(set80, 13, 20)
            If Mid(set80, 1, 9) = "<downast>" Then s_downast = Mid(set80, 10, 20)
            If Mid(set80, 1, 11) = "<downcomet>" Then s_downcomet = Mid(set80, 12, 20)
            If Mid(set80, 1, 9) = "<downneo>" Then s_downneo = Mid(set80, 10, 20)
            If Mid(set80, 1, 9) = "<downobs>" Then s_downobs = Mid(set80, 10, 20)
            If Mid(set80, 1, 11) = "<dailyplan>" Then s_dailyplan = Mid(set80, 12, 20)
            If Mid(set80, 1, 17) = "<dailyplanarchiv>" Then s_dailyplanarchiv = Mid(set80, 18, 20)
            If Mid(set80, 1, 9) = "<starcat>" Then s_starcat = Mid(set80, 10, 20)
            If Mid(set80, 1, 13) = "<observatory>" Then s_obscode = Mid(set80, 14, 3)
            If Mid(set80, 1, 10) = "<latitude>" Then s_latitude = Mid(set80, 11, 10)
            If Mid(set80, 1, 11) = "<longitude>" Then s_longitude = Mid(set80, 12, 10)
        Loop
        settolese2.Close()

        ordner1 = RTrim(s_drive)
        ordner2 = RTrim(ordner1) & RTrim(s_basefolder)
        ordner3 = RTrim(ordner2) & RTrim(s_downast)
        ordner4 = RTrim(ordner2) & RTrim(s_downcomet)
        ordner5 = RTrim(ordner2) & RTrim(s_downneo)
        ordner7 = RTrim(ordner2) & RTrim(s_downobs)
        ordnerplanning = RTrim(ordner2) & RTrim(s_dailyplan)
        ordnerarchiv = RTrim(ordner2) & RTrim(s_dailyplanarchiv)
        ' Without a <starcat> line the star folder stays empty and the start asks for it.
        ordnerstar = If(RTrim(s_starcat) = "", "", RTrim(ordner2) & RTrim(s_starcat))

        loadsettings3()
    End Sub

    ''' <summary>
    ''' Re-reads the active camera from the active station's settings file: its digit in column 20
    ''' of ". CCD parameters" and its name in columns 10 to 80 of the matching &lt;cameraN&gt; line,
    ''' shown in Lbl_camera.
    ''' </summary>
    Private Sub loadsettings3()
        If RTrim(s_obsactiv) <> "" Then ordnerset = "C:\neosettings\settings_" & RTrim(s_obsactiv) & ".dat"
        If Not IO.File.Exists(ordnerset) Then Exit Sub
        s_camera = ""
        s_cam1 = "" : s_cam2 = "" : s_cam3 = "" : s_cam4 = "" : s_cam5 = ""
        Dim xread3 As New IO.StreamReader(New IO.FileStream(ordnerset, IO.FileMode.Open))
        Do Until xread3.Peek = -1
            set80 = xread3.ReadLine()
            If Mid(set80, 1, 9) = ". CCD par" Then s_camera = Mid(set80, 20, 1)
            If Mid(set80, 1, 9) = "<camera1>" Then s_cam1 = RTrim(Mid(set80, 10, 71))
            If Mid(set80, 1, 9) = "<camera2>" Then s_cam2 = RTrim(Mid(set80, 10, 71))
            If Mid(set80, 1, 9) = "<camera3>" Then s_cam3 = RTrim(Mid(set80, 10, 71))
            If Mid(set80, 1, 9) = "<camera4>" Then s_cam4 = RTrim(Mid(set80, 10, 71))
            If Mid(set80, 1, 9) = "<camera5>" Then s_cam5 = RTrim(Mid(set80, 10, 71))
        Loop
        xread3.Close()

        If s_camera = "1" Then Lbl_camera.Text = s_cam1
        If s_camera = "2" Then Lbl_camera.Text = s_cam2
        If s_camera = "3" Then Lbl_camera.Text = s_cam3
        If s_camera = "4" Then Lbl_camera.Text = s_cam4
        If s_camera = "5" Then Lbl_camera.Text = s_cam5
    End Sub

    ''' <summary>
    ''' Chart1 shows the active station's observations month by month: one point for each
    ''' Monthly_&lt;obs&gt;_&lt;yyyyMM&gt;.txt that the Monthly window saved in ordner7, taken from its
    ''' "all observations" column. staty holds the months and stat their counts.
    ''' </summary>
    Private Sub statistik()
        Chart1.Series(0).Points.Clear()
        y3 = 0
        If RTrim(ordner7) = "" OrElse Not IO.Directory.Exists(ordner7) Then Exit Sub
        Dim dateien = IO.Directory.GetFiles(ordner7, "Monthly_" & RTrim(s_obsactiv) & "_*.txt")
        Array.Sort(dateien)
        For Each datei In dateien
            For Each stat160 In IO.File.ReadAllLines(datei)
                Dim spalte = Split(stat160, ",")
                ' Column 17 is "all observations"; the header line has no year in column 1.
                If spalte.Length > 16 AndAlso IsNumeric(spalte(0)) AndAlso y3 < 360 Then
                    y3 += 1
                    staty(y3) = spalte(0) & "." & spalte(1)
                    stat(y3) = CInt(Val(spalte(16)))
                    Chart1.Series(0).Points.AddXY(staty(y3), stat(y3))
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' versionakt is the installed version (versionact.txt), versionneu the one on the update
    ''' host (versionnew.txt, fetched into C:\neosettings\). Updating compares the two.
    ''' </summary>
    Private Sub versioncheck()
        versionakt = ""
        versionneu = ""
        If IO.File.Exists("C:\neosettings\versionact.txt") Then versionakt = IO.File.ReadAllText("C:\neosettings\versionact.txt").Trim()
        Try
            sUrl = "https://www.updates-host.example/Neoplanner/versionnew.txt"
            My.Computer.Network.DownloadFile(sUrl, "C:\neosettings\versionnew.txt", "", "", False, 50000, True)
            versionneu = IO.File.ReadAllText("C:\neosettings\versionnew.txt").Trim()
        Catch ex As Exception
            StatusLbl1.Text = "Version check failed: " & ex.Message
        End Try
    End Sub

End Class
