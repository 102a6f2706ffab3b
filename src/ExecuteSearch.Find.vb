' Looks up a catalog object typed into the Content box, copies its right ascension and declination
' into the RAz and Decz boxes, and starts a search around it; helper routines also turn
' tab-separated text into fixed columns and filter star records by position. But_find_Click scans
' ngcic records 1 to kni and, on the first hit, calls searchkonv then finddo. The column offsets
' it reads (9, 65 to 113, 217, and 225 onward) are the positions vbtab gives to fields 1, 8 to 14,
' 26 and 27 onward. ucacstring appends accepted z100 records to star, with y as the last filled
' index. The routines pass data through form-level fields such as z100, z225, sdummy and sdummy2
' rather than through parameters.
Partial Public Class ExecuteSearch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the records that ucacstring accepts, each stored at y after y is increased. It is
    ''' Shared, so all instances of the form use one array.
    ''' </summary>
    Private Shared star As String()
    ''' <summary>
    ''' Holds the catalog records that But_find_Click scans from index 1 to kni.
    ''' </summary>
    Private Shared ngcic As String()

    ''' <summary>
    ''' Parses the fixed-column record in z100 and appends it to star when its declination band and
    ''' right ascension pass the tests against e2, e3 and e4, which are in seconds of right
    ''' ascension.
    ''' </summary>
    Private Sub ucacstring()
        ' Columns 1-2 hold hours, 3-4 minutes, 5-6 whole seconds and 8-10 thousandths. For
        ' example, digits 12, 34, 56 and 789 give d2 = 43200 + 2040 + 56.789 = 45296.789 s, and
        ' d2d ≈ 12.58244 × 15 ≈ 188.7366 degrees.
        dnh = Val(Mid$(z100, 1, 2))
        dnm = Val(Mid$(z100, 3, 2))
        dns = Val(Mid$(z100, 5, 2))
        dnsnk = Val(Mid$(z100, 8, 3))
        dns = dns + (dnsnk / 1000)
        d2 = (dnh * 3600) + (dnm * 60) + dns   'object ra in seconds
        d2d = dnh + (dnm / 60) + dns / 3600
        d2d = d2d * 15
        If d2 > 82800 Then sdummy2 = "" 'vergleich object zu field

        decsign2 = Mid$(z100, 12, 1)
        decnh2 = Mid$(z100, 13, 2)
        sdummy2 = decsign2 & decnh2
        ' The sign at column 12 and the degrees at columns 13-14 form a string such as "-05", so
        ' decposn = -5. A record outside decvonn..decbisn (inclusive) is dropped before any right
        ' ascension test.
        decposn = CInt(Val(sdummy2))
        If decposn >= decvonn And decposn <= decbisn Then

        Else
            Exit Sub
        End If


        ' 3600 s is 1h and 82800 s is 23h. These branches accept stars near 0h when the window
        ' starts in the first hour, because after the wrap d2 can be numerically below e2.
        If e2 < 3600 And e4 >= 0 And d2 < 3600 Then
            y = y + 1
            star(y) = z100
        ElseIf e2 < 3600 And e4 < 0 And d2 < 3600 Then
            y = y + 1
            star(y) = z100
        ElseIf e2 < 3600 And e4 < 0 And d2 > 82800 Then
            y = y + 1
            star(y) = z100
        ElseIf e2 <= 3600 And d2 >= 3600 Then

        End If

        ' This is the mirror case for a window that starts after 23h. e3 above 86399 means the
        ' window runs past 24h, so small d2 values are also accepted.
        If e2 > 82800 And e3 <= 86399 And d2 > 82800 Then
            y = y + 1
            star(y) = z100
        ElseIf e2 > 82800 And e3 > 86399 And d2 < 3600 Then
            y = y + 1
            star(y) = z100
        ElseIf e2 > 82800 And e3 <= 86399 And d2 < 86399 And d2 > 82000 Then
            y = y + 1
            star(y) = z100
        ElseIf e2 >= 82800 And d2 <= 82800 Then

        End If

        ' A window starting within an hour of 0h gets only this wrap test and skips the plain
        ' range comparison below; a star that the blocks above stored already is not stored again.
        If e2 < 3600 Or e2 > 82800 Then
            If (d2 < 3600 Or d2 > 82800) And star(y) <> z100 Then
                y = y + 1
                star(y) = z100
            End If
            GoTo NEXTST001
        End If
        ' In a plain window, d2 in [e2, e3), or between e4 and e2, is appended. A star above e3 or
        ' below e4 only sets p4 = e3, and a d2 exactly equal to e3 or e4 matches no branch.
        If d2 > e3 Then
            p4 = e3
        ElseIf d2 >= e2 And d2 < e3 Then
            y = y + 1
            star(y) = z100
        ElseIf d2 < e2 And d2 > e4 Then
            y = y + 1
            star(y) = z100
        ElseIf d2 < e4 Then
            p4 = e3
        End If
NEXTST001:

    End Sub
    ''' <summary>
    ''' Rewrites the tab-separated z225 as the fixed-column z226. Text before the first tab adds
    ''' only its first character, at column 1. Field n goes to column 9 + 8(n-1) up to field 23;
    ''' field 24 is at 201, 26 at 217, 27 at 225, and each later field is 16 columns on.
    ''' </summary>
    Private Sub vbtab()
        ' Mid$ assignment never lengthens z226, so any text past the end of this blank run is cut
        ' off.
        z226 = "                                                                                                                                                                                                                                                                                                                                                                                                                  "
        sdummy2 = Mid$(z225, 1, 1)
        y4 = 1
        Mid$(z226, y4, 1) = sdummy2
        y4 = y4 + 8
        y3 = 1
        ' At most 50 fields are read. The last field, which has no closing tab, takes up to 30
        ' characters.
        For y8 = 1 To 50
            y7 = InStr(y3, z225, ControlChars.Tab)
            If y7 > 0 Then
                y6 = InStr(y7 + 1, z225, ControlChars.Tab)
                If y6 > 0 Then
                    sdummy = Mid$(z225, y7 + 1, y6 - 1 - y7)
                Else
                    sdummy = Mid$(z225, y7 + 1, 30)
                End If
                y5 = Len(sdummy)
                ' Each pass replaces the first remaining double quote, and there are as many
                ' passes as characters, so every quote becomes a space.
                For i As Integer = 1 To y5
                    y61 = InStr(sdummy, """")
                    If y61 > 0 Then Mid$(sdummy, y61, 1) = " "
                Next
                ' An empty field writes nothing, so a previous field that ran past its 8 columns
                ' keeps its overflow. A non-empty field overwrites that overflow.
                If y5 <> 0 Then
                    Mid$(z226, y4, y5) = sdummy
                End If

                If y8 = 23 Then
                    y4 = y4 + 8
                End If
                If y8 > 26 Then
                    y4 = y4 + 8
                End If
                y4 = y4 + 8
            Else
                Exit For
            End If
            ' The next search starts just after this field's opening tab, so its closing tab
            ' becomes the next field's opening tab.
            y3 = y7 + 1
        Next

    End Sub
    ''' <summary>
    ''' Prefix searches for NGC, IC, M and PGC compare at fixed columns. Any other entry longer than
    ''' two characters is searched as a substring anywhere in the record.
    ''' </summary>
    Private Sub But_find_Click(sender As System.Object, e As System.EventArgs) Handles But_find.Click
        If Len(Content.Text) > 0 Then
            StatusLbl1.Text = ""
            s_search = RTrim$(Content.Text)
            s_search = LTrim$(s_search)
            For i As Integer = 1 To kni
                z225 = ngcic(i)
                If Mid$(s_search, 1, 3) = "NGC" And Len(s_search) > 3 Then
                    lae = Len(s_search)
                    sdummy = Mid$(s_search, 4, lae - 3)
                    ' The trailing space anchors the number's end, so "NGC 22" becomes "22 ",
                    ' which does not match "224" at column 9.
                    sdummy2 = LTrim$(sdummy) + " "
                    lae = Len(sdummy2)
                    If Mid$(z225, 1, 1) = "N" And Mid$(z225, 9, lae) = sdummy2 Then
                        searchkonv()
                        finddo()
                        GoTo searchfin
                    End If
                End If
                If Mid$(s_search, 1, 2) = "IC" And Len(s_search) > 2 Then
                    lae = Len(s_search)
                    sdummy = Mid$(s_search, 3, lae - 2)
                    sdummy2 = LTrim$(sdummy) + " "
                    lae = Len(sdummy2)
                    If Mid$(z225, 1, 1) = "I" And Mid$(z225, 9, lae) = sdummy2 Then
                        searchkonv()
                        finddo()
                        GoTo searchfin
                    End If
                End If
                ' MCG and MK entries skip this block and reach the substring test. A failed M
                ' lookup also falls through to that test, because it excludes only PGC, NGC and
                ' IC.
                If Mid$(s_search, 1, 1) = "M" And Mid$(s_search, 1, 3) <> "MCG" And Mid$(s_search, 1, 2) <> "MK" And Len(s_search) > 1 Then
                    lae = Len(s_search)
                    sdummy = Mid$(s_search, 2, lae - 1)
                    sdummy2 = LTrim$(sdummy) + " "
                    If Mid$(s_search, 2, 1) <> " " Then
                        ' Both "M31" and "M 31" become "M 31 ", which is compared at eleven slots,
                        ' 225 to 385, 16 columns apart.
                        sdummy = "M " + RTrim$(Mid$(sdummy2, 1, lae)) + " "
                    Else
                        sdummy = RTrim$(s_search) + " "
                    End If
                    lae = Len(sdummy)

                    If Mid$(z225, 225, lae) = sdummy Or Mid$(z225, 241, lae) = sdummy Or Mid$(z225, 257, lae) = sdummy Or Mid$(z225, 273, lae) = sdummy Or Mid$(z225, 289, lae) = sdummy Or Mid$(z225, 305, lae) = sdummy Or Mid$(z225, 321, lae) = sdummy Or Mid$(z225, 337, lae) = sdummy Or Mid$(z225, 353, lae) = sdummy Or Mid$(z225, 369, lae) = sdummy Or Mid$(z225, 385, lae) = sdummy Then
                        searchkonv()
                        finddo()
                        GoTo searchfin
                    End If
                End If
                'pgc
                If Mid$(s_search, 1, 3) = "PGC" And Len(s_search) > 3 Then
                    lae = Len(s_search)
                    sdummy = Mid$(s_search, 4, lae - 3)
                    sdummy2 = LTrim$(sdummy) + " "
                    lae = Len(sdummy2)
                    lae2 = Len(z225)
                    ' One space is added when the record ends near column 217, so a PGC number at
                    ' the very end still has the trailing space the comparison needs.
                    If lae2 < 217 + lae Then
                        z225 = z225 + " "
                    End If
                    If Mid$(z225, 217, lae) = sdummy2 Then
                        searchkonv()
                        finddo()
                        GoTo searchfin
                    End If
                End If
                'sonstiges
                If Mid$(s_search, 1, 3) <> "PGC" And Mid$(s_search, 1, 3) <> "NGC" And Mid$(s_search, 1, 2) <> "IC" And Len(s_search) > 2 Then
                    sdummy = RTrim$(s_search)
                    sdummy2 = LTrim$(sdummy)
                    t1f = InStr(z225, sdummy2)
                    If t1f > 0 Then
                        searchkonv()
                        finddo()
                        GoTo searchfin
                    End If
                End If

            Next
            ' This line is reached only when no record matched. On a hit, finddo restores the
            ' cursor instead.
            StatusLbl1.Text = "Object not found, retry your entry, please"
            Cursor = System.Windows.Forms.Cursors.Default


searchfin:
        End If
    End Sub
    ''' <summary>
    ''' Fills RAz as HHMMSS from columns 65, 73 and 81, and Decz as a sign plus DDMMSS from columns
    ''' 89, 97, 105 and 113. A single digit is padded with a leading zero.
    ''' </summary>
    Private Sub searchkonv()
        RAz.Text = "      "
        sdummy2 = Trim(Mid$(z225, 65, 2))
        If Len(sdummy2) < 2 Then sdummy2 = "0" + sdummy2
        Mid$(RAz.Text, 1, 2) = sdummy2
        sdummy2 = Trim(Mid$(z225, 73, 2))
        If Len(sdummy2) < 2 Then sdummy2 = "0" + sdummy2
        Mid$(RAz.Text, 3, 2) = sdummy2
        sdummy2 = Trim(Mid$(z225, 81, 4))
        Dim seconds As Double = Val(sdummy2)
        ' Only whole seconds are kept: "7.5" gives "07" and "12.3" gives "12", so the fraction is
        ' dropped, not rounded.
        If seconds < 10 Then
            sdummy2 = Trim(Mid$(z225, 81, 1))
        Else
            sdummy2 = Trim(Mid$(z225, 81, 2))
        End If
        If Len(sdummy2) < 2 Then sdummy2 = "0" + sdummy2
        Mid$(RAz.Text, 5, 2) = sdummy2

        Decz.Text = "       "
        sdummy2 = Mid$(z225, 89, 1)
        Mid$(Decz.Text, 1, 1) = sdummy2
        sdummy2 = Trim(Mid$(z225, 97, 2))
        If Len(sdummy2) < 2 Then sdummy2 = "0" + sdummy2
        Mid$(Decz.Text, 2, 2) = sdummy2
        sdummy2 = Trim(Mid$(z225, 105, 2))
        If Len(sdummy2) < 2 Then sdummy2 = "0" + sdummy2
        Mid$(Decz.Text, 4, 2) = sdummy2
        sdummy2 = Trim(Mid$(z225, 113, 2))
        If Len(sdummy2) < 2 Then sdummy2 = "0" + sdummy2
        Mid$(Decz.Text, 6, 2) = sdummy2
    End Sub
    ''' <summary>
    ''' ListBox1 and ListBox3 are hidden and cleared before ninavorlage and Executesub run, so the
    ''' previous search's entries are removed first.
    ''' </summary>
    Private Sub finddo()
        ListBox1.Visible = False
        ListBox1.Items.Clear()
        ListBox3.Items.Clear()
        ListBox3.Visible = False
        ninavorlage()
        Executesub()
        Cursor = System.Windows.Forms.Cursors.Default
        Refresh()
    End Sub


End Class
