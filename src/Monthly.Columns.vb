' Handles layout and user actions on the Monthly form. A click on a column header calls the
' sortieren_ routine for that column index, stores a matching keyword in sortx, then refills the
' list through Liste_fuellen; column 0 is ignored. workingarea fits the form to the primary
' screen's working area and derives an offset, diff, that moves the close button and status strip
' and stretches the list view. The checkbox handler keeps a boolean and a "1"/"0" string copy of
' its state.
Imports Newtonsoft.Json
Partial Public Class Monthly
    Inherits System.Windows.Forms.Form

    Private Sub ListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView.ColumnClick
        If e.Column = 0 Then Exit Sub
        ' sortx is blanked before the checks, so a column index above 15 leaves it blank and the
        ' list is not refilled.
        sortx = " "
        If e.Column = 1 Then
            sortieren_obscode()
            sortx = "obscodes"
            ' Each branch sorts first, then records the keyword, then refills, so sortx already
            ' names the new sort when Liste_fuellen runs.
            Call Liste_fuellen()
        End If
        If e.Column = 2 Then
            sortieren_land()
            sortx = "land"
            Call Liste_fuellen()
        End If
        If e.Column = 3 Then
            sortieren_discoveries()
            sortx = "discoveries"
            Call Liste_fuellen()

        End If
        If e.Column = 4 Then
            sortieren_mpecs()
            sortx = "mpecs"
            Call Liste_fuellen()
        End If
        If e.Column = 5 Then
            sortieren_mpecsobj()
            sortx = "mpecsobj"
            Call Liste_fuellen()
        End If
        If e.Column = 6 Then
            sortieren_neocps()
            sortx = "neocps"
            Call Liste_fuellen()
        End If
        If e.Column = 7 Then
            sortieren_neocpsobj()
            sortx = "neocpsobj"
            Call Liste_fuellen()
        End If
        If e.Column = 8 Then
            sortieren_newcomets()
            sortx = "newcomets"
            Call Liste_fuellen()
        End If
        If e.Column = 9 Then
            sortieren_newcometsobj()
            sortx = "newcometsobj"
            Call Liste_fuellen()
        End If
        If e.Column = 10 Then
            sortieren_dailies()
            sortx = "dailies"
            Call Liste_fuellen()
        End If
        If e.Column = 11 Then
            sortieren_dailiesobj()
            sortx = "dailiesobj"
            Call Liste_fuellen()
        End If
        If e.Column = 12 Then
            sortieren_comets()
            sortx = "comets"
            Call Liste_fuellen()
        End If
        If e.Column = 13 Then
            sortieren_cometsobj()
            sortx = "cometsobj"
            Call Liste_fuellen()
        End If
        If e.Column = 14 Then
            sortieren_observations()
            sortx = "observations"
            Call Liste_fuellen()
        End If
        If e.Column = 15 Then
            sortieren_observationsobj()
            sortx = "observationsobj"
            Call Liste_fuellen()
        End If

    End Sub
    Private Sub workingarea()

        Dim rect As System.Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea
        nWorkingWidth = rect.Width
        nWorkingHeight = rect.Height

        ' Str puts a leading space before positive numbers, so Trim is needed before the value is
        ' read back with Val.
        hoehe = Trim(Str(nWorkingHeight))                               '     Fensterhöhe Desktop
        hoehen = Val(hoehe)

        breite = Trim(Str(nWorkingWidth))                               '     Fensterbreite Desktop
        breiten = Val(breite)

        minhoehe = "837"
        minhoehen = Val(minhoehe)                                       '     Mindesthöhe festlegen

        AutoScroll = False                                              '     Form kann mit scrollbar heruntergeschoben werden
        If WAheight > nWorkingHeight Then AutoScroll = True

        If Me.Width > breiten Then                                      '     Fil_main maximal Breite des Desktops
            Me.Width = breiten
            AutoScroll = True
        End If

        ' A WAheight between the 837 minimum and the screen height replaces the working height
        ' used below.
        If WAheight <= nWorkingHeight And WAheight >= minhoehen Then nWorkingHeight = WAheight

        ' Example: working height 1040 gives diff 173, form height 1010, button at y 919, status
        ' strip at 949, list height 811; working height 850 gives -17, so the fallback makes diff
        ' 13.
        diff = nWorkingHeight - minhoehen - 30
        If diff < 0 Then diff = nWorkingHeight - minhoehen             '     Differenz min WA-Höhe

        Me.Height = minhoehen + diff

        betrag = minhoehen - 91 + diff
        ButClose.Location = New System.Drawing.Point(16, betrag)

        betrag = 776 + diff
        StatusStrip1.Location = New Point(0, betrag)

        betrag = 638 + diff
        ListView.Size = New Point(1306, betrag)

    End Sub
    ''' <summary>
    ''' s_totals mirrors check_totals as "1" or "0" for code that needs the string form.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            check_totals = True
            s_totals = "1"
        Else
            check_totals = False
            s_totals = "0"
        End If
    End Sub

End Class
