Imports System.Diagnostics

Public Class StartTests

    <Fact>
    Public Sub StartEndsByItselfAtTheLicenceCheck()
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Neo Planner.exe")
        ' A fresh, empty working folder lets the last check see whether anything was created.
        Dim folder = Path.Combine(Path.GetTempPath(), "neoplanner-start-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim start As New ProcessStartInfo("mono", """" & exe & """") With {.WorkingDirectory = folder, .UseShellExecute = False}
        Using p = Process.Start(start)
            ' Waits up to 90 seconds and kills the process otherwise, so the test cannot hang. A
            ' nonzero exit code shows it stopped with an error.
            Dim ended = p.WaitForExit(90000)
            If Not ended Then p.Kill()
            Assert.True(ended, "the program did not end by itself")
            Assert.NotEqual(0, p.ExitCode)
        End Using
        ' The licence check stopped it before it made its settings folder or any file.
        Assert.Empty(Directory.GetFileSystemEntries(folder))
    End Sub

End Class
