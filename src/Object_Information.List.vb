' Fills the form's ListView with one row per entry of the planning array a1, joining several
' fixed-column text files from the configured folders into a table of 18 columns. It first scans
' a1 for START and Star lines to set the session labels. It then loads neocpoutput.txt,
' ComObservables.txt and the two ESA close-approach lists into blank-filled arrays, whose counts
' (kd, k, esar, esau) bound the later searches. The day's dokuneo file, picked from the start date
' and the current hour, must exist; otherwise only a prompt appears and the list stays empty.
' Lines of a1 then become PARK, MPL, NEOCP or comet rows, with cells added in a fixed order so
' SubItems indexes match the headers added last.
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports WinSCP
Partial Public Class Object_Information
    Inherits Form

    ''' <summary>
    ''' Rebuilds the whole list from scratch on each call. It reads class-level state (a1 with
    ''' MPCORB1 lines, m1/d9, m1c/d9c, orbcl/oc, fixall/d9f, nc/n1, neomembers, the folder paths)
    ''' and writes many class-level fields as it goes, such as obs, obj, obstext and d. It also
    ''' calls ObservatoryRead, cadobj, esaobj, esarecent and esaupcoming for each object, so the
    ''' values they leave behind are read immediately after each call.
    ''' </summary>
    Private Sub Liste_fuellen()

        ' A START line sets the start time, the sidereal time and both ends of the observation
        ' slot from fixed character positions. Every later Star line overwrites only the slot end,
        ' so the last Star line in a1 decides the end time shown.
        For i = 1 To MPCORB1
            If Mid(a1(i), 1, 5) = "START" Then
                Startzeit.Text = Mid(a1(i), 10, 20)
                ' flybyvgl is the start date rebuilt as "yyyy MM dd" with blanks between the
                ' parts. Because this layout is fixed-width and year-first, plain string
                ' comparison against other dates in the same layout orders them chronologically;
                ' the flyby colouring further down depends on that.
                flybyvgl = Mid(a1(i), 10, 4) & " " & Mid(a1(i), 15, 2) & " " & Mid(a1(i), 18, 2)
                Siderialtime.Text = Mid(a1(i), 48, 2) & "h" & Mid(a1(i), 51, 2) & "m"
                observationslotstart.Text = Mid(a1(i), 146, 2) & ":" & Mid(a1(i), 149, 2)
                observationslotend.Text = Mid(a1(i), 146, 2) & ":" & Mid(a1(i), 149, 2)
            End If
            If Mid(a1(i), 1, 4) = "Star" Then
                observationslotend.Text = Mid(a1(i), 146, 2) & ":" & Mid(a1(i), 149, 2)
            End If
        Next

        ' Clear removes both the items and the columns. The columns are only added again at the
        ' end of the successful branch, so a missing dokuneo file leaves a list with no headers at
        ' all.
        ListView.Clear()
        ListView.View = View.Details
        ListView.FullRowSelect = True
        ' Every one of the 400 slots is pre-filled with blanks before reading, so slots past the
        ' last line read hold a known blank value instead of leftovers from an earlier call.
        For kd = 1 To 400
            d1(kd) = "                                                                                                                                                      "
        Next
        kd = 0
        ' neocpoutput.txt is read from the planning folder. Lines beginning with "." are skipped,
        ' and each other line is stored in d1 starting at index 1, with kd ending as the number of
        ' lines stored.
        ordner = RTrim(ordnerplanning) & "neocpoutput.txt"
        If System.IO.File.Exists(RTrim(ordner)) = True Then

            Dim objNeocpFile1 As New System.IO.FileStream(ordner, IO.FileMode.Open)
            Dim objNeocpReader1 As New System.IO.StreamReader(objNeocpFile1)

            Do While objNeocpReader1.Peek() <> -1
                z50 = objNeocpReader1.ReadLine
                If Mid(z50, 1, 1) = "." Then Continue Do
                kd = kd + 1
                d1(kd) = z50
            Loop
            objNeocpReader1.Close()


        End If

        ' k1 gets the same blank pre-fill for 500 slots. k then counts the ComObservables lines
        ' read, and the comet lookup further down searches only k1(1) to k1(k).
        For k = 1 To 500
            k1(k) = "                                                  "
        Next
        k = 0
        ordner = RTrim(ordner4) & "ComObservables.txt"
        If System.IO.File.Exists(RTrim(ordner)) = True Then

            ' Every line of ComObservables.txt is kept, blank or not, because the comet lookup
            ' matches on the first 12 characters and ignores entries that do not match.
            Dim ComObservableFile As New System.IO.FileStream(ordner, IO.FileMode.Open)
            Dim ComObservableReader As New System.IO.StreamReader(ComObservableFile)

            Do While ComObservableReader.Peek() <> -1
                z50 = ComObservableReader.ReadLine
                k = k + 1
                k1(k) = z50
            Loop
            ComObservableReader.Close()

        End If

        ' The recent-close-approach list is loaded into er, with esar as its count. The counter is
        ' reset before the existence check, so a missing file leaves esar at 0.
        esar = 0

        ordner = RTrim(ordner3) & "esa_recent_close.txt"
        If System.IO.File.Exists(RTrim(ordner)) = True Then

            Dim objEsarFile As New System.IO.FileStream(ordner, IO.FileMode.Open)
            Dim objEsarReader As New System.IO.StreamReader(objEsarFile)

            Do While objEsarReader.Peek() <> -1
                z50 = objEsarReader.ReadLine

                s1 = Mid(z50, 1, 1)
                ' Lines starting with "L", with a blank, or with "AAAA" are dropped. Only the
                ' remaining lines are counted and stored.
                If s1 = "L" Or s1 = " " Or Mid(z50, 1, 4) = "AAAA" Then
                    Continue Do
                End If

                esar = esar + 1
                er(esar) = z50
            Loop
            objEsarReader.Close()

        End If

        ' The upcoming list is handled exactly like the recent one, with the same filtering rules,
        ' but it fills eu and the count esau.
        esau = 0

        ordner = RTrim(ordner3) & "esa_upcoming_close.txt"
        If System.IO.File.Exists(RTrim(ordner)) = True Then

            Dim objEsauFile As New System.IO.FileStream(ordner, IO.FileMode.Open)
            Dim objEsauReader As New System.IO.StreamReader(objEsauFile)

            Do While objEsauReader.Peek() <> -1
                z50 = objEsauReader.ReadLine

                s1 = Mid(z50, 1, 1)
                If s1 = "L" Or s1 = " " Or Mid(z50, 1, 4) = "AAAA" Then
                    Continue Do
                End If

                esau = esau + 1
                eu(esau) = z50
            Loop
            objEsauReader.Close()

        End If

        ' c1 holds the lines of the day's dokuneo file. It is blank-filled first, and e is reset
        ' so that it ends as the number of lines read; the designation search for MPL rows runs
        ' from 1 to e.
        For e = 1 To 400
            c1(e) = "                                                                                                                        "
        Next
        e = 0
        ' The reference date SerialB is today in "auto" mode. Otherwise it is taken from
        ' s_startdatum unless the first two characters of that value are blank, in which case
        ' today is used again.
        If s_executestart = "auto" Then
            SerialB = DateTime.Today
        Else
            If Mid(s_startdatum, 1, 2) <> "  " Then
                datformat = "yyyy MM dd HH mm ss"
                ' The Mid statement overwrites the 5th and 8th characters with blanks. Whatever
                ' separator follows the year and the month is therefore turned into a space, so
                ' the value matches the blank-separated format "yyyy MM dd HH mm ss" before
                ' ParseExact runs.
                Mid(s_startdatum, 5, 1) = " "
                Mid(s_startdatum, 8, 1) = " "
                odate = System.DateTime.ParseExact(s_startdatum, datformat, Nothing)
                ' Only the date part is kept, so SerialB is always at midnight no matter what time
                ' of day was parsed.
                SerialB = odate.Date
            Else
                SerialB = DateTime.Today
            End If
        End If

        SerialA = SerialB
        ' SerialC lies 90 days before the reference date. Its "yyyy MM dd" form, vgldat3, is the
        ' cutoff below which a last-observation date is shown in red.
        SerialC = DateAdd("d", -90, SerialB)
        vgldat3 = Format(SerialC, "yyyy MM dd")
        ' j1 is the hour of the current clock time, not the hour of the start date. From 9 o'clock
        ' onward the jump keeps SerialA at the reference date; before that, SerialA moves back one
        ' day, so the previous day's dokuneo file is used.
        j1 = Date.Now.Hour
        If j1 > 8 Then
            GoTo jump80
        End If
        SerialA = DateAdd("d", -1, SerialB)

jump80:
        ' The dotted "yyyy.MM.dd" form of SerialA builds the file name dokuneo_<date>.txt in
        ' ordner7. Everything from here on, including the column headers, depends on that one file
        ' existing.
        vgldat = Format(SerialA, "yyyy.MM.dd")

        ordner = RTrim(ordner7) & "dokuneo_" & vgldat & ".txt"
        If System.IO.File.Exists(RTrim(ordner)) = True Then
            Dim objNeoFile As New System.IO.FileStream(ordner, IO.FileMode.Open)
            Dim objNeoReader As New System.IO.StreamReader(objNeoFile)

            ' Every line of the dokuneo file is stored in c1. The counter e ends as the line count
            ' and bounds the designation search done for MPL rows.
            Do While objNeoReader.Peek() <> -1
                z120 = objNeoReader.ReadLine
                e = e + 1
                c1(e) = z120
            Loop
            objNeoReader.Close()

            ' d is the running row number shown in the first column. Str gives positive numbers a
            ' leading blank, so the first row displays as " 1".
            d = 0
            For b = 1 To MPCORB1
                ' Lines starting with "." and START lines are skipped, so they produce no row and
                ' take no row number.
                If Mid(a1(b), 1, 1) = "." Then Continue For
                If Mid(a1(b), 1, 5) = "START" Then Continue For
                ' A Star line becomes a short placeholder row. It holds the text from positions 7
                ' to 21 and 30 to 39 of the line, blank cells, and the word "PARK". Continue For
                ' keeps this line from also reaching the MPL, NEOCP and comet checks.
                If Mid(a1(b), 1, 4) = "Star" Then
                    d = d + 1
                    bstr = Str(d)
                    Dim newitem6 As New ListViewItem(bstr, 0)
                    newitem6.SubItems.Add(Mid(a1(b), 7, 15))
                    newitem6.SubItems.Add(" ")
                    newitem6.SubItems.Add(Mid(a1(b), 30, 10))
                    newitem6.SubItems.Add(" ")
                    newitem6.SubItems.Add(" ")
                    newitem6.SubItems.Add(" ")
                    newitem6.SubItems.Add(" ")
                    newitem6.SubItems.Add(" ")
                    newitem6.SubItems.Add(" ")
                    newitem6.SubItems.Add(" ")
                    newitem6.SubItems.Add(" ")
                    newitem6.SubItems.Add(" ")
                    newitem6.SubItems.Add(" ")
                    newitem6.SubItems.Add("PARK")
                    newitem6.SubItems.Add(" ")
                    newitem6.SubItems.Add(" ")
                    ListView.Items.Add(newitem6)
                    Continue For
                End If
                If Mid(a1(b), 166, 3) = "016" Then
                    sdummy = ""
                End If

                ' obj starts as ten blanks for each MPL row and only becomes the designation when
                ' the dokuneo file contains it. Otherwise the observation file and ESA file names
                ' below are built from the blank value.
                obj = "          "
                If Mid(a1(b), 1, 3) = "MPL" Then

                    ' The designation (positions 5 to 14) is searched for at positions 10 to 19 of
                    ' each dokuneo line. The first match supplies obj and the single uncertainty
                    ' character at position 125.
                    sdummy = Mid(a1(b), 5, 10)
                    uncer = " "

                    ' After this loop, e1 is the index of the matching line. When nothing matched,
                    ' e1 is one past the last line read, and if fewer than 400 lines were read
                    ' that slot still holds the blank fill. All later reads of c1(e1) for this row
                    ' then return blanks.
                    For e1 = 1 To e
                        If sdummy = Mid(c1(e1), 10, 10) Then
                            obj = sdummy
                            uncer = Mid(c1(e1), 125, 1)
                            Exit For
                        End If
                    Next

                    obs = "   "
                    obstext = "                                                  "
                    ea = 0

                    ' The object's observation file in ordner7 is read line by line. Every line
                    ' with a code at positions 30 to 32 increments ea and overwrites obs, so obs
                    ' ends as the code of the last such line. ObservatoryRead runs only after obs
                    ' is final.
                    ordner = RTrim(ordner7) & Trim(obj) & "_obs.txt"
                    If System.IO.File.Exists(ordner) = True Then

                        Dim objObsFile As New System.IO.FileStream(ordner, IO.FileMode.Open)
                        Dim objObsReader As New System.IO.StreamReader(objObsFile)
                        Do While objObsReader.Peek() <> -1
                            z120 = objObsReader.ReadLine
                            If Mid(z120, 30, 3) <> "   " Then
                                ea = ea + 1
                                obs = Mid(z120, 30, 3)
                            End If

                        Loop
                        objObsReader.Close()
                        ObservatoryRead()

                    Else
                        obs = "   "
                        obstext = ""

                    End If

                    ' A designation with a blank at position 5 and text at position 6 loses that
                    ' blank for the ESA file name. For example, "ABCD EFGHI" becomes "ABCDEFGHI "
                    ' (padded back to 10 characters); any other designation is used as it is.
                    If Mid(obj, 5, 1) = " " And Mid(obj, 6, 1) <> " " Then
                        objesa = Mid(obj, 1, 4) & Mid(obj, 6, 5) & " "
                    Else
                        objesa = Mid(obj, 1, 10)
                    End If

                    ordner = RTrim(ordner3) & "ESA-" & Trim(objesa) & ".txt"
                    ' The ESA close-approach file is downloaded only when it is not already
                    ' present in ordner3. An existing copy is reused as it is.
                    If System.IO.File.Exists(RTrim(ordner)) = True Then
                    Else

                        sUrl = "https://neo.ssa.esa.int/PSDB-portlet/download?file=" & Trim(objesa) & ".clolin"
                        Try
                            ' This DownloadFile overload takes the address, the target file, an
                            ' empty user name and password, no progress UI, a 50000 ms connection
                            ' timeout, and permission to overwrite. A failure only shows a message
                            ' box; the row is still built.
                            My.Computer.Network.DownloadFile(
                            sUrl, ordner, "", "", False, 50000, True)

                        Catch ex As Exception
                            response = MessageBox.Show(ex.Message, "Download Error ESA Asteroid close approach report " & Trim(objesa) & ".txt, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End Try

                    End If

                    ' These four calls run in this order for each MPL row. The fields read below
                    ' (esao, cado, flybydate, flybydatec, closeAUs, closeKMs, moondist, zesar,
                    ' zesau and their variants) are read right after the calls return.
                    cadobj()
                    esaobj()
                    esarecent()
                    esaupcoming()

                    ' MPL rows have no NEOCP score, so the score part of the "U  score" cell stays
                    ' blank. Only the uncertainty character is shown there.
                    score = "   "
                    d = d + 1
                    bstr = Str(d)
                    Dim newitem As New ListViewItem(bstr, 0)
                    ' Turning off the item style is what lets each cell keep its own ForeColor.
                    ' Without it, WinForms would draw every cell in the item's colour.
                    newitem.UseItemStyleForSubItems = False

                    ' A blank at position 26 of the a1 line marks the designation in blue and,
                    ' further down, lets the orbit/priority cell take the priority colour. Any
                    ' other character makes both cells black.
                    If Mid(a1(b), 26, 1) = " " Then
                        newitem.SubItems.Add(Mid(a1(b), 5, 12))
                        newitem.SubItems(1).ForeColor = Color.Blue
                    Else
                        If Mid(a1(b), 26, 1) <> " " Then
                            newitem.SubItems.Add(Mid(a1(b), 5, 12))
                            newitem.SubItems(1).ForeColor = Color.Black
                        End If
                    End If

                    newitem.SubItems.Add(uncer & "   " & score)

                    ' This reads from c1(e1), so it shows the dokuneo line found for this
                    ' designation, or the blank slot when there was no match.
                    newitem.SubItems.Add(Mid(c1(e1), 30, 5)) ' HEAP                Anzahl Beobachtungen

                    ' vgldat4 and vgldat3 are compared as strings. This orders the dates correctly
                    ' only while position 70 of the dokuneo line holds a 10-character, year-first
                    ' date in the same "yyyy MM dd" layout. Dates older than the 90-day cutoff
                    ' turn red.
                    vgldat4 = Mid(c1(e1), 70, 10)
                    If vgldat4 < vgldat3 Then
                        newitem.SubItems.Add(Mid(c1(e1), 70, 10))
                        newitem.SubItems(4).ForeColor = Color.Red
                    Else
                        newitem.SubItems.Add(Mid(c1(e1), 70, 10))  ' letzte Beobachtung
                        newitem.SubItems(4).ForeColor = Color.Blue
                    End If
                    ' g1 is the position of the observatory code inside neomembers, or 0 when the
                    ' code is absent. The own observatory (Lbl_obs) is checked first and shown in
                    ' red; other listed codes are shown in forest green, and all others in blue.
                    g1 = InStr(neomembers, obs)
                    If obs = Lbl_obs.Text Then
                        newitem.SubItems.Add(obs & "  " & obstext) ' Beobachtung am NEO Planer Telskop: letzte Observatory MPC
                        newitem.SubItems(5).ForeColor = Color.Red
                    ElseIf g1 > 0 Then
                        newitem.SubItems.Add(obs & "  " & obstext) ' Beobachtung am NEO Planer Teleskope: letzte Observatory MPC
                        newitem.SubItems(5).ForeColor = Color.ForestGreen
                    Else
                        newitem.SubItems.Add(obs & "  " & obstext) ' Beobachtung am NEO Planer Teleskope: letzte Observatory MPC
                        newitem.SubItems(5).ForeColor = Color.Blue
                    End If

                    newitem.SubItems.Add(Mid(c1(e1), 25, 2)) ' HEAP                Anzahl Oppositionen

                    orbittext = ""
                    TopoAU = ""

                    ' The first m1 entry (1 to d9) whose positions 3 to 14 equal the designation
                    ' supplies a distance in AU from positions 135 to 139. That entry's code at
                    ' position 210 also selects the orbit-class text from orbcl.
                    For d8 = 1 To d9
                        sdummy = Mid(a1(b), 5, 12)
                        If Mid(m1(d8), 3, 12) = sdummy Then

                            TopoAU = Mid(m1(d8), 135, 5)
                            ' The AU value is converted with 149597871 km per AU and 384399 km per
                            ' lunar distance. For example, 0.05 AU gives 7.48 million km and about
                            ' 19.46 lunar distances before Str formats them.
                            TopoAUn = Val(TopoAU)
                            TopoKMd = TopoAUn * 149597871 / 1000000
                            TopoKMd2 = TopoAUn * 149597871
                            TopoKMn = TopoKMd
                            TopoKM = Trim(Str(TopoKMn)) & " Mkm"

                            TopoLunad = TopoKMd2 / 384399
                            TopoLunan = TopoLunad
                            TopoLuna = Trim(Str(TopoLunan))

                            For d7 = 1 To oc
                                sdummy2 = Mid(orbcl(d7), 1, 3)
                                If Mid(m1(d8), 210, 3) = sdummy2 Then
                                    orbittext = Mid(orbcl(d7), 1, 3) & " " & RTrim(Mid(orbcl(d7), 9, 27))
                                    Exit For
                                End If
                            Next
                            Exit For
                        End If
                    Next

                    ' When m1 had no entry for the designation, the class is built from the
                    ' dokuneo line. Positions 101 to 104 are written into positions 8 to 11 of the
                    ' 15 characters taken from position 105. The first seven characters then pick
                    ' a three-letter prefix; for example, a line starting "Apollo " yields "APO
                    ' Apollo ...".
                    If orbittext = "" Then
                        sdummy = Mid(c1(e1), 105, 15)
                        sdummy2 = Mid(c1(e1), 101, 4)
                        Mid(sdummy, 8, 4) = sdummy2
                        If Mid(sdummy, 1, 7) = "Atira  " Then
                            orbittext = "IEO " & sdummy
                        End If
                        If Mid(sdummy, 1, 7) = "Apollo " Then
                            orbittext = "APO " & sdummy
                        End If
                        If Mid(sdummy, 1, 7) = "Amor   " Then
                            orbittext = "AMO " & sdummy
                        End If
                        If Mid(sdummy, 1, 7) = "Aten   " Then
                            orbittext = "ATE " & sdummy
                        End If
                        ' If none of the four names matched, orbittext stays empty, and RTrim
                        ' keeps it empty.
                        orbittext = RTrim(orbittext)
                    End If
                    priotext = ""
                    ' fixall entries (1 to d9f) are matched on either position 10 or position 35.
                    ' The search stops at the first hit even when its priority reads "none". In
                    ' that case nothing is appended and priotext stays empty, so the cell keeps
                    ' its default colour.
                    If d9f > 0 Then
                        For d8 = 1 To d9f
                            sdummy = Mid(a1(b), 5, 12)
                            If Mid(fixall(d8), 10, 12) = sdummy Or Mid(fixall(d8), 35, 12) = sdummy Then
                                If Mid(fixall(d8), 50, 4) <> "none" Then
                                    orbittext = orbittext & " " & RTrim(Mid(fixall(d8), 50, 15))
                                    priotext = RTrim(Mid(fixall(d8), 50, 15))
                                End If
                                Exit For
                            End If
                        Next
                    End If

                    ' The priority word selects the colour of the orbit cell. A word not in this
                    ' list leaves it blue, and a non-blank position 26 always makes it black.
                    If Mid(a1(b), 26, 1) = " " Then
                        newitem.SubItems.Add(orbittext)  ' Umlaufbahn und Wertung weil Lost
                        newitem.SubItems(7).ForeColor = Color.Blue
                        If priotext = "critical" Then newitem.SubItems(7).ForeColor = Color.Red
                        If priotext = "very high" Then newitem.SubItems(7).ForeColor = Color.DarkOrange
                        If priotext = "high" Then newitem.SubItems(7).ForeColor = Color.Orange
                        If priotext = "med-high" Then newitem.SubItems(7).ForeColor = Color.DarkGoldenRod
                        If priotext = "medium" Then newitem.SubItems(7).ForeColor = Color.ForestGreen
                        If priotext = "med-low" Then newitem.SubItems(7).ForeColor = Color.DarkGreen
                        If priotext = "low" Then newitem.SubItems(7).ForeColor = Color.DeepSkyBlue
                        If priotext = "minimal" Then newitem.SubItems(7).ForeColor = Color.Gray
                    Else
                        If Mid(a1(b), 26, 1) <> " " Then
                            newitem.SubItems.Add(orbittext)
                            newitem.SubItems(7).ForeColor = Color.Black
                        End If
                    End If

                    ' Exactly one of the four MOID bands applies to any value, so exactly one cell
                    ' is added and index 8 stays aligned with the Earth MOID header. The bands
                    ' are: 0.003 and above blue, 0.001 to below 0.003 green, 0.0005 to below 0.001
                    ' red, and below 0.0005 dark red. Val of blank text gives 0, which falls into
                    ' the dark red band.
                    sdummy = Mid(c1(e1), 93, 7)
                    moidn = Val(sdummy)
                    If moidn >= 0.003 Then
                        newitem.SubItems.Add(Mid(c1(e1), 93, 7))
                        newitem.SubItems(8).ForeColor = Color.Blue
                    End If
                    If moidn < 0.003 And moidn >= 0.001 Then
                        newitem.SubItems.Add(Mid(c1(e1), 93, 7))
                        newitem.SubItems(8).ForeColor = Color.Green
                    End If
                    If moidn < 0.001 And moidn >= 0.0005 Then
                        newitem.SubItems.Add(Mid(c1(e1), 93, 7))
                        newitem.SubItems(8).ForeColor = Color.Red
                    End If
                    If moidn < 0.0005 Then
                        newitem.SubItems.Add(Mid(c1(e1), 93, 7))
                        newitem.SubItems(8).ForeColor = Color.DarkRed
                    End If
                    ' H is taken as four characters from position 64 and added to the H column
                    ' exactly as written.
                    Hvalue = Mid(c1(e1), 64, 4)
                    Hvaluen = Val(Hvalue)
                    newitem.SubItems.Add(Hvalue)

                    ' The diameter uses D(km) = 1329 / sqrt(albedo) x 10^(-H/5) with the albedo
                    ' fixed at 0.15, then multiplies by 1000 to get metres. For example, H = 20
                    ' gives 3431.5 x 0.0001 km, which is about 343 m.
                    Hdurchpot = -0.2 * Hvaluen
                    Hdurchn = (1329 / Math.Sqrt(0.15)) * 10 ^ Hdurchpot * 1000
                    Hdurchi = Hdurchn
                    newitem.SubItems.Add(Hdurchi)

                    colorflag = " "
                    colorflagc = " "
                    colorflagr = " "
                    colorflagu = " "

                    ' Each flag compares the session date flybyvgl with one approach date. It is
                    ' "D" when they are equal, "R" when the session date is later, and "U" when it
                    ' is earlier. The flag stays blank when that source has nothing for this
                    ' object.
                    If esao > 0 Then
                        If flybyvgl = flybydate Then colorflag = "D"
                        If flybyvgl > flybydate Then colorflag = "R"
                        If flybyvgl < flybydate Then colorflag = "U"
                    End If

                    If cado > 0 Then
                        If flybyvgl = flybydatec Then colorflagc = "D"
                        If flybyvgl > flybydatec Then colorflagc = "R"
                        If flybyvgl < flybydatec Then colorflagc = "U"
                    End If
                    ' The Mid statements blank positions 34 and 37 of zesar itself, so the
                    ' 10-character date starting at position 30 gets the blank-separated layout of
                    ' flybyvgl and compares chronologically. zesau gets the same treatment.
                    If Mid(zesar, 1, 1) <> " " Then
                        Mid(zesar, 34, 1) = " "
                        Mid(zesar, 37, 1) = " "
                        sdummy = Mid(zesar, 30, 10)
                        If flybyvgl = sdummy Then colorflagr = "D"
                        If flybyvgl > sdummy Then colorflagr = "R"
                        If flybyvgl < sdummy Then colorflagr = "U"
                    End If
                    If Mid(zesau, 1, 1) <> " " Then
                        Mid(zesau, 34, 1) = " "
                        Mid(zesau, 37, 1) = " "
                        sdummy = Mid(zesau, 30, 10)
                        If flybyvgl = sdummy Then colorflagu = "D"
                        If flybyvgl > sdummy Then colorflagu = "R"
                        If flybyvgl < sdummy Then colorflagu = "U"
                    End If
                    ' The flyby, AU, km and lunar-distance cells each follow the same order of
                    ' sources: the recent ESA line, the upcoming ESA line, the ESA object data
                    ' (esao), the close-approach data (cado), then, for the distance cells, the
                    ' topocentric value from m1. Each branch adds exactly one cell, so indexes 11
                    ' to 14 stay fixed.
                    If Mid(zesar, 1, 1) <> " " Then
                        Mid(zesar, 34, 1) = " "
                        Mid(zesar, 37, 1) = " "
                        newitem.SubItems.Add(Mid(zesar, 30, 10))
                        If colorflagr = " " Then newitem.SubItems(11).ForeColor = Color.DarkBlue
                        If colorflagr = "D" Then newitem.SubItems(11).ForeColor = Color.Green
                        If colorflagr = "R" Then newitem.SubItems(11).ForeColor = Color.OrangeRed
                        If colorflagr = "U" Then newitem.SubItems(11).ForeColor = Color.BlueViolet
                    ElseIf Mid(zesau, 1, 1) <> " " Then
                        Mid(zesau, 34, 1) = " "
                        Mid(zesau, 37, 1) = " "
                        newitem.SubItems.Add(Mid(zesau, 30, 10))
                        If colorflagu = " " Then newitem.SubItems(11).ForeColor = Color.DarkBlue
                        If colorflagu = "D" Then newitem.SubItems(11).ForeColor = Color.Green
                        If colorflagu = "R" Then newitem.SubItems(11).ForeColor = Color.OrangeRed
                        If colorflagu = "U" Then newitem.SubItems(11).ForeColor = Color.BlueViolet
                    ElseIf esao > 0 Then
                        newitem.SubItems.Add(Mid(flybydate, 1, 10)) 'date
                        If colorflag = " " Then newitem.SubItems(11).ForeColor = Color.DarkBlue
                        If colorflag = "D" Then newitem.SubItems(11).ForeColor = Color.Green
                        If colorflag = "R" Then newitem.SubItems(11).ForeColor = Color.OrangeRed
                        If colorflag = "U" Then newitem.SubItems(11).ForeColor = Color.BlueViolet
                    ElseIf cado > 0 Then
                        newitem.SubItems.Add(Mid(flybydatec, 1, 10))   'date
                        If colorflagc = " " Then newitem.SubItems(11).ForeColor = Color.DarkBlue
                        If colorflagc = "D" Then newitem.SubItems(11).ForeColor = Color.Green
                        If colorflagc = "R" Then newitem.SubItems(11).ForeColor = Color.OrangeRed
                        If colorflagc = "U" Then newitem.SubItems(11).ForeColor = Color.BlueViolet
                    Else
                        newitem.SubItems.Add(" ")
                    End If

                    ' The AU cell takes nine characters from position 52 of whichever ESA line
                    ' applies. The colour comes from the same flag that coloured the flyby date,
                    ' so all four approach cells of a row share one colour.
                    If Mid(zesar, 1, 1) <> " " Then
                        sdummy2 = Trim(Mid(zesar, 52, 9))
                        newitem.SubItems.Add(sdummy2)
                        If colorflagr = " " Then newitem.SubItems(12).ForeColor = Color.DarkBlue
                        If colorflagr = "D" Then newitem.SubItems(12).ForeColor = Color.Green
                        If colorflagr = "R" Then newitem.SubItems(12).ForeColor = Color.OrangeRed
                        If colorflagr = "U" Then newitem.SubItems(12).ForeColor = Color.BlueViolet
                    ElseIf Mid(zesau, 1, 1) <> " " Then
                        sdummy2 = Trim(Mid(zesau, 52, 9))
                        newitem.SubItems.Add(sdummy2)
                        If colorflagu = " " Then newitem.SubItems(12).ForeColor = Color.DarkBlue
                        If colorflagu = "D" Then newitem.SubItems(12).ForeColor = Color.Green
                        If colorflagu = "R" Then newitem.SubItems(12).ForeColor = Color.OrangeRed
                        If colorflagu = "U" Then newitem.SubItems(12).ForeColor = Color.BlueViolet
                    ElseIf esao > 0 Then
                        sdummy2 = Trim(Mid(closeAUs, 1, 10))  ' approach in AU
                        newitem.SubItems.Add(sdummy2)
                        If colorflag = " " Then newitem.SubItems(12).ForeColor = Color.DarkBlue
                        If colorflag = "D" Then newitem.SubItems(12).ForeColor = Color.Green
                        If colorflag = "R" Then newitem.SubItems(12).ForeColor = Color.OrangeRed
                        If colorflag = "U" Then newitem.SubItems(12).ForeColor = Color.BlueViolet
                    ElseIf cado > 0 Then
                        sdummy2 = Trim(Mid(closeAUcs, 1, 10)) ' approach CS in AU
                        newitem.SubItems.Add(sdummy2)
                        If colorflagc = " " Then newitem.SubItems(12).ForeColor = Color.DarkBlue
                        If colorflagc = "D" Then newitem.SubItems(12).ForeColor = Color.Green
                        If colorflagc = "R" Then newitem.SubItems(12).ForeColor = Color.OrangeRed
                        If colorflagc = "U" Then newitem.SubItems(12).ForeColor = Color.BlueViolet
                    ElseIf TopoAU <> "" Then
                        sdummy2 = Trim(TopoAU)
                        newitem.SubItems.Add(sdummy2)
                        newitem.SubItems(12).ForeColor = Color.Black
                    Else
                        newitem.SubItems.Add(" ")
                    End If

                    ' Kilometre values above one million are rescaled to millions and rounded to
                    ' three decimals. For example, 7479893 becomes "7.48Mkm", after Str's leading
                    ' blank is trimmed; smaller values are shown as read.
                    If Mid(zesar, 1, 1) <> " " Then
                        sdummy2 = Trim(Mid(zesar, 42, 8)) ' approach in KM
                        kmn = Val(sdummy2)
                        If kmn > 1000000 Then
                            kmd = kmn / 1000000
                            kmd = Math.Round(kmd, 3)
                            sdummy2 = Trim(Str(kmd)) & "Mkm"
                        End If
                        newitem.SubItems.Add(sdummy2)
                        If colorflagr = " " Then newitem.SubItems(13).ForeColor = Color.DarkBlue
                        If colorflagr = "D" Then newitem.SubItems(13).ForeColor = Color.Green
                        If colorflagr = "R" Then newitem.SubItems(13).ForeColor = Color.OrangeRed
                        If colorflagr = "U" Then newitem.SubItems(13).ForeColor = Color.BlueViolet
                    ElseIf Mid(zesau, 1, 1) <> " " Then
                        sdummy2 = Trim(Mid(zesau, 42, 8)) ' approach in KM
                        kmn = Val(sdummy2)
                        If kmn > 1000000 Then
                            kmd = kmn / 1000000
                            kmd = Math.Round(kmd, 3)
                            sdummy2 = Trim(Str(kmd)) & "Mkm"
                        End If
                        newitem.SubItems.Add(sdummy2)
                        If colorflagu = " " Then newitem.SubItems(13).ForeColor = Color.DarkBlue
                        If colorflagu = "D" Then newitem.SubItems(13).ForeColor = Color.Green
                        If colorflagu = "R" Then newitem.SubItems(13).ForeColor = Color.OrangeRed
                        If colorflagu = "U" Then newitem.SubItems(13).ForeColor = Color.BlueViolet
                    ElseIf esao > 0 Then
                        sdummy2 = Trim(Mid(closeKMs, 1, 16)) ' approach in KM
                        kmn = Val(sdummy2)
                        If kmn > 1000000 Then
                            kmd = kmn / 1000000
                            kmd = Math.Round(kmd, 3)
                            sdummy2 = Trim(Str(kmd)) & "Mkm"
                        End If
                        newitem.SubItems.Add(sdummy2)
                        If colorflag = " " Then newitem.SubItems(13).ForeColor = Color.DarkBlue
                        If colorflag = "D" Then newitem.SubItems(13).ForeColor = Color.Green
                        If colorflag = "R" Then newitem.SubItems(13).ForeColor = Color.OrangeRed
                        If colorflag = "U" Then newitem.SubItems(13).ForeColor = Color.BlueViolet
                    ElseIf cado > 0 Then
                        sdummy2 = Trim(Mid(closeKMcs, 1, 16)) ' approach in KM
                        kmn = Val(sdummy2)
                        If kmn > 1000000 Then
                            kmd = kmn / 1000000
                            kmd = Math.Round(kmd, 3)
                            sdummy2 = Trim(Str(kmd)) & "Mkm"
                        End If
                        newitem.SubItems.Add(sdummy2)
                        If colorflagc = " " Then newitem.SubItems(13).ForeColor = Color.DarkBlue
                        If colorflagc = "D" Then newitem.SubItems(13).ForeColor = Color.Green
                        If colorflagc = "R" Then newitem.SubItems(13).ForeColor = Color.OrangeRed
                        If colorflagc = "U" Then newitem.SubItems(13).ForeColor = Color.BlueViolet
                    ElseIf TopoAU <> "" Then
                        sdummy2 = Trim(TopoKM)
                        newitem.SubItems.Add(TopoKM)
                        newitem.SubItems(13).ForeColor = Color.Black
                    Else
                        newitem.SubItems.Add(" ")
                    End If

                    If Mid(zesar, 1, 1) <> " " Then
                        sdummy2 = Trim(Mid(zesar, 63, 7))  'approach moondist
                        newitem.SubItems.Add(sdummy2)
                        If colorflagr = " " Then newitem.SubItems(14).ForeColor = Color.DarkBlue
                        If colorflagr = "D" Then newitem.SubItems(14).ForeColor = Color.Green
                        If colorflagr = "R" Then newitem.SubItems(14).ForeColor = Color.OrangeRed
                        If colorflagr = "U" Then newitem.SubItems(14).ForeColor = Color.BlueViolet
                    ElseIf Mid(zesau, 1, 1) <> " " Then
                        sdummy2 = Trim(Mid(zesau, 63, 7))  'approach moondist
                        newitem.SubItems.Add(sdummy2)
                        If colorflagu = " " Then newitem.SubItems(14).ForeColor = Color.DarkBlue
                        If colorflagu = "D" Then newitem.SubItems(14).ForeColor = Color.Green
                        If colorflagu = "R" Then newitem.SubItems(14).ForeColor = Color.OrangeRed
                        If colorflagu = "U" Then newitem.SubItems(14).ForeColor = Color.BlueViolet
                    ElseIf esao > 0 Then
                        sdummy2 = Trim(Mid(moondist, 1, 16))   ' approach moondist
                        newitem.SubItems.Add(sdummy2)
                        If colorflag = " " Then newitem.SubItems(14).ForeColor = Color.DarkBlue
                        If colorflag = "D" Then newitem.SubItems(14).ForeColor = Color.Green
                        If colorflag = "R" Then newitem.SubItems(14).ForeColor = Color.OrangeRed
                        If colorflag = "U" Then newitem.SubItems(14).ForeColor = Color.BlueViolet
                    ElseIf cado > 0 Then
                        sdummy2 = Trim(Mid(moondistc, 1, 16))   ' approach moondist
                        newitem.SubItems.Add(sdummy2)
                        If colorflagc = " " Then newitem.SubItems(14).ForeColor = Color.DarkBlue
                        If colorflagc = "D" Then newitem.SubItems(14).ForeColor = Color.Green
                        If colorflagc = "R" Then newitem.SubItems(14).ForeColor = Color.OrangeRed
                        If colorflagc = "U" Then newitem.SubItems(14).ForeColor = Color.BlueViolet
                    ElseIf TopoAU <> "" Then
                        sdummy2 = Trim(TopoLuna)
                        newitem.SubItems.Add(sdummy2)
                        newitem.SubItems(14).ForeColor = Color.Black
                    Else
                        newitem.SubItems.Add(" ")
                    End If

                    ' The rotation period comes straight from positions 340 to 344 of the a1 line
                    ' and is always blue, whatever source the approach data used.
                    newitem.SubItems.Add(Mid(a1(b), 340, 5)) ' HEAP               Rotationszeiten
                    newitem.SubItems(15).ForeColor = Color.Blue

                    ' Positions 102 to 105 of the ESA line fill this cell only for the recent and
                    ' upcoming lists; all other sources leave it blank.
                    If Mid(zesar, 1, 1) <> " " Then
                        newitem.SubItems.Add(Mid(zesar, 102, 4))  ' last dist in AU
                        If colorflagr = " " Then newitem.SubItems(16).ForeColor = Color.DarkBlue
                        If colorflagr = "D" Then newitem.SubItems(16).ForeColor = Color.Green
                        If colorflagr = "R" Then newitem.SubItems(16).ForeColor = Color.OrangeRed
                        If colorflagr = "U" Then newitem.SubItems(16).ForeColor = Color.BlueViolet
                    ElseIf Mid(zesau, 1, 1) <> " " Then
                        newitem.SubItems.Add(Mid(zesau, 102, 4))  ' last dist in AU
                        If colorflagu = " " Then newitem.SubItems(16).ForeColor = Color.DarkBlue
                        If colorflagu = "D" Then newitem.SubItems(16).ForeColor = Color.Green
                        If colorflagu = "R" Then newitem.SubItems(16).ForeColor = Color.OrangeRed
                        If colorflagu = "U" Then newitem.SubItems(16).ForeColor = Color.BlueViolet
                    Else
                        newitem.SubItems.Add(" ")
                    End If

                    ' Positions 330 to 333 of the a1 line fill the last cell, which makes 18 cells
                    ' in total and matches the 18 headers added after the loop.
                    newitem.SubItems.Add(Mid(a1(b), 330, 4)) ' HEAP               Highlighted Objekt
                    newitem.SubItems(17).ForeColor = Color.Blue

                    ListView.Items.Add(newitem)

                End If

                ' NEOCP rows are recognised by the tag at positions 132 to 136. Their score and H
                ' come from neocpoutput.txt, matched on the first seven characters of the
                ' designation.
                If Mid(a1(b), 132, 5) = "NEOCP" Then
                    sdummy = Mid(a1(b), 1, 10)
                    score = "   "
                    Hvalue = "    " : Hvaluen = 0
                    ' Blank-filled slots cannot match a designation unless its first 7 characters
                    ' are blanks. Without a match the score and H stay blank.
                    For ke = 1 To 400
                        ' The first matching slot supplies the score (positions 10 to 12) and H
                        ' (positions 120 to 123), and the loop stops there.
                        If Mid(sdummy, 1, 7) = Mid(d1(ke), 1, 7) Then
                            score = Mid(d1(ke), 10, 3)
                            Hvalue = Mid(d1(ke), 120, 4)
                            Hvaluen = Val(Hvalue)
                            Exit For
                        End If
                    Next ke

                    ' All change flags are reset for each object, so a row is only marked when its
                    ' own entry in nc sets them.
                    sdummy = Mid(a1(b), 1, 7)
                    ncfound = False
                    ncChanged = False
                    ncScore = False
                    ncVmag = False
                    ncUpdate = False
                    ncNobs = False
                    ncH = False
                    ncNotSeen = False
                    ncDel = False
                    ncNew = False
                    ncTarget = False
                    ' nc holds n1 change records, matched on the first seven characters. In the
                    ' matching record, "C" at position 14, 92, 104, 125 or 137 flags score,
                    ' update, observation count, H or not-seen; "new" or "del" at position 148, or
                    ' any text at position 152, also marks the row as changed.
                    If n1 > 0 Then
                        For n3 = 1 To n1
                            If Mid(nc(n3), 1, 7) = sdummy Then
                                ncfound = True
                                If Mid(nc(n3), 14, 1) = "C" Then
                                    ncScore = True
                                    ncChanged = True
                                End If
                                If Mid(nc(n3), 65, 1) = "C" Then
                                End If
                                If Mid(nc(n3), 92, 1) = "C" Then
                                    ncUpdate = True
                                    ncChanged = True
                                End If
                                If Mid(nc(n3), 104, 1) = "C" Then
                                    ncNobs = True
                                    ncChanged = True
                                End If
                                If Mid(nc(n3), 125, 1) = "C" Then
                                    ncH = True
                                    ncChanged = True
                                End If
                                If Mid(nc(n3), 137, 1) = "C" Then
                                    ncNotSeen = True
                                    ncChanged = True
                                End If
                                If Mid(nc(n3), 148, 3) = "new" Then
                                    ncNew = True
                                    ncChanged = True
                                End If
                                If Mid(nc(n3), 148, 3) = "del" Then
                                    ncDel = True
                                    ncChanged = True
                                End If
                                If Mid(nc(n3), 152, 1) <> " " Then
                                    ncTarget = True
                                    ncChanged = True
                                End If
                                ' Exit For leaves n3 on the matching record. The deletion and
                                ' "new" cells further down read nc(n3) again and rely on this,
                                ' which holds because ncDel and ncNew can only be set after a
                                ' match.
                                Exit For
                            End If
                        Next

                    End If

                    fehler = 0

                    ' The MPC observation list is fetched on every call, with overwrite allowed
                    ' and a 50000 ms timeout. On any exception fehler becomes 15, the count, date
                    ' and observatory are reset, and the file is not opened.
                    ordner = RTrim(ordner5) & Trim(sdummy) & "_obs.txt"

                    sUrl = "https://cgi.minorplanetcenter.net/cgi-bin/showobsorbs.cgi?Obj=" & Trim(sdummy) & "&obs=y"

                    Try

                        My.Computer.Network.DownloadFile(
                        sUrl, ordner, "", "", False, 50000, True)

                    Catch ex As Exception
                        fehler = 15
                        f = 0
                        comdat = ""
                        obs = "   "
                        obstext = ""
                    End Try

                    If fehler <> 15 Then
                        f = 0
                        obs = "   "
                        obstext = "                                                  "
                        ordner = RTrim(ordner5) & Trim(sdummy) & "_obs.txt"
                        Dim objObsFile As New System.IO.FileStream(ordner, IO.FileMode.Open)
                        Dim objObsReader As New System.IO.StreamReader(objObsFile)
                        Do While objObsReader.Peek() <> -1
                            z120 = objObsReader.ReadLine
                            ' Lines with "+" or "-" at position 35 or 59 are skipped. Only lines
                            ' starting with five blanks count as observations; the last one leaves
                            ' comdat (positions 16 to 29) and obs (positions 78 to 80).
                            If Mid(z120, 35, 1) = "+" Or Mid(z120, 35, 1) = "-" Or Mid(z120, 59, 1) = "-" Or Mid(z120, 59, 1) = "+" Then
                                Continue Do
                            End If
                            If Mid(z120, 1, 5) = "     " Then
                                f = f + 1
                                comobs(f) = z120
                                comdat = Mid(z120, 16, 14)
                                obs = Mid(z120, 78, 3)
                            End If
                        Loop
                        objObsReader.Close()
                        ' obj is set to the seven-character designation before ObservatoryRead,
                        ' matching the MPL branch, where obj is also set before that call.
                        obj = sdummy
                        ObservatoryRead()
                    End If

                    d = d + 1
                    bstr = Str(d)
                    Dim newitem4 As New ListViewItem(bstr, 0)
                    newitem4.UseItemStyleForSubItems = False
                    ' The designation cell turns dark red when any change flag is set. The score,
                    ' count, update-date and H cells each turn dark red only for their own flag.
                    newitem4.SubItems.Add(Mid(a1(b), 1, 10)) ' HEAP                Objektkennung
                    If ncChanged Then
                        newitem4.SubItems(1).ForeColor = Color.DarkRed
                    Else
                        newitem4.SubItems(1).ForeColor = Color.Firebrick
                    End If
                    newitem4.SubItems.Add("    " & score) ' HEAP                Score Wert
                    If ncScore Then
                        newitem4.SubItems(2).ForeColor = Color.DarkRed
                    Else
                        newitem4.SubItems(2).ForeColor = Color.Blue
                    End If
                    ' f is the number of observation lines counted from the downloaded file, or 0
                    ' when the download failed.
                    newitem4.SubItems.Add(Str(f)) ' HEAP                Anzahl Beobachtungen
                    If ncNobs Then
                        newitem4.SubItems(3).ForeColor = Color.DarkRed
                    Else
                        newitem4.SubItems(3).ForeColor = Color.Blue
                    End If

                    newitem4.SubItems.Add(comdat) ' letzte Beobachtungstag
                    If ncUpdate Then
                        newitem4.SubItems(4).ForeColor = Color.DarkRed
                    Else
                        newitem4.SubItems(4).ForeColor = Color.Blue
                    End If
                    g1 = InStr(neomembers, obs)
                    If obs = Lbl_obs.Text Then
                        newitem4.SubItems.Add(obs & "  " & obstext) ' Beobachtung am NEO Planer Telskop: letzte Observatory MPC
                        newitem4.SubItems(5).ForeColor = Color.Red
                    ElseIf g1 > 0 Then
                        newitem4.SubItems.Add(obs & "  " & obstext) ' Beobachtung am NEO Planer Teleskope: letzte Observatory MPC
                        newitem4.SubItems(5).ForeColor = Color.ForestGreen
                    Else
                        newitem4.SubItems.Add(obs & "  " & obstext) ' Beobachtung am NEO Planer Teleskope: letzte Observatory MPC
                        newitem4.SubItems(5).ForeColor = Color.Blue
                    End If

                    ' The oppositions cell is always "1" for NEOCP objects.
                    newitem4.SubItems.Add("1") ' HEAP                 Anzahl Oppositionen unknown

                    orbittext = ""
                    priotext = ""
                    If d9f > 0 Then
                        ' NEOCP objects are matched in fixall on the first seven characters only,
                        ' not on positions 10 or 35 as in the MPL branch. A priority other than
                        ' "none" gives "???" plus the priority text.
                        For d8 = 1 To d9f
                            sdummy = Mid(a1(b), 1, 7)
                            If Mid(fixall(d8), 1, 7) = sdummy Then
                                If Mid(fixall(d8), 50, 4) <> "none" Then
                                    orbittext = "???   " & RTrim(Mid(fixall(d8), 50, 15))
                                    priotext = RTrim(Mid(fixall(d8), 50, 15))
                                End If
                                Exit For
                            End If
                        Next
                    End If

                    ' Without a priority, the orbit cell shows just "???" in blue, so a cell is
                    ' still added and index 7 stays aligned.
                    If orbittext <> "" Then
                        If Mid(a1(b), 26, 1) = " " Then
                            newitem4.SubItems.Add(orbittext)  ' Umlaufbahn und Wertung weil Lost
                            newitem4.SubItems(7).ForeColor = Color.Blue
                            If priotext = "critical" Then newitem4.SubItems(7).ForeColor = Color.Red
                            If priotext = "very high" Then newitem4.SubItems(7).ForeColor = Color.DarkOrange
                            If priotext = "high" Then newitem4.SubItems(7).ForeColor = Color.Orange
                            If priotext = "med-high" Then newitem4.SubItems(7).ForeColor = Color.DarkGoldenRod
                            If priotext = "medium" Then newitem4.SubItems(7).ForeColor = Color.ForestGreen
                            If priotext = "med-low" Then newitem4.SubItems(7).ForeColor = Color.DarkGreen
                            If priotext = "low" Then newitem4.SubItems(7).ForeColor = Color.DeepSkyBlue
                            If priotext = "minimal" Then newitem4.SubItems(7).ForeColor = Color.Gray
                            If priotext = "none" Then newitem4.SubItems(7).ForeColor = Color.DarkGray
                        Else
                            If Mid(a1(b), 26, 1) <> " " Then
                                newitem4.SubItems.Add(orbittext)
                                newitem4.SubItems(7).ForeColor = Color.Black
                            End If
                        End If
                    Else
                        newitem4.SubItems.Add("???")
                        newitem4.SubItems(7).ForeColor = Color.Blue
                    End If

                    ' The MOID text is taken up to the first blank inside the 12 characters
                    ' starting at position 152. The whole 12-character field is what gets
                    ' displayed.
                    c = InStr(Mid(a1(b), 152, 12), " ")
                    sdummy = Mid(a1(b), 152, c - 1)
                    moidn = Val(sdummy)
                    If moidn >= 0.003 Then
                        newitem4.SubItems.Add(Mid(a1(b), 152, 12))
                        newitem4.SubItems(8).ForeColor = Color.Blue
                    End If
                    If moidn < 0.003 And moidn >= 0.001 Then
                        newitem4.SubItems.Add(Mid(a1(b), 152, 12))
                        newitem4.SubItems(8).ForeColor = Color.Green
                    End If
                    If moidn < 0.001 And moidn >= 0.0005 Then
                        newitem4.SubItems.Add(Mid(a1(b), 152, 12))
                        newitem4.SubItems(8).ForeColor = Color.Red
                    End If
                    ' Unlike the MPL bands, exactly 0 gets its own fuchsia colour, and the dark
                    ' red band starts just above 0.
                    If moidn < 0.0005 And moidn > 0.0 Then
                        newitem4.SubItems.Add(Mid(a1(b), 152, 12))
                        newitem4.SubItems(8).ForeColor = Color.DarkRed
                    End If
                    If moidn = 0.0 Then
                        newitem4.SubItems.Add(Mid(a1(b), 152, 12))
                        newitem4.SubItems(8).ForeColor = Color.Fuchsia
                    End If

                    newitem4.SubItems.Add(Hvalue)
                    If ncH Then
                        newitem4.SubItems(9).ForeColor = Color.DarkRed
                    Else
                        newitem4.SubItems(9).ForeColor = Color.Blue
                    End If
                    Hdurchpot = -0.2 * Hvaluen
                    Hdurchn = (1329 / Math.Sqrt(0.15)) * 10 ^ Hdurchpot * 1000
                    Hdurchi = Hdurchn
                    newitem4.SubItems.Add(Hdurchi)

                    sdummy = " "
                    ' A deleted object shows the text at positions 152 to 161 of its change record
                    ' in dark red, or the word "del" in black when that field is blank. A new
                    ' object shows "new" in dark red.
                    If ncDel And Mid(nc(n3), 152, 10) <> "          " Then
                        sdummy = Mid(nc(n3), 152, 10)
                        newitem4.SubItems.Add(sdummy)
                        newitem4.SubItems(11).ForeColor = Color.DarkRed
                    ElseIf ncDel And Mid(nc(n3), 152, 10) = "          " Then
                        sdummy = Mid(nc(n3), 148, 3)
                        newitem4.SubItems.Add(sdummy)
                        newitem4.SubItems(11).ForeColor = Color.Black
                    ElseIf ncNew Then
                        sdummy = Mid(nc(n3), 148, 3)
                        newitem4.SubItems.Add(sdummy)
                        newitem4.SubItems(11).ForeColor = Color.DarkRed
                    Else
                        newitem4.SubItems.Add(sdummy)
                        newitem4.SubItems(11).ForeColor = Color.Blue
                    End If

                    ' Six blank cells fill indexes 12 to 17, because NEOCP objects have no
                    ' approach, rotation or field-of-view data here.
                    sdummy = " "
                    newitem4.SubItems.Add(sdummy)
                    newitem4.SubItems.Add(sdummy)
                    newitem4.SubItems.Add(sdummy)
                    newitem4.SubItems.Add(sdummy)
                    newitem4.SubItems.Add(sdummy)
                    newitem4.SubItems.Add(sdummy)
                    ListView.Items.Add(newitem4)

                End If

                ' These comet fields are reset for every a1 line, so a comet that is not in
                ' ComObservables shows blanks instead of the previous comet's values.
                kometmag = "     "
                kometlastobs = "   "
                kometlastdat = "          "
                kometclass = "   "
                score = "   "

                ' Lines with blanks at positions 132 to 136 are treated as comets. They are looked
                ' up in k1 by their first 12 characters.
                If Mid(a1(b), 132, 5) = "     " Then

                    sdummy = Mid(a1(b), 1, 12)

                    For kn = 1 To k
                        If sdummy = Mid(k1(kn), 1, 12) Then
                            obj = sdummy
                            kometmag = Mid(k1(kn), 46, 5)
                            kometlastobs = Mid(k1(kn), 29, 3)
                            kometlastdat = Mid(k1(kn), 34, 10)
                            kometclass = Mid(k1(kn), 15, 3)
                            Exit For
                        End If
                    Next
                    ' A magnitude of " N/A " in the report falls back to positions 76 to 80 of the
                    ' a1 line, and " no data  " as the last date becomes blanks.
                    If kometmag = " N/A " Then
                        kometmag = Mid(a1(b), 76, 5)
                    End If

                    If kometlastdat = " no data  " Then
                        kometlastdat = "          "
                    End If
                    g = 0

                    ' A designation with "/" as its second character is made into a file name by
                    ' dropping the slash and every blank. For example, "C/ABCD EF" becomes
                    ' "CABCDEF".
                    If Mid(sdummy, 2, 1) = "/" Then
                        obj = Mid(sdummy, 1, 1) & Mid(sdummy, 3, 10)
                        obj = obj.Replace(" ", "")
                    End If


                    obs = "   "
                    lastdat = "          "
                    obstext = "                                                  "
                    ordner = RTrim(ordner4) & Trim(obj) & "_obs.txt"
                    ' If the comet has no observation file in ordner4, nothing is read here.
                    If System.IO.File.Exists(ordner) = True Then
                        Dim objObsCFile As New System.IO.FileStream(ordner, IO.FileMode.Open)
                        Dim objObsCReader As New System.IO.StreamReader(objObsCFile)
                        ' Each line with a code at positions 30 to 32 increments g and overwrites
                        ' obs and lastdat (positions 10 to 19). The values that remain come from
                        ' the last such line.
                        Do While objObsCReader.Peek() <> -1
                            z120 = objObsCReader.ReadLine
                            If Mid(z120, 30, 3) <> "   " Then
                                g = g + 1
                                obs = Mid(z120, 30, 3)

                                lastdat = Mid(z120, 10, 10)
                            End If
                        Loop
                        objObsCReader.Close()
                    End If

                    ' The report's observatory replaces the file's only when its date string sorts
                    ' later. A blank lastdat sorts below any date written with digits, so when no
                    ' file was read, a dated report always wins.
                    If kometlastobs <> "   " Then
                        If kometlastdat > lastdat Then obs = kometlastobs
                    End If

                    ObservatoryRead()

                    If Mid(obj, 1, 1) = "C" Then klasse = "Orbit > 200 years"
                    If Mid(obj, 1, 1) = "P" Then
                        klasse = "Orbit < 200 years"
                    End If
                    If Mid(obj, 1, 1) = "X" Then
                        klasse = "Uncertain orbit"
                    End If
                    If Mid(obj, 1, 1) = "D" Then
                        klasse = "Lost orbit"
                    End If
                    If Mid(obj, 1, 1) = "A" Then
                        klasse = "Asteroid"
                    End If
                    If Mid(obj, 1, 1) = "I" Then
                        klasse = "Interstellar"
                    End If
                    If Mid(obj, 1, 1) <> "P" And Mid(obj, 1, 1) <> "C" And Mid(obj, 1, 1) <> "A" And Mid(obj, 1, 1) <> "X" And Mid(obj, 1, 1) <> "D" And Mid(obj, 1, 1) <> "I" Then
                        klasse = "Periodical"
                    End If

                    ' A non-blank class code from the comet report overrides the default, but only
                    ' for the codes listed. An unknown code leaves the letter-based class
                    ' unchanged.
                    If kometclass <> "   " Then
                        If kometclass = "ETc" Then klasse = kometclass & " Encke-type"
                        If kometclass = "JFc" Or kometclass = "JFC" Then klasse = kometclass & " Jupiter-family "
                        If kometclass = "CTc" Then klasse = kometclass & " Chiron-type"
                        If kometclass = "HTC" Then klasse = kometclass & " Halley-type"
                        If kometclass = "PAR" Then klasse = kometclass & " Parabolic"
                        If kometclass = "HYP" Then klasse = kometclass & " Hyperbolic"
                    End If
                    d = d + 1
                    bstr = Str(d)
                    Dim newitem5 As New ListViewItem(bstr, 0)
                    newitem5.UseItemStyleForSubItems = False
                    newitem5.SubItems.Add(Mid(a1(b), 1, 12))
                    newitem5.SubItems(1).ForeColor = Color.ForestGreen
                    newitem5.SubItems.Add("    " & score)
                    newitem5.SubItems.Add(Str(g))
                    ' After the search, k1(kn) is the matching report line. Without a match, kn is
                    ' k+1, which, when fewer than 500 lines were read, is a blank-filled slot, so
                    ' the date cell is blank and its colour comes from comparing blanks with the
                    ' cutoff.
                    vgldat4 = Mid(k1(kn), 34, 10)
                    If vgldat4 < vgldat3 Then
                        newitem5.SubItems.Add(Mid(k1(kn), 34, 10))   ' last observation date report
                        newitem5.SubItems(4).ForeColor = Color.Red
                    Else
                        newitem5.SubItems.Add(Mid(k1(kn), 34, 10))   ' last observation date report
                        newitem5.SubItems(4).ForeColor = Color.Blue
                    End If
                    g1 = InStr(neomembers, obs)
                    If obs = Lbl_obs.Text Then
                        newitem5.SubItems.Add(obs & "  " & obstext)  ' Beobachtung am NEO Planer Telskop
                        newitem5.SubItems(5).ForeColor = Color.Red
                    ElseIf g1 > 0 Then
                        newitem5.SubItems.Add(obs & "  " & obstext)  ' Beobachtung am NEO Planer Andere Observatory MPC Member
                        newitem5.SubItems(5).ForeColor = Color.ForestGreen
                    Else
                        newitem5.SubItems.Add(obs & "  " & obstext)  ' Beobachtung am NEO Planer Andere Observatory MPC non Member
                        newitem5.SubItems(5).ForeColor = Color.Blue
                    End If
                    newitem5.SubItems.Add(" ")

                    orbittextc = ""
                    TopocAU = ""
                    ' A comet gets topocentric distances only from m1c (1 to d9c), matched on the
                    ' first 12 characters. orbittextc is set to "X" solely to mark that a match
                    ' was found.
                    If d9c > 0 Then



                        For d8c = 1 To d9c
                            sdummy = Mid(a1(b), 1, 12)
                            If Mid(m1c(d8c), 3, 12) = sdummy Then

                                TopocAU = Mid(m1c(d8c), 135, 5)
                                TopocAUn = Val(TopocAU)
                                ' These use the same conversion as the MPL branch: 149597871 km
                                ' per AU for the Mkm value and 384399 km per lunar distance.
                                TopocKMd = TopocAUn * 149597871 / 1000000
                                TopocKMd2 = TopocAUn * 149597871
                                TopocKMn = TopocKMd
                                TopocKM = Trim(Str(TopocKMn)) & " Mkm"
                                TopocLunad = TopocKMd2 / 384399
                                TopocLunan = TopocLunad
                                TopocLuna = Trim(Str(TopocLunan))
                                orbittextc = "X"
                                Exit For
                            End If
                        Next
                    End If

                    ' The class text goes into index 7. Indexes 8 to 11 (MOID, H, diameter and
                    ' flyby date) are left blank for comets.
                    newitem5.SubItems.Add(klasse) 'HEAP
                    newitem5.SubItems(7).ForeColor = Color.ForestGreen
                    newitem5.SubItems.Add(" ")
                    newitem5.SubItems.Add(" ")
                    newitem5.SubItems.Add(" ")
                    sdummy = " "

                    newitem5.SubItems.Add(sdummy) 'HEAP

                    ' The three distance cells are filled only for a comet found in m1c; otherwise
                    ' three blanks keep indexes 12 to 14 in place.
                    If orbittextc <> "" Then
                        sdummy2 = Trim(TopocAU)
                        newitem5.SubItems.Add(sdummy2)
                        newitem5.SubItems(12).ForeColor = Color.Black
                        sdummy2 = Trim(TopocKM)
                        newitem5.SubItems.Add(sdummy2)
                        newitem5.SubItems(13).ForeColor = Color.Black
                        sdummy2 = Trim(TopocLuna)
                        newitem5.SubItems.Add(sdummy2)
                        newitem5.SubItems(14).ForeColor = Color.Black
                    Else
                        newitem5.SubItems.Add(sdummy)
                        newitem5.SubItems.Add(sdummy)
                        newitem5.SubItems.Add(sdummy)
                    End If
                    newitem5.SubItems.Add(Mid(a1(b), 340, 5))   ' HEAP lightcurve rotation period
                    newitem5.SubItems(15).ForeColor = Color.Blue
                    newitem5.SubItems.Add(sdummy)
                    newitem5.SubItems.Add(Mid(a1(b), 330, 4))   ' HEAP in / out of field of view
                    newitem5.SubItems(17).ForeColor = Color.Blue
                    ListView.Items.Add(newitem5)

                End If
            Next

            ' The 18 headers are added after the rows, in the same order the cells were added, so
            ' each SubItems index lines up with its column.
            ListView.Columns.Add(" # ", 30)
            ListView.Columns.Add("Object", 83)
            ListView.Columns.Add("U  score", 60)
            ListView.Columns.Add("# observ.", 60)
            ListView.Columns.Add("last observ.", 80)
            ListView.Columns.Add("last observation from", 270)
            ListView.Columns.Add("# opposit.", 60)
            ListView.Columns.Add("orbit class / prio.", 115)
            ListView.Columns.Add("Earth MOID", 70)
            ListView.Columns.Add("H", 40)
            ListView.Columns.Add("Diameter m", 70)
            ListView.Columns.Add("flyby Date", 80)
            ListView.Columns.Add("in AU", 75)
            ListView.Columns.Add("in km", 75)
            ListView.Columns.Add("Lunar Dist", 75)
            ListView.Columns.Add("Rot.Per. h", 70)
            ListView.Columns.Add("V Max", 56)
            ListView.Columns.Add("Albedo", 60)
            ' The cursor is set back to the default once the list is complete; this happens only
            ' when the dokuneo file exists.
            Me.Cursor = Cursors.Default

        Else

            ' When the day's dokuneo file is missing, only this prompt appears. The list stays
            ' cleared without columns, though the session labels and the arrays loaded above are
            ' already updated.
            MessageBox.Show("Execute the planning of today !")

        End If

    End Sub

End Class
