''' <summary>
''' Exercises the object information window and the windows reached from it: the NEOCP check, the
''' MOID ranking, the height prompts, and the daily and all-observation detail views. Open lays out
''' every input on disk and on the served web hosts before starting the program, then returns the
''' shown form. It relies on ReviseTests for the plan and for the fixed-column lines. Neocp builds
''' MPC list lines, so the NEOCP test can set a saved list against a newer served one. The
''' observation tests reuse MonthlyTests.DayOne for their day file and read the detail window's
''' public fields after each double-click.
''' </summary>
Public Class ObjectInformationTests

    ''' <summary>
    ''' The plan of the Revise tests with its inputs: the day's asteroid list (dokuneo, today's and
    ''' yesterday's, as the hour decides), the JPL and ESA lists, the comet's observations, the
    ''' orbit classes and the NEOCP object's observations on the web stand-in.
    ''' </summary>
    Private Shared Function Open(h As Harness, Optional publish As String = " ") As Neo_Planner.Object_Information
        ' The start mode is auto and the height setting begins at 0900; the height test later
        ' finds it replaced by 0870.
        h.Settings("K87", " ", Harness.Line("<executestart>", "auto"), Harness.Line("<WAobjinf>", "0900"))
        ' The publish flag lands in column 67, after the code padded to 60 characters and six
        ' spaces; only the save test passes one.
        If publish <> " " Then h.WriteNeo("settings.dat", Harness.Line("<obslist>", "K87".PadRight(60) & "      " & publish & " K87"))
        h.ObsCodes("K87 Danish Observatory")
        File.WriteAllLines("neo/plan/orchtemplate.txt", ReviseTests.Plan())
        ' Zeile takes pairs of column and text. Here the designation sits at column 10, today's
        ' date at 70, the value 0.01234 at 93 (which the list shows in SubItems(8)), and the orbit
        ' name at 105.
        Dim doku = {ReviseTests.Zeile(10, "2024 AB1", 25, "01", 30, "   25", 64, "21.3", 70, Format(Date.Today, "yyyy MM dd"), 93, "0.01234", 105, "Apollo ", 125, "3"),
                    ReviseTests.Zeile(10, "2024 CD2", 25, "01", 30, "   12", 64, "20.1", 70, Format(Date.Today, "yyyy MM dd"), 93, "0.00456", 105, "Aten   ", 125, "5")}
        File.WriteAllLines("neo/obs/dokuneo_" & Format(Date.Today, "yyyy.MM.dd") & ".txt", doku)
        ' Both day files hold the same entries, so the result is the same whichever of the two is
        ' read.
        File.WriteAllLines("neo/obs/dokuneo_" & Format(Date.Today.AddDays(-1), "yyyy.MM.dd") & ".txt", doku)
        ' Only 2024 AB1 has a JPL entry; its APO class at column 210 is what ListView1 is expected
        ' to show.
        File.WriteAllLines("neo/ast/JPL_ALL_K87.txt", {ReviseTests.Zeile(3, "2024 AB1", 135, "0.050", 210, "APO")})
        File.WriteAllLines("neo/comet/C2024A1_obs.txt", {ReviseTests.Zeile(10, "2024 04 30", 30, "K87")})
        ' The ESA lists exist but are empty.
        File.WriteAllText("neo/ast/esa_recent_close.txt", "")
        File.WriteAllText("neo/ast/esa_upcoming_close.txt", "")
        File.WriteAllText("neo/ast/ESA-2024AB1.txt", "")
        ' The served orbit class table starts with a "." header line, then maps APO to its name
        ' and descriptions at fixed columns.
        h.Serve("https://www.planner-data.example/Neoplanner/orbitclasses.txt", String.Join(vbCrLf, {". orbit classes", ReviseTests.Zeile(1, "APO", 9, "Apollo", 35, "asteroid", 50, "Earth-crossing")}))
        ' The NEOCP object P21abcd gets one K87 observation from the MPC query.
        h.Serve("https://cgi.minorplanetcenter.net/cgi-bin/showobsorbs.cgi?Obj=P21abcd&obs=y", "     P21abcd  C2024 05 01.12345612 34 56.78 +12 34 56.7          19.5 V      K87")
        h.Main()
        Dim info = Neo_Planner.My.MyProject.Forms.Object_Information
        info.Show()
        Return info
    End Function

    Private Shared Function Rows(info As Neo_Planner.Object_Information) As String()
        ' Only column 1, the object name, is compared, after trimming.
        Return info.ListView.Items.Cast(Of ListViewItem)().Select(Function(r) Trim(r.SubItems(1).Text)).ToArray()
    End Function

    ''' <summary>A line of the MPC's neocp.txt: score 9-11, update 49-69, observations 79-82, H 90-94, not seen 95-101.</summary>
    Friend Shared Function Neocp(designation As String, score As String, updated As String, observations As String, h As String) As String
        ' TrimEnd removes the trailing padding, so the line ends with its last field.
        Return ReviseTests.Zeile(1, designation, 9, score, 13, "2024 05 01.5", 26, "  12.3456", 35, "+12.3456", 44, "20.5", 49, updated,
                                 79, observations, 83, "   0.04", 90, h, 95, "   0.123").TrimEnd()
    End Function

    <Fact>
    Public Sub OpeningListsThePlannedObjectsAndWritesTheExport()
        Harness.Run(Sub(h)
                        Dim info = Open(h)
                        ' The rows follow the plan; 2024 CD2, which is in the day list, is not
                        ' among them.
                        Assert.Equal({"2024 AB1", "P21abcd", "C/2024 A1", "Park star 1"}, Rows(info))
                        ' The park star row carries PARK in SubItems(14).
                        Assert.Equal("PARK", info.ListView.Items(3).SubItems(14).Text)
                        Assert.Equal("0.01234", info.ListView.Items(0).SubItems(8).Text)
                        ' The NEOCP object has no NEOCP line: no H of its own, none of the row before.
                        Assert.Equal("", Trim(info.ListView.Items(1).SubItems(9).Text))
                        Assert.Contains("APO", info.ListView1.Items.Cast(Of ListViewItem)().Select(Function(r) Trim(r.SubItems(1).Text)))
                        ' The export file holds one line per row, four in this case.
                        Assert.Equal(4, File.ReadAllLines("neo/archiv/ObjectInformation.txt").Length)
                        ' Without the JPL list and the comet's observations the list still fills.
                        File.Delete("neo/ast/JPL_ALL_K87.txt")
                        File.Delete("neo/comet/C2024A1_obs.txt")
                        ' RefreshObjectInformation rebuilds the list from the files now on disk.
                        info.RefreshObjectInformation()
                        Assert.Equal({"2024 AB1", "P21abcd", "C/2024 A1", "Park star 1"}, Rows(info))
                    End Sub)
    End Sub

    <Fact>
    Public Sub AfterANEOCPCheckTheListTakesTheNEOCPScoresAndChanges()
        Harness.Run(Sub(h)
                        ' The saved list gives P21abcd a score of 60, 4 observations and an H of
                        ' 21.4.
                        File.WriteAllLines("neo/ast/neocp.txt", {Neocp("P21abcd", " 60", "Updated May 1.50 UT", "   4", " 21.4")})
                        ' The served list raises the score to 85 and the observations to 7, lowers
                        ' H to 21.0, and adds A11xyz9, which is not in the plan.
                        h.Serve("https://minorplanetcenter.net/iau/NEO/neocp.txt", Neocp("P21abcd", " 85", "Updated May 1.50 UT", "   7", " 21.0") & vbLf & Neocp("A11xyz9", "100", "Added May 1.60 UT", "   3", " 19.5"))
                        Dim info = Open(h)
                        Neo_Planner.My.MyProject.Forms.NEOCPCheck.Show()
                        ' The output file holds a single line, for the planned P21abcd; the
                        ' unplanned A11xyz9 gets no line.
                        Dim zeile = File.ReadAllLines("neo/plan/neocpoutput.txt").Single()
                        ' Fields are read by position: the name at 1-7, the score at 10-12 and H
                        ' at 120-123, with C at 14, 104 and 125 and blanks at 92, 137 and 148-150.
                        ' Both the score and H differ from the saved list.
                        Assert.Equal({"P21abcd", " 85", "C", " ", "C", "21.0", "C", " ", "   "},
                                     {Mid(zeile, 1, 7), Mid(zeile, 10, 3), Mid(zeile, 14, 1), Mid(zeile, 92, 1), Mid(zeile, 104, 1), Mid(zeile, 120, 4), Mid(zeile, 125, 1), Mid(zeile, 137, 1), Mid(zeile, 148, 3)})
                        Assert.Empty(File.ReadAllLines("neo/plan/bad_objects.txt"))
                        Dim row = info.ListView.Items(1)
                        ' The list row takes the score of 85 and the H of 21.0 from the served
                        ' list.
                        Assert.Equal({"85", "21.0", "217"}, {Trim(row.SubItems(2).Text), Trim(row.SubItems(9).Text), Trim(row.SubItems(10).Text)})
                        Assert.Equal(Color.DarkRed, row.SubItems(9).ForeColor)
                        ' A failed fetch keeps the list; the next check finds the object gone: a black "del".
                        Dim liste = File.ReadAllLines("neo/ast/neocp.txt")
                        ' Deleting the served file makes the next fetch fail, and the saved list
                        ' must then stay exactly as it was.
                        File.Delete(WebStandIn.WebHosts.FileFor(New Uri("https://minorplanetcenter.net/iau/NEO/neocp.txt")))
                        ' After each Close and Show pair, the test asserts on the outcome of a
                        ' fresh check.
                        Neo_Planner.My.MyProject.Forms.NEOCPCheck.Close()
                        Neo_Planner.My.MyProject.Forms.NEOCPCheck.Show()
                        Assert.Equal(liste, File.ReadAllLines("neo/ast/neocp.txt"))
                        ' The served list no longer contains P21abcd.
                        h.Serve("https://minorplanetcenter.net/iau/NEO/neocp.txt", Neocp("A11xyz9", "100", "Added May 1.60 UT", "   3", " 19.5"))
                        Neo_Planner.My.MyProject.Forms.NEOCPCheck.Close()
                        Neo_Planner.My.MyProject.Forms.NEOCPCheck.Show()
                        ' The object that has gone is marked "del" in SubItems(11), in black.
                        Dim gone = info.ListView.Items(1).SubItems(11)
                        Assert.Equal({"del", Color.Black.Name}, {gone.Text, gone.ForeColor.Name})
                    End Sub)
    End Sub

    <Fact>
    Public Sub EnterOnRowsReloadsTheList()
        Harness.Run(Sub(h)
                        Dim info = Open(h)
                        info.ListView.Items(0).Selected = True
                        info.ListView.Items(1).Selected = True
                        ' Pressing Enter with several rows selected reloads the list without
                        ' dropping or reordering any rows.
                        Harness.CallPrivate(info, "ListView_KeyUp", info.ListView, New KeyEventArgs(Keys.Enter))
                        Assert.Equal({"2024 AB1", "P21abcd", "C/2024 A1", "Park star 1"}, Rows(info))
                    End Sub)
    End Sub

    <Fact>
    Public Sub SaveListWritesTheFilesAndPublishesThePage()
        Harness.Run(Sub(h)
                        ' A minimal page template: a "Schedule for" paragraph and one table row of
                        ' twenty cells.
                        Dim page = {"<html><head><title>x</title></head><body>", "<p>Schedule for</p>", "<table>", "<tr>"}.Concat(
                            Enumerable.Repeat("<td xxxxxxxxxxxxxx>&nbsp;</td>", 20)).Concat({"</tr>", "</table>", "</body></html>"})
                        h.Serve("https://www.sky-site.example/Neoplanner/neoplanner_http_vorlage2_obs.txt", String.Join(vbCrLf, page))
                        ' The + flag in the observatory list turns on publishing for K87.
                        Dim info = Open(h, "+")
                        info.Activate()
                        h.Pump(500)
                        info.But_Print.PerformClick()
                        Assert.Single(Directory.GetFiles("neo/archiv", "ObjectInformation_*.jpg"))
                        Assert.Single(Directory.GetFiles("neo/archiv", "ObjectInformation_*.txt"))
                        ' Five lines: the four rows plus one more.
                        Assert.Equal(5, File.ReadAllLines(Directory.GetFiles("neo/archiv", "ObjectInformation_*.csv").Single()).Length)
                        Dim htm = File.ReadAllLines("neo/archiv/ObjectInformation_K87.htm")
                        Assert.Contains("2024 AB1", String.Join("", htm))
                        ' A quote directly before a span tag must not reach the page.
                        Assert.DoesNotContain("""<span", String.Join("", htm))
                        Assert.Equal("</body></html>", htm.Last())
                        ' FF D8 is the JPEG start-of-image marker, so the saved image is a JPEG
                        ' file.
                        Assert.Equal({CByte(&HFF), CByte(&HD8)}, File.ReadAllBytes(Directory.GetFiles("neo/archiv", "ObjectInformation_*.jpg").Single()).Take(2).ToArray())
                        ' The page is among the uploaded files.
                        Assert.Contains("ObjectInformation_K87.htm", h.Uploaded())
                    End Sub)
    End Sub

    <Fact>
    Public Sub MOIDRankingFollowsTheMOIDAndItsSelection()
        Harness.Run(Sub(h)
                        ' A comet MOID list puts 1.234 at column 135 for the comet, and the list
                        ' shows it in SubItems(12).
                        File.WriteAllLines("neo/comet/JPL_COM_K87.txt", {ReviseTests.Zeile(3, "C/2024 A1", 135, "1.234")})
                        Dim info = Open(h)
                        Assert.Equal("1.234", info.ListView.Items(2).SubItems(12).Text)
                        info.But_MOID.PerformClick()
                        Dim ranking = Neo_Planner.My.MyProject.Forms.NEORanking
                        ' The ranking holds exactly the two asteroid rows, with P21abcd first.
                        Assert.Equal({"P21abcd", "2024 AB1"}, ranking.ListView.Items.Cast(Of ListViewItem)().Select(Function(r) r.SubItems(1).Text).ToArray())
                        ranking.ListView.Items(1).Selected = True
                        ' Clicking a ranking row selects the same object in the main list and
                        ' clears the other row's selection there.
                        Harness.CallPrivate(ranking, "ListView_MouseClick", ranking.ListView, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                        Assert.True(info.ListView.Items(0).Selected)
                        Assert.False(info.ListView.Items(1).Selected)
                        info.ListView.Items(0).Selected = False
                        info.ListView.Items(1).Selected = True
                        ' The link works the other way too: selecting P21abcd in the list selects
                        ' it in the ranking.
                        Harness.CallPrivate(info, "ListView_MouseClick", info.ListView, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                        Assert.True(ranking.ListView.Items(0).Selected)
                    End Sub)
    End Sub

    <Fact>
    Public Sub HeightIsStoredAndTheOrbitTableToggles()
        Harness.Run(Sub(h)
                        Dim info = Open(h)
                        ' 870 is stored zero-padded as 0870.
                        h.Typed.Enqueue("870")
                        info.But_WA.PerformClick()
                        Assert.Contains(Harness.Line("<WAobjinf>", "0870"), h.ReadNeo("settings_K87.dat"))
                        ' Cancel ends the entry: no second prompt.
                        h.Answers.Enqueue(DialogResult.Cancel)
                        info.But_WA.PerformClick()
                        Assert.DoesNotContain("Only numerical values are valid, please repeat your entry", h.Said)
                        Dim shown = info.ListView1.Visible
                        ' But_orbit switches the orbit class table between visible and hidden.
                        info.But_orbit.PerformClick()
                        Assert.NotEqual(shown, info.ListView1.Visible)
                    End Sub)
    End Sub

    <Fact>
    Public Sub DailyObservationsOpenTheObjectsDetailsAndItsHeightIsStored()
        Harness.Run(Sub(h)
                        ' The object details window has its own height setting, starting at 0900.
                        h.Settings("K87", " ", Harness.Line("<WAobjdet>", "0900"))
                        MonthlyTests.DayOne()
                        h.Main()
                        Dim daily = Neo_Planner.My.MyProject.Forms.Observations
                        daily.Show()
                        ' The daily observations window lists the three objects of the day file
                        ' once each, in file order.
                        Assert.Equal({"2024 JA1", "2024 JB1", "29P"}, daily.ListView.Items.Cast(Of ListViewItem)().Select(Function(r) r.SubItems(1).Text).ToArray())
                        daily.CheckBox_MPEC.Checked = True
                        daily.ListView.Items(0).Selected = True
                        ' With the MPEC box checked, opening the first object shows its circular,
                        ' including the observer details.
                        Harness.CallPrivate(daily, "ListView_MouseDoubleClick", daily.ListView, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                        Dim anzeige = Neo_Planner.My.MyProject.Forms.Object_Anzeige
                        Assert.Contains("K87 Danish Observatory.", anzeige.ListView3.Items.Cast(Of ListViewItem)().Select(Function(r) Trim(r.SubItems(1).Text)))
                        h.Typed.Enqueue("870")
                        anzeige.But_WA.PerformClick()
                        Assert.Contains(Harness.Line("<WAobjdet>", "0870"), h.ReadNeo("settings_K87.dat"))
                        ' A circular cut off after its observer details still shows them.
                        File.WriteAllLines("neo/obs/MPEC_2024_05_01.txt", {"M.P.E.C. 2024-J01", "2024 JA1", "Observer details:", "K87 Danish Observatory."})
                        Harness.CallPrivate(daily, "ListView_MouseDoubleClick", daily.ListView, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                        Assert.Contains("K87 Danish Observatory.", anzeige.ListView3.Items.Cast(Of ListViewItem)().Select(Function(r) Trim(r.SubItems(1).Text)))
                    End Sub)
    End Sub

    <Fact>
    Public Sub AllObservationsOpenTheObjectsDetailsByKind()
        Harness.Run(Sub(h)
                        h.Settings("K87", " ")
                        MonthlyTests.DayOne()
                        h.Main()
                        Dim all = Neo_Planner.My.MyProject.Forms.MPCAT_Details
                        all.Show()
                        all.CheckBox_MPEC.Checked = True
                        Dim kinds As New List(Of String)
                        ' Each pass clears the selection so that exactly one row is
                        ' double-clicked, then records the kind stored in mpecfile.
                        For n = 0 To 2
                            all.ListView.SelectedItems.Clear()
                            all.ListView.Items(n).Selected = True
                            Harness.CallPrivate(all, "ListView_MouseDoubleClick", all.ListView, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                            kinds.Add(all.mpecfile)
                        Next
                        Assert.Equal({"unnAst", "unnAst", "numCom"}, kinds.ToArray())
                        Assert.True(Neo_Planner.My.MyProject.Forms.Object_Anzeige.Visible)
                    End Sub)
    End Sub

    <Fact>
    Public Sub AllObservationsNameEachObjectAndTellItsKind()
        Harness.Run(Sub(h)
                        h.Settings("K87", " ")
                        ' Four lines, one for each expected kind: numbered and unnumbered
                        ' asteroid, numbered and unnumbered comet.
                        File.WriteAllLines("neo/obs/MPEC_2024_05_01.txt", {MonthlyTests.Obs("~0AbC", " ", "K87"), MonthlyTests.Obs("     K25E00C", " ", "K87"),
                                                                           MonthlyTests.Obs("0029P", " ", "K87"), MonthlyTests.Obs("    CK24A010", " ", "K87")})
                        h.Main()
                        Dim all = Neo_Planner.My.MyProject.Forms.MPCAT_Details
                        all.Show()
                        all.CheckBox_MPEC.Checked = True
                        Dim kinds As New List(Of String)
                        For n = 0 To 3
                            all.ListView.SelectedItems.Clear()
                            all.ListView.Items(n).Selected = True
                            Harness.CallPrivate(all, "ListView_MouseDoubleClick", all.ListView, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                            kinds.Add(all.objektname & " " & all.mpecfile)
                        Next
                        ' Each object's name is expected in its readable form, next to its kind.
                        Assert.Equal({"660746 numAst", "2025 EC unnAst", "29P numCom", "C/2024 A1 unnCom"}, kinds.ToArray())
                    End Sub)
    End Sub

    <Fact>
    Public Sub EachDoubleClickShowsItsOwnWindowsObject()
        Harness.Run(Sub(h)
                        h.Settings("K87", " ")
                        MonthlyTests.DayOne()
                        h.Main()
                        Dim daily = Neo_Planner.My.MyProject.Forms.Observations
                        daily.Show()
                        daily.CheckBox_MPEC.Checked = True
                        ' Two objects are opened in turn from the daily window before the detail
                        ' window is closed.
                        For n = 0 To 1
                            daily.ListView.SelectedItems.Clear()
                            daily.ListView.Items(n).Selected = True
                            Harness.CallPrivate(daily, "ListView_MouseDoubleClick", daily.ListView, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                        Next
                        Neo_Planner.My.MyProject.Forms.Object_Anzeige.Close()
                        Dim all = Neo_Planner.My.MyProject.Forms.MPCAT_Details
                        all.Show()
                        all.CheckBox_MPEC.Checked = True
                        all.ListView.Items(2).Selected = True
                        Harness.CallPrivate(all, "ListView_MouseDoubleClick", all.ListView, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                        ' The window opened afterwards from the all-observations view shows the
                        ' third row's object, 29P, and not one left over from the daily window.
                        Assert.Equal("29P", Neo_Planner.My.MyProject.Forms.Object_Anzeige.Lbl_object_name.Text)
                    End Sub)
    End Sub

End Class
