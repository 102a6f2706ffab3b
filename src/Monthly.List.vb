Partial Public Class Monthly
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the active observatory and its folders (ordner3, ordner7, ordnerarchiv), the window
    ''' height &lt;WAmonthl&gt;, the observatory's name from ObsCodes.txt and the stations' country
    ''' list ObsCodesWiki.txt (code in columns 1-3, country after a blank) into obswiki. fehler is 0
    ''' on success, 1 without settings.dat, 2 without an observatory, 3 without its settings file.
    ''' </summary>
    Private Sub Laden()
        fehler = 0
        StatusLbl1.Text = ""
        ' Only this fixed path is searched for the settings list; every folder used later is
        ' derived from the lines read here and in the observatory's own file.
        setfile = "C:\neosettings\settings.dat"
        If Not IO.File.Exists(setfile) Then
            MessageBox.Show("Settings file not found, abort!")
            fehler = 1
            Exit Sub
        End If
        ' Three blanks mark "no observatory yet". The loop keeps overwriting, so when several
        ' <obslist> lines exist the last one read wins, and its columns 78-80 become the active,
        ' selected and loaded observatory alike.
        observatory = "   "
        Dim objReader1 As New IO.StreamReader(New IO.FileStream(setfile, IO.FileMode.Open))
        Do While objReader1.Peek() <> -1
            set80 = objReader1.ReadLine()
            If Mid(set80, 1, 9) = "<obslist>" Then
                observatory = Mid(set80, 78, 3)
                ' Columns 10-69 of the same line hold the observatory list, so one <obslist> line
                ' carries both the list and the code.
                s_obslist = Mid(set80, 10, 60)
                s_obsselect = Mid(set80, 78, 3)
                s_obsactiv = Mid(set80, 78, 3)
            End If
        Loop
        objReader1.Close()
        If observatory = "   " Then
            MessageBox.Show("No seetings for observatory *blank found, abort!")
            fehler = 2
            Exit Sub
        End If
        ' The code is right-trimmed before it goes into the file name, so a code shorter than
        ' three characters still finds its file.
        setfile = "C:\neosettings\settings_" & RTrim(observatory) & ".dat"
        If Not IO.File.Exists(setfile) Then
            MessageBox.Show("No seetings for observatory " & observatory & " found, abort!")
            fehler = 3
            Exit Sub
        End If

        Lbl_obs.Text = "   "
        Dim objReader As New IO.StreamReader(New IO.FileStream(setfile, IO.FileMode.Open))
        Do While objReader.Peek() <> -1
            set80 = objReader.ReadLine()
            ' Each value sits at a fixed offset right after its tag and is cut to a fixed width,
            ' so it may carry trailing blanks; they are trimmed when the folders are built.
            If Mid(set80, 1, 7) = "<drive>" Then s_drive = Mid(set80, 8, 10)
            If Mid(set80, 1, 12) = "<basefolder>" Then s_basefolder = Mid(set80, 13, 20)
            If Mid(set80, 1, 9) = "<downast>" Then s_downast = Mid(set80, 10, 20)
            If Mid(set80, 1, 9) = "<downobs>" Then s_downobs = Mid(set80, 10, 20)
            If Mid(set80, 1, 17) = "<dailyplanarchiv>" Then s_dailyplanarchiv = Mid(set80, 18, 20)
            If Mid(set80, 1, 13) = "<observatory>" Then Lbl_obs.Text = Mid(set80, 14, 3)
            If Mid(set80, 1, 10) = "<WAmonthl>" Then
                s_WAmonthl = Mid(set80, 11, 4)
                ' Val yields 0 for a missing or non-numeric value, so WAheight is 0 unless the tag
                ' holds a number.
                WAheight = Val(s_WAmonthl)
            End If
        Loop
        objReader.Close()

        ' The parts are joined with no separator, so the drive, base folder and subfolder values
        ' must end in their own path separator; file names are likewise appended directly to
        ' ordner3, ordner7 and ordnerarchiv.
        ordner1 = RTrim(s_drive)
        ordner2 = RTrim(ordner1) & RTrim(s_basefolder)
        ordner3 = RTrim(ordner2) & RTrim(s_downast)
        ordner7 = RTrim(ordner2) & RTrim(s_downobs)
        ordnerarchiv = RTrim(ordner2) & RTrim(s_dailyplanarchiv)
        ordnerset = "C:\neosettings\"

        Lbl_observatory.Text = Stationsname(Lbl_obs.Text)

        ordnerwiki = RTrim(ordner3) & "ObsCodesWiki.txt"
        ' obswiki is filled from index 1. Lines past the 20000th are dropped, and obswiki must
        ' have room up to index 20001 for the end marker.
        z1 = 0
        If IO.File.Exists(ordnerwiki) Then
            For Each set160 In IO.File.ReadAllLines(ordnerwiki)
                If z1 < 20000 Then z1 = z1 + 1 : obswiki(z1) = set160
            Next
        End If
        ' Nothing marks the end of the table for ObservatoryReadWiki's loop. If the file is
        ' absent, z1 stays 0, obswiki(1) is Nothing and every lookup fails.
        obswiki(z1 + 1) = Nothing

        StatusLblZeit.Text = Date.Now
        StatusActObs.Text = "Active observatory: " & s_obsactiv
    End Sub

    ''' <summary>
    ''' The country of station obscodes(i3) from obswiki; a code not listed there is appended to
    ''' ObsCodesWiki_notfound.txt.
    ''' </summary>
    Private Sub ObservatoryReadWiki()
        ' Cleared first so that a station with no entry ends up with an empty country rather than
        ' a stale one.
        obscodesland(i3) = ""
        Dim w = 1
        Do While obswiki(w) IsNot Nothing
            ' The first matching line wins. A line "123 Spain" matches code "123" and gives
            ' country "Spain", because the text after column 4 is trimmed.
            If Mid(obswiki(w), 1, 3) = obscodes(i3) Then
                obscodesland(i3) = Trim(Mid(obswiki(w), 5))
                Exit Sub
            End If
            w = w + 1
        Loop
        ' Each failed lookup appends one line, so repeated lookups of the same unknown code write
        ' it several times.
        IO.File.AppendAllText(RTrim(ordner3) & "ObsCodesWiki_notfound.txt", obscodes(i3) & vbCrLf)
    End Sub

    ''' <summary>
    ''' Lists the stations 1..e9 in the order of the last sort (sortx), only the one typed in
    ''' ObsCodeSelect if any; the active station red, members green, then a Total row: for all
    ''' stations with the objects as monatsdatei counted them, each once, for a typed station the
    ''' sums of the rows listed. Sorted by country, each country ends with a row of its stations'
    ''' sums, and "only totals" (check_totals) leaves out the stations' own rows.
    ''' </summary>
    Private Sub Liste_fuellen()
        ' Clear also removes the columns, which is why they are added again on every fill.
        ListView.Clear()
        ListView.View = View.Details
        ListView.FullRowSelect = True
        For Each titel In {"#", "Observatory", "Country", "Discoveries", "all MPEC observations", "all MPEC Objects", "NEO MPEC observations",
                "NEO MPEC objects", "comet MPEC observations", "comet MPEC objects", "NEO observations", "NEO objects", "comet observations",
                "comet objects", "all observations", "all objects"}
            ListView.Columns.Add(titel, If(titel = "Observatory" Or titel = "Country", 120, 75))
        Next
        sternsum = 0 : mpecsum = 0 : neocpsum = 0 : newcometsum = 0 : dailiesum = 0 : cometsum = 0 : observationsum = 0
        ' d numbers only the station rows; the Total rows carry an empty first column and do not
        ' advance it.
        d = 0
        ' landsum = 0 forces the first listed station to open a group; it then counts the stations
        ' in the current group.
        landsum = 0
        Laendernull()
        For rang = 1 To e9
            Dim code = stationsfolge(rang)
            If Trim(ObsCodeSelect.Text) <> "" And code <> Trim(ObsCodeSelect.Text) Then Continue For
            ' The search covers indices 1..e9 only, matching the 1-based station arrays.
            i = Array.IndexOf(obscodes, code, 1, e9)
            ' A group breaks whenever the country changes. Only in country order is the finished
            ' group's total row written before its sums are reset; in other orders the reset just
            ' discards them.
            If landsum = 0 Or obscodesland(i) <> landgrp Then
                If sortx = "land" And landsum > 0 Then Laendersumme()
                Laendernull()
                landgrp = obscodesland(i)
            End If
            landsum = landsum + 1
            d = d + 1
            Dim zeile As New ListViewItem(Str(d))
            zeile.SubItems.Add(code)
            zeile.SubItems.Add(obscodesland(i))
            For Each wert In {sterns(i), mpecs(i), mpecsobj(i), neocps(i), neocpsobj(i), newcomets(i), newcometsobj(i), dailies(i),
                    dailiesobj(i), comets(i), cometsobj(i), observations(i), observationsobj(i)}
                zeile.SubItems.Add(CStr(wert))
            Next
            ' Red for the active station takes precedence over green for a member.
            If code = s_obsactiv Then
                zeile.ForeColor = Color.Red
            ElseIf InStr(neomembers, code) > 0 Then
                zeile.ForeColor = Color.Green
            End If
            ' With country order and "only totals", the station row is dropped but its values
            ' still flow into the country and grand sums below.
            If Not (sortx = "land" And check_totals) Then ListView.Items.Add(zeile)
            sternsum += sterns(i) : mpecsum += mpecs(i) : neocpsum += neocps(i) : newcometsum += newcomets(i) : dailiesum += dailies(i)
            cometsum += comets(i) : observationsum += observations(i)
            csternsum += sterns(i) : cmpecsum += mpecs(i) : cmpecobjsum += mpecsobj(i) : cneocpsum += neocps(i) : cneocpobjsum += neocpsobj(i)
            cnewcometsum += newcomets(i) : cnewcometobjsum += newcometsobj(i) : cdailiesum += dailies(i) : cdailieobjsum += dailiesobj(i)
            ccometsum += comets(i) : ccometobjsum += cometsobj(i) : cobservationsum += observations(i) : cobservationobjsum += observationsobj(i)
        Next
        ' The last country has no following change of country to trigger its total row, so it is
        ' written here.
        If sortx = "land" And landsum > 0 Then Laendersumme()
        If Trim(ObsCodeSelect.Text) = "" Then
            Summenzeile("", {sternsum, mpecsum, mpecobjsum, neocpsum, neocpobjsum, newcometsum, newcometobjsum, dailiesum, dailieobjsum,
                    cometsum, cometobjsum, observationsum, observationobjsum})
        Else
            ' For a typed station, the one station's own sums are written as a Total row with a
            ' blank country.
            landgrp = ""
            Laendersumme()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>Starts the sums of a country, or of the rows of a typed station.</summary>
    Private Sub Laendernull()
        csternsum = 0 : cmpecsum = 0 : cmpecobjsum = 0 : cneocpsum = 0 : cneocpobjsum = 0 : cnewcometsum = 0 : cnewcometobjsum = 0
        cdailiesum = 0 : cdailieobjsum = 0 : ccometsum = 0 : ccometobjsum = 0 : cobservationsum = 0 : cobservationobjsum = 0
    End Sub

    ''' <summary>The row of the sums of the country landgrp.</summary>
    Private Sub Laendersumme()
        Summenzeile(landgrp, {csternsum, cmpecsum, cmpecobjsum, cneocpsum, cneocpobjsum, cnewcometsum, cnewcometobjsum, cdailiesum,
                cdailieobjsum, ccometsum, ccometobjsum, cobservationsum, cobservationobjsum})
    End Sub

    ''' <summary>A row "Total" of a country (or of all stations listed, land blank) with its 13 sums.</summary>
    Private Sub Summenzeile(land As String, summen() As Integer)
        Dim summe As New ListViewItem("")
        summe.SubItems.Add("Total")
        summe.SubItems.Add(land)
        For Each wert In summen
            summe.SubItems.Add(CStr(wert))
        Next
        ListView.Items.Add(summe)
    End Sub

    ''' <summary>The station code at a rank of the last sort.</summary>
    Private Function stationsfolge(rang As Integer) As String
        ' An unrecognised sortx falls back to obscodessort2, so that array must be filled for
        ' whatever default order applies.
        Select Case sortx
            Case "land" : Return land4(rang)
            Case "discoveries" : Return sterns4(rang)
            Case "mpecs" : Return mpecs4(rang)
            Case "mpecsobj" : Return mpecs4obj(rang)
            Case "neocps" : Return neocps4(rang)
            Case "neocpsobj" : Return neocps4obj(rang)
            Case "newcomets" : Return newcomets4(rang)
            Case "newcometsobj" : Return newcomets4obj(rang)
            Case "dailies" : Return dailies4(rang)
            Case "dailiesobj" : Return dailies4obj(rang)
            Case "comets" : Return comets4(rang)
            Case "cometsobj" : Return comets4obj(rang)
            Case "observations" : Return obs4(rang)
            Case "observationsobj" : Return obs4obj(rang)
            Case Else : Return obscodessort2(rang)
        End Select
    End Function

    ''' <summary>
    ''' Ranks the stations 1..e9 by one count, largest first, ties in station order: code4(rank)
    ''' is the station, sort2(rank) its count, sort the counts as they stood.
    ''' </summary>
    Private Sub rangfolge(werte() As Integer, code4() As String, sort() As Integer, sort2() As Integer)
        ' OrderByDescending is a stable sort, which is what keeps tied stations in station order.
        ' folge is 0-based, hence rang - 1 below. Example: werte(1..3) = 5, 9, 5 gives folge = {2,
        ' 1, 3}, code4 = obscodes(2), obscodes(1), obscodes(3) and sort2 = 9, 5, 5.
        Dim folge = Enumerable.Range(1, e9).OrderByDescending(Function(n) werte(n)).ToArray()
        For rang = 1 To e9
            sort(rang) = werte(rang)
            code4(rang) = obscodes(folge(rang - 1))
            sort2(rang) = werte(folge(rang - 1))
        Next
    End Sub

    ''' <summary>The stations by country, alphabetically: land4(rank) the station, landsort2 its country.</summary>
    Private Sub sortieren_land()
        ' The ordinal comparison is case-sensitive and puts uppercase before lowercase, and
        ' stations with an empty country come first. As the sort is stable, ties stay in station
        ' order.
        Dim folge = Enumerable.Range(1, e9).OrderBy(Function(n) obscodesland(n), StringComparer.Ordinal).ToArray()
        For rang = 1 To e9
            ' landsort keeps each station's country in the original station order; landsort2 holds
            ' the sorted sequence.
            landsort(rang) = obscodesland(rang)
            land4(rang) = obscodes(folge(rang - 1))
            landsort2(rang) = obscodesland(folge(rang - 1))
        Next
    End Sub

    Private Sub sortieren_discoveries()
        rangfolge(sterns, sterns4, sternssort, sternssort2)
    End Sub

    Private Sub sortieren_mpecs()
        rangfolge(mpecs, mpecs4, mpecssort, mpecssort2)
    End Sub

    Private Sub sortieren_mpecsobj()
        rangfolge(mpecsobj, mpecs4obj, mpecssortobj, mpecssort2obj)
    End Sub

    Private Sub sortieren_neocps()
        rangfolge(neocps, neocps4, neocpssort, neocpssort2)
    End Sub

    Private Sub sortieren_neocpsobj()
        rangfolge(neocpsobj, neocps4obj, neocpssortobj, neocpssort2obj)
    End Sub

    Private Sub sortieren_newcomets()
        rangfolge(newcomets, newcomets4, newcometssort, newcometssort2)
    End Sub

    Private Sub sortieren_newcometsobj()
        rangfolge(newcometsobj, newcomets4obj, newcometssortobj, newcometssort2obj)
    End Sub

    Private Sub sortieren_dailies()
        rangfolge(dailies, dailies4, dailiessort, dailiessort2)
    End Sub

    Private Sub sortieren_dailiesobj()
        rangfolge(dailiesobj, dailies4obj, dailiessortobj, dailiessort2obj)
    End Sub

    Private Sub sortieren_comets()
        rangfolge(comets, comets4, cometssort, cometssort2)
    End Sub

    Private Sub sortieren_cometsobj()
        rangfolge(cometsobj, comets4obj, cometssortobj, cometssort2obj)
    End Sub

    Private Sub sortieren_observations()
        rangfolge(observations, obs4, obssort, obssort2)
    End Sub

    Private Sub sortieren_observationsobj()
        rangfolge(observationsobj, obs4obj, obssortobj, obssort2obj)
    End Sub

    ''' <summary>The calendar shows; a click on the month label then counts the month chosen.</summary>
    Private Sub Lbl_vgldat_Click(sender As Object, e As EventArgs) Handles Lbl_vgldat.Click
        ' A first click only shows the calendar; the choice is taken on the next click, which also
        ' hides it.
        If Not MonthCalendar1.Visible Then
            MonthCalendar1.Visible = True
            MonthCalendar1.BringToFront()
            Exit Sub
        End If
        MonthCalendar1.Visible = False
        jahr = MonthCalendar1.SelectionStart.Year
        monat = MonthCalendar1.SelectionStart.Month
        datselect = "M"
        vgldat = Format(MonthCalendar1.SelectionStart, "yyyy.MM")
        Lbl_vgldat.Text = vgldat
        ' The dark colour marks month mode; year mode sets it grey instead.
        Lbl_vgldat.BackColor = Color.FromArgb(74, 74, 74)
        Me.Cursor = Cursors.WaitCursor
        ' The counts are rebuilt before the list is filled, so Liste_fuellen shows the period just
        ' chosen.
        monatsdatei()
        Liste_fuellen()
    End Sub

    Private Sub Lbl_vgljahr_Click(sender As Object, e As EventArgs) Handles Lbl_vgljahr.Click
        ComboBox1.Items.Clear()
        ' Offers every year from the calendar's earliest date up to Year(SerialA), inclusive.
        For jahrvon = MonthCalendar1.MinDate.Year To Year(SerialA)
            ComboBox1.Items.Add(CStr(jahrvon))
        Next
        ComboBox1.Visible = True
        ComboBox1.DroppedDown = True
    End Sub

    ''' <summary>Year mode: the year chosen from January on, the month label grey.</summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Clearing the items in Lbl_vgljahr_Click can raise this event with index -1; this guard
        ' keeps CInt from running on empty text.
        If ComboBox1.SelectedIndex < 0 Then Exit Sub
        jahr = CInt(ComboBox1.Text)
        ' A year is counted from January, so monat is set to 1 whatever month was shown before.
        monat = 1
        datselect = "J"
        vgljahr = ComboBox1.Text
        Lbl_vgljahr.Text = vgljahr
        Lbl_vgldat.Text = vgljahr
        Lbl_vgldat.BackColor = Color.Gray
        MonthCalendar1.Visible = False
        Me.Cursor = Cursors.WaitCursor
        monatsdatei()
        Liste_fuellen()
    End Sub

    ''' <summary>Lists the station typed, or all of them when empty; a code not counted is refused.</summary>
    Private Sub ObsCodeSelect_Leave(sender As Object, e As EventArgs) Handles ObsCodeSelect.Leave
        StatusLbl1.Text = ""
        obscheck = Trim(ObsCodeSelect.Text)
        ' Leaving the box without a change does not rebuild the list.
        If obscheck = lastaction Then Exit Sub
        ' Math.Max keeps the count from going negative, which IndexOf rejects. A result below 1
        ' means not found, since index 0 is outside the station range.
        If obscheck <> "" And Array.IndexOf(obscodes, obscheck, 1, Math.Max(e9, 0)) < 1 Then
            StatusLbl1.ForeColor = Color.Orange
            StatusLbl1.Text = "Observatory " & obscheck & " not listed; change your entry, please"
            ' The box goes back to the last accepted entry, so the list and the box stay in
            ' agreement.
            ObsCodeSelect.Text = lastaction
            Exit Sub
        End If
        lastaction = obscheck
        Liste_fuellen()
    End Sub

    Private Sub But_WA_Click(sender As Object, e As EventArgs) Handles But_WA.Click
        Dim workingRectangle As Rectangle = Screen.PrimaryScreen.WorkingArea
        hoehen = workingRectangle.Height
        hoehe = Trim(Str(hoehen))
        ' If the screen is lower than the minimum height, no valid value exists and the button
        ' does nothing.
        If minhoehen > hoehen Then Exit Sub
        Do
            Dim wert6 = InputBox("Enter a value between " & minhoehe & " and " & hoehe, "Set the height of the window", Trim(Str(WAheight)))
            ' InputBox returns an empty string on Cancel as well as on an empty entry; both leave
            ' the setting unchanged.
            If wert6 = "" Then Exit Sub
            If Not IsNumeric(wert6) Then
                MessageBox.Show("Only numerical values are valid, please repeat your entry")
            Else
                ' Math.Round rounds halves to even: 799.5 becomes 800 and 800.5 also becomes 800.
                neuehoehen = Math.Round(Val(wert6), 0)
                If neuehoehen <= hoehen And neuehoehen >= minhoehen Then Exit Do
                MessageBox.Show("Enter a value between " & minhoehe & " and " & hoehe & ", please repeat your entry")
            End If
        Loop
        ' A four-digit, zero-padded height fills exactly the field read at columns 11-14 when the
        ' settings are loaded; 850 becomes "0850".
        neuehoehe = Format(neuehoehen, "0000")

        ordnerset = "C:\neosettings\settings_" & RTrim(s_obsactiv) & ".dat"
        z1 = 0
        ' The whole file is held in tset (from index 1) because FileMode.Create on the next line
        ' empties it before anything is written back.
        For Each set80 In IO.File.ReadAllLines(ordnerset)
            z1 = z1 + 1
            tset(z1) = set80
        Next
        Dim writer As New IO.StreamWriter(New IO.FileStream(ordnerset, IO.FileMode.Create))
        For i = 1 To z1
            set80 = tset(i)
            If Mid(set80, 1, 10) = "<WAmonthl>" Then
                ' Padding to 80 characters lets both Mid calls work on a short line.
                ' "<WAmonthl>0700" with a new height of 850 becomes "<WAmonthl>0850" followed by
                ' blanks up to 80 characters. Every other line is written back unchanged.
                set80 = Mid(set80.PadRight(80), 1, 10) & neuehoehe & Mid(set80.PadRight(80), 15)
                s_WAmonthl = neuehoehe
                WAheight = neuehoehen
            End If
            writer.WriteLine(set80)
        Next
        writer.Close()
        workingarea()
        Refresh()
    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

End Class
