' Lets the user pick the active observatory from the codes listed in a fixed-column settings file,
' and saves the choice back to that file. On load, Laden finds the active code in settings.dat and
' reads that observatory's own settings file to build a download folder. The form then reads
' ObsCodes.txt from that folder for code descriptions and reads settings.dat again, keeping every
' line in tset and collecting the listed codes into olst. Selecting an entry puts its
' three-character code in the label. Confirming rewrites settings.dat from tset with that code in
' columns 78-80 and refreshes the NEOPlanner form. All state lives in Shared fields, so Load must
' run before a confirm can write anything.
Imports System.IO


Public Class obslist
    Shared set80 As String
    Shared set160 As String
    Shared setfile As String
    Shared obs080 As String
    ''' <summary>
    ''' a is the count of ObsCodes entries stored in obscode and obstext from index 1; b is the
    ''' lookup index into them.
    ''' </summary>
    Shared a, b As Integer
    Shared i As Integer
    Shared i1 As Integer
    Shared j As Integer
    Shared j2 As Integer
    Shared j3 As Integer
    Shared y As Integer
    Shared z1 As Integer
    ''' <summary>
    ''' Lines of settings.dat, from index 1 to z1, which are written back out on confirm.
    ''' </summary>
    Shared tset(1000) As String
    Shared run As Integer
    Shared enterx As Integer
    Shared ordner As String
    Shared ordner1 As String
    Shared ordner2 As String
    Shared ordner3 As String
    Shared ordners As String
    ''' <summary>
    ''' Observatory codes in list order from index 1; the first blank or empty entry ends the list.
    ''' </summary>
    Shared olst(480) As String
    Shared obscode(10000) As String
    Shared obstext(10000) As String
    Shared observatory As String
    Shared s_obslist As String
    Shared s_obscode As String
    Shared s_obsparm As String
    Shared s_drive As String
    Shared s_basefolder As String
    Shared s_downast As String
    Public s_obsactiv As String
    Shared s_obsselect As String
    Shared httpcode As String
    Shared sBuffer As String
    Shared sUrl As String
    Shared response As String
    Shared sdummy As String
    ''' <summary>
    ''' 0 when Laden succeeded, 1 when settings.dat is missing, 2 when no observatory code was
    ''' found, 3 when the per-observatory file is missing.
    ''' </summary>
    Shared fehler As Integer


    Private Sub obslist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reset first, so that if Laden fails and Load returns early, confirm writes nothing.
        z1 = 0
        Laden()
        If fehler <> 0 Then Exit Sub
        Dim x2 As Integer
        Dim datei1 As FileStream
        Dim read2 As StreamReader

        a = 0
        ' ordner3 comes from Laden and no separator is added here, so the stored folder must
        ' already end with one.
        ordner = RTrim(ordner3) & "ObsCodes.txt"
        datei1 = New FileStream(ordner, FileMode.Open)
        read2 = New StreamReader(datei1)
        'lesen
        Do While read2.Peek <> -1

            obs080 = read2.ReadLine()
            ' Header, column-title and closing-tag lines are skipped; every other line gives a
            ' code from columns 1-3 and a description from column 31 on.
            If Mid(obs080, 1, 5) = "<pre>" Or Mid(obs080, 1, 4) = "Code" Or Mid(obs080, 1, 2) = "</" Then
            Else
                a = a + 1
                obscode(a) = Mid(obs080, 1, 3)
                obstext(a) = Mid(obs080, 31)
            End If
        Loop
        datei1.Close()

        ordners = "C:\neosettings\"
        ordner = RTrim(ordners) & "settings.dat"
        datei1 = New FileStream(ordner, FileMode.Open)
        read2 = New StreamReader(datei1)
        'lesen

        j2 = 1
        j3 = 20

        Do While read2.Peek <> -1
            set80 = read2.ReadLine()
            z1 = z1 + 1
            ' Every line is kept, related or not, so the rewrite on confirm reproduces the whole
            ' file.
            tset(z1) = set80

            If Mid(set80, 1, 9) = "<obslist>" Then
                s_obslist = Mid(set80, 10, 60)
                Lbl_selobserv.Text = Mid(set80, 78, 3)
                s_obsactiv = Lbl_selobserv.Text
                y = 10
                ' Each line holds 20 three-character codes starting at column 10: slot j reads
                ' columns 10+3*(j-j2), so slot 3 reads columns 16-18.
                For j = j2 To j3
                    olst(j) = Mid(set80, y, 3)
                    y = y + 3
                Next
            End If
            If Mid(set80, 1, 3) = ". 2" Then
                s_obslist = Mid(set80, 10, 60)
                y = 10
                ' Each continuation line moves the range by 20 as it is met, so slots follow the
                ' order of the lines, not the digit after the dot; the second continuation found
                ' fills slots 41 to 60.
                j2 = j2 + 20
                j3 = j3 + 20
                For j = j2 To j3
                    olst(j) = Mid(set80, y, 3)
                    y = y + 3
                Next
            End If
            If Mid(set80, 1, 3) = ". 3" Then
                s_obslist = Mid(set80, 10, 60)
                y = 10
                j2 = j2 + 20
                j3 = j3 + 20
                For j = j2 To j3
                    olst(j) = Mid(set80, y, 3)
                    y = y + 3
                Next
            End If
            If Mid(set80, 1, 3) = ". 4" Then
                s_obslist = Mid(set80, 10, 60)
                y = 10
                j2 = j2 + 20
                j3 = j3 + 20
                For j = j2 To j3
                    olst(j) = Mid(set80, y, 3)
                    y = y + 3
                Next
            End If
            If Mid(set80, 1, 3) = ". 5" Then
                s_obslist = Mid(set80, 10, 60)
                y = 10
                j2 = j2 + 20
                j3 = j3 + 20
                For j = j2 To j3
                    olst(j) = Mid(set80, y, 3)
                    y = y + 3
                Next
            End If
            If Mid(set80, 1, 3) = ". 6" Then
                s_obslist = Mid(set80, 10, 60)
                y = 10
                j2 = j2 + 20
                j3 = j3 + 20
                For j = j2 To j3
                    olst(j) = Mid(set80, y, 3)
                    y = y + 3
                Next
            End If
            If Mid(set80, 1, 3) = ". 7" Then
                s_obslist = Mid(set80, 10, 60)
                y = 10
                j2 = j2 + 20
                j3 = j3 + 20
                For j = j2 To j3
                    olst(j) = Mid(set80, y, 3)
                    y = y + 3
                Next
            End If
        Loop
        datei1.Close()

        ListBoxObs.Items.Clear()
        ' Codes are listed in slot order, stopping at the first blank or empty slot.
        For j = 1 To 480
            If olst(j) <> "   " And olst(j) <> "" Then

                x2 = a

                sdummy = olst(j)
                ' Linear search where the first matching code supplies the description; a code
                ' with no match is listed on its own.
                For b = 1 To x2
                    If olst(j) = obscode(b) Then
                        sdummy = sdummy & "  " & obstext(b)

                        Exit For
                    End If
                Next
                ListBoxObs.Items.Add(sdummy)

            End If
            If olst(j) = "   " Or olst(j) = "" Then Exit For
        Next
        Lbl_countnum.Text = ListBoxObs.Items.Count
    End Sub

    Private Sub Laden()


        fehler = 0
        '' --- settings-file ---
        setfile = "C:\neosettings\settings.dat"
        If Not File.Exists(setfile) Then
            MessageBox.Show("Settings file not found, abort!")
            fehler = 1
            Exit Sub
        End If
        observatory = "   "
        s_obsselect = "   "
        Dim datei1 As FileStream
        Dim read2 As StreamReader
        datei1 = New FileStream(setfile, FileMode.Open)
        read2 = New StreamReader(datei1)
        'lesen
        Do While read2.Peek <> -1 ' bis Dateiende

            set80 = read2.ReadLine()
            ' Continuation lines are skipped here; only the <obslist> line carries the active
            ' code, in columns 78-80.
            If Mid(set80, 1, 1) = "." Then
            Else
                If Mid(set80, 1, 9) = "<obslist>" Then
                    observatory = Mid(set80, 78, 3)

                    s_obslist = Mid(set80, 10, 60)
                    s_obsselect = Mid(set80, 78, 3)
                    s_obsactiv = Mid(set80, 78, 3)
                End If

            End If

        Loop
        read2.Close()

        ' observatory is still three spaces when there is no <obslist> line or its columns 78-80
        ' are blank.
        If observatory = "   " Then
            MessageBox.Show("No seetings for observatory *blank found, abort!")
            fehler = 2
            Exit Sub
        End If

        setfile = "C:\neosettings\settings_" & RTrim(observatory) & ".dat"
        If Not File.Exists(setfile) Then
            MessageBox.Show("No seetings for observatory " & observatory & " found, abort!")
            fehler = 3
            Exit Sub

        End If


        Dim datei2 As FileStream
        Dim read1 As StreamReader
        datei2 = New FileStream(setfile, FileMode.Open)
        read1 = New StreamReader(datei2)
        'lesen
        i1 = 0
        Do While read1.Peek <> -1 ' bis Dateiende
            set80 = read1.ReadLine()
            i1 = i1 + 1
            ' These entries are overwritten from index 1 when Load rereads settings.dat.
            tset(i1) = set80

            If Mid(set80, 1, 7) = "<drive>" Then
                ' The fields are fixed-width (drive in columns 8-17, basefolder 13-32, downast
                ' 10-29), and their trailing spaces are trimmed when the folder path is built
                ' below.
                s_drive = Mid(set80, 8, 10)
            End If

            If Mid(set80, 1, 12) = "<basefolder>" Then
                s_basefolder = Mid(set80, 13, 20)
            End If
            If Mid(set80, 1, 9) = "<downast>" Then
                s_downast = Mid(set80, 10, 20)
            End If

        Loop
        read1.Close()
        ordner1 = RTrim(s_drive)
        ordner2 = RTrim(ordner1) & RTrim(s_basefolder)
        ordner3 = RTrim(ordner2) & RTrim(s_downast)


    End Sub

    Private Sub ListBoxObs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxObs.SelectedIndexChanged
        Lbl_selobserv.Text = ListBoxObs.SelectedItem
        ' Items are built as the code, two spaces and the description, so the first three
        ' characters give the code.
        sdummy = Mid(Lbl_selobserv.Text, 1, 3)
        Lbl_selobserv.Text = sdummy
    End Sub

    Private Sub But_confirm_Click(sender As Object, e As EventArgs) Handles But_confirm.Click
        ' Three spaces means no code is chosen, so the list is shown and nothing is written.
        If Lbl_selobserv.Text = "   " Then
            ListBoxObs.Show()
            Exit Sub
        End If
        Dim datei As FileStream
        Dim write As StreamWriter
        'schreiben
        If z1 > 0 Then
            ' FileMode.Create truncates the file, which is rebuilt entirely from tset.
            datei = New FileStream("C:\neosettings\settings.dat", FileMode.Create)
            write = New StreamWriter(datei)
            For i = 1 To z1
                set80 = tset(i)
                If Mid(set80, 1, 9) = "<obslist>" Then
                    ' The Mid statement overwrites three characters in place without changing the
                    ' line length; every other line is copied unchanged.
                    Mid(set80, 78, 3) = Lbl_selobserv.Text
                    s_obsactiv = Lbl_selobserv.Text
                End If
                write.WriteLine(set80)
            Next
            write.Close()
        End If

        ' The planner form is refreshed only after settings.dat has been written and closed.
        My.Forms.NEOPlanner.RefreshNEOPlanner()
        Me.Close()

    End Sub
End Class
