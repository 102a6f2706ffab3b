''' <summary>
''' Shows the details of one minor planet or comet taken from MPEC text files and opens the matching
''' Minor Planet Center and JPL Small-Body Database pages in the browser. On load it copies the
''' object name, designation and MPEC file or category from whichever of Observations,
''' Monthly_Details or MPCAT_Details has set its origin flag. It then loads folders and layout
''' values with Laden and sizes the window with workingarea. ListView3 is filled through
''' Liste_fuellen, followed by internet for the monthly origin or internet3 for the MPCAT origin.
''' All working data sits in Shared fields, so each step reads what the previous one left there, and
''' Laden must run before any step that uses folders, s_obsactiv or WAheight. The public
''' RefreshObjectDetails methods repeat this path for an open form, moving onto the UI thread first.
''' </summary>
Public Class Object_Anzeige
    ''' <summary>
    ''' z120 holds the line most recently read from an MPEC or settings file; s800 holds the text of
    ''' one list row, cut to 80 characters.
    ''' </summary>
    Shared z120 As String, s800 As String
    ''' <summary>
    ''' a1 collects the lines to display from index 1 up to e and allows indices up to 5000; tset
    ''' holds the observatory settings file line by line from index 1 and allows indices up to 1000.
    ''' </summary>
    Shared a1(5000) As String, tset(1000) As String
    ''' <summary>
    ''' objread tracks the scan state: 0 means no match yet, 1 means the object block was found, 2
    ''' means the observer block was also found; minhoehen is the minimum window height set by
    ''' workingarea.
    ''' </summary>
    Shared i As Integer, e As Integer, z1 As Integer, laenge As Integer, objread As Integer, hoehen As Integer, minhoehen As Integer, diff As Integer, nWorkingWidth As Integer
    Shared b As Integer, d As Integer, bstr As String, e9 As Integer, i2 As Integer, betrag As Integer
    ''' <summary>
    ''' objselect counts name matches in check_objektname; Liste_fuellen falls back to
    ''' check_designation only while it is zero.
    ''' </summary>
    Shared nWorkingHeight As Integer, anzeige As Integer, numvorl1 As String, i1 As Integer, neuehoehen As Integer, objselect As Integer
    Shared numvorl2 As String, numvorl3 As String
    ''' <summary>
    ''' fehler carries the outcome of Laden and internet: 0 lets later steps run; 1, 2 and 3 mark
    ''' the step that stopped.
    ''' </summary>
    Public fehler As Object
    ''' <summary>
    ''' mpecfile means different things per path: a file path in Liste_fuellen, search text for
    ''' "Betreff" lines in internet, and a category code such as "unnAst" in internet3.
    ''' </summary>
    Shared objektname As String, objektname2 As String, designation As String, mpecfile As String, sdummy As String, setfile As String
    ''' <summary>
    ''' The ursprung fields hold local copies of the origin flags "obs", "mth" and "all"; three
    ''' spaces mean the flag is not set.
    ''' </summary>
    Shared ursprungobs As String, ursprungmth As String, ursprungall As String, set80 As String, observatory As String, s_dailyplan As String
    Shared vgldat As String, mpecissued As String, sUrl As String, erfolg As String, vgldatpub As String, hoehe As String
    Shared mpec As String, s_obsactiv As String, s_obsselect As String, link As String, s_drive As String, s_basefolder As String, s_obslist As String
    Shared s_downast As String, s_downcomet As String, s_downneo As String, s_downobs As String
    Shared ordner1 As String, ordner2 As String, ordner3 As String, ordner4 As String, ordner5 As String, ordner7 As String
    Shared ordnerobject As String, ordnerplanning As String, ordnerorch As String, ordnerset As String, ordner As String
    Shared s_WArevise As String, s_WAobjinf As String, s_WAobjdet As String, s_WAmthdet As String, s_WAmonthl As String, s_WAephdet As String
    ''' <summary>
    ''' internet uses SerialC to step through the days of one month and SerialB for its last day.
    ''' </summary>
    Shared SerialA As DateTime, SerialB As DateTime, SerialC As DateTime
    Shared vgldat2 As String, vgldat3 As String, monatstart As String, monatsende As String
    Shared tagex As Integer, maxtage As Integer, monat As Integer, jahr As Integer, monats As String, jahrs As String, monatsende2 As String
    ''' <summary>
    ''' WAheight is the saved window height from the &lt;WAobjdet&gt; setting; it stays 0 until
    ''' Laden has read that field.
    ''' </summary>
    Shared WAheight As Integer, minhoehe As String
    Shared betreff As String, betreffsich As String, sternwarte As String, monatpub As String, jahrpub As String, warte As String, s10 As String
    Shared neuehoehe As String, stelle1 As String
    ''' <summary>
    ''' When checkMPEC is True, no browser pages are opened; it is kept equal to CheckBox_MPEC.
    ''' </summary>
    Public checkMPEC As Boolean
    ''' <summary>
    ''' Picks the origin form, copies its object data, then runs Laden, workingarea and the list
    ''' fill in that order, because the later steps use the folders and heights that Laden sets.
    ''' </summary>
    Private Sub Object_details_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        anzeige = 0

        ' The flags are read in a fixed priority: "obs" wins over "mth", which wins over "all".
        ursprungobs = Observations.ursprungobs
        ursprungmth = Monthly_Details.ursprungmth
        ursprungall = MPCAT_Details.ursprungall

        If ursprungobs = "obs" Then
            objektname = Observations.objektname
            designation = Observations.designation
            mpecfile = Observations.mpecfile
        ElseIf ursprungmth = "mth" Then
            objektname = Monthly_Details.objektname
            designation = Monthly_Details.designation
            mpecfile = Monthly_Details.mpecfile
            vgldatpub = Monthly_Details.vgldatpub
        ElseIf ursprungall = "all" Then
            objektname = MPCAT_Details.objektname
            designation = MPCAT_Details.designation
            mpecfile = MPCAT_Details.mpecfile
        Else
            ' With no origin flag set, the form closes before loading anything.
            Me.Close()
            Return
        End If

        ' Clearing every origin flag to three spaces keeps a later open of this form from reusing
        ' a stale origin.
        Observations.ursprungobs = "   "
        Observations.ursprungmth = "   "
        Monthly_Details.ursprungobs = "   "
        Monthly_Details.ursprungmth = "   "
        MPCAT_Details.ursprungobs = "   "
        MPCAT_Details.ursprungall = "   "

        ' Live-Zugriff auf die Formen Monthly_Details und Observations
        ' Start: elementar wichtig und neu 
        If Monthly_Details.IsDisposed = False AndAlso Monthly_Details.Visible = True Then
            checkMPEC = Monthly_Details.checkMPEC
        ElseIf Observations.IsDisposed = False AndAlso Observations.Visible = True Then
            checkMPEC = Observations.checkMPEC
        ElseIf MPCAT_Details.IsDisposed = False AndAlso MPCAT_Details.Visible = True Then
            checkMPEC = MPCAT_Details.checkMPEC
        End If

        ' Setze CheckBox_MPEC entsprechend dem Wert von checkMPEC
        If checkMPEC = True Then
            CheckBox_MPEC.Checked = True
        Else
            CheckBox_MPEC.Checked = False
        End If

        CheckBox_MPEC.ForeColor = Color.White
        ' Ende

        ' Beginn der Ausführung der Programmteile

        Laden() ' Laden aller Einstellungen

        ' fehler is 0 only when Laden found both settings files and an observatory code; otherwise
        ' the window keeps its designer size and the list stays empty.
        If fehler = 0 Then
            workingarea()
            Liste_fuellen()
        End If

        ' internet clears ListView3 before its own fill, so for the monthly origin the rows from
        ' Liste_fuellen are replaced.
        If Me.fehler = 0 And ursprungmth = "mth" Then
            internet()
        End If

        ' internet3 clears ListView3 and adds no rows, so for the MPCAT origin the list ends empty
        ' and only the browser pages are opened.
        If Me.fehler = 0 And ursprungall = "all" Then
            internet3()
        End If

    End Sub
    ''' <summary>
    ''' Sizes the form to the saved height or to the screen's working area, moving the close button,
    ''' status strip and list by the same difference.
    ''' </summary>
    Private Sub workingarea()

        Dim screen1 As System.Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea()
        nWorkingWidth = screen1.Width
        nWorkingHeight = screen1.Height

        ' 837 is the base height at which the button sits at 740, the status strip at 776 and the
        ' list is 638 high.
        minhoehe = "837"
        minhoehen = Val(minhoehe)

        ' Diff berechnen für größeres Window

        If WAheight <= nWorkingHeight And WAheight >= minhoehen Then ' Zuerst checken
            nWorkingHeight = WAheight
        End If

        ' Der Wert muss angepasst werden für andere Auflösungen oder Zoomfaktoren
        diff = nWorkingHeight - minhoehen - 30  ' Damit das Window nicht ganz oben steht
        ' Below 867 pixels the 30-pixel gap is dropped; below 837 diff stays negative, so the form
        ' shrinks and the controls move up.
        If diff < 0 Then
            diff = nWorkingHeight - minhoehen
        End If

        Me.Height = minhoehen + diff
        betrag = 740 + diff
        ButClose.Location = New Point(16, betrag)
        betrag = 776 + diff
        StatusStrip1.Location = New Point(0, betrag)
        betrag = 638 + diff
        ListView3.Size = New Point(776, betrag)

    End Sub
    ''' <summary>
    ''' Clears the list and fills it from the file named by mpecfile, first by object name and then,
    ''' if the name never matched, by designation.
    ''' </summary>
    Private Sub Liste_fuellen()

        Cursor = System.Windows.Forms.Cursors.WaitCursor

        objread = 0 : mpecissued = " "

        ListView3.Clear()
        ListView3.View = View.Details
        ListView3.FullRowSelect = True

        ' Here mpecfile is used as the full path of the MPEC text file.
        ordner = mpecfile

        objselect = 0
        check_objektname()
        If objselect = 0 Then
            check_designation()
        End If

        Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Scans the MPEC file for the first line containing the object name after an "M.P.E.C."
    ''' header, collects that block and the following observer block into a1, shows them in
    ''' ListView3 and opens the MPC and JPL pages.
    ''' </summary>
    Sub check_objektname()

        ' e, objread and the label are reset so that a1 is refilled from index 1.
        e = 0 : Lbl_object_name.Text = (objektname) : objread = 0

        ' If the file does not exist, nothing is read and the list stays empty.
        If IO.File.Exists(RTrim(ordner)) = True Then
            Dim objReader_object As New System.IO.FileStream(ordner, System.IO.FileMode.Open)
            Dim objReader2_object As New System.IO.StreamReader((objReader_object))
            Do While objReader2_object.Peek() <> -1
                z120 = objReader2_object.ReadLine()
                ' "Betreff" lines are skipped; each "M.P.E.C." line is kept so that the matched
                ' block is shown under the header of its issue.
                If Mid(z120, 1, 7) = "Betreff" Then
                ElseIf Mid(z120, 1, 8) = "M.P.E.C." Then
                    mpecissued = z120
                Else
                    ' Matching starts only after a header has been seen and stops after the first
                    ' hit.
                    If objread = 0 And mpecissued <> " " Then
                        objektname2 = RTrim(objektname)
                        i = InStr(1, z120, objektname2)
                        laenge = Len(objektname2)
                        ' Names of six characters or fewer never match here, which leaves
                        ' objselect at 0 and sends Liste_fuellen on to check_designation.
                        If i > 0 And laenge > 6 Then
                            objread = objread + 1 : objselect = objselect + 1
                            e = e + 1 : a1(e) = " "
                            e = e + 1 : a1(e) = mpecissued
                            e = e + 1 : a1(e) = " "
                            e = e + 1 : a1(e) = z120
                            e = e + 1 : a1(e) = " "
                            ' For a comet line the name becomes the text between "COMET " and "=".
                            ' Example: "COMET C/2023 A3 =" gives "C/2023 A3 " with its trailing
                            ' space, which later RTrim calls remove.
                            i = InStr(1, z120, "COMET")
                            If i > 0 Then
                                i2 = InStr(1, z120, "=")
                                If i2 > 0 Then
                                    objektname2 = Mid(z120, i + 6, i2 - i - 6)
                                End If
                                ' Copies every following line up to, but not including,
                                ' "Observations:"; the end of the file also stops the loop.
                                Do Until Mid(z120, 1, 13) = "Observations:" Or objReader2_object.Peek() = -1
                                    z120 = objReader2_object.ReadLine()
                                    If Mid(z120, 1, 13) <> "Observations:" Then
                                        e = e + 1 : a1(e) = z120
                                    End If
                                Loop

                            End If
                        End If
                    End If
                    ' This test also runs on the line that just matched, or on the last line the
                    ' comet loop read.
                    If objread = 1 Then
                        i = InStr(1, z120, "Observer details:")
                        If i > 0 Then
                            objread = objread + 1
                            e = e + 1 : a1(e) = " "
                            e = e + 1 : a1(e) = z120
                            e = e + 1 : a1(e) = " "
                            ' After the observer block, lines are copied up to "Ephemeris:", and
                            ' Exit Do ends the scan, so the rest of the file is never read.
                            Do Until Mid(z120, 1, 10) = "Ephemeris:" Or objReader2_object.Peek() = -1
                                z120 = objReader2_object.ReadLine()
                                If Mid(z120, 1, 10) <> "Ephemeris:" Then
                                    e = e + 1 : a1(e) = z120
                                End If
                            Loop

                            Exit Do

                        End If
                    End If
                End If
            Loop
            objReader2_object.Close()

            ' Rows and pages appear only when both blocks were found; a name match without
            ' "Observer details:" leaves the list empty.
            If objread = 2 Then
                d = 0
                For b = 1 To e
                    d = d + 1
                    ' Str puts a leading space before a positive number, so row 1 is labelled "
                    ' 1".
                    bstr = Str(d)
                    Dim origin As New System.Windows.Forms.ListViewItem(bstr, 0)
                    origin.UseItemStyleForSubItems = False
                    s800 = "                                                                                " : s800 = Mid(a1(b), 1, 80)
                    ' Rows containing the active observatory code from Laden are shown red, all
                    ' others blue.
                    i1 = InStr(1, s800, s_obsactiv)
                    If i1 > 0 Then
                        origin.SubItems.Add(s800) : origin.SubItems.Item(1).ForeColor = System.Drawing.Color.Red
                    Else
                        origin.SubItems.Add(s800) : origin.SubItems.Item(1).ForeColor = System.Drawing.Color.Blue
                    End If
                    ListView3.Items.Add(origin)
                Next b

                ' Neu
                ListView3.Columns.Add(" # ", 60)
                ' ListView3.Clear also removed the columns, so both are created again after the
                ' rows; the second is wide enough for 80-character lines.
                ListView3.Columns.Add("  ", 800)
                ' Ende neu

                If Me.checkMPEC = False Then
                    ' Browser pages open only while CheckBox_MPEC is unchecked.
                    sUrl = "https://www.minorplanetcenter.net/db_search/show_object?object_id=" + RTrim(objektname2)
                    System.Diagnostics.Process.Start(sUrl)
                End If

                ' The year test compares strings. Example: "2024 AB1" has year "2024" and length
                ' 8, so sdummy = "AB1" and the JPL query is "2024%20AB1"; lengths outside 7 to 10
                ' leave sdummy blank and open no JPL page.
                If Mid(objektname2, 1, 4) > "1900" And Mid(objektname2, 1, 4) < "2200" Then
                    laenge = Len(RTrim(objektname2)) : sdummy = " "
                    If laenge = 7 Then
                        sdummy = Mid(objektname2, 6, 2)
                    ElseIf laenge = 8 Then
                        sdummy = Mid(objektname2, 6, 3)
                    ElseIf laenge = 9 Then
                        sdummy = Mid(objektname2, 6, 4)
                    ElseIf laenge = 10 Then
                        sdummy = Mid(objektname2, 6, 5)
                    End If

                    If sdummy <> " " Then
                        If Me.checkMPEC = False Then
                            sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + Mid(objektname2, 1, 4) + "%20" + sdummy
                            System.Diagnostics.Process.Start(sUrl)
                        End If
                    End If

                End If

                ' Die Bildung für einen neuen Kometen vom Buchstaben "K" bis "Z"
                If Mid(objektname2, 2, 1) = "/" Then
                    ' Comet form "X/yyyy ...": "C/2023 A3" has length 9, so sdummy = "A3" and the
                    ' query is "C%2F2023%20A3", with %2F for the slash and %20 for the space.
                    laenge = Len(RTrim(objektname2)) : sdummy = " "
                    If laenge = 9 Then
                        sdummy = Mid(objektname2, 8, 2)
                    ElseIf laenge = 10 Then
                        sdummy = Mid(objektname2, 8, 3)
                    ElseIf laenge = 11 Then
                        sdummy = Mid(objektname2, 8, 4)
                    ElseIf laenge = 12 Then
                        sdummy = Mid(objektname2, 8, 5)
                    End If


                    If sdummy <> " " Then
                        If Me.checkMPEC = False Then
                            sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + Mid(objektname2, 1, 1) + "%2F" + Mid(objektname2, 3, 4) + "%20" + sdummy
                            System.Diagnostics.Process.Start(sUrl)
                        End If
                    End If

                End If

            End If

        End If

    End Sub
    ''' <summary>
    ''' Runs the same two-block scan as check_objektname but opens no pages; internet calls it and
    ''' opens the pages itself afterwards.
    ''' </summary>
    Sub check_objektname2()

        ' mpecissued is not reset here, so a header value left by an earlier scan already meets
        ' the header condition before this file's first "M.P.E.C." line.
        e = 0 : Lbl_object_name.Text = (objektname) : objread = 0

        ' When called from internet, ordner names the daily MPEC file that contained the matching
        ' "Betreff" line.
        If IO.File.Exists(RTrim(ordner)) = True Then
            Dim objReader_object As New System.IO.FileStream(ordner, System.IO.FileMode.Open)
            Dim objReader2_object As New System.IO.StreamReader((objReader_object))
            Do While objReader2_object.Peek() <> -1
                z120 = objReader2_object.ReadLine()
                If Mid(z120, 1, 7) = "Betreff" Then
                ElseIf Mid(z120, 1, 8) = "M.P.E.C." Then
                    mpecissued = z120
                Else
                    If objread = 0 And mpecissued <> " " Then
                        objektname2 = RTrim(objektname)
                        i = InStr(1, z120, objektname2)
                        laenge = Len(objektname2)
                        If i > 0 And laenge > 6 Then
                            objread = objread + 1 : objselect = objselect + 1
                            e = e + 1 : a1(e) = " "
                            e = e + 1 : a1(e) = mpecissued
                            e = e + 1 : a1(e) = " "
                            e = e + 1 : a1(e) = z120
                            e = e + 1 : a1(e) = " "
                            i = InStr(1, z120, "COMET")
                            If i > 0 Then
                                i2 = InStr(1, z120, "=")
                                If i2 > 0 Then
                                    objektname2 = Mid(z120, i + 6, i2 - i - 6)
                                End If
                                Do Until Mid(z120, 1, 13) = "Observations:" Or objReader2_object.Peek() = -1
                                    z120 = objReader2_object.ReadLine()
                                    If Mid(z120, 1, 13) <> "Observations:" Then
                                        e = e + 1 : a1(e) = z120
                                    End If
                                Loop
                            End If
                        End If
                    End If
                    If objread = 1 Then
                        i = InStr(1, z120, "Observer details:")
                        If i > 0 Then
                            objread = objread + 1
                            e = e + 1 : a1(e) = " "
                            e = e + 1 : a1(e) = z120
                            e = e + 1 : a1(e) = " "
                            Do Until Mid(z120, 1, 10) = "Ephemeris:" Or objReader2_object.Peek() = -1
                                z120 = objReader2_object.ReadLine()
                                If Mid(z120, 1, 10) <> "Ephemeris:" Then
                                    e = e + 1 : a1(e) = z120
                                End If
                            Loop

                            Exit Do

                        End If
                    End If
                End If
            Loop
            objReader2_object.Close()

            ' The rows are built just as in check_objektname: numbered, cut to 80 characters, and
            ' red for lines with the active observatory code.
            If objread = 2 Then
                d = 0
                For b = 1 To e
                    d = d + 1
                    bstr = Str(d)
                    Dim origin As New System.Windows.Forms.ListViewItem(bstr, 0)
                    origin.UseItemStyleForSubItems = False
                    s800 = "                                                                                " : s800 = Mid(a1(b), 1, 80)
                    i1 = InStr(1, s800, s_obsactiv)
                    If i1 > 0 Then
                        origin.SubItems.Add(s800) : origin.SubItems.Item(1).ForeColor = System.Drawing.Color.Red
                    Else
                        origin.SubItems.Add(s800) : origin.SubItems.Item(1).ForeColor = System.Drawing.Color.Blue
                    End If
                    ListView3.Items.Add(origin)
                Next b

                ' Neu
                ListView3.Columns.Add(" # ", 60)
                ListView3.Columns.Add("  ", 800)
                ' Ende neu

            End If

        End If

    End Sub
    ''' <summary>
    ''' Looks for the designation in fixed columns of the lines that follow a "DAILY ORBIT" header;
    ''' on the first match it opens the MPC and JPL pages and stops reading.
    ''' </summary>
    Sub check_designation()

        e = 0 : mpecissued = " " : Lbl_object_name.Text = (objektname) : objread = 0

        ' Three prefixes of the designation are compared: 7 characters against columns 6 to 12, 8
        ' characters against columns 5 to 12, and 5 characters against columns 1 to 5.
        numvorl1 = Mid(designation, 1, 7) : numvorl2 = Mid(designation, 1, 8) : numvorl3 = Mid(designation, 1, 5)

        If IO.File.Exists(RTrim(ordner)) = True Then
            Dim objReader_designation As New System.IO.FileStream(ordner, System.IO.FileMode.Open)
            Dim objReader2_designation As New System.IO.StreamReader((objReader_designation))
            Do While objReader2_designation.Peek() <> -1
                z120 = objReader2_designation.ReadLine()
                ' A line containing "DAILY ORBIT" serves as the header that enables matching.
                i = InStr(1, z120, "DAILY ORBIT")
                If i > 0 Then
                    mpecissued = z120
                End If
                If objread = 0 And mpecissued <> " " Then
                    If Mid(z120, 6, 7) = numvorl1 Then
                        objread = objread + 1
                    ElseIf Mid(z120, 5, 8) = numvorl2 Then
                        objread = objread + 1
                    ElseIf Mid(z120, 1, 5) = numvorl3 Then
                        objread = objread + 1
                    End If
                End If
                ' On a match objread becomes 1 and the scan ends at Exit Do, so the object lines
                ' are not copied into a1.
                If objread = 1 Then
                    objektname2 = RTrim(objektname)
                    If Me.checkMPEC = False Then
                        sUrl = "https://www.minorplanetcenter.net/db_search/show_object?object_id=" + RTrim(objektname2)
                        System.Diagnostics.Process.Start(sUrl)
                    End If

                    ' Names of 7 to 10 characters are split into year and rest, as in
                    ' check_objektname; example "2024 AB1" gives "2024%20AB1".
                    laenge = Len(RTrim(objektname2)) : sdummy = " "
                    If laenge > 6 Then
                        If laenge = 7 Then
                            sdummy = Mid(objektname2, 6, 2)
                        ElseIf laenge = 8 Then
                            sdummy = Mid(objektname2, 6, 3)
                        ElseIf laenge = 9 Then
                            sdummy = Mid(objektname2, 6, 4)
                        ElseIf laenge = 10 Then
                            sdummy = Mid(objektname2, 6, 5)
                        End If

                        If sdummy <> " " Then
                            If Me.checkMPEC = False Then
                                sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + Mid(objektname2, 1, 4) + "%20" + sdummy
                                System.Diagnostics.Process.Start(sUrl)
                            End If
                        End If


                    End If
                    ' sdummy is still " " here, so names of 3 to 6 characters are passed whole,
                    ' for example "433" as sstr=433; shorter names open no JPL page.
                    If laenge < 7 Then
                        If laenge = 3 Then
                            sdummy = Mid(objektname2, 1, 3)
                        ElseIf laenge = 4 Then
                            sdummy = Mid(objektname2, 1, 4)
                        ElseIf laenge = 5 Then
                            sdummy = Mid(objektname2, 1, 5)
                        ElseIf laenge = 6 Then
                            sdummy = Mid(objektname2, 1, 6)
                        End If

                        If sdummy <> " " Then
                            If Me.checkMPEC = False Then
                                sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + sdummy
                                System.Diagnostics.Process.Start(sUrl)
                            End If
                        End If


                    End If

                    Exit Do

                End If
            Loop
            objReader2_designation.Close()

            If objread = 2 Then
                d = 0
                For b = 1 To e
                    d = d + 1
                    bstr = Str(d)
                    Dim origin As New System.Windows.Forms.ListViewItem(bstr, 0)
                    origin.UseItemStyleForSubItems = False
                    s800 = "                                                                                " : s800 = Mid(a1(b), 1, 80)
                    i1 = InStr(1, s800, s_obsactiv)
                    If i > 0 Then
                        origin.SubItems.Add(s800) : origin.SubItems.Item(1).ForeColor = System.Drawing.Color.Red
                    Else
                        origin.SubItems.Add(s800) : origin.SubItems.Item(1).ForeColor = System.Drawing.Color.Blue
                    End If

                    ListView3.Items.Add(origin)
                Next b

                ' Neu
                ListView3.Columns.Add(" # ", 60)
                ListView3.Columns.Add("  ", 800)
                ' Ende neu

            End If

        End If

    End Sub
    ''' <summary>
    ''' For the monthly origin, walks the days of the published month, downloads each missing daily
    ''' MPEC file, and stops at the first file whose "Betreff" line contains mpecfile; it then fills
    ''' the list from that file and opens the pages.
    ''' </summary>
    Private Sub internet()
        ' Abwicklung der Regeln für monthly


        ListView3.Clear()
        ListView3.View = View.Details
        ListView3.FullRowSelect = True

        ' objektname2 is taken before the reload below, so the URLs use the name held when the
        ' method began, unless check_objektname2 replaces it with a comet name.
        objektname2 = RTrim(objektname)

        Lbl_object_name.Text = (objektname)

        ' Load already cleared these flags, so on that path both tests fail and the values already
        ' held stay; the copy also overwrites the Shared ursprungobs and ursprungmth.
        ursprungobs = Observations.ursprungobs
        ursprungmth = Monthly_Details.ursprungmth

        If ursprungobs = "obs" Then
            objektname = Observations.objektname
            designation = Observations.designation
            mpecfile = Observations.mpecfile
        ElseIf ursprungmth = "mth" Then
            objektname = Monthly_Details.objektname
            designation = Monthly_Details.designation
            mpecfile = Monthly_Details.mpecfile
            vgldatpub = Monthly_Details.vgldatpub
        Else

        End If

        Observations.ursprungobs = "   "
        Observations.ursprungmth = "   "
        Monthly_Details.ursprungobs = "   "
        Monthly_Details.ursprungmth = "   "

        ' vgldatpub is read as "yyyy?MM" with the month at characters 6 and 7. Example "2024.02"
        ' gives monatstart "2024.02.01" and month "02".
        monatstart = vgldatpub + ".01"
        sdummy = Mid(vgldatpub, 6, 2)

        If sdummy = "01" Or sdummy = "03" Or sdummy = "05" Or sdummy = "07" Or sdummy = "08" Or sdummy = "10" Or sdummy = "12" Then
            monatsende = vgldatpub + ".31"
        End If

        If sdummy = "04" Or sdummy = "06" Or sdummy = "09" Or sdummy = "11" Then
            monatsende = vgldatpub + ".30"
        End If

        ' February gets day 28, or day 29 when DateTime.IsLeapYear is true for the first four
        ' characters; "2024.02" ends on "2024.02.29".
        If sdummy = "02" Then
            monatsende = vgldatpub + ".28"
            If DateTime.IsLeapYear(CInt(Mid(vgldatpub, 1, 4))) Then monatsende = vgldatpub + ".29"
        End If

        SerialC = DateTime.Parse(monatstart)
        SerialB = DateTime.Parse(monatsende)
        ' monatsende2 uses the fixed-width form yyyy_MM_dd, so the plain string comparison below
        ' orders dates correctly.
        monatsende2 = Format(SerialB, "yyyy_MM_dd")

        ' tagex is 0 on the first pass so that the first day itself is checked, and 1 on every
        ' later pass.
        tagex = 0 : e9 = 0

TagaA:

        ' Example: starting on "2024_02_01", the passes produce "2024_02_02", "2024_02_03" and so
        ' on, up to "2024_03_01", which is past the end.
        SerialC = DateAdd("d", tagex, SerialC) : vgldat3 = Format(SerialC, "yyyy_MM_dd")

        ' Once past the last day without a match, fehler becomes 2 and control goes straight to
        ' opening the pages.
        If vgldat3 > monatsende2 Then
            fehler = 2
            GoTo TageE
        End If

        ' Daily files are cached in the observations download folder from Laden and downloaded
        ' only when absent.
        ordner = ordner7 + "MPEC_" + vgldat3 + ".txt"
        If IO.File.Exists(ordner) = True Then
        Else

            sUrl = "https://www.mpec-archive.example/MPEC/MPEC_" + vgldat3 + ".txt"
            Try
                ' The arguments mean: no user name or password, no progress dialog, a 50000 ms
                ' timeout, and overwrite allowed.
                My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
            Catch ex As Exception
                ' A failed download of the first day ends the search with a message and fehler 1;
                ' a failure on a later day just moves on to the next day.
                If Mid(vgldat3, 9, 2) = "01" Then
                    MessageBox.Show("no data found for " + vgldatpub)
                    fehler = 1
                    GoTo TageE
                Else
                    erfolg = "Y"
                End If
            End Try

        End If

        If IO.File.Exists(RTrim(ordner)) = True Then
            betreff = "                                                                      " : betreffsich = "                                                                      "
            Dim objReader_object As New System.IO.FileStream(ordner, System.IO.FileMode.Open)
            Dim objReader2_object As New System.IO.StreamReader((objReader_object))
            Do While objReader2_object.Peek() <> -1
                z120 = objReader2_object.ReadLine()
                ' Here mpecfile is search text; betreff keeps the 60 characters that start at the
                ' match.
                If Mid(z120, 1, 7) = "Betreff" Then
                    i = InStr(1, z120, mpecfile)
                    If i > 0 Then
                        betreff = Mid(z120, i, 60)
                        fehler = 0
                        ' The reader is closed first because FileStream with FileMode.Open opens
                        ' for read-write and shares only reading, so check_objektname2 could not
                        ' open the same file while this one is open.
                        objReader2_object.Close()
                        check_objektname2()
                        GoTo TageE
                    End If
                End If
            Loop
            objReader2_object.Close()
        End If

        ' No matching "Betreff" line in this day's file: move one day forward and try again.
        tagex = 1 : GoTo TagaA

TageE:

        ' The pages are opened whatever fehler holds, including after the "no data found" message.
        If Me.checkMPEC = False Then
            sUrl = "https://www.minorplanetcenter.net/db_search/show_object?object_id=" + RTrim(objektname2)
            System.Diagnostics.Process.Start(sUrl)
        End If

        ' Same year-and-rest and comet splitting as in check_objektname, applied to objektname2.
        If Mid(objektname2, 1, 4) > "1900" And Mid(objektname2, 1, 4) < "2200" Then
            laenge = Len(RTrim(objektname2)) : sdummy = " "
            If laenge = 7 Then
                sdummy = Mid(objektname2, 6, 2)
            ElseIf laenge = 8 Then
                sdummy = Mid(objektname2, 6, 3)
            ElseIf laenge = 9 Then
                sdummy = Mid(objektname2, 6, 4)
            ElseIf laenge = 10 Then
                sdummy = Mid(objektname2, 6, 5)
            End If

            If sdummy <> " " Then
                If Me.checkMPEC = False Then
                    sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + Mid(objektname2, 1, 4) + "%20" + sdummy
                    System.Diagnostics.Process.Start(sUrl)
                End If
            End If

        End If

        ' Die Bildung für einen neuen Kometen vom Buchstaben "K" bis "Z"
        If Mid(objektname2, 2, 1) = "/" Then
            laenge = Len(RTrim(objektname2)) : sdummy = " "
            If laenge = 9 Then
                sdummy = Mid(objektname2, 8, 2)
            ElseIf laenge = 10 Then
                sdummy = Mid(objektname2, 8, 3)
            ElseIf laenge = 11 Then
                sdummy = Mid(objektname2, 8, 4)
            ElseIf laenge = 12 Then
                sdummy = Mid(objektname2, 8, 5)
            End If


            If sdummy <> " " Then
                If Me.checkMPEC = False Then
                    sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + Mid(objektname2, 1, 1) + "%2F" + Mid(objektname2, 3, 4) + "%20" + sdummy
                    System.Diagnostics.Process.Start(sUrl)
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' For the MPCAT origin, reloads the object from MPCAT_Details and opens the MPC page, then a
    ''' JPL page whose query form depends on the category code in mpecfile; no rows are added to the
    ''' list.
    ''' </summary>
    Private Sub internet3()
        ' Abwicklung der Regeln für MPCAT


        ListView3.Clear()
        ListView3.View = View.Details
        ListView3.FullRowSelect = True

        ' As in internet, objektname2 comes from the name held before the reload below.
        objektname2 = RTrim(objektname)

        Lbl_object_name.Text = (objektname)

        ' Unlike internet, this copies from MPCAT_Details without checking its flag.
        ursprungall = MPCAT_Details.ursprungall
        objektname = MPCAT_Details.objektname
        designation = MPCAT_Details.designation
        mpecfile = MPCAT_Details.mpecfile

        Observations.ursprungobs = "   "
        Observations.ursprungmth = "   "
        Monthly_Details.ursprungobs = "   "
        Monthly_Details.ursprungmth = "   "
        MPCAT_Details.ursprungobs = "   "
        MPCAT_Details.ursprungall = "   "

        If Me.checkMPEC = False Then
            sUrl = "https://www.minorplanetcenter.net/db_search/show_object?object_id=" + RTrim(objektname2)
            System.Diagnostics.Process.Start(sUrl)
        End If

        ' "unnAst" uses the year-and-rest split; example "2024 AB1" gives "2024%20AB1".
        If mpecfile = "unnAst" Then

            laenge = Len(RTrim(objektname2)) : sdummy = " "
            If laenge = 7 Then
                sdummy = Mid(objektname2, 6, 2)
            ElseIf laenge = 8 Then
                sdummy = Mid(objektname2, 6, 3)
            ElseIf laenge = 9 Then
                sdummy = Mid(objektname2, 6, 4)
            ElseIf laenge = 10 Then
                sdummy = Mid(objektname2, 6, 5)
            End If

            If sdummy <> " " Then
                If Me.checkMPEC = False Then
                    sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + Mid(objektname2, 1, 4) + "%20" + sdummy
                    System.Diagnostics.Process.Start(sUrl)
                End If
            End If

        End If

        ' "numAst" passes the trimmed name unchanged.
        If mpecfile = "numAst" Then

            laenge = Len(RTrim(objektname2))
            If Me.checkMPEC = False Then
                sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + Trim(objektname2)
                System.Diagnostics.Process.Start(sUrl)
            End If

        End If

        ' Die Bildung für einen neuen Kometen vom Buchstaben "K" bis "Z"
        If mpecfile = "unnCom" Then

            ' "unnCom" uses the comet split; example "C/2023 A3" gives "C%2F2023%20A3".
            laenge = Len(RTrim(objektname2)) : sdummy = " "
            If laenge = 9 Then
                sdummy = Mid(objektname2, 8, 2)
            ElseIf laenge = 10 Then
                sdummy = Mid(objektname2, 8, 3)
            ElseIf laenge = 11 Then
                sdummy = Mid(objektname2, 8, 4)
            ElseIf laenge = 12 Then
                sdummy = Mid(objektname2, 8, 5)
            End If


            If sdummy <> " " Then
                If Me.checkMPEC = False Then
                    sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + Mid(objektname2, 1, 1) + "%2F" + Mid(objektname2, 3, 4) + "%20" + sdummy
                    System.Diagnostics.Process.Start(sUrl)
                End If
            End If

        End If

        ' Die Bildung für einen neuen Kometen zweistellig z.B. "83"
        If mpecfile = "numCom" Then
            ' "numCom" passes the trimmed name unchanged.
            If Me.checkMPEC = False Then
                sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + Trim(objektname2)
                System.Diagnostics.Process.Start(sUrl)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Reloads an open form with the object now held by Observations and refills the list;
    ''' workingarea is not run again, and Liste_fuellen runs whatever fehler Laden leaves.
    ''' </summary>
    Public Sub RefreshObjectDetails()
        objektname = Observations.objektname
        designation = Observations.designation
        mpecfile = Observations.mpecfile
        Observations.ursprungobs = "   "
        checkMPEC = Observations.checkMPEC

        ' Setze CheckBox_MPEC entsprechend dem Wert von checkMPEC
        If checkMPEC = True Then
            CheckBox_MPEC.Checked = True
        Else
            CheckBox_MPEC.Checked = False
        End If

        CheckBox_MPEC.ForeColor = Color.White

        ' Diese Überprüfung verwendet man, da die Benutzeroberfläche von einem anderen Thread aus aktualisiert wird. Da Steuerelemente nur vom Thread aus aktualisiert werden dürfen, der sie erstellt hat, wird die Überprüfung verwendet, um zu prüfen, ob das aktuelle Steuerelement gerade aktualisiert werden kann oder ob es zuerst gebracht werden muss vor einem Update.
        ' Ist "Invoke" erforderlich? Wenn ja, wiederhole die Funktion und rufe den aufrufenden Parameter auf. Die Lambda-Funktion ist eine anonyme Funktion, die als Argument an "Invoke" übergeben wird. Es ermöglicht dir, die Methode "RefreshObjectDetails" aufzurufen, um die Formulardaten zu aktualisieren.
        If InvokeRequired Then
            ' The whole method, including the copying above, runs again on the UI thread; Exit Sub
            ' keeps the list from being filled twice.
            Invoke(Sub() RefreshObjectDetails())
            Exit Sub
        Else
            ' Oberes macht sicher, dass die folgenden Aktionen in einem Thread stattfinden, der für die Benutzeroberfläche zuständig ist.
            ' Beginn der Ausführung der Programmteile im oberen Thread
            Laden() ' Laden aller Einstellungen
            Liste_fuellen()
        End If

    End Sub
    ''' <summary>
    ''' Reloads an open form from Monthly_Details and runs the monthly search; internet builds its
    ''' month from vgldatpub, which this method does not set, since it writes vgldat.
    ''' </summary>
    Public Sub RefreshObjectDetails2()
        objektname = Monthly_Details.objektname
        designation = Monthly_Details.designation
        mpecfile = Monthly_Details.mpecfile
        vgldat = Monthly_Details.vgldatpub
        checkMPEC = Monthly_Details.checkMPEC

        ' Setze CheckBox_MPEC entsprechend dem Wert von checkMPEC
        If checkMPEC = True Then
            CheckBox_MPEC.Checked = True
        Else
            CheckBox_MPEC.Checked = False
        End If

        CheckBox_MPEC.ForeColor = Color.White

        ' Diese Überprüfung verwendet man, da die Benutzeroberfläche von einem anderen Thread aus aktualisiert wird. Da Steuerelemente nur vom Thread aus aktualisiert werden dürfen, der sie erstellt hat, wird die Überprüfung verwendet, um zu prüfen, ob das aktuelle Steuerelement gerade aktualisiert werden kann oder ob es zuerst gebracht werden muss vor einem Update.
        ' Ist "Invoke" erforderlich? Wenn ja, wiederhole die Funktion und rufe den aufrufenden Parameter auf. Die Lambda-Funktion ist eine anonyme Funktion, die als Argument an "Invoke" übergeben wird. Es ermöglicht dir, die Methode "RefreshObjectDetails2" aufzurufen, um die Formulardaten zu aktualisieren.
        If InvokeRequired Then
            Invoke(Sub() RefreshObjectDetails2())
            Exit Sub
        Else
            ' Oberes macht sicher, dass die folgenden Aktionen in einem Thread stattfinden, der für die Benutzeroberfläche zuständig ist.
            ' Beginn der Ausführung der Programmteile im oberen Thread
            Laden() ' Laden aller Einstellungen
            internet()
        End If

    End Sub
    ''' <summary>
    ''' Reloads an open form from MPCAT_Details and runs internet3, which reads MPCAT_Details again
    ''' itself.
    ''' </summary>
    Public Sub RefreshObjectDetails3()
        objektname = MPCAT_Details.objektname
        designation = MPCAT_Details.designation
        mpecfile = MPCAT_Details.mpecfile
        checkMPEC = MPCAT_Details.checkMPEC

        ' Setze CheckBox_MPEC entsprechend dem Wert von checkMPEC
        If checkMPEC = True Then
            CheckBox_MPEC.Checked = True
        Else
            CheckBox_MPEC.Checked = False
        End If

        CheckBox_MPEC.ForeColor = Color.White

        ' Diese Überprüfung verwendet man, da die Benutzeroberfläche von einem anderen Thread aus aktualisiert wird. Da Steuerelemente nur vom Thread aus aktualisiert werden dürfen, der sie erstellt hat, wird die Überprüfung verwendet, um zu prüfen, ob das aktuelle Steuerelement gerade aktualisiert werden kann oder ob es zuerst gebracht werden muss vor einem Update.
        ' Ist "Invoke" erforderlich? Wenn ja, wiederhole die Funktion und rufe den aufrufenden Parameter auf. Die Lambda-Funktion ist eine anonyme Funktion, die als Argument an "Invoke" übergeben wird. Es ermöglicht dir, die Methode "RefreshObjectDetails3" aufzurufen, um die Formulardaten zu aktualisieren.
        If InvokeRequired Then
            Invoke(Sub() RefreshObjectDetails3())
            Exit Sub
        Else
            ' Oberes macht sicher, dass die folgenden Aktionen in einem Thread stattfinden, der für die Benutzeroberfläche zuständig ist.
            ' Beginn der Ausführung der Programmteile im oberen Thread
            Laden() ' Laden aller Einstellungen
            internet3()
        End If

    End Sub
    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Keeps checkMPEC equal to the box, whether the user or the code changes it.
    ''' </summary>
    Private Sub CheckBox_MPEC_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_MPEC.CheckedChanged
        If CheckBox_MPEC.Checked = True Then
            checkMPEC = True
        Else
            checkMPEC = False
        End If
    End Sub
    Private Sub ListView3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView3.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Reads the active observatory code from settings.dat and then that observatory's settings
    ''' file, setting the folder paths, the saved window height and the status bar; fehler 1, 2 or 3
    ''' tells which file or value was missing.
    ''' </summary>
    Private Sub Laden()

        fehler = 0
        'Kontrollieren, ob die ini-Datei vorhanden ist, wenn nicht Ende
        setfile = ("C:\neosettings\settings.dat")
        ' Without the main settings file, fehler becomes 1 and nothing else is set.
        If IO.File.Exists(setfile) = True Then
        Else
            MessageBox.Show("Settings file not found, abort!")
            fehler = 1
            Return
        End If
        observatory = "   "

        StatusLbl1.Text = ""

        s_obsselect = "   "

        Dim objReader_obs As New System.IO.FileStream(setfile, System.IO.FileMode.Open)
        Dim objReader2_obs As New System.IO.StreamReader((objReader_obs))

        Do While objReader2_obs.Peek() <> -1

            set80 = objReader2_obs.ReadLine()

            ' Lines starting with "." are skipped in this file.
            If Mid(set80, 1, 1) <> "." Then

                ' The observatory code sits in columns 78 to 80 of an "<obslist>" line; when there
                ' are several such lines, the last one wins.
                If Mid(set80, 1, 9) = "<obslist>" Then
                    observatory = Mid(set80, 78, 3)
                    s_obslist = Mid(set80, 10, 60)
                    s_obsselect = Mid(set80, 78, 3)
                    s_obsactiv = Mid(set80, 78, 3)
                End If

            End If

        Loop
        objReader2_obs.Close()

        ' No "<obslist>" line was found, so fehler becomes 2.
        If observatory = "   " Then
            MessageBox.Show("No seetings for observatory *blank found, abort!")
            fehler = 2
            Exit Sub
        End If


        ' The per-observatory file name is built from the code, for example "settings_ABC.dat" for
        ' code "ABC".
        setfile = ("C:\neosettings\settings_" + RTrim(observatory) + ".dat")
        If IO.File.Exists(setfile) = True Then
        Else
            MessageBox.Show("No seetings for observatory " + observatory + " found, abort!")
            fehler = 3
            Exit Sub
        End If

        Dim objReader_set As New System.IO.FileStream(setfile, System.IO.FileMode.Open)
        Dim objReader2_set As New System.IO.StreamReader((objReader_set))
        ' tset receives every line from index 1, in the same way But_WA_Click reads it.
        i1 = 0
        Do While objReader2_set.Peek() <> -1
            set80 = objReader2_set.ReadLine()
            i1 = i1 + 1
            tset(i1) = set80

            If s_obsselect = "   " And Mid(set80, 1, 8) = ". folder" And Mid(set80, 77, 4) <> "done" Then
                StatusLbl1.Text = ("Make the settings for Folder and file structure first, please!")
                MessageBox.Show("Make the settings For Folder And file Structure first, please!")
                objReader2_set.Close()
                Me.close()
            End If
            ' Each setting is a fixed-width field right after its tag: drive 10 characters,
            ' folders 20, window heights 4.
            If Mid(set80, 1, 7) = "<drive>" Then
                s_drive = Mid(set80, 8, 10)
            End If
            If Mid(set80, 1, 12) = "<basefolder>" Then
                s_basefolder = Mid(set80, 13, 20)
            End If
            If Mid(set80, 1, 9) = "<downast>" Then
                s_downast = Mid(set80, 10, 20)
            End If
            If Mid(set80, 1, 9) = "<downneo>" Then
                s_downneo = Mid(set80, 10, 20)
            End If
            If Mid(set80, 1, 9) = "<downobs>" Then
                s_downobs = Mid(set80, 10, 20)
            End If
            If Mid(set80, 1, 11) = "<downcomet>" Then
                s_downcomet = Mid(set80, 12, 20)
            End If
            If Mid(set80, 1, 11) = "<dailyplan>" Then
                s_dailyplan = Mid(set80, 12, 20)
            End If
            If Mid(set80, 1, 10) = "<WArevise>" Then
                s_WArevise = Mid(set80, 11, 4)
            End If
            If Mid(set80, 1, 10) = "<WAobjinf>" Then
                s_WAobjinf = Mid(set80, 11, 4)
            End If
            If Mid(set80, 1, 10) = "<WAobjdet>" Then
                s_WAobjdet = Mid(set80, 11, 4)
                ' Val turns the 4-character field into WAheight, for example "0900" into 900;
                ' workingarea uses it only between 837 and the screen height.
                WAheight = Val(s_WAobjdet)
            End If
            If Mid(set80, 1, 10) = "<WAmthdet>" Then
                s_WAmthdet = Mid(set80, 11, 4)
            End If
            If Mid(set80, 1, 10) = "<WAmonthl>" Then
                s_WAmonthl = Mid(set80, 11, 4)
            End If
            If Mid(set80, 1, 10) = "<WAephdet>" Then
                s_WAephdet = Mid(set80, 11, 4)
            End If
        Loop
        objReader2_set.Close()

        ' The padded fields are right-trimmed before they are joined; for example, a drive "D:\"
        ' and a base folder "neo\" give "D:\neo\".
        ordner1 = RTrim(s_drive)
        ordner2 = RTrim(ordner1) + RTrim(s_basefolder)

        ordner3 = RTrim(ordner2) + RTrim(s_downast)
        ordner4 = RTrim(ordner2) + RTrim(s_downcomet)
        ordner5 = RTrim(ordner2) + RTrim(s_downneo)
        ' ordner7 is the folder where internet looks for and stores daily MPEC files.
        ordner7 = RTrim(ordner2) + RTrim(s_downobs)

        ordnerplanning = RTrim(ordner2) + RTrim(s_dailyplan)

        ordnerset = "C:\neosettings\"

        StatusLblZeit.Text = Date.Now
        StatusActObs.Text = "Active observatory: " + s_obsactiv

    End Sub
    ''' <summary>
    ''' Asks for a new window height, writes it into the &lt;WAobjdet&gt; field of the active
    ''' observatory's settings file, and applies it at once.
    ''' </summary>
    Private Sub But_WA_Click(sender As Object, e As EventArgs) Handles But_WA.Click

        Dim screen2 As System.Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea()
        nWorkingWidth = screen2.Width
        nWorkingHeight = screen2.Height
        hoehe = Trim(Str(nWorkingHeight))
        hoehen = Val(hoehe)
        ' minhoehen and minhoehe are set by workingarea; when the screen is smaller than 837, the
        ' dialog is not shown.
        If minhoehen > hoehen Then
            Exit Sub
        End If

TagaA:
        Dim msg3 = "Enter a value between " + minhoehe + " and " + hoehe
        Dim title3 = "Set the height of the window"
        Dim defaultValue = Trim(Str(WAheight))    ' Set the default value
        ' Display message, title, and default value.
        Dim result3 = InputBox(msg3, title3, defaultValue)

        Dim isNum As Object

        ' Cancel or an empty entry returns an empty string, which ends the entry without a change.
        ' Other text that is not numeric brings the prompt back; the loop ends with a value in range.
        If result3 = "" Then Exit Sub
        isNum = IsNumeric(result3)
        If isNum = False Then
            MessageBox.Show("Only numerical values are valid, please repeat your entry")
            GoTo TagaA
        End If

        ' Math.Round uses banker's rounding: "900.5" gives 900 and "900.6" gives 901.
        neuehoehen = Math.Round(Val(result3), 0)
        If neuehoehen > hoehen Or neuehoehen < minhoehen Then
            MessageBox.Show("Enter a value between " + minhoehe + " and " + hoehe + ", please repeat your entry")
            GoTo TagaA
        End If

        ' The field is four characters wide, and since the minimum is 837 the value has three or
        ' four digits: 900 becomes "0900".
        If neuehoehen < 1000 Then
            neuehoehe = "0" + Trim(Str(neuehoehen))
        Else
            neuehoehe = Trim(Str(neuehoehen))
        End If

        ' s_obsactiv comes from Laden, so this writes to the same file that Laden read.
        ordnerset = "C:\neosettings\settings_" + RTrim(s_obsactiv) + ".dat"

        Dim objReader_set As New System.IO.FileStream(ordnerset, System.IO.FileMode.Open)
        Dim objReader2_set As New System.IO.StreamReader((objReader_set))
        z1 = 0
        Do While objReader2_set.Peek() <> -1
            set80 = objReader2_set.ReadLine()
            z1 = z1 + 1
            tset(z1) = set80
        Loop
        objReader2_set.Close()

        ' FileMode.Create truncates the file, then every line is written back in order; only the
        ' <WAobjdet> field changes.
        If z1 > 0 Then
            Dim twrite As New System.IO.FileStream(ordnerset, System.IO.FileMode.Create)
            Dim mystreamwriter As New System.IO.StreamWriter((twrite))

            For i = 1 To z1
                set80 = tset(i)

                If Mid(set80, 1, 10) = "<WAobjdet>" Then
                    ' The Mid statement replaces the four characters from column 11 in place and
                    ' keeps the rest of the line.
                    Mid(set80, 11, 4) = (neuehoehe)
                    s_WAobjdet = Mid(set80, 11, 4)
                    ' WAheight is updated in memory, so the workingarea call below applies the new
                    ' height without reading the file again.
                    WAheight = Val(s_WAobjdet)
                End If

                mystreamwriter.WriteLine(set80)

            Next i

            mystreamwriter.Close()

        End If

        ' Workingarea checken mit update der WA_height und Object Details WA
        workingarea()
        ' Repaints the form after workingarea has moved and resized its controls.
        Me.Refresh()

    End Sub
End Class
