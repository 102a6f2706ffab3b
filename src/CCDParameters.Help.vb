' Shows click-triggered help text for the camera and planning parameters on this form, and fits
' the form to the primary screen. Each help handler refills the shared ListBox2 line by line
' through z50, calls laengex after most assignments to track the longest line, then sizes the list
' from that length and toggles it with the shared flag listboxy. While the list is open, a click
' on any help label, on the form or on the list hides it and calls colorwhite to undo the label
' highlight. workingarea separately shrinks the form to the working area and enables scrolling
' when it would not fit.
Imports System.Buffer
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Partial Public Class CCDParameters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the help line currently being built; laengex reads it, so it must be assigned before
    ''' laengex is called.
    ''' </summary>
    Private Shared z50 As String
    ''' <summary>
    ''' Compared against the working-area height in workingarea to decide whether the form height
    ''' must be cut down.
    ''' </summary>
    Private Shared WAheight As Integer
    ''' <summary>
    ''' Working-area width and height in pixels, filled by workingarea from the primary screen.
    ''' </summary>
    Private Shared nWorkingWidth As Integer
    Private Shared nWorkingHeight As Integer
    ''' <summary>
    ''' Text and integer copies of the working-area height, width and a fixed minimum height,
    ''' produced in workingarea.
    ''' </summary>
    Private Shared hoehe As String
    Private Shared hoehen As Integer
    Private Shared breite As String
    Private Shared breiten As Integer
    Private Shared minhoehe As String
    Private Shared minhoehen As Integer
    ''' <summary>
    ''' True while ListBox2 shows help; being Shared, one flag serves every handler and every
    ''' instance of the form, so a click on any help label while the list is open closes it instead
    ''' of switching topics.
    ''' </summary>
    Private Shared listboxy As Boolean
    ''' <summary>
    ''' Running maximum character count of the measured help lines since the last reset; multiplied
    ''' by 5 to give the list width.
    ''' </summary>
    Private Shared laenge As Integer
    ''' <summary>
    ''' Scratch length of the current z50 line, used only inside laengex.
    ''' </summary>
    Private Shared lae As Integer

    ''' <summary>
    ''' Builds the minimum-images help text, then toggles the list; when help is already open, the
    ''' text is built and immediately cleared again, so the click only closes the list.
    ''' </summary>
    Private Sub Lbl_MinImages_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_MinImages.MouseClick
        ' Reset so the width reflects only this topic's lines, not the previous topic's longest
        ' line.
        laenge = 0
        ' Provisional size; both values are overwritten before the list is shown.
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        ' Blank spacer lines are added without laengex; at two characters they could not raise the
        ' maximum anyway.
        z50 = "  "
        ListBox2.Items.Add(z50)
        z50 = "  At least three images are required for the required three measurements per object and night.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  As a rule, this value of 03 should therefore be set here.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  This applies to all surveying programs such as Astrometrica or Tycho etc."
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  "
        ListBox2.Items.Add(z50)
        z50 = "  However, there are at least two cases where the minimum number of images should or must be increased.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  1th For observations around the full moon time +/- 3-4 days you should at least double the value.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  2nd When using Tycho's Synthetic tracker for astrometry, Tycho requires at least 11 images.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  This value does not play a role when calculating the number of total images,  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  but it does play a role in determining the number of images in the final planning in the Revice Window.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  NEO Planner ensures that at least the specified number of images are used in the planning list,"
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  regardless of whether they are actually needed for a measurement or not.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  "
        ListBox2.Items.Add(z50)
        z50 = "  If you intend to search for new objects in the planning list using the Synthetic Tracker,  "
        ListBox2.Items.Add(z50)
        z50 = "  it is recommended entering at least 36 images at this point, based on the experience of our users.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  "
        ListBox2.Items.Add(z50)

        ' Each topic's height equals its item count times 15 pixels; here 16 items give 240.
        ListBox2.Height = 240 'Listenhöhe in Pixel
        ' Width scales the longest measured line at 5 pixels per character.
        ListBox2.Width = laenge * 5 '* 5 als Faktor je nach Textbreite nötig
        ' Opening path: mark help as shown and highlight the clicked label; colorwhite later
        ' returns it to white.
        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            Lbl_MinImages.ForeColor = Drawing.Color.GreenYellow
        Else
            ' Closing path: the items just added are discarded and every label is reset,
            ' regardless of which label was highlighted.
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Shows the maximum-exposure help using the same build-measure-toggle pattern as the other
    ''' help handlers.
    ''' </summary>
    Private Sub Lbl_Maxbel_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_Maxbel.MouseClick
        laenge = 0
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        z50 = "  "
        ListBox2.Items.Add(z50)
        z50 = "  After calculating the exposure time,  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  a check is made to determine whether the maximum exposure time set here has been exceeded.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  If so, this time is used.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  "
        ListBox2.Items.Add(z50)

        ' Five items at 15 pixels each give 75.
        ListBox2.Height = 75 'Listenhöhe in Pixel
        ' The longest line here is the "a check is made..." line at 94 characters, so the list
        ' becomes 94 * 5 = 470 pixels wide.
        ListBox2.Width = laenge * 5 '* 5 als Faktor je nach Textbreite nötig
        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            Lbl_Maxbel.ForeColor = Drawing.Color.GreenYellow
        Else
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Shows the download-time help; six items give a height of 90.
    ''' </summary>
    Private Sub Lbl_Downloadtime_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_Downloadtime.MouseClick
        laenge = 0
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        z50 = "  "
        ListBox2.Items.Add(z50)
        z50 = "  The download time for each individual image is a very important value.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  Especially with fast objects with short exposure times and many images per stack,  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  the download time plays an important role in calculating the total exposure time of an object.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  This value should be specified to the second.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  "
        ListBox2.Items.Add(z50)

        ' Six items at 15 pixels each give 90.
        ListBox2.Height = 90 'Listenhöhe in Pixel
        ListBox2.Width = laenge * 5 '* 5 als Faktor je nach Textbreite nötig
        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            Lbl_Downloadtime.ForeColor = Drawing.Color.GreenYellow
        Else
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Shows the number-of-groups help, the longest topic in this file, with the same toggle
    ''' behaviour.
    ''' </summary>
    Private Sub Lbl_Numgroups_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_Numgroups.MouseClick
        laenge = 0
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        z50 = "  "
        ListBox2.Items.Add(z50)
        z50 = "  In order to meet the requirements of independent stacks and at least two or three measurements per object,  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  this parameter ensures that enough recordings per object are always suggested in the planning.   "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  Three measurements per object should be mandatory.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  It can happen that the MPC rejects two measurements per object.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  For a measurement that complies with the rules, NEO Planner calculates, on the one hand,  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  the number of recordings per individual stack using the sky background,  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  and on the other hand, the number of groups ensures that enough stacks are available for the measurement.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  "
        ListBox2.Items.Add(z50)
        z50 = "  With bright objects or with a deep sky background, individual unstacked images can of course  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  also be measured if the quality is available.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  NEO Planner calculates all the necessary planning data for the measurement of NEO and comets according"
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  to the individual settings of each observer.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  However, the suggested values are not compulsory and it is up to the observer to evaluate the images.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  "
        ListBox2.Items.Add(z50)
        z50 = "  The group value basically means how many measurements for each single object should be sent to the MPC.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  After planning, you can increase this value for each object in the Revise Window if you want.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  This sensitive value is based on the rules of the MPC, which determine the quality of the measurements.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  "
        ListBox2.Items.Add(z50)

        ' Nineteen items at 15 pixels each give 285.
        ListBox2.Height = 285 'Listenhöhe in Pixel
        ListBox2.Width = laenge * 5 '* 5 als Faktor je nach Textbreite nötig
        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            Lbl_Numgroups.ForeColor = Drawing.Color.GreenYellow
        Else
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Clicks on Lbl_hint1 show the help for the group checkbox; the highlight goes to
    ''' CheckBox_groups, which colorwhite also resets, while Lbl_hint1 keeps its color.
    ''' </summary>
    Private Sub CheckBox_groups_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_hint1.MouseClick
        laenge = 0
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        z50 = "  "
        ListBox2.Items.Add(z50)
        z50 = "  If the checkbox is set, the group (stack) value per object is automatically increased based on the speed:  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  In the case of a group value of <6, the following applies:  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  Neo Planner uses the entered value from the settings at speeds of the object greater than 3 arcsec / minute.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  At speeds less than 3 arcsec / min. the value is multiplied by 2, at speeds less than 1 arcsec / min  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  the value is multiplied by 3 and at speeds less than 0.1 by 5.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  "
        ListBox2.Items.Add(z50)
        z50 = "  If not checked, there is no automatic increase.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  You can edit the group value manually in the planning list in the Revise Window.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  "
        ListBox2.Items.Add(z50)

        ' Ten items at 15 pixels each give 150.
        ListBox2.Height = 150 'Listenhöhe in Pixel
        ListBox2.Width = laenge * 5 '* 5 als Faktor je nach Textbreite nötig
        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            ' The checkbox, not the clicked hint label, is highlighted while this help is open.
            CheckBox_groups.ForeColor = Drawing.Color.GreenYellow
        Else
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Shows the slewing-time help; four items give a height of 60.
    ''' </summary>
    Private Sub Lbl_Swingtime_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_Swingtime.MouseClick
        laenge = 0
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        z50 = "  "
        ListBox2.Items.Add(z50)
        z50 = "  The parameter defines the time the telescope needs to move to the next object and to lock in.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  This can also be the time in seconds that elapses on average for manual work between observing two objects.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  "
        ListBox2.Items.Add(z50)

        ListBox2.Height = 60 'Listenhöhe in Pixel
        ListBox2.Width = laenge * 5 '* 5 als Faktor je nach Textbreite nötig
        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            Lbl_Swingtime.ForeColor = Drawing.Color.GreenYellow
        Else
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Shows the guider wait-time help; its single text line alone sets the width.
    ''' </summary>
    Private Sub Lbl_Waittime_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_Waittime.MouseClick
        laenge = 0
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        z50 = "  "
        ListBox2.Items.Add(z50)
        z50 = "  Use this time span in seconds to give the guider enough time to activate himself after panning the telescope.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  "
        ListBox2.Items.Add(z50)

        ' Three items at 15 pixels each give 45.
        ListBox2.Height = 45 'Listenhöhe in Pixel
        ListBox2.Width = laenge * 5 '* 5 als Faktor je nach Textbreite nötig
        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            Lbl_Waittime.ForeColor = Drawing.Color.GreenYellow
        Else
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Shows the autofocus-time help; four items give a height of 60.
    ''' </summary>
    Private Sub Lbl_Autofocus_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_Autofocus.MouseClick
        laenge = 0
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        z50 = "  "
        ListBox2.Items.Add(z50)
        z50 = "  If in the settings of N.I.N.A. autofocus parameters are activated,  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  you can enter the corresponding period of time in seconds here.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  "
        ListBox2.Items.Add(z50)

        ListBox2.Height = 60 'Listenhöhe in Pixel
        ListBox2.Width = laenge * 5 '* 5 als Faktor je nach Textbreite nötig
        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            Lbl_Autofocus.ForeColor = Drawing.Color.GreenYellow
        Else
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' A click on the form background closes any open help but never opens one, since it does
    ''' nothing when listboxy is False.
    ''' </summary>
    Private Sub Lbl_SB_MouseClickme(sender As Object, e As MouseEventArgs) Handles Me.MouseClick
        If listboxy = True Then
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Clicking inside the help list itself closes it, with the same reset as the form click.
    ''' </summary>
    Private Sub Listbox1Click(sender As Object, e As MouseEventArgs) Handles ListBox2.MouseClick
        If listboxy = True Then
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Sets all fifteen parameter labels and the group checkbox back to white, including labels
    ''' with no help handler here, so the caller need not know which one was highlighted.
    ''' </summary>
    Private Sub colorwhite()
        Lbl_camera.ForeColor = Drawing.Color.White
        Lbl_CCDResolution.ForeColor = Drawing.Color.White
        Lbl_FWHM.ForeColor = Drawing.Color.White
        Lbl_Useres.ForeColor = Drawing.Color.White
        Lbl_Skybackground.ForeColor = Drawing.Color.White
        Lbl_SB1.ForeColor = Drawing.Color.White
        Lbl_Fraction.ForeColor = Drawing.Color.White
        Lbl_MinImages.ForeColor = Drawing.Color.White
        Lbl_Maxbel.ForeColor = Drawing.Color.White
        Lbl_Downloadtime.ForeColor = Drawing.Color.White
        Lbl_Numgroups.ForeColor = Drawing.Color.White
        CheckBox_groups.ForeColor = Drawing.Color.White
        Lbl_Swingtime.ForeColor = Drawing.Color.White
        Lbl_Waittime.ForeColor = Drawing.Color.White
        Lbl_Autofocus.ForeColor = Drawing.Color.White
    End Sub

    ''' <summary>
    ''' Updates the running maximum in laenge from the current z50; Len counts characters, so width
    ''' follows character count, not rendered pixel width.
    ''' </summary>
    Private Sub laengex()
        lae = Len(z50)
        ' Keeps only the largest length, e.g. after lines of 40 and 94 characters laenge stays 94.
        If lae > laenge Then
            laenge = lae
        End If
    End Sub

    ''' <summary>
    ''' Fits the form to the primary screen's working area, turning on AutoScroll for whichever
    ''' dimension had to be reduced.
    ''' </summary>
    Private Sub workingarea()
        ' WorkingArea excludes the taskbar and docked bars, so the form is clamped to the usable
        ' space rather than the full screen.
        Dim rect As System.Drawing.Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        '' Rechteck: Bereich, der Taskleiste ausschließt
        nWorkingWidth = rect.Width                ' nWorkingWidth= Breite des Arbeitsbereichs
        ' Both values are kept in shared fields as well as used below.
        nWorkingHeight = rect.Height               ' nWorkingHeight = Höhe des Arbeitsbereichs
        '-----------------------------------------------------------------------------
        hoehe = Trim(Str(nWorkingHeight))
        ' Str adds a leading space for non-negative numbers, which Trim removes; Val then turns
        ' the text back into the same number, e.g. 1040 becomes " 1040", then "1040", then 1040.
        hoehen = CInt(Val(hoehe))
        '-----------------------------------------------------------------------------
        breite = Trim(Str(nWorkingWidth))
        ' Same round trip for the width, giving breiten equal to nWorkingWidth.
        breiten = CInt(Val(breite))
        '-----------------------------------------------------------------------------
        minhoehe = "861"
        ' Converts the fixed text "861" to the integer 861 the same way.
        minhoehen = CInt(Val(minhoehe))
        ' Scrolling is switched off first so it stays off when the form fits in both directions.
        AutoScroll = False
        ' The test uses WAheight, not the current form height; when it exceeds the working height
        ' the form is cut to that height and scrolling covers the rest.
        If WAheight > nWorkingHeight Then
            Me.Height = hoehen
            AutoScroll = True
        End If
        ' The width test uses the form's current width, e.g. a form 1300 pixels wide on a
        ' 1280-pixel working area is cut to 1280 and gets scrollbars.
        If Me.Width > breiten Then
            Me.Width = breiten
            AutoScroll = True
        End If
    End Sub
End Class
