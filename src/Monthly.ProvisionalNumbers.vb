' Part of the Monthly form that rewrites a short code held in the shared field nummer into a
' space-padded, three-character form, working entirely through shared fields rather than
' parameters or return values. A caller puts the code into nummer, calls Konvnummer, then reads
' the rewritten nummer; the helper fields sdummy and stelle1 are overwritten along the way.
Partial Public Class Monthly
    Inherits Form

    ''' <summary>
    ''' Rewrites nummer in place. A digit code loses its leading zero and is padded with spaces. A
    ''' leading letter is replaced by a two-digit number followed by the code's second character: A
    ''' to Z become 10 to 35, and a to z become 36 to 61.
    ''' </summary>
    Private Shared Sub Konvnummer()
        ' This is a string comparison, not a numeric one: "00" and codes starting with a letter
        ' fall to the Else branch.
        If nummer > "00" And nummer <= "99" Then
            ' For example, "07" becomes "7  " and "42" becomes "42 ". A one-character input such
            ' as "5" also passes the test above and comes out as "5 ", only two characters long.
            If Mid(nummer, 1, 1) = "0" Then
                nummer = Mid(nummer, 2, 1) & "  "
            Else
                nummer = Mid(nummer, 1, 2) & " "
            End If
        Else
            ' The second character is saved before nummer is cleared; on a one-character input it
            ' is an empty string.
            sdummy = Mid(nummer, 2, 1)
            stelle1 = Mid(nummer, 1, 1)
            ' Starting from three spaces fixes the length at three, because the Mid statements
            ' below overwrite characters without growing the string. If the first character
            ' matches none of the letters, nummer stays as three spaces, as with "00".
            nummer = "   "
            ' Every test reads the same saved first character. Example: "B3" writes "11" & "3", so
            ' nummer becomes "113". With an empty sdummy, only two characters are written, leaving
            ' "10 " for "A".
            If Mid(stelle1, 1, 1) = "A" Then Mid(nummer, 1, 3) = "10" & sdummy
            If Mid(stelle1, 1, 1) = "B" Then Mid(nummer, 1, 3) = "11" & sdummy
            If Mid(stelle1, 1, 1) = "C" Then Mid(nummer, 1, 3) = "12" & sdummy
            If Mid(stelle1, 1, 1) = "D" Then Mid(nummer, 1, 3) = "13" & sdummy
            If Mid(stelle1, 1, 1) = "E" Then Mid(nummer, 1, 3) = "14" & sdummy
            If Mid(stelle1, 1, 1) = "F" Then Mid(nummer, 1, 3) = "15" & sdummy
            If Mid(stelle1, 1, 1) = "G" Then Mid(nummer, 1, 3) = "16" & sdummy
            If Mid(stelle1, 1, 1) = "H" Then Mid(nummer, 1, 3) = "17" & sdummy
            If Mid(stelle1, 1, 1) = "I" Then Mid(nummer, 1, 3) = "18" & sdummy
            If Mid(stelle1, 1, 1) = "J" Then Mid(nummer, 1, 3) = "19" & sdummy
            If Mid(stelle1, 1, 1) = "K" Then Mid(nummer, 1, 3) = "20" & sdummy
            If Mid(stelle1, 1, 1) = "L" Then Mid(nummer, 1, 3) = "21" & sdummy
            If Mid(stelle1, 1, 1) = "M" Then Mid(nummer, 1, 3) = "22" & sdummy
            If Mid(stelle1, 1, 1) = "N" Then Mid(nummer, 1, 3) = "23" & sdummy
            If Mid(stelle1, 1, 1) = "O" Then Mid(nummer, 1, 3) = "24" & sdummy
            If Mid(stelle1, 1, 1) = "P" Then Mid(nummer, 1, 3) = "25" & sdummy
            If Mid(stelle1, 1, 1) = "Q" Then Mid(nummer, 1, 3) = "26" & sdummy
            If Mid(stelle1, 1, 1) = "R" Then Mid(nummer, 1, 3) = "27" & sdummy
            If Mid(stelle1, 1, 1) = "S" Then Mid(nummer, 1, 3) = "28" & sdummy
            If Mid(stelle1, 1, 1) = "T" Then Mid(nummer, 1, 3) = "29" & sdummy
            If Mid(stelle1, 1, 1) = "U" Then Mid(nummer, 1, 3) = "30" & sdummy
            If Mid(stelle1, 1, 1) = "V" Then Mid(nummer, 1, 3) = "31" & sdummy
            If Mid(stelle1, 1, 1) = "W" Then Mid(nummer, 1, 3) = "32" & sdummy
            If Mid(stelle1, 1, 1) = "X" Then Mid(nummer, 1, 3) = "33" & sdummy
            If Mid(stelle1, 1, 1) = "Y" Then Mid(nummer, 1, 3) = "34" & sdummy
            If Mid(stelle1, 1, 1) = "Z" Then Mid(nummer, 1, 3) = "35" & sdummy
            ' Lower-case letters continue the count after Z, so "a7" becomes "367".
            If Mid(stelle1, 1, 1) = "a" Then Mid(nummer, 1, 3) = "36" & sdummy
            If Mid(stelle1, 1, 1) = "b" Then Mid(nummer, 1, 3) = "37" & sdummy
            If Mid(stelle1, 1, 1) = "c" Then Mid(nummer, 1, 3) = "38" & sdummy
            If Mid(stelle1, 1, 1) = "d" Then Mid(nummer, 1, 3) = "39" & sdummy
            If Mid(stelle1, 1, 1) = "e" Then Mid(nummer, 1, 3) = "40" & sdummy
            If Mid(stelle1, 1, 1) = "f" Then Mid(nummer, 1, 3) = "41" & sdummy
            If Mid(stelle1, 1, 1) = "g" Then Mid(nummer, 1, 3) = "42" & sdummy
            If Mid(stelle1, 1, 1) = "h" Then Mid(nummer, 1, 3) = "43" & sdummy
            If Mid(stelle1, 1, 1) = "i" Then Mid(nummer, 1, 3) = "44" & sdummy
            If Mid(stelle1, 1, 1) = "j" Then Mid(nummer, 1, 3) = "45" & sdummy
            If Mid(stelle1, 1, 1) = "k" Then Mid(nummer, 1, 3) = "46" & sdummy
            If Mid(stelle1, 1, 1) = "l" Then Mid(nummer, 1, 3) = "47" & sdummy
            If Mid(stelle1, 1, 1) = "m" Then Mid(nummer, 1, 3) = "48" & sdummy
            If Mid(stelle1, 1, 1) = "n" Then Mid(nummer, 1, 3) = "49" & sdummy
            If Mid(stelle1, 1, 1) = "o" Then Mid(nummer, 1, 3) = "50" & sdummy
            If Mid(stelle1, 1, 1) = "p" Then Mid(nummer, 1, 3) = "51" & sdummy
            If Mid(stelle1, 1, 1) = "q" Then Mid(nummer, 1, 3) = "52" & sdummy
            If Mid(stelle1, 1, 1) = "r" Then Mid(nummer, 1, 3) = "53" & sdummy
            If Mid(stelle1, 1, 1) = "s" Then Mid(nummer, 1, 3) = "54" & sdummy
            If Mid(stelle1, 1, 1) = "t" Then Mid(nummer, 1, 3) = "55" & sdummy
            If Mid(stelle1, 1, 1) = "u" Then Mid(nummer, 1, 3) = "56" & sdummy
            If Mid(stelle1, 1, 1) = "v" Then Mid(nummer, 1, 3) = "57" & sdummy
            If Mid(stelle1, 1, 1) = "w" Then Mid(nummer, 1, 3) = "58" & sdummy
            If Mid(stelle1, 1, 1) = "x" Then Mid(nummer, 1, 3) = "59" & sdummy
            If Mid(stelle1, 1, 1) = "y" Then Mid(nummer, 1, 3) = "60" & sdummy
            ' z is the last letter case and gives 61 followed by the second character, e.g. "z0"
            ' becomes "610".
            If Mid(stelle1, 1, 1) = "z" Then Mid(nummer, 1, 3) = "61" & sdummy
        End If
    End Sub
End Class
