Public Class ReviseTests

    ''' <summary>A template line: the texts given at their columns, blanks to 270.</summary>
    Friend Shared Function Zeile(ParamArray teile As Object()) As String
        Dim z = New String(" "c, 270).ToCharArray()
        For k = 0 To teile.Length - 1 Step 2
            Dim s = CStr(teile(k + 1))
            s.CopyTo(0, z, CInt(teile(k)) - 1, s.Length)
        Next
        Return New String(z)
    End Function

    ''' <summary>A night's plan: three header lines, an asteroid, a NEOCP object, a comet and a parking star.</summary>
    Friend Shared Function Plan() As String()
        Return {". Planning K87", ".", Zeile(1, "START", 10, "2024.05.01 21:30:00", 48, "12h30", 146, "21:30"),
                Zeile(1, "MPL", 5, "2024 AB1", 30, "2024.05.01", 41, "21:35", 47, "12:34:56.789", 60, "+12:34:56", 120, "012.5", 126, "010", 132, "NEO  ", 166, "001", 176, "23:35", 210, "001"),
                Zeile(1, "P21abcd", 30, "2024.05.01", 41, "22:00", 132, "NEOCP", 152, "0.00100", 166, "002", 210, "002"),
                Zeile(1, "C/2024 A1", 30, "2024.05.01", 41, "22:30", 166, "003", 210, "001"),
                Zeile(1, "Star", 7, "Park star 1", 146, "04:30", 166, "004")}
    End Function

    Private Shared Function Open(h As Harness, Optional publish As String = " ", Optional plan As String() = Nothing, Optional more As String = "") As Neo_Planner.Revise
        h.Settings("K87", " ", Harness.Line("<executestart>", "auto"), Harness.Line("<WArevise>", "0900"), more)
        If publish <> " " Then h.WriteNeo("settings.dat", Harness.Line("<obslist>", "K87".PadRight(60) & "      " & publish & " K87"))
        h.ObsCodes("K87 Danish Observatory")
        File.WriteAllLines("neo/plan/orchtemplate.txt", If(plan, ReviseTests.Plan()))
        h.Loader("OrchestratescriptLoad.exe")
        Harness.CallPrivate(h.Main(), "loadsettings")
        Dim revise = Neo_Planner.My.MyProject.Forms.Revise
        revise.Show()
        Return revise
    End Function

    Private Shared Function Names(revise As Neo_Planner.Revise) As String()
        Return revise.ListView.Items.Cast(Of ListViewItem)().Select(Function(r) r.SubItems(0).Text & " " & r.SubItems(1).Text).ToArray()
    End Function

    Private Shared Sub Key(revise As Neo_Planner.Revise, row As Integer, keyCode As Keys)
        revise.ListView.SelectedItems.Clear()
        revise.ListView.Items(row).Selected = True
        Harness.CallPrivate(revise, "ListView_KeyUp", revise.ListView, New KeyEventArgs(keyCode))
    End Sub

    <Fact>
    Public Sub OpeningListsThePlannedObjects()
        Harness.Run(Sub(h)
                        Dim revise = Open(h)
                        Assert.Equal({"001 2024 AB1", "002 P21abcd", "003 C/2024 A1", "004 Park star 1"}, Names(revise))
                        Dim rows = revise.ListView.Items
                        Assert.Equal({Color.Blue, Color.Firebrick, Color.ForestGreen}, {rows(0).SubItems(1).ForeColor, rows(1).SubItems(1).ForeColor, rows(2).SubItems(1).ForeColor})
                        Assert.Equal({"2024.05.01", "21:35", "12:34:56.789", "+12:34:56"}, {rows(0).SubItems(2).Text, rows(0).SubItems(3).Text, rows(0).SubItems(4).Text, rows(0).SubItems(5).Text})
                        Assert.Equal("PARK", rows(3).SubItems(18).Text)
                        Assert.Equal("2024.05.01 21:30:00 ", revise.Startzeit.Text)
                        Assert.Equal("Danish Observatory", revise.Lbl_observatory.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub LightListShowsTheTimesOfTheLatestPlanning()
        Harness.Run(Sub(h)
                        File.WriteAllText("neo/ast/iptimezone.txt", "{""date_time_ymd"":""2024-05-01T21:30:15+0200""}")
                        File.WriteAllText("neo/ast/ipastronomy.txt", "{""sunset"":""20:41"",""sunrise"":""05:58"",""solar_noon"":""13:20"",""moonrise"":""02:10"",""moonset"":""11:30""}")
                        Dim times = {"sun_set", "18:41", "end_civil", "19:20", "end_nautical", "20:10", "end_astronomical", "21:15", "mid_dark", "23:10",
                                     "begin_astronomical", "01:05", "begin_nautical", "02:10", "begin_civil", "03:00", "sun_rise", "03:58", "moon_rise", "00:10", "moon_set", "09:30"}
                        Dim answer = "{""observer"":{"
                        For k = 0 To times.Length - 1 Step 2
                            answer &= """" & times(k) & """:""2024-05-0" & If(times(k + 1) < "12", "2 ", "1 ") & times(k + 1) & ""","
                        Next
                        h.Serve("https://ssd-api.jpl.nasa.gov/sbwobs.api?mpc-code=K87&obs-time=" & Format(Date.UtcNow.AddDays(1), "yyyy-MM-dd") &
                                "&vmag-min=10.0&vmag-max=16.0&elev-min=20&sb-group=neo&sb-kind=a&maxoutput=10&output-sort=name&optical=true",
                                answer & """dark_time"":""03:50""},""shown_objects"":""10""}")
                        Dim revise = Open(h)
                        Assert.Equal({"Sun set 2024-05-01 20:41", "End civil twilight 2024-05-01 21:20", "End nautical twilight 2024-05-01 22:10",
                                      "End astronomical twilight 2024-05-01 23:15", "Middle of the dark night 2024-05-02 01:10",
                                      "Begin astronomical twilight 2024-05-02 03:05", "Begin nautical twilight 2024-05-02 04:10",
                                      "Begin civil twilight 2024-05-02 05:00", "Sun rise 2024-05-02 05:58", "Moon rise 2024-05-02 02:10",
                                      "Moon set 2024-05-02 11:30"}, revise.ListBox1.Items.Cast(Of String)().ToArray())
                    End Sub)
    End Sub

    <Fact>
    Public Sub EditKeysChangeThePlanAndPlanAgain()
        Harness.Run(Sub(h)
                        Dim revise = Open(h)
                        Key(revise, 1, Keys.Delete)
                        Assert.Equal({"001 2024 AB1", "003 C/2024 A1", "004 Park star 1"}, Names(revise))
                        Assert.DoesNotContain(File.ReadAllLines("neo/plan/orchtemplate.txt"), Function(l) l.StartsWith("P21abcd"))
                        Assert.StartsWith("P21abcd", File.ReadAllLines("neo/plan/orchdelete.txt").Single())
                        h.Typed.Enqueue("5")
                        Key(revise, 0, Keys.G)
                        Assert.Equal("005", Mid(File.ReadAllLines("neo/plan/orchtemplate.txt")(3), 210, 3))
                        Assert.Single(File.ReadAllLines("neo/plan/orchgroup.txt"))
                        h.Typed.Enqueue("2")
                        Key(revise, 0, Keys.M)
                        Assert.Equal({"001 C/2024 A1", "002 2024 AB1", "003 Park star 1"}, Names(revise))
                        h.Typed.Enqueue("1")
                        Key(revise, 0, Keys.C)
                        Assert.Equal(2, Names(revise).Count(Function(n) n.EndsWith("C/2024 A1")))
                        ' A cancelled position moves nothing and plans nothing again.
                        h.Typed.Enqueue("")
                        Key(revise, 0, Keys.M)
                        Assert.Equal(4, h.LoaderLog().Length)
                        Assert.All(h.LoaderLog(), Sub(l) Assert.Equal("OrchestratescriptLoad.exe C:\neosettings\settings_K87.dat", l))
                    End Sub)
    End Sub

    <Fact>
    Public Sub SmartPlanningStoresTheStartTimeAndResetBringsBackThePlan()
        Harness.Run(Sub(h)
                        Dim revise = Open(h)
                        revise.Executestart.Text = "2567"
                        revise.But_Execute.Focus()
                        revise.But_Execute.PerformClick()
                        Assert.Equal("execute start time: Hours between 00 and 23 allowed; change your entry, please", revise.StatusLbl1.Text)
                        Assert.Empty(h.LoaderLog())
                        revise.Executestart.Text = "2215"
                        revise.But_Execute.PerformClick()
                        Assert.Contains(Harness.Line("<executestart>", "2215"), h.ReadNeo("settings_K87.dat"))
                        Assert.Single(h.LoaderLog())
                        ' The planning program leaves a new plan; Reset puts back the one it planned from.
                        File.WriteAllLines("neo/plan/orchtemplate.txt", Plan().Take(4))
                        revise.But_ori.PerformClick()
                        Assert.Equal(Plan(), File.ReadAllLines("neo/plan/orchtemplate.txt"))
                        Assert.Equal(4, revise.ListView.Items.Count)
                    End Sub)
    End Sub

    <Fact>
    Public Sub SOnABlackRowWritesItsTypeAndUncertaintyAndEShowsItsType()
        Harness.Run(Sub(h)
                        Dim lines = Plan().Take(6).Concat({Zeile(1, "MPL", 5, "2011 QF48", 26, "MPO", 30, "2024.05.01", 41, "23:00", 47, "01:23:45.678", 60, "+12:34:56", 132, "NEO  ", 166, "004", 210, "001"),
                                                          Zeile(1, "Star", 7, "Park star 1", 146, "04:30", 166, "005")}).ToArray()
                        File.WriteAllLines("neo/obs/dokuneo_" & Format(If(Date.Now.Hour > 8, Date.Today, Date.Today.AddDays(-1)), "yyyy.MM.dd") & ".txt", {Zeile(10, "2011 QF48", 125, "3")})
                        Dim revise = Open(h, plan:=lines, more:=Harness.Line("<maxbel>", "2024 AB12345", 81))
                        Key(revise, 3, Keys.S)
                        Dim maxbel = h.ReadNeo("settings_K87.dat").Single(Function(l) l.StartsWith("<maxbel>"))
                        Assert.Equal({"2011 QF48", "MPO  ", "3"}, {RTrim(Mid(maxbel, 81, 14)), Mid(maxbel, 101, 5), Mid(maxbel, 121, 1)})
                        h.Typed.Enqueue("2")
                        Key(revise, 3, Keys.E)
                        Assert.Equal("Ephemeris 2011 QF48 (MPO)", Neo_Planner.My.MyProject.Forms.Eph_Detail.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub NEOFixerWillObserveReportsThePlannedNEOsOfItsList()
        Harness.Run(Sub(h)
                        File.WriteAllLines("neo/ast/NEOfixer_ALL_K87.txt", {Zeile(1, "AB1fix", 10, "2024 AB1", 80, "."), Zeile(1, "XY9fix", 10, "2024 XY9", 80, ".")})
                        h.Serve("https://neofixerapi.arizona.edu/report/?key=fixerkey&site=K87&object=AB1fix&status=will_observe", "{""result"":""ok""}")
                        Dim revise = Open(h, more:=Harness.Line("<neofixer>", "fixerkey"))
                        revise.But_fixerobserve.PerformClick()
                        Assert.Contains("Number of successfully transferred objects to NEO Fixer:  1", h.Said)
                        Dim liste = File.ReadAllLines("neo/ast/NEOfixer_ALL_K87.txt")
                        Assert.Equal({"X", " "}, {Mid(liste(0), 75, 1), Mid(liste(1), 75, 1)})
                        h.WriteNeo("settings_K87.dat", h.ReadNeo("settings_K87.dat").Where(Function(l) Not l.StartsWith("<neofixer>")).ToArray())
                        revise.Close()
                        Neo_Planner.My.MyProject.Forms.Revise.Show()
                        Neo_Planner.My.MyProject.Forms.Revise.But_fixerobserve.PerformClick()
                        Assert.Equal("Number of successfully transferred objects to NEO Fixer:  0", h.Said.Last())
                    End Sub)
    End Sub

    <Fact>
    Public Sub SaveListWritesTextAndCsvAndPublishesThePage()
        Harness.Run(Sub(h)
                        Dim page = {"<html><head><title>x</title></head><body>", "<p>Schedule for</p>", "<table>", "<tr>"}.Concat(
                            Enumerable.Repeat("<td xxxxxxxxxxxxxx>&nbsp;</td>", 25)).Concat({"</tr>", "</table>", "</body></html>"})
                        h.Serve("https://www.templates-host.example/Neoplanner/neoplanner_http_vorlage_obs.txt", String.Join(vbCrLf, page))
                        Dim revise = Open(h, "+")
                        revise.Activate()
                        h.Pump(500)
                        revise.But_Print.PerformClick()
                        Assert.Single(Directory.GetFiles("neo/archiv", "Revise_*.txt"))
                        Dim csv = File.ReadAllLines(Directory.GetFiles("neo/archiv", "Revise_*.csv").Single())
                        Assert.StartsWith("001,""2024 AB1"",""2024.05.01"",""21:35""", csv(1))
                        Dim htm = File.ReadAllLines("neo/archiv/Revise_K87.htm")
                        Assert.DoesNotContain("""<span", String.Join("", htm))
                        Assert.Equal("</body></html>", htm.Last())
                        Assert.Contains("Revise_K87.htm", h.Uploaded())
                    End Sub)
    End Sub

    <Fact>
    Public Sub EphemerisDetailShowsTheObjectAndSavesItsLink()
        Harness.Run(Sub(h)
                        h.Serve("https://cgi.minorplanetcenter.net/cgi-bin/mpeph2.cgi?ty=e&TextArea=2024 AB1&d=2024 05 01 21&l=12&i=10&u=m&c=K87&raty=a&s=t&adir=S&e=0&tit=&bu=", "ephemeris of 2024 AB1")
                        Dim revise = Open(h)
                        h.Typed.Enqueue("2")
                        Key(revise, 0, Keys.E)
                        Dim eph = Neo_Planner.My.MyProject.Forms.Eph_Detail
                        Assert.True(eph.Visible)
                        Assert.Equal("ephemeris of 2024 AB1", eph.Ephemeris.Text)
                        eph.But_Save.PerformClick()
                        Assert.StartsWith("2024 AB1 https://cgi.minorplanetcenter.net/cgi-bin/mpeph2.cgi?", File.ReadAllLines("neo/archiv/EphLinks.txt").Single())
                    End Sub)
    End Sub

    <Fact>
    Public Sub NEOCPCheckMarksAPlannedObjectThatLeftTheNEOCP()
        Harness.Run(Sub(h)
                        h.Serve("https://minorplanetcenter.net/iau/NEO/neocp.txt", ObjectInformationTests.Neocp("A11xyz9", "100", "Added May 1.60 UT", "   3", " 19.5"))
                        Dim revise = Open(h)
                        Dim check = Neo_Planner.My.MyProject.Forms.NEOCPCheck
                        check.Show()
                        Assert.True(check.neocpchk)
                        Assert.StartsWith("P21abcd", File.ReadAllLines("neo/plan/bad_objects.txt").Single())
                        Assert.Equal("del", Mid(File.ReadAllLines("neo/plan/neocpoutput.txt").Single(), 148, 3))
                        Assert.Equal(Color.DarkRed, revise.ListView.Items(1).SubItems(1).ForeColor)
                    End Sub)
    End Sub

    <Fact>
    Public Sub SortoutListsTheRejectedObjects()
        Harness.Run(Sub(h)
                        h.Settings("K87", " ", Harness.Line("<WAsortou>", "0900"))
                        File.WriteAllLines("C:\neosettings\settings_K87.dat", h.ReadNeo("settings_K87.dat").Select(
                            Function(l) If(l.StartsWith("<dailyplan>"), Harness.Line("<dailyplan>", "plan/").Substring(0, 59) & "2024.05.01", l)))
                        File.WriteAllLines("neo/obs/dokusortout_K87_2024.05.01.txt", {ReviseTests.Zeile(1, "2024 XY1", 27, "MO", 48, "12 34 56.7 +12 34 56"),
                                                                                      ReviseTests.Zeile(1, "P21zzzz NEOCP", 27, "RW"), ReviseTests.Zeile(1, "2024 XY2", 27, "ZZ")})
                        Dim sortout = Neo_Planner.My.MyProject.Forms.Sortout
                        sortout.Show()
                        Assert.Equal(3, sortout.ListView3.Items.Count)
                        Assert.Equal("2024 XY1", Trim(sortout.ListView3.Items(0).SubItems(1).Text))
                        ' A reason not listed shows none, not the reason of the row before.
                        Assert.Equal({"Moon", "West", ""}, sortout.ListView3.Items.Cast(Of ListViewItem)().Select(Function(r) r.SubItems(2).Text).ToArray())
                    End Sub)
    End Sub

End Class
