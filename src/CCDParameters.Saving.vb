' Checks the CCD parameter entries typed into the form, saves the settings, and rewrites the
' settings file with a chosen camera. The click handler tests each field in a fixed order; the
' first failure puts an orange message in StatusLbl1, moves focus to that field and stops. Only
' input that passes every check reaches settingslesen and writesettings and the white success
' message. writecamera calls settingslesen, then rebuilds the file from tset(1) to tset(i1),
' changing the CCD parameters line and the active camera's line on the way. The shared fields i
' and z1 serve as that loop's counter and line count.
Imports System.IO

Partial Public Class CCDParameters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loop counter for writecamera's For loop; being Shared, one value is used by every instance
    ''' of the form.
    ''' </summary>
    Private Shared i As Integer
    ''' <summary>
    ''' Number of settings lines to write, copied from i1 after settingslesen.
    ''' </summary>
    Private Shared z1 As Integer
    Private Shared ladenerlaubt As String

    ''' <summary>
    ''' str2, str3 and result are scratch variables; the value parsed into result is thrown away,
    ''' and only whether TryParse succeeds matters.
    ''' </summary>
    Private Sub Bot_schreiben_CCDParameters_Click(sender As Object, e As EventArgs) Handles Bot_schreiben_CCDParameters.Click
        ' Orange marks error messages; clearing first keeps an old message from staying visible
        ' after a later check passes.
        StatusLbl1.Text = ""
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange

        ' Splits a value of form x.xxx, e.g. "1.234" gives str2 "1" and str3 "234"; "1.2" gives
        ' str3 "2", which still passes, so fewer decimals are accepted.
        str2 = Mid(Resccd.Text, 1, 1)
        str3 = Mid(Resccd.Text, 3, 3)
        ' Mid past the end returns "", which is not greater than " ", so only a sixth character
        ' above a space is rejected.
        If Mid(Resccd.Text, 6, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Resolution CCD = 5; reduce your entry, please"
            Resccd.Focus()
            Exit Sub
        End If
        ' "12.34" fails here because its second character is "2".
        If Mid(Resccd.Text, 2, 1) <> "." Then
            StatusLbl1.Text = "Resolution CCD: insert content with format x.xxx; change your entry, please"
            Resccd.Focus()
            Exit Sub
        End If
        ' TryParse fails on "", so an empty field or "1." is rejected.
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "Resolution CCD not numeric; change your entry, please"
            Resccd.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str3, result) Then
            StatusLbl1.Text = "Resolution CCD not numeric; change your entry, please"
            Resccd.Focus()
            Exit Sub
        End If

        ' Same x.xxx rules as the CCD resolution above.
        str2 = Mid(ResFWHM.Text, 1, 1)
        str3 = Mid(ResFWHM.Text, 3, 3)
        If Mid(ResFWHM.Text, 6, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Resolution FWHM = 5; reduce your entry, please"
            ResFWHM.Focus()
            Exit Sub
        End If
        If Mid(ResFWHM.Text, 2, 1) <> "." Then
            StatusLbl1.Text = "Resolution FWHM: insert content with format x.xxx; change your entry, please"
            ResFWHM.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "Resolution FWHM not numeric; change your entry, please"
            ResFWHM.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str3, result) Then
            StatusLbl1.Text = "Resolution FWHM not numeric; change your entry, please"
            ResFWHM.Focus()
            Exit Sub
        End If

        str3 = Mid(Binning.Text, 1, 1)
        If Len(Binning.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for >Binning<  = 1; reduce your entry, please"
            Binning.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str3, result) Then
            StatusLbl1.Text = ">Binning< not numeric; change your entry, please"
            Binning.Focus()
            Exit Sub
        End If
        ' A string comparison; after the length and numeric checks only the single digits 1 to 4
        ' pass, "0" and "5" to "9" fail.
        If Mid(Binning.Text, 1, 2) < "1" Or Mid(Binning.Text, 1, 2) > "4" Then
            StatusLbl1.Text = ">Binning<: Values between 1 and 4 allowed; change your entry, please"
            Binning.Focus()
            Exit Sub
        End If

        If Mid(Useres.Text, 2, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Use resolution CCD (C) or FWHM (F) = 1; reduce your entry, please"
            Useres.Focus()
            Exit Sub
        End If
        ' The empty Then branch accepts; an empty field yields "" and falls to the error.
        If Mid(Useres.Text, 1, 1) = "C" Or Mid(Useres.Text, 1, 1) = "F" Then
        Else
            StatusLbl1.Text = "Use resolution CCD (C) or FWHM (F): correct values are C or F; change your entry, please"
            Useres.Focus()
            Exit Sub
        End If

        ' Format xx.xx, e.g. "21.50" gives str2 "21" and str3 "50"; the dot must be the third
        ' character.
        str2 = Mid(Skybackground.Text, 1, 2)
        str3 = Mid(Skybackground.Text, 4, 2)
        If Mid(Skybackground.Text, 6, 1) > " " Then
            StatusLbl1.Text = "maximal field length for sky background mag/arcsec² = 5; reduce your entry, please"
            Skybackground.Focus()
            Exit Sub
        End If
        If Mid(Skybackground.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "sky background mag/arcsec²: insert content with format xx.xx; change your entry, please"
            Skybackground.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "sky background mag/arcsec² not numeric; change your entry, please"
            Skybackground.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str3, result) Then
            StatusLbl1.Text = "sky background mag/arcsec² not numeric; change your entry, please"
            Skybackground.Focus()
            Exit Sub
        End If

        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        ' Width and height take up to three digits with no range limit.
        str2 = Mid(Widthx.Text, 1, 3)
        If Len(Widthx.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Width of the camera field in arcmin = 3; reduce your entry, please"
            Widthx.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "Width of the camera field in arcmin not numeric; change your entry, please"
            Widthx.Focus()
            Exit Sub
        End If

        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str2 = Mid(Heightx.Text, 1, 3)
        If Len(Heightx.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Height of the camera field in arcmin = 3; reduce your entry, please"
            Heightx.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "Height of the camera field in arcmin not numeric; change your entry, please"
            Heightx.Focus()
            Exit Sub
        End If

        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str2 = Mid(Maxpath.Text, 1, 3)
        If Len(Maxpath.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Maximum path of the object trail in % = 3; reduce your entry, please"
            Maxpath.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "Maximum path of the object trail in % not numeric; change your entry, please"
            Maxpath.Focus()
            Exit Sub
        End If
        ' Compared as text, not numbers: "075" and "100" pass, but "75" fails because "75" sorts
        ' after "100", so three digits with leading zeros are needed.
        If Maxpath.Text < "050" Or Maxpath.Text > "100" Then
            StatusLbl1.Text = "Maximum path of the object trail in % between 050 and 100; change your entry, please"
            Maxpath.Focus()
            Exit Sub
        End If

        str2 = Mid(MinImg.Text, 1, 3)
        If Len(MinImg.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Minimum number of images = 3; reduce your entry, please"
            MinImg.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "Minimum number of images not numeric; change your entry, please"
            MinImg.Focus()
            Exit Sub
        End If
        ' Also a text comparison: "005" passes, while "5" fails because "5" sorts after "099".
        If MinImg.Text < "003" Or MinImg.Text > "099" Then
            StatusLbl1.Text = "Minimum number of images between 003 and 099; change your entry, please"
            MinImg.Focus()
            Exit Sub
        End If


        str2 = Mid(Maxbel.Text, 1, 3)
        ' Unlike the Len checks, this test lets a space in position 4 through, e.g. "120 " gives
        ' str2 "120" and is accepted.
        If Mid(Maxbel.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Maximum exposure time in seconds = 3; reduce your entry, please"
            Maxbel.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "Maximum exposure time in seconds not numeric; change your entry, please"
            Maxbel.Focus()
            Exit Sub
        End If

        ' Download time, group count and wait time are two-character fields; swing and autofocus
        ' time allow three.
        str2 = Mid(Downloadtime.Text, 1, 2)
        If Mid(Downloadtime.Text, 3, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Download time of one image in seconds = 2; reduce your entry, please"
            Downloadtime.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "Download time of one image in seconds not numeric; change your entry, please"
            Downloadtime.Focus()
            Exit Sub
        End If
        str2 = Mid(Numgroups.Text, 1, 2)
        If Mid(Numgroups.Text, 3, 1) > " " Then
            StatusLbl1.Text = "maximal field length for number of groups of exposures/object in seconds = 2; reduce your entry, please"
            Numgroups.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "Number of groups of exposures/object in seconds not numeric; change your entry, please"
            Numgroups.Focus()
            Exit Sub
        End If
        str2 = Mid(Swingtime.Text, 1, 3)
        If Mid(Swingtime.Text, 4, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Swing time of the telescope in seconds = 3; reduce your entry, please"
            Swingtime.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "Swing time of the telescope in seconds not numeric; change your entry, please"
            Swingtime.Focus()
            Exit Sub
        End If
        str2 = Mid(Waittime.Text, 1, 2)
        If Mid(Waittime.Text, 3, 1) > " " Then
            StatusLbl1.Text = "maximal field length for Wait time of the telescope in seconds = 2; reduce your entry, please"
            Waittime.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "Wait time of the telescope in seconds not numeric; change your entry, please"
            Waittime.Focus()
            Exit Sub
        End If
        str2 = Mid(Autofocustime.Text, 1, 3)
        If Len(Autofocustime.Text) > 3 Then
            StatusLbl1.Text = "maximal field length for Autofocus time of the telescope in seconds = 3; reduce your entry, please"
            Autofocustime.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "Autofocus time in seconds not numeric; change your entry, please"
            Autofocustime.Focus()
            Exit Sub
        End If


        ' Reached only when every field passed; settingslesen runs before writesettings.
        settingslesen()
        Call writesettings()
        If ladenerlaubt = "+" Then
        End If

        ' White marks success, as opposed to the orange error messages.
        StatusLbl1.ForeColor = Color.White
        StatusLbl1.Text = "Saving successful."

    End Sub


    ''' <summary>
    ''' Rewrites the settings file as it stands, changing the camera character on the CCD
    ''' parameters line and the active camera's name.
    ''' </summary>
    Private Sub writecamera()
        ' After this call, i1 is taken as the line count and tset(1) to tset(i1) as the lines to
        ' write back.
        settingslesen()
        z1 = i1
        ' With no lines the file is never opened, so FileMode.Create cannot truncate it to an
        ' empty file.
        If z1 > 0 Then
            ' FileMode.Create replaces any existing content, so every line kept must come from
            ' tset.
            Dim fs As New FileStream(ordnerset, FileMode.Create)
            Dim writer As New StreamWriter(fs)
            ' tset is read from index 1, and the shared field i is the counter.
            For i = 1 To z1
                set80 = tset(i)
                If Mid(set80, 1, 8) = "<maxbel>" Then sdummy = ""
                If Mid(set80, 1, 16) = ". CCD parameters" Then
                    ' The Mid statement overwrites character 20 in place without changing the
                    ' line's length; storing it back keeps tset in step with the file.
                    Mid(set80, 20, 1) = s_camera
                    tset(i) = set80
                End If
                ' The 9-character prefix matches only when s_camera is one character, e.g.
                ' "<camera2>"; the spalte result goes to the file only, and tset(i) keeps its old
                ' text.
                If Mid(set80, 1, 9) = "<camera" & s_camera & ">" Then set80 = spalte(set80, 10, Lbl_cam.Text, 71)
                writer.WriteLine(set80)
            Next
            ' Closing the writer flushes buffered lines and closes fs; without it the last lines
            ' may never reach the file.
            writer.Close()
        End If
    End Sub

End Class
