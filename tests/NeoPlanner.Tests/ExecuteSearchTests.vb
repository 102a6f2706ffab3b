Public Class ExecuteSearchTests

    ''' <summary>Two cameras, the N.I.N.A. numbers and the target Revise wrote (M 31).</summary>
    Private Shared Sub Station(h As Harness)
        h.Settings("K87", " ", Harness.Line(". CCD parameters", "1", 20), Harness.Line("<camera1>", "Alpha"), Harness.Line("<camera2>", "Beta"),
                   Harness.Line("<maxbe1>", "121 011 045 030 090"), Harness.Line("<maxbe2>", "121 011 020 015 090"),
                   Harness.Line("<usere1>", "F     2"), Harness.Line("<usere2>", "F     1"), Harness.Line("<skybackgroun1>", "21.50"),
                   Harness.Line("<skybackgroun2>", "19.00"), Harness.Line("<nina>", "12300123001230012000"),
                   ReviseTests.Zeile(1, "<maxbel>", 45, "004244", 51, "+411609", 65, "2200", 70, "030.0", 75, "010", 81, "M31test", 101, "NEO  ", 123, "012.5"))
        h.ObsCodes("K87 Danish Observatory")
    End Sub

    ''' <summary>The catalogues as the main window reads them at its start.</summary>
    Private Shared Function Open(h As Harness, Optional stars As Integer = 2) As Neo_Planner.ExecuteSearch
        Station(h)
        Dim main = h.Main()
        main.bsc5(1) = "004244.300 +41 16 09  04.36"
        main.bsc5(2) = "120000.000 +10 00 00  03.00"
        main.bsc5(3) = "235950.000 +00 00 00  04.36"
        main.y2b = stars
        main.ngc(1) = String.Join(vbTab, {"N", "224", "x", "x", "x", "x", "x", "x", "0", "42", "44.3", "+", "41", "16", "9"}.Concat(Enumerable.Repeat("", 11)).Concat({"2557", "M 31", "Andromeda Galaxy"}))
        main.y2ngc = 1
        Dim search = Neo_Planner.My.MyProject.Forms.ExecuteSearch
        Harness.SetField(search, "kni", 0)
        search.Show()
        search.Overlap.Text = "10"
        search.Rowsx.Text = "002"
        search.Columnsx.Text = "002"
        search.Vmaglx.Text = "120"
        Return search
    End Function

    <Fact>
    Public Sub SearchListsTheMosaicFieldsAndWritesTheSequence()
        Harness.Run(Sub(h)
                        Dim search = Open(h)
                        Assert.Equal("M31test", search.Lbl_objekt.Text)
                        Assert.Equal("045", search.Widthx.Text)
                        search.But_Execute.PerformClick()
                        Assert.Equal(4, search.ListBox2.Items.Count)
                        Assert.Equal("85.5", search.Widthm.Text)
                        Dim json = Newtonsoft.Json.Linq.JObject.Parse(File.ReadAllText("neo/plan/_EP_M31test_JSON-NeoSearch.json"))
                        Assert.Equal("2", CStr(json("Binning")))
                        Assert.Equal(4, json("Targets").Count())
                        Assert.Equal({"Slew", "Center", "WaitForTime 22:00"}, json("Targets")(0)("Instructions").Select(Function(t) CStr(t)).ToArray())
                        Assert.Equal({"Slew", "Center"}, json("Targets")(1)("Instructions").Select(Function(t) CStr(t)).ToArray())
                        Dim stars = CType(Harness.Field(search, "star"), String()).Skip(1).Take(CInt(Harness.Field(search, "y")))
                        Assert.NotEmpty(stars)
                        Assert.All(stars, Sub(s) Assert.StartsWith("004244", s))
                    End Sub)
    End Sub

    <Fact>
    Public Sub AWrongFieldStopsTheSearch()
        Harness.Run(Sub(h)
                        Dim search = Open(h)
                        search.numimg.Text = "0a0"
                        search.But_Execute.PerformClick()
                        Assert.Equal("Number of images not numeric; change your entry, please", search.StatusLbl1.Text)
                        Assert.Empty(Directory.GetFiles("neo/plan", "*.json"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub FindLocatesADeepSkyObject()
        Harness.Run(Sub(h)
                        Dim search = Open(h)
                        search.RAz.Text = "120000"
                        search.Decz.Text = "+100000"
                        search.Content.Text = "M31"
                        search.But_find.PerformClick()
                        Assert.Equal("004244", search.RAz.Text)
                        Assert.Equal("+411609", search.Decz.Text)
                        Assert.Equal(4, search.ListBox2.Items.Count)
                    End Sub)
    End Sub

    <Fact>
    Public Sub DeclinationsFrom24DegreesAreWrittenAsDegrees()
        Harness.Run(Sub(h)
                        Dim search = Open(h)
                        search.Decz.Text = "+690355"
                        search.But_Execute.PerformClick()
                        Assert.Equal("+69:03:55", search.Lbl_DecCenter.Text)
                        Dim json = Newtonsoft.Json.Linq.JObject.Parse(File.ReadAllText("neo/plan/_EP_M31test_JSON-NeoSearch.json"))
                        Assert.StartsWith("+68:", CStr(json("Targets")(0)("Dec")))
                    End Sub)
    End Sub

    ''' <summary>Counts the pixels of one colour on the star map.</summary>
    Private Shared Function Pixels(search As Neo_Planner.ExecuteSearch, farbe As Color) As Integer
        Dim bild = CType(search.PictureBox1.Image, Bitmap)
        For x = 0 To bild.Width - 1
            For y = 0 To bild.Height - 1
                If bild.GetPixel(x, y).ToArgb() = farbe.ToArgb() Then Pixels += 1
            Next
        Next
    End Function

    <Fact>
    Public Sub TheMapDrawsTheNGCObjectsWithDeepSkyAndStarsAndFramesAcross0h()
        Harness.Run(Sub(h)
                        Dim search = Open(h, 3)
                        search.But_Execute.PerformClick()
                        Assert.Equal(0, Pixels(search, Color.Yellow))
                        Dim rot = Pixels(search, Color.Red)
                        search.CheckBox_galaxies.Checked = True
                        search.But_Execute.PerformClick()
                        Assert.NotEqual(0, Pixels(search, Color.Yellow))
                        search.RAz.Text = "000030"
                        search.Decz.Text = "+000000"
                        search.But_Execute.PerformClick()
                        Assert.Equal(Color.White.ToArgb(), CType(search.PictureBox1.Image, Bitmap).GetPixel(299, 250).ToArgb())
                        Assert.Equal(1, CInt(Harness.Field(search, "y")))
                        Assert.Equal(rot, Pixels(search, Color.Red))
                    End Sub)
    End Sub

    <Fact>
    Public Sub FindTakesAFreeTextNameOnANewWindow()
        Harness.Run(Sub(h)
                        Dim search = Open(h)
                        Harness.SetField(search, "lae", 0)
                        search.Content.Text = "Andromeda"
                        search.But_find.PerformClick()
                        Assert.Equal("004244", search.RAz.Text)
                        Assert.Equal("", search.StatusLbl1.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub NINASavesAndReReadsItsNumbersAndRefusesNoStartWait()
        Harness.Run(Sub(h)
                        Station(h)
                        h.Main()
                        Dim nina = Neo_Planner.My.MyProject.Forms.NINA
                        nina.Show()
                        Assert.Equal("3", nina.Wait1.Text)
                        Assert.Equal("2", nina.Binning.Text)
                        nina.Autofocus1.Text = "4"
                        nina.Bot_schreiben_selection.PerformClick()
                        Assert.Contains(Harness.Line("<nina>", "12304123001230012000"), h.ReadNeo("settings_K87.dat"))
                        nina.Close()
                        nina = Neo_Planner.My.MyProject.Forms.NINA
                        nina.Show()
                        Assert.Equal("4", nina.Autofocus1.Text)
                        nina.Wait1.Text = "0"
                        nina.Bot_schreiben_selection.PerformClick()
                        Assert.Equal("Wait for Time is mandatory in the start sequence; change your entry, please", nina.StatusLbl1.Text)
                        Assert.Contains(Harness.Line("<nina>", "12304123001230012000"), h.ReadNeo("settings_K87.dat"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub ACameraChangeRefreshesTheOpenWindows()
        Harness.Run(Sub(h)
                        Dim search = Open(h)
                        Dim nina = Neo_Planner.My.MyProject.Forms.NINA
                        nina.Show()
                        Dim execute = Neo_Planner.My.MyProject.Forms.Execute
                        execute.Show()
                        Dim ccd = Neo_Planner.My.MyProject.Forms.CCDParameters
                        ccd.Show()
                        ccd.ListBox1.SelectedIndex = 1
                        Assert.Equal({"Beta", "1"}, {nina.Lbl_camera.Text, nina.Binning.Text})
                        Assert.Equal({"Beta", "19.00"}, {execute.Lbl_camera.Text, execute.Skybackground.Text})
                        Assert.Equal({"Beta", "020"}, {search.Lbl_camera.Text, search.Widthx.Text})
                    End Sub)
    End Sub

End Class
