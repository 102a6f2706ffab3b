' Saves a "hardcopy" of the object list shown in the ListView: a screenshot JPEG, a fixed-width
' text file and a CSV, all named with the same timestamp in the archive folder. When HTTP output
' is allowed, it also downloads an HTML template and splits it into header lines, one row of
' placeholder cells and closing lines. It then fills one table row per object, writes the page and
' passes it to UploadInt, which sends it over SFTP and opens it in the browser. The click handler
' must set ordnerupload before UploadInt runs. A column click rewrites the text listing under a
' fixed name.
Imports System.IO
Imports Newtonsoft.Json
Imports WinSCP

Partial Public Class Object_Information
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared across instances. ordnerarchiv is joined directly to file names with no separator
    ''' added, so it must already end with a path separator.
    ''' </summary>
    Private Shared ordner As String, ordnerarchiv As String, ordnerupload As String, sdummy As String,
        sUrl As String

    ''' <summary>
    ''' Writes the JPEG, TXT and CSV first; everything after the httperlaubt check is the optional
    ''' HTML export and upload.
    ''' </summary>
    Private Sub But_Print_Click(sender As Object, e As EventArgs) Handles But_Print.Click
        SerialX = Date.Now
        ' HH is the 24-hour clock, so a run at 13:05:09 stamps ...-13-05-09 and a run at
        ' 01:05:09 stamps ...-01-05-09, giving each run its own file names.
        vgldat2 = Format(SerialX, "yyyy-MM-dd-HH-mm-ss")
        ' The form that currently has focus is captured, so the screenshot is of whichever form is
        ' active when the button is clicked.
        Dim formX As Form = ActiveForm

        ' The bitmap is the full outer size of the form, so the title bar and borders are captured
        ' too; Using releases the GDI handle after the save.
        Using bitmap As New Bitmap(formX.Width, formX.Height)
            formX.DrawToBitmap(bitmap, New Rectangle(0, 0, bitmap.Width, bitmap.Height))
            bitmap.Save(ordnerarchiv & "ObjectInformation_" & Trim(vgldat2) & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using

        text1 = ""
        For Each item As ListViewItem In ListView.Items
            ' Columns 0 to 15 are written, so every item needs at least 16 subitems or the
            ' SubItems lookup throws.
            j = 0
            Do
                If j = 0 Then
                    ' Short values such as a one- or two-digit row number get a leading space so
                    ' the first column lines up.
                    If Len(item.SubItems(j).Text) < 3 Then
                        text1 = text1 & " " & item.SubItems(j).Text & " "
                    Else
                        text1 = text1 & item.SubItems(j).Text & " "
                    End If
                ElseIf j = 1 Then
                    ' Column 1 is cut to its first 10 characters; shorter values are not padded,
                    ' so this column can vary in width.
                    If Len(item.SubItems(j).Text) > 10 Then
                        sdummy = Mid(item.SubItems(j).Text, 1, 10)
                        text1 = text1 & sdummy & " "
                    Else
                        text1 = text1 & item.SubItems(j).Text & " "
                    End If
                ElseIf j = 5

                    ' Pads column 5 to 55 characters plus a separating space. For example,
                    ' "Apollo" (6 characters) gets 49 spaces and then 1 more. A value longer than
                    ' 55 gives a negative count, so the For loop does nothing and the value stays
                    ' uncut.
                    j1 = Len(item.SubItems(j).Text)
                    j1 = 55 - j1
                    text1 = text1 & item.SubItems(j).Text
                    For j2 = 1 To j1
                        text1 = text1 & " "
                    Next
                    text1 = text1 & " "
                ElseIf j = 10

                    ' Same padding as column 5, but to a width of 10.
                    j1 = Len(item.SubItems(j).Text)
                    j1 = 10 - j1
                    text1 = text1 & item.SubItems(j).Text
                    For j2 = 1 To j1
                        text1 = text1 & " "
                    Next
                    text1 = text1 & " "

                ElseIf j = 12

                    ' Pads to a width of 11. Column 13 below uses the same rule.
                    j1 = Len(item.SubItems(j).Text)
                    j1 = 11 - j1
                    text1 = text1 & item.SubItems(j).Text
                    For j2 = 1 To j1
                        text1 = text1 & " "
                    Next
                    text1 = text1 & " "

                ElseIf j = 13

                    j1 = Len(item.SubItems(j).Text)
                    j1 = 11 - j1
                    text1 = text1 & item.SubItems(j).Text
                    For j2 = 1 To j1
                        text1 = text1 & " "
                    Next
                    text1 = text1 & " "
                Else
                    text1 = text1 & item.SubItems(j).Text & " "
                End If

                j += 1
            Loop Until j > 15
            ' Each ListView item becomes one CRLF-terminated line. Every field, including the
            ' last, ends with a space.
            text1 = text1 & vbCrLf
        Next

        System.IO.File.WriteAllText(ordnerarchiv & "ObjectInformation_" & Trim(vgldat2) & ".txt", text1)

        text1 = ""
        ' The header names exactly the 16 columns (0 to 15) that the loop below writes.
        text1 =
            "#,Object,Score,No observations,last observation,last observation from,No oppositions,Orbit class,Earth MOID,H,Diameter m,Flyby date,in AU,in km,Lunar distance,V Max."
        text1 = text1 & vbCrLf
        For Each item As ListViewItem In ListView.Items
            j = 0
            Do
                If j = 0 Then
                    ' The row number is trimmed and left unquoted. Every other field is
                    ' right-trimmed and wrapped in double quotes. Each row ends with a trailing
                    ' comma.
                    text1 = text1 & Trim(item.SubItems(j).Text) & ","
                Else
                    text1 = text1 & Chr(34) & RTrim(item.SubItems(j).Text) & Chr(34) & ","
                End If

                j += 1
            Loop Until j > 15
            text1 = text1 & vbCrLf
        Next

        System.IO.File.WriteAllText(ordnerarchiv & "ObjectInformation_" & Trim(vgldat2) & ".csv", text1)

        StatusLbl1.Text = "Object Information Hardcopy saved to: " & ordnerarchiv & "ObjectInformation_" & Trim(vgldat2) & ".jpg + .txt + .csv"

        ' Any value other than "+" ends the handler here, leaving only the three archive files.
        If httperlaubt = "+" Then
        Else
            Exit Sub
        End If

        'Kopf und Ende einlesen

        sUrl = "https://www.sky-site.example/Neoplanner/neoplanner_http_vorlage2_obs.txt"
        ordner = "C:\neosettings\neoplanner_http_vorlage2_obs.txt"

        ' Arguments: no UI, a 50000 ms connection timeout, and overwrite set to True, so a stale
        ' template is replaced each time.
        My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

        ' Clears the page buffer from any earlier run. Index 0 is never used, and lines are stored
        ' from 1.
        For i = 1 To 20000
            http(i) = ""
        Next

        i = 0
        i2 = 0
        i3 = 0
        j3 = 0
        ' Reads the template line by line. Each line is kept in http(i), except where noted below.
        Dim sr As FileStream = New FileStream(ordner, FileMode.Open)
        Dim sv As StreamReader = New StreamReader(sr)
        Do While sv.Peek <> -1
            z300 = sv.ReadLine()
            i += 1
            http(i) = z300
            z = InStr(z300, "<title>")
            If z > 0 Then
                ' Keeps the first 7 characters (the opening title tag) and replaces the rest with
                ' the title and observatory code.
                sdummy = Mid(z300, 1, 7) & "Object Information " & s_obsactiv & "</title>"
                http(i) = sdummy
            End If
            z = InStr(z300, "Schedule for")
            If z > 0 Then
                ' Keeps the first 13 characters of the "Schedule for" line and appends the
                ' observatory code, its name and the date part (yyyy-MM-dd) of the run stamp.
                sdummy = Mid(z300, 1, 13) & s_obsactiv & "  " & RTrim(Lbl_observatory.Text) & " on " &
                         Mid(vgldat2, 1, 10) & "&nbsp;&nbsp; -&nbsp;&nbsp; Object Information</b></font></span></p>"
                http(i) = sdummy
            End If

            z = InStr(z300, "www.star-page.example/html")
            If z > 0 Then
                ' The Mid statement overwrites up to 3 characters starting at position 66 of this
                ' line with the observatory code.
                Mid(z300, 66, 3) = s_obsactiv
                http(i) = z300
            End If
            z = InStr(z300, ">&nbsp;</td>")
            ' Lines holding an empty placeholder cell form the row template. They are copied to
            ' httpdef, where i2 counts them, and also stay in http.
            If z > 0 Then
                i2 += 1
                httpdef(i2) = z300
            End If
            z = InStr(z300, "</table>")
            ' From the first line containing "</table>", j3 latches to 1. That line and every
            ' later line are collected in httpend as the page footer.
            If z > 0 Then
                i3 += 1
                httpend(i3) = z300
                j3 = 1
            End If
            ' Footer lines after the "</table>" line are taken out of http: i is decremented so
            ' the next line reuses the slot.
            If j3 > 0 And Mid(z300, 1, 8) <> "</table>" Then

                i3 += 1
                httpend(i3) = z300

                http(i) = ""
                i -= 1

            End If

        Loop

        sv.Close()


        ' i4 ends on the first placeholder cell, and generated rows start there. If none is found,
        ' the For loop leaves i4 at i + 1.
        For i4 = 1 To i
            z = InStr(http(i4), "&nbsp;</td>")
            If z > 0 Then
                Exit For
            End If
        Next
        ' Objekte schreiben
        text1 = ""

        For Each artikel As ListViewItem In ListView.Items
            ' Rows are written only up to the first item whose column 14 reads "PARK".
            If artikel.SubItems(14).Text = "PARK" Then
                Exit For
            End If

            farbe = "#00FFFF"
            For j = 0 To 20
                If j = 0 Then
                    ' Each cell keeps the template line's first 19 characters as its opening tag
                    ' and replaces the content. Column 5 uses 20 characters.
                    text1 = Mid(http(i4), 1, 19) & "<span lang=""de"">" & artikel.SubItems(j).Text & "</span></td>"
                    http(i4) = text1
                    i4 += 1
                ElseIf j = 1 Then

                    farbe = "#00FFFF"
                    ' The object name colour comes from the ListView text colour: dark red or
                    ' firebrick become red, forest green becomes green, and anything else stays
                    ' cyan.
                    If artikel.SubItems(j).ForeColor = Color.DarkRed Or artikel.SubItems(j).ForeColor = Color.Firebrick _
                        Then farbe = "#FF0000"
                    If artikel.SubItems(j).ForeColor = Color.ForestGreen Then farbe = "#00FF00"
                    If artikel.SubItems(j).ForeColor = Color.Blue Then farbe = "#00FFFF"
                    text1 = Mid(http(i4), 1, 19) _
                            & "<font color=""" & farbe & """><span lang=""de"">" & RTrim(artikel.SubItems(j).Text) _
                            & "</span></font></td>"
                    http(i4) = text1
                    i4 += 1

                ElseIf (j >= 2 And j <= 4) Then

                    text1 = Mid(http(i4), 1, 19) _
                            & "<span lang=""de"">" & RTrim(artikel.SubItems(j).Text) & "</span></td>"
                    http(i4) = text1
                    i4 += 1

                ElseIf j = 5

                    ' The observer cell turns red when its first three characters match the
                    ' observatory code in Lbl_obs.
                    If Mid(artikel.SubItems(j).Text, 1, 3) = Lbl_obs.Text Then
                        farbe = "#FF0000"
                    Else
                        farbe = "#00FFFF"
                    End If

                    text1 = Mid(http(i4), 1, 20) _
                            & "<font color=""" & farbe & """><span lang=""de"">" & RTrim(artikel.SubItems(j).Text) _
                            & "</span></font></td>"
                    http(i4) = text1
                    i4 += 1

                ElseIf (j >= 6 And j <= 7) Then

                    text1 = Mid(http(i4), 1, 19) _
                            & "<span lang=""de"">" & RTrim(artikel.SubItems(j).Text) & "</span></td>"
                    http(i4) = text1
                    i4 += 1

                ElseIf j = 8

                    farbe = "#00FFFF"
                    ' Colour bands for the Earth MOID: 0.003 or more is cyan, 0.002 is green,
                    ' 0.0007 is red and 0.0004 is dark red. Val returns 0 for non-numeric text, so
                    ' such text lands in the dark red band.
                    moidn = Val(artikel.SubItems(j).Text)
                    If moidn >= 0.003 Then farbe = "#00FFFF"
                    If moidn < 0.003 And moidn >= 0.001 Then farbe = "#00FF00"
                    If moidn < 0.001 And moidn >= 0.0005 Then farbe = "#FF0000"
                    If moidn < 0.0005 Then farbe = "#CC0000"

                    text1 = Mid(http(i4), 1, 19) _
                            & "<font color=""" & farbe & """><span lang=""de"">" & RTrim(artikel.SubItems(j).Text) _
                            & "</span></font></td>"
                    http(i4) = text1
                    i4 += 1

                ElseIf (j >= 9 And j <= 10) Then

                    text1 = Mid(http(i4), 1, 19) _
                            & "<span lang=""de"">" & RTrim(artikel.SubItems(j).Text) & "</span></td>"
                    http(i4) = text1
                    i4 += 1

                ElseIf (j >= 11 And j <= 15) Then

                    ' If none of these four colours matches, farbe keeps its value from the
                    ' previous column.
                    If artikel.SubItems(j).ForeColor = Color.DarkBlue Then farbe = "#3366CC"
                    If artikel.SubItems(j).ForeColor = Color.Green Then farbe = "#00FF00"
                    If artikel.SubItems(j).ForeColor = Color.OrangeRed Then farbe = "#FF9900"
                    If artikel.SubItems(j).ForeColor = Color.BlueViolet Then farbe = "#CC00FF"

                    text1 = Mid(http(i4), 1, 19) _
                            & "<font color=""" & farbe & """><span lang=""de"">" & RTrim(artikel.SubItems(j).Text) _
                            & "</span></font></td>"
                    http(i4) = text1
                    i4 += 1

                End If

            Next
            ' Objects coloured blue or forest green get Minor Planet Center and JPL lookup links
            ' on M and J, with O and S as plain text. Other objects get plain M and J and linked O
            ' and S (observations and Scout ephemeris).
            If artikel.SubItems(1).ForeColor = Color.Blue Or artikel.SubItems(1).ForeColor = Color.ForestGreen Then

                text1 = Mid(http(i4), 1, 20) &
                        "<span lang=""de""><a target=""_blank"" href = ""https://www.minorplanetcenter.net/db_search/show_object?object_id=" &
                        RTrim(artikel.SubItems(1).Text) & """>M</a></span></font></td>"
                http(i4) = text1
                i4 += 1

                text1 = Mid(http(i4), 1, 20) &
                        "<span lang=""de""><a target=""_blank"" href = ""https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" &
                        RTrim(artikel.SubItems(1).Text) & """>J</a></span></font></td>"
                http(i4) = text1
                i4 += 1

                text1 = Mid(http(i4), 1, 20) & "<span lang=""de"">O</span></td>"
                http(i4) = text1
                i4 += 1

                text1 = Mid(http(i4), 1, 20) & "<span lang=""de"">S</span></td>"
                http(i4) = text1
                i4 += 1


            Else

                text1 = Mid(http(i4), 1, 20) & "<span lang=""de"">M</span></td>"
                http(i4) = text1
                i4 += 1

                text1 = Mid(http(i4), 1, 20) & "<span lang=""de"">J</span></td>"
                http(i4) = text1
                i4 += 1


                text1 = Mid(http(i4), 1, 20) _
                        &
                        "<span lang=""de""><a target=""_blank"" href = ""https://cgi.minorplanetcenter.net/cgi-bin/showobsorbs.cgi?Obj=" &
                        RTrim(artikel.SubItems(1).Text) & "&obs=y"">O</a></span></font></td>"
                http(i4) = text1
                i4 += 1

                text1 = Mid(http(i4), 1, 20) _
                        & "<span lang=""de""><a target=""_blank"" href = ""https://cneos.jpl.nasa.gov/scout/#/ephemeris/" &
                        RTrim(artikel.SubItems(1).Text) & """>S</a></span></font></td>"
                http(i4) = text1
                i4 += 1

            End If
            ' Closes the row, opens the next one, and copies the placeholder cells in after it. i4
            ' is then reset so the next object overwrites those copies and reuses their opening
            ' tags.
            http(i4) = ""
            i4 += 1
            http(i4) = "</tr>"
            i4 += 1
            http(i4) = "<tr>"
            i4 += 1
            i4sich = i4
            For i = 1 To i2
                http(i4) = httpdef(i)
                i4 += 1
            Next
            i4 = i4sich
        Next
        ' After the last object, the row is closed and the collected footer lines are appended.
        http(i4) = ""
        i4 += 1
        http(i4) = "</tr>"
        i4 += 1
        For i = 1 To i3
            http(i4) = httpend(i)
            i4 += 1
        Next


        ' The HTML file is named by observatory code rather than the timestamp, so each run
        ' overwrites the previous page.
        ordner = ordnerarchiv & "ObjectInformation_" & s_obsactiv & ".htm"
        Dim sr2 As FileStream = New FileStream(ordner, FileMode.Create)
        Dim sw As StreamWriter = New StreamWriter(sr2)

        For i = 1 To i4 - 1
            set80 = http(i)
            sw.WriteLine(set80)
        Next

        sw.Close()

        ordnerupload = ordner
        If File.Exists(ordnerupload) Then
            ' The upload runs only when the page file was actually written.
            UploadInt()
        End If

        StatusLbl1.Text = "Object Information Hardcopy saved to: " & ordnerarchiv & "ObjectInformation_" & Trim(vgldat2) &
                          ".jpg + .txt + .csv, additional ObjectInformation_obs.htm"
    End Sub

    ''' <summary>
    ''' Uploads the file named in ordnerupload over SFTP using the WinSCP library, with session
    ''' settings built from shared fields. Once the upload is confirmed, it opens the published page
    ''' in the default browser. Any exception, from connecting, transferring or Check, is caught and
    ''' shown as a message box.
    ''' </summary>
    Private Sub UploadInt()

        Try
            'Setup session options
            Dim sessionOptions As New SessionOptions
            With sessionOptions
                .Protocol = Protocol.Sftp
                .HostName = raclette
                .UserName = "admin" & RTrim(ati) & RTrim(lucas) & RTrim(clara) & RTrim(paul) & RTrim(kimme) &
                            RTrim(bogen) & RTrim(pfeil) & RTrim(spitze)
                .Password = RTrim(blutwurst) & RTrim(leberwurst) & RTrim(senf) & RTrim(corona)
                .SshHostKeyFingerprint = basta & "-ed25" & besserwisser & beule
            End With

            Using session As New Session
                ' Connect
                session.Open(sessionOptions)

                ' Upload files
                Dim transferOptions As New TransferOptions
                transferOptions.TransferMode = TransferMode.Binary

                Dim transferResult As TransferOperationResult
                ' The False argument keeps the local file after upload. Binary mode sends the
                ' bytes unchanged.
                transferResult = session.PutFiles(ordnerupload,
                                                  "/" & muss & "/www/" & haben & "_html/html/", False,
                                                  transferOptions)

                ' Throw on any error
                transferResult.Check()

                '  uebertragen

                For Each transfer As Object In transferResult.Transfers

                Next

                sUrl = "https://www.star-page.example/html/ObjectInformation_" & s_obsactiv & ".htm"

                ' Process.Start with a URL opens it in the system's default browser.
                System.Diagnostics.Process.Start(sUrl)

            End Using

        Catch ex As Exception
            MessageBox.Show("Error uplaod " & ordnerupload)
        End Try

    End Sub

    ''' <summary>
    ''' Clicking column 8 (Earth MOID) writes the same fixed-width listing as the print button, to a
    ''' file without a timestamp, so it is overwritten each time.
    ''' </summary>
    Private Sub ListView_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView.ColumnClick
        If e.Column = 8 Then
            text1 = ""
            For Each item As ListViewItem In ListView.Items
                j = 0
                Do
                    '                                                1         2         3         4         5         6         7         8
                    '                                      12345678901234567890123456789012345678901234567890123456789012345678901234567890

                    If j = 0 Then
                        If Len(item.SubItems(j).Text) < 3 Then
                            text1 = text1 & " " & item.SubItems(j).Text & " "
                        Else
                            text1 = text1 & item.SubItems(j).Text & " "
                        End If


                    ElseIf j = 1 Then
                        If Len(item.SubItems(j).Text) > 10 Then
                            sdummy = Mid(item.SubItems(j).Text, 1, 10)
                            text1 = text1 & sdummy & " "
                        Else
                            text1 = text1 & item.SubItems(j).Text & " "
                        End If

                    ElseIf j = 5

                        j1 = Len(item.SubItems(j).Text)
                        j1 = 55 - j1
                        text1 = text1 & item.SubItems(j).Text
                        For j2 = 1 To j1
                            text1 = text1 & " "
                        Next
                        text1 = text1 & " "
                    ElseIf j = 10

                        j1 = Len(item.SubItems(j).Text)
                        j1 = 10 - j1
                        text1 = text1 & item.SubItems(j).Text
                        For j2 = 1 To j1
                            text1 = text1 & " "
                        Next
                        text1 = text1 & " "

                    ElseIf j = 12

                        j1 = Len(item.SubItems(j).Text)
                        j1 = 11 - j1
                        text1 = text1 & item.SubItems(j).Text
                        For j2 = 1 To j1
                            text1 = text1 & " "
                        Next
                        text1 = text1 & " "

                    ElseIf j = 13

                        j1 = Len(item.SubItems(j).Text)
                        j1 = 11 - j1
                        text1 = text1 & item.SubItems(j).Text
                        For j2 = 1 To j1
                            text1 = text1 & " "
                        Next
                        text1 = text1 & " "
                    Else
                        text1 = text1 & item.SubItems(j).Text & " "
                    End If
                    j += 1
                Loop Until j > 15
                text1 = text1 & vbCrLf
            Next

            System.IO.File.WriteAllText(ordnerarchiv & "ObjectInformation.txt", text1)
        End If


    End Sub

End Class

''' <summary>
''' Property names match the keys of a JSON object (signature, count, fields, data) so that
''' Newtonsoft can bind them. The data property holds rows of strings as a jagged array.
''' </summary>
Public Class Rootobject
    Public Property signature As Signature
    Public Property count As String
    Public Property fields As String
    Public Property data As String()()
End Class

''' <summary>
''' Holds the nested "signature" object, which has source and version strings.
''' </summary>
Public Class Signature
    Public Property source As String
    Public Property version As String
End Class
