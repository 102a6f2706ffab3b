''' <summary>
''' Compares the plan's NEOCP objects in the NEOCP list as the planning fetched it (neocp.txt in
''' the asteroid folder) with the current list (MPC layout: designation 1-7, score 9-11, update
''' 49-69, observations 79-82, H 90-94, not seen 95-101). neocpoutput.txt gets a line for each in
''' the readers' layout: designation 1-7, score 10-12, H 120-123, "C" in 14, 92, 104, 125 and 137
''' for a changed score, update, observations, H and not seen, "new" or "del" in 148-150,
''' 152-161 blank;
''' bad_objects.txt the plan lines of those gone. Revise and Object Information then reload.
''' </summary>
Public Class NEOCPCheck
    Inherits System.Windows.Forms.Form

    Public neocpchk As Boolean
    Friend WithEvents Ergebnis As New ListBox With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "NEOCP Check"
        Size = New Size(600, 400)
        Controls.Add(Ergebnis)
    End Sub

    Private Sub NEOCPCheck_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ordner3 = Ordner("<downast>"), ordnerplanning = Ordner("<dailyplan>")
        Dim vorher As String() = {}
        If IO.File.Exists(ordner3 & "neocp.txt") Then vorher = IO.File.ReadAllLines(ordner3 & "neocp.txt")
        Try
            My.Computer.Network.DownloadFile("https://minorplanetcenter.net/iau/NEO/neocp.txt", ordner3 & "neocp.txt", "", "", False, 50000, True)
        Catch ex As Exception
            ' The download has removed the old list; it is written back for the next check.
            If vorher.Length > 0 Then IO.File.WriteAllLines(ordner3 & "neocp.txt", vorher)
            MessageBox.Show(ex.Message, "Download Error of neocp.txt, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        Dim neocp = IO.File.ReadAllLines(ordner3 & "neocp.txt")
        Dim gelistet As New List(Of String), weg As New List(Of String)
        For Each zeile In IO.File.ReadAllLines(ordnerplanning & "orchtemplate.txt")
            If Mid(zeile, 132, 5) <> "NEOCP" Then Continue For
            Dim alt = Listenzeile(vorher, Mid(zeile, 1, 7)), neu = Listenzeile(neocp, Mid(zeile, 1, 7))
            Dim aus = Space(161)
            Mid(aus, 1, 7) = Mid(zeile, 1, 7)
            If neu = "" Then
                ' Gone: score and H as the planning saw them.
                Mid(aus, 10, 3) = Mid(alt, 9, 3)
                Mid(aus, 120, 4) = Trim(Mid(alt, 90, 5))
                Mid(aus, 148, 3) = "del"
                weg.Add(zeile)
                Ergebnis.Items.Add(Mid(zeile, 1, 7) & "  no longer on the NEOCP")
            Else
                Mid(aus, 10, 3) = Mid(neu, 9, 3)
                Mid(aus, 120, 4) = Trim(Mid(neu, 90, 5))
                If alt = "" Then Mid(aus, 148, 3) = "new"
                If alt <> "" And Mid(alt, 9, 3) <> Mid(neu, 9, 3) Then Mid(aus, 14, 1) = "C"
                If alt <> "" And Mid(alt, 49, 21) <> Mid(neu, 49, 21) Then Mid(aus, 92, 1) = "C"
                If alt <> "" And Mid(alt, 79, 4) <> Mid(neu, 79, 4) Then Mid(aus, 104, 1) = "C"
                If alt <> "" And Mid(alt, 90, 5) <> Mid(neu, 90, 5) Then Mid(aus, 125, 1) = "C"
                If alt <> "" And Mid(alt, 95, 7) <> Mid(neu, 95, 7) Then Mid(aus, 137, 1) = "C"
                Ergebnis.Items.Add(Mid(zeile, 1, 7) & "  still on the NEOCP")
            End If
            gelistet.Add(aus)
        Next
        IO.File.WriteAllLines(ordnerplanning & "neocpoutput.txt", gelistet)
        IO.File.WriteAllLines(ordnerplanning & "bad_objects.txt", weg)
        neocpchk = True
        If Not Revise.IsDisposed AndAlso Revise.Visible Then Revise.RefreshRevise()
        If Not Object_Information.IsDisposed AndAlso Object_Information.Visible Then Object_Information.RefreshObjectInformationNC()
    End Sub

    ''' <summary>The line of a NEOCP list whose columns 1-7 hold the designation, else "".</summary>
    Private Shared Function Listenzeile(liste As String(), bezeichnung As String) As String
        For Each z In liste
            If Mid(z, 1, 7) = bezeichnung Then Return z
        Next
        Return ""
    End Function

End Class
