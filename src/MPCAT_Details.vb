''' <summary>
''' All observations: the active station's objects in all MPEC day files of ordner7. A
''' double-click opens the object's pages through Object_Anzeige by its kind (numbered or not,
''' asteroid or comet).
''' </summary>
Public Class MPCAT_Details
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are set on double-click before Object_Anzeige is shown or refreshed. ursprungall "all"
    ''' marks this window as the origin.
    ''' </summary>
    Public ursprungall, ursprungobs, objektname, designation, mpecfile As String
    Public checkMPEC As Boolean

    Friend WithEvents ListView As New ListView With {.Dock = DockStyle.Fill}
    Friend WithEvents CheckBox_MPEC As New CheckBox With {.Dock = DockStyle.Bottom, .Text = "do not open the MPC and JPL pages"}

    Public Sub New()
        Text = "All observations"
        Size = New Size(900, 600)
        Controls.Add(ListView)
        Controls.Add(CheckBox_MPEC)
    End Sub

    Private Sub MPCAT_Details_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The MPEC day files are passed in name order, for the active station.
        Objektliste(ListView, IO.Directory.GetFiles(Ordner("<downobs>"), "MPEC_*.txt").OrderBy(Function(d) d), Station())
    End Sub

    Private Sub ListView_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView.MouseDoubleClick
        If ListView.SelectedItems.Count = 0 Then Exit Sub
        Dim zeile = ListView.SelectedItems(0)
        objektname = zeile.SubItems(1).Text
        designation = zeile.SubItems(2).Text
        Dim periodisch = objektname Like "#*[PDCXI]" AndAlso InStr(objektname, " ") = 0
        Dim komet = objektname Like "?/*" OrElse periodisch
        Dim nummeriert = IsNumeric(objektname) OrElse periodisch
        ' This gives numAst, numCom, unnAst or unnCom. Example: "1234" gives numAst, "29P" gives
        ' numCom, and "C/..." gives unnCom.
        mpecfile = If(nummeriert, "num", "unn") & If(komet, "Com", "Ast")
        ursprungall = "all"
        ' An open, visible window is refreshed in place. Otherwise it is shown.
        If Not Object_Anzeige.IsDisposed AndAlso Object_Anzeige.Visible Then
            Object_Anzeige.RefreshObjectDetails3()
        Else
            Object_Anzeige.Show()
        End If
    End Sub

    Private Sub CheckBox_MPEC_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_MPEC.CheckedChanged
        checkMPEC = CheckBox_MPEC.Checked
    End Sub

End Class
