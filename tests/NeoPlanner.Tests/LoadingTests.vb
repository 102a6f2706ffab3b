Imports System.IO.Compression

Public Class LoadingTests

    ''' <summary>
    ''' Writes the K87 station plus any extra lines and shows the Loading window. Each call rewrites
    ''' settings_K87.dat from scratch.
    ''' </summary>
    Private Shared Function Open(h As Harness, ParamArray more As String()) As Neo_Planner.Loading
        h.Settings("K87", " ", more)
        h.ObsCodes("K87 Danish Observatory")
        Dim loading = Neo_Planner.My.MyProject.Forms.Loading
        loading.Show()
        Return loading
    End Function

    <Fact>
    Public Sub EachDownloadButtonPutsItsFileWhereItsReaderLooks()
        Harness.Run(Sub(h)
                        ' Each served body is a short word or the file's own name, so the checks
                        ' below can match each download to its destination.
                        Dim mpc = "https://minorplanetcenter.net/iau/"
                        h.Serve(mpc & "NEO/neocp.txt", "neocp")
                        h.Serve(mpc & "MPCORB/NEAm00.txt", "neam00")
                        h.Serve(mpc & "MPCORB/MPCORB.DAT", "mpcorb")
                        h.Serve(mpc & "MPCORB/DAILY.DAT", "daily")
                        For Each name In {"k_NI2021.txt", "notes.txt", "k_bsc5.txt", "k_hip.txt", "k_tycho.txt"}
                            h.Serve("https://www.observatory.example/hip_tyc/" & name, name)
                        Next
                        Dim loading = Open(h)
                        Assert.Equal("Danish Observatory", loading.Lbl_observatory.Text)
                        ' The files are checked right after the loop, so each download must be
                        ' complete when its PerformClick returns.
                        For Each button In {loading.But_Neocp, loading.But_NEAm00, loading.But_MPCOrb, loading.But_DAILY, loading.But_NI, loading.But_star}
                            button.PerformClick()
                        Next
                        ' No dialog appeared during any of the downloads.
                        Assert.Empty(h.Said)
                        Assert.Equal("neocp", File.ReadAllText("neo/ast/neocp.txt"))
                        Assert.Equal("neam00", File.ReadAllText("neo/ast/NEAm00.txt"))
                        Assert.Equal("mpcorb", File.ReadAllText("neo/ast/MPCORB.DAT"))
                        Assert.Equal("daily", File.ReadAllText("neo/ast/DAILY.DAT"))
                        ' Every star-catalogue file must land in the station's star folder.
                        For Each name In {"k_NI2021.txt", "notes.txt", "k_bsc5.txt", "k_hip.txt", "k_tycho.txt"}
                            Assert.Equal(name, File.ReadAllText("neo/star/" & name))
                        Next
                        ' The waiting label must be hidden again once the star downloads are done.
                        Assert.False(loading.Lbl_warten_starcat.Visible)
                    End Sub)
    End Sub

    <Fact>
    Public Sub StarcatZipIsFetchedWithItsProgressAndUnpacked()
        Harness.Run(Sub(h)
                        ' The zip is built directly in the web folder, because Serve only writes
                        ' text; it holds a single entry, k_hip.txt.
                        Dim zipName = Path.Combine(h.Folder, "web/www.observatory.example/hip_tyc/starcat.zip")
                        Directory.CreateDirectory(Path.GetDirectoryName(zipName))
                        Using zip = ZipFile.Open(zipName, ZipArchiveMode.Create)
                            Using w As New StreamWriter(zip.CreateEntry("k_hip.txt").Open())
                                w.Write("hip")
                            End Using
                        End Using
                        Dim loading = Open(h)
                        loading.But_starzip.PerformClick()
                        ' The entry is unpacked into neo/star.
                        Assert.Equal("hip", File.ReadAllText("neo/star/k_hip.txt"))
                        Assert.Equal("100", loading.Lbl_prozent.Text)
                        ' The size label must show the zip's byte length, and the progress bar
                        ' must be full.
                        Assert.Equal(New FileInfo(zipName).Length.ToString(), loading.Lbl_size.Text)
                        Assert.Equal(loading.ProgressBar1.Maximum, loading.ProgressBar1.Value)
                    End Sub)
    End Sub

    <Fact>
    Public Sub CometButtonStoresTheSelectionAndRunsTheCometProgram()
        Harness.Run(Sub(h)
                        h.Serve("https://minorplanetcenter.net/iau/MPCORB/CometEls.txt", "comets")
                        ' Only the comet program gets a loader copy, so loader.log should hold
                        ' exactly its one call.
                        h.Loader("update_CometasObs_vbparm.exe")
                        Dim loading = Open(h, Harness.Line("<vmagcomet>", "12.0"))
                        Assert.Equal("12.0", loading.vmagcomet.Text)
                        loading.vmagcomet.Text = "14.5"
                        loading.mbackcom.Text = "006"
                        loading.But_CometEls.PerformClick()
                        Dim lines = h.ReadNeo("settings_K87.dat")
                        Assert.Contains(Harness.Line("<vmagcomet>", "14.5"), lines)
                        Assert.Contains(Harness.Line("<mbackcom>", "006"), lines)
                        Assert.Equal("comets", File.ReadAllText("neo/comet/CometEls.txt"))
                        Assert.Equal({"update_CometasObs_vbparm.exe C:\neosettings\settings_K87.dat"}, h.LoaderLog())
                        loading.Close()
                        ' The second Open rewrites the settings with the two values passed here.
                        ' So this checks that mbackcom is read back into its box, not what the
                        ' earlier click saved.
                        Assert.Equal("006", Open(h, Harness.Line("<vmagcomet>", "14.5"), Harness.Line("<mbackcom>", "006")).mbackcom.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub CometFieldsRefuseAWrongValue()
        Harness.Run(Sub(h)
                        Dim loading = Open(h)
                        Dim said As New List(Of String)
                        ' The entries follow the order of the expected messages: 5.5 breaks the
                        ' xx.x form, 26.0 is above 25, and ab.c is not numeric.
                        For Each entry In {"5.5", "26.0", "ab.c"}
                            loading.vmagcomet.Text = entry
                            loading.But_CometEls.PerformClick()
                            said.Add(loading.StatusLbl1.Text)
                        Next
                        ' A valid vmag lets the click reach the mbackcom checks: 6 is not three
                        ' digits, and 0a6 is not numeric.
                        loading.vmagcomet.Text = "12.0"
                        For Each entry In {"6", "0a6"}
                            loading.mbackcom.Text = entry
                            loading.But_CometEls.PerformClick()
                            said.Add(loading.StatusLbl1.Text)
                        Next
                        Assert.Equal({"Select comets : insert Vmag with format xx.x; change your entry, please",
                                      "Select comets: Vmag between 01 and 25; change your entry, please",
                                      "Select Comets not numeric; change your entry, please",
                                      "Last observation: 3 digits for the months; change your entry, please",
                                      "Last observation: months not numeric; change your entry, please"}, said.ToArray())
                        ' No refused entry reached the file, so no mbackcom line exists.
                        Assert.DoesNotContain(h.ReadNeo("settings_K87.dat"), Function(l) l.StartsWith("<mbackcom>"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub AMissingFileOnTheServerIsReportedAndNotLoaded()
        Harness.Run(Sub(h)
                        ' Nothing is served here, so both downloads fail.
                        Dim loading = Open(h)
                        loading.But_DAILY.PerformClick()
                        loading.But_NI.PerformClick()
                        ' Each failed download gives exactly one dialog.
                        Assert.Equal(2, h.Said.Count)
                        Assert.DoesNotContain("is loaded", loading.StatusLbl1.Text)
                        Assert.False(File.Exists("neo/ast/DAILY.DAT"))
                    End Sub)
    End Sub

End Class
