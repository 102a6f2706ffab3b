' Saves a snapshot of the observatory statistics shown in the form when the print button is
' clicked. One timestamp string names three archive files in ordnerarchiv: a JPEG screenshot of
' the active form, a space-separated text dump of the ListView and a CSV of the same rows. While
' the CSV is built, rows whose observatory column matches s_obsactiv are also collected, prefixed
' with year and month. Those rows go to a separate file in ordner7 whose name follows the period
' chosen by datselect ("M" or "J").
Partial Public Class Monthly
    Inherits System.Windows.Forms.Form

    Private Sub But_Print_Click(sender As Object, e As EventArgs) Handles But_Print.Click
        Cursor = Cursors.WaitCursor
        SerialB = Date.Now
        ' The same timestamp names the .jpg, .txt and .csv files so they can be matched up later.
        vgldat4 = Format(SerialB, "yyyy-MM-dd-HH-mm-ss")
        If datselect = "M" Then vgldatJJ = Trim(jahrs) : vgldatMM = monats
        ' For a yearly selection the month field is two spaces, so the selected-rows output still
        ' has a month column.
        If datselect = "J" Then vgldatJJ = Trim(jahrs) : vgldatMM = "  "

        ' save screenshot
        Dim frm = Form.ActiveForm
        ' Captures whatever form is active, at its full outer size.
        Using bmp As New Bitmap(frm.Width, frm.Height)
            frm.DrawToBitmap(bmp, New Drawing.Rectangle(0, 0, bmp.Width, bmp.Height))
            bmp.Save(ordnerarchiv & "Monthly_" & Trim(vgldat4) & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using

        str1 = ""                                                    'ListView text save
        For Each item As ListViewItem In ListView.Items
            ' Reads subitems 0 to 15, so every row needs at least 16 subitems.
            For el = 0 To 15                                         '15 Pos +1
                If el = 0 Then
                    ' Pads the first column on the left: "42" becomes "  42" and "123" becomes "
                    ' 123", while a one-character value gets only three characters.
                    If Len(item.SubItems(el).Text) < 3 Then
                        str1 = str1 & "  " & item.SubItems(el).Text & " "
                    ElseIf Len(item.SubItems(el).Text) < 4 Then
                        str1 = str1 & " " & item.SubItems(el).Text & " "
                    Else
                        str1 = str1 & item.SubItems(el).Text & " "
                    End If
                Else
                    str1 = str1 & item.SubItems(el).Text & " "
                End If
            Next
            str1 = str1 & vbNewLine
        Next
        System.IO.File.WriteAllText(ordnerarchiv & "Monthly_" & Trim(vgldat4) & ".txt", str1)
        StatusLbl1.Text = "Monthly Hardcopy saved to: " & ordnerarchiv & "Monthly_" & Trim(vgldat4) & ".jpg + .txt"

        Dim str2, s8, s9 As String
        s8 = " " : s9 = " "
        text1 = "#,Observatory,Country,Discoveries,all MPEC observations,all MPEC Objects,NEO MPEC observations,NEO MPEC objects,comet MPEC observations,"
        text1 &= "comet MPEC objects,NEO observations,NEO objects,comet observations,comet objects, all observations,all objects"
        text1 &= vbNewLine

        str2 = "Year,Month,#,Observatory,Country,Discoveries,all MPEC observations,all MPEC Objects,NEO MPEC observations,NEO MPEC objects,comet MPEC observations,"
        str2 &= "comet MPEC objects,NEO observations,NEO objects,comet observations,comet objects, all observations,all objects" & vbNewLine

        For Each item As ListViewItem In ListView.Items ' Listview
            ' s8 records whether any row matched, for the whole loop; s9 marks only the current
            ' row and is cleared at the end of each pass.
            sdummy = Mid(Trim(item.SubItems(1).Text), 1, 3)
            If sdummy = s_obsactiv Then s8 = "X" : s9 = "X"
            For el = 0 To 15                                         '15 Pos +1
                If el = 0 Then
                    text1 = text1 & Trim(item.SubItems(el).Text) & ","
                Else
                    ' Columns after the first are quoted, so commas inside names do not split
                    ' fields; they are only right-trimmed.
                    text1 = text1 & Chr(34) & (RTrim(item.SubItems(el).Text)) & Chr(34) & ","
                End If
            Next el
            text1 &= vbNewLine
            If s9 = "X" Then                                         'write the selected as text
                str2 = str2 & vgldatJJ & "," & vgldatMM & ","
                For el = 0 To 15
                    str2 = str2 & Trim(item.SubItems(el).Text) & ","
                Next el
                str2 = str2 & vbNewLine
            End If
            s9 = " "
        Next
        IO.File.WriteAllText(ordnerarchiv & "Monthly_" & Trim(vgldat4) & ".csv", text1)
        ' The per-observatory file is written only if some row matched.
        If datselect = "M" And s8 = "X" Then
            System.IO.File.WriteAllText(ordner7 & "Monthly_" & s_obsactiv & "_" & vgldatJJ & vgldatMM & ".txt", str2)
        End If
        If datselect = "J" And s8 = "X" Then
            System.IO.File.WriteAllText(ordner7 & "Yearly_" & s_obsactiv & "_" & vgldatJJ & ".txt", str2)
        End If
        StatusLbl1.Text = "Monthly Hardcopy saved to: " & ordnerarchiv & "Monthly_" & Trim(vgldat4) & ".jpg + .txt + .csv"
        Cursor = Cursors.Default

    End Sub

End Class
