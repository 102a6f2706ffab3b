''' <summary>
''' Compares the plan's NEOCP objects with the current NEOCP list: neocpoutput.txt gets the list's
''' lines of those still there, bad_objects.txt the plan lines of those gone; Revise and Object
''' Information then reload with them.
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
        Try
            My.Computer.Network.DownloadFile("https://minorplanetcenter.net/iau/NEO/neocp.txt", ordner3 & "neocp.txt", "", "", False, 50000, True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Download Error of neocp.txt, check your Internet connection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        Dim neocp = IO.File.ReadAllLines(ordner3 & "neocp.txt")
        Dim gelistet As New List(Of String), weg As New List(Of String)
        For Each zeile In IO.File.ReadAllLines(ordnerplanning & "orchtemplate.txt")
            If Mid(zeile, 132, 5) <> "NEOCP" Then Continue For
            Dim treffer = neocp.FirstOrDefault(Function(n) Mid(n, 1, 7) = Mid(zeile, 1, 7))
            If treffer Is Nothing Then
                weg.Add(zeile)
                Ergebnis.Items.Add(Mid(zeile, 1, 7) & "  no longer on the NEOCP")
            Else
                gelistet.Add(treffer)
                Ergebnis.Items.Add(Mid(zeile, 1, 7) & "  still on the NEOCP")
            End If
        Next
        IO.File.WriteAllLines(ordnerplanning & "neocpoutput.txt", gelistet)
        IO.File.WriteAllLines(ordnerplanning & "bad_objects.txt", weg)
        neocpchk = True
        If Not Revise.IsDisposed AndAlso Revise.Visible Then Revise.RefreshRevise()
        If Not Object_Information.IsDisposed AndAlso Object_Information.Visible Then Object_Information.RefreshObjectInformationNC()
    End Sub

End Class
