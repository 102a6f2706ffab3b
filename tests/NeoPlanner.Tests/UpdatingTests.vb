''' <summary>
''' Checks the update window and the upload window, each reached as a My.Forms default instance
''' after the Harness creates the main form. versioncheck runs with versionnew.txt served from the
''' update host and versionact.txt stored locally, and the window's label then reports a new version
''' or an up-to-date one. Updating downloads the program files, saves new copies under new names,
''' writes a desktop shortcut and an update record, uploads the record and raises the stored
''' version. Without folder settings the window closes with a message. The upload test sends a
''' discovery file that lands under the local sftp folder.
''' </summary>
Public Class UpdatingTests

    ''' <summary>
    ''' Each file the update may fetch is served with its own name as content, so a saved file shows
    ''' which download it came from.
    ''' </summary>
    Private Shared ReadOnly Programs As String() = {"Neo Planner.exe", "update_CometasObs_vbparm.exe", "MPCephemLoad.exe", "NeocpLoad.exe",
        "NeoelementsLoad.exe", "NeoelementsselectLoad.exe", "NeoelementssortLoad.exe", "OrchestratescriptLoad.exe", "NeoPlannerUpdater.exe",
        "Newtonsoft.Json.dll", "Newtonsoft.Json.xml", "WinSCP.exe", "WinSCPnet.dll"}

    <Fact>
    Public Sub UpdateToANewerVersionFetchesTheFilesAndFlagsTheUpdater()
        Harness.Run(Sub(h)
                        h.Settings("K87", " ")
                        h.ObsCodes("K87 Danish Observatory")
                        For Each name In Programs
                            h.Serve("https://www.updates-host.example/Neoplanner/" & name, name)
                        Next
                        ' 4.6.0 served against 4.5.0 stored means a newer version is available.
                        h.Serve("https://www.updates-host.example/Neoplanner/versionnew.txt", "4.6.0")
                        h.WriteNeo("versionact.txt", "4.5.0")
                        Dim main = h.Main()
                        Harness.CallPrivate(main, "versioncheck")
                        Dim updating = Neo_Planner.My.MyProject.Forms.Updating
                        updating.Show()
                        Assert.Equal("New version available", updating.Lbl_better.Text)
                        updating.But_Updating.PerformClick()
                        Assert.Empty(h.Said)
                        Assert.True(updating.loadupdater)
                        ' New copies sit beside the running programs under names with a new
                        ' suffix, not in their place.
                        Assert.Equal("Neo Planner.exe", File.ReadAllText("C:\neosettings\Neo Plannernew.exe"))
                        Assert.Equal("NeocpLoad.exe", File.ReadAllText("C:\neosettings\NeocpLoad_new.exe"))
                        Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\"
                        Assert.Equal("C:\neosettings\NeoPlannerUpdater.exe", File.ReadAllLines(desktop & "NeoPlannerUpdater.lnk")(0))
                        Assert.Single(File.ReadAllLines("neo/plan/update_K87.txt"))
                        Assert.Contains("update_K87.txt", h.Uploaded())
                        Assert.Equal("4.6.0", h.ReadNeo("versionact.txt")(0))
                    End Sub)
    End Sub

    <Fact>
    Public Sub TheSameVersionIsUpToDate()
        Harness.Run(Sub(h)
                        h.Settings("K87", " ")
                        h.ObsCodes("K87 Danish Observatory")
                        ' The trailing line break still counts as the same version.
                        h.Serve("https://www.updates-host.example/Neoplanner/versionnew.txt", "4.5.0" & vbCrLf)
                        h.WriteNeo("versionact.txt", "4.5.0")
                        Harness.CallPrivate(h.Main(), "versioncheck")
                        Dim updating = Neo_Planner.My.MyProject.Forms.Updating
                        updating.Show()
                        Assert.Equal("Version is up-to-date", updating.Lbl_better.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub WithoutFolderSettingsTheWindowCloses()
        Harness.Run(Sub(h)
                        ' A settings.dat holding only the folder and obslist header lines has no
                        ' folder settings.
                        h.WriteNeo("settings.dat", Harness.Line(". folder"), Harness.Line("<obslist>"))
                        h.Main()
                        Dim updating = Neo_Planner.My.MyProject.Forms.Updating
                        updating.Show()
                        Assert.Contains("Save the settings For Folder And file Structure first, please!", h.Said)
                        Assert.False(updating.Visible)
                    End Sub)
    End Sub

    <Fact>
    Public Sub UploadSendsTheDiscoveriesToTheDailyFolder()
        Harness.Run(Sub(h)
                        File.WriteAllText("neo/obs/NEODisc_2023.txt", "discoveries")
                        h.Main()
                        Dim monthly = Neo_Planner.My.MyProject.Forms.Monthly
                        ' Upload takes its file, target folder and caller from the Monthly form,
                        ' so these fields are set before it is shown.
                        monthly.ordnerupload = "neo/obs/NEODisc_2023.txt"
                        monthly.ordneruploadhttp = "daily"
                        monthly.aufruf = "Monthly"
                        Dim upload = Neo_Planner.My.MyProject.Forms.Upload
                        upload.Show()
                        Dim sent = Directory.GetFiles("sftp", "NEODisc_2023.txt", SearchOption.AllDirectories)
                        Assert.Single(sent)
                        ' The file lands in a daily subfolder under sftp, and the window closes
                        ' after sending.
                        Assert.EndsWith("/daily/NEODisc_2023.txt", sent(0))
                        Assert.False(upload.Visible)
                    End Sub)
    End Sub

End Class
