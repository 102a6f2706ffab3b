''' <summary>
''' Drives the monthly observation count window and the moon-limit settings window through a shared
''' test harness, checking list rows, colours, status texts and written files. Open prepares
''' settings, observatory code lists and the day files before starting the program, so it must run
''' before CountMay, which picks a date and clicks the month label to fill the list. Rows turns each
''' list row into a pipe-joined string without its first column, and every row assertion compares
''' against that form. DayOne is also used by the object information tests, which read the same day
''' file.
''' </summary>
Public Class MonthlyTests

    ''' <summary>An 80-column MPC observation of 2024-05-01.</summary>
    Friend Shared Function Obs(designation As String, star As String, code As String) As String
        ' Field widths put the designation in columns 1-12, the flag at 13 and the code at 78-80:
        ' 12 + 1 + 43 fixed characters + 9 spaces + 6 for "19.5 V" + 6 spaces = 77, so a
        ' three-letter code ends the line at exactly 80.
        Return designation.PadRight(12) & star & " C2024 05 01.12345612 34 56.78 +12 34 56.7 " & Space(9) & "19.5 V" & Space(6) & code
    End Function

    ''' <summary>
    ''' Two stations: day 1 on disk (MPEC, DOU and comet blocks), day 2 on the web stand-in, day 3
    ''' missing, which ends the count.
    ''' </summary>
    Private Shared Function Open(h As Harness) As Neo_Planner.Monthly
        ' The height setting starts at 0900; HeightIsStored expects it to be rewritten as 0880.
        h.Settings("K87", " ", Harness.Line("<WAmonthl>", "0900"))
        h.ObsCodes("K87 Danish Observatory", "G96 Mt. Lemmon")
        ' Country names come from this file. Z99 appears only here, not in the observatory code
        ' list, yet it still gets a row with its country in the country-sort test.
        File.WriteAllLines("neo/ast/ObsCodesWiki.txt", {"K87 Germany", "G96 United States", "Z99 United States"})
        DayOne()
        ' One starred G96 line for 2 May; AMonthIsCountedPerStation checks that counting saves
        ' this text as a day file on disk.
        h.Serve("https://www.sample-site.example/MPEC/MPEC_2024_05_02.txt", Obs("     K24J02B", "*", "G96"))
        h.Main()
        Dim monthly = Neo_Planner.My.MyProject.Forms.Monthly
        monthly.Show()
        Return monthly
    End Function

    ''' <summary>The day file of 2024-05-01: an MPEC, a DOU block and a comet block.</summary>
    Friend Shared Sub DayOne()
        ' The day file has three blocks, each closed by a line of 17 spaces. Only the first
        ' observation line carries a star, which is the line the year test collects.
        File.WriteAllLines("neo/obs/MPEC_2024_05_01.txt", {
            "Betreff: MPEC 2024-J01 : 2024 JA1", "M.P.E.C. 2024-J01", "2024 JA1", "Observer details:", "K87 Danish Observatory.", "Ephemeris:",
            Obs("     K24J01A", "*", "K87"), Obs("     K24J01A", " ", "K87"), Obs("     K24J01A", " ", "G96"), Space(17),
            "New observations:", Obs("     K24J01B", " ", "K87"), Obs("01566", " ", "G96"), Space(17),
            "         OBSERVATIONS AND ORBITS OF COMETS", "filler", Obs("0029P", " ", "K87"), Space(17)})
    End Sub

    ''' <summary>The calendar shows at opening: a day of May 2024 is chosen, then the month label clicked.</summary>
    Private Shared Sub CountMay(monthly As Neo_Planner.Monthly)
        monthly.MonthCalendar1.SetDate(New Date(2024, 5, 1))
        ' OnClick is protected, so the harness calls it by name to simulate the click.
        Harness.CallPrivate(monthly.Lbl_vgldat, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Function Rows(monthly As Neo_Planner.Monthly) As String()
        ' SubItems(0) is the item's own text, so Skip(1) drops the first column; the trimmed
        ' values are joined with | so whole rows can be compared.
        Return monthly.ListView.Items.Cast(Of ListViewItem)().Select(
            Function(r) String.Join("|", r.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Skip(1).Select(Function(s) Trim(s.Text)))).ToArray()
    End Function

    <Fact>
    Public Sub AMonthIsCountedPerStation()
        Harness.Run(Sub(h)
                        Dim monthly = Open(h)
                        CountMay(monthly)
                        Assert.Equal("2024.05", monthly.Lbl_vgldat.Text)
                        ' Most Total columns add up the station rows (3 + 4 = 7), but not all of
                        ' them do: the third count is 2 where the stations show 2 and 1, and the
                        ' last is 5 where they show 3 and 3.
                        Assert.Equal({"G96|United States|1|2|2|2|2|0|0|1|1|0|0|3|3",
                                      "K87|Germany|1|2|1|2|1|0|0|1|1|1|1|4|3",
                                      "Total||2|4|2|4|2|0|0|2|2|1|1|7|5"}, Rows(monthly))
                        ' Items(1) is the K87 row, the station set up in Open; only its colour is
                        ' checked.
                        Assert.Equal(Color.Red, monthly.ListView.Items(1).ForeColor)
                        Assert.True(File.Exists("neo/obs/MPEC_2024_05_02.txt"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub AYearRunCollectsTheDiscoveriesAndUploadsThem()
        Harness.Run(Sub(h)
                        Dim monthly = Open(h)
                        ' The year label switches the window to choosing a year; selecting 2024 in
                        ' the combo box starts the run.
                        Harness.CallPrivate(monthly.Lbl_vgljahr, "OnClick", EventArgs.Empty)
                        monthly.ComboBox1.SelectedItem = "2024"
                        Assert.Equal(Color.Gray, monthly.Lbl_vgldat.BackColor)
                        ' Only the two starred lines are collected: the 1 May line from disk comes
                        ' before the 2 May line fetched from the web, and plain lines are left
                        ' out.
                        Assert.Equal({Obs("     K24J01A", "*", "K87"), Obs("     K24J02B", "*", "G96")}, File.ReadAllLines("neo/obs/NEODisc_2024.txt"))
                        ' Exactly one copy of the discovery file ends up somewhere in the sftp
                        ' folder tree.
                        Assert.Single(Directory.GetFiles("sftp", "NEODisc_2024.txt", SearchOption.AllDirectories))
                    End Sub)
    End Sub

    <Fact>
    Public Sub SortingAColumnReordersTheList()
        Harness.Run(Sub(h)
                        Dim monthly = Open(h)
                        CountMay(monthly)
                        ' ListView column 14 is the twelfth count, 4 for K87 against 3 for G96, so
                        ' the larger value comes first; column 2 then puts Germany first and
                        ' column 1 puts G96 first, both in ascending order.
                        Harness.CallPrivate(monthly, "ListView_ColumnClick", monthly.ListView, New ColumnClickEventArgs(14))
                        Assert.StartsWith("K87|", Rows(monthly)(0))
                        Harness.CallPrivate(monthly, "ListView_ColumnClick", monthly.ListView, New ColumnClickEventArgs(2))
                        Assert.StartsWith("K87|Germany", Rows(monthly)(0))
                        Harness.CallPrivate(monthly, "ListView_ColumnClick", monthly.ListView, New ColumnClickEventArgs(1))
                        Assert.StartsWith("G96|", Rows(monthly)(0))
                    End Sub)
    End Sub

    <Fact>
    Public Sub SortedByCountryEachCountryHasItsSumsAndOnlyTotalsShowsThemAlone()
        Harness.Run(Sub(h)
                        Dim monthly = Open(h)
                        ' Replaces the 2 May file with one that adds a second line for Z99, which
                        ' brings in a United States station without a star.
                        h.Serve("https://www.sample-site.example/MPEC/MPEC_2024_05_02.txt", String.Join(vbCrLf, {Obs("     K24J02B", "*", "G96"), Obs("     K24J02B", " ", "Z99")}))
                        CountMay(monthly)
                        Harness.CallPrivate(monthly, "ListView_ColumnClick", monthly.ListView, New ColumnClickEventArgs(2))
                        Dim germany = "Total|Germany|1|2|1|2|1|0|0|1|1|1|1|4|3"
                        ' The United States subtotal adds G96 and Z99 column by column, for
                        ' example 3 + 1 = 4 in the last two columns.
                        Dim states = "Total|United States|1|3|3|3|3|0|0|1|1|0|0|4|4"
                        Dim total = "Total||2|5|2|5|2|0|0|2|2|1|1|8|5"
                        ' Each country's stations are followed by that country's Total row, and
                        ' the overall Total comes last.
                        Assert.Equal({"K87|Germany|1|2|1|2|1|0|0|1|1|1|1|4|3", germany, "G96|United States|1|2|2|2|2|0|0|1|1|0|0|3|3",
                                      "Z99|United States|0|1|1|1|1|0|0|0|0|0|0|1|1", states, total}, Rows(monthly))
                        ' With CheckBox1 set, sorting by country again keeps only the subtotal
                        ' rows and the overall row.
                        monthly.CheckBox1.Checked = True
                        Harness.CallPrivate(monthly, "ListView_ColumnClick", monthly.ListView, New ColumnClickEventArgs(2))
                        Assert.Equal({germany, states, total}, Rows(monthly))
                    End Sub)
    End Sub

    <Fact>
    Public Sub ObsCodeSelectFiltersAndRefusesAnUnknownCode()
        Harness.Run(Sub(h)
                        Dim monthly = Open(h)
                        CountMay(monthly)
                        monthly.ObsCodeSelect.Text = "G96"
                        ' The filter is applied when the box loses focus, so the Leave handler is
                        ' called directly.
                        Harness.CallPrivate(monthly, "ObsCodeSelect_Leave", monthly.ObsCodeSelect, EventArgs.Empty)
                        ' With a single station, the Total row repeats that station's numbers,
                        ' with the country field left blank.
                        Assert.Equal({"G96|United States|1|2|2|2|2|0|0|1|1|0|0|3|3", "Total||1|2|2|2|2|0|0|1|1|0|0|3|3"}, Rows(monthly))
                        monthly.ObsCodeSelect.Text = "XYZ"
                        Harness.CallPrivate(monthly, "ObsCodeSelect_Leave", monthly.ObsCodeSelect, EventArgs.Empty)
                        Assert.Equal("Observatory XYZ not listed; change your entry, please", monthly.StatusLbl1.Text)
                        ' An unknown code leaves the two filtered rows as they were.
                        Assert.Equal(2, monthly.ListView.Items.Count)
                        monthly.ObsCodeSelect.Text = ""
                        Harness.CallPrivate(monthly, "ObsCodeSelect_Leave", monthly.ObsCodeSelect, EventArgs.Empty)
                        ' An empty entry removes the filter, and the full Total comes back as the
                        ' third row.
                        Assert.Equal("Total||2|4|2|4|2|0|0|2|2|1|1|7|5", Rows(monthly)(2))
                    End Sub)
    End Sub

    <Fact>
    Public Sub HeightIsStored()
        Harness.Run(Sub(h)
                        Dim monthly = Open(h)
                        ' Typed supplies the answer to the height prompt; 880 is stored
                        ' zero-padded to four digits.
                        h.Typed.Enqueue("880")
                        monthly.But_WA.PerformClick()
                        Assert.Contains(Harness.Line("<WAmonthl>", "0880"), h.ReadNeo("settings_K87.dat"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub SaveListWritesTheCsvAndTheStationsMonth()
        Harness.Run(Sub(h)
                        Dim monthly = Open(h)
                        CountMay(monthly)
                        monthly.Activate()
                        ' The form is activated and given 500 ms to process messages before
                        ' printing.
                        h.Pump(500)
                        monthly.But_Print.PerformClick()
                        Dim csv = File.ReadAllLines(Directory.GetFiles("neo/archiv", "Monthly_*.csv").Single())
                        Assert.Equal(4, csv.Length)
                        ' Index 2 of the CSV is the K87 row: a leading 2, then each value in
                        ' quotes and a trailing comma. Four lines means one line more than the
                        ' three list rows.
                        Assert.Equal("2,""K87"",""Germany"",""1"",""2"",""1"",""2"",""1"",""0"",""0"",""1"",""1"",""1"",""1"",""4"",""3"",", csv(2))
                        ' The station's month file holds the same row without quotes, with the
                        ' year and month in front.
                        Assert.Equal("2024,05,2,K87,Germany,1,2,1,2,1,0,0,1,1,1,1,4,3,", File.ReadAllLines("neo/obs/Monthly_K87_202405.txt")(1))
                    End Sub)
    End Sub

    <Fact>
    Public Sub DetailsListTheStationsObjectsAndOpenOne()
        Harness.Run(Sub(h)
                        Dim monthly = Open(h)
                        ' Double-clicking a row before the month has been counted opens the
                        ' details window with no objects in it.
                        monthly.ListView.Items(0).Selected = True
                        Harness.CallPrivate(monthly, "ListView_MouseDoubleClick", monthly.ListView, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                        Dim details = Neo_Planner.My.MyProject.Forms.Monthly_Details
                        Assert.True(details.Visible)
                        Assert.Empty(details.ListView.Items)
                        ' Adds a plain K87 line for a new object, so the next count lists a fourth
                        ' object.
                        File.AppendAllLines("neo/obs/MPEC_2024_05_01.txt", {Obs("     K24E99A", " ", "K87")})
                        CountMay(monthly)
                        monthly.ListView.Items(1).Selected = True
                        Harness.CallPrivate(monthly, "ListView_MouseDoubleClick", monthly.ListView, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                        ' K24J01A is listed once even though K87 reported it twice, and the
                        ' objects keep their file order, with the appended one last.
                        Assert.Equal({"2024 JA1", "2024 JB1", "29P", "2024 EA99"}, details.ListView.Items.Cast(Of ListViewItem)().Select(Function(r) r.SubItems(1).Text).ToArray())
                        ' With the MPEC box checked, the double-click shows lines of the circular
                        ' that contains the object.
                        details.CheckBox_MPEC.Checked = True
                        details.ListView.Items(0).Selected = True
                        Harness.CallPrivate(details, "ListView_MouseDoubleClick", details.ListView, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                        Dim anzeige = Neo_Planner.My.MyProject.Forms.Object_Anzeige
                        Assert.True(anzeige.Visible)
                        Dim shown = anzeige.ListView3.Items.Cast(Of ListViewItem)().Select(Function(r) Trim(r.SubItems(1).Text)).ToArray()
                        Assert.Contains("M.P.E.C. 2024-J01", shown)
                        Assert.Contains("K87 Danish Observatory.", shown)
                    End Sub)
    End Sub

End Class

Public Class MoonTests

    ''' <summary>
    ''' The suffixes of the ten moon setting keys, also used in the names of the matching text
    ''' boxes, running from 100 down to 009.
    ''' </summary>
    Private Shared ReadOnly Bands As String() = {"100", "089", "079", "069", "059", "049", "039", "029", "019", "009"}

    Private Shared Function Open(h As Harness) As Neo_Planner.Moon
        ' Every band starts at 000 alongside a ". minimal" line, so the save test can see each
        ' value change and that line change too.
        h.Settings("K87", " ", {Harness.Line(". minimal")}.Concat(Bands.Select(Function(b) Harness.Line("<moon" & b & ">", "000"))).ToArray())
        h.ObsCodes("K87 Danish Observatory")
        Dim common = Neo_Planner.My.MyProject.Forms.Common
        common.Show()
        ' The moon window is reached through the button on the Common form rather than opened
        ' directly.
        common.But_Moon.PerformClick()
        Return Neo_Planner.My.MyProject.Forms.Moon
    End Function

    <Fact>
    Public Sub MoonSavesItsTenLimits()
        Harness.Run(Sub(h)
                        Dim moon = Open(h)
                        Assert.True(moon.Visible)
                        Dim typed = {"180", "150", "120", "100", "90", "070", "050", "030", "15", "010"}
                        ' Two-digit entries are stored padded to three digits: 90 becomes 090 and
                        ' 15 becomes 015.
                        Dim values = {"180", "150", "120", "100", "090", "070", "050", "030", "015", "010"}
                        For n = 0 To 9
                            moon.Controls.Find("moon" & Bands(n), True).Single().Text = typed(n)
                        Next
                        moon.Bot_schreiben_moon.PerformClick()
                        Assert.Equal("Saving successful.", moon.StatusLbl1.Text)
                        Dim saved = h.ReadNeo("settings_K87.dat")
                        For n = 0 To 9
                            Assert.Contains(Harness.Line("<moon" & Bands(n) & ">", values(n)), saved)
                        Next
                        ' Saving also marks the ". minimal" line as done.
                        Assert.Contains(Harness.Line(". minimal", "done", 77), saved)
                    End Sub)
    End Sub

    <Fact>
    Public Sub MoonRefusesAValueOutOfRange()
        Harness.Run(Sub(h)
                        Dim moon = Open(h)
                        moon.moon059.Text = "200"
                        ' Focus moves to the save button first, as it would when a user clicks it.
                        moon.Bot_schreiben_moon.Focus()
                        moon.Bot_schreiben_moon.PerformClick()
                        ' 200 is outside the 000-180 range, so the save is refused and the band
                        ' keeps its stored 000.
                        Assert.Equal("Moon 60 - 69 %: Values between 000 and 180 allowed; change your entry, please", moon.StatusLbl1.Text)
                        Assert.Contains(Harness.Line("<moon059>", "000"), h.ReadNeo("settings_K87.dat"))
                    End Sub)
    End Sub

End Class
