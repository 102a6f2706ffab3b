' Reads a global settings file to find the active observatory, then that observatory's own
' settings file to build folder paths, the last planning date and a stored window height. With
' those values it loads a text file of fixed-column records for the selected observatory and date
' and shows them in a detail list. The list shows a reason decoded from a two-letter code and two
' magnitudes, one of which is coloured red. Laden must run before workingarea and Liste_fuellen,
' which read the shared fields it sets, and its fehler value decides whether they run. The height
' button checks a new height, writes it back into the observatory settings file and lays the form
' out again, while RefreshSortout repeats the load and list fill on the UI thread.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports System.Net.Mail

Public Class Sortout
    ''' <summary>
    ''' All these fields are Shared, so every instance of the form sees the values left by the most
    ''' recent Laden or button action.
    ''' </summary>
    Shared z120, s800 As String
    Shared b As Integer, bstr As String, d, e, e9, i, i1, i2, z1 As Integer, vmpc, vobs As Double
    Shared mpecissued, mpec, setfile, set80 As String
    Shared s_obsactiv, s_obsselect, s_obslist, s_drive, s_basefolder As String
    Shared s_downast, s_downcomet, s_downneo, s_downobs, s_dailyplan As String
    Shared s_lastexecute, s_lastdate, observatory As String
    Shared s_WArevise, s_WAobjinf, s_WAobjdet, s_WAmthdet, s_WAmonthl, s_WAephdet, s_WAsortout As String
    Shared WAheight As Integer
    Shared ordner, ordner1, ordner2, ordner3, ordner4, ordner5, ordner7 As String
    Shared ordnerobject, ordnerplanning, ordnerorch, ordnerset As String
    Shared sUrl, link As String
    Shared erfolg As String
    ''' <summary>
    ''' Kept record lines, stored from index 1 upward, with at most 5000 slots.
    ''' </summary>
    Shared a1(5000) As String
    Shared SerialA, SerialB, SerialC As Date
    Shared vgldat, vgldat2, vgldat3 As String
    Shared tagex, maxtage As Integer
    Shared datformat As String
    Shared tags, monat, jahr As Integer
    Shared monats, jahrs As String
    Shared monatstart, monatsende, monatsende2 As String
    Shared betreff, betreffsich As String
    Shared sternwarte, monatpub, jahrpub As String
    Shared warte, s10 As String
    ''' <summary>
    ''' Lines of the observatory settings file, stored from index 1 upward, with at most 1000 slots.
    ''' </summary>
    Shared tset(1000) As String
    Shared sdummy As String
    Shared stelle1 As String
    Shared objread As Integer
    ''' <summary>
    ''' Set by Laden: 0 means loading succeeded, 1 the global settings file is missing, 2 no
    ''' observatory code was found, 3 the observatory settings file is missing.
    ''' </summary>
    Public fehler
    Shared objektname, objektname2 As String
    Shared designation As String
    Shared mpecfile As String
    Shared ursprungobs, ursprungmth As String
    Shared vgldatpub As String
    Shared objselect As Integer
    Shared numvorl1, numvorl2, numvorl3 As String
    Shared laenge, anzeige As Integer
    Shared nWorkingWidth, nWorkingHeight As Integer
    Shared hoehe As String
    Shared hoehen As Integer
    Shared minhoehe As String
    Shared minhoehen As Integer
    Shared neuehoehe As String
    Shared neuehoehen As Integer
    Shared diff, betrag As Integer
    Private Sub Sortout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Laden()
        ' Layout and list filling depend on paths and height that only a successful Laden
        ' provides.
        If fehler = 0 Then
            workingarea()
            Liste_fuellen()
        End If
    End Sub
    Private Sub Liste_fuellen()
        Me.Cursor = Cursors.WaitCursor
        ListView3.Clear()
        ListView3.View = View.Details
        ListView3.FullRowSelect = True

        ' The file name joins the download folder, the selected observatory code and the
        ' 10-character date taken from the dailyplan settings line.
        ordner = RTrim(ordner7) & "dokusortout_" & s_obsselect & "_" & s_lastdate & ".txt"
        i = 0
        sdummy = ""
        ' If the file is missing, i stays 0, so the list is left cleared with no rows and no
        ' columns.
        If IO.File.Exists(RTrim(ordner)) Then
            Dim dateistream As System.IO.FileStream
            dateistream = New System.IO.FileStream(ordner, _
            IO.FileMode.Open)
            Dim reader As System.IO.StreamReader
            reader = New System.IO.StreamReader(dateistream)
            Do Until reader.Peek = -1
                z120 = reader.ReadLine
                ' A line is skipped when its first 12 characters match those of the line kept just
                ' before it, so only adjacent repeats are dropped: lines A, A, B, A keep A, B, A.
                If Not Mid(z120, 1, 12) = sdummy Then
                    i = i + 1
                    a1(i) = z120
                    sdummy = Mid(z120, 1, 12)
                End If
            Loop
            reader.Close()
        End If

        ' Clear also removed the columns, so headers are added only when at least one row exists.
        If i > 0 Then
            d = 0
            For b = 1 To i
                d = d + 1
                ' Str puts a leading space before positive numbers, so row 3 shows " 3".
                bstr = Str(d)
                Dim lvwItem As New ListViewItem(bstr, 0)
                lvwItem.UseItemStyleForSubItems = False
                s800 = "                                                                                "
                ' Records are read by fixed character positions within the first 200 characters,
                ' and Mid returns a shorter or empty string when a line ends early.
                s800 = Mid(a1(b), 1, 200)

                ' An object name is red when NEOCP appears anywhere in the record and blue
                ' otherwise.
                i1 = InStr(1, s800, "NEOCP", CompareMethod.Binary)
                If i1 > 0 Then
                    lvwItem.SubItems.Add(Mid(s800, 1, 12))
                    lvwItem.SubItems(1).ForeColor = Color.Red
                Else
                    lvwItem.SubItems.Add(Mid(s800, 1, 12))
                    lvwItem.SubItems(1).ForeColor = Color.Blue
                End If
                sdummy = ""
                ' Characters 27-28 hold the reason code; any code not listed leaves the Reason
                ' cell blank.
                If Mid(s800, 27, 2) = "RW" Then
                    sdummy = "West"
                End If
                If Mid(s800, 27, 2) = "RE" Then
                    sdummy = "East"
                End If
                If Mid(s800, 27, 2) = "MO" Then
                    sdummy = "Moon"
                End If
                If Mid(s800, 27, 2) = "OB" Then
                    sdummy = "last Observation"
                End If
                If Mid(s800, 27, 2) = "SP" Then
                    sdummy = "Speed"
                End If
                If Mid(s800, 27, 2) = "MC" Then
                    sdummy = "Magnitude comet"
                End If
                If Mid(s800, 27, 2) = "MN" Then
                    sdummy = "Magnitude NEO"
                End If
                lvwItem.SubItems.Add(sdummy)
                ' Fixed positions: 48-67 coordinates, 76-79 MPC magnitude, 193-197 observed
                ' magnitude, 102-105 maximum altitude, 115-128 moon data, 152-161 last
                ' observation.
                lvwItem.SubItems.Add(Mid(s800, 48, 20))
                lvwItem.SubItems.Add(Mid(s800, 76, 4)) 'Vmag MPC
                lvwItem.SubItems(4).ForeColor = Color.Blue
                ' für 'Obs < MPC' rot einfaerben, wenn MagMPC > MagVom
                If Mid(s800, 27, 2) = "MC" Or Mid(s800, 27, 2) = "MN" Then
                    ' The string comparison is true as soon as any of the five characters sorts
                    ' above a space.
                    If Mid(s800, 193, 5) > "     " Then
                        sdummy = Mid(s800, 76, 4)
                        vmpc = Val(sdummy)
                        sdummy = Mid(s800, 193, 5)
                        vobs = Val(sdummy)
                        If vobs < vmpc Then lvwItem.SubItems(4).ForeColor = Color.Red
                    End If
                End If


                lvwItem.SubItems.Add(Mid(s800, 193, 5)) 'Vmag vom
                lvwItem.SubItems(5).ForeColor = Color.Blue
                ' für 'Obs >= MPC' rot einfaerben, wenn MagMPC <= MagVom
                If Mid(s800, 27, 2) = "MC" Or Mid(s800, 27, 2) = "MN" Then
                    If Mid(s800, 193, 5) > "     " Then
                        sdummy = Mid(s800, 76, 4)
                        vmpc = Val(sdummy)
                        sdummy = Mid(s800, 193, 5)
                        vobs = Val(sdummy)
                        If vobs >= vmpc Then lvwItem.SubItems(5).ForeColor = Color.Red
                    End If
                End If

                lvwItem.SubItems.Add(Mid(s800, 102, 4)) 'max.Alt.
                lvwItem.SubItems.Add(Mid(s800, 115, 14))
                ' Only comet-magnitude rows get the ninth cell; other rows fill the first eight
                ' columns.
                If Mid(s800, 27, 2) = "MC" Then lvwItem.SubItems.Add(Mid(s800, 152, 10))
                ListView3.Items.Add(lvwItem)
            Next
            ListView3.Columns.Add(" # ", 50)
            ListView3.Columns.Add("Object", 100)
            ListView3.Columns.Add("Reason", 130)
            ListView3.Columns.Add("R.A. + Decl.", 130)
            ListView3.Columns.Add("Vmag MPC", 70)
            ListView3.Columns.Add("Vmag obs", 70)
            ListView3.Columns.Add("max. Alt.", 60)
            ListView3.Columns.Add("Moon Phase, deg, alt", 130)
            ListView3.Columns.Add("last observation", 100)
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Fills the shared settings fields from two files and reports the outcome through fehler; a
    ''' non-zero fehler leaves paths and dates from any earlier load in place.
    ''' </summary>
    Private Sub Laden()
        fehler = 0

        setfile = "C:\neosettings\settings.dat"
        If IO.File.Exists(setfile) Then
        Else
            MessageBox.Show("Settings file not found, abort!")
            fehler = 1
            Exit Sub
        End If

        observatory = "   "
        StatusLbl1.Text = ""
        s_obsselect = "   "
        Dim dateistream As System.IO.FileStream
        dateistream = New System.IO.FileStream(setfile, _
        IO.FileMode.Open)
        Dim reader As System.IO.StreamReader
        reader = New System.IO.StreamReader(dateistream)
        Do Until reader.Peek = -1
            set80 = reader.ReadLine
            ' Lines starting with a dot are skipped, and when several obslist lines exist the last
            ' one sets the observatory code from characters 78-80.
            If Not Mid(set80, 1, 1) = "." Then
                If Mid(set80, 1, 9) = "<obslist>" Then
                    observatory = Mid(set80, 78, 3)
                    s_obslist = Mid(set80, 10, 60)
                    s_obsselect = Mid(set80, 78, 3)
                    s_obsactiv = Mid(set80, 78, 3)
                End If
            End If
        Loop
        reader.Close()

        ' A blank code stops here with fehler 2 and the observatory file is not read.
        If observatory = "   " Then
            MessageBox.Show("No seetings for observatory *blank found, abort!")
            fehler = 2
        Else

            ' RTrim drops padding from the 3-character code, so "AB " gives settings_AB.dat.
            setfile = "C:\neosettings\settings_" & RTrim(observatory) & ".dat"
            If IO.File.Exists(setfile) Then
            Else
                MessageBox.Show("No seetings for observatory " & observatory & " found, abort!")
                fehler = 3
                Exit Sub
            End If

            dateistream = New System.IO.FileStream(setfile, _
                IO.FileMode.Open)
            Dim reader2 As System.IO.StreamReader
            reader2 = New System.IO.StreamReader(dateistream)
            ' Every line is also kept in tset in file order.
            i1 = 0
            Do Until reader2.Peek = -1
                set80 = reader2.ReadLine
                i1 = i1 + 1
                tset(i1) = set80

                ' While no observatory is selected, a folder line not marked done in characters
                ' 77-80 closes the form.
                If s_obsselect = "   " And Mid(set80, 1, 8) = ". folder" And Not Mid(set80, 77, 4) = "done" Then
                    StatusLbl1.Text = "Make the settings for Folder and file structure first, please!"
                    MessageBox.Show("Make the settings For Folder And file Structure first, please!")
                    reader2.Close()
                    Me.Close()
                End If
                If Mid(set80, 1, 7) = "<drive>" Then s_drive = Mid(set80, 8, 10)
                If Mid(set80, 1, 12) = "<basefolder>" Then s_basefolder = Mid(set80, 13, 20)
                If Mid(set80, 1, 9) = "<downast>" Then s_downast = Mid(set80, 10, 20)
                If Mid(set80, 1, 9) = "<downneo>" Then s_downneo = Mid(set80, 10, 20)
                If Mid(set80, 1, 9) = "<downobs>" Then s_downobs = Mid(set80, 10, 20)
                If Mid(set80, 1, 11) = "<downcomet>" Then s_downcomet = Mid(set80, 12, 20)
                ' The dailyplan line also carries the last execution text in characters 40-59 and
                ' the last date in characters 60-69, and that date selects the file that
                ' Liste_fuellen opens.
                If Mid(set80, 1, 11) = "<dailyplan>" Then
                    s_dailyplan = Mid(set80, 12, 20)
                    s_lastexecute = Mid(set80, 40, 20)
                    Lbl_lastexecute.Text = s_lastexecute
                    s_lastdate = Mid(set80, 60, 10)
                End If

                If Mid(set80, 1, 10) = "<WArevise>" Then s_WArevise = Mid(set80, 11, 4)
                If Mid(set80, 1, 10) = "<WAobjinf>" Then s_WAobjinf = Mid(set80, 11, 4)
                If Mid(set80, 1, 10) = "<WAobjdet>" Then s_WAobjdet = Mid(set80, 11, 4)
                If Mid(set80, 1, 10) = "<WAmthdet>" Then s_WAmthdet = Mid(set80, 11, 4)
                If Mid(set80, 1, 10) = "<WAmonthl>" Then s_WAmonthl = Mid(set80, 11, 4)
                If Mid(set80, 1, 10) = "<WAephdet>" Then s_WAephdet = Mid(set80, 11, 4)
                ' The window height is stored as four characters after the tag, for example 0900,
                ' which Val turns into 900.
                If Mid(set80, 1, 10) = "<WAsortou>" Then
                    s_WAsortout = Mid(set80, 11, 4)
                    WAheight = Val(s_WAsortout)
                End If
            Loop
            reader2.Close()

            ' Paths are built by joining trimmed settings values with no separator added, so each
            ' stored value must carry its own separators.
            ordner1 = RTrim(s_drive)
            ordner2 = RTrim(ordner1) & RTrim(s_basefolder)
            ordner3 = RTrim(ordner2) & RTrim(s_downast)
            ordner4 = RTrim(ordner2) & RTrim(s_downcomet)
            ordner5 = RTrim(ordner2) & RTrim(s_downneo)
            ordner7 = RTrim(ordner2) & RTrim(s_downobs)
            ordnerplanning = RTrim(ordner2) & RTrim(s_dailyplan)
            ordnerset = "C:\neosettings\"
            '.............................................
            ' aktuelle Zeit in Statuszeile darstellen
            StatusLblZeit.Text = DateTime.Now
            '.............................................
            StatusActObs.Text = "Active observatory: " & s_obsactiv
        End If
    End Sub
    ''' <summary>
    ''' Sizes the form and moves its controls by the same offset from a base layout 837 pixels high.
    ''' </summary>
    Private Sub workingarea()

        Dim workingRectangle As Rectangle = Screen.PrimaryScreen.WorkingArea
        nWorkingWidth = workingRectangle.Width
        nWorkingHeight = workingRectangle.Height


        minhoehe = "837"
        minhoehen = Val(minhoehe)

        ' The stored height is used only when it lies between 837 and the screen's working height;
        ' otherwise the working height is used.
        If WAheight <= nWorkingHeight And WAheight >= minhoehen Then nWorkingHeight = WAheight
        ' Example: a stored height of 900 gives diff 900-837-30 = 33 and a form height of 870,
        ' with the button at 773, the status strip at 809 and a list height of 671. At 850, diff
        ' would be -17, so it becomes 13 and the form is 850 high.
        diff = nWorkingHeight - minhoehen - 30
        If diff < 0 Then diff = nWorkingHeight - minhoehen
        Me.Height = minhoehen + diff

        betrag = 740 + diff
        ButClose.Location = New Point(16, betrag)
        betrag = 776 + diff
        StatusStrip1.Location = New Point(0, betrag)
        betrag = 638 + diff
        ListView3.Size = New Point(873, betrag)

    End Sub
    Private Sub But_WA_Click(sender As Object, e As EventArgs) Handles But_WA.Click

        Dim workingRectangle As Rectangle = Screen.PrimaryScreen.WorkingArea
        nWorkingWidth = workingRectangle.Width
        nWorkingHeight = workingRectangle.Height
        hoehe = Trim(Str(nWorkingHeight))
        hoehen = Val(hoehe)

        ' On a screen shorter than 837 pixels the height cannot be changed.
        If minhoehen > hoehen Then Exit Sub

        Do
            Dim wert1 = "Enter a value between " & minhoehe & " and " & hoehe
            Dim wert2 = "Set the height of the window"
            Dim wert3 = Trim(Str(WAheight))
            Dim wert6 = InputBox(wert1, wert2, wert3)
            ' An empty reply, as from Cancel, ends the action. Other replies repeat the prompt
            ' until a value in range is entered.
            If wert6 = "" Then Exit Sub
            Dim wert7 = IsNumeric(wert6)
            If wert7 = False Then
                MessageBox.Show("Only numerical values are valid, please repeat your entry")
            Else
                ' Math.Round rounds a half to the even neighbour, so 900.5 becomes 900.
                neuehoehen = Math.Round(Val(wert6), 0)
                If neuehoehen > hoehen Or neuehoehen < minhoehen Then
                    MessageBox.Show("Enter a value between " & minhoehe & " and " & hoehe & ", please repeat your entry")
                Else  'Ausgang gefunden: alle korrekt
                    Exit Do
                End If
            End If
        Loop

        'jetzt  Höhe in Datei setzen
        If neuehoehen < 1000 Then
            neuehoehe = "0" & Trim(Str(neuehoehen))
        Else
            neuehoehe = Trim(Str(neuehoehen))
        End If

        ' Rewrites the active observatory's file by reading every line first and then recreating
        ' the file with the same lines.
        ordnerset = "C:\neosettings\settings_" & RTrim(s_obsactiv) & ".dat"
        Dim dateistream As System.IO.FileStream
        dateistream = New System.IO.FileStream(ordnerset, _
        IO.FileMode.Open)
        Dim reader2 As System.IO.StreamReader
        reader2 = New System.IO.StreamReader(dateistream)
        z1 = 0
        Do Until reader2.Peek = -1
            set80 = reader2.ReadLine
            z1 = z1 + 1
            tset(z1) = set80
        Loop
        reader2.Close()
        ' An empty file is not rewritten, and the layout below then uses the previous height.
        If z1 > 0 Then
            Dim dateistream2 As System.IO.FileStream
            dateistream2 = New System.IO.FileStream(ordnerset, _
                IO.FileMode.Create)
            Dim writer As New System.IO.StreamWriter(dateistream2)
            For i = 1 To z1
                set80 = tset(i)
                ' Only the tagged line is changed; without such a line the file is written back
                ' unchanged and WAheight keeps its old value.
                If Mid(set80, 1, 10) = "<WAsortou>" Then
                    Mid(set80, 11, 4) = neuehoehe
                    s_WAsortout = Mid(set80, 11, 4)
                    WAheight = Val(s_WAsortout)
                End If

                writer.WriteLine(set80)
            Next i
            writer.Close()
        End If
        ' Applies the new height at once through the same layout routine used on load.
        workingarea()
        Refresh()
    End Sub
    Private Sub But_explanations_Click(sender As Object, e As EventArgs) Handles But_explanations.Click
        Help.ShowHelp(Me, "https://www.observatory.example/neoplanner_sortout.htm")
    End Sub

    Public Sub RefreshSortout()
        ' Calls from another thread are routed onto the form's own thread before any controls are
        ' touched.
        If Me.InvokeRequired Then
            Me.Invoke(Sub() RefreshSortout())
        Else
            ' Unlike the Load handler this does not call workingarea, so the form keeps its
            ' current size.
            Laden()
            If fehler = 0 Then Liste_fuellen()
        End If


    End Sub
    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub


End Class
