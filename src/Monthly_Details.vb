''' <summary>
''' The objects one station observed in the month or year chosen in Monthly, from the MPEC day
''' files in ordner7. A double-click opens the object's details (Object_Anzeige).
''' </summary>
Public Class Monthly_Details
    Inherits System.Windows.Forms.Form

    Public ursprungmth, ursprungobs, objektname, designation, mpecfile, vgldatpub As String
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
        If InvokeRequired Then
            Invoke(Sub() RefreshMonthlyDetails())
            Exit Sub
        End If
        Dim station = Mid(Trim(Monthly.sternwarte), 1, 3)
        Dim jahresmodus = Monthly.Lbl_vgldat.BackColor = Color.Gray
        Dim von = New Date(CInt(Monthly.jahrpub), CInt(Monthly.monatpub), 1)
        Dim bis = If(jahresmodus, New Date(von.Year, 12, 31), von.AddMonths(1).AddDays(-1))
        Text = "Monthly details " & station & " " & Monthly.jahrpub & If(jahresmodus, "", "." & Monthly.monatpub)

        ListView.Clear()
        For Each titel In {"#", "Object", "Designation", "Date", "MPEC", "Observations"}
            ListView.Columns.Add(titel, If(titel = "MPEC", 300, 100))
        Next
        Dim ordner7 = Ordner("<downobs>")
        Dim zeilen As New Dictionary(Of String, ListViewItem)
        For n = 0 To (bis - von).Days
            Dim datei = ordner7 & "MPEC_" & Format(von.AddDays(n), "yyyy_MM_dd") & ".txt"
            If Not IO.File.Exists(datei) Then Continue For
            Dim betreff = ""
            For Each z120 In IO.File.ReadAllLines(datei)
                If Mid(z120, 1, 7) = "Betreff" Then betreff = Trim(Mid(z120, 9))
                If Len(z120) <> 80 OrElse Mid(z120, 78, 3) <> station OrElse Mid(z120, 16, 2) < "19" OrElse Mid(z120, 16, 2) > "20" Then Continue For
                Dim packed = Trim(Mid(z120, 1, 12))
                If zeilen.ContainsKey(packed) Then
                    zeilen(packed).SubItems(5).Text = CInt(zeilen(packed).SubItems(5).Text) + 1
                    Continue For
                End If
                Dim zeile As New ListViewItem(CStr(zeilen.Count + 1))
                zeile.SubItems.Add(entpacken(Mid(z120, 1, 12)))
                zeile.SubItems.Add(packed)
                zeile.SubItems.Add(Format(von.AddDays(n), "yyyy.MM.dd"))
                zeile.SubItems.Add(betreff)
                zeile.SubItems.Add("1")
                zeilen.Add(packed, zeile)
                ListView.Items.Add(zeile)
            Next
        Next
    End Sub

    ''' <summary>
    ''' The MPC's packed designation (columns 1-12 of an observation) as it is written out: a
    ''' numbered object by its number, "K24J01A" as "2024 JA1", "CK24A010" as "C/2024 A1".
    ''' </summary>
    Private Shared Function entpacken(packed As String) As String
        Dim ziffer = Function(c As Char) If(Char.IsDigit(c), Val(c), If(Char.IsUpper(c), Asc(c) - 55, Asc(c) - 61))
        Dim vorl = Mid(packed, 6, 7)
        If Trim(vorl) = "" Then
            Dim nummer = Mid(packed, 1, 5)
            If Mid(nummer, 5, 1) Like "[PDCXI]" Then Return CInt(Mid(nummer, 1, 4)) & Mid(nummer, 5, 1)
            Return CStr(ziffer(nummer(0)) * 10000 + Val(Mid(nummer, 2, 4)))
        End If
        Dim jahr = CStr(ziffer(vorl(0))) & Mid(vorl, 2, 2)
        Dim zyklus = ziffer(vorl(4)) * 10 + Val(Mid(vorl, 6, 1))
        If Mid(packed, 5, 1) <> " " Then Return Mid(packed, 5, 1) & "/" & jahr & " " & Mid(vorl, 4, 1) & zyklus
        Return jahr & " " & Mid(vorl, 4, 1) & Mid(vorl, 7, 1) & If(zyklus > 0, CStr(zyklus), "")
    End Function

    Private Sub ListView_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView.MouseDoubleClick
        If ListView.SelectedItems.Count = 0 Then Exit Sub
        Dim zeile = ListView.SelectedItems(0)
        objektname = zeile.SubItems(1).Text
        designation = zeile.SubItems(2).Text
        vgldatpub = Mid(zeile.SubItems(3).Text, 1, 7)
        mpecfile = zeile.SubItems(4).Text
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
