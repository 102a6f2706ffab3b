''' <summary>
''' Checks the planning window. Open writes a station whose settings hold every selection the window
''' shows, and copies the loader program under each planning program's name. It then serves the
''' NEOCP list and the two ESA close-approach lists and shows the window. A successful run saves the
''' edited fields to settings_K87.dat, stores the lists under neo/ast and starts the programs, whose
''' calls appear in loader.log. A bad field stops the run before any of that happens.
''' </summary>
Public Class ExecuteTests

    ''' <summary>
    ''' The order matters: loader.log must list the programs in exactly this order, each with the
    ''' settings file's path.
    ''' </summary>
    Private Shared ReadOnly Programs As String() = {"NeocpLoad.exe", "NeoelementsLoad.exe", "NeoelementsselectLoad.exe",
        "MPCephemLoad.exe", "NeoelementssortLoad.exe", "OrchestratescriptLoad.exe"}

    ''' <summary>The station's planning selection as Execute saves it, and the camera's lines.</summary>
    Private Shared Function Open(h As Harness) As Neo_Planner.Execute
        ' Five object-class lines, all with the same value.
        Dim klassen = {"<withMCA>", "<withTJN>", "<withCEN>", "<withTNO>", "<withHYA>"}.Select(Function(t) Harness.Line(t, "n 18.0 10.0    n"))
        ' The maxbel line is written by hand and padded to 100, not to the Line helper's 80.
        h.Settings("K87", " ", {Harness.Line("<withcomets>", "y y y"), Harness.Line("<fromyear>", "2000"), Harness.Line("<toyear>", "2024"),
                   Harness.Line("<withnumbered>", "n 18.0 10.0"), Harness.Line("<withownobjects>", "n"), Harness.Line("<executestart>", "auto"),
                   ("<maxbel>121 011 045 030 090").PadRight(100), Harness.Line("<mf>", "20.0"), Harness.Line("<vmagneo>", "20.5 10.0"),
                   Harness.Line("<vmagcomet>", "14.0"), Harness.Line(". CCD parameters", "1", 20), Harness.Line("<camera1>", "Alpha"),
                   Harness.Line("<skybackgroun1>", "21.50")}.Concat(klassen).ToArray())
        h.ObsCodes("K87 Danish Observatory")
        ' Each planning program name gets a copy of the loader, which records its name and
        ' argument in loader.log.
        For Each name In Programs
            h.Loader(name)
        Next
        ' Each served body is a single word, so the test can tell which download ended up in which
        ' file.
        h.Serve("https://minorplanetcenter.net/iau/NEO/neocp.txt", "neocp")
        h.Serve("https://neo.ssa.esa.int/PSDB-portlet/download?file=esa_upcoming_close_app", "upcoming")
        h.Serve("https://neo.ssa.esa.int/PSDB-portlet/download?file=esa_recent_close_app", "recent")
        h.Main()
        Dim execute = Neo_Planner.My.MyProject.Forms.Execute
        execute.Show()
        Return execute
    End Function

    <Fact>
    Public Sub PlanningSavesTheSelectionFetchesTheListsAndRunsThePlanningPrograms()
        Harness.Run(Sub(h)
                        Dim execute = Open(h)
                        Assert.Equal("Alpha", execute.Lbl_camera.Text)
                        Assert.Equal("2000", execute.Fromyear.Text)
                        execute.Toyear.Text = "2023"
                        execute.vmagcomet.Text = "15.5"
                        execute.But_Execute.PerformClick()
                        ' Planning goes on after the click returns, so messages are pumped for up
                        ' to 60 seconds until the finished status appears.
                        Dim waited = Date.Now.AddSeconds(60)
                        Do While execute.StatusLbl1.Text <> "Planning of the coming night finished" AndAlso Date.Now < waited
                            h.Pump(100)
                        Loop
                        Assert.Equal(Programs.Select(Function(p) p & " C:\neosettings\settings_K87.dat").ToArray(), h.LoaderLog())
                        Dim saved = h.ReadNeo("settings_K87.dat")
                        Assert.Contains(Harness.Line("<toyear>", "2023"), saved)
                        Assert.Contains(Harness.Line("<vmagcomet>", "15.5"), saved)
                        ' The ESA lists are stored under shorter names than their download
                        ' parameter; for example, esa_recent_close_app becomes
                        ' esa_recent_close.txt.
                        Assert.Equal("neocp", File.ReadAllText("neo/ast/neocp.txt"))
                        Assert.Equal("recent", File.ReadAllText("neo/ast/esa_recent_close.txt"))
                        Assert.Equal("upcoming", File.ReadAllText("neo/ast/esa_upcoming_close.txt"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub AWrongFieldStopsThePlanningWithItsMessage()
        Harness.Run(Sub(h)
                        Dim execute = Open(h)
                        ' 5.5 lacks the two-digit xx.x form.
                        execute.vmagcomet.Text = "5.5"
                        execute.But_Execute.Focus()
                        execute.But_Execute.PerformClick()
                        Assert.Equal("Select comets : insert Vmag with format xx.x; change your entry, please", execute.StatusLbl1.Text)
                        ' Pumping for 300 ms gives anything the click might have started time to
                        ' show up in loader.log.
                        h.Pump(300)
                        Assert.Empty(h.LoaderLog())
                        ' The refused value was never saved, so the file still holds 14.0.
                        Assert.Contains(Harness.Line("<vmagcomet>", "14.0"), h.ReadNeo("settings_K87.dat"))
                    End Sub)
    End Sub

End Class
