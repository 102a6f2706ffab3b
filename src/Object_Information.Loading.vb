' Loads settings, orbit classes and per-observatory object lists for this form, and reacts to its
' object list: clicks sync other open forms, double-clicks open public database pages for the
' chosen object, and Enter reloads. Laden is the data entry point. It reads the global settings
' file, then the settings file for the observatory named there, builds folder paths, and fills
' shared arrays and the orbit-class list, reporting failure through fehler.
' RefreshObjectInformation and its NC variant move onto the UI thread with Invoke, run Laden, and
' run the template and list steps only when fehler is 0. Many values live in shared form fields
' (Item, Posi, objektname, sUrl, sdummy) that every handler overwrites, so they describe only the
' most recent call.
Imports System
Imports System.IO
Imports System.Drawing
Imports WinScp
Imports Newtonsoft.Json

Partial Public Class Object_Information
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Result code of the last Laden call: 0 success, 1 no global settings file, 2 no observatory
    ''' from an &lt;obslist&gt; line, 3 no per-observatory settings file. The two full refresh
    ''' methods check it before continuing.
    ''' </summary>
    Public fehler As Object


    ''' <summary>
    ''' Copies several values from NEOPlanner into this form's fields and overwrites characters 1–4
    ''' and 5–10 of raclette in place. The Mid statement keeps raclette's length, so it changes only
    ''' characters that already exist.
    ''' </summary>
    Public Sub codes()
        spitze = NEOPlanner.spitze
        Mid(raclette, 5, 6) = "ing.te"
        senf = NEOPlanner.senf
        Mid(raclette, 1, 4) = "host"
        paul = NEOPlanner.paul
        haben = NEOPlanner.haben
        blutwurst = NEOPlanner.blutwurst
        kimme = NEOPlanner.kimme
    End Sub

    ''' <summary>
    ''' Opens web lookups for the last entry of the selection, since Exit For ends the loop after
    ''' one row. Rows whose name cell is ForestGreen, Blue or Black open the Minor Planet Center
    ''' object page and, where the name fits one of the shapes below, the JPL small-body lookup.
    ''' Rows of any other colour open the Minor Planet Center observations page and the CNEOS Scout
    ''' ephemeris.
    ''' </summary>
    Private Sub ListView_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView.MouseDoubleClick
        For i = ListView.SelectedIndices.Count - 1 To 0 Step -1
            Item = ListView.Items(ListView.SelectedIndices(i))
            Posi = Item.SubItems(0).Text
            objektname = Item.SubItems(1).Text

            If Item.SubItems(1).ForeColor = Color.ForestGreen Or Item.SubItems(1).ForeColor = Color.Blue Or Item.SubItems(1).ForeColor = Color.Black Then
                objektname2 = RTrim(objektname)

                Try
                    sUrl = "https://www.minorplanetcenter.net/db_search/show_object?object_id=" + RTrim(objektname2)
                    ' Process.Start with a URL opens it in the default browser, and a failure is
                    ' swallowed so the following lookups still run.
                    Process.Start(sUrl)
                Catch ex As Exception
                End Try

                ' A name with '/' as second character is split into its first letter, characters
                ' 3–6 and a tail from character 8 whose length follows the total length 9–12.
                ' Example: 'C/2020 F3' has length 9, so sdummy is 'F3' and the query is C, %2F,
                ' 2020, %20, F3. Other lengths leave sdummy as one space and open nothing.
                If Mid(objektname2, 2, 1) = "/" Then
                    laenge = Len(RTrim(objektname2))
                    sdummy = " "
                    If laenge = 9 Then sdummy = Mid(objektname2, 8, 2)
                    If laenge = 10 Then sdummy = Mid(objektname2, 8, 3)
                    If laenge = 11 Then sdummy = Mid(objektname2, 8, 4)
                    If laenge = 12 Then sdummy = Mid(objektname2, 8, 5)

                    If sdummy <> " " Then
                        Try
                            sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + Mid(objektname2, 1, 1) + "%2F" + Mid(objektname2, 3, 4) + "%20" + sdummy
                            Process.Start(sUrl)
                        Catch ex As Exception
                        End Try
                    End If

                Else
                    ' With 'P' in position 5, the three checks strip leading zeros, each later
                    ' match overriding the earlier: '0029P' first gives '029P', then '29P';
                    ' '0001P' ends as '1P'. A name not starting with '0' keeps sdummy as a space
                    ' and opens nothing.
                    If Mid(objektname2, 5, 1) = "P" Then
                        sdummy = " "
                        If Mid(objektname2, 1, 1) = "0" Then sdummy = Mid(objektname2, 2, 4)
                        If Mid(objektname2, 1, 2) = "00" Then sdummy = Mid(objektname2, 3, 3)
                        If Mid(objektname2, 1, 3) = "000" Then sdummy = Mid(objektname2, 4, 2)
                        If sdummy <> " " Then
                            Try
                                sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + sdummy
                                Process.Start(sUrl)
                            Catch ex As Exception
                            End Try
                        End If
                    Else
                        ' Names up to 6 characters are sent unchanged. Lengths 7–10 are sent as
                        ' the first four characters, an encoded space and everything from
                        ' character 6. Example: '2024 AB1' has length 8, giving 2024, %20, AB1.
                        ' Longer names open no lookup.
                        laenge = Len(RTrim(objektname2))
                        sdummy = " "
                        If laenge < 7 Then
                            Try
                                sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + objektname2
                                Process.Start(sUrl)
                            Catch ex As Exception
                            End Try
                        End If
                        If laenge = 7 Then sdummy = Mid(objektname2, 6, 2)
                        If laenge = 8 Then sdummy = Mid(objektname2, 6, 3)
                        If laenge = 9 Then sdummy = Mid(objektname2, 6, 4)
                        If laenge = 10 Then sdummy = Mid(objektname2, 6, 5)

                        If sdummy <> " " Then
                            Try
                                sUrl = "https://ssd.jpl.nasa.gov/tools/sbdb_lookup.html#/?sstr=" + Mid(objektname2, 1, 4) + "%20" + sdummy
                                Process.Start(sUrl)
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                End If

            Else

                objektname2 = RTrim(objektname)

                Try
                    sUrl = "https://cgi.minorplanetcenter.net/cgi-bin/showobsorbs.cgi?Obj=" + RTrim(objektname2) + "&obs=y"
                    Process.Start(sUrl)
                Catch ex As Exception
                End Try

                sUrl = "https://cneos.jpl.nasa.gov/scout/#/ephemeris/" + RTrim(objektname2)
                Process.Start(sUrl)

            End If

        Exit For
        Next i
    End Sub

    ''' <summary>
    ''' Writes the last selected row's position and name into Posi and objektname, then asks Revise
    ''' and NEORanking to refresh, each only when that form is neither disposed nor hidden. Exit For
    ''' limits this to one row.
    ''' </summary>
    Private Sub ListView_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView.MouseClick
        For i = ListView.SelectedIndices.Count - 1 To 0 Step -1
            Item = ListView.Items(ListView.SelectedIndices(i))
            Posi = Item.SubItems(0).Text
            objektname = Item.SubItems(1).Text

            If Not Revise.IsDisposed AndAlso Revise.Visible Then
                Revise.RefreshReviseZeile2()
            Else
            End If


            If Not NEORanking.IsDisposed AndAlso NEORanking.Visible Then
                NEORanking.RefreshObjectInfZeile()
            Else
            End If

            Exit For
        Next i
    End Sub


    Private Sub ListView_KeyUp(sender As Object, e As KeyEventArgs) Handles ListView.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Enter reloads the list once, for the last selected row, as the S key's loop below.
            For i = ListView.SelectedIndices.Count - 1 To 0 Step -1
                Item = ListView.Items(ListView.SelectedIndices(i))
                ' orchinfo reads Item, so Item must be assigned first. Templateladen then runs
                ' before Liste_fuellen, the same order as in the refresh methods.
                orchinfo()
                Templateladen()
                Liste_fuellen()
                Exit For
            Next i
        End If

        If e.KeyCode = Keys.S Then
            For i = ListView.SelectedIndices.Count - 1 To 0 Step -1
                Item = ListView.Items(ListView.SelectedIndices(i))

                Exit For
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Copies sub-item 0 (position) and sub-item 1 (name) of the current Item into Posi and Objekt,
    ''' so Item must already point at a row.
    ''' </summary>
    Private Sub orchinfo()
        Posi = Item.SubItems(0).Text
        Objekt = Item.SubItems(1).Text
    End Sub

    ''' <summary>
    ''' When called from another thread, it re-enters itself through Invoke with a procedureAktObs
    ''' delegate so all work runs on the UI thread. A non-zero fehler after Laden stops before the
    ''' template and list steps. NEORanking's MOID refresh runs whenever that form is not disposed,
    ''' visible or not.
    ''' </summary>
    Public Sub RefreshObjectInformation()
        If Me.InvokeRequired Then
            Me.Invoke(New procedureAktObs(AddressOf RefreshObjectInformation))
        Else
            Laden()
            If fehler <> 0 Then Exit Sub
            Templateladen()
            Liste_fuellen()
            objinfo()
            If Not NEORanking.IsDisposed Then
                NEORanking.RefreshMOID()
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same reload as RefreshObjectInformation, but neocpchk is True for its duration and reset to
    ''' False afterward, and NEORanking is not refreshed.
    ''' </summary>
    Public Sub RefreshObjectInformationNC()
        If Me.InvokeRequired Then
            Me.Invoke(New procedureAktObs(AddressOf RefreshObjectInformationNC))
        Else
            neocpchk = True
            Laden()
            If fehler = 0 Then
                Templateladen()
                Liste_fuellen()
                objinfo()
            End If
            neocpchk = False
        End If
    End Sub

    ''' <summary>
    ''' Selects every row whose name equals NEORanking.objektname, deselects all others and scrolls
    ''' the match into view. ir is the zero-based row index kept by hand during For Each. Posi and
    ''' objektname are overwritten for each row, so afterward they hold the last row's values.
    ''' </summary>
    Public Sub RefreshObjectInformationZeile()
        If Me.InvokeRequired Then
            Me.Invoke(New procedureAktObs(AddressOf RefreshObjectInformationZeile))
        Else
            ir = -1
            For Each Item In ListView.Items
                ir = ir + 1
                Posi = Item.SubItems(0).Text
                objektname = Item.SubItems(1).Text

                If objektname = NEORanking.objektname Then
                    ListView.Items(ir).Selected = True
                    ListView.Select()
                    ic = ListView.Items.Count
                    ' Count − (Count − ir) is ir itself: with 20 rows and a match at ir 5, ic2 is
                    ' 15 and 20 − 15 gives 5. With several matches, each is selected and the last
                    ' one ends scrolled into view.
                    ic2 = ic - ir
                    ListView.Items(ListView.Items.Count - ic2).EnsureVisible()
                Else
                    ListView.Items(ir).Selected = False
                End If
            Next Item
        End If
    End Sub

    ''' <summary>
    ''' Same selection pass as RefreshObjectInformationZeile, matched against Revise.objektname
    ''' instead.
    ''' </summary>
    Public Sub RefreshObjectInformationZeile2()
        If Me.InvokeRequired Then
            Me.Invoke(New procedureAktObs(AddressOf RefreshObjectInformationZeile2))
        Else
            ir = -1
            For Each Item In ListView.Items
                ir = ir + 1
                Posi = Item.SubItems(0).Text
                objektname = Item.SubItems(1).Text

                If objektname = Revise.objektname Then
                    ListView.Items(ir).Selected = True
                    ListView.Select()
                    ic = ListView.Items.Count
                    ic2 = ic - ir
                    ListView.Items(ListView.Items.Count - ic2).EnsureVisible()
                Else
                    ListView.Items(ir).Selected = False
                End If
            Next Item
        End If
    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Reads the global settings, then the observatory's own settings, derives folder paths, and
    ''' loads the per-observatory object files and the orbit-class list. fehler is reset to 0 first
    ''' and set to 1, 2 or 3 on the three abort paths, each announced by a message box.
    ''' </summary>
    Private Sub Laden()

        neomembers = NEOPlanner.neomembers

        fehler = 0

        ' The global settings path is fixed, and when the file is missing nothing else is loaded.
        setfile = "C:\neosettings\settings.dat"
        If File.Exists(setfile) Then
        Else
            MessageBox.Show("Settings file not found, abort!")
            fehler = 1
            Exit Sub
        End If
        observatory = "   "

        StatusLbl1.Text = ""
        Lbl_obs.Text = "   "
        s_obsselect = "   "

        httperlaubt = " "

        ' Lines starting with '.' are skipped. On an <obslist> line, columns 78–80 give the
        ' observatory code (also copied to s_obsselect and s_obsactiv), 10–69 the list, and column
        ' 76 the httperlaubt flag. If several such lines exist, the last one wins.
        Dim objReader1 As New System.IO.StreamReader(New System.IO.FileStream(setfile, IO.FileMode.Open))
        Do While objReader1.Peek() <> -1
            set80 = objReader1.ReadLine()
            If Not Mid(set80, 1, 1) = "." Then
                If Mid(set80, 1, 9) = "<obslist>" Then
                    observatory = Mid(set80, 78, 3)
                    s_obslist = Mid(set80, 10, 60)
                    s_obsselect = Mid(set80, 78, 3)
                    s_obsactiv = Mid(set80, 78, 3)
                    httperlaubt = Mid(set80, 76, 1)
                End If
            End If
        Loop
        objReader1.Close()

        ' Three spaces here means no <obslist> line set the code.
        If observatory = "   " Then
            MessageBox.Show("No seetings for observatory *blank found, abort!")
            fehler = 2
            Exit Sub
        End If

        ' RTrim removes trailing blanks from the fixed-width code, so 'X1 ' leads to
        ' settings_X1.dat.
        setfile = "C:\neosettings\settings_" + RTrim(observatory) + ".dat"

        If File.Exists(setfile) Then
        Else
            MessageBox.Show("No seetings for observatory " + observatory + " found, abort!")
            fehler = 3
            Exit Sub
        End If

        Dim objReader As New System.IO.StreamReader(New System.IO.FileStream(setfile, IO.FileMode.Open))
        i1 = 0

        Lbl_obs.Text = "   "

        Do While objReader.Peek() <> -1
            set80 = objReader.ReadLine()

            ' Every line is kept in tset from index 1, so i1 ends as the line count.
            i1 = i1 + 1
            tset(i1) = set80

            ' With no observatory selected and a '. folder' line lacking 'done' in columns 77–80,
            ' the reader and the form are closed and loading stops.
            If s_obsselect = "   " And Mid(set80, 1, 8) = ". folder" And Not Mid(set80, 77, 4) = "done" Then
                StatusLbl1.Text = "Make the settings for Folder and file structure first, please!"
                MessageBox.Show("Make the settings For Folder And file Structure first, please!")
                objReader.Close()
                Me.Close()
                Exit Sub
            End If

            ' Each value sits at a fixed column right after its tag with a fixed width (10 for
            ' drive, 20 for folders, 4 for WA entries), so it keeps trailing blanks that are
            ' trimmed later. A repeated tag keeps its last value.
            If Mid(set80, 1, 7) = "<drive>" Then s_drive = Mid(set80, 8, 10)
            If Mid(set80, 1, 12) = "<basefolder>" Then s_basefolder = Mid(set80, 13, 20)
            If Mid(set80, 1, 9) = "<downast>" Then s_downast = Mid(set80, 10, 20)
            If Mid(set80, 1, 9) = "<downneo>" Then s_downneo = Mid(set80, 10, 20)
            If Mid(set80, 1, 9) = "<downobs>" Then s_downobs = Mid(set80, 10, 20)
            If Mid(set80, 1, 11) = "<downcomet>" Then s_downcomet = Mid(set80, 12, 20)
            If Mid(set80, 1, 11) = "<dailyplan>" Then s_dailyplan = Mid(set80, 12, 20)
            If Mid(set80, 1, 17) = "<dailyplanarchiv>" Then s_dailyplanarchiv = Mid(set80, 18, 20)
            If Mid(set80, 1, 13) = "<observatory>" Then Lbl_obs.Text = Mid(set80, 14, 3)
            If Mid(set80, 1, 10) = "<WArevise>" Then s_WArevise = Mid(set80, 11, 4)
            If Mid(set80, 1, 10) = "<WAobjinf>" Then
                s_WAobjinf = Mid(set80, 11, 4)
                ' Val returns 0 for non-numeric text, so WAheight is 0 when the entry holds no
                ' number.
                WAheight = Val(s_WAobjinf)
            End If
            If Mid(set80, 1, 10) = "<WAobjdet>" Then s_WAobjdet = Mid(set80, 11, 4)
            If Mid(set80, 1, 10) = "<WAmthdet>" Then s_WAmthdet = Mid(set80, 11, 4)
            If Mid(set80, 1, 10) = "<WAmonthl>" Then s_WAmonthl = Mid(set80, 11, 4)
            If Mid(set80, 1, 10) = "<WAephdet>" Then s_WAephdet = Mid(set80, 11, 4)
            If Mid(set80, 1, 10) = "<WAobserv>" Then s_WAobserv = Mid(set80, 11, 4)
            If Mid(set80, 1, 14) = "<executestart>" Then
                s_executestart = Mid(set80, 15, 4)
                s_startdatum = Mid(set80, 40, 19)
            End If

        Loop
        objReader.Close()

        ' Each folder is the trimmed drive plus base folder plus a trimmed subfolder: drive 'D:\',
        ' base 'neo\' and downast 'ast\' give 'D:\neo\ast\'. File names are appended directly
        ' below, so these values need their trailing separator.
        ordner1 = RTrim(s_drive)
        ordner2 = RTrim(ordner1) + RTrim(s_basefolder)
        ordner3 = RTrim(ordner2) + RTrim(s_downast)
        ordner4 = RTrim(ordner2) + RTrim(s_downcomet)
        ordner5 = RTrim(ordner2) + RTrim(s_downneo)
        ordner7 = RTrim(ordner2) + RTrim(s_downobs)
        ordnerplanning = RTrim(ordner2) + RTrim(s_dailyplan)
        ordnerarchiv = RTrim(ordner2) + RTrim(s_dailyplanarchiv)

        ordnerset = "C:\neosettings\"

        ' ObservatoryCheck runs once the folder paths are set and before the status bar shows the
        ' active observatory.
        ObservatoryCheck()

        StatusLblZeit.Text = Date.Now
        StatusActObs.Text = "Active observatory: " + s_obsactiv

        ' Lines of JPL_ALL_<observatory>.txt from the asteroid folder fill m1 from index 1,
        ' counted by d9, which stays 0 when the file is absent.
        d9 = 0
        ordner = RTrim(ordner3) + "JPL_ALL_" + s_obsactiv + ".txt"
        If File.Exists(ordner) Then
            Dim objReader13 As New StreamReader(New FileStream(ordner, IO.FileMode.Open))
            Do While objReader13.Peek <> -1
                z2 = objReader13.ReadLine
                d9 = d9 + 1
                m1(d9) = z2
            Loop : objReader13.Close()
        End If

        ' sdummy is a flag here: a space means the download succeeded, 'x' that it failed, and the
        ' orbit-class list is filled only in the first case.
        sdummy = " "

        Try
            sUrl = "https://www.planner-data.example/Neoplanner/orbitclasses.txt"
            ordner = ordner3 + "orbitclasses.txt"
            ' Downloads into the asteroid folder with empty credentials, no progress dialog, a
            ' 50000 ms timeout and overwrite of an existing file.
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 50000, True)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            response = MessageBox.Show(ex.Message, "Loading of orbit classes failed, check your Internet connection and try again, please", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            sdummy = "x"
            Exit Try
        End Try

            oc = 0
            dor = 0

            ' Clear removes columns as well as items, which keeps the five columns added after the
            ' loop from piling up across repeated loads.
            ListView1.Clear()
            ListView1.View = View.Details
            ListView1.FullRowSelect = True
            If sdummy = " " Then
                Dim objReader14 As New System.IO.StreamReader(New System.IO.FileStream(ordner, IO.FileMode.Open))
                Do While objReader14.Peek() <> -1
                    sdummy = objReader14.ReadLine()
                    ' Non-comment lines go into orbcl from index 1 and are numbered in the first
                    ' column. oc and dor advance together, so both end as the row count.
                    If Not Mid(sdummy, 1, 1) = "." Then
                        oc = oc + 1
                        orbcl(oc) = sdummy
                        dor = dor + 1
                        bstr1 = Str(dor)
                        Dim lvi_new As New ListViewItem(bstr1, 0)

                        ' Needed for the per-cell ForeColor below to show. With item style on,
                        ' every sub-item takes the row's colour.
                        lvi_new.UseItemStyleForSubItems = False

                        ' A blank column 4 marks a fully formatted line: columns 1–3 hold the
                        ' abbreviation, 9–31 the class, 35–44 the kind and 50 onward the
                        ' description. Each cell is coloured by kind: 'asteroid' blue, 'comet'
                        ' ForestGreen, anything else black.
                        If Mid(sdummy, 4, 1) = " " Then

                            lvi_new.SubItems.Add(Mid(sdummy, 1, 3))
                            If Mid(sdummy, 35, 8) = "asteroid" Then
                                lvi_new.SubItems(1).ForeColor = Color.Blue
                            ElseIf Mid(sdummy, 35, 5) = "comet" Then
                                lvi_new.SubItems(1).ForeColor = Color.ForestGreen
                            Else
                                lvi_new.SubItems(1).ForeColor = Color.Black
                            End If

                            lvi_new.SubItems.Add(Mid(sdummy, 9, 23))
                            If Mid(sdummy, 35, 8) = "asteroid" Then
                                lvi_new.SubItems(2).ForeColor = Color.Blue
                            ElseIf Mid(sdummy, 35, 5) = "comet" Then
                                lvi_new.SubItems(2).ForeColor = Color.ForestGreen
                            Else
                                lvi_new.SubItems(2).ForeColor = Color.Black
                            End If

                            lvi_new.SubItems.Add(Mid(sdummy, 35, 10))
                            If Mid(sdummy, 35, 8) = "asteroid" Then
                                lvi_new.SubItems(3).ForeColor = Color.Blue
                            ElseIf Mid(sdummy, 35, 5) = "comet" Then
                                lvi_new.SubItems(3).ForeColor = Color.ForestGreen
                            Else
                                lvi_new.SubItems(3).ForeColor = Color.Black
                            End If

                            ' ox is the line length, so ox − 49 characters from column 50 reach
                            ' the line's end. For a 70-character line, that is 21 characters.
                            ox = Len(sdummy)
                            lvi_new.SubItems.Add(Mid(sdummy, 50, ox - 49))
                            If Mid(sdummy, 35, 8) = "asteroid" Then
                                lvi_new.SubItems(4).ForeColor = Color.Blue
                            ElseIf Mid(sdummy, 35, 5) = "comet" Then
                                lvi_new.SubItems(4).ForeColor = Color.ForestGreen
                            Else
                                lvi_new.SubItems(4).ForeColor = Color.Black
                            End If

                        ElseIf ox > 0 Then
                            lvi_new.SubItems.Add(Mid(sdummy, 1, ox))
                            lvi_new.SubItems(1).ForeColor = Color.Black
                            lvi_new.SubItems.Add(" ")
                            lvi_new.SubItems.Add(" ")
                            lvi_new.SubItems.Add(" ")
                        Else
                            lvi_new.SubItems.Add(" ")
                            lvi_new.SubItems.Add(" ")
                            lvi_new.SubItems.Add(" ")
                            lvi_new.SubItems.Add(" ")
                        End If

                        ListView1.Items.Add(lvi_new)
                    End If
                Loop : objReader14.Close()
                ListView1.Columns.Add(" # ", 30)
                ListView1.Columns.Add("Abbr.", 50)
                ListView1.Columns.Add("Class", 140)
                ListView1.Columns.Add("Kind", 60)
                ListView1.Columns.Add("Description", 620)
            End If

            ' Reached after either download outcome, and the list is empty when the download
            ' failed.
            light = False

            But_orbit.Enabled = True


        ' Lines of JPL_COM_<observatory>.txt from the comet folder fill m1c from index 1, counted
        ' by d9c, which stays 0 without the file.
        d9c = 0
        ordner = RTrim(ordner4) + "JPL_COM_" + s_obsactiv + ".txt"
        If File.Exists(ordner) Then
            Dim objReader22 As New StreamReader(New FileStream(ordner, IO.FileMode.Open))
            Do While objReader22.Peek <> -1
                z2 = objReader22.ReadLine
                d9c = d9c + 1
                m1c(d9c) = z2
            Loop : objReader22.Close()
        End If

        ' A second all-objects list from the asteroid folder fills fixall the same way, counted by
        ' d9f.
        d9f = 0
        ordner = RTrim(ordner3) + "NEOfixer_ALL_" + s_obsactiv + ".txt"
        If File.Exists(ordner) Then
            Dim objReader23 As New StreamReader(New FileStream(ordner, IO.FileMode.Open))
            Do While objReader23.Peek <> -1
                z2 = objReader23.ReadLine
                d9f = d9f + 1
                fixall(d9f) = z2
            Loop : objReader23.Close()
        End If

    End Sub

End Class
