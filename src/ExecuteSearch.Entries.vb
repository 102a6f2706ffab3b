' Validates the search-entry text boxes on every keystroke and starts the execute-search run from
' the Execute button. Each TextChanged handler first clears the shared status label and turns it
' orange. It then runs its checks one after another, so the message from the last failing check is
' the one left showing, and focus goes back to the field. Checks compare text with string
' comparison, not numbers. Executeload runs the preparation routines in a fixed order and builds
' the JSON output name only when fehler stays 0.
Imports System.ServiceProcess
Imports System
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Partial Public Class ExecuteSearch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared across all instances of the form; right-trimmed and used as the prefix of the output
    ''' file name built in Executeload.
    ''' </summary>
    Private Shared ordnerplanning$
    ''' <summary>
    ''' Receives the composed JSON file name, which is then shown in the status label.
    ''' </summary>
    Private Shared ordnernina$
    Private Shared klicken$
    ''' <summary>
    ''' Holds today's date as eight digits (year, month, day) for the file name used when no object
    ''' label is set.
    ''' </summary>
    Private Shared vgldat$

    ''' <summary>
    ''' The event fires per keystroke, so a half-typed value already shows a message; the message
    ''' clears as soon as the text becomes valid.
    ''' </summary>
    Private Sub Overlap_TextChanged(sender As Object, e As EventArgs) Handles Overlap.TextChanged
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = System.Drawing.Color.Orange

        ' Only the first two characters are parsed, so with a longer entry the length message can
        ' stay even when those two digits are valid.
        str4 = Mid(Overlap.Text, 1, 2)
        If Len(Overlap.Text) > 2 Then
            StatusLbl1.Text = "maximal field length for Overlap = 2; reduce your entry, please"
            Overlap.Focus()
        End If
        ' TryParse returns False for empty text, so clearing the field shows the not-numeric
        ' message.
        If Int32.TryParse(str4, result) = 0 Then
            StatusLbl1.Text = "Overlap not numeric; change your entry, please"
            Overlap.Focus()
        Else
            ' The range check compares strings character by character, so "5" sorts before "50"
            ' and passes, "6" sorts after "50" and is rejected, and "06" passes.
            If Mid(Overlap.Text, 1, 2) < "00" Or Mid(Overlap.Text, 1, 2) > "50" Then
                StatusLbl1.Text = "Overlap: Values between 00 and 50 allowed; change your entry, please"
                Overlap.Focus()
            End If
        End If
    End Sub
    Private Sub Rowsx_TextChanged(sender As Object, e As EventArgs) Handles Rowsx.TextChanged
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = System.Drawing.Color.Orange

        str4 = Mid(Rowsx.Text, 1, 3)
        If Len(Rowsx.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Rows = 3; reduce your entry, please"
            Rowsx.Focus()
        End If
        If Int32.TryParse(str4, result) = 0 Then
            StatusLbl1.Text = "Rows not numeric; change your entry, please"
            Rowsx.Focus()
        Else
            ' With three-character strings, "001" to "010" admits only 1 to 10 when written with
            ' leading zeros; "5" compares above "010" and is rejected.
            If Mid(Rowsx.Text, 1, 3) < "001" Or Mid(Rowsx.Text, 1, 3) > "010" Then
                StatusLbl1.Text = "Rows: Values between 001 and 010 allowed; change your entry, please"
                Rowsx.Focus()
            End If
        End If
    End Sub
    Private Sub Columnsx_TextChanged(sender As Object, e As EventArgs) Handles Columnsx.TextChanged
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = System.Drawing.Color.Orange

        str4 = Mid(Columnsx.Text, 1, 3)
        If Len(Columnsx.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Columns = 3; reduce your entry, please"
            Columnsx.Focus()
        End If
        If Int32.TryParse(str4, result) = 0 Then
            StatusLbl1.Text = "Columns not numeric; change your entry, please"
            Columnsx.Focus()
        Else
            If Mid(Columnsx.Text, 1, 3) < "001" Or Mid(Columnsx.Text, 1, 3) > "010" Then
                StatusLbl1.Text = "Columns: Values between 001 and 010 allowed; change your entry, please"
                Columnsx.Focus()
            End If
        End If
    End Sub
    Private Sub RAx_TextChanged(sender As Object, e As EventArgs) Handles RAz.TextChanged
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = System.Drawing.Color.Orange

        ' The text is read as HHMMSS, and its full six characters must be numeric.
        str4 = Mid(RAz.Text, 1, 6)
        If Len(RAz.Text) <> 6 Then
            StatusLbl1.Text = "field length for R.A. = 6; reduce your entry, please"
            RAz.Focus()
        End If
        If Int32.TryParse(str4, result) = 0 Then
            StatusLbl1.Text = "R.A. not numeric; change your entry, please"
            RAz.Focus()
        Else
            ' Hour "24" passes this pair check, but the whole-string check below then rejects
            ' "240000" because it is greater than "235959".
            If Mid(RAz.Text, 1, 2) < "00" Or Mid(RAz.Text, 1, 2) > "24" Then
                StatusLbl1.Text = "R.A.: Values between 000000 and 235959 allowed; change your entry, please"
                RAz.Focus()
            End If
            If Mid(RAz.Text, 3, 2) < "00" Or Mid(RAz.Text, 3, 2) > "59" Then
                StatusLbl1.Text = "R.A.: Values between 000000 and 235959 allowed; change your entry, please"
                RAz.Focus()
            End If
            If Mid(RAz.Text, 5, 2) < "00" Or Mid(RAz.Text, 5, 2) > "59" Then
                StatusLbl1.Text = "R.A.: Values between 000000 and 235959 allowed; change your entry, please"
                RAz.Focus()
            End If
            ' Two-digit pairs above cannot exclude 24 hours with nonzero minutes or seconds, so
            ' the full text is compared against the upper limit.
            If Mid(RAz.Text, 1, 6) > "235959" Then
                StatusLbl1.Text = "R.A.: Values between 000000 and 235959 allowed; change your entry, please"
                RAz.Focus()
            End If
        End If
    End Sub
    Private Sub Decx_TextChanged(sender As Object, e As EventArgs) Handles Decz.TextChanged
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = System.Drawing.Color.Orange

        ' The sign must come first; the six characters after it are read as DDMMSS and validated
        ' like R.A.
        If Mid(Decz.Text, 1, 1) = "+" Or Mid(Decz.Text, 1, 1) = "-" Then
            str4 = Mid(Decz.Text, 2, 6)
            ' Seven characters means the sign plus six digits, for example "+453020".
            If Len(Decz.Text) <> 7 Then
                StatusLbl1.Text = "field length for Declination = 7; change your entry, please"
                Decz.Focus()
            End If
            If Int32.TryParse(str4, result) = 0 Then
                StatusLbl1.Text = "Declination not numeric; change your entry, please"
                Decz.Focus()
            Else
                If Mid(str4, 1, 2) < "00" Or Mid(str4, 1, 2) > "89" Then
                    StatusLbl1.Text = "Declination: Values between 000000 and 890000 allowed; change your entry, please"
                    Decz.Focus()
                End If
                If Mid(str4, 3, 2) < "00" Or Mid(str4, 3, 2) > "59" Then
                    StatusLbl1.Text = "Declination: Values between 000000 and 890000 allowed; change your entry, please"
                    Decz.Focus()
                End If
                If Mid(str4, 5, 2) < "00" Or Mid(str4, 5, 2) > "59" Then
                    StatusLbl1.Text = "Declination: Values between 000000 and 890000 allowed; change your entry, please"
                    Decz.Focus()
                End If
                ' At 89 degrees only minutes "00" are accepted, matching the upper bound 890000;
                ' the seconds pair is not tested again here.
                If Mid(str4, 1, 2) = "89" And Mid(str4, 3, 2) > "00" Then
                    StatusLbl1.Text = "Declination: Values between 000000 and 890000 allowed; change your entry, please"
                    Decz.Focus()
                End If
            End If
        Else
            StatusLbl1.Text = "Declination: Sign + or - allowed; change your entry, please"
            Decz.Focus()
        End If
    End Sub
    Private Sub Executestart_TextChanged(sender As Object, e As EventArgs) Handles Executestart.TextChanged
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = System.Drawing.Color.Orange

        ' The text is read as HHMM, for example "2130"; a three-character entry parses, but its
        ' minutes pair is then a single character.
        str4 = Mid(Executestart.Text, 1, 4)
        If Len(Executestart.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for execute start time = 4; reduce your entry, please"
            Executestart.Focus()
        End If
        If Len(Executestart.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for execute start time = 4; reduce your entry, please"
            Executestart.Focus()
        End If
        If Int32.TryParse(str4, result) = 0 Then
            StatusLbl1.Text = "execute start time not numeric; change your entry, please"
            Executestart.Focus()
        Else
            If Mid(Executestart.Text, 1, 2) < "00" Or Mid(Executestart.Text, 1, 2) > "23" Then
                StatusLbl1.Text = "execute start time: Hours between 00 and 23 allowed; change your entry, please"
                Executestart.Focus()
            End If
            ' For "2360" the minutes "60" compare above "59" and are rejected, while the hours
            ' "23" pass.
            If Mid(Executestart.Text, 3, 2) < "00" Or Mid(Executestart.Text, 3, 2) > "59" Then
                StatusLbl1.Text = "execute start time: Minutes between 00 and 59 allowed; change your entry, please"
                Executestart.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' No numeric parse is done here; the format is checked structurally as three digits, a point
    ''' and one digit, for example "012.5".
    ''' </summary>
    Private Sub Exptime_TextChanged(sender As Object, e As EventArgs) Handles exptime.TextChanged
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = System.Drawing.Color.Orange

        str4 = Mid(exptime.Text, 1, 5)
        If Len(exptime.Text) > 5 Then
            StatusLbl1.Text = "maximal field length for Exposure time = 5; reduce your entry, please"
            exptime.Focus()
        End If
        ' Together with the check above, this forces exactly five characters.
        If Len(exptime.Text) < 5 Then
            StatusLbl1.Text = "field length for Exposure time = 5; correct your entry, please"
            exptime.Focus()
        End If

        ' Mid returns an empty string when the text is shorter than four characters, so short
        ' entries also fail this check.
        If Mid(exptime.Text, 4, 1) <> "." Then
            StatusLbl1.Text = "Exposure time: Values between 000.1 and 999.9 allowed; change your entry, please"
            exptime.Focus()
        End If
        ' Letters compare above "999" and "9" in the next check, so "abc.5" is rejected there.
        If Mid(exptime.Text, 1, 3) < "000" Or Mid(exptime.Text, 5, 1) < "0" Then
            StatusLbl1.Text = "Exposure time: Values between 000.1 and 999.9 allowed; change your entry, please"
            exptime.Focus()
        End If
        If Mid(exptime.Text, 1, 3) > "999" Or Mid(exptime.Text, 5, 1) > "9" Then
            StatusLbl1.Text = "Exposure time: Values between 000.1 and 999.9 allowed; change your entry, please"
            exptime.Focus()
        End If
    End Sub
    Private Sub numimg_TextChanged(sender As Object, e As EventArgs) Handles numimg.TextChanged
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = System.Drawing.Color.Orange

        str4 = Mid(numimg.Text, 1, 3)
        If Len(numimg.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Number of images = 3; reduce your entry, please"
            numimg.Focus()
        End If
        If Int32.TryParse(str4, result) = 0 Then
            StatusLbl1.Text = "Number of images not numeric; change your entry, please"
            numimg.Focus()
        Else
            If Mid(numimg.Text, 1, 3) < "001" Or Mid(numimg.Text, 1, 3) > "999" Then
                StatusLbl1.Text = "Number of images: Values between 001 and 999 allowed; change your entry, please"
                numimg.Focus()
            End If
        End If
    End Sub
    Private Sub Vmaglx_TextChanged(sender As Object, e As EventArgs) Handles Vmaglx.TextChanged
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = System.Drawing.Color.Orange

        str4 = Mid(Vmaglx.Text, 1, 3)
        If Len(Vmaglx.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for weakest Vmag = 3; reduce your entry, please"
            Vmaglx.Focus()
        End If
        If Int32.TryParse(str4, result) = 0 Then
            StatusLbl1.Text = "weakest Vmag not numeric; change your entry, please"
            Vmaglx.Focus()
        Else
            ' Accepted values run from "070" to "200" as three-digit strings; an entry such as
            ' "15" compares below "070" and is rejected.
            If Mid(Vmaglx.Text, 1, 3) < "070" Or Mid(Vmaglx.Text, 1, 3) > "200" Then
                StatusLbl1.Text = "weakest Vmag: Values between 070 and 200 allowed; change your entry, please"
                Vmaglx.Focus()
            End If
        End If
    End Sub
    Private Sub But_Execute_Click(sender As Object, e As EventArgs) Handles But_Execute.Click
        Executeload()
    End Sub
    ''' <summary>
    ''' Runs the pipeline: clears the result lists, resets klicken, then calls ninavorlage and
    ''' Executesub in that order. Only when fehler is 0 afterwards does it call Executeorch and
    ''' report the file name.
    ''' </summary>
    Private Sub Executeload()
        ' Both lists are emptied and hidden before the run, so results from an earlier run do not
        ' stay visible if this run stops early.
        ListBox1.Items.Clear()
        ListBox1.Visible = False
        ListBox3.Items.Clear()
        ListBox3.Visible = False
        klicken = " "
        ninavorlage()
        Executesub()
        ' fehler is read after Executesub returns; any nonzero value skips Executeorch and leaves
        ' the status label as the earlier steps set it.
        If fehler = 0 Then
            Executeorch()
            SerialB = Date.Today
            vgldat = Format(SerialB, "yyyyMMdd")
            ' An object label gives the name prefix + "_EP_" + trimmed object name +
            ' "_JSON-NeoSearch.json". Without one, the name uses "_ES_" and the date stamp, so
            ' runs on the same day produce the same name.
            If Lbl_objekt.Text <> "" Then
                ordnernina = RTrim(ordnerplanning) & "_EP_" & Trim(Lbl_objekt.Text) & "_JSON-NeoSearch.json"
            Else
                ordnernina = RTrim(ordnerplanning) & "_ES_" & vgldat & "_JSON-NeoSearch.json"
            End If
            StatusLbl1.Text = "Execute Search XML and JSON stored in the planning folder like: " & ordnernina
        End If
    End Sub
End Class
