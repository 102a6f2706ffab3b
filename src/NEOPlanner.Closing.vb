' Cleans up, uploads and exits when the planner form closes, and offers to create its working
' folder. The close handler runs once per run. Unless a restart is flagged, it deletes the cached
' text files and all subfolders in the two working folders, plus the local screenshots. If any
' screenshot was deleted, it also removes the matching remote files over SFTP. It may then upload
' the planning template and settings, and may start the updater before exiting. DeleteInt and
' UploadInt build their connection from shared fields, some of which codes assigns, and take their
' target path from shared fields set just before each call.
Imports System
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Net.Sockets
Imports Newtonsoft.Json
Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.DataVisualization.Charting
Imports WinSCP
Imports Microsoft.Win32

Partial Public Class NEOPlanner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, the close handler skips all local and remote cleanup but still uploads and exits.
    ''' </summary>
    Dim Shared restartx As Boolean
    Private Shared z50 As String

    ''' <summary>
    ''' Set by Foldercreate to 1 when the user created the folder and to 0 when they declined.
    ''' </summary>
    Private Shared enterx As Integer
    ''' <summary>
    ''' Scratch field: the close handler reuses it for each wildcard path it passes to Kill.
    ''' </summary>
    Private Shared Shadows ordner As String
    Private Shared Shadows ordner3 As String
    Private Shared Shadows ordner7 As String
    Private Shared Shadows ordnerplanning As String
    Private Shared Shadows ordnerarchiv As String
    Private Shared Shadows ordnerupload As String
    Private Shared Shadows ordneruploadfrom As String
    Private Shared Shadows ordnerlink As String
    Private Shared Shadows ordners As String
    Private Shared Shadows ordnerset As String
    Private Shared Shadows s_obsactiv As String
    Private Shared Shadows s_obsselect As String
    Private Shared Shadows ladenerlaubt As String


    Private Shared sdummy As String
    ''' <summary>
    ''' Instance guard that makes the close handler do its work only on the first FormClosing event.
    ''' </summary>
    Private beendet As Boolean


    ''' <summary>
    ''' Assigns pieces that DeleteInt and UploadInt join into the SFTP host, user name, password and
    ''' remote path.
    ''' </summary>
    Public Sub codes()


        spitze = "de"
        ' The Mid statement overwrites characters in place and never changes the string's length.
        ' raclette therefore needs at least ten characters already for both ranges to be written
        ' in full. The ranges 1-4 and 5-10 do not overlap, so the order of these two statements
        ' does not matter.
        Mid(raclette, 5, 6) = "node.x"
        senf = "<PASSWORD_PART_B>"
        Mid(raclette, 1, 4) = "host"
        paul = "<USER_PART>"
        haben = "public"
        blutwurst = "<PASSWORD_PART_A>"

        kimme = ".homepa"

    End Sub

    ''' <summary>
    ''' Asks before creating the folder named in ordners, with No as the default button, and reports
    ''' the outcome in the status label.
    ''' </summary>
    Public Sub Foldercreate()
        Dim Message, Style, Title, Response
        ' Define message.
        Message = "Do you want to create the folder " + RTrim(ordners) + " ?"
        ' Define buttons.
        Style = vbYesNo Or vbCritical Or vbDefaultButton2
        ' Define title.
        Title = "Create folder for Neo Planner - must have!"
        ' Display message.
        Response = MsgBox(Message, Style, Title)
        If Response = vbYes Then 'User chose Yes.
            ' CreateDirectory also creates any missing parent folders in the path.
            My.Computer.FileSystem.CreateDirectory(RTrim(ordners))
            StatusLbl1.Text = "folder " + RTrim(ordners) + " created."
            enterx = 1
        Else ' User Chose No.
            StatusLbl1.Text = "folder " + RTrim(ordners) + " does not exist."
            enterx = 0
        End If
    End Sub

    Private Sub NeoPlanner_FormClosing(sender As Object, ex As FormClosingEventArgs) Handles Me.FormClosing
        ' Application.Exit at the end raises FormClosing once more: the program ends once.
        If beendet Then Exit Sub
        beendet = True

        ' Cleanup needs both flags. And evaluates both sides, so done is read even when hardok is
        ' not 1.
        If hardok = 1 And done = "done" Then

            If Not restartx Then

                ' Screenshots go first, because their remote deletion depends on at least one
                ' local file being found.
                httpdel()

                ordner = ordner3 + "HORIZON-*.txt"
                Dim ataay() As String = Nothing
                ataay = System.IO.Directory.GetFiles(ordner3, "HORIZON-*.txt")

                ' Kill raises an error when the wildcard matches nothing, so each pattern is
                ' checked with GetFiles before Kill is called.
                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If
                ordner = ordner3 + "EPHEM-*.txt"
                ataay = System.IO.Directory.GetFiles(ordner3, "EPHEM-*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If

                ordner = ordner3 + "ESA-*.txt"
                ataay = System.IO.Directory.GetFiles(ordner3, "ESA-*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If


                ordner = ordner3 + "CAD-*.txt"
                ataay = System.IO.Directory.GetFiles(ordner3, "CAD-*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If

                ' AllDirectories also returns nested folders. If a child was already removed
                ' together with its parent, its Delete throws, and the empty Catch ignores that.
                Dim z112 As IO.DirectoryInfo() = (New IO.DirectoryInfo(ordner3)).GetDirectories("*.*", IO.SearchOption.AllDirectories)
                i = z112.Length

                For y11 As Integer = 0 To i - 1
                    Try
                        z112(y11).Delete(True)
                    Catch ex11 As Exception
                    End Try

                Next

                ordner = ordner3 + "OBJECT-*.txt"
                ataay = System.IO.Directory.GetFiles(ordner3, "OBJECT-*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If

                ordner = ordner3 + "JPL_*.txt"
                ataay = System.IO.Directory.GetFiles(ordner3, "JPL_*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If

                ordner = ordner3 + "JPL2_*.txt"
                ataay = System.IO.Directory.GetFiles(ordner3, "JPL2_*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If

                ' These nine patterns remove text files in ordner7 whose names start with a digit
                ' from 1 to 9. Files starting with 0 or a letter stay.
                ordner = ordner7 + "1*.txt"
                ataay = System.IO.Directory.GetFiles(ordner7, "1*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If
                ordner = ordner7 + "2*.txt"
                ataay = System.IO.Directory.GetFiles(ordner7, "2*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If
                ordner = ordner7 + "3*.txt"
                ataay = System.IO.Directory.GetFiles(ordner7, "3*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If

                ordner = ordner7 + "4*.txt"
                ataay = System.IO.Directory.GetFiles(ordner7, "4*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If

                ordner = ordner7 + "5*.txt"
                ataay = System.IO.Directory.GetFiles(ordner7, "5*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If

                ordner = ordner7 + "6*.txt"
                ataay = System.IO.Directory.GetFiles(ordner7, "6*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If

                ordner = ordner7 + "7*.txt"
                ataay = System.IO.Directory.GetFiles(ordner7, "7*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If

                ordner = ordner7 + "8*.txt"
                ataay = System.IO.Directory.GetFiles(ordner7, "8*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If

                ordner = ordner7 + "9*.txt"
                ataay = System.IO.Directory.GetFiles(ordner7, "9*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If


                ordner = ordner3 + "NEO_fixer*.txt"
                ataay = System.IO.Directory.GetFiles(ordner3, "NEO_fixer*.txt")

                If ataay.Length > 0 Then
                    Kill(ordner)
                Else
                End If
            End If
        End If

        If ladenerlaubt = "+" Then
            Upload()
        End If


        ' The updater is launched from ordnerset only when the Updating form is still alive,
        ' visible and has loadupdater set.
        If Not Updating.IsDisposed AndAlso Updating.Visible = True And Updating.loadupdater = True Then

            Programmstart("NeoPlannerUpdater.exe", ordnerset)

        Else
            sdummy = ""
        End If

        Application.Exit()

    End Sub

    ''' <summary>
    ''' Deletes up to four local screenshots for the active observatory. It contacts the server only
    ''' if at least one was actually found.
    ''' </summary>
    Private Sub httpdel()

        i = 0

        For ql = 1 To 4

            ' Val and Trim turn the loop counter into "1" to "4". For example, ql = 2 gives
            ' ordnerarchiv + "Screenshot2_" + s_obsactiv + ".jpg".
            z50 = Trim(Val(ql))

            ordnerupload = ordnerarchiv + "Screenshot" + z50 + "_" + s_obsactiv + ".jpg"
            ' The same remote wildcard is set on every pass and covers every extension of that
            ' observatory's screenshot. DeleteInt reads it from this shared field.
            ordnerlink = "/home/www/public_html/html/Screenshot_" + s_obsactiv + ".*"

            If System.IO.File.Exists(ordnerupload) = True Then
                Kill(ordnerupload)
                i = i + 1
            End If

        Next ql

        If i > 0 Then
            DeleteInt()
        End If

    End Sub

    ''' <summary>
    ''' Any connection or removal error is swallowed, so closing continues even when the server
    ''' cannot be reached.
    ''' </summary>
    Private Sub DeleteInt()
        Try

            Dim sessionOptions As New SessionOptions

            With sessionOptions
                .Protocol = Protocol.Sftp
                .HostName = raclette
                .UserName = "admin" & RTrim(ati) & RTrim(lucas) & RTrim(clara) & RTrim(paul) & RTrim(kimme) & RTrim(bogen) & RTrim(pfeil) & RTrim(spitze)
                .Password = RTrim(blutwurst) & RTrim(leberwurst) & RTrim(senf) & RTrim(corona)
                .SshHostKeyFingerprint = basta + "-ed25" + besserwisser + beule
            End With

            Using session As New Session

                ' Connect
                session.Open(sessionOptions)
                ' Remove multiple files
                Dim removalResult As RemovalOperationResult =
                        session.RemoveFiles(ordnerlink)

                ' RemoveFiles does not throw for files it failed to remove. Results are only
                ' written to the console.
                For Each failure In removalResult.Failures
                    Console.WriteLine("Delete Of {0} not succeeded", failure.ToString)
                Next failure

                For Each r In removalResult.Removals
                    Console.WriteLine("Delete Of {0} succeeded", r.FileName)
                Next r

            End Using
        Catch ex1 As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the folder has no subfolders and no files. A folder with content
    ''' falls through and returns the default False. An exception, such as a missing folder or
    ''' denied access, also yields False.
    ''' </summary>
    Public Function IsFolderEmpty(ByVal Folder As String) As Boolean
        Try
            ' Check Folder Have at least a Folder.. 
            If IO.Directory.GetDirectories(Folder).Length = 0 Then
                ' Or have some file in that folder...
                If IO.Directory.GetFiles(Folder).Length = 0 Then
                    Return True
                End If
            End If
        Catch ex01 As Exception
            ' manage errors.. maybe the folder does not exists at all or access denied?
            IsFolderEmpty = False
        End Try
    End Function

    ''' <summary>
    ''' UploadInt takes its source from the shared ordnerupload, so that field is set before each of
    ''' the two calls.
    ''' </summary>
    Private Sub Upload()


        ordneruploadfrom = RTrim(ordnerplanning) & "orchtemplate.txt"
        ordnerupload = RTrim(ordnerplanning) & "orchtemplate_" & RTrim(s_obsselect) & ".txt"
        If System.IO.File.Exists(ordneruploadfrom) = True Then
            ' The template is uploaded as a copy named after the selected observatory. UploadInt
            ' deletes that copy after a successful transfer.
            FileCopy(ordneruploadfrom, ordnerupload)

            UploadInt()
        End If

        ' With "XXX" as the selection, no settings file is sent.
        If s_obsselect <> "XXX" Then

            ordnerupload = "C:\neosettings\settings_" & RTrim(s_obsselect) & ".dat"
            If System.IO.File.Exists(ordnerupload) = True Then

                UploadInt()
            End If
        End If


        Dim ua As Boolean

        Dim ub As Boolean
        Dim uc As Boolean


    End Sub

    ''' <summary>
    ''' Sends the file in ordnerupload in binary mode to a remote folder built from shared fields.
    ''' PutFiles is given False, so the local file is kept.
    ''' </summary>
    Private Sub UploadInt()
        Try

            Dim sessionOptions As New SessionOptions
            With sessionOptions
                .Protocol = Protocol.Sftp
                .HostName = raclette
                .UserName = "admin" & RTrim(ati) & RTrim(lucas) & RTrim(clara) & RTrim(paul) & RTrim(kimme) & RTrim(bogen) & RTrim(pfeil) & RTrim(spitze)
                .Password = RTrim(blutwurst) & RTrim(leberwurst) & RTrim(senf) & RTrim(corona)
                .SshHostKeyFingerprint = basta + "-ed25" + besserwisser + beule
            End With

            Using session As New Session

                ' Connect
                session.Open(sessionOptions)

                Dim transferOptions As New TransferOptions
                transferOptions.TransferMode = TransferMode.Binary

                Dim transferResult As TransferOperationResult
                transferResult =
                   session.PutFiles(ordnerupload,
                   "/" & muss & "/www/" & haben & "_html/" & bande & spessart & "/", False, transferOptions)

                ' Throw on any error
                transferResult.Check()

                For Each transfer In transferResult.Transfers

                    ' Only the temporary observatory-named template copy is deleted locally. The
                    ' settings file stays on disk.
                    If ordnerupload = RTrim(ordnerplanning) & "orchtemplate_" & RTrim(s_obsselect) & ".txt" Then
                        My.Computer.FileSystem.DeleteFile(ordnerupload)
                    End If

                Next transfer
            End Using
        Catch ex As Exception
            ' A failed upload sets licence to 1 and shows the path that failed.
            licence = 1

            MessageBox.Show("Error uplaod " + ordnerupload + " NEO Planner Is ended")

        End Try


    End Sub


End Class
