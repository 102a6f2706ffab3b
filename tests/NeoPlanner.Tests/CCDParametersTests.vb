''' <summary>
''' Checks the CCDParameters window against a settings_K87.dat that each test builds through
''' Harness.Run. Each test opens the form from My.Forms, drives its controls or calls its private
''' handlers by name through Harness.CallPrivate, then reads the station file back to see what was
''' written. Open writes the settings and an ObsCodes.txt entry, and PerCamera builds the per-camera
''' layout. Names that the window asks for are queued on h.Typed before the click or selection that
''' prompts for them.
''' </summary>
Public Class CCDParametersTests

    ''' <summary>The nine lines of one camera, in the columns the window reads.</summary>
    Private Shared Function CameraLines(n As Integer, resolution As String) As String()
        ' The block order matters because SaveWritesEveryFieldToItsColumnsAndTheGroupsBox compares
        ' nine consecutive lines with this array. Only the resolution differs between cameras, so
        ' each camera's block can be told apart.
        Return {Harness.Line("<rescc" & n & ">", resolution), Harness.Line("<resFWH" & n & ">", "1.500"), Harness.Line("<usere" & n & ">", "F     1"),
                Harness.Line("<skybackgroun" & n & ">", "21.50"), Harness.Line("<maxbe" & n & ">", "121 011 045 030 090"),
                Harness.Line("<downloadtim" & n & ">", "01"), Harness.Line("<numgroup" & n & ">", "01 Y"),
                Harness.Line("<swingtim" & n & ">", "031     061"), Harness.Line("<waittim" & n & ">", "11")}
    End Function

    Private Shared Function Open(h As Harness, ParamArray lines As String()) As Neo_Planner.CCDParameters
        h.Settings("K87", " ", lines)
        ' The window looks the station up in ObsCodes.txt, so an entry for K87 lets
        ' Lbl_observatory show its name.
        h.ObsCodes("K87 Danish Observatory")
        ' My.Forms hands back the same instance until it is closed and disposed. After that it
        ' creates a new one, which then reads the file afresh.
        Dim ccd = Neo_Planner.My.MyProject.Forms.CCDParameters
        ccd.Show()
        Return ccd
    End Function

    Private Shared Function PerCamera() As String()
        ' Column 20 of this line holds the active camera's digit, the same column
        ' Stationsordner.Kamera reads, so "1" makes camera 1 active.
        Dim lines As New List(Of String) From {Harness.Line(". CCD parameters", "1", 20)}
        For n = 1 To 5
            lines.Add(Harness.Line("<camera" & n & ">", "Cam" & n))
        Next
        For n = 1 To 5
            lines.AddRange(CameraLines(n, n & ".234"))
        Next
        Return lines.ToArray()
    End Function

    <Fact>
    Public Sub OpeningConvertsOldSingleCameraLinesAndListsTheCameras()
        Harness.Run(Sub(h)
                        ' This is the old single-camera layout: no camera lines, and unnumbered
                        ' <resccd> and <maxbel>. The assertions expect the default names "camera
                        ' #n", the resolution copied into numbered lines such as <rescc4>,
                        ' <maxbel> kept, and the camera index set to 1.
                        Dim ccd = Open(h, Harness.Line(". CCD parameters"), Harness.Line("<resccd>", "1.234"), Harness.Line("<maxbel>", "121 011 045 030 090"))
                        Assert.Equal({"camera #1", "camera #2", "camera #3", "camera #4", "camera #5"}, ccd.ListBox1.Items.Cast(Of String)().ToArray())
                        Assert.Equal("Danish Observatory", ccd.Lbl_observatory.Text)
                        Assert.Equal("1.234", ccd.Resccd.Text)
                        Dim lines = h.ReadNeo("settings_K87.dat")
                        Assert.Equal("1", Mid(lines.First(Function(l) l.StartsWith(". CCD par")), 20, 1))
                        Assert.Contains(Harness.Line("<camera3>", "camera #3"), lines)
                        Assert.Contains(Harness.Line("<rescc4>", "1.234"), lines)
                        Assert.Contains(Harness.Line("<maxbel>", "121 011 045 030 090"), lines)
                    End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingAndRenamingACameraIsSavedAndReRead()
        Harness.Run(Sub(h)
                        Dim ccd = Open(h, PerCamera())
                        ' The list index is zero-based, so 1 selects camera 2. The choice is
                        ' expected in column 20 of the file at once, without a save.
                        ccd.ListBox1.SelectedIndex = 1
                        Assert.Equal("Cam2", ccd.Lbl_cam.Text)
                        Assert.Equal("2.234", ccd.Resccd.Text)
                        Assert.Equal("2", Mid(h.ReadNeo("settings_K87.dat").First(Function(l) l.StartsWith(". CCD par")), 20, 1))
                        ' The name is queued before the double-click because the handler prompts
                        ' for it while it runs.
                        h.Typed.Enqueue("Gamma")
                        Harness.CallPrivate(ccd, "ListBox1_MouseDoubleClick", ccd.ListBox1, New MouseEventArgs(MouseButtons.Left, 2, 5, 20, 0))
                        Assert.Contains(Harness.Line("<camera2>", "Gamma"), h.ReadNeo("settings_K87.dat"))
                        ccd.Close()
                        ' Closing disposes the form, so this is a fresh instance. Seeing "Gamma"
                        ' and 2.234 here shows both values came back from the file, not from the
                        ' old form's memory.
                        ccd = Neo_Planner.My.MyProject.Forms.CCDParameters
                        ccd.Show()
                        Assert.Equal("Gamma", ccd.Lbl_cam.Text)
                        Assert.Equal("2.234", ccd.Resccd.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub SaveAndRenameKeepWhatAnotherWindowSavedMeanwhile()
        Harness.Run(Sub(h)
                        Dim ccd = Open(h, PerCamera().Concat({Harness.Line("<nina>", "12304")}).ToArray())
                        Dim lines = h.ReadNeo("settings_K87.dat")
                        ' This imitates another window changing <nina> after this form read the
                        ' file. The save must keep 52304, so it may not write back a stale copy of
                        ' every line.
                        lines(Array.IndexOf(lines, Harness.Line("<nina>", "12304"))) = Harness.Line("<nina>", "52304")
                        File.WriteAllLines("C:\neosettings\settings_K87.dat", lines)
                        ccd.Bot_schreiben_CCDParameters.PerformClick()
                        Assert.Contains(Harness.Line("<nina>", "52304"), h.ReadNeo("settings_K87.dat"))
                        ' Same check for renaming: a line appended behind the form's back must
                        ' survive the rewrite.
                        File.WriteAllLines("C:\neosettings\settings_K87.dat", h.ReadNeo("settings_K87.dat").Concat({Harness.Line("<moon100>", "090")}))
                        h.Typed.Enqueue("Gamma")
                        Harness.CallPrivate(ccd, "ListBox1_MouseDoubleClick", ccd.ListBox1, New MouseEventArgs(MouseButtons.Left, 2, 5, 20, 0))
                        Assert.Contains(Harness.Line("<moon100>", "090"), h.ReadNeo("settings_K87.dat"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub ANameGivenAtCameraChoiceIsStoredAndTheStationStays()
        Harness.Run(Sub(h)
                        Dim ccd = Open(h, Harness.Line(". CCD parameters"), Harness.Line("<resccd>", "1.234"))
                        ' Camera 2 has no name line in this layout, so selecting it prompts for a
                        ' name, which is queued first.
                        h.Typed.Enqueue("Atik 383L+")
                        ccd.ListBox1.SelectedIndex = 1
                        Assert.Contains(Harness.Line("<camera2>", "Atik 383L+"), h.ReadNeo("settings_K87.dat"))
                        Assert.Equal("K87", ccd.Lbl_obs.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub AStationThatObsCodesDoesNotListIsReported()
        Harness.Run(Sub(h)
                        ' Q11 has no entry in ObsCodes.txt, which holds only K87, so the lookup
                        ' fails and the status line reports it.
                        h.Settings("Q11", " ")
                        h.ObsCodes("K87 Danish Observatory")
                        Dim ccd = Neo_Planner.My.MyProject.Forms.CCDParameters
                        ccd.Show()
                        Assert.Equal("not listed Observatory; retry your entry, please", ccd.StatusLbl1.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesEveryFieldToItsColumnsAndTheGroupsBox()
        Harness.Run(Sub(h)
                        Dim ccd = Open(h, PerCamera())
                        ccd.Resccd.Text = "0.9"
                        ccd.ResFWHM.Text = "2.000"
                        ' Useres and Binning share one line: "C", five spaces, then the binning
                        ' digit, as in "C     2".
                        ccd.Useres.Text = "C"
                        ccd.Binning.Text = "2"
                        ccd.Skybackground.Text = "19.25"
                        ' These five fields are packed into <maxbe1> in 4-column slots: "90  ",
                        ' "005 ", "12  ", "8   ", then "080".
                        ccd.Maxbel.Text = "90"
                        ccd.MinImg.Text = "005"
                        ccd.Widthx.Text = "12"
                        ccd.Heightx.Text = "8"
                        ccd.Maxpath.Text = "080"
                        ccd.Downloadtime.Text = "3"
                        ccd.Numgroups.Text = "02"
                        ' The unchecked box is written as N after the group count, giving "02 N".
                        ccd.CheckBox_groups.Checked = False
                        ' Swingtime fills 8 columns before Autofocustime, so 45 and 120 become "45
                        ' 120".
                        ccd.Swingtime.Text = "45"
                        ccd.Autofocustime.Text = "120"
                        ccd.Waittime.Text = "9"
                        ccd.Bot_schreiben_CCDParameters.PerformClick()
                        Assert.Equal("Saving successful.", ccd.StatusLbl1.Text)
                        Dim saved = h.ReadNeo("settings_K87.dat")
                        ' The first camera's block is found by its <rescc1> line, and the nine
                        ' lines from there are compared in order.
                        Dim first = Array.FindIndex(saved, Function(l) l.StartsWith("<rescc1>"))
                        Assert.Equal({Harness.Line("<rescc1>", "0.9"), Harness.Line("<resFWH1>", "2.000"), Harness.Line("<usere1>", "C     2"),
                                      Harness.Line("<skybackgroun1>", "19.25"), Harness.Line("<maxbe1>", "90  005 12  8   080"),
                                      Harness.Line("<downloadtim1>", "3"), Harness.Line("<numgroup1>", "02 N"),
                                      Harness.Line("<swingtim1>", "45      120"), Harness.Line("<waittim1>", "9")}, saved.Skip(first).Take(9).ToArray())
                        ' Only the active camera's block may change. Camera 2's nine lines must
                        ' stay exactly as PerCamera wrote them.
                        Assert.Equal(CameraLines(2, "2.234"), saved.Skip(first + 9).Take(9).ToArray())
                    End Sub)
    End Sub

    <Fact>
    Public Sub SaveRefusesAWrongFieldWithItsMessage()
        Harness.Run(Sub(h)
                        Dim ccd = Open(h, PerCamera())
                        Dim before = h.ReadNeo("settings_K87.dat")
                        ' 7 is refused as a binning value. The status names the field, and the
                        ' file must be unchanged line for line, so nothing is written when a field
                        ' is refused.
                        ccd.Binning.Text = "7"
                        ccd.Bot_schreiben_CCDParameters.PerformClick()
                        Assert.Contains("Binning", ccd.StatusLbl1.Text)
                        Assert.Equal(before, h.ReadNeo("settings_K87.dat"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub SkyBackgroundIsComputedFromZeroPointAndADU()
        Harness.Run(Sub(h)
                        Dim ccd = Open(h, PerCamera())
                        ' The expected 17.50 equals 25 - 2.5 × log10(1000) = 25 - 7.5.
                        ccd.ZeroPoint.Text = "25.000000"
                        ccd.ADU.Text = "1000"
                        Harness.CallPrivate(ccd, "ADU_TextChanged", ccd.ADU, EventArgs.Empty)
                        Assert.Equal("17.50", ccd.Skybackground.Text)
                        ' With an ADU of 0 the field is expected to keep its previous value,
                        ' 17.50.
                        ccd.ADU.Text = "0"
                        Harness.CallPrivate(ccd, "ADU_TextChanged", ccd.ADU, EventArgs.Empty)
                        Assert.Equal("17.50", ccd.Skybackground.Text)
                    End Sub)
    End Sub

End Class
