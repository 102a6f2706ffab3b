' Gathers close-approach data for the current object from two per-object text files in folder
' ordner3, a CAD- file and an ESA- file. In each, it picks the record whose year matches the year
' in flybyvgl, or the year before or after, and turns the distance into kilometres and mean lunar
' distances held in shared fields. The same form looks up observatory names in ObsCodes.txt,
' rewrites the window height in the settings file, exports the ListView rows to a fixed-width text
' file and toggles an orbit list. Routines pass data through fields, not parameters, so flyby
' works only after cadobj has set sdummy and flybydatec.
Imports System.ComponentModel
Imports System
Imports System.IO
Imports System.Data.OleDb
Imports System.Math
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Object_Information
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads CAD-&lt;objesa&gt;.txt into co(1..cado), then extracts the date and distance of the
    ''' matching approach. Any read error is swallowed, so co keeps whatever lines were read before
    ''' the failure.
    ''' </summary>
    Private Sub cadobj()
        cado = 0
        ordner = RTrim(ordner3) + "CAD-" + (Trim(objesa)) + ".txt"
        If File.Exists(RTrim(ordner)) Then
            Try
                '*** reader
                Dim stream1 As New FileStream(ordner, FileMode.Open)
                Dim reader1 As New StreamReader(stream1)
                Do While reader1.Peek <> -1
                    z50 = reader1.ReadLine
                    b9 = Len(z50)
                    ' The first line shorter than 100 characters ends the read, and every line
                    ' after it is ignored.
                    If b9 < 100 Then
                        Exit Do
                    End If
                    s1 = Mid(z50, 1, 4)
                    cado = cado + 1
                    co(cado) = z50
                Loop
                reader1.Close()
            Catch ex As Exception
            End Try
        End If
        ' Outputs are reset first, so when no line matches, the date fields stay blank and the
        ' distances stay zero.
        flybydatec = " "
        nomdistc = " "
        nomdistcn = 0.0
        closeAUcs = " "
        closeKMc = 0.0
        closeKMcs = " "
        closeKMcn = 0
        moondistcn = 0.0
        moondistc = " "
        ' Every line is scanned with no early exit, so when several lines match, the last one
        ' wins.
        For e9 = 1 To cado
            ' Searches for "YYYY-" with the flyby year, then year-1, then year+1. For flybyvgl
            ' "2029 04 13" the searches are "2029-", "2028-" and "2030-".
            sdummy = Mid(flybyvgl, 1, 4) + "-"
            m = InStr(co(e9), sdummy)
            If m = 0 Then
                jahrn = Val(Mid(flybyvgl, 1, 4)) - 1
                sdummy = Trim(Str(jahrn)) + "-"
                m = InStr(co(e9), sdummy)
                If m = 0 Then
                    jahrn = Val(Mid(flybyvgl, 1, 4)) + 1
                    sdummy = Trim(Str(jahrn)) + "-"
                    m = InStr(co(e9), sdummy)
                End If
            End If
            If m > 0 Then
                ' The 11 characters from the match, such as "2029-Apr-13", have the month
                ' abbreviation at positions 6 to 8, which flyby turns into a number.
                flybydatec = Mid(co(e9), m, 11)                 ' <-- flyby date
                sdummy = Mid(flybydatec, 6, 3)
                flyby()
                ' The distance in AU is read from a fixed column: 18 characters starting 20 after
                ' the start of the date.
                nomdistc = Mid(co(e9), m + 20, 18)
                nomdistcn = Val(nomdistc)
                closeAUcs = nomdistc
                ' Uses 1 AU = 149597870.7 km. For example, 0.000254 AU gives about 37998 km, and
                ' dividing by 384403 gives about 0.099 lunar distances.
                closeKMc = 149597870.700 * nomdistcn
                closeKMcs = Str(closeKMc)
                closeKMcn = Val(closeKMcs)
                closeKMcs = Str(closeKMcn)
                moondistcn = closeKMc / 384403.0               ' distance in units of mean moon-distance
                moondistcn = Round(moondistcn, 3)
                moondistc = Str(moondistcn)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rewrites flybydatec from "YYYY-Mon-DD" to "YYYY MM DD", so "2029-Apr-13" becomes "2029 04
    ''' 13". After a match, sdummy holds the old date, so none of the later month tests can match
    ''' again. An unknown abbreviation leaves flybydatec unchanged.
    ''' </summary>
    Private Sub flyby()
        If sdummy = "Jan" Then
            sdummy = flybydatec : flybydatec = Mid(sdummy, 1, 4) + " 01 " + Mid(sdummy, 10, 2)
        End If
        If sdummy = "Feb" Then
            sdummy = flybydatec : flybydatec = Mid(sdummy, 1, 4) + " 02 " + Mid(sdummy, 10, 2)
        End If
        If sdummy = "Mar" Then
            sdummy = flybydatec : flybydatec = Mid(sdummy, 1, 4) + " 03 " + Mid(sdummy, 10, 2)
        End If
        If sdummy = "Apr" Then
            sdummy = flybydatec : flybydatec = Mid(sdummy, 1, 4) + " 04 " + Mid(sdummy, 10, 2)
        End If
        If sdummy = "May" Then
            sdummy = flybydatec : flybydatec = Mid(sdummy, 1, 4) + " 05 " + Mid(sdummy, 10, 2)
        End If
        If sdummy = "Jun" Then
            sdummy = flybydatec : flybydatec = Mid(sdummy, 1, 4) + " 06 " + Mid(sdummy, 10, 2)
        End If
        If sdummy = "Jul" Then
            sdummy = flybydatec : flybydatec = Mid(sdummy, 1, 4) + " 07 " + Mid(sdummy, 10, 2)
        End If
        If sdummy = "Aug" Then
            sdummy = flybydatec : flybydatec = Mid(sdummy, 1, 4) + " 08 " + Mid(sdummy, 10, 2)
        End If
        If sdummy = "Sep" Then
            sdummy = flybydatec : flybydatec = Mid(sdummy, 1, 4) + " 09 " + Mid(sdummy, 10, 2)
        End If
        If sdummy = "Oct" Then
            sdummy = flybydatec : flybydatec = Mid(sdummy, 1, 4) + " 10 " + Mid(sdummy, 10, 2)
        End If
        If sdummy = "Nov" Then
            sdummy = flybydatec : flybydatec = Mid(sdummy, 1, 4) + " 11 " + Mid(sdummy, 10, 2)
        End If
        If sdummy = "Dec" Then
            sdummy = flybydatec : flybydatec = Mid(sdummy, 1, 4) + " 12 " + Mid(sdummy, 10, 2)
        End If

    End Sub
    ''' <summary>
    ''' Loads ESA-&lt;objesa&gt;.txt into eo(1..esao), skipping lines that begin with "BODY". Unlike
    ''' cadobj, there is no length cutoff. It then extracts the Earth approach nearest the flyby
    ''' year.
    ''' </summary>
    Private Sub esaobj()
        esao = 0
        ordner = RTrim(ordner3) + "ESA-" + (Trim(objesa)) + ".txt"
        If File.Exists(RTrim(ordner)) Then
            Try
                '*** reader
                Dim stream1 As New FileStream(ordner, FileMode.Open)
                Dim reader1 As New StreamReader(stream1)
                Do While reader1.Peek <> -1
                    z50 = reader1.ReadLine
                    s1 = Mid(z50, 1, 4)
                    If s1 <> "BODY" Then esao = esao + 1 : eo(esao) = z50
                Loop
                reader1.Close()
            Catch ex As Exception
            End Try
        End If
        nomdist = " " : nomdistn = 0.0
        divisor = " " : divisorn = 0
        closeAU = 0.0 : closeAUs = " "
        closeKM = 0.0 : closeKMs = " " : closeKMn = 0
        flybydate = " "
        moondistn = 0.0 : moondist = " "
        esafound = "N"
        For e9 = 1 To esao
            ' Only rows with "EARTH" at columns 8 to 12 count. Their year sits at columns 14 to 17
            ' and is compared with the flyby year, then year-1, then year+1.
            If Mid(eo(e9), 8, 5) = "EARTH" Then
                sdummy = Mid(flybyvgl, 1, 4)
                m = InStr(Mid(eo(e9), 14, 4), sdummy)
                If m = 0 Then
                    jahrn = Val(Mid(flybyvgl, 1, 4)) - 1
                    sdummy = Trim(Str(jahrn))
                    m = InStr(Mid(eo(e9), 14, 4), sdummy)
                    If m = 0 Then
                        jahrn = Val(Mid(flybyvgl, 1, 4)) + 1
                        sdummy = Trim(Str(jahrn))
                        m = InStr(Mid(eo(e9), 14, 4), sdummy)
                    End If
                End If
                If m > 0 Then
                    ' The distance is stored as a 17-character mantissa at column 65 and a
                    ' 2-character exponent at column 84, and closeAU = mantissa / 10^exponent. For
                    ' example, a mantissa of 2.54 with exponent 04 gives 0.000254 AU.
                    nomdist = Mid(eo(e9), 65, 17)
                    nomdistn = Val(nomdist)
                    divisor = Mid(eo(e9), 84, 2)
                    divisorn = Val(divisor)
                    closeAU = nomdistn / 10.0 ^ divisorn
                    closeAUs = Str(closeAU)
                    closeKM = 149597870.700 * closeAU
                    closeKMs = Str(closeKM)
                    closeKMn = Val(closeKMs)
                    closeKMs = Str(closeKMn)
                    flybydate = Mid(eo(e9), 14, 10)
                    ' Overwrites the separators at positions 5 and 8 with spaces, giving the same
                    ' "YYYY MM DD" form that flyby produces for the CAD date.
                    Mid(flybydate, 5, 1) = " " : Mid(flybydate, 8, 1) = " "
                    moondistn = closeKM / 384403.0          ' distance in units of mean moon-distance
                    moondistn = Round(moondistn, 3)
                    moondist = Str(moondistn)
                    esafound = "Y"
                End If
            End If
        Next
        ' Setting esao to 0 when no Earth row matched lets other code treat esao = 0 as "no ESA
        ' data", even though eo still holds the lines.
        If esafound = "N" Then esao = 0
    End Sub
    ''' <summary>
    ''' Copies shared values from NEOPlanner's fields into this form's fields and builds raclette by
    ''' overwriting positions 11 to 18 of an 18-space string.
    ''' </summary>
    Private Sub Codes2()
        clara = NEOPlanner.clara
        bande = NEOPlanner.bande
        corona = NEOPlanner.corona
        pfeil = NEOPlanner.pfeil
        hardware = NEOPlanner.hardware
        raclette = "                  "
        muss = NEOPlanner.muss
        beule = NEOPlanner.beule
        leberwurst = NEOPlanner.leberwurst
        ati = NEOPlanner.ati
        lucas = NEOPlanner.lucas
        bogen = NEOPlanner.bogen
        basta = NEOPlanner.basta
        spessart = NEOPlanner.spessart
        Mid(raclette, 17, 2) = "de"
        Mid(raclette, 11, 6) = "lekom."
        hwlog = NEOPlanner.hwlog
        besserwisser = NEOPlanner.besserwisser
    End Sub
    ''' <summary>
    ''' Takes the first row of er(1..esar) whose first 10 characters equal objesa. If no row
    ''' matches, zesar stays all blanks, so later column reads return spaces.
    ''' </summary>
    Private Sub esarecent()
        zesar = "....+....1....+....2....+....3....+....4....+....5....+....6....+....7....+....8....+....9....+...10....+...11....+...12."
        zesar = "                                                                                                                         "
        For e9 = 1 To esar
            If Mid(er(e9), 1, 10) = objesa Then
                zesar = er(e9)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same lookup as esarecent, but over eu(1..esau) into zesau.
    ''' </summary>
    Private Sub esaupcoming()
        zesau = "....+....1....+....2....+....3....+....4....+....5....+....6....+....7....+....8....+....9....+...10....+...11....+...12."
        zesau = "                                                                                                                         "
        For e9 = 1 To esau
            If Mid(eu(e9), 1, 10) = objesa Then
                zesau = eu(e9)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Asks for a window height between minhoehe and the primary screen's working-area height. It
    ''' repeats via label1 until the entry is numeric and in range, then stores it in the settings
    ''' file and relayouts the form.
    ''' </summary>
    Private Sub But_WA_Click(sender As System.Object, e As System.EventArgs) Handles But_WA.Click
        Dim message, title, defaultValue, answer, numeric As Object


        Dim devRect As System.Drawing.Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        nWorkingWidth = devRect.Width
        nWorkingHeight = devRect.Height
        hoehe = Trim(Str(nWorkingHeight)) : hoehen = Val(hoehe)
        ' When the screen is smaller than the minimum, no valid entry exists, so the dialog is
        ' never shown.
        If minhoehen > hoehen Then Exit Sub

label1:
        message = "Enter a value between " + minhoehe + " and " + hoehe
        title = "Set the height of the window"

        defaultValue = Trim(Str(WAheight))
        answer = InputBox(message, title, defaultValue, -1, -1)
        ' An empty answer, as from Cancel, ends the entry without a change.
        If answer = "" Then Exit Sub
        numeric = IsNumeric(answer)
        If numeric = False Then
            MessageBox.Show("Only numerical values are valid, please repeat your entry")
            GoTo label1
        End If

        ' The entry is rounded before the range check, so 799.6 is tested as 800.
        neuehoehen = Round(Val(answer), 0)
        If neuehoehen > hoehen Or neuehoehen < minhoehen Then
            MessageBox.Show("Enter a value between " + minhoehe + " and " + hoehe + ", please repeat your entry")
            GoTo label1
        End If

        ' The settings field is 4 columns wide (positions 11 to 14), so values below 1000 get a
        ' leading zero, for example 850 becomes "0850".
        If neuehoehen < 1000 Then
            neuehoehe = "0" & Trim(Str(neuehoehen))
        Else
            neuehoehe = Trim(Str(neuehoehen))
        End If

        ' The whole settings file is read into tset and closed, then recreated with only the
        ' <WAobjinf> line changed. FileMode.Open throws if the file does not exist.
        ordnerset = "C:\neosettings\settings_" + RTrim(s_obsactiv) + ".dat"
        Dim stream4 As New FileStream(ordnerset, FileMode.Open)
        Dim reader4 As New StreamReader(stream4)
        z1 = 0
        Do While reader4.Peek <> -1
            set80 = reader4.ReadLine
            z1 = z1 + 1
            tset(z1) = set80
        Loop
        reader4.Close()
        ' An empty settings file is left alone, and WAheight keeps its old value.
        If z1 > 0 Then
            Dim stream5 As New FileStream(ordnerset, FileMode.Create)
            Dim writer5 As New StreamWriter(stream5)
            For i = 1 To z1
                set80 = tset(i)
                If Mid(set80, 1, 10) = "<WAobjinf>" Then
                    Mid(set80, 11, 4) = neuehoehe
                    s_WAobjinf = Mid(set80, 11, 4) : WAheight = Val(s_WAobjinf)
                End If
                writer5.WriteLine(set80)
            Next i
            writer5.Close()
        End If
        workingarea()
        Refresh()
    End Sub
    ''' <summary>
    ''' Looks up the 3-character code in Lbl_obs in ObsCodes.txt and shows 70 characters from column
    ''' 31 as the observatory name. A match jumps past the not-found handling, and the code "XXX" is
    ''' shown as the default observatory.
    ''' </summary>
    Private Sub ObservatoryCheck()
        Lbl_observatory.Text = ""
        StatusLbl1.Text = ""

        '*** find up-to-date ObsCodes.txt file
        ordner = RTrim(ordner3) + "ObsCodes.txt"
        Dim stream As New FileStream(ordner, FileMode.Open)
        Dim reader As New StreamReader(stream)
        Lbl_observatory.Text = ""
        Do While reader.Peek <> -1
            set160 = reader.ReadLine
            If Mid(set160, 1, 3) = Lbl_obs.Text Then
                Lbl_observatory.Text = Mid(set160, 31, 70)
                GoTo label2
            End If
        Loop
        If Lbl_obs.Text <> "XXX" Then
            StatusLbl1.Text = "not listed Observatory; retry your entry, please"
        Else
            Lbl_observatory.Text = "Default Observatory"
        End If
' Both the match and no-match paths reach this label, so the reader is always closed.
label2:
        reader.Close()
    End Sub
    ''' <summary>
    ''' Same lookup keyed on the obs field, storing 50 characters of the name in obstext. obstext
    ''' stays " " when the code is not listed.
    ''' </summary>
    Private Sub ObservatoryRead()
        obstext = " "
        ordner = RTrim(ordner3) + "ObsCodes.txt"
        Dim stream As New FileStream(ordner, FileMode.Open)
        Dim reader1 As New StreamReader(stream)
        Do While reader1.Peek <> -1
            set160 = reader1.ReadLine
            If Mid(set160, 1, 3) = obs Then obstext = Mid(set160, 31, 50) : Exit Do
        Loop
        reader1.Close()
    End Sub
    Private Sub But_explanations_Click(sender As System.Object, e As System.EventArgs) Handles But_explanations.Click
        ' Opens the explanation page through Help.ShowHelp, with the label as the parent control.
        Help.ShowHelp(Lbl_explantions, "https://www.astro-site.example/neoplanner_objectinformation.htm")
    End Sub
    ''' <summary>
    ''' Prints the form by rendering it to a bitmap of the form's size and drawing it at the page
    ''' origin. HasMorePages is never set, so only one page is printed.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Create Bitmap and draw the complete form to the bitmap
        Dim bmp As New Bitmap(Width, Height)
        DrawToBitmap(bmp, New Rectangle(0, 0, Width, Height))
        ' Print Bitmap
        e.Graphics.DrawImage(bmp, 0, 0)
        bmp.Dispose()
    End Sub
    Private Sub But_MOID_Click(sender As System.Object, e As System.EventArgs) Handles But_MOID.Click
        ' objinfo writes the export file before the NEORanking form is shown.
        objinfo()
        NEORanking.Show()
    End Sub
    ''' <summary>
    ''' Builds one fixed-width line per ListView item from subitems 0 to 15 and writes all lines to
    ''' ObjectInformation.txt in ordnerarchiv, replacing its contents. Each item needs 16 subitems,
    ''' or SubItems(j) throws.
    ''' </summary>
    Private Sub objinfo()
        text1 = "" : text2 = ""
        For Each lvi As ListViewItem In ListView.Items
            For j = 0 To 15
                ' Column 0 is right-aligned in three characters, so "7" becomes "  7 ".
                If j = 0 Then
                    sdummy = Trim(lvi.SubItems(j).Text)
                    If Len(sdummy) = 1 Then
                        text1 += "  " + lvi.SubItems(j).Text + " "
                    Else
                        If Len(sdummy) = 2 Then
                            text1 += " " + lvi.SubItems(j).Text + " "
                        Else
                            text1 += lvi.SubItems(j).Text + " "
                        End If
                    End If
                Else
                    If j = 1 Then
                        ' Column 1 is cut to 10 characters.
                        If Len(lvi.SubItems(j).Text) > 10 Then
                            sdummy = Mid(lvi.SubItems(j).Text, 1, 10)
                            text1 += sdummy + " "
                        Else
                            text1 += lvi.SubItems(j).Text + " "
                        End If
                    Else
                        If j = 5 Then
                            ' Columns 5, 10, 12 and 13 are left-aligned and padded to 55, 10, 11
                            ' and 11 characters. Longer text is not cut: j1 turns negative and the
                            ' padding loop does not run.
                            j1 = Len(lvi.SubItems(j).Text) : j1 = 55 - j1
                            text1 += lvi.SubItems(j).Text
                            For j2 = 1 To j1 : text1 += " " : Next
                            text1 += " "
                        Else
                            If j = 10 Then
                                j1 = Len(lvi.SubItems(j).Text) : j1 = 10 - j1
                                text1 += lvi.SubItems(j).Text
                                For j2 = 1 To j1 : text1 += " " : Next
                                text1 += " "
                            Else
                                If j = 12 Then
                                    j1 = Len(lvi.SubItems(j).Text) : j1 = 11 - j1
                                    text1 += lvi.SubItems(j).Text
                                    For j2 = 1 To j1 : text1 += " " : Next
                                    text1 += " "
                                Else
                                    If j = 13 Then
                                        j1 = Len(lvi.SubItems(j).Text) : j1 = 11 - j1
                                        text1 += lvi.SubItems(j).Text
                                        For j2 = 1 To j1 : text1 += " " : Next
                                        text1 += " "
                                    Else
                                        text1 += lvi.SubItems(j).Text + " "
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            i5 = Len(text1)
            ' Appends 186 - i5 spaces, so each line is 186 characters long unless it is already
            ' longer.
            For i6 = i5 To 185 : text1 += " " : Next

            text2 += text1 + vbCrLf : text1 = ""
        Next
        System.IO.File.WriteAllText(ordnerarchiv + "ObjectInformation.txt", text2)
    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        sUrl = "https://neo.ssa.esa.int/computer-access"
        ' Opens the ESA computer-access page in the default browser.
        System.Diagnostics.Process.Start(sUrl)
    End Sub
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Opens the JPL API page in the default browser.
        sUrl = "https://ssd-api.jpl.nasa.gov/"
        System.Diagnostics.Process.Start(sUrl)
    End Sub
    Private Sub But_orbit_Click(sender As System.Object, e As System.EventArgs) Handles But_orbit.Click
        ' light tracks whether ListView1 is visible, and the button colour shows that state: dark
        ' blue when shown, olive when hidden.
        If light = False Then
            But_orbit.BackColor = Color.DarkBlue : ListView1.Visible = True : ListView1.Show() : light = True
        Else
            But_orbit.BackColor = Color.Olive : ListView1.Visible = False : light = False
        End If

    End Sub
    Private Sub ListView1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        ' Selecting a row runs the same toggle, so a selection while the list is visible hides it.
        If light = False Then
            But_orbit.BackColor = Color.DarkBlue : ListView1.Visible = True : ListView1.Show() : light = True
        Else
            But_orbit.BackColor = Color.Olive : ListView1.Visible = False : light = False
        End If
    End Sub
End Class
