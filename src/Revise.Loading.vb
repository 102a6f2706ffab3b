Partial Public Class Revise
    Inherits System.Windows.Forms.Form

    Delegate Sub del_RefreshRevise()

    ''' <summary>
    ''' Template columns (start, length) of the list's subitems 2 to 29, as the planning program
    ''' writes an object line; 0 leaves the subitem blank. Subitem 16, the groups, is the column
    ''' 210-212 the G key rewrites.
    ''' </summary>
    Private Shared ReadOnly spalten(,) As Integer = {{30, 10}, {41, 5}, {47, 12}, {60, 9}, {70, 3}, {92, 7}, {76, 5}, {82, 4}, {87, 4},
        {100, 5}, {106, 6}, {113, 6}, {120, 5}, {126, 3}, {210, 3}, {138, 3}, {170, 5}, {176, 5}, {182, 27}, {0, 0}, {214, 6}, {0, 0},
        {221, 10}, {232, 9}, {242, 1}, {244, 10}, {255, 9}, {265, 3}}

    Private Sub Revise_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        firstcall = 0
        Codes2()
        codes()
        neocpchk = NEOCPCheck.neocpchk
        Laden()
        If fehler <> 0 Then Exit Sub
        workingarea()
        Templateladen()
        Liste_fuellen()
        ' The light times of the latest planning, as the main window reads them.
        NEOPlanner.JPLcheck()
        sun_set = NEOPlanner.sun_set : end_civil = NEOPlanner.end_civil : end_nautical = NEOPlanner.end_nautical
        end_astronomical = NEOPlanner.end_astronomical : mid_dark = NEOPlanner.mid_dark
        begin_astronomical = NEOPlanner.begin_astronomical : begin_nautical = NEOPlanner.begin_nautical
        begin_civil = NEOPlanner.begin_civil : sun_rise = NEOPlanner.sun_rise : moon_rise = NEOPlanner.moon_rise : moon_set = NEOPlanner.moon_set
        ListBox1.Items.Clear()
        For Each licht In {"Sun set " & sun_set, "End civil twilight " & end_civil, "End nautical twilight " & end_nautical,
                "End astronomical twilight " & end_astronomical, "Middle of the dark night " & mid_dark,
                "Begin astronomical twilight " & begin_astronomical, "Begin nautical twilight " & begin_nautical,
                "Begin civil twilight " & begin_civil, "Sun rise " & sun_rise, "Moon rise " & moon_rise, "Moon set " & moon_set}
            ListBox1.Items.Add(licht)
        Next
    End Sub

    ''' <summary>
    ''' Copies shared values from NEOPlanner into this form's shared fields.
    ''' </summary>
    Public Sub codes()
        spitze = NEOPlanner.spitze
        Mid(raclette, 5, 6) = "ing.te"
        senf = NEOPlanner.senf
        Mid(raclette, 1, 4) = "host"
        paul = NEOPlanner.paul
        haben = NEOPlanner.haben
        blutwurst = NEOPlanner.blutwurst
        kimme = NEOPlanner.kimme
    End Sub

    ''' <summary>
    ''' Reads the active observatory (settings.dat), then its folders, height &lt;WArevise&gt;, start
    ''' time &lt;executestart&gt; and NEOfixer key &lt;neofixer&gt;, the day's asteroid list and the
    ''' NEOfixer list. fehler is 0 on success, 1 without settings.dat, 2 without an
    ''' observatory, 3 without its settings file.
    ''' </summary>
    Private Sub Laden()
        fehler = 0
        setfile = "C:\neosettings\settings.dat"
        If Not IO.File.Exists(setfile) Then
            MessageBox.Show("Settings file not found, abort!")
            fehler = 1
            Exit Sub
        End If
        observatory = "   "
        httperlaubt = " "
        For Each set80 In IO.File.ReadAllLines(setfile)
            If Mid(set80, 1, 9) = "<obslist>" Then
                observatory = Mid(set80, 78, 3)
                s_obslist = Mid(set80, 10, 60)
                s_obsselect = Mid(set80, 78, 3)
                s_obsactiv = Mid(set80, 78, 3)
                httperlaubt = Mid(set80, 76, 1)
            End If
        Next
        If observatory = "   " Then
            MessageBox.Show("No seetings for observatory *blank found, abort!")
            fehler = 2
            Exit Sub
        End If
        setfile = "C:\neosettings\settings_" & RTrim(observatory) & ".dat"
        If Not IO.File.Exists(setfile) Then
            MessageBox.Show("No seetings for observatory " & observatory & " found, abort!")
            fehler = 3
            Exit Sub
        End If
        Lbl_obs.Text = "   "
        s_NEOfixerApiKey = ""
        For Each set80 In IO.File.ReadAllLines(setfile)
            If Mid(set80, 1, 7) = "<drive>" Then s_drive = Mid(set80, 8, 10)
            If Mid(set80, 1, 12) = "<basefolder>" Then s_basefolder = Mid(set80, 13, 20)
            If Mid(set80, 1, 9) = "<downast>" Then s_downast = Mid(set80, 10, 20)
            If Mid(set80, 1, 9) = "<downobs>" Then s_downobs = Mid(set80, 10, 20)
            If Mid(set80, 1, 11) = "<dailyplan>" Then s_dailyplan = Mid(set80, 12, 20)
            If Mid(set80, 1, 17) = "<dailyplanarchiv>" Then s_dailyplanarchiv = Mid(set80, 18, 20)
            If Mid(set80, 1, 13) = "<observatory>" Then Lbl_obs.Text = Mid(set80, 14, 3)
            If Mid(set80, 1, 10) = "<WArevise>" Then
                s_WArevise = Mid(set80, 11, 4)
                WAheight = Val(s_WArevise)
            End If
            If Mid(set80, 1, 10) = "<neofixer>" Then s_NEOfixerApiKey = Mid(set80, 11, 32)
            If Mid(set80, 1, 14) = "<executestart>" Then
                s_executestart = Mid(set80, 15, 4)
                s_startdatum = Mid(set80, 40, 19)
            End If
        Next
        ordner1 = RTrim(s_drive)
        ordner2 = RTrim(ordner1) & RTrim(s_basefolder)
        ordner3 = RTrim(ordner2) & RTrim(s_downast)
        ordner7 = RTrim(ordner2) & RTrim(s_downobs)
        ordnerplanning = RTrim(ordner2) & RTrim(s_dailyplan)
        ordnerarchiv = RTrim(ordner2) & RTrim(s_dailyplanarchiv)
        ordnerset = setfile
        ' The day's asteroid list of the observations folder (the uncertainty of the S key), as
        ' Object Information reads it: the planning date, up to hour 8 the day before; and the
        ' NEOfixer list of the asteroid folder.
        SerialA = Date.Today
        If s_executestart <> "auto" And Trim(Mid(s_startdatum, 1, 2)) <> "" Then SerialA = DateSerial(Val(Mid(s_startdatum, 1, 4)), Val(Mid(s_startdatum, 6, 2)), Val(Mid(s_startdatum, 9, 2)))
        If Date.Now.Hour <= 8 Then SerialA = DateAdd("d", -1, SerialA)
        ed = 0
        ordner = RTrim(ordner7) & "dokuneo_" & Format(SerialA, "yyyy.MM.dd") & ".txt"
        If IO.File.Exists(ordner) Then
            For Each z225 In IO.File.ReadAllLines(ordner)
                ed = ed + 1
                c1d(ed) = z225
            Next
        End If
        d9f = 0
        ordner = RTrim(ordner3) & "NEOfixer_ALL_" & s_obsactiv & ".txt"
        If IO.File.Exists(ordner) Then
            For Each z225 In IO.File.ReadAllLines(ordner)
                d9f = d9f + 1
                fixall(d9f) = z225
            Next
        End If
        ObservatoryCheck()
        StatusLblZeit.Text = Date.Now
        StatusActObs.Text = "Active observatory: " & s_obsactiv
    End Sub

    ''' <summary>
    ''' Reads the night's plan, orchtemplate.txt, into a1(1..a); after a NEOCP check also
    ''' neocpoutput.txt into nc(1..n1) and bad_objects.txt into bo(1..n2).
    ''' </summary>
    Private Sub Templateladen()
        a = 0
        For Each z225 In IO.File.ReadAllLines(RTrim(ordnerplanning) & "orchtemplate.txt")
            a = a + 1
            a1(a) = z225
        Next
        If neocpchk Then
            For n1 = 1 To 400
                nc(n1) = ""
                bo(n1) = ""
            Next
            n1 = 0
            For Each z225 In IO.File.ReadAllLines(RTrim(ordnerplanning) & "neocpoutput.txt")
                n1 = n1 + 1
                nc(n1) = z225
            Next
            n2 = 0
            For Each z225 In IO.File.ReadAllLines(RTrim(ordnerplanning) & "bad_objects.txt")
                n2 = n2 + 1
                bo(n2) = z225
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fits the form to the primary screen's working area, or to the saved height WAheight when it
    ''' lies between 837 and the area's height; the buttons and the status strip move with it.
    ''' </summary>
    Private Sub workingarea()
        Dim bounds As System.Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea
        nWorkingWidth = bounds.Width
        nWorkingHeight = bounds.Height
        breiten = nWorkingWidth
        minhoehe = "837"
        minhoehen = Val(minhoehe)
        AutoScroll = False
        If WAheight > nWorkingHeight Then AutoScroll = True
        If Me.Width > breiten Then
            Me.Width = breiten
            AutoScroll = True
        End If
        If WAheight <= nWorkingHeight And WAheight >= minhoehen Then nWorkingHeight = WAheight
        diff = nWorkingHeight - minhoehen - 30
        If diff < 0 Then diff = nWorkingHeight - minhoehen
        Height = minhoehen + diff
        betrag = 739 + diff
        ButClose.Location = New Point(16, betrag)
        But_ori.Location = New Point(225, betrag)
        But_Object_Information.Location = New Point(435, betrag)
        But_Ephem.Location = New Point(646, betrag)
        But_NEOCPCheck.Location = New Point(844, betrag)
        ProgressBar1.Location = New Point(1175, betrag)
        StatusStrip1.Location = New Point(0, 776 + diff)
        ListView.Size = New Point(1411, 638 + diff)
    End Sub

    ''' <summary>
    ''' One row per plan line but "." and START: "#" is the position (columns 166-168), the name
    ''' coloured by kind (NEOCP firebrick, dark red when the NEOCP check found it gone; comet forest
    ''' green; MPL blue, black with a type code), then the columns of the CSV header and the hidden
    ''' ones Execute Search takes. Park lines ("Star") show "PARK".
    ''' </summary>
    Private Sub Liste_fuellen()
        For i = 1 To a
            If Mid(a1(i), 1, 5) = "START" Then
                Startzeit.Text = Mid(a1(i), 10, 20)
                Siderialtime.Text = Mid(a1(i), 48, 2) & "h" & Mid(a1(i), 51, 2) & "m"
                observationslotstart.Text = Mid(a1(i), 146, 2) & ":" & Mid(a1(i), 149, 2)
                observationslotend.Text = observationslotstart.Text
            End If
            If Mid(a1(i), 1, 4) = "Star" Then observationslotend.Text = Mid(a1(i), 146, 2) & ":" & Mid(a1(i), 149, 2)
        Next
        ListView.Clear()
        ListView.View = View.Details
        ListView.FullRowSelect = True
        For Each titel In {"#", "Object", "Observation date", "Time UT", "RA", "Dec.", "Altitude", "Moon Dis Alt", "Vmag MPC", "Vmag average",
                "s/min", "PA", "dRA", "dDec", "Exposure time", "No images", "No groups", "images/group", "transit", "observation time", "hint"}
            ListView.Columns.Add(titel, If(titel = "Object" Or titel = "hint", 110, 70))
        Next
        For i = 1 To a
            If Mid(a1(i), 1, 1) = "." Or Mid(a1(i), 1, 5) = "START" Or Mid(a1(i), 1, 1) <= " " Then Continue For
            Dim zeile As New ListViewItem(Mid(a1(i), 166, 3)) With {.UseItemStyleForSubItems = False}
            If Mid(a1(i), 1, 4) = "Star" Then
                zeile.SubItems.Add(RTrim(Mid(a1(i), 7, 15)))
                For n = 2 To 29
                    zeile.SubItems.Add(If(n = 18, "PARK", " "))
                Next
                ListView.Items.Add(zeile)
                Continue For
            End If
            Dim farbe As Color
            If Mid(a1(i), 132, 5) = "NEOCP" Then
                obj = Mid(a1(i), 1, 10)
                farbe = Color.Firebrick
                For n = 1 To n2
                    If neocpchk And Mid(bo(n), 1, 7) = Mid(obj, 1, 7) Then farbe = Color.DarkRed
                Next
            ElseIf Mid(a1(i), 132, 5) = "     " Then
                obj = Mid(a1(i), 1, 12)
                farbe = Color.ForestGreen
            Else
                obj = Mid(a1(i), 5, 12)
                farbe = If(Mid(a1(i), 26, 1) = " ", Color.Blue, Color.Black)
            End If
            zeile.SubItems.Add(RTrim(obj)).ForeColor = farbe
            For n = 0 To 27
                zeile.SubItems.Add(If(spalten(n, 0) = 0, " ", RTrim(Mid(a1(i), spalten(n, 0), spalten(n, 1)))))
            Next
            ListView.Items.Add(zeile)
        Next
        ProgressBar1.Visible = False
        Cursor = Cursors.Default
    End Sub

    ''' <summary>The new start time: four digits HHMM, hours 00-23, minutes 00-59.</summary>
    Private Sub Executestart_Leave(sender As Object, e As EventArgs) Handles Executestart.Leave
        Dim meldung = ""
        str4 = Mid(Executestart.Text, 1, 4)
        If Len(Executestart.Text) > 4 Then
            meldung = "maximal field length for execute start time = 4; reduce your entry, please"
        ElseIf Not Int32.TryParse(str4, result) Then
            meldung = "execute start time not numeric; change your entry, please"
        ElseIf Mid(Executestart.Text, 1, 2) < "00" Or Mid(Executestart.Text, 1, 2) > "23" Then
            meldung = "execute start time: Hours between 00 and 23 allowed; change your entry, please"
        ElseIf Mid(Executestart.Text, 3, 2) < "00" Or Mid(Executestart.Text, 3, 2) > "59" Then
            meldung = "execute start time: Minutes between 00 and 59 allowed; change your entry, please"
        End If
        If meldung <> "" Then Executestart.Focus()
        StatusLbl1.ForeColor = Color.Orange
        StatusLbl1.Text = meldung
        fehler = If(meldung = "", 0, 1)
        If fehler = 0 Then
            stunde = Mid(str4, 1, 2)
            minut = Mid(str4, 3, 2)
            startzeitx = stunde & ":" & minut
        End If
    End Sub

    ''' <summary>
    ''' Smart planning: the new start time goes into columns 15-18 of &lt;executestart&gt;, then the
    ''' plan is written and planned again from it.
    ''' </summary>
    Private Sub But_Execute_Click(sender As Object, e As EventArgs) Handles But_Execute.Click
        Executestart_Leave(sender, e)
        If fehler <> 0 Then Exit Sub
        Lbl_warten.Visible = True
        Lbl_warten.Refresh()
        ordnerset = "C:\neosettings\settings_" & RTrim(Lbl_obs.Text) & ".dat"
        Dim zeilen = IO.File.ReadAllLines(ordnerset)
        For i = 0 To zeilen.Length - 1
            If Mid(zeilen(i), 1, 14) = "<executestart>" Then zeilen(i) = Mid(zeilen(i).PadRight(80), 1, 14) & str4 & Mid(zeilen(i).PadRight(80), 19)
        Next
        IO.File.WriteAllLines(ordnerset, zeilen)
        Orchwrite()
        Repeat()
        Templateladen()
        Liste_fuellen()
        Lbl_warten.Visible = False
    End Sub

    ''' <summary>Puts back the plan as it stood before the last re-planning (mpcneoorchestrate.txt).</summary>
    Private Sub But_ori_Click(sender As Object, e As EventArgs) Handles But_ori.Click
        ordner = RTrim(ordnerplanning) & "mpcneoorchestrate.txt"
        If Not IO.File.Exists(ordner) Then Exit Sub
        FileCopy(ordner, RTrim(ordnerplanning) & "orchtemplate.txt")
        Templateladen()
        Liste_fuellen()
        StatusLbl1.Text = "The planning before the last change is restored"
    End Sub

End Class
