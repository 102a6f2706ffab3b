' Publishes the Revise form's object list in several forms and reports planned observations to
' NEOfixer. The print handler captures the active form as a JPEG and writes the list rows to
' timestamped text and CSV files. When httperlaubt is "+", it also fills a downloaded HTML
' template with one table row per list entry and hands the page path to UploadInt through the
' shared ordnerupload field. The NEOfixer handler matches NEO lines of a1 against fixall, sends a
' will_observe report for each match and rewrites the combined fixer file with matched lines
' marked. settingsupdate rewrites the "<maxbel>" line of the observatory settings file at fixed
' columns.
Imports System.IO

Partial Public Class Revise
    Inherits System.Windows.Forms.Form

    Private Shared objnamefix As String
    Private Shared z120 As String
    Private Shared z300 As String
    Private Shared z225 As String
    Private Shared text1 As String
    Private Shared s_NEOfixerApiKey As String
    Private Shared b As Integer
    Private Shared d9f As Integer
    Private Shared d9z As Integer
    Private Shared z As Integer
    Private Shared i2 As Integer
    Private Shared i3 As Integer
    Private Shared i4 As Integer
    ''' <summary>
    ''' Holds the output position just after a finished HTML row, so the blank template cells copied
    ''' ahead of it can be overwritten by the next row.
    ''' </summary>
    Private Shared i4sich As Integer
    Private Shared j As Integer
    Private Shared SerialB As Date
    ''' <summary>
    ''' Set once per print run and used in every file name of that run, so the JPEG, TXT and CSV
    ''' outputs carry the same stamp; its first ten characters give the date in the HTML heading.
    ''' </summary>
    Private Shared vgldat2 As String
    ''' <summary>
    ''' Path of the file UploadInt sends; it must be set before UploadInt is called, since UploadInt
    ''' takes no arguments.
    ''' </summary>
    Private Shared ordnerupload As String
    Private Shared haben As String
    Private Shared kimme As String
    Private Shared paul As String
    Private Shared blutwurst As String
    Private Shared senf As String
    Private Shared spitze As String
    Private Shared farbe As String
    ''' <summary>
    ''' Only the exact value "+" lets the print handler go on to build and upload the HTML page; any
    ''' other value ends the handler after the CSV is written.
    ''' </summary>
    Private Shared httperlaubt As String
    Private Sub But_Print_Click(sender As Object, e As EventArgs) Handles But_Print.Click
        SerialB = Date.Now
        ' "HH" is the 24-hour clock, so a run at 21:05:07 gives "...-21-05-07".
        vgldat2 = Format(SerialB, "yyyy-MM-dd-HH-mm-ss")
        ' Captures whichever application form is active when the button is clicked, at its outer
        ' width and height.
        Dim frm As Form = Form.ActiveForm
        Using bmp As New Bitmap(frm.Width, frm.Height)
            frm.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
            bmp.Save(ordnerarchiv + "Revise_" + Trim(vgldat2) + ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        text1 = ""
        For Each it As ListViewItem In ListView.Items
            ' Each row must have at least 21 subitems, columns 0 to 20, or SubItems(j) throws.
            For j = 0 To 20
                If j = 0 Then
                    ' A first column shorter than three characters gets a space on each side, so
                    ' "7" becomes " 7 "; column 1 is cut to ten characters, so a longer
                    ' designation loses its tail in the text file only.
                    If Len(it.SubItems(j).Text) < 3 Then
                        text1 &= " " & it.SubItems(j).Text & " "
                    Else
                        text1 &= it.SubItems(j).Text & " "
                    End If
                ElseIf j = 1 Then
                    If Len(it.SubItems(j).Text) > 10 Then
                        sdummy = Mid(it.SubItems(j).Text, 1, 10)
                        text1 &= sdummy & " "
                    Else
                        text1 &= it.SubItems(j).Text & " "
                    End If
                Else
                    text1 &= it.SubItems(j).Text & " "
                End If
            Next
            text1 &= vbNewLine
        Next
        File.WriteAllText(ordnerarchiv & "Revise_" & Trim(vgldat2) & ".txt", text1)
        StatusLbl1.Text = "Revise Hardcopy saved to: " + ordnerarchiv + "Revise_" + Trim(vgldat2) + ".jpg + .txt"
        ' The header names the 21 columns in subitem order; below, the first value is trimmed and
        ' left unquoted, the rest are right-trimmed and wrapped in double quotes, and every line
        ' ends with a trailing comma.
        text1 = "" : text1 = "#,Object,Observation date,Time UT,RA,Dec.,Altitude,Moon Dis Alt,Vmag MPC,Vmag average,s/min,PA,dRA,dDec,Exposure time,No images,No groups,images/group,transit,observation time,hint"
        text1 &= vbNewLine
        For Each it As ListViewItem In ListView.Items
            For j = 0 To 20
                If (j = 0) Then
                    text1 &= Trim(it.SubItems(j).Text) & ","
                Else
                    text1 &= """" & RTrim(it.SubItems(j).Text) & ""","
                End If
            Next
            text1 &= vbNewLine
        Next
        File.WriteAllText(ordnerarchiv & "Revise_" & Trim(vgldat2) & ".csv", text1)
        StatusLbl1.Text = "Revise Hardcopy saved to: " + ordnerarchiv + "Revise_" + Trim(vgldat2) + ".jpg + .txt + .csv"
        If httperlaubt = "+" Then
        Else
            Exit Sub
        End If
        ' The template is downloaded fresh on each run, overwriting the local copy, with no
        ' progress dialog and a 50-second connection timeout.
        sUrl = "https://www.templates-host.example/Neoplanner/neoplanner_http_vorlage_obs.txt"
        ordner = "C:\neosettings\neoplanner_http_vorlage_obs.txt"
        My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
        '--
        For i = 1 To 20000 'lösche alle Variable in Zeilen-Array
            http(i) = ""
        Next
        ' i counts template lines kept in http, i2 counts blank-cell lines saved to httpdef, i3
        ' counts footer lines saved to httpend, and j3 flags that a "</table>" line has been seen.
        i = 0 : i2 = 0 : i3 = 0 : j3 = 0
        Dim fs = New FileStream(ordner, FileMode.Open)
        Dim sr1 = New StreamReader(fs)
        Do While sr1.Peek <> -1
            z300 = sr1.ReadLine()
            i = i + 1 : http(i) = z300
            ' The title and "Schedule for" lines keep their first 7 and 13 characters and get new
            ' text after them; the link line has at most three characters from column 77 replaced
            ' in place, since a Mid assignment never changes a line's length.
            z = InStr(z300, "<title>") : If z > 0 Then : sdummy = Mid(z300, 1, 7) & "Revise " & s_obsactiv & "</title>" : http(i) = sdummy : End If
            z = InStr(z300, "Schedule for") : If z > 0 Then : sdummy = Mid(z300, 1, 13) & s_obsactiv & "  " & (RTrim(Lbl_observatory.Text)) & " on " & Mid(vgldat2, 1, 10) & "&nbsp;&nbsp; -&nbsp;&nbsp; Revise</b></font></span></p>" : http(i) = sdummy : End If
            z = InStr(z300, "www.upload-host.example/html") : If z > 0 Then : Mid(z300, 77, 3) = s_obsactiv : http(i) = z300 : End If
            'Erkenne Leerzeilen und speichere gleich ">&nbsp;</td>" als FORM!
            z = InStr(z300, ">&nbsp;</td>") : If z > 0 Then : i2 = i2 + 1 : httpdef(i2) = z300 : End If
            ' From the first "</table>" on, every later line is copied to httpend and dropped from
            ' http by stepping i back, so http holds the head and table body while httpend holds
            ' the footer; lines starting with "</table>" stay in http as well.
            z = InStr(z300, "</table>") : If z > 0 Then : i3 = i3 + 1 : httpend(i3) = z300 : j3 = 1 : End If
            If j3 > 0 And (Mid(z300, 1, 8)) <> "</table>" Then : i3 = i3 + 1 : httpend(i3) = z300 : http(i) = "" : i = i - 1 : End If
        Loop
        sr1.Close()
        Dim i5 As Integer = i
        ' Finds the first template line holding an empty cell, where generated rows start
        ' overwriting http. If none is found, the loop ends with i4 one past the last template
        ' line, so rows are appended after it.
        For i4 = 1 To i5
            z = InStr(http(i4), "&nbsp;</td>")
            If z > 0 Then : Exit For : End If
        Next
        text1 = ""
        For Each it As ListViewItem In ListView.Items
            ' Rows are written in list order up to the first one whose column 18 reads "PARK";
            ' that row and all rows after it are left out of the page.
            If it.SubItems(18).Text = "PARK" Then : Exit For : End If
            For j = 0 To 20
                If j = 0 Then
                    ' Each cell keeps the first 19 characters of the template line it replaces as
                    ' its opening markup, with the cell text after it; column 20 and the link
                    ' cells keep 20 characters.
                    text1 = Mid(http(i4), 1, 19) + "<span lang=""de"">" + it.SubItems(j).Text + "</span></td>"
                    http(i4) = text1
                    i4 = i4 + 1
                ElseIf j = 1 Then
                    ' Column 1's text color picks the HTML color: DarkRed or Firebrick give red,
                    ' ForestGreen gives green, and Blue or any other color gives cyan.
                    farbe = "#00FFFF"
                    If it.SubItems(j).ForeColor = Color.DarkRed Or it.SubItems(j).ForeColor = Color.Firebrick Then : farbe = "#FF0000" : End If 'red neo
                    If it.SubItems(j).ForeColor = Color.ForestGreen Then : farbe = "#00FF00" : End If
                    If it.SubItems(j).ForeColor = Color.Blue Then : farbe = "#00FFFF" : End If
                    text1 = Mid(http(i4), 1, 19) + "<font color=""" + farbe + """>" + "<span lang=""de"">" + RTrim(it.SubItems(j).Text) + "</span></font></td>"
                    http(i4) = text1
                    i4 = i4 + 1
                ElseIf j >= 2 And j <= 19 Then
                    text1 = Mid(http(i4), 1, 19) + "<span lang=""de"">" + RTrim(it.SubItems(j).Text) + "</span></td>"
                    http(i4) = text1
                    i4 = i4 + 1
                ElseIf j = 20 Then
                    text1 = Mid(http(i4), 1, 20) + "<span lang=""de"">" + RTrim(it.SubItems(j).Text) + "</span></td>"
                    http(i4) = text1
                    i4 = i4 + 1
                End If
            Next
            ' Blue and green objects get M and J cells linked to the Minor Planet Center and JPL
            ' small-body pages, with plain O and S. Red objects get plain M and J, with O linked
            ' to the MPC observations page and S to the CNEOS Scout ephemeris. Other colors add no
            ' link cells.
            If it.SubItems(1).ForeColor = Color.Blue Or it.SubItems(1).ForeColor = Color.ForestGreen Then
                text1 = Mid(http(i4), 1, 20) + "<span lang=""de""><a target=""_blank"" href = ""https://www.minorplanetcenter.net/db_search/show_object?object_id=" + RTrim(it.SubItems(1).Text) + """>M</a></span></font></td>"
                http(i4) = text1 : i4 = i4 + 1
                text1 = Mid(http(i4), 1, 20) + "<span lang=""de""><a target=""_blank"" href = ""https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + RTrim(it.SubItems(1).Text) + """>J</a></span></font></td>"
                http(i4) = text1 : i4 = i4 + 1
                text1 = Mid(http(i4), 1, 20) + "<span lang=""de"">O</span></td>" : http(i4) = text1 : i4 = i4 + 1
                text1 = Mid(http(i4), 1, 20) + "<span lang=""de"">S</span></td>" : http(i4) = text1 : i4 = i4 + 1
            End If
            If it.SubItems(1).ForeColor = Color.DarkRed Or it.SubItems(1).ForeColor = Color.Firebrick Then
                text1 = Mid(http(i4), 1, 20) + "<span lang=""de"">M</span></td>" : http(i4) = text1 : i4 = i4 + 1
                text1 = Mid(http(i4), 1, 20) + "<span lang=""de"">J</span></td>" : http(i4) = text1 : i4 = i4 + 1
                text1 = Mid(http(i4), 1, 20) + "<span lang=""de""><a target=""_blank"" href = ""https://cgi.minorplanetcenter.net/cgi-bin/showobsorbs.cgi?Obj=" + RTrim(it.SubItems(1).Text) + "&obs=y" + """>O</a></span></font></td>" : http(i4) = text1 : i4 = i4 + 1
                text1 = Mid(http(i4), 1, 20) + "<span lang=""de""><a target=""_blank"" href = ""https://cneos.jpl.nasa.gov/scout/#/ephemeris/" + RTrim(it.SubItems(1).Text) + """>S</a></span></font></td>" : http(i4) = text1 : i4 = i4 + 1
            End If
            ' Closes the row and opens the next, then copies the saved blank-cell lines just ahead
            ' so the next row can reuse their opening markup. i4 is set back so those copies are
            ' overwritten; after the last row, the footer overwrites them or they fall past the
            ' written range.
            http(i4) = "" : i4 = i4 + 1 : http(i4) = "</tr>" : i4 = i4 + 1 : http(i4) = "<tr>" : i4 = i4 + 1
            i4sich = i4
            For i = 1 To i2
                http(i4) = httpdef(i) : i4 = i4 + 1
            Next
            i4 = i4sich
        Next
        ' Closes the last row with an empty line and "</tr>", then appends the saved footer lines.
        ' Only http(1) through http(i4-1) are written, so nothing beyond the footer reaches the
        ' file.
        http(i4) = "" : i4 = i4 + 1 : http(i4) = "</tr>" : i4 = i4 + 1
        For i = 1 To i3
            http(i4) = httpend(i) : i4 = i4 + 1
        Next
        ' The page name carries the observatory code, not the timestamp, so each run replaces that
        ' observatory's previous page.
        ordner = ordnerarchiv + "Revise_" + s_obsactiv + ".htm"
        Dim fs2 = New FileStream(ordner, FileMode.Create)
        Dim sw2 = New StreamWriter(fs2)
        For i = 1 To i4 - 1
            set80 = http(i) : sw2.WriteLine(set80)
        Next
        sw2.Close()
        ordnerupload = ordner
        ' The upload runs only if the page exists; the status line below is set even when the
        ' upload fails.
        If System.IO.File.Exists(ordnerupload) = True Then
            UploadInt()
        End If
        StatusLbl1.Text = "Revise Hardcopy saved to: " + ordnerarchiv + "Revise_" + Trim(vgldat2) + ".jpg + .txt + .csv, additional Revise_obs.htm"
    End Sub
    Private Sub But_NEOfixer_Click(sender As System.Object, e As System.EventArgs) Handles But_NEOfixer.Click
        Try
            ' Opens the observatory's NEOfixer site page in the default browser; any failure to
            ' start it is reported as a missing registration.
            sUrl = "https://neofixer.arizona.edu/site/" & observatory
            System.Diagnostics.Process.Start(sUrl)
        Catch ex As Exception
            MessageBox.Show("No access to NEOfixer of observatory " + observatory + ", please register")
        End Try
    End Sub
    Private Sub But_fixer_Click(sender As System.Object, e As System.EventArgs) Handles But_fixerobserve.Click
        If a > 0 Then
            d9z = 0
            For i = 1 To a
                z225 = a1(i)
                ' Lines starting with ".", "START" or "Star" are skipped. The right-trimmed name
                ' comes from columns 5 to 16 for lines starting with "MPL", and from columns 1 to
                ' 12 otherwise.
                If Mid(z225, 1, 1) <> "." And Mid(z225, 1, 5) <> "START" And Mid(z225, 1, 4) <> "Star" Then
                    If Mid(z225, 1, 7) = "C373ZA1" Then : sdummy = "" : End If
                    If Mid(z225, 1, 3) = "MPL" Then 'Tenstelligen Namen bereitstellen
                        z120 = RTrim(Mid(z225, 5, 12))
                    Else
                        z120 = RTrim(Mid(z225, 1, 12)) 'Tenstelligen Namen bereitstellen
                    End If
                    ' Only lines with "NEO" at column 132 are reported. The first matching fixall
                    ' line supplies the NEOfixer name from its first seven columns and is marked
                    ' "X" at column 75, and the search stops there.
                    If Mid(a1(i), 132, 3) = "NEO" Then
                        objnamefix = ""
                        If d9f > 0 Then
                            For x = 1 To d9f
                                ' And binds tighter than Or, so a fixall line matches when its
                                ' columns 35-46 equal the name, or when the status is "NEO  " and
                                ' columns 10-21 equal it; otherwise a "NEOCP" status matches on
                                ' the first seven columns.
                                If Mid(a1(i), 132, 5) = "NEO  " And RTrim(Mid(fixall(x), 10, 12)) = z120 Or RTrim(Mid(fixall(x), 35, 12)) = z120 Then
                                    objnamefix = RTrim(Mid(fixall(x), 1, 7))
                                    Mid(fixall(x), 75, 1) = "X"
                                    Exit For
                                ElseIf Mid(a1(i), 132, 5) = "NEOCP" And RTrim(Mid(fixall(x), 1, 7)) = z120 Then
                                    objnamefix = RTrim(Mid(fixall(x), 1, 7))
                                    Mid(fixall(x), 75, 1) = "X"
                                    Exit For
                                End If
                            Next
                        End If
                        ' Each match sends a will_observe report for the active observatory with
                        ' the API key, and the response is saved per object under ordner3. d9z
                        ' counts only downloads that raised no exception; failed ones are passed
                        ' over silently.
                        If objnamefix <> "" Then
                            ordner = RTrim(ordner3) + "NEO_Fixer_" + z120 + ".txt"
                            sdummy = RTrim(s_NEOfixerApiKey)
                            sUrl = "https://neofixerapi.arizona.edu/report/?key=" + sdummy + "&site=" + s_obsactiv + "&object=" + objnamefix + "&status=will_observe"
                            Try
                                My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)
                                d9z = d9z + 1
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                End If
            Next
            ' The combined fixer file is rewritten only when at least one report went through and
            ' the file already exists. Each fixall line is cut to 120 characters, which keeps the
            ' column 75 marks set above.
            If d9z > 0 Then
                ordner = RTrim(ordner3) + "NEOfixer_ALL_" + s_obsactiv + ".txt"
                If File.Exists(ordner) = True Then
                    Dim fs33 = New FileStream(ordner, FileMode.Create)
                    Dim sw33 = New StreamWriter(fs33)
                    For x = 1 To d9f
                        sdummy = Mid(fixall(x), 1, 120)
                        sw33.WriteLine(sdummy)
                    Next
                    sw33.Close()
                End If
            End If

            ' Str puts a leading space before a non-negative number, so a count of 3 shows as "
            ' 3".
            MessageBox.Show("Number of successfully transferred objects to NEO Fixer: " & Str(d9z))
        Else
            MessageBox.Show("Empty list --> No data can be transferred to NEO Fixer")
        End If
    End Sub
    Private Sub UploadInt()
        Try
            ' Connects by SFTP through WinSCP. The user name, password and host-key fingerprint
            ' are assembled from shared string fields, and the fingerprint must match the server's
            ' key for Open to succeed.
            Dim sessionOptions As New WinSCP.SessionOptions
            With sessionOptions
                .Protocol = WinSCP.Protocol.Sftp
                .HostName = raclette
                .UserName = "admin" + RTrim(ati) + RTrim(lucas) + RTrim(clara) + RTrim(paul) + RTrim(kimme) + RTrim(bogen) + RTrim(pfeil) + RTrim(spitze)
                .Password = RTrim(blutwurst) + RTrim(leberwurst) + RTrim(senf) + RTrim(corona)
                .SshHostKeyFingerprint = basta + "-ed25" + besserwisser + beule
            End With
            Using session As New WinSCP.Session
                session.Open(sessionOptions)
                Dim transferOptions As New WinSCP.TransferOptions
                transferOptions.TransferMode = WinSCP.TransferMode.Binary
                Dim transferResult As WinSCP.TransferOperationResult
                ' Sends the page in binary mode into the remote html folder and keeps the local
                ' file. Check throws if any transfer failed, which lands in the catch below, so
                ' the published page is opened only after a successful upload.
                transferResult = session.PutFiles(ordnerupload, "/" + muss + "/www/" + haben + "_html/html/", False, transferOptions)
                transferResult.Check()
                For Each transfer In transferResult.Transfers
                Next
                sUrl = "https://www.upload-host.example/html/Revise_" + s_obsactiv + ".htm"
                Process.Start(sUrl)
            End Using
        Catch ex As Exception
            MessageBox.Show("Error uplaod " + ordnerupload)
        End Try
    End Sub
    Private Sub settingsupdate()
        ' The settings path depends on the observatory label. The file is read whole into tset,
        ' then reopened with FileMode.Create, which empties it before the lines are written back;
        ' an empty file is left untouched.
        Z1 = 0 : ordnerset = "C:\neosettings\settings_" + RTrim(Lbl_obs.Text) + ".dat"
        Dim fs2 = New FileStream(ordnerset, FileMode.Open)
        Dim sr1 = New StreamReader(fs2) : Z1 = 0
        Do While sr1.Peek <> -1
            set80 = sr1.ReadLine()
            Z1 = Z1 + 1 : tset(Z1) = set80
        Loop : sr1.Close()
        If Z1 > 0 Then
            Dim fs5 = New FileStream(ordnerset, FileMode.Create)
            Dim sw5 = New StreamWriter(fs5)
            For i = 1 To Z1
                set80 = tset(i)
                If Mid(set80, 1, 8) = "<maxbel>" Then
                    ' Mid assignments never lengthen a string, so a short "<maxbel>" line is
                    ' padded with spaces first to give the fixed columns up to 225 room.
                    laenge = Len(set80) : If laenge < 210 Then : set80 &= "                                                                                                                                                                 " : End If
                    ' The short RA drops the separators: "01:23:45.678" gives "012345" at columns
                    ' 45-50, while the full text goes to column 130.
                    sdummy = Mid(raexes, 1, 2) & Mid(raexes, 4, 2) & Mid(raexes, 7, 2) : Mid(set80, 45, 6) = sdummy
                    Mid(set80, 130, 10) = raexes 'auf long RA umstellen 1:23:45.678, sdummy
                    ' Dec keeps its sign: "+12:34:56" gives "+123456" at columns 51-57. Local time
                    ' "21:05" gives "2105" at columns 65-68.
                    sdummy = Mid(decexes, 1, 3) & Mid(decexes, 5, 2) & Mid(decexes, 8, 2) : Mid(set80, 51, 7) = sdummy
                    Mid(set80, 141, 9) = decexes 'auf long DEC umstellen
                    sdummy = Mid(timelocal, 1, 2) & Mid(timelocal, 4, 2) : Mid(set80, 65, 4) = sdummy
                    ' The exposure time is cut to five characters at column 70, and the image
                    ' count fills columns 75-77.
                    sdummy = Mid(exptime, 1, 5) : Mid(set80, 70, 5) = sdummy
                    Mid(set80, 75, 3) = numimages
                    ' The name's columns 81-94 are blanked, then Objekt is written at its full
                    ' length, so a long name runs on past column 95; originx is written last and
                    ' takes column 95 back.
                    Mid(set80, 81, 14) = Space(14)
                    laenge = Len(Objekt) : Mid(set80, 81, laenge) = Objekt
                    laenge = Len(Objekttyp) : Mid(set80, 101, laenge) = Objekttyp
                    Mid(set80, 111, 6) = Objtrail 's/min
                    Mid(set80, 121, 1) = uncer 'degradiert
                    Mid(set80, 123, 5) = ObjPA 'PA
                    'aus plan
                    Mid(set80, 155, 10) = raexes2
                    ' The second RA/Dec pair goes to columns 155 and 167 and the third to 205 and
                    ' 217, with the magnitude at 181 and sternbild at 200.
                    Mid(set80, 167, 9) = decexes2
                    Mid(set80, 205, 10) = raexesm 'auf long RA umstellen
                    Mid(set80, 217, 9) = decexesm 'auf long DEC umstellen
                    Mid(set80, 181, 5) = ObjVmag
                    Mid(set80, 200, 3) = sternbild
                    Mid(set80, 95, 1) = originx 'originaly
                End If
                ' Every other line is written back unchanged.
                sw5.WriteLine(set80)
            Next
            sw5.Close()
        End If
    End Sub
End Class
