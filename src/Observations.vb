''' <summary>
''' Daily observations: the active station's objects in the newest MPEC day file of ordner7. A
''' double-click opens the object's details (Object_Anzeige) from that file.
''' </summary>
Public Class Observations
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The double-click handler fills objektname, designation, mpecfile and ursprungobs before the
    ''' details form is refreshed or shown.
    ''' </summary>
    Public ursprungobs, ursprungmth, objektname, designation, mpecfile As String
    Public checkMPEC As Boolean

    Friend WithEvents ListView As New ListView With {.Dock = DockStyle.Fill}
    Friend WithEvents CheckBox_MPEC As New CheckBox With {.Dock = DockStyle.Bottom, .Text = "do not open the MPC and JPL pages"}
    Friend WithEvents ButClose As New Button With {.Dock = DockStyle.Bottom, .Text = "Close"}

    Public Sub New()
        Text = "Daily observations"
        Size = New Size(900, 600)
        Controls.Add(ListView)
        Controls.Add(CheckBox_MPEC)
        Controls.Add(ButClose)
    End Sub

    Private Sub Observations_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The file names are sorted in descending order and only the first one is kept, so the
        ' array holds one file or none.
        Dim tage = IO.Directory.GetFiles(Ordner("<downobs>"), "MPEC_*.txt").OrderByDescending(Function(d) d).Take(1).ToArray()
        ' The title takes the 10 characters after "MPEC_" and turns underscores into dots. With no
        ' file, the title stays "Daily observations".
        If tage.Length > 0 Then Text = "Daily observations " & Mid(tage(0), InStrRev(tage(0), "MPEC_") + 5, 10).Replace("_", ".")
        Objektliste(ListView, tage, Station())
    End Sub

    Private Sub ListView_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView.MouseDoubleClick
        ' A double-click with no row selected does nothing.
        If ListView.SelectedItems.Count = 0 Then Exit Sub
        Dim zeile = ListView.SelectedItems(0)
        objektname = zeile.SubItems(1).Text
        designation = zeile.SubItems(2).Text
        mpecfile = CStr(zeile.Tag)
        ursprungobs = "obs"
        ' A closed details form is disposed, so it is reopened with Show instead of being
        ' refreshed.
        If Not Object_Anzeige.IsDisposed AndAlso Object_Anzeige.Visible Then
            Object_Anzeige.RefreshObjectDetails()
        Else
            Object_Anzeige.Show()
        End If
    End Sub

    Private Sub CheckBox_MPEC_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_MPEC.CheckedChanged
        ' checkMPEC follows the box each time it is ticked or cleared.
        checkMPEC = CheckBox_MPEC.Checked
    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

End Class
