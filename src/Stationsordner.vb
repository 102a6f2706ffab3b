''' <summary>
''' The active station of settings.dat (columns 78-80 of &lt;obslist&gt;) and its folders, for the
''' windows that only need a folder of its settings file.
''' </summary>
Friend Module Stationsordner

    Friend Function Station() As String
        Station = "   "
        For Each set80 In IO.File.ReadAllLines("C:\neosettings\settings.dat")
            If Mid(set80, 1, 9) = "<obslist>" Then Station = Mid(set80, 78, 3)
        Next
    End Function

    ''' <summary>The station's settings file (settings.dat itself while no station is chosen).</summary>
    Friend Function Stationsdatei() As String
        Dim obs = Station()
        Return If(obs = "   ", "C:\neosettings\settings.dat", "C:\neosettings\settings_" & RTrim(obs) & ".dat")
    End Function

    ''' <summary>Columns von to von+laenge-1 of the first line of the station file that starts with tag.</summary>
    Friend Function Einstellung(tag As String, von As Integer, laenge As Integer) As String
        Return Einstellung(IO.File.ReadAllLines(Stationsdatei()), tag, von, laenge)
    End Function

    ''' <summary>The same from the station file's lines read once.</summary>
    Friend Function Einstellung(zeilen As String(), tag As String, von As Integer, laenge As Integer) As String
        Return Mid(zeilen.FirstOrDefault(Function(z) Mid(z, 1, Len(tag)) = tag) & "", von, laenge)
    End Function

    ''' <summary>Drive, base folder and the folder of one tag, e.g. "&lt;downobs&gt;".</summary>
    Friend Function Ordner(tag As String) As String
        Return RTrim(Einstellung("<drive>", 8, 10)) & RTrim(Einstellung("<basefolder>", 13, 20)) & RTrim(Einstellung(tag, Len(tag) + 1, 20))
    End Function

    ''' <summary>The digit of the active camera, column 20 of ". CCD parameters".</summary>
    Friend Function Kamera() As String
        Return Einstellung(". CCD par", 20, 1)
    End Function

    ''' <summary>A station's name from ObsCodes.txt in the asteroid folder (code in columns 1-3, name from 31).</summary>
    Friend Function Stationsname(code As String) As String
        Dim datei = Ordner("<downast>") & "ObsCodes.txt"
        If Not IO.File.Exists(datei) Then Return ""
        Return Mid(IO.File.ReadAllLines(datei).FirstOrDefault(Function(z) Mid(z, 1, 3) = code) & "", 31, 70)
    End Function

    ''' <summary>
    ''' Lists the objects a station observed in the MPEC day files given (files that are absent
    ''' are passed over): object, packed designation, day, the MPEC of its first observation
    ''' (its "Betreff" line) and the count. Each row's Tag is its day file.
    ''' </summary>
    Friend Sub Objektliste(liste As ListView, dateien As IEnumerable(Of String), station As String)
        liste.Clear()
        liste.View = View.Details
        liste.FullRowSelect = True
        For Each titel In {"#", "Object", "Designation", "Date", "MPEC", "Observations"}
            liste.Columns.Add(titel, If(titel = "MPEC", 300, 100))
        Next
        Dim zeilen As New Dictionary(Of String, ListViewItem)
        For Each datei In dateien
            If Not IO.File.Exists(datei) Then Continue For
            Dim tag = Mid(datei, InStrRev(datei, "MPEC_") + 5, 10).Replace("_", ".")
            Dim betreff = ""
            For Each z120 In IO.File.ReadAllLines(datei)
                If Mid(z120, 1, 7) = "Betreff" Then betreff = Trim(Mid(z120, 9))
                If Len(z120) <> 80 OrElse Mid(z120, 78, 3) <> station OrElse Mid(z120, 16, 2) < "19" OrElse Mid(z120, 16, 2) > "20" Then Continue For
                Dim packed = Trim(Mid(z120, 1, 12))
                If zeilen.ContainsKey(packed) Then
                    zeilen(packed).SubItems(5).Text = CInt(zeilen(packed).SubItems(5).Text) + 1
                    Continue For
                End If
                Dim zeile As New ListViewItem(CStr(zeilen.Count + 1)) With {.Tag = datei}
                zeile.SubItems.Add(Monthly.Objektname(Mid(z120, 1, 12)))
                zeile.SubItems.Add(packed)
                zeile.SubItems.Add(tag)
                zeile.SubItems.Add(betreff)
                zeile.SubItems.Add("1")
                zeilen.Add(packed, zeile)
                liste.Items.Add(zeile)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Starts one of the programs the installer puts into C:\neosettings with one argument (the
    ''' settings file). A full path without the shell and a quoted argument start the same program
    ''' with the same argument on Windows, and let Mono find it and keep the backslashes.
    ''' </summary>
    Friend Function Programmstart(name As String, argument As String) As Process
        Return Process.Start(New ProcessStartInfo(IO.Path.GetFullPath("C:\neosettings\" & name), Chr(34) & argument & Chr(34)) With {.UseShellExecute = False})
    End Function

End Module

