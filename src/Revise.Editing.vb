Partial Public Class Revise
    Inherits System.Windows.Forms.Form

    Private Sub ListView_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView.MouseDoubleClick

        ' Although the loop walks the selection backwards, the Exit For at its end means only the
        ' entry at the highest index of SelectedIndices is looked up.
        For Index As Long = ListView.SelectedIndices.Count - 1 To 0 Step -1

            Item = ListView.Items(ListView.SelectedIndices(Index))

            Posi = Item.SubItems(0).Text
            objektname = Item.SubItems(1).Text


            ' Green, blue and black names open the MPC database page and then a JPL SBDB lookup;
            ' names in any other colour go to the MPC observations page and the Scout ephemeris in
            ' the Else branch.
            If Item.SubItems(1).ForeColor = Color.ForestGreen Or
               Item.SubItems(1).ForeColor = Color.Blue Or
               Item.SubItems(1).ForeColor = Color.Black Then

                objektname2 = RTrim(objektname)

                Try
                    ' An error while starting the browser is swallowed, so the JPL lookup below
                    ' still runs.
                    sUrl = "https://www.minorplanetcenter.net/db_search/show_object?object_id=" + RTrim(objektname2)
                    Process.Start(sUrl)
                Catch ex As Exception

                End Try

                ' The JPL query here is the first character, an encoded slash, characters 3-6, an
                ' encoded space and a tail from character 8 whose length follows the trimmed
                ' length. For example, "C/2023 A3" has length 9, so sdummy = "A3" and the query is
                ' C%2F2023%20A3.
                If Mid(objektname2, 2, 1) = "/" Then
                    laenge = Len(RTrim(objektname2))
                    ' A single space marks that no tail was chosen; lengths outside 9-12 keep it
                    ' and skip the JPL lookup.
                    sdummy = " "
                    'SOHO objects
                    If laenge = 9 Then sdummy = Mid(objektname2, 8, 2)
                    If laenge = 10 Then sdummy = Mid(objektname2, 8, 3)
                    If laenge = 11 Then sdummy = Mid(objektname2, 8, 4)
                    If laenge = 12 Then sdummy = Mid(objektname2, 8, 5)

                    If sdummy <> " " Then
                        Try

                            sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + Mid(objektname2, 1, 1) + "%2F" + Mid(objektname2, 3, 4) + "%20" + sdummy
                            Process.Start(sUrl)
                        Catch ex As Exception

                        End Try

                    End If


                    'ZFplus objects
                ElseIf Mid(objektname2, 5, 1) = "P" Then
                    sdummy = " "
                    ' Leading zeros are stripped by later tests overriding earlier ones: "0012P"
                    ' gives "012P", then "12P"; "0002P" ends as "2P". A name without a leading
                    ' zero keeps the space and opens no JPL page.
                    If Mid(objektname2, 1, 1) = "0" Then sdummy = Mid(objektname2, 2, 4)
                    If Mid(objektname2, 1, 2) = "00" Then sdummy = Mid(objektname2, 3, 3)
                    If Mid(objektname2, 1, 3) = "000" Then sdummy = Mid(objektname2, 4, 2)

                    If sdummy <> " " Then
                        Try

                            sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + sdummy
                            Process.Start(sUrl)
                        Catch ex As Exception

                        End Try

                    End If

                Else
                    ' all other Objects
                    laenge = Len(RTrim(objektname2))
                    sdummy = " "

                    ' Names shorter than seven characters go to JPL as they stand; sdummy stays a
                    ' space for them, so the split lookup below is skipped.
                    If laenge < 7 Then
                        Try

                            sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + objektname2
                            Process.Start(sUrl)
                        Catch ex As Exception

                        End Try

                    End If

                    ' Lengths 7-10 are split into the first four characters and a tail from
                    ' character 6, joined by an encoded space: "2024 AB1" (length 8) becomes
                    ' 2024%20AB1. Longer names open nothing on JPL.
                    If laenge = 7 Then sdummy = Mid(objektname2, 6, 2)
                    If laenge = 8 Then sdummy = Mid(objektname2, 6, 3)
                    If laenge = 9 Then sdummy = Mid(objektname2, 6, 4)
                    If laenge = 10 Then sdummy = Mid(objektname2, 6, 5)

                    If sdummy <> " " Then
                        Try

                            sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + Mid(objektname2, 1, 4) + "%20" + sdummy
                            Process.Start(sUrl)
                        Catch ex As Exception

                        End Try

                    End If

                End If

            Else
                objektname2 = RTrim(objektname)

                Try
                    sUrl = "https://cgi.minorplanetcenter.net/cgi-bin/showobsorbs.cgi?Obj=" + RTrim(objektname2) + "&obs=y"
                    Process.Start(sUrl)
                Catch ex As Exception

                End Try

                sUrl = "https://cneos.jpl.nasa.gov/scout/#/ephemeris/" + RTrim(objektname2)
                Process.Start(sUrl)

            End If
            Exit For

        Next Index


    End Sub

    Private Sub ListView_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView.MouseClick

        ' As in the double-click handler, only the highest selected index is used.
        For Index As Long = ListView.SelectedIndices.Count - 1 To 0 Step -1

            Item = ListView.Items(ListView.SelectedIndices(Index))

            Posi = Item.SubItems(0).Text

            objektname = Item.SubItems(1).Text

            ' The open Object_Information and NEORanking windows are refreshed after Posi and
            ' objektname are set from the clicked row; closed or disposed windows are left alone.
            If Object_Information.IsDisposed = False AndAlso Object_Information.Visible = True Then
                Object_Information.RefreshObjectInformationZeile2()
            Else
            End If


            If Not NEORanking.IsDisposed AndAlso NEORanking.Visible() Then
                NEORanking.RefreshReviseZeile3()
            Else

            End If

            Exit For

        Next Index

    End Sub


    Private Sub ListView_KeyUp(sender As Object, e As KeyEventArgs) Handles ListView.KeyUp
        'Delete marked objects
        If e.KeyCode = Keys.Delete Then

            ' Removing from the highest selected index down keeps the lower indices valid while
            ' items disappear.
            For Index As Long = ListView.SelectedIndices.Count - 1 To 0 Step -1
                ListView.Items.RemoveAt(ListView.SelectedIndices(Index))
            Next Index

            ' orchdelete must run after the removal because it keeps only a1 lines whose position
            ' still appears in the list; it calls Orchwrite itself, so the reload follows
            ' directly.
            orchdelete()

            Repeat()
            Templateladen()
            Liste_fuellen()

            If Object_Information.IsDisposed = False AndAlso Object_Information.Visible = True Then
                Object_Information.RefreshObjectInformation()
            Else
            End If

        End If

        'move position function

        If e.KeyCode = Keys.M Then

            ' maxposi ends equal to the number of list rows and is the upper bound OrchPosition
            ' accepts for a target position.
            maxposi = 0
            For index = ListView.Items.Count - 1 To 0 Step -1
                maxposi = maxposi + 1
            Next

            ' OrchPosition reads Item, so Item is set first; only one selected row is moved.
            For Index As Long = ListView.SelectedIndices.Count - 1 To 0 Step -1

                Item = ListView.Items(ListView.SelectedIndices(Index))

                OrchPosition()

                Exit For

            Next Index

            ' OrchPosition sets gleich to "X" when the prompt is cancelled or the target equals
            ' the current position, and the write and reload are skipped then.
            If gleich = " " Then

                Orchwrite()

                Repeat()
                Templateladen()
                Liste_fuellen()
                If Object_Information.IsDisposed = False AndAlso Object_Information.Visible = True Then
                    Object_Information.RefreshObjectInformation()
                Else
                End If

            End If

        End If


        If e.KeyCode = Keys.F1 Then

        End If

        If e.KeyCode = Keys.F12 Then

        End If

        If e.KeyCode = Keys.G Then
            ' There is no Exit For here, so orchupdate prompts once for each selected row and a
            ' single Orchwrite saves all the group changes.
            For Index As Long = ListView.SelectedIndices.Count - 1 To 0 Step -1

                Item = ListView.Items(ListView.SelectedIndices(Index))

                orchupdate()

            Next Index

            Orchwrite()

            Repeat()
            Templateladen()
            Liste_fuellen()
            If Object_Information.IsDisposed = False AndAlso Object_Information.Visible = True Then
                Object_Information.RefreshObjectInformation()
            Else
            End If

        End If

        If e.KeyCode = Keys.E Then


            ' orchephem reads Item, so Item is set from the highest selected row first.
            For Index As Long = ListView.SelectedIndices.Count - 1 To 0 Step -1

                Item = ListView.Items(ListView.SelectedIndices(Index))

                orchephem()

                Exit For

            Next Index

        End If

        If e.KeyCode = Keys.I Then


            ' scoutmpcephem reads Item, so it is set first; the Exit For limits the ephemeris to
            ' one row.
            For Index As Long = ListView.SelectedIndices.Count - 1 To 0 Step -1

                Item = ListView.Items(ListView.SelectedIndices(Index))

                scoutmpcephem()

                Exit For

            Next Index

        End If


        If e.KeyCode = Keys.C Then

            ' Anzahl and abbruch are reset before orchcopy so that with no selection, or a
            ' cancelled prompt, the check below finds nothing to write.
            Anzahl = 0
            abbruch = 0
            For Index As Long = ListView.SelectedIndices.Count - 1 To 0 Step -1

                Item = ListView.Items(ListView.SelectedIndices(Index))

                orchcopy()

                Exit For

            Next Index


            If abbruch = 0 Then
                ' orchcopy only inserts lines for counts 1 to 5, and the same range gates the
                ' write and reload.
                If Anzahl > 0 And Anzahl < 6 Then
                    Orchwrite()

                    Repeat()
                    Templateladen()
                    Liste_fuellen()
                    If Object_Information.IsDisposed = False AndAlso Object_Information.Visible = True Then
                        Object_Information.RefreshObjectInformation()
                    Else
                    End If

                End If
            End If

        End If

        If e.KeyCode = Keys.S Then
            For Index As Long = ListView.SelectedIndices.Count - 1 To 0 Step -1

                Item = ListView.Items(ListView.SelectedIndices(Index))

                exesearch()

                Exit For

            Next Index

        End If

    End Sub

    ''' <summary>
    ''' Z1 holds one a1 line while it is moved or copied; z3 holds the trimmed name used in
    ''' ephemeris URLs.
    ''' </summary>
    Private Shared Z1 As String
    Private Shared z3 As String

    ''' <summary>
    ''' a is the last used line index of a1: every loop here runs from 1 to a, and orchcopy raises
    ''' it by the number of lines it inserts.
    ''' </summary>
    Private Shared a As Integer
    Private Shared c As Integer
    Private Shared d As Integer
    ''' <summary>
    ''' Inside the event handlers the parameter e hides this field; OrchPosition uses it as the
    ''' write index into c1.
    ''' </summary>
    Private Shared e As Integer
    Private Shared e1 As Integer
    Private Shared e3 As Integer
    Private Shared e4 As Integer
    Private Shared f As Integer
    Private Shared g As Integer
    Private Shared y As Integer
    Private Shared i As Integer
    ''' <summary>
    ''' j3 is the list position orchephem uses to pick the a1 line it reads type characters from.
    ''' </summary>
    Private Shared j3 As Integer

    ''' <summary>
    ''' gleich is " " when a move may be written and "X" when OrchPosition abandoned it.
    ''' </summary>
    Private Shared gleich As String

    Private Shared maxposi As Integer

    Private Shared fordat As String
    Private Shared fordat2 As String


    ''' <summary>
    ''' posin is the position from column 0 of a list row, positabn the number read from columns
    ''' 166-168 of an a1 line; equal values identify the row's line.
    ''' </summary>
    Private Shared posin As Integer
    Private Shared positabn As Integer

    Private Shared Numgroup As String
    Private Shared nogroupinp As String
    Private Shared Defaultx As String
    Private Shared observatory As String

    Private Shared sUrl As String

    ''' <summary>
    ''' Anzahl carries the number entered in a prompt: copy count, minute interval or target
    ''' position, depending on the caller.
    ''' </summary>
    Private Shared Anzahl As Integer
    Private Shared anzahls As String

    Private Shared laenge As Integer
    Private Shared sdummy As String

    ''' <summary>
    ''' abbruch becomes 1 when a prompt's answer cannot be converted.
    ''' </summary>
    Private Shared abbruch As Integer

    'Move Position Variables

    Private Sub orchdelete()

        'set all marked to deleted (D)
        For y = 1 To a
            ' First every line not starting with ".", "START" or "Star" is flagged D in column 25;
            ' the second pass clears the flag for each line whose position is still in the list,
            ' so only removed rows stay flagged.
            If Mid(a1(y), 1, 1) <> "." And
                Mid(a1(y), 1, 5) <> "START" And
                Mid(a1(y), 1, 4) <> "Star" Then
                Mid(a1(y), 25, 1) = "D"
            End If
        Next y

        For pass As Integer = 0 To ListView.Items.Count - 1

            For Each Item In ListView.Items

                Posi = Item.SubItems(0).Text
                Objekt = Item.SubItems(1).Text

                'find the line in the template and clear the D

                For y = 1 To a

                    ' Val turns the three-digit field into a number, so "007" and "7" match.
                    posin = Val(Posi)
                    positabn = Val(Mid(a1(y), 166, 3))

                    If posin = positabn Then
                        Mid(a1(y), 25, 1) = " "
                    End If

                Next y

            Next Item

        Next pass

        Orchwrite()

    End Sub


    Private Sub orchupdate()

        Dim isNum As Boolean

        Posi = Item.SubItems(0).Text
        Objekt = Item.SubItems(1).Text
        ' Column 16 holds the row's current group, which becomes the default answer.
        Numgroup = Item.SubItems(16).Text

41:
        Defaultx = Numgroup
        Anzahl2 = Val(Numgroup)
        Defaultx = Str(Anzahl2)

        Try

            ' The group text is the prompt and the question is the window title. An answer that
            ' cannot be stored in Anzahl2 throws, which sets abbruch and ends the method.
            Anzahl2 = InputBox(Numgroup, "  How many groups? (Min. 1, Max. 999)", Defaultx)

        Catch ex As Exception

            abbruch = 1
            Return

        End Try

        nogroupinp = Trim(Str(Anzahl2))

        isNum = IsNumeric(nogroupinp)

        ' Non-numeric answers and answers longer than three digits jump back to label 41 and
        ' prompt again.
        If isNum = False Then GoTo 41

        'max. 3 digits
        If Len(nogroupinp) > 3 Then GoTo 41

        'make 3 digits
        If Len(nogroupinp) < 2 Then nogroupinp = "00" + nogroupinp
        ' Padding gives three digits: 7 becomes "007", 42 becomes "042".
        If Len(nogroupinp) < 3 Then nogroupinp = "0" + nogroupinp

        'insert input to Group
        Item.SubItems(16).Text = nogroupinp
        'insert group Number to the template

        For y = 1 To a

            posin = Val(Posi)
            positabn = Val(Mid(a1(y), 166, 3))

            ' The matched line gets the group at columns 210-212 and a G in column 25, the same
            ' flag column orchdelete uses for D.
            If posin = positabn Then
                'set group
                Mid(a1(y), 210, 3) = nogroupinp
                'set to G
                Mid(a1(y), 25, 1) = "G"
            End If

        Next y

    End Sub

    Private Sub orchephem()

        Dim isNum As Boolean

        Anzahl2 = 1
        Objekt = Item.SubItems(1).Text

42:
        Anzahl2 = 1
        Defaultx = Str(Anzahl2)

        Try

            Anzahl2 = InputBox(Objekt, "  How many hours for the ephemeris? (Min. 1, Max. 8)",
                                                                       Defaultx)

        Catch ex As Exception

            abbruch = 1
            Return

        End Try

        isNum = IsNumeric(Anzahl2)

        If isNum = False Then GoTo 42

        ' Answers above 8 prompt again via label 42; answers below 1 are replaced by 1.
        If Anzahl2 > 8 Then GoTo 42

        If Anzahl2 < 1 Or Anzahl2 > 8 Then Anzahl2 = 1

        Posi = Item.SubItems(0).Text
        Objekt = Item.SubItems(1).Text

        ' The name colour decides Objekttyp: DarkRed or Firebrick give NEOCP, ForestGreen gives
        ' Comet, black rows take three characters from column 26 of an a1 line padded with two
        ' spaces, and all other colours give NEO.
        If Item.SubItems(1).ForeColor = Color.DarkRed Or Item.SubItems(1).ForeColor = Color.Firebrick Then
            Objekttyp = "NEOCP"
        ElseIf Item.SubItems(1).ForeColor = Color.ForestGreen Then
            Objekttyp = "Comet"
        ElseIf Item.SubItems(1).ForeColor = Color.Black Then
            j3 = Val(Item.SubItems(0).Text)
            ' The +3 matches the layout OrchPosition relies on: three leading lines, so position p
            ' is line p + 3.
            Objekttyp = Mid(a1(j3 + 3), 26, 3) + "  "
        Else
            Objekttyp = "NEO  "
        End If

        obsdate = Item.SubItems(2).Text
        timeUT = Item.SubItems(3).Text
        timelocal = Item.SubItems(19).Text

        ' The first call only shows Eph_Detail and counts it; later calls refresh it when it is
        ' open, or show it again when it is not.
        If ephzaehler = 0 Then
            Eph_Detail.Show()
            ephzaehler = ephzaehler + 1

        Else

            If Eph_Detail.IsDisposed = False AndAlso Eph_Detail.Visible = True Then
                Eph_Detail.RefreshEphDetail()
            Else
                Eph_Detail.Show()
            End If

        End If

    End Sub

    Private Sub scoutmpcephem()

        Dim isNum As Boolean

        abbruch = 0

        Posi = Item.SubItems(0).Text
        objektname = Item.SubItems(1).Text
        Objekt = Item.SubItems(1).Text
        z3 = RTrim(objektname)

        ' Startzeit.Text is reshaped by position: fordat keeps 13 characters with spaces at 5 and
        ' 8 for the MPC d= parameter, and fordat2 takes 19 characters with "-" at 5 and 8, ":" at
        ' 14 and ":00" from 17, so CDate can read it into SerialC.
        fordat = Mid(Startzeit.Text, 1, 13)
        Mid(fordat, 5, 1) = " "
        Mid(fordat, 8, 1) = " "

        fordat2 = Mid(Startzeit.Text, 1, 19)
        Mid(fordat2, 5, 1) = "-"
        Mid(fordat2, 8, 1) = "-"
        Mid(fordat2, 14, 1) = ":"
        Mid(fordat2, 17, 3) = ":00"

        SerialC = CDate(fordat2)

        ' Only green and blue rows use the MPC ephemeris service; every other colour, black
        ' included, opens the Scout page.
        If Item.SubItems(1).ForeColor = Color.ForestGreen Or Item.SubItems(1).ForeColor = Color.Blue Then
46:
            Anzahl = 10
            Defaultx = Str(Anzahl)

            Try

                Anzahl = InputBox(Objekt, "  Minute interval of the MPC ephemeris? (Min. 1, Max. 60)",
                                                                       Defaultx)

            Catch ex As Exception

                abbruch = 1
                Return

            End Try

            isNum = IsNumeric(Anzahl)

            If isNum = False Then GoTo 46

            ' Answers above 60 prompt again via label 46; answers below 1 fall back to 10.
            If Anzahl > 60 Then GoTo 46

            If Anzahl < 1 Or Anzahl > 60 Then Anzahl = 10

            ' Str puts a leading space before positive numbers, so LTrim removes it before the
            ' value goes into the URL.
            anzahls = LTrim(Str(Anzahl))

            Try
                ' The i= value with u=m sets the step in minutes, starting at fordat, for the code
                ' held in observatory.
                sUrl = "https://cgi.minorplanetcenter.net/cgi-bin/mpeph2.cgi?ty=e&TextArea=" + RTrim(z3) + "&d=" + fordat + "&l=300&i=" + anzahls + "&u=m&c=" + observatory + "&raty=a&s=t&adir=S&e=0&tit=&bu="
                Process.Start(sUrl)
            Catch ex As Exception
                MessageBox.Show("No ephemeris data for Object " + objektname + " on MPC Ephemeris service, abort!")
            End Try

        Else

            Try
                sUrl = "https://cneos.jpl.nasa.gov/scout/#/ephemeris/" + CStr(z3)
                Process.Start(sUrl)
            Catch ex As Exception
                MessageBox.Show("NEOCP object " + objektname + " no longer exists on Scout, abort!")
            End Try


        End If

    End Sub

    Private Sub orchcopy()

        Dim isNum As Boolean

        abbruch = 0

        Posi = Item.SubItems(0).Text
        Objekt = Item.SubItems(1).Text

43:
        Anzahl = 1
        Defaultx = Str(Anzahl)

        Try

            Anzahl = InputBox(Objekt, "  How often should the line be copied? (Max. 5)", Defaultx)

        Catch ex As Exception
            abbruch = 1
            Return
        End Try

        isNum = IsNumeric(Anzahl)

        If isNum = False Then GoTo 43

        ' Answers above 5 prompt again via label 43; zero or negative answers leave a1 untouched.
        If Anzahl > 5 Then GoTo 43

        If Anzahl > 0 And Anzahl < 6 Then

            For y = 1 To a

                posin = Val(Posi)
                positabn = Val(Mid(a1(y), 166, 3))

                If posin = positabn Then
                    For g = a To y + 1 Step -1
                        Z1 = a1(g)
                        e = g + Anzahl
                        a1(e) = Z1
                    Next g

                    Z1 = a1(y)

                    For g = y + 1 To y + Anzahl

                        a1(g) = Z1
                    Next g

                    ' a grows by the inserted lines so the renumbering below covers them.
                    a = a + Anzahl

                    Exit For
                End If
            Next y

            ' Renumbering writes a running count into columns 166-168 of every line not starting
            ' with "." or "START", so the copies get their own positions and the rows after them
            ' move down by Anzahl.
            g = 0

            For y = 1 To a

                Z1 = a1(y)

                If Mid(Z1, 1, 1) = "." Then
                    Continue For
                End If

                If Mid(Z1, 1, 5) = "START" Then
                    Continue For
                End If

                g = g + 1
                sdummy = Trim(Str(g))

                ' Zero-padding to three digits: 7 gives "007", 42 gives "042"; 100 and above are
                ' used as they are.
                If g < 10 Then
                    sdummy = "00" + sdummy
                ElseIf g < 100 Then
                    sdummy = "0" + sdummy
                End If


                Mid(a1(y), 166, 3) = sdummy

            Next y

        End If

    End Sub

    Private Sub OrchPosition()


        ' c1 is cleared for 400 lines before the reordered copy is built in it.
        For f = 1 To 400
            c1(f) = ""
        Next f

        Posi = Item.SubItems(0).Text
        posin = Val(Posi)
        Objekt = Item.SubItems(1).Text

        ' e counts lines written to c1; e1 counts source lines copied before the insertion point.
        e = 0

        e1 = 0

        gleich = " "

        Anzahl = Val(Posi)
        Defaultx = Str(Anzahl)

        ' A cancelled or non-numeric answer fails the conversion to Integer; gleich = "X" tells the
        ' M key handler to skip writing.
        Try
            Anzahl = InputBox(Objekt, "  To which position should the object " + Objekt + " be moved? ",
                                                                       Defaultx)
        Catch ex As Exception
            gleich = "X"
            Exit Sub
        End Try

        If Anzahl = posin Then
            gleich = "X"
            Exit Sub
        End If

        ' A target outside 1 to maxposi leaves a1 unchanged; gleich stays " ", so the caller still
        ' writes and reloads.
        If Anzahl > 0 And Anzahl <= maxposi Then


            For y = 1 To a

                positabn = Val(Mid(a1(y), 166, 3))

                ' The line is found by its position; position p sits at line p + 3, after three
                ' leading lines that are copied unchanged.
                If posin = positabn And posin <> Anzahl Then


                    If Anzahl < posin Then


                        'copy template lines 1 to 3 into c
                        For g = 1 To 3
                            Z1 = a1(g)
                            e = e + 1
                            e1 = e1 + 1
                            c1(e) = Z1
                        Next g


                        'move line up to arrival line 
                        e3 = Anzahl + 4 - 2

                        For g = 4 To e3

                            Z1 = a1(g)
                            e = e + 1
                            e1 = e1 + 1
                            c1(e) = Z1
                        Next g

                        'Insert object line
                        Z1 = a1(y)

                        e = e + 1
                        c1(e) = Z1


                        'copy down to yielding postion
                        e3 = e1 + 1
                        ' e3 starts right after the lines already copied; e4 = posin + 2 is the
                        ' line just before the object's old line.
                        e4 = posin + 4 - 2

                        For g = e3 To e4

                            Z1 = a1(g)
                            e = e + 1

                            c1(e) = Z1
                        Next g

                        'copy down to last line
                        e1 = g + 1
                        ' g leaves the previous loop at posin + 3, the object's old line, so
                        ' starting at g + 1 skips it.
                        For g = e1 To a

                            Z1 = a1(g)
                            e = e + 1
                            c1(e) = Z1
                        Next g

                    ElseIf Anzahl > posin Then

                        'copy template lines 1 to 3 into c1
                        For g = 1 To 3
                            Z1 = a1(g)
                            e = e + 1
                            e1 = e1 + 1
                            c1(e) = Z1
                        Next g

                        'copy down to yielding postion
                        e3 = posin + 4 - 2

                        For g = 4 To e3

                            Z1 = a1(g)
                            e = e + 1
                            e1 = e1 + 1
                            c1(e) = Z1
                        Next g

                        'copy down to arrival position

                        e3 = e1 + 2
                        ' e3 = e1 + 2 jumps over the object's old line; e4 = Anzahl + 3 is the
                        ' target's current line, which ends up before the object.
                        e4 = Anzahl + 4 - 1
                        For g = e3 To e4

                            Z1 = a1(g)
                            e = e + 1
                            c1(e) = Z1
                        Next g

                        'Insert object line
                        Z1 = a1(y)

                        e = e + 1
                        c1(e) = Z1


                        'copy down to last line
                        e1 = g
                        ' g leaves the previous loop at Anzahl + 4, the first line not yet copied.
                        For g = e1 To a

                            Z1 = a1(g)
                            e = e + 1
                            c1(e) = Z1
                        Next g


                    End If

                    'copy back to a1
                    For g = 1 To a

                        Z1 = c1(g)
                        a1(g) = Z1
                    Next g

                    Exit For

                End If

            Next y

            'renumber the template

            g = 0

            ' Renumbering gives the moved object the target number and shifts the positions
            ' between its old and new place by one.
            For y = 1 To a

                Z1 = a1(y)

                If Mid(Z1, 1, 1) = "." Then
                    Continue For
                End If

                If Mid(Z1, 1, 5) = "START" Then
                    Continue For
                End If

                g = g + 1
                sdummy = Trim(Str(g))

                If g < 10 Then
                    sdummy = "00" + sdummy
                ElseIf g < 100 Then
                    sdummy = "0" + sdummy
                End If

                Mid(a1(y), 166, 3) = sdummy

            Next y

        End If

    End Sub

End Class
