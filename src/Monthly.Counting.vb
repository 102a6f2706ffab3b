' Tallies, for one month or a whole year, the 80-character observation records found in one text
' file per day, named MPEC_yyyy_MM_dd.txt. Each file is read from the folder ordner7 or, when
' missing, downloaded there first. monatsdatei walks the days, works out whether each line lies in
' the main part, the "New observations:" part or the comet part, and updates per-station counters,
' overall counters and lists of distinct 8-character designations, all held in form-level arrays.
' sortieren_obscode runs afterwards because it reads e9 and obscodes, which the day loop fills. In
' year mode, asterisk-flagged lines are also written to a NEODisc file that is handed to the
' Upload form.
Imports System.IO
Imports System.Math
Imports WinSCP
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class Monthly
    Inherits Form

    ''' <summary>
    ''' Builds the date range from jahr, monat and datselect ("M" for one month, "J" for the whole
    ''' year), clears every counter and list, then processes one file per day until past the range
    ''' end or until a download fails.
    ''' </summary>
    Private Sub monatsdatei()


        ' Str puts a leading space before a positive number, so Str(2023) is " 2023" and Str(5) is
        ' " 5". The Mid calls below skip that space.
        jahrs = Str(jahr)
        monats = Str(monat)
        jahrndi = Trim(jahrs)
        ' For monat 5, Mid(" 5", 2, 1) gives "5" and monats becomes "05". For monat 12, Mid(" 12",
        ' 2, 2) gives "12", so every month is two digits.
        If monat < 10 Then
            sdummy = Mid(monats, 2, 1)
            monats = "0" & sdummy
        Else
            sdummy = Mid(monats, 2, 2)
            monats = sdummy
        End If
        ' For 2023 and May, monatstart is "2023.05.01", the string parsed into SerialC below.
        monatstart = Trim(jahrs) & "." & monats & ".01"
        ' The end is always day 31, even for shorter months. This works because the end is only
        ' compared as a string with dates in yyyy_MM_dd form, so "2023_04_31" still sorts after
        ' every real April date and before any May date. Year mode uses "2023_12_31".
        If datselect = "M" Then monatsende = Mid(jahrs, 2, 4) & "_" & Mid(monats, 1, 2) & "_31"
        If datselect = "J" Then monatsende = Mid(jahrs, 2, 4) & "_12_31"


        datformat = "yyyy MM dd HH mm ss"
        ' SerialC is the current day of the walk and starts on the first of the month.
        SerialC = DateTime.Parse(monatstart)
        ' The NEODisc buffer and the station tables are cleared so that values from an earlier run
        ' cannot leak into this one.
        For i3 = 1 To 10000
            neodisc(i3) = ""
        Next i3
        ndi = 0
        For i3 = 1 To 1000

            obscodes(i3) = "   "
            obscodes5(i3) = "   "
            obscodessort(i3) = "   "
            obscodessort2(i3) = "   "
            sterns(i3) = 0
            mpecs(i3) = 0
            mpecsobj(i3) = 0
            neocps(i3) = 0
            neocpsobj(i3) = 0
            newcomets(i3) = 0
            newcometsobj(i3) = 0
            dailies(i3) = 0
            dailiesobj(i3) = 0
            comets(i3) = 0
            cometsobj(i3) = 0
            observations(i3) = 0
            observationsobj(i3) = 0
        Next

        ' The per-station designation tables are two-dimensional, indexed by station slot and then
        ' by list position. The MPEC, NEOCP and daily lists hold 10000 entries per station, and
        ' the comet lists hold 1000. A slot of eight spaces marks the end of the used part of a
        ' list.
        For o1 = 1 To 1000
            For o2 = 1 To 1000
                newcometsobsobj(o1, o2) = "        "
                cometsobsobj(o1, o2) = "        "
            Next
            For o2 = 1 To 10000
                mpecsobsobj(o1, o2) = "        "
                neocpsobsobj(o1, o2) = "        "
                dailiesobsobj(o1, o2) = "        "
            Next
        Next
        For o2 = 1 To 1000
            newcometsobsobjs(o2) = "        "
            cometsobsobjs(o2) = "        "
        Next
        For o2 = 1 To 10000
            dailiesobsobjs(o2) = "        "
            mpecsobsobjs(o2) = "        "
            neocpsobsobjs(o2) = "        "
        Next
        sternsum = 0
        mpecsum = 0
        mpecobjsum = 0
        neocpsum = 0
        neocpobjsum = 0
        newcometsum = 0
        newcometobjsum = 0
        dailiesum = 0
        dailieobjsum = 0
        cometsum = 0
        cometobjsum = 0
        observationsum = 0
        observationobjsum = 0
        ' erfolg becomes "Y" once a download fails on a day other than the 1st. tagex is 0 on the
        ' first pass so the start day itself is processed, then 1 for every pass after that.
        erfolg = "N"
        tagex = 0
        e9 = 0
        o1 = 0
        o2 = 0

        If erfolg = "N" Then
            Do
                ' The day advances by tagex: zero on the first pass and one day on each later
                ' pass.
                SerialC = DateAdd("d", tagex, SerialC)
                vgldat3 = Format(SerialC, "yyyy_MM_dd")
                Do While True
                    ' Both dates are yyyy_MM_dd strings, so a string comparison gives date order.
                    ' Passing the end jumps straight to the totals at finish.
                    If vgldat3 > monatsende Then
                        GoTo finish
                    End If

                    ' A local copy is preferred. The download below only happens when the day's
                    ' file is not yet in ordner7.
                    ordner = ordner7 & "MPEC_" & vgldat3 & ".txt"


                    If File.Exists(ordner) Then
                        Exit Do
                    End If


                    sUrl = "https://www.sample-site.example/MPEC/MPEC_" & vgldat3 & ".txt"
                    Try
                        ' The call uses a 50000 ms timeout and overwrites any existing file. Any
                        ' failure, such as no file published for that day, lands in the Catch
                        ' block.
                        My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
                    Catch ex As Exception
                        ' When the missing file is for the 1st of a month, the walk skips ahead
                        ' one month and tries again. In month mode this lands past monatsende and
                        ' ends at finish. On any other day, erfolg is set to "Y" so the outer loop
                        ' stops after this pass.
                        If Mid(vgldat3, 9, 2) = "01" Then
                            SerialC = DateAdd("m", 1, SerialC)
                            vgldat3 = Format(SerialC, "yyyy_MM_dd")
                            Continue Do
                        Else
                            erfolg = "Y"
                        End If
                    End Try
                    Exit Do
                Loop


                newobs = "   "
                comobs = "   "

                ' The file can be absent here after a failed download, in which case the day adds
                ' nothing. newobs and comobs mark which part of the file the current line belongs
                ' to and start blank for each file.
                If File.Exists(RTrim(ordner)) Then
                    Dim fs5 = New FileStream(ordner, FileMode.Open)
                    Dim sr5 As New StreamReader(fs5)
                    newobs = "   "
                    comobs = "   "
                    Do Until sr5.Peek = -1
                        z120 = sr5.ReadLine()
                        ' Only in year mode, any line with an asterisk in column 13 is kept whole
                        ' in neodisc for the NEODisc file, whether or not it passes the record
                        ' test below.
                        If datselect = "J" And Mid(z120, 13, 1) = "*" Then
                            ndi = ndi + 1
                            neodisc(ndi) = z120
                        End If
                        ' A line starting with "New observations:" opens that part of the file.
                        ' The next line starting with 17 spaces closes it again.
                        If Mid(z120, 1, 17) = "New observations:" Then
                            newobs = "new"
                        End If
                        If Mid(z120, 1, 17) = "                 " And newobs = "new" Then
                            newobs = "   "
                        End If

                        ' The comet heading opens the comet part. The two lines after it are read
                        ' and thrown away, so the record test runs on the second of them.
                        e8 = InStr(z120, "         OBSERVATIONS AND ORBITS OF COMETS")
                        If e8 > 0 Then
                            comobs = "com"
                            z120 = sr5.ReadLine()
                            z120 = sr5.ReadLine()
                        End If
                        If Mid(z120, 1, 17) = "                 " And comobs = "com" Then
                            comobs = "   "
                        End If


                        laenge = Len(z120)
                        ' A counted record must be exactly 80 characters long, with "19" or "20"
                        ' in columns 16–17, a value strictly between "00" and "99" in columns
                        ' 18–19, and a non-blank column 80. For a record with a year of 2023,
                        ' columns 16–19 read "2023" and pass.
                        If Mid(z120, 16, 2) >= "19" And Mid(z120, 16, 2) <= "20" And Mid(z120, 18, 2) > "00" And Mid(z120, 18, 2) < "99" And Mid(z120, 80, 1) <> " " And laenge = 80 Then
                            If Mid(z120, 78, 3) = "246" Then
                                sdummy = " "
                            End If
                            ' Finds the slot of the station code in columns 78–80, searching
                            ' obscodes from the start. A code seen for the first time takes the
                            ' first blank slot, triggers ObservatoryReadWiki and raises e9, so e9
                            ' is the number of distinct stations.
                            For i3 = 1 To 1000
                                If obscodes(i3) = Mid(z120, 78, 3) Then
                                    Exit For
                                End If
                                If obscodes(i3) = "   " Then
                                    obscodes(i3) = Mid(z120, 78, 3)
                                    ObservatoryReadWiki()
                                    e9 = e9 + 1
                                    Exit For
                                End If
                            Next
                            obscheck = "N"
                            obscheckn = "N"
                            obscheckc = "N"
                            obscheckd = "N"
                            obschecko = "N"
                            obscheckg = "N"
                            obschecks = "N"
                            obscheckns = "N"
                            obscheckcs = "N"
                            obscheckds = "N"
                            obscheckos = "N"
                            obscheckgs = "N"

                            ' o1 holds the station slot for indexing the two-dimensional tables.
                            ' The flags below start at "N" and turn "J" when the designation is
                            ' already in the matching list.
                            o1 = i3

                            ' Lines outside both the new-observations and comet parts count as
                            ' MPEC records. The 8-character designation in columns 5–12 is
                            ' recorded twice: once for this station and once in the shared list
                            ' over all stations.
                            If newobs = "   " And comobs = "   " Then


                                mpecs(i3) += 1

                                If Mid(z120, 13, 1) = "*" Then
                                    sterns(i3) += 1
                                End If

                                ' Each distinct-object list is filled by a search followed by an
                                ' insert. The search sets the flag if the designation is present.
                                ' Otherwise the designation goes into the first blank slot. A
                                ' designation is therefore counted once per station and once
                                ' overall, however many lines repeat it.
                                For o2 = 1 To 10000
                                    If mpecsobsobj(o1, o2) = Mid(z120, 5, 8) Then
                                        obscheck = "J"
                                        Exit For
                                    End If
                                Next
                                If obscheck = "N" Then
                                    For o2 = 1 To 10000
                                        If mpecsobsobj(o1, o2) = "        " Then
                                            mpecsobsobj(o1, o2) = Mid(z120, 5, 8)
                                            Exit For
                                        End If
                                    Next
                                End If

                                For o2 = 1 To 10000
                                    If mpecsobsobjs(o2) = Mid(z120, 5, 8) Then
                                        obschecks = "J"
                                        Exit For
                                    End If
                                Next
                                If obschecks = "N" Then
                                    For o2 = 1 To 10000
                                        If mpecsobsobjs(o2) = "        " Then
                                            mpecsobsobjs(o2) = Mid(z120, 5, 8)
                                            Exit For
                                        End If
                                    Next
                                End If


                                ' A blank column 5 sends the designation to the neocps lists,
                                ' while a non-blank column 5 sends it to the newcomets lists. Each
                                ' record goes into exactly one of the two.
                                If Mid(z120, 5, 1) = " " Then
                                    For o2 = 1 To 10000
                                        If neocpsobsobj(o1, o2) = Mid(z120, 5, 8) Then
                                            obscheckn = "J"
                                            Exit For
                                        End If
                                    Next
                                    If obscheckn = "N" Then
                                        For o2 = 1 To 10000
                                            If neocpsobsobj(o1, o2) = "        " Then
                                                neocpsobsobj(o1, o2) = Mid(z120, 5, 8)
                                                Exit For
                                            End If
                                        Next
                                    End If
                                End If

                                If Mid(z120, 5, 1) = " " Then
                                    For o2 = 1 To 10000

                                        If neocpsobsobjs(o2) = Mid(z120, 5, 8) Then
                                            obscheckns = "J"
                                            Exit For
                                        End If
                                    Next
                                    If obscheckns = "N" Then
                                        For o2 = 1 To 10000
                                            If neocpsobsobjs(o2) = "        " Then
                                                neocpsobsobjs(o2) = Mid(z120, 5, 8)
                                                Exit For
                                            End If
                                        Next
                                    End If
                                End If

                                If Mid(z120, 5, 1) <> " " Then
                                    For o2 = 1 To 1000
                                        If newcometsobsobj(o1, o2) = Mid(z120, 5, 8) Then
                                            obscheckc = "J"
                                            Exit For
                                        End If
                                    Next
                                    If obscheckc = "N" Then
                                        For o2 = 1 To 1000
                                            If newcometsobsobj(o1, o2) = "        " Then
                                                newcometsobsobj(o1, o2) = Mid(z120, 5, 8)
                                                Exit For
                                            End If
                                        Next
                                    End If
                                End If

                                If Mid(z120, 5, 1) <> " " Then
                                    For o2 = 1 To 1000

                                        If newcometsobsobjs(o2) = Mid(z120, 5, 8) Then
                                            obscheckcs = "J"
                                            Exit For
                                        End If
                                    Next
                                    If obscheckcs = "N" Then
                                        For o2 = 1 To 1000
                                            If newcometsobsobjs(o2) = "        " Then
                                                newcometsobsobjs(o2) = Mid(z120, 5, 8)
                                                Exit For
                                            End If
                                        Next
                                    End If
                                End If


                                ' The comparison with sdummy always holds here, because i3 was
                                ' found by that same station code. The per-station distinct count
                                ' therefore rises exactly when the designation was new for this
                                ' station.
                                If obscheck = "N" Then
                                    sdummy = Mid(z120, 78, 3)
                                    If obscodes(i3) = sdummy Then
                                        mpecsobj(i3) += 1
                                    End If
                                End If

                                ' The overall distinct count rises only when the designation was
                                ' new to the shared list. For example, two stations reporting the
                                ' same object add 1 to each station's mpecsobj but only 1 to
                                ' mpecobjsum.
                                If obschecks = "N" Then
                                    mpecobjsum += 1
                                End If

                                ' Every record with a blank column 5 adds to neocps. The distinct
                                ' counters rise only for a first appearance, as with the MPEC
                                ' lists above.
                                If Mid(z120, 5, 1) = " " Then
                                    neocps(i3) += 1

                                    If obscheckn = "N" Then
                                        sdummy = Mid(z120, 78, 3)
                                        If obscodes(i3) = sdummy Then
                                            neocpsobj(i3) += 1
                                        End If
                                    End If

                                    If obscheckns = "N" Then
                                        neocpobjsum += 1
                                    End If
                                End If

                                If Mid(z120, 5, 1) <> " " Then
                                    newcomets(i3) += 1

                                    If obscheckc = "N" Then
                                        sdummy = Mid(z120, 78, 3)
                                        If obscodes(i3) = sdummy Then
                                            newcometsobj(i3) += 1
                                        End If
                                    End If

                                    If obscheckcs = "N" Then
                                        newcometobjsum += 1
                                    End If
                                End If

                            End If

                            ' Records inside the new-observations part are counted as dailies.
                            ' Their designation sits in a different place: columns 6–13 when
                            ' column 1 is blank, otherwise columns 1–8.
                            If newobs <> "   " And comobs = "   " Then


                                dailies(i3) += 1

                                ' The per-station daily search and insert use all 10000 slots,
                                ' as does the shared list below.
                                For o2 = 1 To 10000
                                    ' The same column choice must be used in both the search and
                                    ' the insert, or a designation stored from one position would
                                    ' never match on the next line.
                                    If Mid(z120, 1, 1) = " " Then
                                        If dailiesobsobj(o1, o2) = Mid(z120, 6, 8) Then
                                            obscheckd = "J"
                                            Exit For
                                        End If
                                    Else
                                        If dailiesobsobj(o1, o2) = Mid(z120, 1, 8) Then
                                            obscheckd = "J"
                                            Exit For
                                        End If
                                    End If
                                Next
                                If obscheckd = "N" Then
                                    For o2 = 1 To 10000
                                        If dailiesobsobj(o1, o2) = "        " Then
                                            If Mid(z120, 1, 1) = " " Then
                                                dailiesobsobj(o1, o2) = Mid(z120, 6, 8)
                                            Else
                                                dailiesobsobj(o1, o2) = Mid(z120, 1, 8)
                                            End If
                                            Exit For
                                        End If
                                    Next
                                End If

                                For o2 = 1 To 10000
                                    If Mid(z120, 1, 1) = " " Then
                                        If dailiesobsobjs(o2) = Mid(z120, 6, 8) Then
                                            obscheckds = "J"
                                            Exit For
                                        End If
                                    Else
                                        If dailiesobsobjs(o2) = Mid(z120, 1, 8) Then
                                            obscheckds = "J"
                                            Exit For
                                        End If
                                    End If
                                Next
                                If obscheckds = "N" Then
                                    For o2 = 1 To 10000
                                        If dailiesobsobjs(o2) = "        " Then
                                            If Mid(z120, 1, 1) = " " Then
                                                dailiesobsobjs(o2) = Mid(z120, 6, 8)
                                            Else
                                                dailiesobsobjs(o2) = Mid(z120, 1, 8)
                                            End If
                                            Exit For
                                        End If
                                    Next
                                End If


                                ' The per-station daily distinct count rises only when the
                                ' designation was new to this station's list.
                                If obscheckd = "N" Then
                                    sdummy = Mid(z120, 78, 3)

                                    If obscodes(i3) = sdummy Then
                                        dailiesobj(i3) += 1
                                    End If
                                End If


                                If obscheckds = "N" Then
                                    dailieobjsum += 1
                                End If
                            End If

                            ' Records inside the comet part use columns 5–12 when column 1 is
                            ' blank, otherwise columns 1–8. These lists hold up to 1000 entries
                            ' per station.
                            If comobs <> "   " And newobs = "   " Then


                                comets(i3) += 1
                                For o2 = 1 To 1000
                                    ' If all 1000 slots are filled without a match, the insert
                                    ' loop finds no blank slot and nothing is stored. The distinct
                                    ' counters below still rise because the flag stays "N".
                                    If Mid(z120, 1, 1) = " " Then

                                        If cometsobsobj(o1, o2) = Mid(z120, 5, 8) Then
                                            obschecko = "J"
                                            Exit For
                                        End If
                                    Else
                                        If cometsobsobj(o1, o2) = Mid(z120, 1, 8) Then
                                            obschecko = "J"
                                            Exit For
                                        End If
                                    End If
                                Next
                                If obschecko = "N" Then
                                    For o2 = 1 To 1000
                                        If cometsobsobj(o1, o2) = "        " Then
                                            If Mid(z120, 1, 1) = " " Then
                                                cometsobsobj(o1, o2) = Mid(z120, 5, 8)
                                            Else
                                                cometsobsobj(o1, o2) = Mid(z120, 1, 8)
                                            End If

                                            Exit For
                                        End If
                                    Next
                                End If

                                For o2 = 1 To 1000
                                    If Mid(z120, 1, 1) = " " Then
                                        If cometsobsobjs(o2) = Mid(z120, 5, 8) Then
                                            obscheckos = "J"
                                            Exit For
                                        End If
                                    Else
                                        If cometsobsobjs(o2) = Mid(z120, 1, 8) Then
                                            obscheckos = "J"
                                            Exit For
                                        End If
                                    End If
                                Next
                                If obscheckos = "N" Then
                                    For o2 = 1 To 1000
                                        If cometsobsobjs(o2) = "        " Then
                                            If Mid(z120, 1, 1) = " " Then
                                                cometsobsobjs(o2) = Mid(z120, 5, 8)
                                            Else
                                                cometsobsobjs(o2) = Mid(z120, 1, 8)
                                            End If
                                            Exit For
                                        End If
                                    Next
                                End If


                                If obschecko = "N" Then
                                    sdummy = Mid(z120, 78, 3)
                                    If obscodes(i3) = sdummy Then
                                        cometsobj(i3) += 1
                                    End If
                                End If


                                If obscheckos = "N" Then
                                    cometobjsum += 1
                                End If
                            End If


                            ' Every record that passes the test adds to observations, including a
                            ' record that somehow falls in both parts at once and so is counted in
                            ' none of the categories above.
                            observations(i3) += 1
                        End If


                    Loop

                    sr5.Close()
                End If

                tagex = 1
            Loop Until erfolg = "Y"
finish:

            ' After the walk, each station's distinct-object total is the sum of its comet, daily
            ' and MPEC distinct counts. NEOCP and new-comet counts are not added, since those
            ' records are already counted in mpecsobj.
            For i3 = 1 To e9
                If obscodes(i3) <> "   " Then
                    observationsobj(i3) += cometsobj(i3)
                    observationsobj(i3) += dailiesobj(i3)
                    observationsobj(i3) += mpecsobj(i3)
                End If
            Next

            ' The overall distinct total is built the same way from the three overall sums. An
            ' object seen in more than one category therefore counts once in each.
            observationobjsum += cometobjsum
            observationobjsum += dailieobjsum
            observationobjsum += mpecobjsum
        End If

        ' The sort runs on the stations gathered above, so it must come after the day loop has set
        ' e9 and obscodes.
        sortx = "obscodes"
        sortieren_obscode()

        ' The NEODisc file is only written when year mode collected at least one asterisk line. It
        ' is named by year and overwrites an existing file of that name.
        If ndi > 0 Then
            ordner = RTrim(ordner7) & "NEODisc_" & jahrndi & ".txt"
            Dim fs1 = New FileStream(ordner, FileMode.Create)
            Dim sw1 As New StreamWriter(fs1)
            z50 = "   "
            For i As Integer = 1 To ndi
                z50 = neodisc(i)
                sw1.WriteLine(z50)
            Next
            sw1.Close()
            ordnerupload = ordner
            ordneruploadhttp = "daily"
            ' aufruf is "Monthly" only while Upload.Show runs and is cleared right after, so the
            ' Upload form sees it only during that call.
            aufruf = "Monthly"
            Upload.Show()
            aufruf = ""

        End If

    End Sub

    ''' <summary>
    ''' A selection sort that writes the e9 station codes into obscodessort2(1..e9) in ascending
    ''' string order, leaving obscodes untouched.
    ''' </summary>
    Private Sub sortieren_obscode()
        m = e9
        p = 0
        k = 0 : ra3 = "   "

        ' Each obscodessort entry is the 3-character code plus a fourth character, which is set to
        ' "X" once that code has been placed, so each pass skips codes already sorted.
        If e9 > 0 Then
            For n As Integer = 1 To e9
                obscodessort(n) = "    "
                Mid(obscodessort(n), 1, 3) = obscodes(n)
                obscodessort2(n) = "   "
            Next n
            Do
                For i As Integer = 1 To e9
                    s1 = Mid(obscodessort(i), 4, 1) : s4 = Mid(obscodessort(i), 1, 3)
                    If s1 = "X" Then
                        Continue For
                    End If
                    ' Each pass keeps the largest remaining code, starting from three spaces,
                    ' which sort below digits and letters. On a tie, the later index wins because
                    ' of the >= test.
                    If Mid(s4, 1, 3) < Mid(ra3, 1, 3) Then

                    Else
                        ra3 = Mid(s4, 1, 3)
                        k = i
                    End If
                Next i
                ' The largest code found is marked and placed at position m, and m counts down
                ' from e9. For codes "568", "G96" and "246", "G96" goes to slot 3, "568" to slot 2
                ' and "246" to slot 1, because letters sort after digits.
                Mid(obscodessort(k), 4, 1) = "X"
                sdummy = Mid(obscodessort(k), 1, 3) : Mid(obscodessort2(m), 1, 3) = sdummy
                m = m - 1
                ra3 = "   "
            Loop Until m <= 0
        End If
    End Sub

End Class
