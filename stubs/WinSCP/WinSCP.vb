' Stand-in for WinSCP's .NET assembly (WinSCPnet). It replaces the SFTP server that the uploads reach:
' the server is a folder on this machine, named by the environment variable NEOPLANNER_SFTP_ROOT.
' PutFiles copies the local file(s) into <root>/<HostName><remote folder>, RemoveFiles deletes what matches
' there. The credentials and the host key are taken as they come and never printed or checked.
Imports System.Collections.Generic
Imports System.IO

Namespace WinSCP

    Public Enum Protocol
        Sftp
    End Enum

    Public Enum TransferMode
        Binary
    End Enum

    Public Class SessionOptions
        Public Property Protocol As Protocol
        Public Property HostName As String
        Public Property UserName As String
        Public Property Password As String
        Public Property SshHostKeyFingerprint As String
    End Class

    Public Class TransferOptions
        Public Property TransferMode As TransferMode
    End Class

    Public Class SessionException
        Inherits Exception
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class TransferEventArgs
        Public Property FileName As String
        Public Property Destination As String
    End Class

    Public Class RemovalEventArgs
        Public Property FileName As String
    End Class

    Public Class TransferOperationResult
        Public ReadOnly Property Transfers As New List(Of TransferEventArgs)
        Public ReadOnly Property Failures As New List(Of SessionException)
        Public Sub Check()
            If Failures.Count > 0 Then Throw Failures(0)
        End Sub
    End Class

    Public Class RemovalOperationResult
        Public ReadOnly Property Removals As New List(Of RemovalEventArgs)
        Public ReadOnly Property Failures As New List(Of SessionException)
    End Class

    Public Class Session
        Implements IDisposable

        Private server As String

        Public Sub Open(options As SessionOptions)
            Dim root = Environment.GetEnvironmentVariable("NEOPLANNER_SFTP_ROOT")
            If String.IsNullOrEmpty(root) OrElse Not Directory.Exists(root) Then
                Throw New SessionException("Connection failed: no server")
            End If
            server = Path.Combine(root, options.HostName)
        End Sub

        ' The remote folder as a folder of this machine.
        Private Function Local(remotePath As String) As String
            ' WinSCP itself throws InvalidOperationException for a session that is not open, not
            ' SessionException.
            If server Is Nothing Then Throw New SessionException("Session is not open")
            Return server & "/" & remotePath.TrimStart("/"c)
        End Function

        Public Function PutFiles(localPath As String, remotePath As String, remove As Boolean, options As TransferOptions) As TransferOperationResult
            Dim result As New TransferOperationResult
            Dim target = Local(remotePath)
            Dim files = If(File.Exists(localPath), {localPath}, New String() {})
            If files.Length = 0 AndAlso Directory.Exists(Path.GetDirectoryName(localPath)) Then
                files = Directory.GetFiles(Path.GetDirectoryName(localPath), Path.GetFileName(localPath))
            End If
            If files.Length = 0 Then result.Failures.Add(New SessionException("File not found: " & localPath))
            For Each f In files
                ' The name after the last separator of either kind, as Windows takes it.
                Dim name = f.Substring(Math.Max(f.LastIndexOf("\"c), f.LastIndexOf("/"c)) + 1)
                Dim destination = If(target.EndsWith("/"), target & name, target)
                Directory.CreateDirectory(Path.GetDirectoryName(destination))
                ' A failed copy throws straight out of PutFiles here, instead of being collected
                ' in Failures as WinSCP does with a failed transfer.
                File.Copy(f, destination, True)
                If remove Then File.Delete(f)
                result.Transfers.Add(New TransferEventArgs With {.FileName = f, .Destination = If(remotePath.EndsWith("/"), remotePath & name, remotePath)})
            Next
            Return result
        End Function

        Public Function RemoveFiles(remotePath As String) As RemovalOperationResult
            Dim result As New RemovalOperationResult
            Dim target = Local(remotePath)
            Dim folder = Path.GetDirectoryName(target)
            If Directory.Exists(folder) Then
                ' Only files match here. WinSCP's RemoveFiles also removes matching folders
                ' together with their contents.
                For Each f In Directory.GetFiles(folder, Path.GetFileName(target))
                    File.Delete(f)
                    result.Removals.Add(New RemovalEventArgs With {.FileName = remotePath.Substring(0, remotePath.LastIndexOf("/"c) + 1) & Path.GetFileName(f)})
                Next
            End If
            Return result
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            server = Nothing
        End Sub
    End Class

End Namespace
