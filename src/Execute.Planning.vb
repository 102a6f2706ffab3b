' Checks every entry on the planning form, saves the accepted values into this observatory's
' settings file, refreshes three downloaded object lists and then starts the background worker.
' The checks run in a fixed order, and the first entry that fails stops the run. When that
' happens, an orange message is shown in StatusLbl1, focus moves to the failing control and
' nothing is saved or downloaded. When all entries pass, the settings file is read into tset and
' written back line by line. Tagged lines get the new values at fixed columns, and the shared s_
' fields are updated at the same time. Only after that are the downloads made and bgw started, so
' the file and those fields already hold the new values when the worker begins.
Imports System
Imports System.IO
Imports Microsoft.Win32
Imports WinSCP
Imports System.Windows.Forms.DataVisualization.Charting
Imports Newtonsoft.Json
Imports System.ServiceProcess
Imports System.Data.SqlClient
Imports System.Security

Partial Public Class Execute
    Inherits Form

    ''' <summary>
    ''' The method saves all or nothing. Any Exit Sub in the validation part leaves the settings
    ''' file and the s_ fields untouched. Only the orchdelete.txt deletion at the top has already
    ''' happened by that point.
    ''' </summary>
    Private Sub Executesub()

        ' When s_obsactiv equals "XXX", a message box asks for the GEO settings first and the
        ' method ends before any other work is done.
        If s_obsactiv = "XXX" Then
            MessageBox.Show("IAU Code XXX is not valid! Enter GEO settings first, please!")
            Exit Sub
        End If

        ' RTrim drops trailing spaces from ordnerplanning before the file name is appended, so
        ' ordnerplanning has to end with a path separator. The file is deleted before any field
        ' check runs, so it is gone even if a later check rejects the input.
        sdummy = RTrim(ordnerplanning) + "orchdelete.txt"
        If My.Computer.FileSystem.FileExists(sdummy) Then
            My.Computer.FileSystem.DeleteFile(sdummy)
        End If

        ' Each check group clears the status text and sets the colour to orange. A message left by
        ' an earlier run is therefore removed, and any new error message appears in orange.
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str1 = Mid(Withcomets.Text, 1, 1)
        ' This test rejects any second character greater than a space. Because Mid past the end
        ' returns an empty string, "Y" passes, and "Y " also passes because a space is not greater
        ' than a space. "YE" fails.
        If Mid(Withcomets.Text, 2, 1) > " " Then
            StatusLbl1.Text = "maximal field length for With comets = 1; reduce your entry, please"
            Withcomets.Focus()
            Exit Sub
        End If
        ' The Then branch is empty, so only the Else branch acts. It rejects anything whose first
        ' character is not y, Y, n or N. An empty field gives Mid = "", matches none of the four
        ' and is rejected.
        If Mid(Withcomets.Text, 1, 1) = "y" Or Mid(Withcomets.Text, 1, 1) = "Y" Or
                Mid(Withcomets.Text, 1, 1) = "n" Or Mid(Withcomets.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With comets: Values n, N, y, Y are allowed; change your entry, please"
            Withcomets.Focus()
            Exit Sub
        End If

        ' The With NEO and With NEOCP flags go through the same two checks as With comets: a
        ' second-character test, then the y/Y/n/N test.
        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str1 = Mid(Withneo.Text, 1, 1)
        If Mid(Withneo.Text, 2, 1) > " " Then
            StatusLbl1.Text = "maximal field length for With NEO = 1; reduce your entry, please"
            Withneo.Focus()
            Exit Sub
        End If
        If Mid(Withneo.Text, 1, 1) = "y" Or Mid(Withneo.Text, 1, 1) = "Y" Or
                Mid(Withneo.Text, 1, 1) = "n" Or Mid(Withneo.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With NEO: Values n, N, y, Y are allowed; change your entry, please"
            Withneo.Focus()
            Exit Sub
        End If

        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        str1 = Mid(Withneocp.Text, 1, 1)
        If Mid(Withneocp.Text, 2, 1) > " " Then
            StatusLbl1.Text = "maximal field length for With NEOCP = 1; reduce your entry, please"
            Withneocp.Focus()
            Exit Sub
        End If
        If Mid(Withneocp.Text, 1, 1) = "y" Or Mid(Withneocp.Text, 1, 1) = "Y" Or
                Mid(Withneocp.Text, 1, 1) = "n" Or Mid(Withneocp.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With NEOCP: Values n, N, y, Y are allowed; change your entry, please"
            Withneocp.Focus()
            Exit Sub
        End If

        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        ' Only the first four characters are kept in str4 for the numeric test. The following line
        ' separately rejects a visible fifth character.
        str4 = Mid(Fromyear.Text, 1, 4)
        If Mid(Fromyear.Text, 5, 1) > " " Then
            StatusLbl1.Text = "maximal field length for NEOs from year = 4; reduce your entry, please"
            Fromyear.Focus()
            Exit Sub
        End If
        ' Int32.TryParse with default settings accepts leading and trailing blanks and a sign. An
        ' entry such as " 199" therefore passes here, but it is caught by the string range test
        ' below, because a space sorts before "1".
        If Not Int32.TryParse(str4, result) Then
            StatusLbl1.Text = "NEOs from year not numeric; change your entry, please"
            Fromyear.Focus()
            Exit Sub
        End If
        ' The range is checked by comparing strings, which matches numeric order only for
        ' four-digit values. For example, "1899" < "1900" is rejected and "2030" is accepted.
        If Mid(Fromyear.Text, 1, 4) < "1900" Or Mid(Fromyear.Text, 1, 4) > "9999" Then
            StatusLbl1.Text = "NEOs from year: Values between 1900 and 9999 allowed; change your entry, please"
            Fromyear.Focus()
            Exit Sub
        End If

        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        ' The to-year goes through the same length, numeric and 1900–9999 range checks as the
        ' from-year.
        str4 = Mid(Toyear.Text, 1, 4)
        If Mid(Toyear.Text, 5, 1) > " " Then
            StatusLbl1.Text = "maximal field length for NEOs to year = 4; reduce your entry, please"
            Toyear.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str4, result) Then
            StatusLbl1.Text = "NEOs ro year not numeric; change your entry, please"
            Toyear.Focus()
            Exit Sub
        End If
        If Mid(Toyear.Text, 1, 4) < "1900" Or Mid(Toyear.Text, 1, 4) > "9999" Then
            StatusLbl1.Text = "NEOs to year: Values between 1900 and 9999 allowed; change your entry, please"
            Toyear.Focus()
            Exit Sub
        End If

        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        ' This flag uses a plain length check, unlike the second-character test above. "Y " has
        ' length 2 and is rejected here, while the same entry passes for With comets.
        If Len(Withnumbered.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for With numbered asteroids = 1; reduce your entry, please"
            Withnumbered.Focus()
            Exit Sub
        End If
        If Mid(Withnumbered.Text, 1, 1) = "y" Or Mid(Withnumbered.Text, 1, 1) = "Y" Or
                Mid(Withnumbered.Text, 1, 1) = "n" Or Mid(Withnumbered.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With numbered asteroids: Values n, N, y, Y are allowed; change your entry, please"
            Withnumbered.Focus()
            Exit Sub
        End If

        ' str2 holds the two digits in front of the decimal point. It is taken before the length
        ' check but only used by the TryParse further down.
        str2 = Mid(Vminnumbered.Text, 1, 2)
        ' Magnitude entries have the format xx.x, which is exactly four characters. Anything
        ' longer is rejected before the format checks run.
        If Len(Vminnumbered.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for Vmin NEO objects = 4; reduce your entry, please"
            Vminnumbered.Focus()
            Exit Sub
        End If
        ' The decimal point must be the third character, so "9.5" must be entered as "09.5". An
        ' empty field gives Mid = "" and fails here too.
        If Mid(Vminnumbered.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "All numbered NEO objects: insert Vmin NEO with format xx.x; change your entry, please"
            Vminnumbered.Focus()
            Exit Sub
        End If
        ' For example, "-1.5" gives str2 = "-1", which TryParse accepts. The entry is then
        ' rejected by the string range test, because "-" sorts before "0".
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "All mumbered NEO objects with Vmin not numeric; change your entry, please"
            Vminnumbered.Focus()
            Exit Sub
        End If
        ' Because the format is fixed and zero-padded, comparing the strings gives numeric order.
        ' "00.5" fails because "00" < "01", and "26.0" fails because "26" > "25".
        If Mid(Vminnumbered.Text, 1, 2) < "01" Or Mid(Vminnumbered.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "All numbered NEO objects: Vmin between 01 and 25; change your entry, please"
            Vminnumbered.Focus()
            Exit Sub
        End If
        ' The fourth character must be a single digit, so after the earlier checks the accepted
        ' range is "01.0" through "25.9".
        If Mid(Vminnumbered.Text, 4, 1) < "0" Or Mid(Vminnumbered.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "All numbered NEO objects: Vmin between 01.0 and 25.9; change your entry, please"
            Vminnumbered.Focus()
            Exit Sub
        End If
        If Vminnumbered.Text = "    " Then
            StatusLbl1.Text = "Enter a valid Vmin for numbered NEO; change your entry, please"
            Vminnumbered.Focus()
            Exit Sub
        End If
        ' Vmin is compared with Vmax as text, and only when Vmax is not four blanks. For example,
        ' Vmin "12.5" against Vmax "09.0" gives "12.5" > "09.0", so the entry is rejected. This
        ' works because both values share the xx.x layout.
        If Vmaxnumbered.Text <> "    " And Vminnumbered.Text > Vmaxnumbered.Text Then
            StatusLbl1.Text = "Vmin min not higher than " & Vmaxnumbered.Text & " ; change your entry, please"
            Vminnumbered.Focus()
            Exit Sub
        End If

        ' Vmax for numbered objects goes through the same four-character xx.x checks as Vmin.
        str2 = Mid(Vmaxnumbered.Text, 1, 2)
        If Len(Vmaxnumbered.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for Vmax NEO objects = 4; reduce your entry, please"
            Vmaxnumbered.Focus()
            Exit Sub
        End If
        If Mid(Vmaxnumbered.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "All numbered NEO objects: insert Vmax NEO with format xx.x; change your entry, please"
            Vmaxnumbered.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "All mumbered NEO objects with Vmax not numeric; change your entry, please"
            Vmaxnumbered.Focus()
            Exit Sub
        End If
        If Mid(Vmaxnumbered.Text, 1, 2) < "01" Or Mid(Vmaxnumbered.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "All numbered NEO objects: Vmax between 01 and 25; change your entry, please"
            Vmaxnumbered.Focus()
            Exit Sub
        End If
        If Mid(Vmaxnumbered.Text, 4, 1) < "0" Or Mid(Vmaxnumbered.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "All numbered NEO objects: Vmax between 01.0 and 25.9; change your entry, please"
            Vmaxnumbered.Focus()
            Exit Sub
        End If
        If Vmaxnumbered.Text = "    " Then
            StatusLbl1.Text = "Enter a valid Vmax for numbered NEO; change your entry, please"
            Vmaxnumbered.Focus()
            Exit Sub
        End If

        ' The five object-class flags (MCA, TJN, CEN, TNO, HYA) each have to be exactly one
        ' character from y, Y, n or N. They are checked one after another, so the first bad flag
        ' gets focus.
        If Len(WithMCA.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for With MCA = 1; reduce your entry, please"
            WithMCA.Focus()
            Exit Sub
        End If
        If Mid(WithMCA.Text, 1, 1) = "y" Or Mid(WithMCA.Text, 1, 1) = "Y" Or
                Mid(WithMCA.Text, 1, 1) = "n" Or Mid(WithMCA.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With MCA: Values n, N, y, Y are allowed; change your entry, please"
            WithMCA.Focus()
            Exit Sub
        End If

        If Len(WithTJN.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for With TJN = 1; reduce your entry, please"
            WithTJN.Focus()
            Exit Sub
        End If
        If Mid(WithTJN.Text, 1, 1) = "y" Or Mid(WithTJN.Text, 1, 1) = "Y" Or
                Mid(WithTJN.Text, 1, 1) = "n" Or Mid(WithTJN.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With TJN: Values n, N, y, Y are allowed; change your entry, please"
            WithTJN.Focus()
            Exit Sub
        End If

        If Len(WithCEN.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for With CEN = 1; reduce your entry, please"
            WithCEN.Focus()
            Exit Sub
        End If
        If Mid(WithCEN.Text, 1, 1) = "y" Or Mid(WithCEN.Text, 1, 1) = "Y" Or
                Mid(WithCEN.Text, 1, 1) = "n" Or Mid(WithCEN.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With CEN: Values n, N, y, Y are allowed; change your entry, please"
            WithCEN.Focus()
            Exit Sub
        End If

        If Len(WithTNO.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for With TNO = 1; reduce your entry, please"
            WithTNO.Focus()
            Exit Sub
        End If
        If Mid(WithTNO.Text, 1, 1) = "y" Or Mid(WithTNO.Text, 1, 1) = "Y" Or
                Mid(WithTNO.Text, 1, 1) = "n" Or Mid(WithTNO.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With TNO: Values n, N, y, Y are allowed; change your entry, please"
            WithTNO.Focus()
            Exit Sub
        End If

        If Len(WithHYA.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for With HYA = 1; reduce your entry, please"
            WithHYA.Focus()
            Exit Sub
        End If
        If Mid(WithHYA.Text, 1, 1) = "y" Or Mid(WithHYA.Text, 1, 1) = "Y" Or
                Mid(WithHYA.Text, 1, 1) = "n" Or Mid(WithHYA.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With HYA: Values n, N, y, Y are allowed; change your entry, please"
            WithHYA.Focus()
            Exit Sub
        End If

        ' The "num." flags for the same five classes follow the same one-character y/n rule. They
        ' are stored later in column 25 of each class line.
        If Len(NumMCA.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for With num. MCA = 1; reduce your entry, please"
            NumMCA.Focus()
            Exit Sub
        End If
        If Mid(NumMCA.Text, 1, 1) = "y" Or Mid(NumMCA.Text, 1, 1) = "Y" Or
                    Mid(NumMCA.Text, 1, 1) = "n" Or Mid(NumMCA.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With num. MCA: Values n, N, y, Y are allowed; change your entry, please"
            NumMCA.Focus()
            Exit Sub
        End If

        If Len(NumTJN.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for With num. TJN = 1; reduce your entry, please"
            NumTJN.Focus()
            Exit Sub
        End If
        If Mid(NumTJN.Text, 1, 1) = "y" Or Mid(NumTJN.Text, 1, 1) = "Y" Or
                    Mid(NumTJN.Text, 1, 1) = "n" Or Mid(NumTJN.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With num. TJN: Values n, N, y, Y are allowed; change your entry, please"
            NumTJN.Focus()
            Exit Sub
        End If

        If Len(NumCEN.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for With num. CEN = 1; reduce your entry, please"
            NumCEN.Focus()
            Exit Sub
        End If
        If Mid(NumCEN.Text, 1, 1) = "y" Or Mid(NumCEN.Text, 1, 1) = "Y" Or
                    Mid(NumCEN.Text, 1, 1) = "n" Or Mid(NumCEN.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With num. CEN: Values n, N, y, Y are allowed; change your entry, please"
            NumCEN.Focus()
            Exit Sub
        End If

        If Len(NumTNO.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for With num. TNO = 1; reduce your entry, please"
            NumTNO.Focus()
            Exit Sub
        End If
        If Mid(NumTNO.Text, 1, 1) = "y" Or Mid(NumTNO.Text, 1, 1) = "Y" Or
                    Mid(NumTNO.Text, 1, 1) = "n" Or Mid(NumTNO.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With num. TNO: Values n, N, y, Y are allowed; change your entry, please"
            NumTNO.Focus()
            Exit Sub
        End If

        If Len(NumHYA.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for With num. HYA = 1; reduce your entry, please"
            NumHYA.Focus()
            Exit Sub
        End If
        If Mid(NumHYA.Text, 1, 1) = "y" Or Mid(NumHYA.Text, 1, 1) = "Y" Or
                    Mid(NumHYA.Text, 1, 1) = "n" Or Mid(NumHYA.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With num. HYA: Values n, N, y, Y are allowed; change your entry, please"
            NumHYA.Focus()
            Exit Sub
        End If

        ' Each of the five object classes has a Vmin/Vmax pair with the same xx.x validation as
        ' the numbered objects. The MCA pair is checked first.
        str2 = Mid(VminMCA.Text, 1, 2)
        If Len(VminMCA.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for Vmin MCA objects = 4; reduce your entry, please"
            VminMCA.Focus()
            Exit Sub
        End If
        If Mid(VminMCA.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "All MCA NEO objects: insert Vmin MCA with format xx.x; change your entry, please"
            VminMCA.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "All MCA objects with Vmin not numeric; change your entry, please"
            VminMCA.Focus()
            Exit Sub
        End If
        If Mid(VminMCA.Text, 1, 2) < "01" Or Mid(VminMCA.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "All MCA objects: Vmin between 01 and 25; change your entry, please"
            VminMCA.Focus()
            Exit Sub
        End If
        If Mid(VminMCA.Text, 4, 1) < "0" Or Mid(VminMCA.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "All MCA objects: Vmin between 01.0 and 25.9; change your entry, please"
            VminMCA.Focus()
            Exit Sub
        End If
        If VminMCA.Text = "    " Then
            StatusLbl1.Text = "Enter a valid Vmin for MCA; change your entry, please"
            VminMCA.Focus()
            Exit Sub
        End If
        ' This comparison uses the current VmaxMCA text before VmaxMCA itself has been validated.
        ' The order check is then repeated from the Vmax side below.
        If VmaxMCA.Text <> "    " And VminMCA.Text > VmaxMCA.Text Then
            StatusLbl1.Text = "Vmin min not higher than " & VmaxMCA.Text & " ; change your entry, please"
            VminMCA.Focus()
            Exit Sub
        End If

        str2 = Mid(VmaxMCA.Text, 1, 2)
        If Len(VmaxMCA.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for Vmax MCA objects = 4; reduce your entry, please"
            VmaxMCA.Focus()
            Exit Sub
        End If
        If Mid(VmaxMCA.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "All MCA NEO objects: insert Vmax MCA with format xx.x; change your entry, please"
            VmaxMCA.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "All mumbered MCA objects with Vmax not numeric; change your entry, please"
            VmaxMCA.Focus()
            Exit Sub
        End If
        If Mid(VmaxMCA.Text, 1, 2) < "01" Or Mid(VmaxMCA.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "All MCA objects: Vmax between 01 and 25; change your entry, please"
            VmaxMCA.Focus()
            Exit Sub
        End If
        If Mid(VmaxMCA.Text, 4, 1) < "0" Or Mid(VmaxMCA.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "All MCA objects: Vmax between 01.0 and 25.9; change your entry, please"
            VmaxMCA.Focus()
            Exit Sub
        End If
        If VmaxMCA.Text = "    " Then
            StatusLbl1.Text = "Enter a valid Vmax for MCA; change your entry, please"
            VmaxMCA.Focus()
            Exit Sub
        End If
        ' After Vmax is validated, Vmax must not sort below Vmin. For example, Vmax "09.0" with
        ' Vmin "12.5" gives "09.0" < "12.5" and is rejected. Equal values such as "15.0" and
        ' "15.0" are accepted.
        If VmaxMCA.Text < VminMCA.Text Then
            StatusLbl1.Text = "Vmax not weaker than " & VminMCA.Text & " ; change your entry, please"
            VmaxMCA.Focus()
            Exit Sub
        End If

        ' The TJN pair repeats the MCA pattern: Vmin checks, a Vmin-above-Vmax test, Vmax checks,
        ' then a Vmax-below-Vmin test.
        str2 = Mid(VminTJN.Text, 1, 2)
        If Len(VminTJN.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for Vmin TJN objects = 4; reduce your entry, please"
            VminTJN.Focus()
            Exit Sub
        End If
        If Mid(VminTJN.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "All TJN NEO objects: insert Vmin TJN with format xx.x; change your entry, please"
            VminTJN.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "All TJN objects with Vmin not numeric; change your entry, please"
            VminTJN.Focus()
            Exit Sub
        End If
        If Mid(VminTJN.Text, 1, 2) < "01" Or Mid(VminTJN.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "All TJN objects: Vmin between 01 and 25; change your entry, please"
            VminTJN.Focus()
            Exit Sub
        End If
        If Mid(VminTJN.Text, 4, 1) < "0" Or Mid(VminTJN.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "All TJN objects: Vmin between 01.0 and 25.9; change your entry, please"
            VminTJN.Focus()
            Exit Sub
        End If
        If VminTJN.Text = "    " Then
            StatusLbl1.Text = "Enter a valid Vmin for TJN; change your entry, please"
            VminTJN.Focus()
            Exit Sub
        End If
        If VmaxTJN.Text <> "    " And VminTJN.Text > VmaxTJN.Text Then
            StatusLbl1.Text = "Vmin min not higher than " & VmaxTJN.Text & " ; change your entry, please"
            VminTJN.Focus()
            Exit Sub
        End If

        str2 = Mid(VmaxTJN.Text, 1, 2)
        If Len(VmaxTJN.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for Vmax TJN objects = 4; reduce your entry, please"
            VmaxTJN.Focus()
            Exit Sub
        End If
        If Mid(VmaxTJN.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "All TJN NEO objects: insert Vmax TJN with format xx.x; change your entry, please"
            VmaxTJN.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "All mumbered TJN objects with Vmax not numeric; change your entry, please"
            VmaxTJN.Focus()
            Exit Sub
        End If
        If Mid(VmaxTJN.Text, 1, 2) < "01" Or Mid(VmaxTJN.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "All TJN objects: Vmax between 01 and 25; change your entry, please"
            VmaxTJN.Focus()
            Exit Sub
        End If
        If Mid(VmaxTJN.Text, 4, 1) < "0" Or Mid(VmaxTJN.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "All TJN objects: Vmax between 01.0 and 25.9; change your entry, please"
            VmaxTJN.Focus()
            Exit Sub
        End If
        If VmaxTJN.Text = "    " Then
            StatusLbl1.Text = "Enter a valid Vmax for TJN; change your entry, please"
            VmaxTJN.Focus()
            Exit Sub
        End If
        ' For example, Vmax "18.0" with Vmin "20.0" gives "18.0" < "20.0", so focus returns to
        ' VmaxTJN.
        If VmaxTJN.Text < VminTJN.Text Then
            StatusLbl1.Text = "Vmax not weaker than " & VminTJN.Text & " ; change your entry, please"
            VmaxTJN.Focus()
            Exit Sub
        End If

        ' The CEN pair uses the same sequence. As with the others, only the text ordering of the
        ' zero-padded values decides the min/max relation.
        str2 = Mid(VminCEN.Text, 1, 2)
        If Len(VminCEN.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for Vmin CEN objects = 4; reduce your entry, please"
            VminCEN.Focus()
            Exit Sub
        End If
        If Mid(VminCEN.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "All CEN NEO objects: insert Vmin CEN with format xx.x; change your entry, please"
            VminCEN.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "All CEN objects with Vmin not numeric; change your entry, please"
            VminCEN.Focus()
            Exit Sub
        End If
        If Mid(VminCEN.Text, 1, 2) < "01" Or Mid(VminCEN.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "All CEN objects: Vmin between 01 and 25; change your entry, please"
            VminCEN.Focus()
            Exit Sub
        End If
        If Mid(VminCEN.Text, 4, 1) < "0" Or Mid(VminCEN.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "All CEN objects: Vmin between 01.0 and 25.9; change your entry, please"
            VminCEN.Focus()
            Exit Sub
        End If
        If VminCEN.Text = "    " Then
            StatusLbl1.Text = "Enter a valid Vmin for CEN; change your entry, please"
            VminCEN.Focus()
            Exit Sub
        End If
        If VmaxCEN.Text <> "    " And VminCEN.Text > VmaxCEN.Text Then
            StatusLbl1.Text = "Vmin min not higher than " & VmaxCEN.Text & " ; change your entry, please"
            VminCEN.Focus()
            Exit Sub
        End If

        str2 = Mid(VmaxCEN.Text, 1, 2)
        If Len(VmaxCEN.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for Vmax CEN objects = 4; reduce your entry, please"
            VmaxCEN.Focus()
            Exit Sub
        End If
        If Mid(VmaxCEN.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "All CEN NEO objects: insert Vmax CEN with format xx.x; change your entry, please"
            VmaxCEN.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "All mumbered CEN objects with Vmax not numeric; change your entry, please"
            VmaxCEN.Focus()
            Exit Sub
        End If
        If Mid(VmaxCEN.Text, 1, 2) < "01" Or Mid(VmaxCEN.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "All CEN objects: Vmax between 01 and 25; change your entry, please"
            VmaxCEN.Focus()
            Exit Sub
        End If
        If Mid(VmaxCEN.Text, 4, 1) < "0" Or Mid(VmaxCEN.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "All CEN objects: Vmax between 01.0 and 25.9; change your entry, please"
            VmaxCEN.Focus()
            Exit Sub
        End If
        If VmaxCEN.Text = "    " Then
            StatusLbl1.Text = "Enter a valid Vmax for CEN; change your entry, please"
            VmaxCEN.Focus()
            Exit Sub
        End If
        If VmaxCEN.Text < VminCEN.Text Then
            StatusLbl1.Text = "Vmax not weaker than " & VminCEN.Text & " ; change your entry, please"
            VmaxCEN.Focus()
            Exit Sub
        End If

        ' The TNO pair is validated with the same sequence as the other classes.
        str2 = Mid(VminTNO.Text, 1, 2)
        If Len(VminTNO.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for Vmin TNO objects = 4; reduce your entry, please"
            VminTNO.Focus()
            Exit Sub
        End If
        If Mid(VminTNO.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "All TNO NEO objects: insert Vmin TNO with format xx.x; change your entry, please"
            VminTNO.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "All TNO objects with Vmin not numeric; change your entry, please"
            VminTNO.Focus()
            Exit Sub
        End If
        If Mid(VminTNO.Text, 1, 2) < "01" Or Mid(VminTNO.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "All TNO objects: Vmin between 01 and 25; change your entry, please"
            VminTNO.Focus()
            Exit Sub
        End If
        If Mid(VminTNO.Text, 4, 1) < "0" Or Mid(VminTNO.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "All TNO objects: Vmin between 01.0 and 25.9; change your entry, please"
            VminTNO.Focus()
            Exit Sub
        End If
        If VminTNO.Text = "    " Then
            StatusLbl1.Text = "Enter a valid Vmin for TNO; change your entry, please"
            VminTNO.Focus()
            Exit Sub
        End If
        If VmaxTNO.Text <> "    " And VminTNO.Text > VmaxTNO.Text Then
            StatusLbl1.Text = "Vmin min not higher than " & VmaxTNO.Text & " ; change your entry, please"
            VminTNO.Focus()
            Exit Sub
        End If

        str2 = Mid(VmaxTNO.Text, 1, 2)
        If Len(VmaxTNO.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for Vmax TNO objects = 4; reduce your entry, please"
            VmaxTNO.Focus()
            Exit Sub
        End If
        If Mid(VmaxTNO.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "All TNO NEO objects: insert Vmax TNO with format xx.x; change your entry, please"
            VmaxTNO.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "All mumbered TNO objects with Vmax not numeric; change your entry, please"
            VmaxTNO.Focus()
            Exit Sub
        End If
        If Mid(VmaxTNO.Text, 1, 2) < "01" Or Mid(VmaxTNO.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "All TNO objects: Vmax between 01 and 25; change your entry, please"
            VmaxTNO.Focus()
            Exit Sub
        End If
        If Mid(VmaxTNO.Text, 4, 1) < "0" Or Mid(VmaxTNO.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "All TNO objects: Vmax between 01.0 and 25.9; change your entry, please"
            VmaxTNO.Focus()
            Exit Sub
        End If
        If VmaxTNO.Text = "    " Then
            StatusLbl1.Text = "Enter a valid Vmax for TNO; change your entry, please"
            VmaxTNO.Focus()
            Exit Sub
        End If
        If VmaxTNO.Text < VminTNO.Text Then
            StatusLbl1.Text = "Vmax not weaker than " & VminTNO.Text & " ; change your entry, please"
            VmaxTNO.Focus()
            Exit Sub
        End If

        ' The HYA pair is the last class pair checked, with the same sequence as the others.
        str2 = Mid(VminHYA.Text, 1, 2)
        If Len(VminHYA.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for Vmin HYA objects = 4; reduce your entry, please"
            VminHYA.Focus()
            Exit Sub
        End If
        If Mid(VminHYA.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "All HYA NEO objects: insert Vmin HYA with format xx.x; change your entry, please"
            VminHYA.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "All HYA objects with Vmin not numeric; change your entry, please"
            VminHYA.Focus()
            Exit Sub
        End If
        If Mid(VminHYA.Text, 1, 2) < "01" Or Mid(VminHYA.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "All HYA objects: Vmin between 01 and 25; change your entry, please"
            VminHYA.Focus()
            Exit Sub
        End If
        If Mid(VminHYA.Text, 4, 1) < "0" Or Mid(VminHYA.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "All HYA objects: Vmin between 01.0 and 25.9; change your entry, please"
            VminHYA.Focus()
            Exit Sub
        End If
        If VminHYA.Text = "    " Then
            StatusLbl1.Text = "Enter a valid Vmin for HYA; change your entry, please"
            VminHYA.Focus()
            Exit Sub
        End If
        If VmaxHYA.Text <> "    " And VminHYA.Text > VmaxHYA.Text Then
            StatusLbl1.Text = "Vmin min not higher than " & VmaxHYA.Text & " ; change your entry, please"
            VminHYA.Focus()
            Exit Sub
        End If

        str2 = Mid(VmaxHYA.Text, 1, 2)
        If Len(VmaxHYA.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for Vmax HYA objects = 4; reduce your entry, please"
            VmaxHYA.Focus()
            Exit Sub
        End If
        If Mid(VmaxHYA.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "All HYA NEO objects: insert Vmax HYA with format xx.x; change your entry, please"
            VmaxHYA.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "All mumbered HYA objects with Vmax not numeric; change your entry, please"
            VmaxHYA.Focus()
            Exit Sub
        End If
        If Mid(VmaxHYA.Text, 1, 2) < "01" Or Mid(VmaxHYA.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "All HYA objects: Vmax between 01 and 25; change your entry, please"
            VmaxHYA.Focus()
            Exit Sub
        End If
        If Mid(VmaxHYA.Text, 4, 1) < "0" Or Mid(VmaxHYA.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "All HYA objects: Vmax between 01.0 and 25.9; change your entry, please"
            VmaxHYA.Focus()
            Exit Sub
        End If
        If VmaxHYA.Text = "    " Then
            StatusLbl1.Text = "Enter a valid Vmax for HYA; change your entry, please"
            VmaxHYA.Focus()
            Exit Sub
        End If
        If VmaxHYA.Text < VminHYA.Text Then
            StatusLbl1.Text = "Vmax not weaker than " & VminHYA.Text & " ; change your entry, please"
            VmaxHYA.Focus()
            Exit Sub
        End If

        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        ' The own-objects flag uses the strict length-one rule, like the class flags.
        If Len(Withownobjects.Text) > 1 Then
            StatusLbl1.Text = "maximal field length for With own objects = 1; reduce your entry, please"
            Withownobjects.Focus()
            Exit Sub
        End If
        If Mid(Withownobjects.Text, 1, 1) = "y" Or Mid(Withownobjects.Text, 1, 1) = "Y" Or
                Mid(Withownobjects.Text, 1, 1) = "n" Or Mid(Withownobjects.Text, 1, 1) = "N" Then
        Else
            StatusLbl1.Text = "With own objects: Values n, N, y, Y are allowed; change your entry, please"
            Withownobjects.Focus()
            Exit Sub
        End If

        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        ' Any entry whose first four characters are not "auto" is blanked in the textbox without a
        ' message. After this step, the field holds either something starting with "auto" or
        ' nothing at all.
        sdummy = Mid(Executestart.Text, 1, 4)
        str4 = Mid(Executestart.Text, 1, 4)
        If str4 <> "auto" Then
            sdummy = ""
            Executestart.Text = ""
        End If
        ' This catches entries that start with "auto" but go on, such as "auto1". Those pass the
        ' prefix test above but are five characters long.
        If Len(Executestart.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for execute start time = 4; reduce your entry, please"
            Executestart.Focus()
            Exit Sub
        End If
        ' After the blanking above, either str4 is "auto" or sdummy is empty, so an entry that
        ' reaches this point is accepted.
        If str4 = "auto" Or sdummy = "" Then
        Else
            StatusLbl1.Text = "only 'auto' allowed; correct your entry, please"
            Executestart.Focus()
            Exit Sub
        End If

        StatusLbl1.Text = ""
        StatusLbl1.ForeColor = Color.Orange
        ' Entries shorter than five characters count as "no special start date". Both the textbox
        ' and s_startdatum are cleared.
        If Len(startdatum.Text) < 5 Then
            startdatum.Text = ""
            s_startdatum = ""
        Else
            ' str4 is reused here to hold up to 19 characters of the date and time text.
            str4 = Mid(startdatum.Text, 1, 19)
            ' A special start date and time may not be combined with "auto". When execute start is
            ' "auto", a date of five or more characters is rejected.
            If Mid(Executestart.Text, 1, 4) = "auto" And Len(startdatum.Text) > 1 Then
                StatusLbl1.Text = "if execute start = 'auto', special date and time must be empty"
                startdatum.Focus()
                Exit Sub
            End If
            If Len(startdatum.Text) > 19 Then
                StatusLbl1.Text = "maximal field length for start date and time = 19; reduce your entry, please"
                startdatum.Focus()
                Exit Sub
            End If
            ' The fixed layout expects dots at positions 5 and 8 and single spaces at positions
            ' 11, 14 and 17. This leaves two-digit fields for month, day, hour, minute and second
            ' at positions 6, 9, 12, 15 and 18.
            If Mid(str4, 5, 1) <> "." Or Mid(str4, 8, 1) <> "." Or
                    Mid(str4, 11, 1) <> " " Or Mid(str4, 14, 1) <> " " Or
                    Mid(str4, 17, 1) <> " " Then
                StatusLbl1.Text = "start year: format yyyy.MM.dd hh mm ss required; change your entry, please"
                startdatum.Focus()
                Exit Sub
            End If
            ' The year is limited to the string range "2000"–"2100".
            If Mid(str4, 1, 4) < "2000" Or Mid(str4, 1, 4) > "2100" Then
                StatusLbl1.Text = "start year: between 2000 and 2100 allowed; change your entry, please"
                startdatum.Focus()
                Exit Sub
            End If
            If Mid(str4, 6, 2) < "01" Or Mid(str4, 6, 2) > "12" Then
                StatusLbl1.Text = "start month: between 01 and 12 allowed; change your entry, please"
                startdatum.Focus()
                Exit Sub
            End If
            ' Only the text range 01–31 is enforced for the day. The month is not taken into
            ' account when checking the day.
            If Mid(str4, 9, 2) < "01" Or Mid(str4, 9, 2) > "31" Then
                StatusLbl1.Text = "start day: between 01 and 31 depending on the month; change your entry, please"
                startdatum.Focus()
                Exit Sub
            End If
            ' Hour, minute and second are each checked as two-character strings, against "23",
            ' "59" and "59" respectively.
            If Mid(str4, 12, 2) < "00" Or Mid(str4, 12, 2) > "23" Then
                StatusLbl1.Text = "start hour: between 00 and 23; change your entry, please"
                startdatum.Focus()
                Exit Sub
            End If
            If Mid(str4, 15, 2) < "00" Or Mid(str4, 15, 2) > "59" Then
                StatusLbl1.Text = "start minute: between 00 and 59; change your entry, please"
                startdatum.Focus()
                Exit Sub
            End If
            If Mid(str4, 18, 2) < "00" Or Mid(str4, 18, 2) > "59" Then
                StatusLbl1.Text = "start second: between 00 and 59; change your entry, please"
                startdatum.Focus()
                Exit Sub
            End If
        End If

        ' The mf field goes through the same four-character xx.x magnitude checks, but it has no
        ' paired minimum or maximum field to compare against.
        str2 = Mid(mf.Text, 1, 2)

        If Len(mf.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for all NEOCP objects with Vmag = 4; reduce your entry, please"
            mf.Focus()
            Exit Sub
        End If
        If Mid(mf.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "all NEOCP objects with Vmag : insert Vmag with format xx.x; change your entry, please"
            mf.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "all NEOCP objects with Vmag not numeric; change your entry, please"
            mf.Focus()
            Exit Sub
        End If
        If Mid(mf.Text, 1, 2) < "01" Or Mid(mf.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "all NEOCP objects with Vmag: Vmag between 01 and 25; change your entry, please"
            mf.Focus()
            Exit Sub
        End If
        If Mid(mf.Text, 4, 1) < "0" Or Mid(mf.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "all NEOCP objects with Vmag: Vmag between 01.0 and 25.9; change your entry, please"
            mf.Focus()
            Exit Sub
        End If

        ' vmagneofrom and vmagneo are validated separately. Each must be xx.x between "01.0" and
        ' "25.9", and the two values are not compared with each other.
        str2 = Mid(vmagneofrom.Text, 1, 2)

        If Len(vmagneofrom.Text) > 4 Then
            StatusLbl1.Text = "All NEO objects: maximal field length for Vmag from = 4; reduce your entry, please"
            vmagneofrom.Focus()
            Exit Sub
        End If
        If Mid(vmagneofrom.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "All NEO objects: insert Vmag from with format xx.x; change your entry, please"
            vmagneofrom.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "All NEO objects with Vmag from not numeric; change your entry, please"
            vmagneofrom.Focus()
            Exit Sub
        End If
        If Mid(vmagneofrom.Text, 1, 2) < "01" Or Mid(vmagneofrom.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "All NEO objects: Vmag from between 01 and 25; change your entry, please"
            vmagneofrom.Focus()
            Exit Sub
        End If
        If Mid(vmagneofrom.Text, 4, 1) < "0" Or Mid(vmagneofrom.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "All NEO objects: Vmag from between 01.0 and 25.9; change your entry, please"
            vmagneofrom.Focus()
            Exit Sub
        End If

        str2 = Mid(vmagneo.Text, 1, 2)

        If Len(vmagneo.Text) > 4 Then
            StatusLbl1.Text = "All NEO objects: maximal field length for Vmag max = 4; reduce your entry, please"
            vmagneo.Focus()
            Exit Sub
        End If
        If Mid(vmagneo.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "All NEO objects: insert Vmag max with format xx.x; change your entry, please"
            vmagneo.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "All NEO objects with Vmag max not numeric; change your entry, please"
            vmagneo.Focus()
            Exit Sub
        End If
        If Mid(vmagneo.Text, 1, 2) < "01" Or Mid(vmagneo.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "All NEO objects: Vmag max between 01 and 25; change your entry, please"
            vmagneo.Focus()
            Exit Sub
        End If
        If Mid(vmagneo.Text, 4, 1) < "0" Or Mid(vmagneo.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "All NEO objects: Vmag max between 01.0 and 25.9; change your entry, please"
            vmagneo.Focus()
            Exit Sub
        End If

        ' vmagcomet is the last field checked. Once it passes, every entry on the form has been
        ' accepted.
        str2 = Mid(vmagcomet.Text, 1, 2)
        If Len(vmagcomet.Text) > 4 Then
            StatusLbl1.Text = "maximal field length for Select comets = 4; reduce your entry, please"
            vmagcomet.Focus()
            Exit Sub
        End If
        If Mid(vmagcomet.Text, 3, 1) <> "." Then
            StatusLbl1.Text = "Select comets : insert Vmag with format xx.x; change your entry, please"
            vmagcomet.Focus()
            Exit Sub
        End If
        If Not Int32.TryParse(str2, result) Then
            StatusLbl1.Text = "Select Comets not numeric; change your entry, please"
            vmagcomet.Focus()
            Exit Sub
        End If
        If Mid(vmagcomet.Text, 1, 2) < "01" Or Mid(vmagcomet.Text, 1, 2) > "25" Then
            StatusLbl1.Text = "Select comets: Vmag between 01 and 25; change your entry, please"
            vmagcomet.Focus()
            Exit Sub
        End If
        If Mid(vmagcomet.Text, 4, 1) < "0" Or Mid(vmagcomet.Text, 4, 1) > "9" Then
            StatusLbl1.Text = "Select comets: Vmag between 01.0 and 25.9; change your entry, please"
            vmagcomet.Focus()
            Exit Sub
        End If

        ' The whole settings file is read into tset. It is then rewritten from tset with the new
        ' field values patched in, so lines that are not recognised are written back unchanged.
        z1 = 0 ' Lesen der Settings
        ' The file name is built from the text of Lbl_obs, with trailing spaces removed. Each
        ' observatory label therefore has its own settings file under C:\neosettings.
        ordnerset = "C:\neosettings\settings_" & RTrim(Lbl_obs.Text) & ".dat"
        ' FileMode.Open requires the settings file to exist already. The method does not create
        ' it.
        Dim fs As New FileStream(ordnerset, FileMode.Open)
        Dim sr As New StreamReader(fs)
        z1 = 0
        ' Peek returns -1 at the end of the stream, so every line is read, including empty ones.
        Do While sr.Peek <> -1
            '        Durchschleifen der Textdatei
            z1 = z1 + 1
            set80 = sr.ReadLine()
            ' Lines are stored from index 1 upward, so z1 ends up equal to the number of lines
            ' read and tset(0) is not used.
            tset(z1) = set80
        Loop
        ' Closing the reader also closes fs. The file has to be released before it is reopened
        ' with FileMode.Create below.
        sr.Close()
        ' An empty file (z1 = 0) is not rewritten. In that case none of the s_ fields below are
        ' updated either.
        If Not z1 = 0 Then ' schreiben der Settings
            ' FileMode.Create truncates the existing file, so the full content comes only from
            ' tset. The loop must write every line back, or it would be lost.
            Dim fs2 As New FileStream(ordnerset, FileMode.Create)
            Dim sw As New StreamWriter(fs2)
            Dim j1 As Integer
            j1 = z1
            For i = 1 To j1
                set80 = tset(i)
                ' Lines are recognised by their leading tag. The Mid statement overwrites
                ' characters at fixed columns without changing the line length. The three comet,
                ' NEO and NEOCP flags go to columns 13, 15 and 17, and each one also updates its
                ' s_ field.
                If Mid(set80, 1, 12) = "<withcomets>" Then
                    ' Only one character is replaced even if the textbox holds "Y ", because the
                    ' length argument is 1.
                    Mid(set80, 13, 1) = Withcomets.Text
                    s_withcomets = Withcomets.Text
                    Mid(set80, 15, 1) = Withneo.Text
                    s_withneo = Withneo.Text
                    Mid(set80, 17, 1) = Withneocp.Text
                    s_withneocp = Withneocp.Text
                End If
                ' The from-year and to-year go into four-character slots right after their tags,
                ' at columns 11 and 9.
                If Mid(set80, 1, 10) = "<fromyear>" Then
                    Mid(set80, 11, 4) = Fromyear.Text
                    s_fromyear = Fromyear.Text
                End If
                If Mid(set80, 1, 8) = "<toyear>" Then
                    Mid(set80, 9, 4) = Toyear.Text
                    s_toyear = Toyear.Text
                End If
                ' On this line, Vmax is stored before Vmin: the flag goes to column 15, Vmax to
                ' columns 17–20 and Vmin to columns 22–25.
                If Mid(set80, 1, 14) = "<withnumbered>" Then
                    Mid(set80, 15, 1) = Withnumbered.Text
                    s_withnumbered = Withnumbered.Text
                    Mid(set80, 17, 4) = Vmaxnumbered.Text
                    s_Vmaxnumbered = Vmaxnumbered.Text
                    Mid(set80, 22, 4) = Vminnumbered.Text
                    s_Vminnumbered = Vminnumbered.Text
                End If
                If Mid(set80, 1, 16) = "<withownobjects>" Then
                    Mid(set80, 17, 1) = Withownobjects.Text
                    s_withownobjects = Withownobjects.Text
                End If

                If Mid(set80, 1, 14) = "<executestart>" Then
                    If Executestart.Text = "" Then
                        ' Four blanks are written explicitly here. Assigning the empty textbox
                        ' would replace no characters at all and leave the old "auto" in place.
                        Mid(set80, 15, 4) = "    "
                        s_executestart = Executestart.Text
                        ' The 19-character date slot at column 40 is blanked first. A shorter or
                        ' empty date then leaves spaces behind instead of leftover characters from
                        ' the previous value.
                        Mid(set80, 40, 19) = Space(19)
                        Mid(set80, 40, 19) = startdatum.Text
                        s_startdatum = startdatum.Text
                    Else
                        Mid(set80, 15, 4) = Executestart.Text
                        s_executestart = Executestart.Text
                        Mid(set80, 40, 19) = Space(19)
                        Mid(set80, 40, 19) = startdatum.Text
                        s_startdatum = startdatum.Text
                    End If
                End If

                ' The single character in column 96 of the <maxbel> line is taken from s_center.
                ' No form field affects it.
                If Mid(set80, 1, 8) = "<maxbel>" Then Mid(set80, 96, 1) = s_center
                If Mid(set80, 1, 11) = "<dailyplan>" Then
                    ' The last-execute time is the current time in the default string format, so
                    ' its length depends on the culture. J records that length so the whole text
                    ' is written starting at column 40.
                    Lbl_lastexecute.Text = Now.ToString
                    J = Len(Lbl_lastexecute.Text)
                    Mid(set80, 40, J) = Lbl_lastexecute.Text
                    ' s_lastexecute takes exactly 20 characters from column 40. If the timestamp
                    ' is longer than 20 characters, its tail is overwritten by the date written at
                    ' column 60.
                    s_lastexecute = Mid(set80, 40, 20)
                    ' The yyyy.MM.dd format always gives 10 characters, which fill columns 60–69.
                    sdummy = DateAndTime.Now.ToString("yyyy.MM.dd")
                    Mid(set80, 60, 10) = sdummy
                End If

                If Mid(set80, 1, 4) = "<mf>" Then Mid(set80, 5, 4) = mf.Text
                ' On the <vmagneo> line, the maximum magnitude is stored at column 10 and the
                ' "from" magnitude at column 15.
                If Mid(set80, 1, 9) = "<vmagneo>" Then
                    Mid(set80, 10, 4) = vmagneo.Text
                    Mid(set80, 15, 4) = vmagneofrom.Text
                End If
                If Mid(set80, 1, 11) = "<vmagcomet>" Then Mid(set80, 12, 4) = vmagcomet.Text

                ' All five class lines share the same layout: flag at 10, Vmax at 12–15, Vmin at
                ' 17–20 and the num. flag at 25. Unlike the lines above, these values are written
                ' only to the file, not to s_ fields.
                If Mid(set80, 1, 9) = "<withMCA>" Then
                    Mid(set80, 10, 1) = WithMCA.Text
                    Mid(set80, 12, 4) = VmaxMCA.Text
                    Mid(set80, 17, 4) = VminMCA.Text
                    Mid(set80, 25, 1) = NumMCA.Text
                End If
                If Mid(set80, 1, 9) = "<withTJN>" Then
                    Mid(set80, 10, 1) = WithTJN.Text
                    Mid(set80, 12, 4) = VmaxTJN.Text
                    Mid(set80, 17, 4) = VminTJN.Text
                    Mid(set80, 25, 1) = NumTJN.Text
                End If
                If Mid(set80, 1, 9) = "<withCEN>" Then
                    Mid(set80, 10, 1) = WithCEN.Text
                    Mid(set80, 12, 4) = VmaxCEN.Text
                    Mid(set80, 17, 4) = VminCEN.Text
                    Mid(set80, 25, 1) = NumCEN.Text
                End If
                If Mid(set80, 1, 9) = "<withTNO>" Then
                    Mid(set80, 10, 1) = WithTNO.Text
                    Mid(set80, 12, 4) = VmaxTNO.Text
                    Mid(set80, 17, 4) = VminTNO.Text
                    Mid(set80, 25, 1) = NumTNO.Text
                End If
                If Mid(set80, 1, 9) = "<withHYA>" Then
                    Mid(set80, 10, 1) = WithHYA.Text
                    Mid(set80, 12, 4) = VmaxHYA.Text
                    Mid(set80, 17, 4) = VminHYA.Text
                    Mid(set80, 25, 1) = NumHYA.Text
                End If
                ' Every line is written back, whether or not one of the tags matched it.
                sw.WriteLine(set80)
            Next i
            ' Closing the writer flushes its buffer and closes fs2. The settings file is complete
            ' on disk only after this line.
            sw.Close()
        End If
        ' The wait cursor and the wait label are shown before the downloads, which block the UI
        ' thread for up to their timeouts.
        Me.Cursor = Cursors.WaitCursor
        StatusLbl1.ForeColor = Color.White
        Lbl_warten.Visible = True
        Lbl_warten.Show()
        ' ordner is reused as the destination path. The three downloaded files are placed in the
        ' ordner3 folder, and ordner3 must end with a separator.
        ordner = RTrim(ordner3) & "neocp.txt"
        sUrl = "https://minorplanetcenter.net/iau/NEO/neocp.txt"
        Try
            ' In the My.Computer.Network.DownloadFile arguments, the empty strings are the user
            ' name and password. False hides the progress dialog, 5000 is the timeout in
            ' milliseconds and True allows an existing file to be overwritten.
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 5000, True)
        Catch ex As Exception
            ' A failed download only shows a warning and the run continues. Any neocp.txt left
            ' from an earlier run stays in the folder.
            response = MessageBox.Show(ex.Message, "Download Error neocp.txt, check your Internet connection",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        ' ****************************************************
        ordner = RTrim(ordner3) & "esa_upcoming_close.txt"
        sUrl = "https://neo.ssa.esa.int/PSDB-portlet/download?file=esa_upcoming_close_app"
        Try
            ' The two close-approach lists get a 10000 ms timeout. When a download fails, the
            ' earlier file on disk is kept, as the warning text says.
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 10000, True)
        Catch ex As Exception
            response = MessageBox.Show(ex.Message, "Download Error esa_upcoming_close.txt, the last download is used",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        ' This status line is set whether the download succeeded or went through the Catch branch.
        StatusLbl1.Text = ordner & " is loaded"


        ' ****************************************************
        ordner = RTrim(ordner3) & "esa_recent_close.txt"
        sUrl = "https://neo.ssa.esa.int/PSDB-portlet/download?file=esa_recent_close_app"
        Try
            My.Computer.Network.DownloadFile(sUrl, ordner, "", "", False, 10000, True)
        Catch ex As Exception
            response = MessageBox.Show(ex.Message, "Download Error esa_recent_close.txt, the last download is used",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        StatusLbl1.Text = ordner & " is loaded"

        If s_withcomets = "Y" Or s_withcomets = "y" Then
        Else
        End If
        ' The progress bar starts from zero for the background run.
        ProgressBar1.Value = 0
        ' RunWorkerAsync starts the work on a pool thread and returns at once. It throws
        ' InvalidOperationException if bgw is still busy from an earlier start.
        bgw.RunWorkerAsync()
        ' CancelAsync only sets CancellationPending on bgw. It has an effect only if the worker's
        ' own code checks that flag.
        bgw.CancelAsync()

        ' These lines run right after the worker is started, not when it finishes. The wait label
        ' and cursor are therefore reset while the background work may still be running.
        Lbl_warten.Visible = False
        Me.Cursor = Cursors.Default
    End Sub
End Class
