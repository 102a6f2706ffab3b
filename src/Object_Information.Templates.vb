' Fits the Object_Information form to the primary screen's working area and loads planning text
' files into shared arrays. workingarea sets the form height between a fixed minimum of 855 and
' the available height, then moves the bottom row of controls down by the same offset, diff.
' Templateladen reads orchtemplate.txt into a1 and, when neocpchk is set, also reads
' neocpoutput.txt into nc and bad_objects.txt into bo. File names are appended directly to
' ordnerplanning, so that folder string must already end with a path separator.
Imports System.IO

Partial Public Class Object_Information
    Inherits System.Windows.Forms.Form

    Private Sub workingarea()
        Dim bounds As System.Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea
        nWorkingWidth = bounds.Width
        nWorkingHeight = bounds.Height
        hoehe = Trim(Str(nWorkingHeight)) ' vorherige Height
        hoehen = Val(hoehe)
        breite = Trim(Str(nWorkingWidth)) ' vorherige Breite
        breiten = Val(breite)
        minhoehe = "855" ' unterste Objektkoordinate +90 ist minimo
        minhoehen = Val(minhoehe)
        '--- AutoScroll Scrollbar ------------------------------------------
        AutoScroll = False
        ' Vertical scrolling is needed once the requested height WAheight is taller than the
        ' screen can show.
        If WAheight > nWorkingHeight Then AutoScroll = True
        If Me.Width > breiten Then
            Me.Width = breiten
            AutoScroll = True
        End If
        '--- Abstand unten (links oder rechts mit dieser Option) ---------------------------
        If WAheight <= nWorkingHeight And WAheight >= minhoehen Then nWorkingHeight = WAheight
        ' diff is the height above the minimum, less a 30-pixel margin; for example, a height of
        ' 1040 gives diff 155 and a form height of 1010.
        diff = nWorkingHeight - minhoehen - 30
        ' Below a height of 885 the margin is dropped, so 870 gives diff 15.
        If diff < 0 Then diff = nWorkingHeight - minhoehen ' darf nicht negativ werden
        Height = minhoehen + diff

        '--- Working Area ---------------------
        betrag = 739 + diff
        ' Each base y position fits the minimum form height, so adding diff keeps every control at
        ' the same distance from the bottom edge.
        ButClose.Location = New Point(16, betrag)

        betrag = 739 + diff
        But_MOID.Location = New Point(230, betrag)

        betrag = 736 + diff
        Lbl_earth_1.Location = New Point(451, betrag) ' greenyellow
        Lbl_earth_blue.Location = New Point(680, betrag) ' blue
        Lbl_earth_2.Location = New Point(722, betrag) ' deepskyblue
        Lbl_earth_green.Location = New Point(810, betrag) ' lime
        Lbl_earth_3.Location = New Point(853, betrag) '  mediumseagreen
        Lbl_earth_red.Location = New Point(961, betrag) '  red
        Lbl_earth_4.Location = New Point(998, betrag) '  darkorchid
        Lbl_earth_darkred.Location = New Point(1103, betrag) '  darkred
        Lbl_earth_6.Location = New Point(1163, betrag) '  olivedrab
        Lbl_earth_pink.Location = New Point(1243, betrag) '  pink

        betrag = 753 + diff
        Lbl_flyby_1.Location = New Point(451, betrag) ' saddlebrown
        Lbl_flyby_blueviolet.Location = New Point(767, betrag) ' blueviolet
        Lbl_flyby_2.Location = New Point(827, betrag) ' royalblue
        Lbl_flyby_green.Location = New Point(905, betrag) ' green
        Lbl_flyby_3.Location = New Point(945, betrag) ' darksalmon
        Lbl_flyby_orangered.Location = New Point(1022, betrag) ' orangered

        betrag = 771 + diff
        Lbl_origin.Location = New Point(826, betrag) '  DodgerBlue
        LinkLabel2.Location = New Point(910, betrag) '  orange

        Lbl_or.Location = New Point(1145, betrag) ' Lightsteelblue
        LinkLabel3.Location = New Point(1163, betrag) ' Olivedrab

        betrag = 776 + diff
        StatusStrip1.Location = New Point(0, betrag)

        betrag = 638 + diff
        ' The list keeps its fixed width, and its height grows by diff to fill the extra space.
        ListView.Size = New Point(1306, betrag)

    End Sub

    '--- Template Liste --------------------------------------------------------------

    Private Sub Templateladen()
        a = 0
        ordner = RTrim(ordnerplanning) + "orchtemplate.txt"
        Dim objfile As New FileStream(ordner, FileMode.Open)
        Dim sr As New StreamReader(objfile)
        ' Peek returns -1 at end of stream, so the loop stops there; a1 is filled from index 1.
        While sr.Peek <> -1   ' solange nicht eof
            z225 = sr.ReadLine
            a = a + 1
            a1(a) = z225
        End While
        sr.Close()
        ' MPCORB1 holds the number of template lines that were read.
        MPCORB1 = a
        '--- NEOCP Object list ------------------
        If neocpchk Then
            ' Clears 400 slots in both arrays so entries from an earlier load do not remain.
            For n1 = 1 To 400
                nc(n1) = ""
                bo(n1) = ""
            Next
            n1 = 0
            ordner = RTrim(ordnerplanning) & "neocpoutput.txt"
            Dim objfile1 As New FileStream(ordner, FileMode.Open)
            Dim sr1 As New StreamReader(objfile1)
            While sr1.Peek <> -1   ' solange nicht eof
                z225 = sr1.ReadLine
                n1 = n1 + 1
                nc(n1) = z225
            End While
            sr1.Close()

            '--- NEOCP filter BO ------------------
            n2 = 0
            ordner = RTrim(ordnerplanning) & "bad_objects.txt"
            Dim objfile2 As New FileStream(ordner, FileMode.Open)
            Dim sr2 As New StreamReader(objfile2)
            While sr2.Peek <> -1   ' solange nicht eof
                z225 = sr2.ReadLine
                n2 = n2 + 1
                ' n2 ends as the count of lines read from bad_objects.txt.
                bo(n2) = z225
            End While
            sr2.Close()

        End If
    End Sub

End Class
