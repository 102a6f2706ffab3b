' Shows toggling help panels for the planning form. Each click on a help label or hint label
' refills the shared ListBox1 with lines of text, sizes it, and then either shows it with the
' clicked control in GreenYellow or hides it again. The form-level flag listboxy records whether a
' panel is open, and every handler shares it. So the next click on any help label, on the form
' background or on the list itself closes the panel, and colorwhite turns the highlights back to
' white. Each line passes through z50 and laengex before it is added; the width is laenge times 5
' and the height is 15 px per item. A timer keeps a tooltip following the mouse, and the camera
' label calls CCDParameters.Show.
Partial Public Class Execute
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the Vmag help for NEO. The list is refilled on every click, before listboxy is
    ''' tested, so on a closing click the 23 items just added are cleared again at the end.
    ''' </summary>
    Private Sub Lbl_vmagneoClickx(sender As Object, e As MouseEventArgs) Handles Lbl_vmagneo.MouseClick
        ' laenge is zeroed first so the width set at the end depends only on what laengex leaves
        ' after this handler's lines, not on a panel that was shown before.
        laenge = 0
        ' This 407 x 700 size holds only while the items are added; the final height and width are
        ' set after the last item.
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()

        ' The opening spacer is added without calling laengex, so it has no effect on the width,
        ' but it still counts as one 15 px row of the height.
        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  Select here whether you want to include NEO the planning or not."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Select the weakest magnitude down to which objects should be considered."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Entering N / n also means that numbered NEO will not be considered."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Select the weakest magnitude down to which objects should be considered."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  As a rule, every NEO observer has experience with the maximum NEO observable for him in relation"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  to their brightness and should therefore enter his personal experience value here."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  NEO Planner will therefore only select those objects whose Vmag values are numerically below the settings value.  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  The apparent speed does not play a role at this point when considering the maximum usable brightness."
        laengex()
        ListBox1.Items.Add(z50)

        ' Unlike the first and last spacers, this blank line in the middle does go through
        ' laengex.
        z50 = "  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  The following model Is used to select the NEO:"
        laengex()
        ListBox1.Items.Add(z50)

        ' The 0.4 mag margin and the 100 s/min threshold in this text are display text only; no
        ' code in this file applies them.
        z50 = "  First it is checked whether the Vmag of the ephemeris is maximum 0.4 mag weaker"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "   than the limit value in the settings. If so, the object will continue to be considered."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Second, if the apparent speed in the ephemeris is less than 100.00 s/min, the average Vmag of"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  the last 10 observations is used for the selection of the object, otherwise the Vmag of the ephemeris."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  The reason for taking into account the apparent speed at the time of the ephemeris is a possible"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  strong change in the Vmag compared to previous observations."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  At speeds over 100 seconds / minute at the time of the ephemeris we always use MPC's designated Vmag "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  of the ephemeris for selection. Otherwise fast objects might not be taken into account."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In additon, during the calculation of the exposure times, the selected NEO are subjected"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  to a special Vmag consideration."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  See the explanations for the revise button in the Preparation / Execute Planning tab"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)

        ' The final size replaces the 407 x 700 set at the start. 345 px is 23 rows of 15 px,
        ' one for each item of this text. Width example: laenge = 120 gives 600 px.
        ListBox1.Height = 345
        ListBox1.Width = laenge * 5

        ' listboxy False means no panel is open, so this click opens it and marks the clicked
        ' label. True means some panel is open, possibly from another label, so this click closes
        ' it instead of switching to this text.
        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            Lbl_vmagneo.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ' The clear leaves the list empty while it is hidden. colorwhite resets every control
            ' because this branch does not know which control opened the panel.
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If

    End Sub

    ''' <summary>
    ''' Toggles the help on provisional designations, with the same steps as the Vmag help: 8 items,
    ''' which are 6 text lines between two spacers.
    ''' </summary>
    Private Sub Lbl_Neosfromyear_MouseClickx(sender As Object, e As MouseEventArgs) Handles Lbl_Neosfromyear.MouseClick

        laenge = 0
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()

        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  NEO with provisional designations are always included in the planning."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  These objects have not yet been finally numbered and require further follow-up observations."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Recently discovered NEO, in particular, require further observation to improve their orbital elements. "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  The uncertainty factor U plays a special role in the orbital elements."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Objects with a U factor of 3 Or greater cannot be safely recovered in coming orbits. U = 0 Is the best value.  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  It Is therefore a special and valuable task for amateurs to help improve the orbital elements of the NEO."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)

        ' 120 px = 8 items x 15 px, so every row fits without scrolling.
        ListBox1.Height = 120
        ' Width example: if laengex leaves laenge at 110, the list is 550 px wide. If laenge
        ' stayed 0, the width would be 0.
        ListBox1.Width = laenge * 5

        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            Lbl_Neosfromyear.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If

    End Sub

    ''' <summary>
    ''' Toggles the help on numbered asteroids. It has 21 items, the most after the Vmag help, and
    ''' the middle spacer passes through laengex like the text lines.
    ''' </summary>
    Private Sub Lbl_Withnumbered_MouseClickx(sender As Object, e As MouseEventArgs) Handles Lbl_Withnumbered.MouseClick
        laenge = 0
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()

        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  Select here whether you want to include numbered asteroids the planning or not."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Select the weakest magnitude down to which objects should be considered."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Numbered objects are not in the foreground of the observation priorities."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  However, there may be reasons for observing objects whose orbit is very well known."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In the case of numbered NEOs such as 99944 Apophis or other asteroids that are passing"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  very close to Earth, there may well be an interest in tracking such NEOs."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Or there is interest in creating a light curve. "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In particular, to make meaningful videos for presentation purposes or for other reasons,"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  it can make perfect sense also to follow such objects."
        laengex()
        ListBox1.Items.Add(z50)

        ' This interior blank line calls laengex, while the final spacer does not.
        z50 = "  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In addition, around the full moon there is a good opportunity for diligent observers to include"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  numbered NEOs in the list to compensate for the lack of other objects."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  That is why NEO Planner offers the option of including numbered objects in the selection."
        laengex()
        ListBox1.Items.Add(z50)


        z50 = "  The determination of the observable NEO per observatory code is no longer carried out via the NEAm00.txt  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  of the MPC, but via the new API Web Service of the Horizons system of the JPL. "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  This method significantly reduces the loading time of the NEO's ephemeris,"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  which is good for the overall performance of the Execute process."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  The Loading of all observable numbered NEO of the coming night is now carried out"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  according to the parameters defined by NEO Planner such as minimum altitude or limitation of magnitude.  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)

        ' 315 px = 21 items x 15 px.
        ListBox1.Height = 315
        ListBox1.Width = laenge * 5

        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            Lbl_Withnumbered.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If

    End Sub

    ''' <summary>
    ''' Toggles the NEOCP help: 10 items, 8 text lines plus two spacers.
    ''' </summary>
    Private Sub Lbl_withneocp_MouseClickx(sender As Object, e As MouseEventArgs) Handles Lbl_withneocp.MouseClick
        laenge = 0
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()
        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  Confirming NEOCP objects is both a motivation and a challenge."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Experience has shown that observers pay special attention to these objects."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  The confirmation of new objects, but also the follow-up observation, is important in order"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  to allow as many measurements as possible to flow into "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  the calculation of the orbital elements for a retrieval in later orbits."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Hint: The MPC always shows the current positions and brightness of the objects on the NEOCP."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  However, there may be significant fluctuations in brightness at the times planned with NEO Planner.  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  It is therefore advisable to enter slightly weaker brightnesses than usual for NEOCP objects"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)
        ' 150 px = 10 items x 15 px.
        ListBox1.Height = 150
        ListBox1.Width = laenge * 5
        ' Lbl_withneocp is highlighted only on the opening branch; on closing, colorwhite clears
        ' all highlights.
        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            Lbl_withneocp.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If
    End Sub
    ''' <summary>
    ''' Toggles the Mars-crosser help: 6 items, 4 text lines plus two spacers.
    ''' </summary>
    Private Sub Lbl_withMCA_MouseClickx(sender As Object, e As MouseEventArgs) Handles Lbl_withMCA.MouseClick
        laenge = 0
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()
        z50 = "  "
        ListBox1.Items.Add(z50)

        ' The q and a bounds here are display text; nothing in this handler filters objects by
        ' them.
        z50 = "  Asteroids that cross the orbit of Mars constrained by (1.3 au < q < 1.666 au; a < 3.2 au).  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In order to avoid very long loading times,"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  it is advisable to limit the selected objects using narrow Vmag from...to entries."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In addition, no other objects should be integrated into the planning."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)
        ' 90 px = 6 items x 15 px.
        ListBox1.Height = 90
        ListBox1.Width = laenge * 5
        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            Lbl_withMCA.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If
    End Sub
    ''' <summary>
    ''' Toggles the Jupiter Trojan help: 10 items, 8 text lines plus two spacers.
    ''' </summary>
    Private Sub Lbl_withTJN_MouseClickx(sender As Object, e As MouseEventArgs) Handles Lbl_withTJN.MouseClick
        laenge = 0
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()
        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  Asteroids trapped in Jupiter’s L4/L5 Lagrange points (4.6 au < a < 5.5 au; e < 0.3)."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In order to avoid very long loading times,"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  it is advisable to limit the selected objects using narrow Vmag from...to entries."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Jupiter Trojans are very numerous and mostly already numbered."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  To avoid frustration with the length of time planning Or program crashes this orbit class  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  should be selected with only unnumbered objects or set the Vmag range very narrow:"
        laengex()
        ListBox1.Items.Add(z50)

        ' The Vmag range 19.0 to 19.3 is only an example in the text; this handler reads no input.
        z50 = "  e.g.Vmag from 19.0 to Vmag 19.3"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In addition, no other objects should be integrated into the planning."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)
        ' 150 px = 10 items x 15 px.
        ListBox1.Height = 150
        ListBox1.Width = laenge * 5
        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            Lbl_withTJN.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If
    End Sub
    ''' <summary>
    ''' Toggles the help for objects between Jupiter and Neptune: 6 items.
    ''' </summary>
    Private Sub Lbl_withCEN_MouseClickx(sender As Object, e As MouseEventArgs) Handles Lbl_withCEN.MouseClick
        laenge = 0
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()
        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  Objects with orbits between Jupiter and Neptune (5.5 au < a < 30.1 au)."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In order to avoid very long loading times,"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  it is advisable to limit the selected objects using narrow Vmag from...to entries.  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In addition, no other objects should be integrated into the planning."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)
        ' 90 px = 6 items x 15 px, the same as the Mars-crosser and TNO panels.
        ListBox1.Height = 90
        ListBox1.Width = laenge * 5
        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            Lbl_withCEN.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If
    End Sub
    ''' <summary>
    ''' Toggles the help for objects beyond Neptune: 6 items, 4 text lines plus two spacers.
    ''' </summary>
    Private Sub Lbl_withTNO_MouseClickx(sender As Object, e As MouseEventArgs) Handles Lbl_withTNO.MouseClick
        laenge = 0
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()
        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  Objects with orbits outside Neptune (a > 30.1 au)."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In order to avoid very long loading times,"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  it is advisable to limit the selected objects using narrow Vmag from...to entries. "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In addition, no other objects should be integrated into the planning."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)
        ' 90 px = 6 items x 15 px.
        ListBox1.Height = 90
        ListBox1.Width = laenge * 5
        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            Lbl_withTNO.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If
    End Sub
    ''' <summary>
    ''' Toggles the help for hyperbolic orbits. At 5 items it is the shortest panel, 3 text lines
    ''' between two spacers.
    ''' </summary>
    Private Sub Lbl_withHYP_MouseClickx(sender As Object, e As MouseEventArgs) Handles Lbl_withHYP.MouseClick
        laenge = 0
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()
        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  <Asteroids> (objects other than comets) on hyperbolic orbits (e > 1.0).  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  This orbit class is very rare and should only be of interest"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  when interstellar objects are newly discovered."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)
        ' 75 px = 5 items x 15 px.
        ListBox1.Height = 75
        ListBox1.Width = laenge * 5
        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            Lbl_withHYP.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If
    End Sub
    ''' <summary>
    ''' Toggles the help on the observer's own object list: 10 items.
    ''' </summary>
    Private Sub Lbl_own_MouseClickx(sender As Object, e As MouseEventArgs) Handles Lbl_own.MouseClick
        laenge = 0
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()
        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  Depending on the interest, the observer can create his own object list with any asteroids,  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  which can be included in the planning selection area."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Examples are self-discovered numbered asteroids, which mostly come from the main belt,"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  or discovered objects that are not yet numbered."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  With the help of this function, a previously popular follow-up list of your own objects"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  is no longer necessary."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  These objects are included in the planning process and taken into account in the final list,  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  if the selection was successful according to the settings parameters."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)
        ' 150 px = 10 items x 15 px.
        ListBox1.Height = 150
        ListBox1.Width = laenge * 5
        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            Lbl_own.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the help for the start-time entry: 16 items. The two blank lines in the middle go
    ''' through laengex; the first and last spacers do not.
    ''' </summary>
    Private Sub Lbl_executestart_MouseClickx(sender As Object, e As MouseEventArgs) Handles Lbl_executestart.MouseClick
        laenge = 0
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()
        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  If you enter <auto>, the local start time of the planning is determined from the current GeoSetting data."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  First the current sunset and sunrise times are loaded. "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Then the offset times from the common restrictions settings are used to calculate the start and end times.  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In the Revise planning display, this data is displayed as observation slot start and end times."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  The calculated start time is used when planning the observation of the first object."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Times can be adjusted in the Revise window."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Always use <auto> when you call up planning for the night session."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Adjustments to the start time can then be made in the Revise Window"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  via the 'Smart Planning' function later."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  If you like to simulate other observation days, leave the <auto> field empty and enter."
        laengex()
        ListBox1.Items.Add(z50)

        ' The date pattern shown here is display text; this handler does not parse or check any
        ' date.
        z50 = "  the desired planning date in local time in the form 'yyyy.MM.dd hh mm ss'."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  NEO Planner then calculates the available planning data for the date entered."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)
        ' 240 px = 16 items x 15 px.
        ListBox1.Height = 240
        ' Width example: laenge = 130 gives 650 px, narrower than the 700 px used while the items
        ' were added.
        ListBox1.Width = laenge * 5
        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            Lbl_executestart.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the general Execute hint: 19 items, of which 3 are interior blank lines that also
    ''' pass through laengex.
    ''' </summary>
    Private Sub Lbl_hintexe_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_hintexe.MouseClick
        laenge = 0
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()
        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  Attention: The planning for the upcoming night session can only be done after 9 a.m. local time."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  All planning before 9 a.m. refers to the previous night session."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  The planning according to the settings and the parameters selected here takes place"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  in differentiated steps, which are processed one after the other."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  The planning process can be followed in the web browser on the right and in the progress bar."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  First the objects of the current NEOCP are loaded and the observable objects are selected from them.  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Then, together with the observable comets, NEO, numbered and own objects selected above,"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  the ephemeris of the coming night session is determined."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  After sorting all objects according to R.A. the planning is provided and then the observation times"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  are calculated according to the settings."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  The result of the planning can then be displayed in the Revise and Object Information Window,"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  edited and, if desired, made available on a website."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  After the planning has been completed, interface data like Xml and JSON are created"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  in the Daily Planning Archive folder, which in N.I.N.A. can be loaded via the sequencer funktion."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)
        ' 285 px = 19 items x 15 px.
        ListBox1.Height = 285
        ListBox1.Width = laenge * 5
        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            ' The highlight goes on But_Execute, not on the clicked Lbl_hintexe, so the Execute
            ' button shows which help is open. colorwhite includes But_Execute, so the highlight
            ' is removed on close.
            But_Execute.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the Revise hint: 8 items, and it highlights But_Revise rather than the clicked
    ''' label.
    ''' </summary>
    Private Sub Lbl_hintrevise_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_hintrevise.MouseClick
        laenge = 0
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()
        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  In Revise Planning the calculated list of objects is displayed and provides there information  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  about the objects that can be reached for the coming night."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In addition to the transit time of the object, the observation time calculated on the basis"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  of the parameters is displayed."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  In addition, the planning suggests the exposure times and the number of images per object."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  Here you can also revise and save the planning, e.g.to display it on a website." & vbCrLf
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)
        ' 120 px = 8 items x 15 px.
        ListBox1.Height = 120
        ListBox1.Width = laenge * 5
        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            But_Revise.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the NEOCP Check hint: 7 items, and it highlights But_NEOCPCheck.
    ''' </summary>
    Private Sub Lbl_neocp_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_neocp.MouseClick
        laenge = 0
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()
        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  The NEOCP Check function enables the planning to be updated quickly,"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  including the current NEOCP display. "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  It is checked whether there are updates for individual NEOCP objects,"
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  whether these have been deleted or an M.P.E.C. publication took place."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  If new provisional numbers are assigned, these will be determined and displayed.  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)
        ' 105 px = 7 items x 15 px.
        ListBox1.Height = 105
        ListBox1.Width = laenge * 5
        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            But_NEOCPCheck.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the hint about rejected objects: 7 items, including a blank line in the middle that
    ''' skips laengex. It highlights But_sortout.
    ''' </summary>
    Private Sub Lbl_rejected_Clickx(sender As Object, e As MouseEventArgs) Handles Lbl_rejected.MouseClick
        laenge = 0
        ListBox1.Height = 407
        ListBox1.Width = 700
        ListBox1.Items.Clear()
        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  Display of rejected objects in a new window. "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  After every scheduling will update the display."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)

        z50 = "  The reasons for the sorting out are the R.A. locations far west or east  "
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  or positions too close to the Moon."
        laengex()
        ListBox1.Items.Add(z50)

        z50 = "  "
        ListBox1.Items.Add(z50)
        ' 105 px = 7 items x 15 px.
        ListBox1.Height = 105
        ListBox1.Width = laenge * 5
        If listboxy = False Then
            listboxy = True
            ListBox1.Visible = True
            ListBox1.Show()
            But_sortout.ForeColor = Color.GreenYellow
        Else
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If
    End Sub
    ''' <summary>
    ''' Closes an open panel when the form background is clicked. Clicks on child controls raise
    ''' their own MouseClick events, not this one. With listboxy False the click does nothing, so it
    ''' can never open a panel.
    ''' </summary>
    Private Sub Lbl_SB_MouseClickme(sender As Object, e As MouseEventArgs) Handles Me.MouseClick
        If listboxy = True Then
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' Clicking inside the open list closes it the same way, so the reader can dismiss the text
    ''' where it is shown.
    ''' </summary>
    Private Sub Listbox1Click(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseClick
        If listboxy = True Then
            listboxy = False
            ListBox1.Items.Clear()
            ListBox1.Visible = False
            colorwhite()
        End If
    End Sub

    ''' <summary>
    ''' The only place where highlights are removed, and every close path ends here. A control that
    ''' a handler sets to GreenYellow must be listed here too, or it keeps that colour after the
    ''' panel closes.
    ''' </summary>
    Private Sub colorwhite()
        Lbl_SB.ForeColor = Color.White
        Lbl_Withcomets.ForeColor = Color.White
        Lbl_vmagneo.ForeColor = Color.White
        Lbl_Neosfromyear.ForeColor = Color.White
        Lbl_Withnumbered.ForeColor = Color.White
        Lbl_withneocp.ForeColor = Color.White
        Lbl_withMCA.ForeColor = Color.White
        Lbl_withTJN.ForeColor = Color.White
        Lbl_withCEN.ForeColor = Color.White
        Lbl_withTNO.ForeColor = Color.White
        Lbl_withHYP.ForeColor = Color.White
        Lbl_own.ForeColor = Color.White
        Lbl_executestart.ForeColor = Color.White
        But_Execute.ForeColor = Color.White
        But_Revise.ForeColor = Color.White
        But_NEOCPCheck.ForeColor = Color.White
        But_sortout.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Each tick shows ToolTip1 again with the text of the tooltip field. It appears just below the
    ''' mouse, so it follows the cursor while the timer runs.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim cp As Point = MousePosition
        ' MousePosition is in screen coordinates, so the offset is added first and PointToClient
        ' then makes the point relative to this form for Show. Example: a cursor 32 px high gives
        ' CInt(48.0) = 48 px down.
        cp.Y += CInt(Cursor.Size.Height * 1.5)
        ToolTip1.Show(tooltip, Me, PointToClient(cp))
    End Sub

    ''' <summary>
    ''' The camera label's only action is calling Show on CCDParameters; it touches neither the help
    ''' list nor listboxy.
    ''' </summary>
    Private Sub Lbl_camera_Click(sender As Object, e As EventArgs) Handles Lbl_camera.Click
        CCDParameters.Show()
    End Sub

End Class
