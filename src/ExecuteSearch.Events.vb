Partial Public Class ExecuteSearch
    Inherits System.Windows.Forms.Form

    ''' <summary>The lines of the star catalogues, the mosaic's fields (name, RA in seconds, Dec in degrees).</summary>
    Private Shared katalog As New List(Of String)
    ''' <summary>
    ''' Executesub clears and refills this list on every run. Executeorch and the hardcopy read it
    ''' afterwards, so they always reflect the last mosaic laid, and Executeorch treats felder(0) as
    ''' the first field.
    ''' </summary>
    Private Shared felder As New List(Of Tuple(Of String, Double, Double))

    ''' <summary>
    ''' Reads the station, its folders and the shared catalogues, then fills the camera values and
    ''' the current target so that a search can start at once.
    ''' </summary>
    Private Sub ExecuteSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        s_obsactiv = Station()
        Lbl_obs.Text = Einstellung("<observatory>", 14, 3)
        Lbl_observatory.Text = Stationsname(Lbl_obs.Text)
        ordner3 = Stationsordner.Ordner("<downast>")
        ordnerplanning = Stationsordner.Ordner("<dailyplan>")
        ordnerarchiv = Stationsordner.Ordner("<dailyplanarchiv>")
        ' The boxes start unticked on a new window, and so do their choices.
        checkgalaxies = CheckBox_galaxies.Checked : checkNS = CheckBox_NS.Checked : checkEW = CheckBox_EW.Checked
        ' kni serves as both the NGC/IC count and the flag that the shared catalogues are built. A
        ' later opening of the window keeps the lists, unless the main window had no NGC/IC lines
        ' and kni stayed 0.
        If kni = 0 Then
            ' The catalogues the main window read at its start: stars of Yale, HIP and Tycho, and
            ' the NGC/IC list spread to fixed columns.
            Dim main = NEOPlanner
            katalog.Clear()
            ' Skip(1) drops element 0, because the main window's arrays are counted from 1, as the
            ' ngc loop below shows.
            katalog.AddRange(main.bsc5.Skip(1).Take(main.y2b))
            katalog.AddRange(main.hip.Skip(1).Take(main.y2h))
            katalog.AddRange(main.tyc.Skip(1).Take(main.y2t))
            ' ngcic gets indexes 0 to y2ngc, and element 0 stays unused, so the loops from 1 to
            ' kni line up with it.
            ReDim ngcic(main.y2ngc)
            For n = 1 To main.y2ngc
                ' vbtab reads z225 and writes z226 through shared fields, so z225 has to be set
                ' before the call and z226 read after it.
                z225 = main.ngc(n)
                vbtab()
                ngcic(n) = z226
            Next
            kni = main.y2ngc
        End If
        ' This fills Widthx, Heightx and binning, which Executesub and the JSON sequence need.
        RefreshExecutes()
        zielladen()
        StatusLblZeit.Text = Date.Now
        StatusActObs.Text = "Active observatory: " & s_obsactiv
    End Sub

    ''' <summary>The target Revise wrote into &lt;maxbel&gt; (g6 layout): position, start, exposure, object.</summary>
    Private Sub zielladen()
        Dim ziel = Einstellung("<maxbel>", 1, 230)
        Lbl_objekt.Text = ""
        ' The last field read below ends at column 127 (123 + 5 - 1). A shorter line leaves the
        ' earlier values in place and only clears the object name.
        If Len(ziel) < 127 Then Exit Sub
        ' The RA is six characters, hhmmss, and the Dec seven, sddmmss. Executesub parses them in
        ' exactly this form.
        RAz.Text = Mid(ziel, 45, 6)
        Decz.Text = Mid(ziel, 51, 7)
        ' Four characters, hhmm, which Executeorch turns into "hh:mm" for WaitForTime.
        Executestart.Text = Mid(ziel, 65, 4)
        exptime.Text = Mid(ziel, 70, 5)
        numimg.Text = Mid(ziel, 75, 3)
        Lbl_objekt.Text = RTrim(Mid(ziel, 81, 14))
        Lbl_origin.Text = Mid(ziel, 95, 1)
        Lbl_objtyp.Text = Mid(ziel, 101, 5)
        Lbl_objtrail.Text = Mid(ziel, 111, 6)
        Lbl_U.Text = Mid(ziel, 121, 1)
        Lbl_objPA.Text = Mid(ziel, 123, 5)
    End Sub

    ''' <summary>The Execute Search half of the N.I.N.A. order numbers, and the camera's binning.</summary>
    Private Sub ninavorlage()
        Dim nina = Einstellung("<nina>", 7, 20)
        ' Each order number is one character. Executeorch sorts the steps by its value and leaves
        ' out a 0. Set 1 is for the first field and set 2 for all the others.
        slew1 = Mid(nina, 11, 1) : center1 = Mid(nina, 12, 1) : wait1 = Mid(nina, 13, 1) : solve1 = Mid(nina, 14, 1) : Autofocus1 = Mid(nina, 15, 1)
        slew2 = Mid(nina, 16, 1) : center2 = Mid(nina, 17, 1) : wait2 = Mid(nina, 18, 1) : solve2 = Mid(nina, 19, 1) : Autofocus2 = Mid(nina, 20, 1)
        binning = Einstellung("<usere" & Kamera() & ">", 15, 1)
    End Sub

    ''' <summary>RA in seconds of time as hh:mm:ss, Dec in degrees as ±dd:mm:ss.</summary>
    Private Shared Function hms(sekunden As Double) As String
        ' The TimeSpan "hh" shows only the hours part, so a rounded 86400 s prints as 00:00:00.
        ' Example: 5025.678 rounds to 5026, which gives 01:23:46.
        Return TimeSpan.FromSeconds(Math.Round(sekunden)).ToString("hh\:mm\:ss")
    End Function

    Private Shared Function dms(grad As Double) As String
        ' Rounding the total seconds first keeps the seconds below 60. Example: -20.5 gives 73800
        ' s, which is "-20:30:00".
        Dim sekunden = Math.Round(Math.Abs(grad) * 3600)
        Return If(grad < 0, "-", "+") & Format(Fix(sekunden / 3600), "00") & ":" & Format(Fix(sekunden / 60) Mod 60, "00") & ":" & Format(sekunden Mod 60, "00")
    End Function

    ''' <summary>
    ''' Checks the fields (the first refused stops with fehler 1), lays the mosaic of Rowsx by
    ''' Columnsx camera fields around RAz/Decz with Overlap % overlap, lists them in ListBox2,
    ''' picks the catalogue stars of its window and draws the map, with the NGC/IC objects of the
    ''' window when "with deep sky" is ticked. RA differences go round 24h.
    ''' </summary>
    Private Sub Executesub()
        fehler = 0
        ' The check handlers are called directly, in this order. A non-empty StatusLbl1 after a
        ' check counts as a refusal, so StatusLbl1 must be empty on entry, or a leftover message
        ' stops the run at once.
        For Each pruefung As EventHandler In New EventHandler() {AddressOf RAx_TextChanged, AddressOf Decx_TextChanged, AddressOf Overlap_TextChanged,
                AddressOf Rowsx_TextChanged, AddressOf Columnsx_TextChanged, AddressOf Executestart_TextChanged, AddressOf Exptime_TextChanged,
                AddressOf numimg_TextChanged, AddressOf Vmaglx_TextChanged}
            pruefung(Me, EventArgs.Empty)
            If StatusLbl1.Text <> "" Then
                fehler = 1
                Exit Sub
            End If
        Next
        ' Example: "012345" gives 3600 + 23*60 + 45 = 5025 seconds.
        Dim ra = Val(Mid(RAz.Text, 1, 2)) * 3600 + Val(Mid(RAz.Text, 3, 2)) * 60 + Val(Mid(RAz.Text, 5, 2))
        ' Only a leading "-" makes the value negative. Example: "-203000" gives -(20 + 0.5) =
        ' -20.5 degrees.
        Dim dec = (Val(Mid(Decz.Text, 2, 2)) + Val(Mid(Decz.Text, 4, 2)) / 60 + Val(Mid(Decz.Text, 6, 2)) / 3600) * If(Mid(Decz.Text, 1, 1) = "-", -1, 1)
        ' schritt is the share of a field that each neighbour is moved by. An Overlap of 10 gives
        ' 0.9.
        Dim breite = Val(Widthx.Text), hoehe = Val(Heightx.Text), schritt = 1 - Val(Overlap.Text) / 100
        Dim zeilen = CInt(Rowsx.Text), spalten = CInt(Columnsx.Text)
        ' Dividing by the cosine turns a distance on the sky into RA seconds. At Dec 60 one degree
        ' needs twice as many seconds. The floor of 0.01 keeps the pole from giving a division by
        ' zero.
        Dim kosinus = Math.Max(Math.Cos(dec * Math.PI / 180), 0.01)
        ' One field plus (spalten-1) steps. Example: 30' fields, 3 columns and 10% overlap give
        ' 30*(1+2*0.9) = 84.0'.
        Widthm.Text = Format(breite * (1 + (spalten - 1) * schritt), "0.0")
        Heightm.Text = Format(hoehe * (1 + (zeilen - 1) * schritt), "0.0")
        Lbl_FOV.Text = "FoV " & Widthm.Text & "' x " & Heightm.Text & "'"
        Lbl_racenter.Text = hms(ra)
        Lbl_DecCenter.Text = dms(dec)

        felder.Clear()
        ListBox2.Items.Clear()
        For r = 0 To zeilen - 1
            For s = 0 To spalten - 1
                ' The offsets are centred on the target. For 3 rows r-1 gives -1, 0, 1, times the
                ' stepped height in degrees. The NS and EW boxes flip the direction.
                Dim dy = (r - (zeilen - 1) / 2) * hoehe * schritt / 60 * If(checkNS, -1, 1)
                Dim dx = (s - (spalten - 1) / 2) * breite * schritt / 60 * If(checkEW, -1, 1)
                ' 1 degree of RA is 240 s. Adding 86400 before Mod wraps across 0h. Example: ra
                ' 100 with dx -0.5 at Dec 0 gives 100-120+86400 = 86380. Fields are numbered F1,
                ' F2 and so on, row by row.
                Dim feld = Tuple.Create("F" & (felder.Count + 1), (ra + dx * 240 / kosinus + 86400) Mod 86400, dec + dy)
                felder.Add(feld)
                ListBox2.Items.Add(feld.Item1 & " " & hms(feld.Item2) & " " & dms(feld.Item3))
            Next
        Next

        ' The window of the catalogue search: RA in seconds, Dec in whole degrees.
        Dim halbra = Val(Widthm.Text) / 120 * 240 / kosinus
        ' e3 and e4 can fall below 0 or pass 86399 near 0h. ucacstring's wrap blocks test exactly
        ' these cases through the shared e2, e3 and e4.
        e2 = CInt(ra) : e3 = CInt(ra + halbra) : e4 = CInt(ra - halbra)
        ' The bounds are whole degrees, because ucacstring compares only signed whole degrees.
        ' Example: Dec -20.5 with an 84' height gives -22 to -20.
        decvonn = CInt(Math.Floor(dec - Val(Heightm.Text) / 120))
        decbisn = CInt(Math.Floor(dec + Val(Heightm.Text) / 120))
        ' y counts the hits, which ucacstring stores in star from index 1. Each catalogue line
        ' reaches ucacstring through the shared loop variable z100.
        y = 0
        ReDim star(katalog.Count)
        For Each z100 In katalog
            ucacstring()
        Next

        ' Pixels per degree, with the larger mosaic side filling 500/1.2 pixels, which leaves a
        ' margin. Example: 84' gives about 297.6 px per degree.
        Dim masstab = 500 / Math.Max(Val(Widthm.Text), Val(Heightm.Text)) * 60 / 1.2
        Dim bild As New Bitmap(500, 500)
        Using g = Graphics.FromImage(bild)
            g.Clear(Color.Black)
            For Each feld In felder
                ' Adding 129600, taking Mod 86400 and subtracting 43200 gives the signed RA
                ' difference in -43200..43200 across 0h. Example: field 20 against ra 86380 gives
                ' +40 s. Larger RA is drawn to the left.
                Dim fx = 250 - ((feld.Item2 - ra + 129600) Mod 86400 - 43200) / 240 * kosinus * masstab, fy = 250 - (feld.Item3 - dec) * masstab
                g.DrawRectangle(Pens.Red, CSng(fx - breite / 120 * masstab), CSng(fy - hoehe / 120 * masstab), CSng(breite / 60 * masstab), CSng(hoehe / 60 * masstab))
            Next
            For n = 1 To y
                Dim stern = star(n)
                ' The star lines carry seconds with decimals from column 5, the Dec sign at 12,
                ' the degrees at 13, the minutes at 16 and the seconds at 19.
                Dim sra = Val(Mid(stern, 1, 2)) * 3600 + Val(Mid(stern, 3, 2)) * 60 + Val(Mid(stern, 5, 6))
                Dim sdec = (Val(Mid(stern, 13, 2)) + Val(Mid(stern, 16, 2)) / 60 + Val(Mid(stern, 19, 2)) / 3600) * If(Mid(stern, 12, 1) = "-", -1, 1)
                ' Vmaglx is in tenths. A value of 125 drops stars fainter than 12.5.
                If Val(Mid(stern, 23, 5)) > Val(Vmaglx.Text) / 10 Then Continue For
                g.FillEllipse(Brushes.White, CSng(250 - ((sra - ra + 129600) Mod 86400 - 43200) / 240 * kosinus * masstab - 2), CSng(250 - (sdec - dec) * masstab - 2), 4, 4)
            Next
            If checkgalaxies Then
                For n = 1 To kni
                    ' These are the vbtab columns of fields 8, 9 and 10 (9+8*7 = 65, 73, 81), and
                    ' fields 11 to 14 for the Dec, the same columns searchkonv reads.
                    Dim nra = (Val(Mid(ngcic(n), 65, 2)) * 3600 + Val(Mid(ngcic(n), 73, 2)) * 60 + Val(Mid(ngcic(n), 81, 4)) - ra + 129600) Mod 86400 - 43200
                    Dim ndec = (Val(Mid(ngcic(n), 97, 2)) + Val(Mid(ngcic(n), 105, 2)) / 60 + Val(Mid(ngcic(n), 113, 2)) / 3600) * If(Mid(ngcic(n), 89, 1) = "-", -1, 1)
                    ' Deep-sky objects get the exact window test, while the stars were picked by
                    ' whole degrees.
                    If Math.Abs(nra) > halbra Or Math.Abs(ndec - dec) > Val(Heightm.Text) / 120 Then Continue For
                    g.DrawEllipse(Pens.Yellow, CSng(250 - nra / 240 * kosinus * masstab - 5), CSng(250 - (ndec - dec) * masstab - 5), 10, 10)
                Next
            End If
        End Using
        PictureBox1.Image = bild
    End Sub

    ''' <summary>
    ''' Writes the N.I.N.A. sequence of the mosaic as JSON into the planning folder: per field its
    ''' position, exposure and count, and the instructions in the order of their N.I.N.A. numbers
    ''' (0 = none); the first field takes the start numbers and Executestart as its time.
    ''' </summary>
    Private Sub Executeorch()
        Dim ziele As New Newtonsoft.Json.Linq.JArray
        For Each feld In felder
            ' A reference test against felder(0), so only the first field takes start set 1.
            Dim erstes = feld Is felder(0)
            Dim nummern = If(erstes, {slew1, center1, wait1, solve1, Autofocus1}, {slew2, center2, wait2, solve2, Autofocus2})
            Dim namen = {"Slew", "Center", "WaitForTime " & Mid(Executestart.Text, 1, 2) & ":" & Mid(Executestart.Text, 3, 2), "SolveAndSync", "Autofocus"}
            ' The steps with a number above 0 are sorted by that number, and ties keep their index
            ' order. Example: slew 2, center 0, wait 1, solve 3, autofocus 0 gives WaitForTime,
            ' Slew, SolveAndSync.
            Dim schritte = Enumerable.Range(0, 5).Where(Function(n) Val(nummern(n)) > 0).OrderBy(Function(n) Val(nummern(n))).Select(Function(n) namen(n))
            ziele.Add(New Newtonsoft.Json.Linq.JObject From {
                {"Name", Trim(Lbl_objekt.Text & " " & feld.Item1)}, {"RA", hms(feld.Item2)}, {"Dec", dms(feld.Item3)},
                {"ExposureTime", Val(exptime.Text)}, {"Count", CInt(Val(numimg.Text))}, {"Instructions", New Newtonsoft.Json.Linq.JArray(schritte)}})
        Next
        Dim sequenz As New Newtonsoft.Json.Linq.JObject From {{"Name", "Execute Search " & Trim(Lbl_objekt.Text)}, {"Binning", binning}, {"Targets", ziele}}
        ' No separator is added, so ordnerplanning must end in one. Without an object name the
        ' file is named by today's date. The same name overwrites the earlier file.
        ordnernina = RTrim(ordnerplanning) & If(Lbl_objekt.Text <> "", "_EP_" & Trim(Lbl_objekt.Text), "_ES_" & Format(Date.Today, "yyyyMMdd")) & "_JSON-NeoSearch.json"
        IO.File.WriteAllText(ordnernina, sequenz.ToString())
    End Sub

    ''' <summary>After a camera change: the active camera, its field in arcmin and its binning.</summary>
    Public Sub RefreshExecutes()
        ' Calls from another thread are passed to the window's thread, and Invoke waits until the
        ' update is done.
        If InvokeRequired Then
            Invoke(Sub() RefreshExecutes())
            Exit Sub
        End If
        Dim k = Kamera()
        Lbl_camera.Text = RTrim(Einstellung("<camera" & k & ">", 10, 71))
        ' Three characters each, from columns 17 and 21 of the camera's setting, in arcmin.
        Widthx.Text = Einstellung("<maxbe" & k & ">", 17, 3)
        Heightx.Text = Einstellung("<maxbe" & k & ">", 21, 3)
        binning = Einstellung("<usere" & k & ">", 15, 1)
        Cursor = Cursors.Default
        Refresh()
    End Sub

    ''' <summary>After Revise wrote a new target: the target is read again.</summary>
    Public Sub RefreshExecuteSearch()
        If InvokeRequired Then
            Invoke(Sub() RefreshExecuteSearch())
            Exit Sub
        End If
        zielladen()
        Refresh()
    End Sub

    Private Sub But_Print_Click(sender As Object, e As EventArgs) Handles But_Print.Click
        ' One timestamp gives the image, the list and the CSV the same base name. ordnerarchiv
        ' must end in a separator.
        vgldat = Format(Date.Now, "yyyy-MM-dd-HH-mm-ss")
        ' The window captured is whichever form is active at the click.
        Dim frm As Form = Form.ActiveForm
        Using bmp As New Bitmap(frm.Width, frm.Height)
            frm.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
            bmp.Save(ordnerarchiv & "ExecuteSearch_" & vgldat & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        IO.File.WriteAllLines(ordnerarchiv & "ExecuteSearch_" & vgldat & ".txt", ListBox2.Items.Cast(Of String)())
        ' A header line, then one line per field of the last mosaic.
        IO.File.WriteAllLines(ordnerarchiv & "ExecuteSearch_" & vgldat & ".csv", {"Field,RA,Dec"}.Concat(felder.Select(Function(f) f.Item1 & "," & hms(f.Item2) & "," & dms(f.Item3))))
        StatusLbl1.Text = "Execute Search Hardcopy saved to: " & ordnerarchiv & "ExecuteSearch_" & vgldat & ".jpg + .txt + .csv"
    End Sub

    Private Sub Lbl_camera_Click(sender As Object, e As EventArgs) Handles Lbl_camera.Click
        CCDParameters.Show()
    End Sub

    Private Sub But_explanations_Click(sender As Object, e As EventArgs) Handles But_explanations.Click
        Help.ShowHelp(Lbl_Explanations, "https://www.observatory.example/neoplanner_executesearch.htm")
    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    Private Sub CheckBox_galaxies_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_galaxies.CheckedChanged
        checkgalaxies = CheckBox_galaxies.Checked
    End Sub

    Private Sub CheckBox_NS_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_NS.CheckedChanged
        checkNS = CheckBox_NS.Checked
    End Sub

    Private Sub CheckBox_EW_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_EW.CheckedChanged
        checkEW = CheckBox_EW.Checked
    End Sub

End Class
