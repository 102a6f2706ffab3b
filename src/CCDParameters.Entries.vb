' Manages the camera selection and the checking of entries on the CCD parameter form. The five
' camera slots in ListBox1 keep their names in s_cam1 to s_cam5. Choosing a slot sets s_camera to
' "1" to "5", shows that slot's name in Lbl_cam, calls writecamera and then Kameraauswahl to
' re-read the settings file, and refreshes the other forms that are open and visible. Each text
' box is checked when it loses focus. A failing check writes a message to StatusLbl1 and returns
' focus to the box, and a later failing check overwrites an earlier message. ZeroPoint and ADU
' together produce a surface brightness that is shown in Lbl_SB4.
Option Strict Off
Option Explicit On

Partial Public Class CCDParameters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the last line read from the settings file; it is copied into tset before ccdladen
    ''' runs.
    ''' </summary>
    Private Shared set80 As String
    ''' <summary>
    ''' Counts the settings lines read so far and is also the tset index of the latest line,
    ''' starting at 1.
    ''' </summary>
    Private Shared i1 As Integer
    ''' <summary>
    ''' Receives the TryParse output; the checks in this file look only at TryParse's True/False
    ''' return.
    ''' </summary>
    Private Shared result As Integer
    Private Shared ordnerset As String
    ''' <summary>
    ''' Chooses the settings file: three spaces picks settings.dat, and any other value picks
    ''' settings_ plus the right-trimmed value plus .dat.
    ''' </summary>
    Private Shared s_obsselect As String
    ''' <summary>
    ''' Names of the five camera slots, matching ListBox1 items 0 to 4.
    ''' </summary>
    Private Shared s_cam1, s_cam2, s_cam3, s_cam4, s_cam5 As String
    ''' <summary>
    ''' Substrings cut from the entry being checked. These Shared fields are reused by every Leave
    ''' handler and overwritten on each call.
    ''' </summary>
    Private Shared str2 As String
    Private Shared str3 As String
    ''' <summary>
    ''' Zero point and ADU as typed and as numbers, plus the derived surface brightness SBn.
    ''' </summary>
    Private Shared zeropoints As String
    Private Shared zeropointn As Double
    Private Shared ADUs As String
    Private Shared ADUn As Double
    Private Shared SBn As Double
    Private Shared sdummy As String
    ''' <summary>
    ''' The selected list index (0 to 4), its 1-based number, and that number as text for the
    ''' prompt.
    ''' </summary>
    Private Shared li As Integer
    Private Shared li2 As Integer
    Private Shared lixx As String
    ''' <summary>
    ''' Set to 1 by any failed ZeroPoint or ADU check, so the brightness is not recomputed from bad
    ''' input.
    ''' </summary>
    Private Shared fehler As Integer
    ''' <summary>
    ''' Holds the settings file lines, stored from index 1 onward; the array bounds run from 0 to
    ''' 1000.
    ''' </summary>
    Private Shared tset(1000) As String

    ''' <summary>
    ''' Switches the active camera. Exit For makes the loop body run at most once, and the body does
    ''' not run when nothing is selected.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim i As Long
        'Cameraname
        For i = 0 To Me.ListBox1.SelectedIndices.Count - 1 ' 1. loop
            li = Me.ListBox1.SelectedIndex
            li2 = li + 1
            lixx = Trim(Str(li2))
            sdummy = Me.ListBox1.SelectedItem ' Wert auslesen 
            ' Asks for a name only when the slot is unnamed. "camera #3" matches the 8-character
            ' prefix "camera #", and an empty item gives "" from Mid. A renamed slot such as "Main
            ' scope" matches neither, so it skips to the Else branch.
            If Mid(sdummy, 1, 8) = "camera #" Or Mid(sdummy, 1, 8) = "" Then
                ' X and Y of -1 let InputBox centre the dialog, and the current item text is
                ' offered as the default answer.
                Dim camname As Object = InputBox("Enter your description of camera # " & lixx, "Name of the camera", sdummy, -1, -1)
                If camname Is "" Then camname = sdummy
                ' Index 0 to 4 maps to slot "1" to "5". The new name is stored, written back into
                ' the list, and that slot becomes the active camera.
                If li = 0 Then
                    s_cam1 = RTrim(camname)
                    Me.ListBox1.Items(li) = s_cam1
                    s_camera = "1"
                End If
                If li = 1 Then
                    s_cam2 = RTrim(camname)
                    Me.ListBox1.Items(li) = s_cam2
                    s_camera = "2"
                End If
                If li = 2 Then
                    s_cam3 = RTrim(camname)
                    Me.ListBox1.Items(li) = s_cam3
                    s_camera = "3"
                End If
                If li = 3 Then
                    s_cam4 = RTrim(camname)
                    Me.ListBox1.Items(li) = s_cam4
                    s_camera = "4"
                End If
                If li = 4 Then
                    s_cam5 = RTrim(camname)
                    Me.ListBox1.Items(li) = s_cam5
                    s_camera = "5"
                End If
            Else
                ' The slot already has a name, so it only becomes the active camera.
                If li = 0 Then
                    s_camera = "1"
                End If
                If li = 1 Then
                    s_camera = "2"
                End If
                If li = 2 Then
                    s_camera = "3"
                End If
                If li = 3 Then
                    s_camera = "4"
                End If
                If li = 4 Then
                    s_camera = "5"
                End If
            End If
            ' Show the name of whichever slot is now active.
            If s_camera = "1" Then Lbl_cam.Text = s_cam1
            If s_camera = "2" Then Lbl_cam.Text = s_cam2
            If s_camera = "3" Then Lbl_cam.Text = s_cam3
            If s_camera = "4" Then Lbl_cam.Text = s_cam4
            If s_camera = "5" Then Lbl_cam.Text = s_cam5
            ' writecamera is called before Kameraauswahl reads the settings file again.
            writecamera()

            Kameraauswahl()
            ' Refresh only forms that are not disposed and are visible. IsDisposed is tested
            ' first, so Visible is never read on a disposed form, and hidden forms are left
            ' untouched.
            If NEOPlanner.IsDisposed Then
            ElseIf NEOPlanner.Visible Then
                NEOPlanner.RefreshNEOPlannerx()
            Else
            End If
            If NINA.IsDisposed Then
            ElseIf NINA.Visible Then
                NINA.RefreshNINAx()
            Else
            End If
            If Execute.IsDisposed Then
            ElseIf Execute.Visible Then
                Execute.RefreshExecutex()
            Else
            End If
            If ExecuteSearch.IsDisposed Then
            ElseIf ExecuteSearch.Visible Then
                ExecuteSearch.RefreshExecutes()
            Else
            End If

            Exit For
        Next i
    End Sub

    ''' <summary>
    ''' Renames the selected slot on a double-click and always prompts, whatever the current name
    ''' is. s_camera is not changed here, so Lbl_cam shows the new name only when the renamed slot
    ''' is already the active one.
    ''' </summary>
    Private Sub ListBox1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseDoubleClick
        Dim i As Long
        'Cameraname
        For i = 0 To Me.ListBox1.SelectedIndices.Count - 1 ' 1. loop
            li = Me.ListBox1.SelectedIndex
            li2 = li + 1
            lixx = Trim(Str(li2))
            sdummy = Me.ListBox1.SelectedItem ' Wert auslesen 
            Dim camname As Object = InputBox("Enter your description of camera # " & lixx, "Name of the camera", sdummy, -1, -1)
            If camname Is "" Then camname = sdummy
            If li = 0 Then
                s_cam1 = RTrim(camname)
                Me.ListBox1.Items(li) = s_cam1
            End If
            If li = 1 Then
                s_cam2 = RTrim(camname)
                Me.ListBox1.Items(li) = s_cam2
            End If
            If li = 2 Then
                s_cam3 = RTrim(camname)
                Me.ListBox1.Items(li) = s_cam3
            End If
            If li = 3 Then
                s_cam4 = RTrim(camname)
                Me.ListBox1.Items(li) = s_cam4
            End If
            If li = 4 Then
                s_cam5 = RTrim(camname)
                Me.ListBox1.Items(li) = s_cam5
            End If
            If s_camera = "1" Then Lbl_cam.Text = s_cam1
            If s_camera = "2" Then Lbl_cam.Text = s_cam2
            If s_camera = "3" Then Lbl_cam.Text = s_cam3
            If s_camera = "4" Then Lbl_cam.Text = s_cam4
            If s_camera = "5" Then Lbl_cam.Text = s_cam5
            ' Give focus back to the list, then call settingslesen, writesettings and
            ' Kameraauswahl in that order.
            ListBox1.Select()
            settingslesen()
            writesettings()
            Kameraauswahl()
            Exit For
        Next i
    End Sub

    ''' <summary>
    ''' Clears StatusLbl1, then reads the chosen settings file line by line. Each line is stored in
    ''' tset and ccdladen is called after every line, so at each call tset is filled up to index i1.
    ''' FileMode.Open throws if the file does not exist.
    ''' </summary>
    Private Sub Kameraauswahl()
        StatusLbl1.Text = ""
        'Cameraparameter laden
        'Settings-file
        If s_obsselect = "   " Then
            ordnerset = "C:\neosettings\settings.dat"
        Else
            ordnerset = "C:\neosettings\settings_" & RTrim(s_obsselect) & ".dat"
        End If
        Dim fileReader As New System.IO.FileStream(ordnerset, System.IO.FileMode.Open)
        Dim mystream As New System.IO.StreamReader(fileReader)

        'add settings to TSET array
        i1 = 0
        ' Peek returns -1 at end of file, so an empty file leaves i1 at 0 and ccdladen is never
        ' called.
        Do While mystream.Peek <> -1
            set80 = mystream.ReadLine
            i1 = i1 + 1
            tset(i1) = set80
            ccdladen()

        Loop
        mystream.Close()
    End Sub

    ''' <summary>
    ''' Restores the five default names. The selection handler recognises these by their "camera #"
    ''' prefix and asks for a description the next time one is selected.
    ''' </summary>
    Private Sub But_resetnames_Click(sender As Object, e As EventArgs) Handles But_resetnames.Click
        ListBox1.Items.Clear()
        s_cam1 = "camera #1"
        ListBox1.Items.Add(s_cam1)

        s_cam2 = "camera #2"
        ListBox1.Items.Add(s_cam2)

        s_cam3 = "camera #3"
        ListBox1.Items.Add(s_cam3)

        s_cam4 = "camera #4"
        ListBox1.Items.Add(s_cam4)

        s_cam5 = "camera #5"
        ListBox1.Items.Add(s_cam5)
    End Sub

    ''' <summary>
    ''' Runs on Leave, not on every keystroke, and expects the format x.xxx. For "1.234", str2 is
    ''' "1" and str3 is "234", and both parse. "1.2" also passes because str3 is "2". "12.34" fails
    ''' the "." test in position 2. The checks are independent, so the last one that fails sets the
    ''' message.
    ''' </summary>
    Private Sub Resccd_TextChanged(sender As Object, e As EventArgs) Handles Resccd.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str2 = Mid(Resccd.Text, 1, 1)
        str3 = Mid(Resccd.Text, 3, 3)

        If Len(Resccd.Text) > 5 Then
            StatusLbl1.Text = "maximal field length for Resolution CCD = 5; reduce your entry, please"
            Resccd.Focus()
        End If
        If Mid(Resccd.Text, 2, 1) <> "." Then
            StatusLbl1.Text = "Resolution CCD: insert content with format x.xxx; change your entry, please"
            Resccd.Focus()
        End If
        If Int32.TryParse(str2, result) = False Then
            StatusLbl1.Text = "Resolution CCD not numeric; change your entry, please"
            Resccd.Focus()
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Resolution CCD not numeric; change your entry, please"
            Resccd.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same x.xxx check as Resccd, applied to the FWHM resolution.
    ''' </summary>
    Private Sub ResFWHM_TextChanged(sender As Object, e As EventArgs) Handles ResFWHM.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str2 = Mid(ResFWHM.Text, 1, 1)
        str3 = Mid(ResFWHM.Text, 3, 3)

        If Len(ResFWHM.Text) > 5 Then
            StatusLbl1.Text = "maximal field length for Resolution FWHM = 5; reduce your entry, please"
            ResFWHM.Focus()
        End If
        If Mid(ResFWHM.Text, 2, 1) <> "." Then
            StatusLbl1.Text = "Resolution FWHM: insert content with format x.xxx; change your entry, please"
            ResFWHM.Focus()
        End If
        If Int32.TryParse(str2, result) = False Then
            StatusLbl1.Text = "Resolution FWHM not numeric; change your entry, please"
            ResFWHM.Focus()
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "Resolution FWHM not numeric; change your entry, please"
            ResFWHM.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Accepts a single digit from 1 to 4. An empty box fails TryParse because Mid returns "".
    ''' </summary>
    Private Sub binning_TextChanged(sender As Object, e As EventArgs) Handles Binning.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str3 = Mid(Binning.Text, 1, 1)

        If Len(Binning.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for >Binning<  = 1; reduce your entry, please"
            Binning.Focus()
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = ">Binning< not numeric; change your entry, please"
            Binning.Focus()
        Else
            ' The range test compares text, not numbers, and runs only when the first character
            ' parses. For example, "3" lies between "1" and "4", while "0" sorts below "1" and
            ' fails.
            If Mid(Binning.Text, 1, 2) < "1" Or Mid(Binning.Text, 1, 2) > "4" Then
                StatusLbl1.Text = ">Binning<: Values between 1 and 4 allowed; change your entry, please"
                Binning.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Accepts exactly one character, C or F. An empty box fails because Mid returns "", which
    ''' matches neither letter.
    ''' </summary>
    Private Sub Useres_TextChanged(sender As Object, e As EventArgs) Handles Useres.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str2 = Mid(Useres.Text, 1, 1)
        str3 = Mid(Useres.Text, 3, 3)

        If Len(Useres.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for Use resolution CCD (C) or FWHM (F) = 1; reduce your entry, please"
            Useres.Focus()
        End If
        If Mid(Useres.Text, 1, 1) = "C" Or Mid(Useres.Text, 1, 1) = "F" Then
        Else
            StatusLbl1.Text = "Use resolution CCD (C) or FWHM (F): correct values are C or F; change your entry, please"
            Useres.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Expects the format xx.xx. For "21.50", str2 is "21" and str3 is "50". For "9.50" the "." is
    ''' in position 2, so the format message appears.
    ''' </summary>
    Private Sub Skybackground_TextChanged(sender As Object, e As EventArgs) Handles Skybackground.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str2 = Mid(Skybackground.Text, 1, 2)
        str3 = Mid(Skybackground.Text, 4, 2)

        If Len(Skybackground.Text) > 5 Then
            StatusLbl1.Text = "maximal field length for sky background mag/arcsec² = 5; reduce your entry, please"
            Skybackground.Focus()
        End If
        If Mid(Skybackground.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "sky background mag/arcsec²: insert content with format xx.xx; change your entry, please"
            Skybackground.Focus()
        End If
        If Int32.TryParse(str2, result) = False Then
            StatusLbl1.Text = "sky background mag/arcsec² not numeric; change your entry, please"
            Skybackground.Focus()
        End If
        If Int32.TryParse(str3, result) = False Then
            StatusLbl1.Text = "sky background mag/arcsec² not numeric; change your entry, please"
            Skybackground.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Checks the format xx.xxxxxx only when the box is not empty. If every check passes and ADU
    ''' holds text, it derives SBn = zero point − 2.5·log10(ADU). Example: 21.5 with ADU 100 gives
    ''' 21.5 − 2.5·2 = 16.5, shown as "16.5" after Trim removes the leading space that Str adds to
    ''' positive numbers.
    ''' </summary>
    Private Sub ZeroPoint_TextChanged(sender As Object, e As EventArgs) Handles ZeroPoint.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        fehler = 0
        If Len(ZeroPoint.Text) > 0 Then
            str2 = Mid(ZeroPoint.Text, 1, 2)
            ' Mid from position 4 takes up to six decimals; "21.5" gives str3 = "5", which still
            ' parses.
            str3 = Mid(ZeroPoint.Text, 4, 6)

            If Len(ZeroPoint.Text) > 9 Then
                StatusLbl1.Text = "maximal field length for Zero Point mag/arcsec² = 9; reduce your entry, please"
                ZeroPoint.Focus()
                fehler = 1
            End If
            If Mid(ZeroPoint.Text, 3, 1) <> "." Then
                StatusLbl1.Text = "Zero Point mag/arcsec²: insert content with format xx.xxxxxx; change your entry, please"
                ZeroPoint.Focus()
                fehler = 1
            End If
            If Int32.TryParse(str2, result) = False Then
                StatusLbl1.Text = "Zero Point mag/arcsec² not numeric; change your entry, please"
                ZeroPoint.Focus()
                fehler = 1
            End If
            If Int32.TryParse(str3, result) = False Then
                StatusLbl1.Text = "Zero Point mag/arcsec² not numeric; change your entry, please"
                ZeroPoint.Focus()
                fehler = 1
            End If

            ' ADU only has to be non-empty here, because its own checks are not repeated. Val
            ' reads the leading numeric part of each text.
            If Len(ZeroPoint.Text) > 0 And Len(ADU.Text) > 0 And fehler = 0 Then
                zeropoints = ZeroPoint.Text
                zeropointn = Val(zeropoints)
                ADUs = ADU.Text
                ADUn = Val(ADUs)
                SBn = zeropointn - 2.5 * Math.Log10(ADUn)
                Lbl_SB4.Text = Trim(Str(Math.Round(SBn, 2)))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts up to five digits. On success it recomputes SBn in the same way as the ZeroPoint
    ''' handler and then calls useSB, which the ZeroPoint handler does not call. An ADU of 0 passes
    ''' the checks, and Log10(0) returns negative infinity.
    ''' </summary>
    Private Sub ADU_TextChanged(sender As Object, e As EventArgs) Handles ADU.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        fehler = 0
        If Len(ADU.Text) > 0 Then
            str2 = Mid(ADU.Text, 1, 5)

            If Len(ADU.Text) > 5 Then
                StatusLbl1.Text = "maximal field length for ADU = 5; reduce your entry, please"
                ADU.Focus()
                fehler = 1
            End If

            If Int32.TryParse(str2, result) = False Then
                StatusLbl1.Text = "ADU not numeric; change your entry, please"
                ADU.Focus()
                fehler = 1
            End If


            ' ZeroPoint's format is not checked again here; its text only has to be non-empty.
            If Len(ZeroPoint.Text) > 0 And fehler = 0 Then
                zeropoints = ZeroPoint.Text
                zeropointn = Val(zeropoints)
                ADUs = ADU.Text
                ADUn = Val(ADUs)
                SBn = zeropointn - 2.5 * Math.Log10(ADUn)
                Lbl_SB4.Text = Trim(Str(Math.Round(SBn, 2)))
                useSB()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Allows up to three digits. Mid keeps only the first three characters, so "1234" gives str2 =
    ''' "123", which parses, and only the length message remains.
    ''' </summary>
    Private Sub Width_TextChanged(sender As Object, e As EventArgs) Handles Widthx.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str2 = Mid(Widthx.Text, 1, 3)

        If Len(Widthx.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Width of the camera field in arcmin = 3; reduce your entry, please"
            Widthx.Focus()
        End If

        If Int32.TryParse(str2, result) = False Then
            StatusLbl1.Text = "Width of the camera field in arcmin not numeric; change your entry, please"
            Widthx.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Same three-digit check as Widthx, applied to the field height.
    ''' </summary>
    Private Sub Height_TextChanged(sender As Object, e As EventArgs) Handles Heightx.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str2 = Mid(Heightx.Text, 1, 3)

        If Len(Heightx.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Height of the camera field in arcmin = 3; reduce your entry, please"
            Heightx.Focus()
        End If

        If Int32.TryParse(str2, result) = False Then
            StatusLbl1.Text = "Height of the camera field in arcmin not numeric; change your entry, please"
            Heightx.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Expects three digits, from 050 to 100.
    ''' </summary>
    Private Sub Maxpath_TextChanged(sender As Object, e As EventArgs) Handles Maxpath.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str2 = Mid(Maxpath.Text, 1, 3)

        If Len(Maxpath.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Maximum path of the object trail in % = 3; reduce your entry, please"
            Maxpath.Focus()
        End If
        If Int32.TryParse(str2, result) = False Then
            StatusLbl1.Text = "Maximum path of the object trail in % not numeric; change your entry, please"
            Maxpath.Focus()
        End If
        ' This is a text comparison: "075" and "100" pass, but "75" fails because "7" sorts after
        ' "1", so an entry under 100 needs its leading zero.
        If Maxpath.Text < "050" Or Maxpath.Text > "100" Then
            StatusLbl1.Text = "Maximum path of the object trail in % between 050 and 100; change your entry, please"
            Maxpath.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Expects three digits, from 003 to 099.
    ''' </summary>
    Private Sub MinImg_TextChanged(sender As Object, e As EventArgs) Handles MinImg.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str2 = Mid(MinImg.Text, 1, 3)

        If Len(MinImg.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Minimum number of images = 3; reduce your entry, please"
            MinImg.Focus()
        End If
        If Int32.TryParse(str2, result) = False Then
            StatusLbl1.Text = "Minimum number of images not numeric; change your entry, please"
            MinImg.Focus()
        End If
        ' Text comparison again: "005" passes, while "5" sorts after "099" and fails.
        If MinImg.Text < "003" Or MinImg.Text > "099" Then
            StatusLbl1.Text = "Minimum number of images between 003 and 099; change your entry, please"
            MinImg.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Allows up to three digits for the maximum exposure time; no range is enforced.
    ''' </summary>
    Private Sub Maxbel_TextChanged(sender As Object, e As EventArgs) Handles Maxbel.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str2 = Mid(Maxbel.Text, 1, 3)

        If Len(Maxbel.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Maximum exposure time in seconds = 3; reduce your entry, please"
            Maxbel.Focus()
        End If

        If Int32.TryParse(str2, result) = False Then
            StatusLbl1.Text = "Maximum exposure time in seconds not numeric; change your entry, please"
            Maxbel.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Allows up to two digits; "120" gives str2 = "12", which parses, so only the length message
    ''' shows.
    ''' </summary>
    Private Sub Downloadtime_TextChanged(sender As Object, e As EventArgs) Handles Downloadtime.Leave
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        str2 = Mid(Downloadtime.Text, 1, 2)

        If Len(Downloadtime.Text) > 2 Then
            StatusLbl1.Text = "maximal field length for Download time of one image in seconds = 2; reduce your entry, please"
            Downloadtime.Focus()
        End If
        If Int32.TryParse(str2, result) = False Then
            StatusLbl1.Text = "Download time of one image in seconds not numeric; change your entry, please"
            Downloadtime.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This handler and the Swingtime, Waittime and Autofocustime handlers do not clear or recolour
    ''' StatusLbl1 first, so an earlier message stays visible when their entry passes.
    ''' </summary>
    Private Sub Numgroups_TextChanged(sender As Object, e As EventArgs) Handles Numgroups.Leave

        str2 = Mid(Numgroups.Text, 1, 2)

        If Len(Numgroups.Text) > 2 Then
            StatusLbl1.Text = "maximal field length for number of groups of exposures/object in seconds = 2; reduce your entry, please"
            Numgroups.Focus()
        End If

        If Int32.TryParse(str2, result) = False Then
            StatusLbl1.Text = "Number of groups of exposures/object in seconds not numeric; change your entry, please"
            Numgroups.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Allows up to three digits for the swing time.
    ''' </summary>
    Private Sub Swingtime_TextChanged(sender As Object, e As EventArgs) Handles Swingtime.Leave

        str2 = Mid(Swingtime.Text, 1, 3)

        If Len(Swingtime.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Swing time of the telescope in seconds = 3; reduce your entry, please"
            Swingtime.Focus()
        End If
        If Int32.TryParse(str2, result) = False Then
            StatusLbl1.Text = "Swing time of the telescope in seconds not numeric; change your entry, please"
            Swingtime.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Allows up to two digits for the wait time.
    ''' </summary>
    Private Sub Waittime_TextChanged(sender As Object, e As EventArgs) Handles Waittime.Leave

        str2 = Mid(Waittime.Text, 1, 2)

        If Len(Waittime.Text) > 2 Then
            StatusLbl1.Text = "maximal field length for Wait time of the telescope in seconds = 2; reduce your entry, please"
            Waittime.Focus()
        End If
        If Int32.TryParse(str2, result) = False Then
            StatusLbl1.Text = "Wait time of the telescope in seconds not numeric; change your entry, please"
            Waittime.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Allows up to three digits for the autofocus time; an empty box fails TryParse.
    ''' </summary>
    Private Sub Autofocus_TextChanged(sender As Object, e As EventArgs) Handles Autofocustime.Leave

        str2 = Mid(Autofocustime.Text, 1, 3)

        If Len(Autofocustime.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Autofocus time of the telescope in seconds = 3; reduce your entry, please"
            Autofocustime.Focus()
        End If
        If Int32.TryParse(str2, result) = False Then
            StatusLbl1.Text = "Autofocus time in seconds not numeric; change your entry, please"
            Autofocustime.Focus()
        End If
    End Sub

End Class
