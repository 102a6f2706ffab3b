' Stand-in for the separate programs the installer puts into C:\neosettings (OrchestratescriptLoad.exe,
' NeocpLoad.exe, NeoelementsLoad.exe, NeoelementsselectLoad.exe, NeoelementssortLoad.exe, MPCephemLoad.exe,
' update_CometasObs_vbparm.exe, NeoPlannerUpdater.exe). Copied under each of those names, it appends its own
' name and its arguments to loader.log in the working folder and exits 0.
Imports System.IO

Module Loader
    Function Main(args As String()) As Integer
        Dim name = System.Reflection.Assembly.GetEntryAssembly().Location
        name = name.Substring(Math.Max(name.LastIndexOf("\"c), name.LastIndexOf("/"c)) + 1)
        File.AppendAllText("loader.log", name & " " & String.Join(" ", args) & Environment.NewLine)
        Return 0
    End Function
End Module
