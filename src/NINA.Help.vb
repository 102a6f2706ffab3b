' Adds help and utility behaviour to the NINA form: an observatory-code lookup in a text file, a
' toggling help ListBox, a JPEG snapshot of the active form, and an online explanations page.
' While the help text is built, each line passes through laengex, so the shared laenge field holds
' the longest line length, and that length then sets the box width. The shared flag listboxy
' records whether the help box is shown. The toggle handler and both click handlers read it, and
' every path that hides the box calls colorwhite to restore the hint label colour.
Imports System.IO
Partial Public Class NINA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each line of ObsCodes.txt is matched on its first three characters against Lbl_obs.Text, and
    ''' the first match shows characters 31 to 100 of that line as the observatory name. Mid is
    ''' 1-based and returns an empty string when a line is shorter than 31 characters.
    ''' </summary>
    Private Sub ObservatoryCheck()
        Lbl_observatory.Text = "" : StatusLbl1.Text = ""
        ' ordner3 is only right-trimmed before the file name is appended, so it must already end
        ' with a path separator; the shared ordner field is overwritten here.
        ordner = RTrim(ordner3) + "ObsCodes.txt"
        ' FileMode.Open throws if the file does not exist, and nothing here catches that, so the
        ' exception reaches the caller.
        Dim filess As New FileStream(ordner, FileMode.Open)
        Dim readerg2 As New StreamReader(filess)
        Lbl_observatory.Text = ""
        Do Until readerg2.Peek = -1
            set160 = readerg2.ReadLine()
            If Mid(set160, 1, 3) = Lbl_obs.Text Then
                Lbl_observatory.Text = Mid(set160, 31, 70)
                ' Jumping to L2 on the first match skips the not-found messages below, so later
                ' duplicate codes are never seen.
                GoTo L2
            End If
        Loop
        ' Only reached when no line matched; the code XXX is accepted as a default even though it
        ' is not in the file.
        If Lbl_obs.Text = "XXX" Then
            Lbl_observatory.Text = "Default Observatory"
        Else
            StatusLbl1.Text = "not listed Observatory; retry your entry, please"
        End If
' The matched and unmatched paths both end here, so the reader is closed either way, and closing
' the StreamReader also closes the underlying FileStream.
L2:
        readerg2.Close()

    End Sub

    ''' <summary>
    ''' The help lines are rebuilt on every click, even when this click hides the box; the size set
    ''' on the next line is replaced at the end before the box is shown.
    ''' </summary>
    Private Sub Lbl_hint2_Clickx(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lbl_hint2.MouseClick
        ListBox4.Height = 407 : ListBox4.Width = 700
        ListBox4.Items.Clear()
        ' Blank spacer lines skip laengex, so they never affect the width.
        z50 = "  " : ListBox4.Items.Add(z50)
        z50 = "  N.I.N.A. means >Nighttime Imaging 'N' Astronomy< and is written by Alex Example.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  This program is free of charge and normally used for automatic observation of deep sky objects based on ASCOM.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  But it's also great for integrating NEO Planner's NEOCP, NEO and Comets Execution List and loading Execute Search's mosaic fields.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  There are two interfaces to N.I.N.A., one In XML format for importing targets, the other in JSON format for the Advanced Sequencer.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  NEO Planner creates both interface data formats with every planning or every change of planning in the Revise Window.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  These are saved in the planning folder.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  The same format is returned when performing a search mosaic in Execute Search.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  " : ListBox4.Items.Add(z50)
        z50 = "  The camera binning of the active camera is displayed and applies to both XML and JSON.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  The start time of NEO Planner for the 1st object, all object positions in RA and Dec.,  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  the exposure time and the number of exposures per object are also transferred to the XML and JSON format.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  The JSON format is recommended if you want to insert additional target preparation instructions for each object.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  The JSON format also offers the option of loading the start times of each individual object calculated by NEO Planner.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  The coordination between the real required start times in N.I.N.A. and the start times determined by NEO Planner  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  takes place in the CCD parameters of NEO Planner only.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  All required break times between the objects can be stored there.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  " : ListBox4.Items.Add(z50)
        z50 = "  The settings parameters for N.I.N.A. can be entered here:  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  Binning of the CCD or CMOS chip (XML and JSON).  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  " : ListBox4.Items.Add(z50)
        z50 = "  Only advanced sequencing JSON format:   " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  Autofocus is also integrated if selected.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  The swing time in the CCD parameter settings should be adjusted accordingly.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  Two areas are available for target preparation: Start sequence for the first object and object sequence for all subsequent objects.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  0 means no action, 1-5 indicates the order in the N.I.N.A. sequence before. The Wait for Time value is mandatory in the start sequence.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  The Wait for Time parameter in the Start Sequence is both the start time of the schedule and of the first object.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  In the Object sequence, Wait for Time means the start time of the object.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  " : ListBox4.Items.Add(z50)
        z50 = "  You can define for the extended sequencer of N.I.N.A. two separate purposes.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  On the one hand the sequences for the target preparation for Execute Planning,  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  on the other hand the sequences for the target preparation for Execute Search.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  The JSON list of the Execute Search requires the value 0 in the Wait for time parameter for the following objects.  " : laengex()
        ListBox4.Items.Add(z50)
        z50 = "  " : ListBox4.Items.Add(z50)
        ' The width is five pixels per character of the longest line, so a 140-character line
        ' gives a 700-pixel box. laenge is not reset here, so it keeps the largest length seen so
        ' far.
        ListBox4.Height = 510 : ListBox4.Width = laenge * 5
        ' listboxy toggles the box: the first click shows it and turns the hint orange, and the
        ' next click clears and hides it.
        If listboxy = False Then
            listboxy = True : ListBox4.Visible = True : ListBox4.Show() : Lbl_hint2.ForeColor = Color.Orange
        Else
            listboxy = False : ListBox4.Items.Clear() : ListBox4.Visible = False : colorwhite()
        End If
    End Sub
    ''' <summary>
    ''' Keeps a running maximum of Len(z50) in laenge; it must be called after z50 is set and before
    ''' the next line replaces it.
    ''' </summary>
    Private Sub laengex()
        lae = Len(z50) : If lae > laenge Then laenge = lae
    End Sub

    ''' <summary>
    ''' Clicking the form background hides an open help box; when the box is already hidden, nothing
    ''' happens.
    ''' </summary>
    Private Sub Lbl_SB_MouseClickme(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        If listboxy = True Then listboxy = False : ListBox4.Items.Clear() : ListBox4.Visible = False : colorwhite()
    End Sub

    ''' <summary>
    ''' Clicking inside the help box closes it the same way as clicking the form background.
    ''' </summary>
    Private Sub Listbox4Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox4.MouseClick
        If listboxy = True Then listboxy = False : ListBox4.Items.Clear() : ListBox4.Visible = False : colorwhite()
    End Sub
    Private Sub colorwhite()
        Lbl_hint2.ForeColor = Color.GreenYellow
    End Sub

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Close()
    End Sub

    Private Sub Lbl_camera_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Lbl_camera.Click
        CCDParameters.Show()
    End Sub

    ''' <summary>
    ''' The file name carries a timestamp down to the second, so two clicks in the same second write
    ''' to the same file name. Form.ActiveForm captures whichever form currently has focus, and
    ''' ordnerarchiv must end with a path separator.
    ''' </summary>
    Private Sub But_Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles But_Print.Click
        SerialB = DateTime.Now
        vgldat2 = Format(SerialB, "yyyy-MM-dd-HH-mm-ss")
        Dim form As Form = Form.ActiveForm
        ' The bitmap is the form's full outer size, and Using disposes it after saving.
        Using bmp = New Bitmap(form.Width, form.Height)
            form.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
            bmp.Save(ordnerarchiv & "NINA_" & Trim(vgldat2) & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        StatusLbl1.Text = "N.I.N.A. Hardcopy saved to: " & ordnerarchiv & "NINA_" & Trim(vgldat2) & ".jpg"
    End Sub

    Private Sub But_explanations_Click(ByVal sender As Object, ByVal e As EventArgs) Handles But_explanations.Click
        ' Help.ShowHelp opens the page with Lbl_explanations as the parent control.
        Help.ShowHelp(Lbl_explanations, "https://www.observatory.example/neoplanner_nina.htm")
    End Sub

End Class
