' Loads the CCD parameter form and shows help text for its fields. The load handler first reads
' the observatory selection from the base settings file. It then reads the chosen observatory's
' settings file line by line into tset, parsing fixed-column records into shared fields, folder
' paths and the camera list. If a file has no camera number in its CCD header, a block of five
' default camera records is inserted into tset during that read, and ccdladen runs after every
' line. After the loop it sets the active camera label and final folder paths, then calls
' writesettings and workingarea. The label click handlers fill ListBox2 with help text, size it
' and toggle it through the shared listboxy flag.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports WinSCP
Imports System.Math
Imports Newtonsoft.Json
Imports System.Net.Mail
Imports System.ServiceProcess
Imports System.Text.RegularExpressions
Imports System.Data.SqlTypes
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports System.Windows
Imports System.Data.SqlClient
Imports System.Runtime.Remoting.Metadata.W3cXsd2001
Imports System.Windows.Forms.LinkLabel


Partial Public Class CCDParameters
    Inherits System.Windows.Forms.Form


    Private Sub CCDParameters_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' fehler is the abort flag checked at L4. It is cleared first so that only this load can
        ' close the form.
        fehler = 0
        ListBox1.Items.Clear()
        ' A long automatic delay makes the ToolTip wait a long time before it pops up.
        ToolTip1.AutomaticDelay = 50000

        ' The base settings file is always read, even when an observatory is selected.
        ' FileMode.Open throws if the file does not exist, so a missing file stops the load here.
        Dim istream As New FileStream("C:\neosettings\settings.dat", FileMode.Open)
        Dim xread As New StreamReader(istream)

        StatusLbl1.Text = ""
        Lbl_obs.Text = "   "
        ' Three spaces is the "no observatory selected" value. It stays in place when no <obslist>
        ' line is found or the line is too short to reach column 78.
        s_obsselect = "   "

        ' Peek returns -1 at end of stream, so every line is read. When there are several
        ' <obslist> lines, the last one wins.
        Do Until xread.Peek = -1
            set80 = xread.ReadLine()
            ' Fields are fixed columns and Mid is 1-based. The tag is in columns 1-9, the list in
            ' columns 10-69, the load flag in column 77 and a 3-character code in columns 78-80.
            If Mid(set80, 1, 9) = "<obslist>" Then s_obslist = Mid(set80, 10, 60)
            ' The selected and active observatory are both taken from the same three columns, so
            ' they start out equal.
            If Mid(set80, 1, 9) = "<obslist>" Then s_obsselect = Mid(set80, 78, 3)
            If Mid(set80, 1, 9) = "<obslist>" Then s_obsactiv = Mid(set80, 78, 3)
            If Mid(set80, 1, 9) = "<obslist>" Then ladenerlaubt = Mid(set80, 77, 1)
        Loop
        xread.Close()

        ' Picks the file to parse. For example, a code of "AB " is trimmed to AB and gives
        ' C:\neosettings\settings_AB.dat, while the blank default keeps settings.dat.
        If s_obsselect = "   " Then
            ordnerset = "C:\neosettings\settings.dat"
        Else
            ordnerset = "C:\neosettings\settings_" & RTrim(s_obsselect) & ".dat"
        End If

        Dim istream3 As New FileStream(ordnerset, FileMode.Open)
        Dim xread3 As New StreamReader(istream3)

        ' i1 counts stored lines. It is incremented before each store, so tset is filled from
        ' index 1 and i1 ends as the number of lines held, inserted camera records included.
        i1 = 0
        Lbl_obs.Text = "   "

        Do Until xread3.Peek = -1
            set80 = xread3.ReadLine()
            i1 += 1
            tset(i1) = set80

            ' This check applies only when the default file is in use. A ". folder" line whose
            ' columns 77-80 do not read "done" stops the load: the reader is closed, fehler is set
            ' and control jumps to L4, which closes the form.
            If s_obsselect = "   " And Mid(set80, 1, 8) = ". folder" And Mid(set80, 77, 4) <> "done" Then
                StatusLbl1.Text = "Save the settings for Folder and file structure first, please!"
                System.Windows.Forms.MessageBox.Show("Save the settings For Folder And file Structure first, please!")
                xread3.Close()
                fehler = 1
                GoTo L4
            End If

            ' Each value sits after its tag at a fixed width: 10 characters for the drive and 20
            ' for each folder part. Trailing spaces are removed later when the paths are built.
            If Mid(set80, 1, 7) = "<drive>" Then s_drive = Mid(set80, 8, 10)
            If Mid(set80, 1, 12) = "<basefolder>" Then s_basefolder = Mid(set80, 13, 20)
            If Mid(set80, 1, 9) = "<downast>" Then s_downast = Mid(set80, 10, 20)
            If Mid(set80, 1, 11) = "<downcomet>" Then s_downcomet = Mid(set80, 12, 20)
            If Mid(set80, 1, 17) = "<dailyplanarchiv>" Then s_dailyplanarchiv = Mid(set80, 18, 20)

            ' The paths are rebuilt after every line, so they reflect only the fields read so far.
            ' s_downneo and s_downobs are not read in this loop and keep whatever values they
            ' already held. For example, "C:" + "\neo" + "\ast" gives ordner3 = "C:\neo\ast".
            ordner1 = RTrim(s_drive)
            ordner2 = RTrim(ordner1) & RTrim(s_basefolder)
            ordner3 = RTrim(ordner2) & RTrim(s_downast)
            ordner4 = RTrim(ordner2) & RTrim(s_downcomet)
            ordner5 = RTrim(ordner2) & RTrim(s_downneo)
            ordner7 = RTrim(ordner2) & RTrim(s_downobs)

            ' The observatory code is taken from columns 14-16, and ObservatoryCheck runs each
            ' time such a line is read.
            If Mid(set80, 1, 13) = "<observatory>" Then Lbl_obs.Text = Mid(set80, 14, 3) : ObservatoryCheck()
            ' Column 20 of the CCD header holds the active camera number, 1 to 5.
            If Mid(set80, 1, 9) = ". CCD par" Then
                camneu = 0
                s_camera = Mid(set80, 20, 1)
                ' A blank camera number marks a file with no camera records. The header is
                ' rewritten with "1" and stored back at its own index. Then a "." line and five
                ' camera records are appended at i1+1 through i1+6, so the in-memory settings gain
                ' the new block.
                If s_camera = " " Then
                    ' camneu is raised only while this block runs and is reset to 0 after the
                    ' loop.
                    camneu = True
                    Mid(set80, 20, 1) = "1"
                    tset(i1) = set80
                    set80 = ".                                                                               "
                    i1 = i1 + 1
                    tset(i1) = set80
                    set80 = "<camera1>camera #1                                                              "
                    s_cam1 = "camera #1"
                    s_camera = "1"
                    ListBox1.Items.Add(s_cam1)
                    i1 = i1 + 1
                    tset(i1) = set80

                    set80 = "<camera2>camera #2                                                              "
                    s_cam2 = "camera #2"
                    ListBox1.Items.Add(s_cam2)
                    i1 = i1 + 1
                    tset(i1) = set80

                    set80 = "<camera3>camera #3                                                              "
                    s_cam3 = "camera #3"
                    ListBox1.Items.Add(s_cam3)
                    i1 = i1 + 1
                    tset(i1) = set80

                    set80 = "<camera4>camera #4                                                              "
                    s_cam4 = "camera #4"
                    ListBox1.Items.Add(s_cam4)
                    i1 = i1 + 1
                    tset(i1) = set80

                    ' The fifth record is not added to ListBox1 here because set80 still holds it
                    ' when this block ends. The <camera5> test below then adds it, so all five
                    ' names appear exactly once.
                    set80 = "<camera5>camera #5                                                              "
                    s_cam5 = "camera #5"
                    i1 = i1 + 1
                    tset(i1) = set80
                Else

                End If
            End If

            ' The camera name comes from columns 10-80 with trailing spaces removed. ListBox1
            ' lists the names in the order their lines appear in the file.
            If Mid(set80, 1, 9) = "<camera1>" Then s_cam1 = RTrim(Mid(set80, 10, 71)) : ListBox1.Items.Add(s_cam1)
            If Mid(set80, 1, 9) = "<camera2>" Then s_cam2 = RTrim(Mid(set80, 10, 71)) : ListBox1.Items.Add(s_cam2)
            If Mid(set80, 1, 9) = "<camera3>" Then s_cam3 = RTrim(Mid(set80, 10, 71)) : ListBox1.Items.Add(s_cam3)
            If Mid(set80, 1, 9) = "<camera4>" Then s_cam4 = RTrim(Mid(set80, 10, 71)) : ListBox1.Items.Add(s_cam4)
            If Mid(set80, 1, 9) = "<camera5>" Then s_cam5 = RTrim(Mid(set80, 10, 71)) : ListBox1.Items.Add(s_cam5)
            If Mid(set80, 1, 10) = "<WAmthdet>" Then
                ' A blank four-character field falls back to "0861". Val then reads it as 861. A
                ' non-numeric field gives Val's leading-digit result, which can be 0.
                s_WAmthdet = Mid(set80, 31, 4)
                If s_WAmthdet = "    " Then s_WAmthdet = "0861"
                WAheight = Val(s_WAmthdet)
            End If

            ' Runs once for every line read, after the parsing above, with set80 holding the
            ' current line. When the camera block was just inserted, that is the <camera5> record.
            ccdladen()
        Loop
        xread3.Close()

        ' Cleared after the read so camneu only marks the insertion pass.
        camneu = 0

        ' The label is set only for values 1-5. Any other column-20 value leaves Lbl_cam with its
        ' previous text.
        If s_camera = "1" Then Lbl_cam.Text = s_cam1
        If s_camera = "2" Then Lbl_cam.Text = s_cam2
        If s_camera = "3" Then Lbl_cam.Text = s_cam3
        If s_camera = "4" Then Lbl_cam.Text = s_cam4
        If s_camera = "5" Then Lbl_cam.Text = s_cam5

        ' The paths are rebuilt once more from the final field values, so they no longer depend on
        ' where each tag appeared in the file.
        ordner1 = RTrim(s_drive)
        ordner2 = RTrim(ordner1) & RTrim(s_basefolder)
        ordner3 = RTrim(ordner2) & RTrim(s_downast)
        ordner4 = RTrim(ordner2) & RTrim(s_downcomet)
        ordner5 = RTrim(ordner2) & RTrim(s_downneo)
        ordner7 = RTrim(ordner2) & RTrim(s_downobs)

        ' ordnerarchiv is built only here, from the last <dailyplanarchiv> value read.
        ordnerarchiv = RTrim(ordner2) & RTrim(s_dailyplanarchiv)

        ' Both calls come after the reader is closed and tset holds every line, including any
        ' inserted camera records.
        writesettings()
        workingarea()

        ' Assigning DateTime.Now to Text converts it with the current culture's date and time
        ' format.
        StatusLblZeit.Text = DateTime.Now
        Lbl_CCDParametersInfo.Text = "Night session on K87"
        StatusActObs.Text = "Active observatory: " & s_obsactiv

        httpcode = "https://www.astrosite.example/Neoplanner\CCDParameters2.jpg"
' L4 is the jump target for the early exit. When fehler is 1, the form closes from inside its own
' Load handler, so nothing after the jump runs.
L4:
        If fehler = 1 Then Me.Close()
    End Sub

    'Definitions

    Private Sub Lbl_camera_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_camera.MouseClick
        ' All help handlers follow the same steps. laenge is zeroed, ListBox2 is cleared, and each
        ' text line goes into z50 and calls laengex before being added. The final width is laenge
        ' * 5 and the height is set by hand. For example, a laenge of 100 gives a 500-pixel-wide
        ' box.
        laenge = 0
        ' This starting size is always overwritten by the final height and width at the end of the
        ' handler.
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        ' Blank spacer lines are added without calling laengex, so they do not affect the width.
        z50 = "  "
        ListBox2.Items.Add(z50)

        z50 = "  The CCD / CMOS parameters can be entered individually for up to 5 cameras/equipment."
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  By clicking in the selection menu, the camera settings are displayed and can be adjusted.  "
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  At the same time, the active camera used in Execute Planning or Execute Search"
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  is determined by clicking on it."
        laengex()
        ListBox2.Items.Add(z50)
        z50 = "  he active camera is displayed in all relevant windows."

        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  "
        ListBox2.Items.Add(z50)

        ' The height is 15 pixels per item: 7 items here make 105. Adding or removing a line means
        ' changing this number.
        ListBox2.Height = 105
        ListBox2.Width = laenge * 5

        ' listboxy is shared by all help labels. A click on any label while the box is open hides
        ' it and calls colorwhite, even though the box was just refilled with the new text.
        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            Lbl_camera.ForeColor = System.Drawing.Color.GreenYellow
        Else
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If

    End Sub

    ''' <summary>
    ''' Uses the same fill, size and toggle steps as the camera help, with the chip resolution text.
    ''' </summary>
    Private Sub Lbl_CCDResolution_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_CCDResolution.MouseClick
        laenge = 0
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        z50 = "  "
        ListBox2.Items.Add(z50)


        z50 = "  Enter the resolution of the CCD / CMOS chip in arcsec/pixel here.  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  If you are observing with e.g. 2 * 2 or 3 * 3 binning,"
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  multiply the true resolution of the chip value with 2 or 3."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  "
        ListBox2.Items.Add(z50)

        ' Five items at 15 pixels each give 75.
        ListBox2.Height = 75
        ListBox2.Width = laenge * 5

        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            ' Only the clicked label turns green while its help is shown. Hiding the box calls
            ' colorwhite.
            Lbl_CCDResolution.ForeColor = System.Drawing.Color.GreenYellow
        Else
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If

    End Sub

    ''' <summary>
    ''' Same steps as the other help handlers, with the FWHM guidance text.
    ''' </summary>
    Private Sub Lbl_FWHM_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_FWHM.MouseClick
        laenge = 0
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        z50 = "  "
        ListBox2.Items.Add(z50)

        z50 = "  The FWHM is a frequently discussed value among observers."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  Everyone wants to highlight the particularly good seeing of their location."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  But let's be realistic when entering this value."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  A good starting point is the seeing value in Astrometrica's .log files."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  In order to determine the best exposure time for each object, NEO Planner needs an FWHM value  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  that allows precise measurement based on the movement of the objects."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  So it is best to enter a value that approximates the best FWHM the site has"
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  historically provided, according to the value in the Astrometrica .log file."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  In this way, NEO Planner can largely ensure that an object is not exposed for too long"
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  in order to obtain a position measurement as reliably as possible."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  "
        ListBox2.Items.Add(z50)

        ' Twelve items at 15 pixels each give 180.
        ListBox2.Height = 180
        ListBox2.Width = laenge * 5

        ' The toggle uses the shared listboxy flag, so this click may hide a box opened by another
        ' label.
        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            Lbl_FWHM.ForeColor = System.Drawing.Color.GreenYellow
        Else
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If

    End Sub

    ''' <summary>
    ''' Same steps as the other help handlers, describing how C or F selects the resolution used in
    ''' the exposure formula.
    ''' </summary>
    Private Sub Lbl_Useres_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_Useres.MouseClick
        laenge = 0
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        z50 = "  "
        ListBox2.Items.Add(z50)

        z50 = "  The choice of which kind of resolution you use for calculating the exposure time"
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  is up to you and your experience with your equipment."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  Either enter C for CCD/CMOS resolution or F for the seeing value FWHM."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  "
        ListBox2.Items.Add(z50)

        z50 = "  The formula for calculating the exposure time of an object is"
        laengex()
        ListBox2.Items.Add(z50)


        ' Worked example of the displayed formula: an FWHM of 3 with a speed of 60 gives 3 / 60 *
        ' 60 = 3 seconds.
        z50 = "  exposure time(sec) = best FWHM (or Resolution CCD/CMOS) / velocity in s/min * 60"
        laengex()
        ListBox2.Items.Add(z50)


        z50 = "  whereby the maximum exposure time is not exceeded. "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  "
        ListBox2.Items.Add(z50)

        z50 = "  The exposure time is calculated and used to the nearest tenth of a second, and it is,  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  as can easily be seen, dependent solely on the resolution of the CCD/CMOS camera"
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  or the measured best FWHM and the relative speed of the object"
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  and not primarily on the aperture or the type of your telescope."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  For amateur telescopes, the use of the FWHM value is generally sufficient, "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  because otherwise exposure times that are too short would make it more difficult"
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  to find weak objects in the stacked images."
        laengex()
        ListBox2.Items.Add(z50)


        z50 = "  "
        ListBox2.Items.Add(z50)

        ' Seventeen items, blank spacers included, at 15 pixels each give 255.
        ListBox2.Height = 255
        ListBox2.Width = laenge * 5

        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            Lbl_Useres.ForeColor = System.Drawing.Color.GreenYellow
        Else
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If

    End Sub

    ''' <summary>
    ''' Same steps as the other help handlers, with the sky background text.
    ''' </summary>
    Private Sub Lbl_Skybackground_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_Skybackground.MouseClick
        laenge = 0
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        z50 = "  "
        ListBox2.Items.Add(z50)

        z50 = "  The sky background in mag/arcsec2 is used as an individual quality value for calculating  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  the number of images required for a single stack."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  In fact, this value is the most important during planning. But it isn't the SQM SB!"
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  "
        ListBox2.Items.Add(z50)

        z50 = "  Technique:"
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  "
        ListBox2.Items.Add(z50)

        z50 = "  Creation of some well-focused and calibrated light images (bias, dark, flat)"
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  with an exposure time of 10 seconds and an altitude of approx. 55 degrees,"
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  which are won on moonless nights around the meridian."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  Avoid bright stars in and around the FOV and also regions of the Milky Way."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  It doesn't matter using the best sky for the measurements, rather average nights."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  "
        ListBox2.Items.Add(z50)

        z50 = "  You can measure the sky background value with ADES Astrometrica or Tycho."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  Press the <Explanations> button for details."
        laengex()
        ListBox2.Items.Add(z50)


        z50 = "  "
        ListBox2.Items.Add(z50)


        z50 = "  Astrometrica or Tycho may show an SB value that is too high or too low for images"
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  obtained with CMOS chips. The calibration value of NEO Planner refers to CCD chips and"
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  you have to enter a lower or higher value in the settings in this case."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  herefore you have to approach the value through experiments."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  Observe the sum of exposures per stack (group) calculated by the NEO planner and adjust"
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  the sky background value in the settings, if the sum of exposures per stack (group) seem  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  too low or too high. Then lower or higher the sky background value carefully."
        laengex()
        ListBox2.Items.Add(z50)


        z50 = "  "
        ListBox2.Items.Add(z50)

        ' Twenty-four items at 15 pixels each give 360.
        ListBox2.Height = 360
        ListBox2.Width = laenge * 5

        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            Lbl_Skybackground.ForeColor = System.Drawing.Color.GreenYellow
        Else
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If

    End Sub

    ''' <summary>
    ''' Same steps as the other help handlers. Here one blank line also calls laengex, which does
    ''' not change the size rule.
    ''' </summary>
    Private Sub Lbl_SB1_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_SB1.MouseClick
        laenge = 0
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        z50 = "  "
        ListBox2.Items.Add(z50)

        z50 = " Technique of calculating the sky background with Tycho:  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  "
        laengex()
        ListBox2.Items.Add(z50)


        z50 = "  For Tycho users, the sky background can be calculated using two values.  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  On the one hand, the zero point of one recording is required, and on the other hand, the ADC value  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  of a star-free area of the image is required.  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  The technique is initially similar to the Astrometrica method:  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  Creation of some well-focused and calibrated light images (bias, dark, flat) with an exposure time  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  of 10 seconds And an altitude of approx. 55 degree, which are won on moonless nights around the meridian.  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  Avoid bright stars in and around the FOV and regions of the Milky Way.  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  It doesn't matter using the best sky for the measurements, rather average nights."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  "
        ListBox2.Items.Add(z50)

        z50 = "  Then do the following in Tycho:  "
        laengex()
        ListBox2.Items.Add(z50)


        z50 = "  Load the 10 second image(s) from the Image Manager and List tab.  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  Align and plate solve the calibrated images over the Action tab. Then push there View Images.  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  On the Image Viewer File tab  run Load Star Catalog.  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  Then push the Photometry tab and compute MZERO. Record this value as the zero point."
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  Then move the cursor to a star-free place in the image.  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  Note the ADU value, which is displayed at the bottom in the Image Viewer.  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  Repeat this method with other images and form an ADU mean.  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  "
        ListBox2.Items.Add(z50)

        ' Worked example of the displayed formula: a zero point of 20 and an ADU of 100 give 20 -
        ' 2.5 * 2 = 15.
        z50 = "  The sky background is then calculated using the following formula: SB = Zero Point - 2.5 * LOG10 (ADU)  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  "
        ListBox2.Items.Add(z50)

        ' Twenty-three items at 15 pixels each give 345.
        ListBox2.Height = 345
        ListBox2.Width = laenge * 5

        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            Lbl_SB1.ForeColor = System.Drawing.Color.GreenYellow
        Else
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If

    End Sub

    ''' <summary>
    ''' Same steps as the other help handlers, explaining the percentage used to shorten the maximum
    ''' path across the FoV.
    ''' </summary>
    Private Sub Lbl_Fraction_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_Fraction.MouseClick
        laenge = 0
        ListBox2.Height = 407
        ListBox2.Width = 700
        ListBox2.Items.Clear()

        z50 = "  "
        ListBox2.Items.Add(z50)

        z50 = "  Maximum path that an object is allowed to travel from the center of the image to the edge during  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  a series of exposures. The maximum path of 100% is automatically determined by the FoV  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  and can be reduced by entering a percentage. "
        laengex()
        ListBox2.Items.Add(z50)

        ' Worked example of the displayed rule: entering 90 with a full path of 20 arcmin leaves
        ' 18 arcmin.
        z50 = "  90% means that the maximum path length of the FoV is shortened by 10%, 80% means that the maximum  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  path length is shortened by 20%. This ensures that the object is not recorded up to the edge. "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  "
        laengex()
        ListBox2.Items.Add(z50)


        z50 = "  If it is found in a series of recordings that the maximum permissible path is exceeded,  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  the planner splits the observation of the object into several positions.  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  At the same time, the number of groups (stacks) per position is reduced to 01.  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  For each object position, both R.A. and decl. and all exposure values  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  and observation times are recalculated.  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  "
        ListBox2.Items.Add(z50)

        z50 = "  The division into several positions can then be adjusted manually in the Revise window.  "
        laengex()
        ListBox2.Items.Add(z50)


        z50 = "  In the case of planning, the maximum path length is always recalculated  "
        laengex()
        ListBox2.Items.Add(z50)

        z50 = "  if the number of groups is > 01.  "
        laengex()
        ListBox2.Items.Add(z50)



        z50 = "  "
        ListBox2.Items.Add(z50)

        ' Seventeen items at 15 pixels each give 255.
        ListBox2.Height = 255
        ListBox2.Width = laenge * 5

        ' The shared listboxy flag decides whether this click shows the help or hides whichever
        ' help is open.
        If listboxy = False Then
            listboxy = True
            ListBox2.Visible = True
            ListBox2.Show()
            Lbl_Fraction.ForeColor = System.Drawing.Color.GreenYellow
        Else
            listboxy = False
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            colorwhite()
        End If

    End Sub


End Class
