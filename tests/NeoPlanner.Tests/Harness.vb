Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The one helper of every test. Each test runs on a thread of its own (so the forms' default
''' instances are new) in a fresh working folder: C:\neosettings\... files are files of that folder,
''' the station's folders are "./" paths inside it, web/ is served by the web stand-in and sftp/ is
''' the SFTP stand-in's server. Every dialog is answered (Answers, else OK) and its text kept in Said; an input box gets the next of Typed.
''' </summary>
Public Class Harness
    Public ReadOnly Folder As String
    Public ReadOnly Said As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Public ReadOnly Typed As New Queue(Of String)
    Private WithEvents Answerer As New Windows.Forms.Timer With {.Interval = 40}

    Private Sub New()
        Folder = Path.Combine(Path.GetTempPath(), "neoplanner-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Directory.SetCurrentDirectory(Folder)
        For Each sub1 In {"web", "sftp", "neo/ast", "neo/comet", "neo/obs", "neo/plan", "neo/archiv", "neo/star", "neo/neo"}
            Directory.CreateDirectory(sub1)
        Next
        WebStandIn.WebHosts.Register(Path.Combine(Folder, "web"))
        Environment.SetEnvironmentVariable("NEOPLANNER_SFTP_ROOT", Path.Combine(Folder, "sftp"))
        Answerer.Start()
    End Sub

    ''' <summary>Runs a test body on its own STA thread and passes its failure on.</summary>
    Public Shared Sub Run(body As Action(Of Harness))
        Dim failure As Exception = Nothing
        Dim worker As New Thread(
            Sub()
                Dim h As New Harness
                Try
                    body(h)
                Catch ex As Exception
                    failure = ex
                Finally
                    h.Answerer.Stop()
                    For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                        f.Dispose()
                    Next
                End Try
            End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        worker.Join()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Answerer_Tick(sender As Object, e As EventArgs) Handles Answerer.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible Then
                Dim text = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Said.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                For Each box In f.Controls.OfType(Of TextBox)()
                    If Typed.Count > 0 Then box.Text = Typed.Dequeue()
                Next
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>Lets the window's messages run for a while (timers, invoked calls).</summary>
    Public Sub Pump(Optional milliseconds As Integer = 200)
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>A settings line: the tag, the value from the next column, blanks to 80.</summary>
    Public Shared Function Line(tag As String, Optional value As String = "", Optional column As Integer = 0) As String
        Dim s = tag
        If column > 0 Then s = s.PadRight(column - 1)
        Return (s & value).PadRight(80)
    End Function

    ''' <summary>Writes C:\neosettings\name.</summary>
    Public Sub WriteNeo(name As String, ParamArray lines As String())
        File.WriteAllLines("C:\neosettings\" & name, lines)
    End Sub

    Public Function ReadNeo(name As String) As String()
        Return File.ReadAllLines("C:\neosettings\" & name)
    End Function

    ''' <summary>
    ''' settings.dat listing the stations (the first one active, upload flag in column 77) and
    ''' settings_&lt;code&gt;.dat of the active one with its folders below ./neo/ and the lines given.
    ''' </summary>
    Public Sub Settings(codes As String, upload As String, ParamArray more As String())
        Dim active = codes.Substring(0, 3)
        WriteNeo("settings.dat", Line("<obslist>", codes.PadRight(60) & "       " & upload & active))
        Dim lines As New List(Of String) From {
            Line(". folder", "done", 77), Line("<drive>", "./"), Line("<basefolder>", "neo/"),
            Line("<downast>", "ast/"), Line("<downcomet>", "comet/"), Line("<downneo>", "neo/"),
            Line("<downobs>", "obs/"), Line("<dailyplan>", "plan/"), Line("<dailyplanarchiv>", "archiv/"),
            Line("<starcat>", "star/"), Line("<observatory>", active)}
        lines.AddRange(more)
        WriteNeo("settings_" & active & ".dat", lines.ToArray())
    End Sub

    ''' <summary>ObsCodes.txt in the asteroid folder: code in columns 1-3, name from column 31.</summary>
    Public Sub ObsCodes(ParamArray stations As String())
        File.WriteAllLines("neo/ast/ObsCodes.txt", stations.Select(Function(s) s.Substring(0, 3).PadRight(30) & s.Substring(4)))
    End Sub

    ''' <summary>Puts a file on the web stand-in: address "https://host/path".</summary>
    Public Sub Serve(address As String, content As String)
        Dim name = WebStandIn.WebHosts.FileFor(New Uri(address))
        Directory.CreateDirectory(Path.GetDirectoryName(name))
        File.WriteAllText(name, content)
    End Sub

    ''' <summary>The files the SFTP stand-in's server holds, by name.</summary>
    Public Function Uploaded() As String()
        Return Directory.GetFiles("sftp", "*", SearchOption.AllDirectories).Select(Function(f) Path.GetFileName(f)).ToArray()
    End Function

    ''' <summary>
    ''' Copies the loader stand-in to C:\neosettings\name, and where Mono starts it from: Mono turns
    ''' the backslashes of a program's path into folders.
    ''' </summary>
    Public Sub Loader(name As String)
        Directory.CreateDirectory("C:/neosettings")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Loader.exe"), "C:\neosettings\" & name, True)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Loader.exe"), "C:/neosettings/" & name, True)
    End Sub

    Public Function LoaderLog() As String()
        Return If(File.Exists("loader.log"), File.ReadAllLines("loader.log"), New String() {})
    End Function

    ''' <summary>
    ''' The main window's default instance as the licence check leaves it when it passes (the check
    ''' itself is its Load, which the tests never run): settings folder, separators, hidden strings.
    ''' </summary>
    Public Function Main() As NEOPlanner
        Dim f = Neo_Planner.My.MyProject.Forms.NEOPlanner
        SetField(f, "ordners", "C:\neosettings\")
        SetField(f, "trenn", ":")
        CallPrivate(f, "Codes2")
        CallPrivate(f, "codes")
        f.hardok = 1
        Return f
    End Function

    ''' <summary>Shows a form without running its Load handlers.</summary>
    Public Shared Sub ShowWithoutLoad(f As Form)
        Dim key = GetType(Form).GetField("LoadEvent", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim events = CType(GetType(ComponentModel.Component).GetProperty("Events", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), ComponentModel.EventHandlerList)
        events.RemoveHandler(key, events(key))
        f.Show()
    End Sub

    ''' <summary>Calls a member the form keeps private, as the program itself does.</summary>
    Public Shared Function CallPrivate(target As Object, name As String, ParamArray args As Object()) As Object
        Dim m = target.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).First(Function(x) x.Name = name AndAlso x.GetParameters().Length = args.Length)
        Return m.Invoke(target, args)
    End Function

    ''' <summary>Reads or writes a field the form keeps private.</summary>
    Public Shared Function Field(target As Object, name As String) As Object
        Return FieldInfo(target, name).GetValue(target)
    End Function

    Public Shared Sub SetField(target As Object, name As String, value As Object)
        FieldInfo(target, name).SetValue(target, value)
    End Sub

    Private Shared Function FieldInfo(target As Object, name As String) As FieldInfo
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public)
    End Function
End Class
