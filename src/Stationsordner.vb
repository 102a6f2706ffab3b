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

    ''' <summary>Drive, base folder and the folder of one tag, e.g. "&lt;downobs&gt;".</summary>
    Friend Function Ordner(tag As String) As String
        Dim obs = Station()
        Dim s_drive = "", s_basefolder = "", wert = ""
        For Each set80 In IO.File.ReadAllLines(If(obs = "   ", "C:\neosettings\settings.dat", "C:\neosettings\settings_" & RTrim(obs) & ".dat"))
            If Mid(set80, 1, 7) = "<drive>" Then s_drive = Mid(set80, 8, 10)
            If Mid(set80, 1, 12) = "<basefolder>" Then s_basefolder = Mid(set80, 13, 20)
            If Mid(set80, 1, Len(tag)) = tag Then wert = Mid(set80, Len(tag) + 1, 20)
        Next
        Return RTrim(s_drive) & RTrim(s_basefolder) & RTrim(wert)
    End Function

End Module
