' Turns packed minor-planet and comet designations into readable names, with one button handler
' that opens a help page. Objektname is the entry point: it sends numbered objects to
' Konvertieren2 and provisional designations through Konvnummer. Konvertieren2 decodes three forms
' of number: leading zeros, a letter prefix and a tilde form. For the tilde form it calls
' tildekonvA and tildekonvaz to turn single characters into base-62 digit values. These routines
' pass data through shared class-level fields (numneo, obj, sdummy, tilde, tilden, nummer) rather
' than parameters, so each caller must set those fields before a call and read its results from
' them afterwards.
Imports System.Drawing.Printing
Imports WinSCP

Partial Public Class Monthly
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the five-character numneo and rewrites the start of obj in place. It expects obj to
    ''' already hold numneo with padding, as Objektname sets it, because a plain five-digit number
    ''' such as "12345" matches no branch and is left exactly as set.
    ''' </summary>
    Private Shared Sub Konvertieren2()

        ' Tests the longest run of zeros first, so "0029P" falls to the "00" branch and becomes
        ' "29P" padded with spaces to six characters. The order matters because "0000x" also
        ' starts with "00".
        If Mid(numneo, 1, 4) = "0000" Then
            sdummy = Mid(numneo, 5, 1)
            Mid(obj, 1, 6) = sdummy & "     "
        ElseIf Mid(numneo, 1, 3) = "000" Then
            sdummy = Mid(numneo, 4, 2)
            Mid(obj, 1, 6) = sdummy & "    "
        ElseIf Mid(numneo, 1, 2) = "00" Then
            sdummy = Mid(numneo, 3, 3)
            Mid(obj, 1, 6) = sdummy & "   "
        ElseIf Mid(numneo, 1, 1) = "0" Then
            sdummy = Mid(numneo, 2, 4)
            Mid(obj, 1, 6) = sdummy & "  "
        End If
        ' Reloaded with the last four characters for the letter-prefix lines below; after a zero
        ' branch it is not read again.
        sdummy = Mid(numneo, 2, 4)

        ' A leading letter stands for two digits, from A=10 through z=61, so "A0345" becomes
        ' "100345". Only one of these lines can match, since each tests a different first
        ' character.
        If Mid(numneo, 1, 1) = "A" Then Mid(obj, 1, 6) = "10" & sdummy
        If Mid(numneo, 1, 1) = "B" Then Mid(obj, 1, 6) = "11" & sdummy
        If Mid(numneo, 1, 1) = "C" Then Mid(obj, 1, 6) = "12" & sdummy
        If Mid(numneo, 1, 1) = "D" Then Mid(obj, 1, 6) = "13" & sdummy
        If Mid(numneo, 1, 1) = "E" Then Mid(obj, 1, 6) = "14" & sdummy
        If Mid(numneo, 1, 1) = "F" Then Mid(obj, 1, 6) = "15" & sdummy
        If Mid(numneo, 1, 1) = "G" Then Mid(obj, 1, 6) = "16" & sdummy
        If Mid(numneo, 1, 1) = "H" Then Mid(obj, 1, 6) = "17" & sdummy
        If Mid(numneo, 1, 1) = "I" Then Mid(obj, 1, 6) = "18" & sdummy
        If Mid(numneo, 1, 1) = "J" Then Mid(obj, 1, 6) = "19" & sdummy
        If Mid(numneo, 1, 1) = "K" Then Mid(obj, 1, 6) = "20" & sdummy
        If Mid(numneo, 1, 1) = "L" Then Mid(obj, 1, 6) = "21" & sdummy
        If Mid(numneo, 1, 1) = "M" Then Mid(obj, 1, 6) = "22" & sdummy
        If Mid(numneo, 1, 1) = "N" Then Mid(obj, 1, 6) = "23" & sdummy
        If Mid(numneo, 1, 1) = "O" Then Mid(obj, 1, 6) = "24" & sdummy
        If Mid(numneo, 1, 1) = "P" Then Mid(obj, 1, 6) = "25" & sdummy
        If Mid(numneo, 1, 1) = "Q" Then Mid(obj, 1, 6) = "26" & sdummy
        If Mid(numneo, 1, 1) = "R" Then Mid(obj, 1, 6) = "27" & sdummy
        If Mid(numneo, 1, 1) = "S" Then Mid(obj, 1, 6) = "28" & sdummy
        If Mid(numneo, 1, 1) = "T" Then Mid(obj, 1, 6) = "29" & sdummy
        If Mid(numneo, 1, 1) = "U" Then Mid(obj, 1, 6) = "30" & sdummy
        If Mid(numneo, 1, 1) = "V" Then Mid(obj, 1, 6) = "31" & sdummy
        If Mid(numneo, 1, 1) = "W" Then Mid(obj, 1, 6) = "32" & sdummy
        If Mid(numneo, 1, 1) = "X" Then Mid(obj, 1, 6) = "33" & sdummy
        If Mid(numneo, 1, 1) = "Y" Then Mid(obj, 1, 6) = "34" & sdummy
        If Mid(numneo, 1, 1) = "Z" Then Mid(obj, 1, 6) = "35" & sdummy
        If Mid(numneo, 1, 1) = "a" Then Mid(obj, 1, 6) = "36" & sdummy
        If Mid(numneo, 1, 1) = "b" Then Mid(obj, 1, 6) = "37" & sdummy
        If Mid(numneo, 1, 1) = "c" Then Mid(obj, 1, 6) = "38" & sdummy
        If Mid(numneo, 1, 1) = "d" Then Mid(obj, 1, 6) = "39" & sdummy
        If Mid(numneo, 1, 1) = "e" Then Mid(obj, 1, 6) = "40" & sdummy
        If Mid(numneo, 1, 1) = "f" Then Mid(obj, 1, 6) = "41" & sdummy
        If Mid(numneo, 1, 1) = "g" Then Mid(obj, 1, 6) = "42" & sdummy
        If Mid(numneo, 1, 1) = "h" Then Mid(obj, 1, 6) = "43" & sdummy
        If Mid(numneo, 1, 1) = "i" Then Mid(obj, 1, 6) = "44" & sdummy
        If Mid(numneo, 1, 1) = "j" Then Mid(obj, 1, 6) = "45" & sdummy
        If Mid(numneo, 1, 1) = "k" Then Mid(obj, 1, 6) = "46" & sdummy
        If Mid(numneo, 1, 1) = "l" Then Mid(obj, 1, 6) = "47" & sdummy
        If Mid(numneo, 1, 1) = "m" Then Mid(obj, 1, 6) = "48" & sdummy
        If Mid(numneo, 1, 1) = "n" Then Mid(obj, 1, 6) = "49" & sdummy
        If Mid(numneo, 1, 1) = "o" Then Mid(obj, 1, 6) = "50" & sdummy
        If Mid(numneo, 1, 1) = "p" Then Mid(obj, 1, 6) = "51" & sdummy
        If Mid(numneo, 1, 1) = "q" Then Mid(obj, 1, 6) = "52" & sdummy
        If Mid(numneo, 1, 1) = "r" Then Mid(obj, 1, 6) = "53" & sdummy
        If Mid(numneo, 1, 1) = "s" Then Mid(obj, 1, 6) = "54" & sdummy
        If Mid(numneo, 1, 1) = "t" Then Mid(obj, 1, 6) = "55" & sdummy
        If Mid(numneo, 1, 1) = "u" Then Mid(obj, 1, 6) = "56" & sdummy
        If Mid(numneo, 1, 1) = "v" Then Mid(obj, 1, 6) = "57" & sdummy
        If Mid(numneo, 1, 1) = "w" Then Mid(obj, 1, 6) = "58" & sdummy
        If Mid(numneo, 1, 1) = "x" Then Mid(obj, 1, 6) = "59" & sdummy
        If Mid(numneo, 1, 1) = "y" Then Mid(obj, 1, 6) = "60" & sdummy
        If Mid(numneo, 1, 1) = "z" Then Mid(obj, 1, 6) = "61" & sdummy

        ' In the tilde form, the four characters after "~" are base-62 digits, where 0-9, A-Z and
        ' a-z give the values 0 through 61.
        If Mid(numneo, 1, 1) = "~" Then
            tilde1 = Mid(numneo, 2, 1)
            tilde2 = Mid(numneo, 3, 1)
            tilde3 = Mid(numneo, 4, 1)
            tilde4 = Mid(numneo, 5, 1)

            ' Each character is sorted by range: digits go through Val, capitals through
            ' tildekonvA and lowercase letters through tildekonvaz. The shared fields tilde and
            ' tilden carry the character in and the value out.
            If tilde1 >= "0" And tilde1 <= "9" Then
                tilde1n = CInt(Val(tilde1))
            End If

            If tilde1 >= "A" And tilde1 <= "Z" Then
                tilde = tilde1
                Call tildekonvA()
                tilde1n = tilden
            End If

            If tilde1 >= "a" And tilde1 <= "z" Then
                tilde = tilde1
                Call tildekonvaz()
                tilde1n = tilden
            End If

            If tilde2 >= "0" And tilde2 <= "9" Then
                tilde2n = CInt(Val(tilde2))
            End If

            If tilde2 >= "A" And tilde2 <= "Z" Then
                tilde = tilde2
                Call tildekonvA()
                tilde2n = tilden
            End If

            If tilde2 >= "a" And tilde2 <= "z" Then
                tilde = tilde2
                Call tildekonvaz()
                tilde2n = tilden
            End If

            If tilde3 >= "0" And tilde3 <= "9" Then
                tilde3n = CInt(Val(tilde3))
            End If

            If tilde3 >= "A" And tilde3 <= "Z" Then
                tilde = tilde3
                Call tildekonvA()
                tilde3n = tilden
            End If

            If tilde3 >= "a" And tilde3 <= "z" Then
                tilde = tilde3
                Call tildekonvaz()
                tilde3n = tilden
            End If

            If tilde4 >= "0" And tilde4 <= "9" Then
                tilde4n = CInt(Val(tilde4))
            End If

            If tilde4 >= "A" And tilde4 <= "Z" Then
                tilde = tilde4
                Call tildekonvA()
                tilde4n = tilden
            End If

            If tilde4 >= "a" And tilde4 <= "z" Then
                tilde = tilde4
                Call tildekonvaz()
                tilde4n = tilden
            End If

            ' The weights are powers of 62 (238328 = 62^3, 3844 = 62^2) added to an offset of
            ' 620000. For example, "~0AbC" gives 620000 + 0 + 10*3844 + 37*62 + 12 = 660746.
            objnum = 620000.0 + (tilde1n * 238328.0) + (tilde2n * 3844.0) + (tilde3n * 62.0) + (tilde4n * 1.0)
            ' Str puts a leading space before a positive number, and Trim removes it, so laenge
            ' counts only the digits.
            sdummy2 = Trim(Str(objnum))
            laenge = Len(sdummy2)
            ' Overwrites the start of obj with the digits. The eight characters set by Objektname
            ' are enough for the largest value, 620000 + 61*242235 = 15396335.
            Mid(obj, 1, laenge) = sdummy2

        End If


    End Sub

    ''' <summary>
    ''' The MPC's packed designation (columns 1-12 of an observation) as it is written out: a
    ''' number through Konvertieren2 ("01566" 1566, "0029P" 29P, "~0AbC" 660746), a provisional
    ''' designation with its century and cycle through Konvnummer ("K24J01A" 2024 JA1, "CK24A010"
    ''' C/2024 A1).
    ''' </summary>
    Friend Shared Function Objektname(packed As String) As String
        ' Blank columns 6-12 mean a numbered object whose number sits in columns 1-5.
        If Trim(Mid(packed, 6, 7)) = "" Then
            numneo = Mid(packed, 1, 5)
            ' Padding to eight characters gives Konvertieren2 room to write its result, and it
            ' lets all-digit numbers pass through unchanged. Trim then drops the padding.
            obj = numneo & "   "
            Konvertieren2()
            Return Trim(obj)
        End If
        ' Columns 6-7 hold the century part. Konvnummer rewrites the shared nummer field, which is
        ' then read back.
        nummer = Mid(packed, 6, 2)
        Konvnummer()
        ' jahr must be built before the second Konvnummer call, because that call reuses nummer
        ' for the cycle count in columns 10-11.
        Dim jahr = nummer & Mid(packed, 8, 1)
        nummer = Mid(packed, 10, 2)
        Konvnummer()
        ' A nonblank column 5 marks a comet-style designation. The result is that prefix, a slash,
        ' the year, then the letter from column 9 and the count, with column 12 left out:
        ' "CK24A010" gives "C/2024 A1".
        If Mid(packed, 5, 1) <> " " Then Return Mid(packed, 5, 1) & "/" & jahr & " " & Mid(packed, 9, 1) & RTrim(nummer)
        ' Otherwise the letter from column 9 is followed by the letter from column 12 and then the
        ' cycle count, so "K24J01A" gives "2024 JA1".
        Return jahr & " " & Mid(packed, 9, 1) & Mid(packed, 12, 1) & RTrim(nummer)
    End Function

    ''' <summary>
    ''' Maps one capital letter in the shared tilde field to a value from 10 to 35 in tilden, so "K"
    ''' gives 20. Any other character leaves tilden unchanged, which is why callers check the range
    ''' first.
    ''' </summary>
    Private Shared Sub tildekonvA()

        If tilde = "A" Then tilden = 10
        If tilde = "B" Then tilden = 11
        If tilde = "C" Then tilden = 12
        If tilde = "D" Then tilden = 13
        If tilde = "E" Then tilden = 14
        If tilde = "F" Then tilden = 15
        If tilde = "G" Then tilden = 16
        If tilde = "H" Then tilden = 17
        If tilde = "I" Then tilden = 18
        If tilde = "J" Then tilden = 19
        If tilde = "K" Then tilden = 20
        If tilde = "L" Then tilden = 21
        If tilde = "M" Then tilden = 22
        If tilde = "N" Then tilden = 23
        If tilde = "O" Then tilden = 24
        If tilde = "P" Then tilden = 25
        If tilde = "Q" Then tilden = 26
        If tilde = "R" Then tilden = 27
        If tilde = "S" Then tilden = 28
        If tilde = "T" Then tilden = 29
        If tilde = "U" Then tilden = 30
        If tilde = "V" Then tilden = 31
        If tilde = "W" Then tilden = 32
        If tilde = "X" Then tilden = 33
        If tilde = "Y" Then tilden = 34
        If tilde = "Z" Then tilden = 35

    End Sub

    ''' <summary>
    ''' Does the same for lowercase letters, continuing after the capitals: "a" gives 36 and "z"
    ''' gives 61.
    ''' </summary>
    Private Shared Sub tildekonvaz()

        If tilde = "a" Then tilden = 36
        If tilde = "b" Then tilden = 37
        If tilde = "c" Then tilden = 38
        If tilde = "d" Then tilden = 39
        If tilde = "e" Then tilden = 40
        If tilde = "f" Then tilden = 41
        If tilde = "g" Then tilden = 42
        If tilde = "h" Then tilden = 43
        If tilde = "i" Then tilden = 44
        If tilde = "j" Then tilden = 45
        If tilde = "k" Then tilden = 46
        If tilde = "l" Then tilden = 47
        If tilde = "m" Then tilden = 48
        If tilde = "n" Then tilden = 49
        If tilde = "o" Then tilden = 50
        If tilde = "p" Then tilden = 51
        If tilde = "q" Then tilden = 52
        If tilde = "r" Then tilden = 53
        If tilde = "s" Then tilden = 54
        If tilde = "t" Then tilden = 55
        If tilde = "u" Then tilden = 56
        If tilde = "v" Then tilden = 57
        If tilde = "w" Then tilden = 58
        If tilde = "x" Then tilden = 59
        If tilde = "y" Then tilden = 60
        If tilde = "z" Then tilden = 61

    End Sub

    ''' <summary>
    ''' Opens the statistics explanations page through Help.ShowHelp, with the label as the parent
    ''' control.
    ''' </summary>
    Private Sub But_explanations_Click(sender As Object, e As EventArgs) Handles But_explanations.Click
        Help.ShowHelp(Lbl_explanations, "https://www.observatory.example/neoplanner_statistics.htm")
    End Sub

End Class
