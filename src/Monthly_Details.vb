''' <summary>
''' The objects one station observed in the month or year chosen in Monthly, from the MPEC day
''' files in ordner7. A double-click opens the object's details (Object_Anzeige).
''' </summary>
Public Class Monthly_Details
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by the double-click handler before Object_Anzeige is shown or refreshed.
    ''' </summary>
    Public ursprungmth, ursprungobs, objektname, designation, mpecfile, vgldatpub As String
    ''' <summary>
    ''' Mirrors the checkbox and starts False until the box changes.
    ''' </summary>
    Public checkMPEC As Boolean

    Friend WithEvents ListView As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
    Friend WithEvents CheckBox_MPEC As New CheckBox With {.Dock = DockStyle.Bottom, .Text = "do not open the MPC and JPL pages"}

    Public Sub New()
        Text = "Monthly details"
        Size = New Size(900, 600)
        Controls.Add(ListView)
        Controls.Add(CheckBox_MPEC)
    End Sub

    Private Sub Monthly_Details_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefreshMonthlyDetails()
    End Sub

    ''' <summary>Lists the objects of Monthly.sternwarte for Monthly.jahrpub / monatpub.</summary>
    Public Sub RefreshMonthlyDetails()
        ' A call from another thread is re-run on the UI thread through Invoke, which waits for it
        ' to finish.
        If InvokeRequired Then
            Invoke(Sub() RefreshMonthlyDetails())
            Exit Sub
        End If
        ' The station is the first three characters of the trimmed value.
        Dim station = Mid(Trim(Monthly.sternwarte), 1, 3)
        ' Before a period is chosen the list stays empty.
        If Monthly.jahrpub = "" Then ListView.Items.Clear() : Exit Sub
        Dim jahresmodus = Monthly.Lbl_vgldat.BackColor = Color.Gray
        ' In year mode monatpub is "01", so von is 1 January. "2024" and "03" give 2024-03-01 to
        ' 2024-03-31; year mode gives 2024-01-01 to 2024-12-31. A non-numeric year or month makes
        ' CInt throw.
        Dim von = New Date(CInt(Monthly.jahrpub), CInt(Monthly.monatpub), 1)
        Dim bis = If(jahresmodus, New Date(von.Year, 12, 31), von.AddMonths(1).AddDays(-1))
        Text = "Monthly details " & station & " " & Monthly.jahrpub & If(jahresmodus, "", "." & Monthly.monatpub)

        Dim ordner7 = Ordner("<downobs>")
        ' The range is inclusive and gives one name per day: 31 for March 2024, 366 for the year
        ' 2024. ordner7 must end with a separator, giving e.g. MPEC_2024_03_05.txt.
        Dim dateien = Enumerable.Range(0, (bis - von).Days + 1).Select(Function(n) ordner7 & "MPEC_" & Format(von.AddDays(n), "yyyy_MM_dd") & ".txt")
        Objektliste(ListView, dateien, station)
    End Sub

    Private Sub ListView_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView.MouseDoubleClick
        If ListView.SelectedItems.Count = 0 Then Exit Sub
        ' Only the first selected row is used.
        Dim zeile = ListView.SelectedItems(0)
        objektname = zeile.SubItems(1).Text
        designation = zeile.SubItems(2).Text
        ' Keeps the first seven characters of the fourth column.
        vgldatpub = Mid(zeile.SubItems(3).Text, 1, 7)
        mpecfile = zeile.SubItems(4).Text
        ' Marks Monthly as where this request came from.
        ursprungmth = "mth"
        If Not Object_Anzeige.IsDisposed AndAlso Object_Anzeige.Visible Then
            Object_Anzeige.RefreshObjectDetails2()
        Else
            Object_Anzeige.Show()
        End If
    End Sub

    Private Sub CheckBox_MPEC_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_MPEC.CheckedChanged
        checkMPEC = CheckBox_MPEC.Checked
    End Sub

End Class
