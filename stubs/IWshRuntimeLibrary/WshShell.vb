' Stand-in for the Windows Script Host object model (COM IWshRuntimeLibrary), which Mono does not have:
' WshShell.CreateShortcut(path) and the IWshShortcut members the program sets. Save writes the shortcut
' as a small text file at that path (target and icon, one a line).
Imports System.IO

Namespace IWshRuntimeLibrary

    Public Interface IWshShortcut
        Property TargetPath As String
        Property IconLocation As String
        Sub Save()
    End Interface

    Public Class WshShell
        Public Function CreateShortcut(pathLink As String) As Object
            Return New WshShortcut(pathLink)
        End Function
    End Class

    Friend Class WshShortcut
        Implements IWshShortcut

        Private ReadOnly fullName As String

        Public Sub New(pathLink As String)
            fullName = pathLink
        End Sub

        Public Property TargetPath As String Implements IWshShortcut.TargetPath
        Public Property IconLocation As String Implements IWshShortcut.IconLocation

        Public Sub Save() Implements IWshShortcut.Save
            File.WriteAllLines(fullName, {TargetPath, IconLocation})
        End Sub
    End Class

End Namespace
