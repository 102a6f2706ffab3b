''' <summary>
''' The MPC ephemeris of the object chosen in Revise (E key) for the station, date and time Revise
''' hands over; Save adds the object's ephemeris link to EphLinks.txt in the archive folder.
''' </summary>
Public Class Eph_Detail
    Inherits System.Windows.Forms.Form

    Private link As String
    Friend WithEvents Ephemeris As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Both, .ReadOnly = True, .Font = New Font(FontFamily.GenericMonospace, 9)}
    Friend WithEvents But_Save As New Button With {.Dock = DockStyle.Bottom, .Text = "Save"}

    Public Sub New()
        Size = New Size(900, 600)
        Controls.Add(Ephemeris)
        Controls.Add(But_Save)
    End Sub

    Private Sub Eph_Detail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefreshEphDetail()
    End Sub

    ''' <summary>Fetches the ephemeris of Revise.Objekt for Revise.Anzahl2 hours from its date and time.</summary>
    Public Sub RefreshEphDetail()
        If InvokeRequired Then
            Invoke(Sub() RefreshEphDetail())
            Exit Sub
        End If
        Text = "Ephemeris " & Revise.Objekt & " (" & Trim(Revise.Objekttyp) & ")"
        link = "https://cgi.minorplanetcenter.net/cgi-bin/mpeph2.cgi?ty=e&TextArea=" & RTrim(Revise.Objekt) & "&d=" &
            Replace(Trim(Revise.obsdate), ".", " ") & " " & Mid(Trim(Revise.timeUT), 1, 2) & "&l=" & Revise.Anzahl2 * 6 &
            "&i=10&u=m&c=" & Station() & "&raty=a&s=t&adir=S&e=0&tit=&bu="
        Try
            Using web As New Net.WebClient
                Ephemeris.Text = web.DownloadString(link)
            End Using
        Catch ex As Exception
            Ephemeris.Text = "No ephemeris data for Object " & Revise.Objekt & " on MPC Ephemeris service: " & ex.Message
        End Try
    End Sub

    Private Sub But_Save_Click(sender As Object, e As EventArgs) Handles But_Save.Click
        IO.File.AppendAllText(Ordner("<dailyplanarchiv>") & "EphLinks.txt", RTrim(Revise.Objekt) & " " & link & vbCrLf)
    End Sub

End Class
