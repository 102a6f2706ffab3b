' Maps one fixed-width settings record, held in the shared string set80, onto the CCD parameter
' form controls. Each setting comes either as an older single tag such as "<resccd>" or as five
' per-camera tags ending in 1 to 5, and only the per-camera record whose digit matches s_camera
' updates the controls. When camneu is set, an older single-tag record is shown on the form and
' expanded into five per-camera records appended to tset. i1 is advanced once per record, so it
' indexes the last filled slot. Each call reads the record already in set80, and after an
' expansion set80 is left holding the fifth generated record.
Partial Public Class CCDParameters
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Works on the single record in set80 and may overwrite set80 itself. The tag blocks run in
  ''' sequence, so a block that rewrites set80 changes what the later blocks test. Values are read
  ''' by character position, so each layout depends on the tag length: the value starts right after
  ''' the closing '&gt;'.
  ''' </summary>
  Private Sub ccdladen()


    ' Older single-value record: "<resccd>" is 8 characters, so the 5-character value occupies
    ' positions 9 to 13. Without camneu this record is ignored and nothing is shown.
    If Mid(set80, 1, 8) = "<resccd>" Then
      ' camneu gates the conversion: only then is the older record both displayed and turned into
      ' five per-camera records.
      If camneu Then
        ' The value is kept in s_resccd so it can be stamped into each copy after set80 has been
        ' replaced by a template.
        s_resccd = Mid(set80, 9, 5)
        Resccd.Text = s_resccd
        ' Each template is a space-padded line. The Mid statement overwrites characters in place
        ' without changing the length, so the tag stays at 1 to 8 and the value lands at 9 to 13,
        ' where the per-camera readers below expect it.
        set80 = "<rescc1>                                                                        "
        Mid(set80, 9, 5) = s_resccd
        ' i1 is advanced before storing, so it ends pointing at the last written slot. The five
        ' copies use five consecutive tset entries, and those entries must already exist in the
        ' array.
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<rescc2>                                                                        "
        Mid(set80, 9, 5) = s_resccd
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<rescc3>                                                                        "
        Mid(set80, 9, 5) = s_resccd
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<rescc4>                                                                        "
        Mid(set80, 9, 5) = s_resccd
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<rescc5>                                                                        "
        Mid(set80, 9, 5) = s_resccd
        i1 = i1 + 1
        tset(i1) = set80
      End If

    End If

    ' After an expansion, set80 holds the "<rescc5>" record, so for camera 5 this line fires in
    ' the same call and writes the same value again. Records for other cameras are skipped and
    ' leave the control as it was.
    If Mid(set80, 1, 8) = "<rescc1>" And s_camera = "1" Then Resccd.Text = Mid(set80, 9, 5)
    If Mid(set80, 1, 8) = "<rescc2>" And s_camera = "2" Then Resccd.Text = Mid(set80, 9, 5)
    If Mid(set80, 1, 8) = "<rescc3>" And s_camera = "3" Then Resccd.Text = Mid(set80, 9, 5)
    If Mid(set80, 1, 8) = "<rescc4>" And s_camera = "4" Then Resccd.Text = Mid(set80, 9, 5)
    If Mid(set80, 1, 8) = "<rescc5>" And s_camera = "5" Then Resccd.Text = Mid(set80, 9, 5)


    ' Same pattern with a 9-character tag, so the value moves to positions 10 to 14.
    If Mid(set80, 1, 9) = "<resFWHM>" Then
      If camneu Then
        s_resFWHM = Mid(set80, 10, 5)
        ResFWHM.Text = s_resFWHM
        set80 = "<resFWH1>                                                                       "
        Mid(set80, 10, 5) = s_resFWHM
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<resFWH2>                                                                       "
        Mid(set80, 10, 5) = s_resFWHM
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<resFWH3>                                                                       "
        Mid(set80, 10, 5) = s_resFWHM
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<resFWH4>                                                                       "
        Mid(set80, 10, 5) = s_resFWHM
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<resFWH5>                                                                       "
        Mid(set80, 10, 5) = s_resFWHM
        i1 = i1 + 1
        tset(i1) = set80
      End If

    End If

    If Mid(set80, 1, 9) = "<resFWH1>" And s_camera = "1" Then ResFWHM.Text = Mid(set80, 10, 5)
    If Mid(set80, 1, 9) = "<resFWH2>" And s_camera = "2" Then ResFWHM.Text = Mid(set80, 10, 5)
    If Mid(set80, 1, 9) = "<resFWH3>" And s_camera = "3" Then ResFWHM.Text = Mid(set80, 10, 5)
    If Mid(set80, 1, 9) = "<resFWH4>" And s_camera = "4" Then ResFWHM.Text = Mid(set80, 10, 5)
    If Mid(set80, 1, 9) = "<resFWH5>" And s_camera = "5" Then ResFWHM.Text = Mid(set80, 10, 5)


    ' This record carries two one-character fields: s_useres at position 9 and s_binning at
    ' position 15. Positions 10 to 14 are not read.
    If Mid(set80, 1, 8) = "<useres>" Then
      If camneu Then
        s_useres = Mid(set80, 9, 1)
        s_binning = Mid(set80, 15, 1)
        Useres.Text = s_useres
        Binning.Text = s_binning
        set80 = "<usere1>                                                                        "
        Mid(set80, 9, 1) = s_useres
        Mid(set80, 15, 1) = s_binning
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<usere2>                                                                        "
        Mid(set80, 9, 1) = s_useres
        Mid(set80, 15, 1) = s_binning
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<usere3>                                                                        "
        Mid(set80, 9, 1) = s_useres
        Mid(set80, 15, 1) = s_binning
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<usere4>                                                                        "
        Mid(set80, 9, 1) = s_useres
        Mid(set80, 15, 1) = s_binning
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<usere5>                                                                        "
        Mid(set80, 9, 1) = s_useres
        Mid(set80, 15, 1) = s_binning
        i1 = i1 + 1
        tset(i1) = set80

      End If

    End If

    ' The colon joins both assignments into the single-line If, so Binning is set only when tag
    ' and camera match, together with Useres.
    If Mid(set80, 1, 8) = "<usere1>" And s_camera = "1" Then Useres.Text = Mid(set80, 9, 1) : Binning.Text = Mid(set80, 15, 1)
    If Mid(set80, 1, 8) = "<usere2>" And s_camera = "2" Then Useres.Text = Mid(set80, 9, 1) : Binning.Text = Mid(set80, 15, 1)
    If Mid(set80, 1, 8) = "<usere3>" And s_camera = "3" Then Useres.Text = Mid(set80, 9, 1) : Binning.Text = Mid(set80, 15, 1)
    If Mid(set80, 1, 8) = "<usere4>" And s_camera = "4" Then Useres.Text = Mid(set80, 9, 1) : Binning.Text = Mid(set80, 15, 1)
    If Mid(set80, 1, 8) = "<usere5>" And s_camera = "5" Then Useres.Text = Mid(set80, 9, 1) : Binning.Text = Mid(set80, 15, 1)


    ' The 15-character tag puts the 5-character value at positions 16 to 20.
    If Mid(set80, 1, 15) = "<skybackground>" Then
      If camneu Then
        s_skybackground = Mid(set80, 16, 5)
        Skybackground.Text = s_skybackground
        set80 = "<skybackgroun1>                                                                 "
        Mid(set80, 16, 5) = s_skybackground
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<skybackgroun2>                                                                 "
        Mid(set80, 16, 5) = s_skybackground
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<skybackgroun3>                                                                 "
        Mid(set80, 16, 5) = s_skybackground
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<skybackgroun4>                                                                 "
        Mid(set80, 16, 5) = s_skybackground
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<skybackgroun5>                                                                 "
        Mid(set80, 16, 5) = s_skybackground
        i1 = i1 + 1
        tset(i1) = set80
      End If

    End If

    ' Reads the same positions, 16 to 20, from the per-camera record chosen by s_camera. s_camera
    ' must be one of the strings "1" to "5" for any of these lines to match.
    If Mid(set80, 1, 15) = "<skybackgroun1>" And s_camera = "1" Then Skybackground.Text = Mid(set80, 16, 5)
    If Mid(set80, 1, 15) = "<skybackgroun2>" And s_camera = "2" Then Skybackground.Text = Mid(set80, 16, 5)
    If Mid(set80, 1, 15) = "<skybackgroun3>" And s_camera = "3" Then Skybackground.Text = Mid(set80, 16, 5)
    If Mid(set80, 1, 15) = "<skybackgroun4>" And s_camera = "4" Then Skybackground.Text = Mid(set80, 16, 5)
    If Mid(set80, 1, 15) = "<skybackgroun5>" And s_camera = "5" Then Skybackground.Text = Mid(set80, 16, 5)

    ' The maxbel record packs five 3-character fields into 19 characters starting at position 9.
    ' They sit at positions 9, 13, 17, 21 and 25, each followed by one unread separator.
    If Mid(set80, 1, 8) = "<maxbel>" Then
      If camneu Then
        ' Unlike the other blocks, no control is filled here. The fields are shown only after the
        ' fifth copy has been built.
        s_maxbel = Mid(set80, 9, 19)

        set80 = "<maxbe1>                                                                        "
        Mid(set80, 9, 19) = s_maxbel
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<maxbe2>                                                                        "
        Mid(set80, 9, 19) = s_maxbel
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<maxbe3>                                                                        "
        Mid(set80, 9, 19) = s_maxbel
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<maxbe4>                                                                        "
        Mid(set80, 9, 19) = s_maxbel
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<maxbe5>                                                                        "
        Mid(set80, 9, 19) = s_maxbel
        i1 = i1 + 1
        tset(i1) = set80
        ' set80 is now the "<maxbe5>" copy, which holds the same 19 characters at the same
        ' positions, so reading from it yields the loaded values. Example: "010 005 640 480 200"
        ' gives Maxbel 010, MinImg 005, Widthx 640, Heightx 480 and Maxpath 200.
        Me.Maxbel.Text = Mid(set80, 9, 3)
        Me.MinImg.Text = Mid(set80, 13, 3)
        ' A field of three spaces gets a default: 003 for MinImg, 000 for Widthx and Heightx, and
        ' 100 for Maxpath. Maxbel gets no default and keeps its blank text.
        If Me.MinImg.Text = "   " Then Me.MinImg.Text = "003"
        Me.Widthx.Text = Mid(set80, 17, 3)
        If Me.Widthx.Text = "   " Then Me.Widthx.Text = "000"
        Me.Heightx.Text = Mid(set80, 21, 3)
        If Me.Heightx.Text = "   " Then Me.Heightx.Text = "000"
        Me.Maxpath.Text = Mid(set80, 25, 3)
        If Me.Maxpath.Text = "   " Then Me.Maxpath.Text = "100"

      End If

    End If


    ' Per-camera maxbel records use the same field layout and defaults as the expansion above. For
    ' camera 5, right after an expansion, this block repeats the same assignments.
    If Mid(set80, 1, 8) = "<maxbe1>" And s_camera = "1" Then
      Me.Maxbel.Text = Mid(set80, 9, 3)
      Me.MinImg.Text = Mid(set80, 13, 3)
      If Me.MinImg.Text = "   " Then Me.MinImg.Text = "003"
      Me.Widthx.Text = Mid(set80, 17, 3)
      If Me.Widthx.Text = "   " Then Me.Widthx.Text = "000"
      Me.Heightx.Text = Mid(set80, 21, 3)
      If Me.Heightx.Text = "   " Then Me.Heightx.Text = "000"
      Me.Maxpath.Text = Mid(set80, 25, 3)
      If Me.Maxpath.Text = "   " Then Me.Maxpath.Text = "100"

    End If

    If Mid(set80, 1, 8) = "<maxbe2>" And s_camera = "2" Then
      Me.Maxbel.Text = Mid(set80, 9, 3)
      Me.MinImg.Text = Mid(set80, 13, 3)
      If Me.MinImg.Text = "   " Then Me.MinImg.Text = "003"
      Me.Widthx.Text = Mid(set80, 17, 3)
      If Me.Widthx.Text = "   " Then Me.Widthx.Text = "000"
      Me.Heightx.Text = Mid(set80, 21, 3)
      If Me.Heightx.Text = "   " Then Me.Heightx.Text = "000"
      Me.Maxpath.Text = Mid(set80, 25, 3)
      If Me.Maxpath.Text = "   " Then Me.Maxpath.Text = "100"

    End If

    If Mid(set80, 1, 8) = "<maxbe3>" And s_camera = "3" Then
      Me.Maxbel.Text = Mid(set80, 9, 3)
      Me.MinImg.Text = Mid(set80, 13, 3)
      If Me.MinImg.Text = "   " Then Me.MinImg.Text = "003"
      Me.Widthx.Text = Mid(set80, 17, 3)
      If Me.Widthx.Text = "   " Then Me.Widthx.Text = "000"
      Me.Heightx.Text = Mid(set80, 21, 3)
      If Me.Heightx.Text = "   " Then Me.Heightx.Text = "000"
      Me.Maxpath.Text = Mid(set80, 25, 3)
      If Me.Maxpath.Text = "   " Then Me.Maxpath.Text = "100"

    End If

    If Mid(set80, 1, 8) = "<maxbe4>" And s_camera = "4" Then
      Me.Maxbel.Text = Mid(set80, 9, 3)
      Me.MinImg.Text = Mid(set80, 13, 3)
      If Me.MinImg.Text = "   " Then Me.MinImg.Text = "003"
      Me.Widthx.Text = Mid(set80, 17, 3)
      If Me.Widthx.Text = "   " Then Me.Widthx.Text = "000"
      Me.Heightx.Text = Mid(set80, 21, 3)
      If Me.Heightx.Text = "   " Then Me.Heightx.Text = "000"
      Me.Maxpath.Text = Mid(set80, 25, 3)
      If Me.Maxpath.Text = "   " Then Me.Maxpath.Text = "100"

    End If

    If Mid(set80, 1, 8) = "<maxbe5>" And s_camera = "5" Then
      Me.Maxbel.Text = Mid(set80, 9, 3)
      Me.MinImg.Text = Mid(set80, 13, 3)
      If Me.MinImg.Text = "   " Then Me.MinImg.Text = "003"
      Me.Widthx.Text = Mid(set80, 17, 3)
      If Me.Widthx.Text = "   " Then Me.Widthx.Text = "000"
      Me.Heightx.Text = Mid(set80, 21, 3)
      If Me.Heightx.Text = "   " Then Me.Heightx.Text = "000"
      Me.Maxpath.Text = Mid(set80, 25, 3)
      If Me.Maxpath.Text = "   " Then Me.Maxpath.Text = "100"

    End If

    ' The 14-character tag leaves a 2-character value at positions 15 and 16.
    If Mid(set80, 1, 14) = "<downloadtime>" Then
      If camneu Then
        s_downloadtime = Mid(set80, 15, 2)
        Downloadtime.Text = s_downloadtime
        set80 = "<downloadtim1>                                                                        "
        Mid(set80, 15, 2) = s_downloadtime
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<downloadtim2>                                                                        "
        Mid(set80, 15, 2) = s_downloadtime
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<downloadtim3>                                                                        "
        Mid(set80, 15, 2) = s_downloadtime
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<downloadtim4>                                                                        "
        Mid(set80, 15, 2) = s_downloadtime
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<downloadtim5>                                                                        "
        Mid(set80, 15, 2) = s_downloadtime
        i1 = i1 + 1
        tset(i1) = set80

      End If

    End If

    ' Per-camera downloadtime records use the same positions, 15 and 16.
    If Mid(set80, 1, 14) = "<downloadtim1>" And s_camera = "1" Then Downloadtime.Text = Mid(set80, 15, 2)
    If Mid(set80, 1, 14) = "<downloadtim2>" And s_camera = "2" Then Downloadtime.Text = Mid(set80, 15, 2)
    If Mid(set80, 1, 14) = "<downloadtim3>" And s_camera = "3" Then Downloadtime.Text = Mid(set80, 15, 2)
    If Mid(set80, 1, 14) = "<downloadtim4>" And s_camera = "4" Then Downloadtime.Text = Mid(set80, 15, 2)
    If Mid(set80, 1, 14) = "<downloadtim5>" And s_camera = "5" Then Downloadtime.Text = Mid(set80, 15, 2)

    ' The numgroups record holds a 2-character count at positions 12 and 13 and a one-character
    ' flag at position 15.
    If Mid(set80, 1, 11) = "<numgroups>" Then
      If camneu Then
        s_numgroups = Mid(set80, 12, 2)
        Numgroups.Text = s_numgroups
        s_groups = Mid(set80, 15, 1)
        ' The flag is normalized before copying: a blank or "N" becomes "N", and any other
        ' character becomes "Y". As a result, each generated per-camera record carries an explicit
        ' N or Y.
        If s_groups = " " Or s_groups = "N" Then s_groups = "N" Else s_groups = "Y"

        set80 = "<numgroup1>                                                                           "
        Mid(set80, 12, 2) = s_numgroups
        Mid(set80, 15, 1) = s_groups
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<numgroup2>                                                                           "
        Mid(set80, 12, 2) = s_numgroups
        Mid(set80, 15, 1) = s_groups
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<numgroup3>                                                                           "
        Mid(set80, 12, 2) = s_numgroups
        Mid(set80, 15, 1) = s_groups
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<numgroup4>                                                                           "
        Mid(set80, 12, 2) = s_numgroups
        Mid(set80, 15, 1) = s_groups
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<numgroup5>                                                                           "
        Mid(set80, 12, 2) = s_numgroups
        Mid(set80, 15, 1) = s_groups
        i1 = i1 + 1
        tset(i1) = set80

      End If
      ' This line sits outside the camneu test, so it runs for every "<numgroups>" record. Without
      ' camneu it uses whatever s_groups already held, because the flag was not read from the
      ' record in that case.
      If s_groups = "N" Then CheckBox_groups.Checked = False Else CheckBox_groups.Checked = True
    End If

    ' Per-camera records take the flag raw: only "N" clears the checkbox, so a blank flag here
    ' leaves it checked. s_groups is left holding that raw character.
    If Mid(set80, 1, 11) = "<numgroup1>" And s_camera = "1" Then
      Me.Numgroups.Text = Mid(set80, 12, 2)
      s_groups = Mid(set80, 15, 1)
      If s_groups = "N" Then CheckBox_groups.Checked = False Else CheckBox_groups.Checked = True
    End If

    If Mid(set80, 1, 11) = "<numgroup2>" And s_camera = "2" Then
      Me.Numgroups.Text = Mid(set80, 12, 2)
      s_groups = Mid(set80, 15, 1)
      If s_groups = "N" Then CheckBox_groups.Checked = False Else CheckBox_groups.Checked = True
    End If

    If Mid(set80, 1, 11) = "<numgroup3>" And s_camera = "3" Then
      Me.Numgroups.Text = Mid(set80, 12, 2)
      s_groups = Mid(set80, 15, 1)
      If s_groups = "N" Then CheckBox_groups.Checked = False Else CheckBox_groups.Checked = True
    End If

    If Mid(set80, 1, 11) = "<numgroup4>" And s_camera = "4" Then
      Me.Numgroups.Text = Mid(set80, 12, 2)
      s_groups = Mid(set80, 15, 1)
      If s_groups = "N" Then CheckBox_groups.Checked = False Else CheckBox_groups.Checked = True
    End If

    If Mid(set80, 1, 11) = "<numgroup5>" And s_camera = "5" Then
      Me.Numgroups.Text = Mid(set80, 12, 2)
      s_groups = Mid(set80, 15, 1)
      If s_groups = "N" Then CheckBox_groups.Checked = False Else CheckBox_groups.Checked = True
    End If


    ' The swingtime record supplies only the 3-character value at positions 12 to 14. Autofocus
    ' time has no source in this record, so it is fixed at "000" on the form and in each copy.
    If Mid(set80, 1, 11) = "<swingtime>" Then
      If camneu Then
        s_swingtime = Mid(set80, 12, 3)
        Swingtime.Text = s_swingtime
        s_autofocustime = "000"
        Autofocustime.Text = s_autofocustime
        set80 = "<swingtim1>                                                                           "
        Mid(set80, 12, 3) = s_swingtime
        ' Autofocus time goes to positions 20 to 22, leaving positions 15 to 19 blank between the
        ' two fields.
        Mid(set80, 20, 3) = s_autofocustime
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<swingtim2>                                                                           "
        Mid(set80, 12, 3) = s_swingtime
        Mid(set80, 20, 3) = s_autofocustime
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<swingtim3>                                                                           "
        Mid(set80, 12, 3) = s_swingtime
        Mid(set80, 20, 3) = s_autofocustime
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<swingtim4>                                                                           "
        Mid(set80, 12, 3) = s_swingtime
        Mid(set80, 20, 3) = s_autofocustime
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<swingtim5>                                                                           "
        Mid(set80, 12, 3) = s_swingtime
        Mid(set80, 20, 3) = s_autofocustime
        i1 = i1 + 1
        tset(i1) = set80


      End If
    End If

    ' A per-camera record with spaces at positions 20 to 22 has no autofocus value. It is shown as
    ' 000 rather than as a blank field.
    If Mid(set80, 1, 11) = "<swingtim1>" And s_camera = "1" Then
      Me.Swingtime.Text = Mid(set80, 12, 3)
      Me.Autofocustime.Text = Mid(set80, 20, 3)
      If Mid(set80, 20, 3) = "   " Then Me.Autofocustime.Text = "000"
    End If

    If Mid(set80, 1, 11) = "<swingtim2>" And s_camera = "2" Then
      Me.Swingtime.Text = Mid(set80, 12, 3)
      Me.Autofocustime.Text = Mid(set80, 20, 3)
      If Mid(set80, 20, 3) = "   " Then Me.Autofocustime.Text = "000"
    End If

    If Mid(set80, 1, 11) = "<swingtim3>" And s_camera = "3" Then
      Me.Swingtime.Text = Mid(set80, 12, 3)
      Me.Autofocustime.Text = Mid(set80, 20, 3)
      If Mid(set80, 20, 3) = "   " Then Me.Autofocustime.Text = "000"
    End If

    If Mid(set80, 1, 11) = "<swingtim4>" And s_camera = "4" Then
      Me.Swingtime.Text = Mid(set80, 12, 3)
      Me.Autofocustime.Text = Mid(set80, 20, 3)
      If Mid(set80, 20, 3) = "   " Then Me.Autofocustime.Text = "000"
    End If

    If Mid(set80, 1, 11) = "<swingtim5>" And s_camera = "5" Then
      Me.Swingtime.Text = Mid(set80, 12, 3)
      Me.Autofocustime.Text = Mid(set80, 20, 3)
      If Mid(set80, 20, 3) = "   " Then Me.Autofocustime.Text = "000"
    End If

    ' The 10-character tag leaves a 2-character value at positions 11 and 12.
    If Mid(set80, 1, 10) = "<waittime>" Then
      If camneu Then
        s_waittime = Mid(set80, 11, 2)
        Waittime.Text = s_waittime
        set80 = "<waittim1>                                                                            "
        Mid(set80, 11, 2) = s_waittime
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<waittim2>                                                                            "
        Mid(set80, 11, 2) = s_waittime
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<waittim3>                                                                            "
        Mid(set80, 11, 2) = s_waittime
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<waittim4>                                                                            "
        Mid(set80, 11, 2) = s_waittime
        i1 = i1 + 1
        tset(i1) = set80

        set80 = "<waittim5>                                                                            "
        Mid(set80, 11, 2) = s_waittime
        i1 = i1 + 1
        tset(i1) = set80

      End If
    End If
    ' As for the other settings, only the record matching the selected camera updates the control.
    ' After an expansion, the "<waittim5>" copy in set80 matches for camera 5.
    If Mid(set80, 1, 10) = "<waittim1>" And s_camera = "1" Then
      Waittime.Text = Mid(set80, 11, 2)
    End If

    If Mid(set80, 1, 10) = "<waittim2>" And s_camera = "2" Then
      Waittime.Text = Mid(set80, 11, 2)
    End If

    If Mid(set80, 1, 10) = "<waittim3>" And s_camera = "3" Then
      Waittime.Text = Mid(set80, 11, 2)
    End If

    If Mid(set80, 1, 10) = "<waittim4>" And s_camera = "4" Then
      Waittime.Text = Mid(set80, 11, 2)
    End If

    If Mid(set80, 1, 10) = "<waittim5>" And s_camera = "5" Then
      Waittime.Text = Mid(set80, 11, 2)
    End If


  End Sub


End Class
