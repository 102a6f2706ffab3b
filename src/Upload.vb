' Uploads a local folder to a remote web directory over SFTP with the WinSCP library, then closes
' the form. On load, Codes2 and codes copy connection fragments from NEOPlanner into shared fields
' and build the host name; UploadInt then joins those fragments into the user name, password, host
' key and remote path. Codes2 must run first, because it creates the padded raclette string that
' codes writes into.
Imports WinSCP

Public Class Upload

    Private Shared ordnerupload, sdummy, sdummy2, raclette, bogen, muss, haben, beule As String
    Private Shared bande, kimme, clara, paul, lucas As String
    Private Shared corona, leberwurst, blutwurst As String
    Private Shared besserwisser, senf, ati, basta, spitze As String
    Private Shared hardware, pfeil, spessart, hwlog As String

    Private Sub Upload_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call Codes2()
        Call codes()


        ' The upload runs only when the Monthly form has set aufruf to "Monthly"; otherwise the
        ' form closes with no transfer, and bande keeps the value Codes2 gave it.
        If Monthly.aufruf = "Monthly" Then

            ordnerupload = Monthly.ordnerupload
            bande = Monthly.ordneruploadhttp
            Call UploadInt()

        End If
        Me.Close()


    End Sub

    Private Sub UploadInt()

        Try

            ' Setup session options
            Dim sessionOptions As New SessionOptions

            With sessionOptions

                .Protocol = Protocol.Sftp
                .HostName = raclette
                ' RTrim drops trailing spaces from each fragment before joining, so padded source
                ' values give the same result.
                .UserName = "admin" + RTrim(ati) + RTrim(lucas) + RTrim(clara) + RTrim(paul) + RTrim(kimme) + RTrim(bogen) + RTrim(pfeil) + RTrim(spitze)
                .Password = RTrim(blutwurst) + RTrim(leberwurst) + RTrim(senf) + RTrim(corona)
                .SshHostKeyFingerprint = basta + "-ed25" + besserwisser + beule

            End With

            Using session As New Session


                ' Connect
                session.Open(sessionOptions)

                Dim transferOptions As New TransferOptions
                transferOptions.TransferMode = TransferMode.Binary

                Dim transferResult As TransferOperationResult
                ' Remote target is "/" + muss + "/www/" + haben + "_html/" + bande + "/", and the
                ' trailing slash makes it a directory; False keeps the local files after transfer.
                transferResult =
                session.PutFiles(ordnerupload, "/" + muss + "/www/" + haben + "_html/" + bande + "/", False, transferOptions)

                ' Throw on any error
                transferResult.Check()

                For Each transfer In transferResult.Transfers

                Next

            End Using

        Catch ex As Exception

            ' Connection, authentication and Check failures all land here, and only the local path
            ' is shown, not the exception text.
            MessageBox.Show("Error uplaod " + ordnerupload)

        End Try

    End Sub

    Sub codes()

        ' Codes
        spitze = NEOPlanner.spitze

        ' Mid$ overwrites characters in place without changing the length, so this fills positions
        ' 5 to 10 of the 18-character raclette.
        Mid$(raclette, 5, 6) = "ing.te"
        senf = NEOPlanner.senf

        Mid$(raclette, 1, 4) = "host"
        paul = NEOPlanner.paul

        haben = NEOPlanner.haben
        blutwurst = NEOPlanner.blutwurst
        kimme = NEOPlanner.kimme

    End Sub

    Private Sub Codes2()


        clara = NEOPlanner.clara
        bande = NEOPlanner.bande
        corona = NEOPlanner.corona

        pfeil = NEOPlanner.pfeil
        hardware = NEOPlanner.hardware

        ' Eighteen spaces give Mid$ a fixed buffer; writes to positions 1–4, 5–10, 11–16 and 17–18
        ' together cover all of it.
        raclette = "                  "
        muss = NEOPlanner.muss

        beule = NEOPlanner.beule
        leberwurst = NEOPlanner.leberwurst
        ati = NEOPlanner.ati
        lucas = NEOPlanner.lucas

        bogen = NEOPlanner.bogen
        basta = NEOPlanner.basta
        spessart = NEOPlanner.spessart

        Mid$(raclette, 17, 2) = "de"
        Mid$(raclette, 11, 6) = "lekom."
        hwlog = NEOPlanner.hwlog
        besserwisser = NEOPlanner.besserwisser

        ' Codes
    End Sub

End Class
