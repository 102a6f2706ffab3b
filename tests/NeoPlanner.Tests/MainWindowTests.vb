''' <summary>
''' Checks the main window's start-up and menus without its licence Load. h.Main sets the private
''' fields that check would leave, and tests call loadsettings themselves before looking at labels,
''' folder fields, the chart, the station list, opened windows, the screenshot and the close-down
''' uploads. Windows that must be on screen are shown through Harness.ShowWithoutLoad. Each test
''' writes its station files before calling loadsettings.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' The 2 at column 20 picks the second camera, so the label reads Beta.
    ''' </summary>
    Private Shared ReadOnly Camera As String() = {
        Harness.Line(". CCD parameters", "2", 20), Harness.Line("<camera1>", "Alpha"), Harness.Line("<camera2>", "Beta")}

    <Fact>
    Public Sub SettingsAtStartSetTheFoldersTheCameraAndTheStarFolder()
        Harness.Run(Sub(h)
                        h.Settings("K87", " ", Camera)
                        Dim main = h.Main()
                        ' loadsettings runs only after Main has set the settings folder and
                        ' separator.
                        Harness.CallPrivate(main, "loadsettings")
                        Assert.Equal("Beta", main.Lbl_camera.Text)
                        Assert.Equal("done", main.done)
                        ' Each folder is drive, base folder and subfolder joined, so ./ + neo/ +
                        ' star/ gives ./neo/star/. done comes from column 77 of the ". folder"
                        ' line.
                        Assert.Equal("./neo/star/", Harness.Field(main, "ordnerstar"))
                        Assert.Equal("./neo/archiv/", Harness.Field(main, "ordnerarchiv"))
                        Assert.Equal("./neo/obs/", Harness.Field(main, "ordner7"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub WithoutAStarcatLineTheStarFolderStaysEmpty()
        Harness.Run(Sub(h)
                        h.Settings("K87", " ")
                        ' The file is rewritten without its starcat line.
                        File.WriteAllLines("C:\neosettings\settings_K87.dat", h.ReadNeo("settings_K87.dat").Where(Function(l) Not l.StartsWith("<starcat>")))
                        Dim main = h.Main()
                        Harness.CallPrivate(main, "loadsettings")
                        Assert.Equal("", Harness.Field(main, "ordnerstar"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub ChartPlotsTheMonthsTheMonthlyWindowSaved()
        Harness.Run(Sub(h)
                        h.Settings("K87", " ")
                        Dim header = "Year,Month,#,Observatory,Country,Discoveries,a,b,c,d,e,f,g,h,i,j, all observations,all objects"
                        ' The files are written with February first and include another station's
                        ' month. Only K87's two months are expected, in month order, each with its
                        ' "all observations" value: 25 and 40, never Z99's 99.
                        File.WriteAllLines("neo/obs/Monthly_K87_202302.txt", {header, "2023,02,1,K87,Germany,0,1,1,1,1,0,0,5,2,0,0,40,9,"})
                        File.WriteAllLines("neo/obs/Monthly_K87_202301.txt", {header, "2023,01,1,K87,Germany,0,1,1,1,1,0,0,5,2,0,0,25,7,"})
                        File.WriteAllLines("neo/obs/Monthly_Z99_202301.txt", {header, "2023,01,1,Z99,Spain,0,1,1,1,1,0,0,5,2,0,0,99,7,"})
                        Dim main = h.Main()
                        Harness.CallPrivate(main, "loadsettings")
                        Harness.CallPrivate(main, "statistik")
                        Dim points = main.Chart1.Series(0).Points
                        Assert.Equal({"2023.01", "2023.02"}, points.Select(Function(p) p.AxisLabel).ToArray())
                        Assert.Equal({25.0, 40.0}, points.Select(Function(p) p.YValues(0)).ToArray())
                    End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingAnotherObservatoryRewritesTheListAndReloadsTheMainWindow()
        Harness.Run(Sub(h)
                        ' K87Z99 lists both stations with K87 active. Z99's settings are K87's
                        ' with the camera renamed Gamma, so the label shows which file the main
                        ' window read last.
                        h.Settings("K87Z99", " ", Camera)
                        File.WriteAllLines("C:\neosettings\settings_Z99.dat", h.ReadNeo("settings_K87.dat").Select(Function(l) l.Replace("Beta", "Gamma")))
                        h.ObsCodes("K87 Danish Observatory", "Z99 Clixby")
                        ' A trailing blank line in ObsCodes.txt must not add an entry; exactly two
                        ' are expected.
                        File.AppendAllText("neo/ast/ObsCodes.txt", vbCrLf)
                        Dim main = h.Main()
                        Harness.CallPrivate(main, "loadsettings")
                        ' The start's own dialog chose a station; the menu opens the same window again.
                        Dim list = Neo_Planner.My.MyProject.Forms.obslist
                        ' ShowDialog returns once the Harness timer answers it with OK.
                        list.ShowDialog()
                        list.Show()
                        Assert.Equal(2, list.ListBoxObs.Items.Count)
                        list.ListBoxObs.SelectedIndex = 1
                        ' No answers the question of whether to close K87's windows.
                        h.Answers.Enqueue(DialogResult.No)
                        list.But_confirm.PerformClick()
                        ' Columns 78 to 80 of the obslist line hold the active code. Before them
                        ' come the 9-character tag, 60 characters of codes, 7 blanks and the
                        ' upload flag at column 77.
                        Assert.Equal("Z99", Mid(h.ReadNeo("settings.dat")(0), 78, 3))
                        Assert.Contains("Do you want to close all open NEO Planner windows of K87? " & vbCrLf & "If not, you have to manually close the open windows yourself" & vbCrLf & "in order to work with the selected observatory.", h.Said)
                        ' After the switch, the main window has reloaded from settings_Z99.dat.
                        Assert.Equal("Gamma", main.Lbl_camera.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub ConfirmingAStationWithoutSettingsLeavesSettingsDatAsItWas()
        Harness.Run(Sub(h)
                        h.Settings("K87", " ")
                        ' The active code Q11 has no settings_Q11.dat.
                        h.WriteNeo("settings.dat", Harness.Line("<obslist>", "K87Q11".PadRight(60) & "        Q11"))
                        Dim before = h.ReadNeo("settings.dat")
                        h.Main()
                        Dim list = Neo_Planner.My.MyProject.Forms.obslist
                        list.Show()
                        ' The missing settings are reported as soon as the window is shown.
                        Assert.Contains("No seetings for observatory Q11 found, abort!", h.Said)
                        list.But_confirm.PerformClick()
                        Assert.Equal(before, h.ReadNeo("settings.dat"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub CameraChosenAfterAMenuIsShownInTheLabel()
        Harness.Run(Sub(h)
                        h.Settings("K87", " ", Camera)
                        h.ObsCodes("K87 Danish Observatory")
                        Dim main = h.Main()
                        Harness.CallPrivate(main, "loadsettings")
                        ' ShowWithoutLoad keeps the licence Load from running while the menu is
                        ' used.
                        Harness.ShowWithoutLoad(main)
                        main.CCDParametersToolStripMenuItem.PerformClick()
                        ' Index 0 is the first camera, Alpha.
                        Neo_Planner.My.MyProject.Forms.CCDParameters.ListBox1.SelectedIndex = 0
                        Assert.Equal("Alpha", main.Lbl_camera.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub EachMenuItemOpensItsWindow()
        Harness.Run(Sub(h)
                        h.Settings("K87", " ")
                        h.ObsCodes("K87 Danish Observatory")
                        Dim main = h.Main()
                        Harness.CallPrivate(main, "loadsettings")
                        Dim opened As New List(Of String)
                        For Each item In {main.GEOSettingsToolStripMenuItem, main.FolderAndFileStructureToolStripMenuItem, main.SelectionToolStripMenuItem,
                                main.NoGoAreasToolStripMenuItem, main.CommonRestrictionsToolStripMenuItem, main.MoreObjectsManuallyToolStripMenuItem,
                                main.ParkingStarsToolStripMenuItem, main.TransmissionToolStripMenuItem, main.ScreenshotsToolStripMenuItem,
                                main.DiscoveryLocationsToolStripMenuItem}
                            ' Windows already open are subtracted, so each click contributes only
                            ' the titles of the windows it opened, in item order.
                            Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                            item.PerformClick()
                            opened.AddRange(Application.OpenForms.Cast(Of Form)().Except(before).Select(Function(f) f.Text))
                        Next
                        ' The Transmission item opens the Privacy window, and Discovery locations
                        ' opens NEO graphics.
                        Assert.Equal({"GEO settings", "Folder and file structure", "Object selection", "No-Go-Areas", "Common restrictions",
                                      "More objects manually", "Parking stars", "Privacy", "Screenshots", "NEO graphics"}, opened.ToArray())
                        ' Single requires that exactly one Common window is open.
                        Dim common = Application.OpenForms.OfType(Of Neo_Planner.Common)().Single()
                        common.But_Moon.PerformClick()
                        Assert.True(Application.OpenForms.OfType(Of Neo_Planner.Moon)().Any())
                    End Sub)
    End Sub

    <Fact>
    Public Sub SaveWindowWritesTheScreenshotAndTheCameraLabelOpensCCDParameters()
        Harness.Run(Sub(h)
                        h.Settings("K87", " ")
                        Dim main = h.Main()
                        Harness.CallPrivate(main, "loadsettings")
                        Harness.ShowWithoutLoad(main)
                        ' The window is activated and messages are pumped for 500 ms before the
                        ' save button is pressed.
                        main.Activate()
                        h.Pump(500)
                        main.But_Print.PerformClick()
                        ' Exactly one NEOPlanner_ screenshot must appear in the archive folder.
                        Assert.Single(Directory.GetFiles("neo/archiv", "NEOPlanner_*.jpg"))
                        ' OnClick is protected, so it is called through reflection to act as a
                        ' click on the label.
                        Harness.CallPrivate(main.Lbl_camera, "OnClick", EventArgs.Empty)
                        Assert.True(Neo_Planner.My.MyProject.Forms.CCDParameters.Visible)
                    End Sub)
    End Sub

    <Fact>
    Public Sub ClosingUploadsThePlanAndSettingsRemovesScreenshotsAndStartsTheUpdater()
        Harness.Run(Sub(h)
                        ' The "+" goes into column 77 of settings.dat as the upload flag.
                        h.Settings("K87", "+")
                        h.Loader("NeoPlannerUpdater.exe")
                        File.WriteAllText("neo/plan/orchtemplate.txt", "plan")
                        File.WriteAllText("neo/archiv/Screenshot1_K87.jpg", "local")
                        Dim main = h.Main()
                        Harness.CallPrivate(main, "loadsettings")
                        Harness.ShowWithoutLoad(main)
                        ' An upload makes the server's folder of the host; it holds the station's screenshots.
                        File.WriteAllText("first.txt", "first")
                        Harness.SetField(main, "ordnerupload", "first.txt")
                        Harness.CallPrivate(main, "UploadInt")
                        Dim host = Directory.CreateDirectory(Path.Combine(Directory.GetDirectories("sftp").Single(), "home/www/public_html/html")).FullName
                        File.WriteAllText(Path.Combine(host, "Screenshot_K87.jpg"), "remote")
                        Dim updating = Neo_Planner.My.MyProject.Forms.Updating
                        ' Updating is shown without its Load, with loadupdater set, before the
                        ' main window closes.
                        Harness.ShowWithoutLoad(updating)
                        updating.loadupdater = True
                        main.Close()
                        Assert.Contains("orchtemplate_K87.txt", h.Uploaded())
                        Assert.Contains("settings_K87.dat", h.Uploaded())
                        ' Closing must delete the station's screenshot on the server.
                        Assert.False(File.Exists(Path.Combine(host, "Screenshot_K87.jpg")))
                        ' The renamed plan file must not be left in neo/plan.
                        Assert.False(File.Exists("neo/plan/orchtemplate_K87.txt"))
                        ' The updater is started as a separate process, so the test sleeps for up
                        ' to 20 seconds until loader.log has a line.
                        Dim waited = Date.Now.AddSeconds(20)
                        Do While h.LoaderLog().Length = 0 AndAlso Date.Now < waited
                            Threading.Thread.Sleep(100)
                        Loop
                        Assert.Equal({"NeoPlannerUpdater.exe C:\neosettings\settings_K87.dat"}, h.LoaderLog())
                    End Sub)
    End Sub

    <Fact>
    Public Sub InstallFetchesTheFilesAndWritesTheShortcuts()
        Harness.Run(Sub(h)
                        ' These seventeen names are served, each with its own name as the content.
                        Dim files = {"Neo Planner.exe", "update_CometasObs_vbparm.exe", "MPCephemLoad.exe", "NeocpLoad.exe", "NeoelementsLoad.exe",
                                     "NeoelementsselectLoad.exe", "NeoelementssortLoad.exe", "OrchestratescriptLoad.exe", "NeoPlannerUpdater.exe",
                                     "WinSCP.exe", "WinSCPnet.dll", "Newtonsoft.Json.dll", "Newtonsoft.Json.xml", "NeoPlannerIcon.ico", "ObsCodes.txt",
                                     "settings_init.dat", "settings_XYZ.dat"}
                        For Each name In files
                            h.Serve("https://www.planner-downloads.example/Neoplanner/" & name, name)
                        Next
                        ' The install folder must exist before ladenfiles writes into it.
                        Directory.CreateDirectory("C:\neosettings\")
                        Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\"
                        Dim main = h.Main()
                        main.ladenfiles()
                        Assert.Empty(h.Said)
                        Assert.Equal("Neo Planner.exe", File.ReadAllText("C:\neosettings\Neo Planner.exe"))
                        ' settings_init.dat is installed as settings.dat, and settings_XYZ.dat as
                        ' settings_XXX.dat.
                        Assert.Equal("settings_init.dat", File.ReadAllText("C:\neosettings\settings.dat"))
                        Assert.Equal("settings_XYZ.dat", File.ReadAllText("C:\neosettings\settings_XXX.dat"))
                        Assert.Equal("ObsCodes.txt", File.ReadAllText("C:\neosettings\ObsCodes.txt"))
                        ' Each shortcut is read as text lines: the target program, then the icon.
                        Assert.Equal({"C:\neosettings\Neo Planner.exe", "C:\neosettings\NeoPlannerIcon.ico"}, File.ReadAllLines(desktop & "Neo Planner.lnk"))
                        Assert.Equal({"C:\neosettings\NeoPlannerUpdater.exe", "C:\neosettings\NeoPlannerIcon.ico"}, File.ReadAllLines(desktop & "NeoPlannerUpdater.lnk"))
                    End Sub)
    End Sub

End Class
