' Validates six one-character entry boxes: two for Solve and Sync and four for Autofocus. Each box
' has its own TextChanged handler, and all of them follow the same pattern. On every change the
' handler resets StatusLbl1, then checks the entry's length, whether its first character is
' numeric, and whether that character is between 0 and 5. The message from the last failing check
' is the one left in the label. The form fields str3 and result serve as shared scratch values for
' all handlers.
Imports WinSCP
Imports System.Windows.Forms.DataVisualization.Charting
Imports Newtonsoft.Json

Partial Public Class NINA
    Inherits System.Windows.Forms.Form

    Private Sub Solve3_TextChanged(sender As Object, e As EventArgs) Handles Solve3.TextChanged
        ' Clearing the label first means a valid entry leaves it empty, so an earlier error
        ' message does not linger after the user corrects the box.
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        ' Only the first character is tested below; Mid returns an empty string for an empty box,
        ' so clearing the box ends with the not-numeric message.
        str3 = (Mid(Solve3.Text, 1, 1))
        ' This message can be overwritten by the later checks, so "35" keeps the length message
        ' while "a5" shows not-numeric instead.
        If Len(Solve3.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for >Solve and Sync<  = 1; reduce your entry, please"
            Solve3.Focus()
        Else
        End If
        ' TryParse on a single character succeeds only for a digit; this handler does not read the
        ' parsed value in result afterwards.
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = ">Solve and Sync< not numeric; change your entry, please"
            Solve3.Focus()
        Else
            ' The first character is a digit here, so this string comparison acts as a digit
            ' comparison: "7" sorts after "5" and is rejected, while "0" through "5" pass.
            If Mid(Solve3.Text, 1, 1) < "0" Or Mid(Solve3.Text, 1, 1) > "5" Then
                StatusLbl1.Text = ">Solve and Sync<: Values between 0 and 5 allowed; change your entry, please"
                Solve3.Focus()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same checks as for Solve3, with identical messages, so the status text does not say which of
    ''' the two boxes failed.
    ''' </summary>
    Private Sub Solve4_TextChanged(sender As Object, e As EventArgs) Handles Solve4.TextChanged

        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str3 = (Mid(Solve4.Text, 1, 1))
        If Len(Solve4.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for >Solve and Sync<  = 1; reduce your entry, please"
            Solve4.Focus()
        Else
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = ">Solve and Sync< not numeric; change your entry, please"
            Solve4.Focus()
        Else
            If Mid(Solve4.Text, 1, 1) < "0" Or Mid(Solve4.Text, 1, 1) > "5" Then
                StatusLbl1.Text = ">Solve and Sync<: Values between 0 and 5 allowed; change your entry, please"
                Solve4.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Autofocus1 to Autofocus4 follow the Solve pattern with their own field name in the messages.
    ''' </summary>
    Private Sub Autofokus1_TextChanged(sender As Object, e As EventArgs) Handles Autofocus1.TextChanged
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str3 = (Mid(Autofocus1.Text, 1, 1))
        If Len(Autofocus1.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for >Autofokus<  = 1; reduce your entry, please"
            Autofocus1.Focus()
        Else
        End If
        ' For example, "" or "x" fails here, while "4" goes on to the range check and leaves the
        ' label empty.
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = ">Autofocus< not numeric; change your entry, please"
            Autofocus1.Focus()
        Else
            If Mid(Autofocus1.Text, 1, 1) < "0" Or Mid(Autofocus1.Text, 1, 1) > "5" Then
                StatusLbl1.Text = ">Autofocus<: Values between 0 and 5 allowed; change your entry, please"
                Autofocus1.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' All handlers write to the one StatusLbl1, so it reflects only the box changed most recently.
    ''' </summary>
    Private Sub Autofokus2_TextChanged(sender As Object, e As EventArgs) Handles Autofocus2.TextChanged
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str3 = (Mid(Autofocus2.Text, 1, 1))
        If Len(Autofocus2.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for >Autofokus<  = 1; reduce your entry, please"
            Autofocus2.Focus()
        Else
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = ">Autofocus< not numeric; change your entry, please"
            Autofocus2.Focus()
        Else
            If Mid(Autofocus2.Text, 1, 1) < "0" Or Mid(Autofocus2.Text, 1, 1) > "5" Then
                StatusLbl1.Text = ">Autofocus<: Values between 0 and 5 allowed; change your entry, please"
                Autofocus2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focus is returned to this box on each failure, keeping the cursor in the field that needs
    ''' correcting.
    ''' </summary>
    Private Sub Autofokus3_TextChanged(sender As Object, e As EventArgs) Handles Autofocus3.TextChanged
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str3 = (Mid(Autofocus3.Text, 1, 1))
        If Len(Autofocus3.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for >Autofokus<  = 1; reduce your entry, please"
            Autofocus3.Focus()
        Else
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = ">Autofocus< not numeric; change your entry, please"
            Autofocus3.Focus()
        Else
            If Mid(Autofocus3.Text, 1, 1) < "0" Or Mid(Autofocus3.Text, 1, 1) > "5" Then
                StatusLbl1.Text = ">Autofocus<: Values between 0 and 5 allowed; change your entry, please"
                Autofocus3.Focus()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Like the other handlers, this one does not block or undo the text; it only reports the
    ''' problem in the status label.
    ''' </summary>
    Private Sub Autofokus4_TextChanged(sender As Object, e As EventArgs) Handles Autofocus4.TextChanged
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str3 = (Mid(Autofocus4.Text, 1, 1))
        If Len(Autofocus4.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for >Autofokus<  = 1; reduce your entry, please"
            Autofocus4.Focus()
        Else
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = ">Autofocus< not numeric; change your entry, please"
            Autofocus4.Focus()
        Else
            If Mid(Autofocus4.Text, 1, 1) < "0" Or Mid(Autofocus4.Text, 1, 1) > "5" Then
                StatusLbl1.Text = ">Autofocus<: Values between 0 and 5 allowed; change your entry, please"
                Autofocus4.Focus()
            End If
        End If

    End Sub

End Class
