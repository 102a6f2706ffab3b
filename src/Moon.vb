' Reads fixed-column settings lines from text files, shows and checks ten three-digit Moon
' threshold values, and writes them back into the selected observatory's settings file. On load,
' the base settings file's `<obslist>` line picks which settings file to read. That file fills the
' folder fields, the observatory code and the ten text boxes. Each box is checked when focus
' leaves it and again on save. Saving reads the file into tset, then recreates it with only the
' `<moonNNN>` value columns changed. ObservatoryCheck needs ordner3 and Lbl_obs.Text, which the
' load sets first. All fields are Shared, so every instance of this form sees the same values.
Imports System.IO

Public Class Moon

    ''' <summary>
    ''' Holds the settings line currently being read or rewritten; all fields in it sit at fixed
    ''' 1-based columns and are read with Mid.
    ''' </summary>
    Private Shared set80 As String
    Private Shared set160 As String
    Private Shared ipt300 As String
    Private Shared i, i1, i2 As Integer
    Private Shared z1, z2, enterx, lR, result As Integer
    Private Shared tset(1000) As String
    Private Shared tsetd(1000) As String
    Private Shared olst(20) As String
    ''' <summary>
    ''' ordner3 is the folder that ObservatoryCheck reads ObsCodes.txt from; ordnerset is the path
    ''' of the settings file currently opened for reading or writing.
    ''' </summary>
    Private Shared ordner, ordner1, ordner2, ordner3, ordner4, ordnerset, ordnerupload As String
    Private Shared s_drive, s_basefolder, s_downast, s_downcomet, s_latitude, s_longitude, s_IPGeoKey, s_solarnoon As String
    Private Shared s_offsetut As String
    Private Shared i_offsetut As Integer
    ''' <summary>
    ''' Filled from the `&lt;obslist&gt;` line of the base settings file; s_obsselect decides which
    ''' settings file is loaded, and s_obsactiv is shown in the status bar.
    ''' </summary>
    Private Shared s_obslist, s_obsselect, s_obsactiv, ladenerlaubt As String
    Private Shared s_st, s_mi, s_sk As String
    Private Shared str2, str3 As String
    Private Shared httpcode, sBuffer, sUrl As String
    Private Shared response As String
    ''' <summary>
    ''' Set to 1 when loading must stop; the check at L4 then closes the form.
    ''' </summary>
    Private Shared fehler As Integer

    Public Property min As String
    Public Property max As String

    ''' <summary>
    ''' Loading runs in two passes: first the base file for the observatory selection, then the
    ''' chosen settings file for folders, observatory code and the ten values.
    ''' </summary>
    Private Sub Moon_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        fehler = 0
        ' FileMode.Open requires the file to exist; nothing in this method catches the exception
        ' if it does not.
        Dim a_stream As New FileStream("C:\neosettings\settings.dat", FileMode.Open)
        Dim a_streamReader As New StreamReader(a_stream)
        StatusLbl1.Text = ""
        Lbl_obs.Text = "   "
        ' Three spaces mean "no observatory selected"; if no `<obslist>` line is found, this value
        ' stays and the base file is read again in the second pass.
        s_obsselect = "   "
        Do While a_streamReader.Peek <> -1
            set80 = a_streamReader.ReadLine
            ' Layout of the obslist line: list text in columns 10-69, load flag in column 77,
            ' selected code in columns 78-80. If the line is shorter than 78 characters, Mid
            ' returns an empty string rather than three spaces, so the check below picks
            ' settings_.dat.
            If Mid(set80, 1, 9) = "<obslist>" Then
                s_obslist = Mid(set80, 10, 60)
                s_obsselect = Mid(set80, 78, 3)
                s_obsactiv = Mid(set80, 78, 3)
                ladenerlaubt = Mid(set80, 77, 1)
            End If
        Loop
        a_streamReader.Close()

        ' For example, a selected code "AB " becomes settings_AB.dat after RTrim, and "   " keeps
        ' the base file.
        If s_obsselect = "   " Then
            ordnerset = "C:\neosettings\settings.dat"
        Else
            ordnerset = "C:\neosettings\settings_" & RTrim(s_obsselect) & ".dat"
        End If

        Dim c_stream As New FileStream(ordnerset, FileMode.Open)
        Dim c_streamReader As New StreamReader(c_stream)
        ' i1 counts the lines stored in tset, starting at index 1.
        i1 = 0
        Lbl_obs.Text = "   "
        Do While c_streamReader.Peek <> -1
            set80 = c_streamReader.ReadLine
            'put set lines in textarray
            i1 = i1 + 1
            tset(i1) = set80
            ' Only when no observatory is selected: a ". folder" line without "done" in columns
            ' 77-80 stops the load. Lines after it are not read, fehler is set, and the jump to L4
            ' closes the form.
            If s_obsselect = "   " And Mid(set80, 1, 8) = ". folder" And Mid(set80, 77, 4) <> "done" Then
                StatusLbl1.Text = "Save the settings for Folder and file structure first, please!"
                MessageBox.Show("Save the settings For Folder And file Structure first, please!")
                c_streamReader.Close()
                fehler = 1
                GoTo L4
            End If
            ' Fixed widths: drive 10 characters, basefolder, downast and downcomet 20 each;
            ' trailing padding is removed with RTrim when the paths are joined.
            If Mid(set80, 1, 7) = "<drive>" Then s_drive = Mid(set80, 8, 10)
            If Mid(set80, 1, 12) = "<basefolder>" Then s_basefolder = Mid(set80, 13, 20)
            If Mid(set80, 1, 9) = "<downast>" Then s_downast = Mid(set80, 10, 20)
            If Mid(set80, 1, 11) = "<downcomet>" Then s_downcomet = Mid(set80, 12, 20)
            ' The paths are rebuilt after every line, so they only contain the folder lines read
            ' so far. For example, a drive of "D:" plus padding and a basefolder of "data\" plus
            ' padding give ordner2 = "D:data\".
            ordner1 = RTrim(s_drive)
            ordner2 = RTrim(ordner1) & RTrim(s_basefolder)
            ordner3 = RTrim(ordner2) & RTrim(s_downast)
            ordner4 = RTrim(ordner2) & RTrim(s_downcomet)
            ' ObservatoryCheck runs right away and opens ObsCodes.txt under ordner3. The
            ' `<drive>`, `<basefolder>` and `<downast>` lines must therefore come before
            ' `<observatory>` in the file, or the path is incomplete.
            If Mid(set80, 1, 13) = "<observatory>" Then
                Lbl_obs.Text = Mid(set80, 14, 3)
                ObservatoryCheck()
            End If
            If Mid(set80, 1, 10) = "<latitude>" Then s_latitude = Mid(set80, 11, 10)
            If Mid(set80, 1, 11) = "<longitude>" Then s_longitude = Mid(set80, 12, 10)
            If Mid(set80, 1, 10) = "<ipgeokey>" Then s_IPGeoKey = Mid(set80, 11, 32)
            ' Each value is the three characters in columns 10-12; a box whose line is missing
            ' keeps the text it had.
            If Mid(set80, 1, 9) = "<moon100>" Then moon100.Text = Mid(set80, 10, 3)
            If Mid(set80, 1, 9) = "<moon089>" Then moon089.Text = Mid(set80, 10, 3)
            If Mid(set80, 1, 9) = "<moon079>" Then moon079.Text = Mid(set80, 10, 3)
            If Mid(set80, 1, 9) = "<moon069>" Then moon069.Text = Mid(set80, 10, 3)
            If Mid(set80, 1, 9) = "<moon059>" Then moon059.Text = Mid(set80, 10, 3)
            If Mid(set80, 1, 9) = "<moon049>" Then moon049.Text = Mid(set80, 10, 3)
            If Mid(set80, 1, 9) = "<moon039>" Then moon039.Text = Mid(set80, 10, 3)
            If Mid(set80, 1, 9) = "<moon029>" Then moon029.Text = Mid(set80, 10, 3)
            If Mid(set80, 1, 9) = "<moon019>" Then moon019.Text = Mid(set80, 10, 3)
            If Mid(set80, 1, 9) = "<moon009>" Then moon009.Text = Mid(set80, 10, 3)
        Loop
        c_streamReader.Close()

        ' Assigning a DateTime to Text relies on implicit conversion to the current culture's
        ' string form.
        StatusLblZeit.Text = DateTime.Now()
        StatusActObs.Text = "Active observatory: " & s_obsactiv
' Reached both at the normal end of the load and after the abort above; only fehler = 1 closes the
' form.
L4:
        If fehler = 1 Then Me.Close()
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the box. A fourth character only sets a message and does not stop the
    ''' checks, so a later message can replace it. For example, "1234" parses its first three
    ''' characters "123" but fails the range check with Val = 1234. "12a" fails TryParse, and "-5"
    ''' parses but is below 0. Focus() returns the cursor to the box.
    ''' </summary>
    Private Sub moon100_TextChanged(sender As Object, e As EventArgs) Handles moon100.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str3 = Mid(moon100.Text, 1, 3)
        ' This is a string comparison: a text of three characters or fewer gives an empty Mid
        ' result, which is not greater than a space.
        If Mid(moon100.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 100 % = 3; reduce your entry, please"
            moon100.Focus()
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 100 % not numeric; change your entry, please"
            moon100.Focus()
            Exit Sub
        End If
        If Val(moon100.Text) < 0 Or Val(moon100.Text) > 180 Then
            StatusLbl1.Text = "Moon 100 %: Values between 000 and 180 allowed; change your entry, please"
            moon100.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same three checks as the 100 % handler, applied to the 90 - 99 % box.
    ''' </summary>
    Private Sub moon089_TextChanged(sender As Object, e As EventArgs) Handles moon089.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str3 = Mid(moon089.Text, 1, 3)
        If Mid(moon089.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 90 - 99 % = 3; reduce your entry, please"
            moon089.Focus()
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 90 - 99 % not numeric; change your entry, please"
            moon089.Focus()
            Exit Sub
        End If
        If Val(moon089.Text) < 0 Or Val(moon089.Text) > 180 Then
            StatusLbl1.Text = "Moon 90 - 99 %: Values between 000 and 180 allowed; change your entry, please"
            moon089.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same checks for the 80 - 89 % box.
    ''' </summary>
    Private Sub moon079_TextChanged(sender As Object, e As EventArgs) Handles moon079.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str3 = Mid(moon079.Text, 1, 3)
        If Mid(moon079.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 80 - 89 % = 3; reduce your entry, please"
            moon079.Focus()
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 80 - 89 % not numeric; change your entry, please"
            moon079.Focus()
            Exit Sub
        End If
        If Val(moon079.Text) < 0 Or Val(moon079.Text) > 180 Then
            StatusLbl1.Text = "Moon 80 - 89 %: Values between 000 and 180 allowed; change your entry, please"
            moon079.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same checks for the 70 - 79 % box.
    ''' </summary>
    Private Sub moon069_TextChanged(sender As Object, e As EventArgs) Handles moon069.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str3 = Mid(moon069.Text, 1, 3)
        If Mid(moon069.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 70 - 79 % = 3; reduce your entry, please"
            moon069.Focus()
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 70 - 79 % not numeric; change your entry, please"
            moon069.Focus()
            Exit Sub
        End If
        If Val(moon069.Text) < 0 Or Val(moon069.Text) > 180 Then
            StatusLbl1.Text = "Moon 70 - 79 %: Values between 000 and 180 allowed; change your entry, please"
            moon069.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same checks for the 60 - 69 % box.
    ''' </summary>
    Private Sub moon059_TextChanged(sender As Object, e As EventArgs) Handles moon059.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str3 = Mid(moon059.Text, 1, 3)
        If Mid(moon059.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 60 - 69 % = 3; reduce your entry, please"
            moon059.Focus()
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 60 - 69 % not numeric; change your entry, please"
            moon059.Focus()
            Exit Sub
        End If
        If Val(moon059.Text) < 0 Or Val(moon059.Text) > 180 Then
            StatusLbl1.Text = "Moon 60 - 69 %: Values between 000 and 180 allowed; change your entry, please"
            moon059.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same checks for the 50 - 59 % box.
    ''' </summary>
    Private Sub moon049_TextChanged(sender As Object, e As EventArgs) Handles moon049.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str3 = Mid(moon049.Text, 1, 3)
        If Mid(moon049.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 50 - 59 % = 3; reduce your entry, please"
            moon049.Focus()
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 50 - 59 % not numeric; change your entry, please"
            moon049.Focus()
            Exit Sub
        End If
        If Val(moon049.Text) < 0 Or Val(moon049.Text) > 180 Then
            StatusLbl1.Text = "Moon 50 - 59 %: Values between 000 and 180 allowed; change your entry, please"
            moon049.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same checks for the 40 - 49 % box.
    ''' </summary>
    Private Sub moon039_TextChanged(sender As Object, e As EventArgs) Handles moon039.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str3 = Mid(moon039.Text, 1, 3)
        If Mid(moon039.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 40 - 49 % = 3; reduce your entry, please"
            moon039.Focus()
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 40 - 49 % not numeric; change your entry, please"
            moon039.Focus()
            Exit Sub
        End If
        If Val(moon039.Text) < 0 Or Val(moon039.Text) > 180 Then
            StatusLbl1.Text = "Moon 40 - 49 %: Values between 000 and 180 allowed; change your entry, please"
            moon039.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same checks for the 30 - 39 % box.
    ''' </summary>
    Private Sub moon029_TextChanged(sender As Object, e As EventArgs) Handles moon029.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str3 = Mid(moon029.Text, 1, 3)
        If Mid(moon029.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 30 - 39 % = 3; reduce your entry, please"
            moon029.Focus()
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 30 - 39 % not numeric; change your entry, please"
            moon029.Focus()
            Exit Sub
        End If
        If Val(moon029.Text) < 0 Or Val(moon029.Text) > 180 Then
            StatusLbl1.Text = "Moon 30 - 39 %: Values between 000 and 180 allowed; change your entry, please"
            moon029.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same checks for the 20 - 29 % box.
    ''' </summary>
    Private Sub moon019_TextChanged(sender As Object, e As EventArgs) Handles moon019.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str3 = Mid(moon019.Text, 1, 3)
        If Mid(moon019.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 20 - 29 % = 3; reduce your entry, please"
            moon019.Focus()
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 20 - 29 % not numeric; change your entry, please"
            moon019.Focus()
            Exit Sub
        End If
        If Val(moon019.Text) < 0 Or Val(moon019.Text) > 180 Then
            StatusLbl1.Text = "Moon 20 - 29 %: Values between 000 and 180 allowed; change your entry, please"
            moon019.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same checks for the 10 - 19 % box.
    ''' </summary>
    Private Sub moon009_TextChanged(sender As Object, e As EventArgs) Handles moon009.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str3 = Mid(moon009.Text, 1, 3)
        If Mid(moon009.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 10 - 19 % = 3; reduce your entry, please"
            moon009.Focus()
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 10 - 19 % not numeric; change your entry, please"
            moon009.Focus()
            Exit Sub
        End If
        If Val(moon009.Text) < 0 Or Val(moon009.Text) > 180 Then
            StatusLbl1.Text = "Moon 10 - 19 %: Values between 000 and 180 allowed; change your entry, please"
            moon009.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Saving checks all ten boxes from 100 % down to 10 - 19 %. The first failing box gets focus
    ''' and the method returns before any file is touched. Unlike the Leave handlers, a fourth
    ''' character also stops the save here.
    ''' </summary>
    Private Sub Bot_schreiben_moon_Click(sender As Object, e As EventArgs) Handles Bot_schreiben_moon.Click

        StatusLbl1.Text = ""
        ' Looks up the current code again. Any "not listed" message it sets is cleared by the next
        ' statement, so an unknown code does not stop the save.
        ObservatoryCheck()

        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str3 = Mid(moon100.Text, 1, 3)
        If Mid(moon100.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 100 % = 3; reduce your entry, please"
            moon100.Focus()
            Exit Sub
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 100 % not numeric; change your entry, please"
            moon100.Focus()
            Exit Sub
        End If
        If Val(moon100.Text) < 0 Or Val(moon100.Text) > 180 Then
            StatusLbl1.Text = "Moon 100 %: Values between 000 and 180 allowed; change your entry, please"
            moon100.Focus()
            Exit Sub
        End If

        ' The remaining nine blocks repeat the same length, number and range checks, each for its
        ' own box.
        str3 = Mid(moon089.Text, 1, 3)
        If Mid(moon089.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 90 - 99 % = 3; reduce your entry, please"
            moon089.Focus()
            Exit Sub
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 90 - 99 % not numeric; change your entry, please"
            moon089.Focus()
            Exit Sub
        End If
        If Val(moon089.Text) < 0 Or Val(moon089.Text) > 180 Then
            StatusLbl1.Text = "Moon 90 - 99 %: Values between 000 and 180 allowed; change your entry, please"
            moon089.Focus()
            Exit Sub
        End If

        str3 = Mid(moon079.Text, 1, 3)
        If Mid(moon079.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 80 - 89 % = 3; reduce your entry, please"
            moon079.Focus()
            Exit Sub
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 80 - 89 % not numeric; change your entry, please"
            moon079.Focus()
            Exit Sub
        End If
        If Val(moon079.Text) < 0 Or Val(moon079.Text) > 180 Then
            StatusLbl1.Text = "Moon 80 - 89 %: Values between 000 and 180 allowed; change your entry, please"
            moon079.Focus()
            Exit Sub
        End If

        str3 = Mid(moon069.Text, 1, 3)
        If Mid(moon069.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 70 - 79 % = 3; reduce your entry, please"
            moon069.Focus()
            Exit Sub
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 70 - 79 % not numeric; change your entry, please"
            moon069.Focus()
            Exit Sub
        End If
        If Val(moon069.Text) < 0 Or Val(moon069.Text) > 180 Then
            StatusLbl1.Text = "Moon 70 - 79 %: Values between 000 and 180 allowed; change your entry, please"
            moon069.Focus()
            Exit Sub
        End If

        str3 = Mid(moon059.Text, 1, 3)
        If Mid(moon059.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 60 - 69 % = 3; reduce your entry, please"
            moon059.Focus()
            Exit Sub
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 60 - 69 % not numeric; change your entry, please"
            moon059.Focus()
            Exit Sub
        End If
        If Val(moon059.Text) < 0 Or Val(moon059.Text) > 180 Then
            StatusLbl1.Text = "Moon 60 - 69 %: Values between 000 and 180 allowed; change your entry, please"
            moon059.Focus()
            Exit Sub
        End If

        str3 = Mid(moon049.Text, 1, 3)
        If Mid(moon049.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 50 - 59 % = 3; reduce your entry, please"
            moon049.Focus()
            Exit Sub
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 50 - 59 % not numeric; change your entry, please"
            moon049.Focus()
            Exit Sub
        End If
        If Val(moon049.Text) < 0 Or Val(moon049.Text) > 180 Then
            StatusLbl1.Text = "Moon 50 - 59 %: Values between 000 and 180 allowed; change your entry, please"
            moon049.Focus()
            Exit Sub
        End If

        str3 = Mid(moon039.Text, 1, 3)
        If Mid(moon039.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 40 - 49 % = 3; reduce your entry, please"
            moon039.Focus()
            Exit Sub
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 40 - 49 % not numeric; change your entry, please"
            moon039.Focus()
            Exit Sub
        End If
        If Val(moon039.Text) < 0 Or Val(moon039.Text) > 180 Then
            StatusLbl1.Text = "Moon 40 - 49 %: Values between 000 and 180 allowed; change your entry, please"
            moon039.Focus()
            Exit Sub
        End If

        str3 = Mid(moon029.Text, 1, 3)
        If Mid(moon029.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 30 - 39 % = 3; reduce your entry, please"
            moon029.Focus()
            Exit Sub
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 30 - 39 % not numeric; change your entry, please"
            moon029.Focus()
            Exit Sub
        End If
        If Val(moon029.Text) < 0 Or Val(moon029.Text) > 180 Then
            StatusLbl1.Text = "Moon 30 - 39 %: Values between 000 and 180 allowed; change your entry, please"
            moon029.Focus()
            Exit Sub
        End If

        str3 = Mid(moon019.Text, 1, 3)
        If Mid(moon019.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 20 - 29 % = 3; reduce your entry, please"
            moon019.Focus()
            Exit Sub
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 20 - 29 % not numeric; change your entry, please"
            moon019.Focus()
            Exit Sub
        End If
        If Val(moon019.Text) < 0 Or Val(moon019.Text) > 180 Then
            StatusLbl1.Text = "Moon 20 - 29 %: Values between 000 and 180 allowed; change your entry, please"
            moon019.Focus()
            Exit Sub
        End If

        str3 = Mid(moon009.Text, 1, 3)
        If Mid(moon009.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Moon 10 - 19 % = 3; reduce your entry, please"
            moon009.Focus()
            Exit Sub
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Moon 10 - 19 % not numeric; change your entry, please"
            moon009.Focus()
            Exit Sub
        End If
        If Val(moon009.Text) < 0 Or Val(moon009.Text) > 180 Then
            StatusLbl1.Text = "Moon 10 - 19 %: Values between 000 and 180 allowed; change your entry, please"
            moon009.Focus()
            Exit Sub
        End If

        'write in settings_xxx.dat
        z1 = 0
        ' The target file is named after the code in Lbl_obs, not s_obsselect; if no
        ' `<observatory>` line was loaded, Lbl_obs is three spaces and RTrim gives settings_.dat.
        ordnerset = "C:\neosettings\settings_" & RTrim(Lbl_obs.Text) & ".dat"
        ordnerset = "C:\neosettings\settings_" & RTrim(Lbl_obs.Text) & ".dat"
        ' Rereads the whole file into tset, replacing the lines buffered during load, so the
        ' rewrite starts from the file's current contents.
        Dim b_stream As New FileStream(ordnerset, FileMode.Open)
        Dim b_streamReader As New StreamReader(b_stream)
        z1 = 0
        Do While b_streamReader.Peek <> -1
            set80 = b_streamReader.ReadLine
            'put set lines in textarray
            z1 = z1 + 1
            tset(z1) = set80
        Loop
        b_streamReader.Close()
        ' An empty file is left as it is, and the success message below is still shown.
        If z1 > 0 Then
            'write all other setup datas
            Dim f_stream As New FileStream(ordnerset, FileMode.Create)
            Dim f_streamWriter As New StreamWriter(f_stream)
            For i = 1 To z1
                set80 = tset(i)
                ' Marks the ". minimal" line as saved by putting "done" in columns 77-80, the same
                ' column range the load checks on the folder line.
                If Mid(set80, 1, 9) = ". minimal" Then Mid(set80, 77, 4) = "done"
                ' The Mid statement overwrites in place and never changes the line length; each
                ' value is written as three digits, "15" as 015.
                If Mid(set80, 1, 9) = "<moon100>" Then Mid(set80, 10, 3) = Format(Val(moon100.Text), "000")
                If Mid(set80, 1, 9) = "<moon089>" Then Mid(set80, 10, 3) = Format(Val(moon089.Text), "000")
                If Mid(set80, 1, 9) = "<moon079>" Then Mid(set80, 10, 3) = Format(Val(moon079.Text), "000")
                If Mid(set80, 1, 9) = "<moon069>" Then Mid(set80, 10, 3) = Format(Val(moon069.Text), "000")
                If Mid(set80, 1, 9) = "<moon059>" Then Mid(set80, 10, 3) = Format(Val(moon059.Text), "000")
                If Mid(set80, 1, 9) = "<moon049>" Then Mid(set80, 10, 3) = Format(Val(moon049.Text), "000")
                If Mid(set80, 1, 9) = "<moon039>" Then Mid(set80, 10, 3) = Format(Val(moon039.Text), "000")
                If Mid(set80, 1, 9) = "<moon029>" Then Mid(set80, 10, 3) = Format(Val(moon029.Text), "000")
                If Mid(set80, 1, 9) = "<moon019>" Then Mid(set80, 10, 3) = Format(Val(moon019.Text), "000")
                If Mid(set80, 1, 9) = "<moon009>" Then Mid(set80, 10, 3) = Format(Val(moon009.Text), "000")
                ' Lines without a `<moonNNN>` tag are written back unchanged.
                f_streamWriter.WriteLine(set80)
            Next
            f_streamWriter.Close()
        End If
        If ladenerlaubt = "+" Then
        End If
        ' White text signals success; the check messages use orange.
        StatusLbl1.ForeColor = Color.White
        StatusLbl1.Text = "Saving successful."
    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Scans ObsCodes.txt under ordner3 for the first line whose columns 1-3 equal Lbl_obs.Text and
    ''' shows that line's columns 31-100 as the observatory name.
    ''' </summary>
    Private Sub ObservatoryCheck()
        Lbl_observatory.Text = ""
        StatusLbl1.Text = ""
        ordner = RTrim(ordner3) & "ObsCodes.txt"
        Dim o_stream As New FileStream(ordner, FileMode.Open)
        Dim o_streamReader As New StreamReader(o_stream)
        Lbl_observatory.Text = ""
        Do While o_streamReader.Peek <> -1
            set160 = o_streamReader.ReadLine
            ' The comparison is exact, including case and padding: a code "A1 " matches only a
            ' line that starts with "A1 ".
            If Mid(set160, 1, 3) = Lbl_obs.Text Then
                Lbl_observatory.Text = Mid(set160, 31, 70)
                ' Skips the not-found handling; the reader is closed at L2 on both paths.
                GoTo L2
            End If
        Loop
        ' "XXX" is treated as the default observatory when it is not in the list; any other
        ' missing code shows a message.
        If Lbl_obs.Text <> "XXX" Then
            StatusLbl1.Text = "not listed Observatory; retry your entry, please"
        Else
            Lbl_observatory.Text = "Default Observatory"
        End If
L2:
        o_streamReader.Close()
    End Sub


End Class
