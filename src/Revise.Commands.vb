' Commands for the revise list: they read the selected ListView row into shared fields, reorder
' and renumber rows of the a1 planning array, and write those rows out to separate files. They
' also rerun an external loader, look up observatories and store a window height in the settings
' file. a1 rows are fixed-width text, with the position number in columns 166 to 168, a status
' letter in column 25 and a type code in columns 26 to 28; data rows start at index 4. The shift
' commands change a1 only in memory, using c1 as a scratch copy, and only Orchwrite puts the
' result on disk. Refresh methods called from other threads re-enter themselves on the UI thread
' through Invoke.
Imports System.Math
Imports System.Net.Mail
Imports WinSCP
Imports Newtonsoft.Json
Imports System.IO
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Web
Imports System.Net.Http
Imports System.Security.Cryptography
Imports System.Threading.Thread
Imports System.Drawing.Printing
Partial Public Class Revise
    Inherits System.Windows.Forms.Form

    Private Shared light As Boolean
    Private Shared pfeil As String
    ''' <summary>
    ''' Upper bound of the c1d lookup in exesearch.
    ''' </summary>
    Private Shared ed As Integer
    Private Shared ir As Integer
    Private Shared ic As Integer
    Private Shared ic2 As Integer
    ''' <summary>
    ''' True only while RefreshRevise reloads the template and refills the list.
    ''' </summary>
    Private Shared neocpchk As Boolean
    Private Shared obj As String
    Private Shared s1 As String
    Private Shared set80, set160 As String
    Private Shared s_obsactiv, s_WArevise As String
    ''' <summary>
    ''' Current window height, taken from the four characters after the &lt;WArevise&gt; tag in the
    ''' settings file.
    ''' </summary>
    Private Shared WAheight As Integer
    Private Shared ordner, ordner3, ordnerplanning, ordnerorch, ordnerset, ordnerarchiv As String
    Private Shared raclette, bogen, muss, beule, bande, spessart As String
    Private Shared clara, lucas, corona, leberwurst, besserwisser As String
    Private Shared ati, basta As String
    Private Shared hardware, hwlog As String
    Private Shared nWorkingWidth As Integer
    Private Shared nWorkingHeight As Integer
    Private Shared hoehe As String
    Private Shared hoehen As Integer
    Private Shared breite As String
    Private Shared breiten As Integer
    Private Shared minhoehe As String
    Private Shared minhoehen As Integer
    Private Shared neuehoehe As String
    Private Shared neuehoehen As Integer

    ''' <summary>
    ''' Copies the selected row's sub-items into the shared fields that ExecuteSearch uses, derives
    ''' the object type and looks up the uncertainty character, then refreshes or opens the search
    ''' window.
    ''' </summary>
    Private Sub exesearch()

        sternbild = ""
        Posi = Item.SubItems(0).Text
        Objekt = Item.SubItems(1).Text
        ' The object type follows the name column's fore color: DarkRed or Firebrick gives NEOCP,
        ' ForestGreen gives Comet, Black reads the code from a1, and any other color falls back to
        ' "NEO  ".
        If Item.SubItems(1).ForeColor = Color.DarkRed Or Item.SubItems(1).ForeColor = Color.Firebrick Then
            Objekttyp = "NEOCP"
        Else
            If Item.SubItems(1).ForeColor = Color.ForestGreen Then
                Objekttyp = "Comet"
            Else
                If Item.SubItems(1).ForeColor = Color.Black Then
                    ' The type code is read from a1 at index position+3, after the three header
                    ' lines. Two spaces pad it to five characters, the same width as "NEOCP",
                    ' "Comet" and "NEO  ".
                    j3 = Val(Item.SubItems(0).Text)             ' Position in ca-Arry
                    Objekttyp = Mid(a1(j3 + 3), 26, 3) & "  "        ' MPC, MPO, UFO
                Else
                    Objekttyp = "NEO  "
                End If
            End If
        End If
        ' j3 is set again here because the branch above sets it only for black rows.
        j3 = Val(Item.SubItems(0).Text)             ' Position in ca-Arry
        raexes = Item.SubItems(4).Text
        decexes = Item.SubItems(5).Text
        ObjVmag = Item.SubItems(9).Text
        ' A two-character magnitude such as "18" becomes "18.0", so that all values show one
        ' decimal; "18.5" is left as it is.
        If Len(ObjVmag) = 2 Then
            ObjVmag &= ".0"
        End If
        ObjPA = Item.SubItems(11).Text
        exptime = Item.SubItems(14).Text
        numimages = Item.SubItems(15).Text
        timelocal = Item.SubItems(19).Text
        Objtrail = Item.SubItems(22).Text
        raexes2 = Item.SubItems(24).Text
        decexes2 = Item.SubItems(25).Text
        originx = Item.SubItems(26).Text
        raexesm = Item.SubItems(27).Text
        decexesm = Item.SubItems(28).Text
        sternbild = Item.SubItems(29).Text


        laenge = Len(Objekt)
        sdummy = RTrim(Mid(Objekt, 1, laenge))
        uncer = " "

        ' Linear search of c1d(1..ed), comparing the name in columns 10 to 21; the first match
        ' wins. With no match, uncer stays a single space and obj keeps its previous value.
        For g As Integer = 1 To ed Step 1
            If sdummy = RTrim(Mid(c1d(g), 10, 12)) Then                             'find objekt in Astorb 
                obj = sdummy
                uncer = Mid(c1d(g), 125, 1)
                Exit For
            End If
        Next g
        settingsupdate()
        exeszaehler = 1
        ' An open, visible search window is refreshed in place rather than shown again.
        If Not ExecuteSearch.IsDisposed AndAlso ExecuteSearch.Visible Then
            ExecuteSearch.RefreshExecuteSearch()
        Else
            ExecuteSearch.Show()
        End If

    End Sub

    ''' <summary>
    ''' Moves the selected row up by a user-given count, pushing the rows it passes down by one,
    ''' then renumbers. Example with y=7 and Anzahl=2: c1(4..6) gets a1(4..6), a1(5) gets the old
    ''' row 7, a1(4) is restored, and a1(6..7) get the old rows 5 and 6, giving the order 4, 7, 5,
    ''' 6.
    ''' </summary>
    Private Sub OrchShiftup()
        ' c1 is scratch space indexed like a1, so earlier contents are wiped first.
        For f = 1 To 400                              'clear
            c1(f) = ""
        Next

        Posi = Item.SubItems(0).Text
        Objekt = Item.SubItems(1).Text

        Anzahl = 1
        Defaultx = Str(Anzahl)
        ' Cancel or non-numeric input gives Val = 0, which ends the command without changes.
        Anzahl = Val(InputBox(Objekt, "  How many lines should be shifted up? ", Defaultx))
        If Anzahl <= 0 Then
            Exit Sub
        End If

        For y = 1 To a Step 1
            ' The row is found by the position number stored in columns 166 to 168, not by its
            ' array index.
            posin = Val(Posi)                                           'find position in list
            positabn = Val(Mid(a1(y), 166, 3))
            If posin = positabn Then
                If y = 4 Then                                                   'this is the first line
                    Exit For
                End If
                f = y - Anzahl                                              'partner for shifting up
                ' The move is clamped at the first data row: y=6 with Anzahl=5 gives f=1, so
                ' Anzahl becomes 2 and the row lands at index 4.
                If f < 4 Then                                                   'limit
                    Anzahl = y - 4
                End If
                e = 3                                                       'clear c1-array
                For g = 4 To y - 1 Step 1
                    Z1 = a1(g)
                    e = e + 1
                    c1(e) = Z1
                Next
                Z1 = a1(y)                                                  'insert selected   
                a1(y - Anzahl) = Z1

                If y - Anzahl > 4 Then                                          'fill up line above still listed below
                    For f = 4 To y - Anzahl - 1 Step 1
                        a1(f) = c1(f)
                    Next
                End If
                For f = y - Anzahl + 1 To y Step 1             'insert moved lines
                    a1(f) = c1(f - 1)
                Next
                Exit For
            End If
        Next
        g = 0
        ' Every row that does not start with "." or "START" gets a new sequential number,
        ' zero-padded to three digits (7 gives "007", 42 gives "042"), written over columns 166 to
        ' 168.
        For y = 1 To a Step 1                                   'renumber all lines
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
                sdummy = "00" & sdummy
            Else
                If g < 100 Then
                    sdummy = "0" & sdummy
                End If
            End If
            Mid(a1(y), 166, 3) = sdummy
        Next

    End Sub

    ''' <summary>
    ''' Moves the selected row down by a user-given count, pulling the rows it passes up by one,
    ''' then renumbers. Example with a=10, y=5 and Anzahl=2: c1(6..9) gets a1(6..9), a1(7) gets the
    ''' old row 5, a1(5..6) get the old rows 6 and 7, and rows 8 and 9 are rewritten unchanged.
    ''' </summary>
    Private Sub OrchShiftdown()
        For f = 1 To 400                              'clear
            c1(f) = ""
        Next

        Posi = Item.SubItems(0).Text
        Objekt = Item.SubItems(1).Text

        Anzahl = 1
        Defaultx = Str(Anzahl)
        Anzahl = Val(InputBox(Objekt, "  How many lines should be shifted down? ", Defaultx))
        If Anzahl <= 0 Then
            Exit Sub
        End If

        For y = 1 To a Step 1
            posin = Val(Posi)                                           'find position in list
            positabn = Val(Mid(a1(y), 166, 3))
            If posin = positabn Then
                ' Only rows up to a-2 can move, and row a is never copied or overwritten.
                If y <= a - 2 Then                                      ' this is not the very last line
                    f = y + Anzahl                                      'partner for shifting down
                    ' Clamp: a=10, y=7 and Anzahl=5 gives f=12 > 8, so Anzahl becomes 2 and the
                    ' row lands at a-1.
                    If f > a - 2 Then                                   'limit
                        Anzahl = a - y - 1
                    End If
                    e = y                                               'clear c1-array
                    For g = y + 1 To a - 1 Step 1
                        Z1 = a1(g)
                        e = e + 1
                        c1(e) = Z1                                      'content of lines below y
                    Next
                    Z1 = a1(y)                                          'insert selected   
                    a1(y + Anzahl) = Z1

                    For f = y To y + Anzahl - 1                         'insert moved lines
                        a1(f) = c1(f + 1)
                    Next
                    For f = y + Anzahl + 1 To a - 1
                        a1(f) = c1(f)
                    Next
                End If
                Exit For
            End If
        Next
        g = 0
        For y = 1 To a Step 1                                   'renumber all lines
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
                sdummy = "00" & sdummy
            Else
                If g < 100 Then
                    sdummy = "0" & sdummy
                End If
            End If
            Mid(a1(y), 166, 3) = sdummy
        Next

    End Sub

    ''' <summary>
    ''' Sorts a1 by its column-25 letter. Rows without "D" overwrite orchtemplate.txt, "D" rows are
    ''' appended to orchdelete.txt, and "G" rows are appended to orchgroup.txt as well as going into
    ''' the template. Rows that are empty or start with a space or control character fail the &gt; "
    ''' " test and are skipped.
    ''' </summary>
    Private Sub Orchwrite()

        ordner = RTrim(ordnerplanning) & "orchtemplate.txt"                'die neue Datei schreiben
        Dim srcFile3 = New FileStream(ordner, FileMode.Create)
        Dim sw3 = New StreamWriter(srcFile3)

        ordner = RTrim(ordnerplanning) & "orchdelete.txt"                'die neue Datei schreiben
        Dim srcFile4 = New FileStream(ordner, FileMode.Append)
        Dim sw4 = New StreamWriter(srcFile4)

        ordner = RTrim(ordnerplanning) & "orchgroup.txt"                'die neue Datei schreiben
        Dim srcFile5 = New FileStream(ordner, FileMode.Append)
        Dim sw5 = New StreamWriter(srcFile5)

        For y = 1 To a Step 1
            s1 = Mid(a1(y), 1, 1)
            Z1 = a1(y)
            If s1 > " " And Mid(a1(y), 25, 1) <> "D" Then
                sw3.WriteLine(Z1)
            Else
                If s1 > " " And Mid(a1(y), 25, 1) = "D" Then
                    sw4.WriteLine(Z1)
                End If
            End If
            If s1 > " " And Mid(a1(y), 25, 1) = "G" Then
                sw5.WriteLine(Z1)
            End If
        Next
        sw3.Close()
        sw4.Close()
        sw5.Close()

    End Sub

    ''' <summary>
    ''' Copies orchtemplate.txt to mpcneoorchestrate.txt, then runs OrchestratescriptLoad.exe with
    ''' the settings path in ordnerset and blocks until it exits. The progress bar goes from 0 to 10
    ''' and then to 80.
    ''' </summary>
    Private Sub Repeat()
        Cursor = Cursors.WaitCursor
        ProgressBar1.Refresh()
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        ProgressBar1.Step = 10
        ProgressBar1.PerformStep()

        ordner = RTrim(ordnerplanning) & "mpcneoorchestrate.txt"
        ordnerorch = RTrim(ordnerplanning) & "orchtemplate.txt"
        FileCopy(ordnerorch, ordner)                                                                'Schutz des precompute durch Kopie auf mpcneoorchestrate.txt

        Try                                                                                         'Starte OrchestratescriptLoad.exe (Kopie von Kopie Konsole.exe)
            Dim p = Programmstart("OrchestratescriptLoad.exe", ordnerset)
            p.WaitForExit()
            p.Close()
        Catch ex As Exception
            MessageBox.Show("Error process OrchestratescriptLoad.exe")
        End Try

        StatusLbl1.Text = "Repeat Planning of the coming night finished"
        ProgressBar1.Step = 70
        ProgressBar1.PerformStep()

    End Sub


    Private Sub But_Object_Information_Click(sender As Object, e As EventArgs) Handles But_Object_Information.Click
        Object_Information.Show()

    End Sub

    Private Sub But_Ephem_Click(sender As Object, e As EventArgs) Handles But_Ephem.Click
        ordner = ordnerarchiv & "EphLinks.txt"
        ' EphLinks.txt in the archive folder is only tested for existence; its contents are not
        ' read. The page opened depends on the active observatory code in s_obsactiv.
        If File.Exists(ordner) Then
            ordner = "https://www.ephemeris-host.example/html/Ephemeris_" & s_obsactiv & ".htm"
            Process.Start(ordner)

        Else
            MessageBox.Show("No ephemeris yet retrieved and saved today (press E on one or more lines and save). Cannot display the links.")
        End If
    End Sub

    Private Sub But_NEOCPCheck_Click(sender As Object, e As EventArgs) Handles But_NEOCPCheck.Click
        NEOCPCheck.Show()

    End Sub

    Sub RefreshRevise()
        ' Called from another thread, the method re-invokes itself on the form's thread before
        ' touching controls.
        If Me.InvokeRequired Then
            Me.Invoke(New del_RefreshRevise(AddressOf RefreshRevise))
        Else
            neocpchk = True
            Templateladen()
            Liste_fuellen()
            neocpchk = False
        End If

    End Sub

    Sub RefreshReviseZeile()
        If Me.InvokeRequired Then
            Me.Invoke(New del_RefreshRevise(AddressOf RefreshReviseZeile))
        Else

            ir = -1
            ' Item is the same shared row variable that exesearch and the shift commands read, so
            ' after this loop it holds the last row. Every row is visited: matches with
            ' NEORanking.objektname are selected and all others deselected.
            For Each Item In ListView.Items
                ir = ir + 1
                Posi = Item.SubItems(0).Text
                objektname = Item.SubItems(1).Text
                If objektname = NEORanking.objektname Then
                    ListView.Items.Item(ir).Selected = True
                    ListView.Select()
                    ic = ListView.Items.Count
                    ic2 = ic - ir
                    ' ListView.Items.Count - ic2 equals ir (count 20 and ir 5 give ic2 15, then 20
                    ' - 15 = 5), so the matched row is scrolled into view.
                    ListView.Items.Item(ListView.Items.Count - ic2).EnsureVisible()
                Else
                    ListView.Items.Item(ir).Selected = False
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same selection pass as RefreshReviseZeile, matching Object_Information.objektname instead.
    ''' </summary>
    Sub RefreshReviseZeile2()
        If Me.InvokeRequired Then
            Me.Invoke(New del_RefreshRevise(AddressOf RefreshReviseZeile2))
        Else
            ir = -1
            For Each Item In ListView.Items
                ir = ir + 1
                Posi = Item.SubItems(0).Text
                objektname = Item.SubItems(1).Text
                If objektname = Object_Information.objektname Then
                    ListView.Items.Item(ir).Selected = True
                    ListView.Select()
                    ic = ListView.Items.Count
                    ic2 = ic - ir
                    ListView.Items.Item(ListView.Items.Count - ic2).EnsureVisible()
                Else
                    ListView.Items.Item(ir).Selected = False
                End If
            Next
        End If
    End Sub


    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Looks up the three-character code in Lbl_obs in ObsCodes.txt and shows the name from columns
    ''' 31 to 100 of the first match. With no match, "XXX" is shown as Default Observatory, and any
    ''' other code leaves a retry message.
    ''' </summary>
    Private Sub ObservatoryCheck()
        Lbl_observatory.Text = ""
        StatusLbl1.Text = ""
        ordner = RTrim(ordner3) & "ObsCodes.txt"
        ' FileMode.Open throws if ObsCodes.txt is missing.
        Dim srcFile = New FileStream(ordner, FileMode.Open)                                      'Auswertung observatory.txt
        Dim sr = New StreamReader(srcFile)
        Lbl_observatory.Text = ""
        While sr.Peek <> -1
            set160 = sr.ReadLine
            If Mid(set160, 1, 3) = Lbl_obs.Text Then
                Lbl_observatory.Text = Mid(set160, 31, 70)
                sr.Close()
                Exit Sub
            End If
        End While
        If Lbl_obs.Text <> "XXX" Then
            StatusLbl1.Text = "not listed Observatory; retry your entry, please"
        Else
            Lbl_observatory.Text = "Default Observatory"
        End If
        sr.Close()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles But_explanations.Click

        Help.ShowHelp(Lbl_explantions, "https://www.planner-help.example/neoplanner_revise.htm")
    End Sub

    ''' <summary>
    ''' Copies shared strings from NEOPlanner. raclette starts as 18 spaces, and the two Mid
    ''' statements below overwrite positions 11 to 18, leaving the first ten as spaces.
    ''' </summary>
    Private Sub Codes2()
        clara = NEOPlanner.clara
        bande = NEOPlanner.bande
        corona = NEOPlanner.corona
        pfeil = NEOPlanner.pfeil
        hardware = NEOPlanner.hardware
        raclette = "                  "                                           '18 char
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
    ''' Asks for a window height between minhoehe and the screen's working-area height, repeating
    ''' the prompt until the input is numeric and in range or is cancelled. It then writes the value
    ''' into the settings file and reapplies the layout.
    ''' </summary>
    Private Sub But_WA_Click(sender As Object, e As EventArgs) Handles But_WA.Click
        Dim workingRectangle As Rectangle = Screen.PrimaryScreen.WorkingArea                   'Größe screen
        nWorkingWidth = workingRectangle.Width                                               'die Breite des Screens
        nWorkingHeight = workingRectangle.Height                                             'die Höhe des Screens
        hoehe = Trim(Str(nWorkingHeight))
        hoehen = Val(hoehe)
        breite = Trim(Str(nWorkingWidth))
        breiten = Val(breite)

        ' If the minimum exceeds the available height, there is no valid value to offer.
        If minhoehen > hoehen Then
            Exit Sub
        End If

InputWH:
        Dim Mitteilung1 As Object = "Enter a value between " & minhoehe & " and " & hoehe                   'WA Window adjust - Höhe
        Dim Titel1 As Object = "Set the height of the window"
        Dim Vorgabe1 As Object = Trim(Str(WAheight))
        Dim wert1 As Object = InputBox(Mitteilung1, Titel1, Vorgabe1)
        ' Cancel returns an empty string, which ends the entry without a change.
        If wert1 = "" Then Exit Sub
        Dim num As Object = IsNumeric(wert1)
        If num = False Then
            MessageBox.Show("Only numerical values are valid, please repeat your entry")
            GoTo InputWH
        End If
        ' Math.Round uses banker's rounding here, so 812.6 gives 813 and 812.5 gives 812.
        neuehoehen = Math.Round(Val(wert1), 0)
        If neuehoehen > hoehen Or neuehoehen < minhoehen Then
            MessageBox.Show("Enter a value between " & minhoehe & " and " & hoehe & ", please repeat your entry")
            GoTo InputWH
        End If
        ' The settings field holds four characters: 850 is stored as "0850".
        If neuehoehen < 1000 Then
            neuehoehe = "0" & Trim(Str(neuehoehen))
        Else
            neuehoehe = Trim(Str(neuehoehen))
        End If


        '-- Change Settings
        ordnerset = "C:\neosettings\settings_" & RTrim(Lbl_obs.Text) & ".dat"
        Dim srcFile10 = New FileStream(ordnerset, FileMode.Open)
        Dim sr10 = New StreamReader(srcFile10)
        Z1 = 0
        ' The whole file is buffered in tset first, because the file is recreated below; an empty
        ' file leaves Z1 = 0 and is not rewritten.
        While sr10.Peek <> -1
            set80 = sr10.ReadLine
            Z1 = Z1 + 1
            tset(Z1) = set80
        End While
        sr10.Close()
        If Z1 > 0 Then
            Dim srcFile11 = New FileStream(ordnerset, FileMode.Create)
            Dim sw11 = New StreamWriter(srcFile11)

            For i = 1 To Z1
                set80 = tset(i)
                ' Only the four characters after the tag change, and every other line is written
                ' back as read; WAheight takes the new value.
                If Mid(set80, 1, 10) = "<WArevise>" Then
                    Mid(set80, 11, 4) = neuehoehe
                    s_WArevise = Mid(set80, 11, 4)
                    WAheight = Val(s_WArevise)
                End If
                sw11.WriteLine(set80)
            Next
            sw11.Close()
        End If

        workingarea()
        Refresh()


    End Sub


    ''' <summary>
    ''' Captures the whole form at its current size into a bitmap and draws it at the page's
    ''' top-left corner; HasMorePages is never set, so one page is printed.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim doso As New Bitmap(Me.Width, Me.Height)
        Me.DrawToBitmap(doso, New Rectangle(0, 0, Me.Width, Me.Height))
        e.Graphics.DrawImage(doso, 0, 0)

    End Sub

    ''' <summary>
    ''' Toggles ListBox1 and the button color, with the state kept in the shared light flag.
    ''' </summary>
    Private Sub But_light_Click(sender As Object, e As EventArgs) Handles But_light.Click
        If light = False Then
            But_light.BackColor = Color.DarkBlue
            ListBox1.Visible = True
            ListBox1.Show()
            light = True
        Else
            But_light.BackColor = Color.Olive
            ListBox1.Visible = False
            light = False
        End If
    End Sub

End Class
