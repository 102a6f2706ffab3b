''' <summary>
''' The objects of Object Information, as it writes them to ObjectInformation.txt, ranked by
''' their Earth MOID, smallest first. A click selects the object in Object Information and Revise.
''' </summary>
Public Class NEORanking
    Inherits System.Windows.Forms.Form

    Public objektname As String

    Friend WithEvents ListView As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HideSelection = False}

    Public Sub New()
        Text = "NEO ranking by MOID"
        Size = New Size(400, 600)
        Controls.Add(ListView)
    End Sub

    Private Sub NEORanking_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefreshMOID()
    End Sub

    ''' <summary>
    ''' Ranks the rows objinfo writes to ObjectInformation.txt (the rows of Object Information) by
    ''' their Earth MOID field, cell 8, smallest first; rows without one (comets, parking stars)
    ''' are left out.
    ''' </summary>
    Public Sub RefreshMOID()
        If InvokeRequired Then
            Invoke(Sub() RefreshMOID())
            Exit Sub
        End If
        Dim zeilen = Object_Information.ListView.Items
        Dim moid(zeilen.Count) As Double, namen(zeilen.Count) As String, n = 0
        For Each zeile As ListViewItem In zeilen
            If zeile.SubItems.Count > 8 AndAlso IsNumeric(zeile.SubItems(8).Text) Then
                moid(n) = Val(zeile.SubItems(8).Text)
                namen(n) = RTrim(Mid(zeile.SubItems(1).Text, 1, 10))
                n = n + 1
            End If
        Next
        Array.Sort(moid, namen, 0, n)
        ListView.Clear()
        ListView.Columns.Add("#", 40)
        ListView.Columns.Add("Object", 120)
        ListView.Columns.Add("Earth MOID", 100)
        For k = 0 To n - 1
            Dim row = ListView.Items.Add(CStr(k + 1))
            row.SubItems.Add(namen(k))
            row.SubItems.Add(moid(k).ToString(Globalization.CultureInfo.InvariantCulture))
        Next
    End Sub

    ''' <summary>Selects the row of one object, given as the other windows name it.</summary>
    Private Sub auswahl(name As String)
        For Each row As ListViewItem In ListView.Items
            row.Selected = row.SubItems(1).Text = RTrim(Mid(name & "", 1, 10))
            If row.Selected Then row.EnsureVisible()
        Next
    End Sub

    Public Sub RefreshObjectInfZeile()
        auswahl(Object_Information.objektname)
    End Sub

    Public Sub RefreshReviseZeile3()
        auswahl(Revise.objektname)
    End Sub

    Private Sub ListView_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView.MouseClick
        If ListView.SelectedItems.Count = 0 Then Exit Sub
        objektname = ListView.SelectedItems(0).SubItems(1).Text
        If Not Object_Information.IsDisposed AndAlso Object_Information.Visible Then
            ' Object Information names its rows in full; it looks for that name.
            Dim row = Object_Information.ListView.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(r) RTrim(Mid(r.SubItems(1).Text, 1, 10)) = objektname)
            If row IsNot Nothing Then objektname = row.SubItems(1).Text
            Object_Information.RefreshObjectInformationZeile()
            objektname = RTrim(Mid(objektname, 1, 10))
        End If
        If Not Revise.IsDisposed AndAlso Revise.Visible Then Revise.RefreshReviseZeile()
    End Sub

End Class
