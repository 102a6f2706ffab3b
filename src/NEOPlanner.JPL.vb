' Fills the form's shared sun, moon and twilight time strings for one observatory. It first reads
' two local text files: a time zone record that gives an hour offset, and an astronomy record that
' gives sun and moon times. It then downloads tomorrow's JSON from the JPL small-body
' observability API and overwrites those values from it. JPLcheck drives the whole process and
' calls JPLcheck2 for each timestamp taken from the JSON, which shifts it by the offset read
' earlier, so the time zone file must be parsed first. Shared fields such as sdummy, sdummy2,
' SerialD and SerialE carry values between the two methods, and the kept twilight DateTimes feed
' the night-length arithmetic at the end.
Imports System.IO
Imports System
Imports System.Windows.Forms

Partial Public Class NEOPlanner
    Inherits System.Windows.Forms.Form

    ' astronomical data JPL and IPG
    Private Shared end_nau As Date
    Private Shared end_civ As Date
    Private Shared begin_nau As Date
    Private Shared begin_civ As Date
    Private Shared s2 As String
    Private Shared s2n As Integer
    Private Shared s2l As String
    Private Shared s2l1 As String
    Private Shared solarnoon As String
    Private Shared midlocal As String
    ''' <summary>
    ''' Hour of estimated local midnight, solar noon hour plus 12 folded into 0..23;
    ''' mitternachtplus1tag is 1 when the fold crossed into the next day.
    ''' </summary>
    Private Shared localmittagn As Integer
    Private Shared mitternachtplus1tag As Integer
    Private Shared zvar As String
    Private Shared z200 As String
    Private Shared z300 As String
    Private Shared z111 As String
    Private Shared twst2 As String
    Private Shared twst2n As Integer
    Private Shared offset As String
    ''' <summary>
    ''' Whole-hour offset parsed from iptimezone.txt; JPLcheck2 adds it to every timestamp read from
    ''' the JSON.
    ''' </summary>
    Private Shared offsetn As Integer
    Private Shared d As Integer
    Private Shared d1 As Double
    Private Shared d2 As Double
    Private Shared d3 As Double
    Private Shared d4 As Integer
    Private Shared d5 As Integer
    Private Shared y As Integer
    Private Shared y1 As Integer
    Private Shared y2 As Integer
    Private Shared SerialD As Date
    Private Shared SerialE As Date
    ''' <summary>
    ''' Date part yyyy-MM-dd of tomorrow's UTC date, used both in the request URL and in the saved
    ''' file name.
    ''' </summary>
    Private Shared fordatjpl As String
    ''' <summary>
    ''' Set to 5 when the JPL download fails.
    ''' </summary>
    Private Shared fehler As Integer
    Private Shared sdummy2 As String ' Begin Test
    ' End Test

    'Wird vom Windows Form-Designer benötigt.

    Friend Sub JPLcheck()
        ' Both local files are required; if either is missing, nothing is reset and every previous
        ' value stays as it was.
        If Not IO.File.Exists(RTrim(ordner3) + "iptimezone.txt") Or Not IO.File.Exists(RTrim(ordner3) + "ipastronomy.txt") Then Exit Sub
        ' Everything is cleared before parsing so a key absent from both sources leaves an empty
        ' string; neverdark is decided again from the JSON.
        neverdark = True
        sun_set = ""
        end_civil = ""
        end_nautical = ""
        end_astronomical = ""
        begin_astronomical = ""
        begin_nautical = ""
        begin_civil = ""
        sun_rise = ""
        sun_transit = ""
        moon_set_phase = ""
        moon_set = ""
        moon_rise_phase = ""
        moon_rise = ""
        mid_dark = ""
        dark_timeast = ""
        dark_timenau = ""
        dark_timeciv = ""
        ' ordner fordatjpl s_obsactiv
        ordner = RTrim(ordner3) + "iptimezone.txt"
        Dim fstream As New System.IO.FileStream(ordner, IO.FileMode.Open)
        Dim sr As New IO.StreamReader(fstream)
        ' Every line overwrites offset, so the last line of the file wins; three characters at a
        ' fixed distance past the date_time_ymd key are read, and Val turns e.g. +02 into 2.
        While sr.Peek <> -1
            z300 = sr.ReadLine()
            y = InStr(z300, "date_time_ymd", CompareMethod.Binary)
            offset = Mid(z300, y + 35, 3)
            offsetn = Val(Mid(offset, 1, 3))
        End While
        sr.Close()
        ordner = RTrim(ordner3) + "ipastronomy.txt"
        Dim fstream2 As New System.IO.FileStream(ordner, IO.FileMode.Open)
    Dim sr2 As New IO.StreamReader(fstream2)
        While sr2.Peek <> -1
            z200 = sr2.ReadLine()
            ' Each value sits at key length plus three characters past the key (closing quote,
            ' colon, opening quote), so sunset (6) uses 9 and solar_noon (10) uses 13, taking
            ' HH:mm as five characters.
            y = InStr(z200, "sunset", CompareMethod.Binary)
            twst2 = Mid(z200, y + 9, 2)
            twst2n = Val(twst2)
            sun_set = Mid(z200, y + 9, 5)
            y = InStr(z200, "sunrise", CompareMethod.Binary)
            sun_rise = Mid(z200, y + 10, 5)
            y = InStr(z200, "solar_noon", CompareMethod.Binary)
            solarnoon = Mid(z200, y + 13, 5)
            s2 = Mid(solarnoon, 1, 2)
            s2n = Val(s2)
            midlocal = Mid(solarnoon, 1, 2) + Mid(solarnoon, 4, 2)
            ' Local midnight is estimated as solar noon plus 12 hours with the noon minutes kept.
            ' Example: noon 13:25 gives 25, folded to 1 with the next-day flag set, padded to 01,
            ' so midlocal 1325 becomes 0125 and mid_dark 01:25.
            localmittagn = s2n + 12
        mitternachtplus1tag = 0
            If localmittagn < 0 Then
                localmittagn = localmittagn + 24
            End If
            If localmittagn > 23 Then
                localmittagn = localmittagn - 24
            mitternachtplus1tag = 1    ' am Folgetag
            End If
            If localmittagn < 10 Then
                s2l = "0" + Trim(Str(localmittagn))
            Else
                s2l = Trim(Str(localmittagn))
            End If
            s2l1 = Mid(s2l, 1, 2)
            ' The Mid statement overwrites the first two characters in place, swapping the noon
            ' hour for the midnight hour.
            Mid(midlocal, 1, 2) = s2l1
            mid_dark = Mid(midlocal, 1, 2) + ":" + Mid(midlocal, 3, 2)
            y = InStr(z200, "moonrise", CompareMethod.Binary)
            moon_rise = Mid(z200, y + 11, 5)
            y = InStr(z200, "moonset", CompareMethod.Binary)
            moon_set = Mid(z200, y + 10, 5)
        End While
        sr2.Close()

    ' Tomorrow in UTC is requested; only the date part is used below, so the time written into
    ' sdummy does not affect fordatjpl.
    SerialD = DateTime.UtcNow
    SerialE = DateAdd("d", 1.0, SerialD)
    sdummy = Format(SerialE, "yyyy-MM-dd hh:mm")
    sdummy2 = FormatDateTime(SerialE, DateFormat.ShortTime)
    Mid(sdummy, 12, 5) = sdummy2
    fordatjpl = Mid(sdummy, 1, 4) + "-" + Mid(sdummy, 6, 2) + "-" + Mid(sdummy, 9, 2)
        ' The response is saved per observatory and date, and DownloadFile replaces an existing
        ' file of that name; no dialog is shown and 50000 ms is the connection timeout.
        ordner = RTrim(ordner3) + "JPL2_" + s_obsactiv + "_" + fordatjpl + ".txt"
        Dim Uri1 As New System.Uri("https://ssd-api.jpl.nasa.gov/sbwobs.api?mpc-code=" + s_obsactiv + "&obs-time=" + fordatjpl + "&vmag-min=10.0&vmag-max=16.0&elev-min=20&sb-group=neo&sb-kind=a&maxoutput=10&output-sort=name&optical=true")
        Try
            My.Computer.Network.DownloadFile(Uri1, ordner, "", "", False, 50000, True) ' 50sec
        Catch ex As Exception
            ' Exiting here skips all JSON parsing, so the values from the local files remain and
            ' neverdark stays True.
            MessageBox.Show("Error while loading astronomical data from JPL!")
            fehler = 5
            Exit Sub
        End Try
        ' The file goes into the shared array a2 from index 1, one line per element, and is then
        ' joined into zvar without line breaks so keys can be found anywhere in the response.
        d = 0
        Dim fstream3 As New System.IO.FileStream(ordner, IO.FileMode.Open)
        Dim sr3 As New IO.StreamReader(fstream3)
        While sr3.Peek <> -1
            z111 = sr3.ReadLine()
            d = d + 1
            a2(d) = z111
        End While
    sr3.Close()
    zvar = ""
    For d1 = 1.0 To d
        zvar = zvar + a2(d1)
    Next
    ' The object count is the text between the shown_objects key and the next closing brace,
    ' converted with Val into numjpl.
    y1 = InStr(zvar, "shown_objects", CompareMethod.Binary)
    If y1 > 0 Then
        y2 = InStr(y1, zvar, "}", CompareMethod.Binary)
        sdummy = Mid(zvar, y1 + 16, y2 - y1 - 17)
        numjpl = Val(sdummy)
        End If
        ' When this phrase is present, none of the twilight keys below are parsed and the values
        ' from the local files remain.
        y1 = InStr(zvar, "Never gets dark", CompareMethod.Binary)
    If y1 > 0 Then
        neverdark = True
    Else
        neverdark = False
    End If
        If neverdark = False Then
            ' Keys are searched with their closing quote, so moon_set does not match
            ' moon_set_phase. Timestamps are 16 characters yyyy-MM-dd HH:mm at key length plus 3,
            ' and each passes through JPLcheck2, which leaves the local text in sdummy and its
            ' DateTime in SerialE.
            y1 = InStr(zvar, "sun_set" + Chr(34), CompareMethod.Binary)
            If y1 > 0 Then
                sdummy = Mid(zvar, y1 + 10, 16)
                Call JPLcheck2()
                sun_set = sdummy
            End If
            ' End_civil
            y1 = InStr(zvar, "end_civil" + Chr(34), CompareMethod.Binary)
            If y1 > 0 Then
                sdummy = Mid(zvar, y1 + 12, 16)
                Call JPLcheck2()
                end_civil = sdummy
            end_civ = SerialE  ' immer Ortszeit
            End If
            ' End_Nautical
            y1 = InStr(zvar, "end_nautical" + Chr(34), CompareMethod.Binary)
            If y1 > 0 Then
                sdummy = Mid(zvar, y1 + 15, 16)
                Call JPLcheck2()
                end_nautical = sdummy
            end_nau = SerialE
        End If
        ' End_Astronomical
        y1 = InStr(zvar, "end_astronomical" + Chr(34), CompareMethod.Binary)
            If y1 > 0 Then
                sdummy = Mid(zvar, y1 + 19, 16)
                Call JPLcheck2()
                end_astronomical = sdummy
            End If
            ' begin_Astronomical
            y1 = InStr(zvar, "begin_astronomical" + Chr(34), CompareMethod.Binary)
            If y1 > 0 Then
                sdummy = Mid(zvar, y1 + 21, 16)
                Call JPLcheck2()
                begin_astronomical = sdummy
            End If
            ' Begin_Nautical
            y1 = InStr(zvar, "begin_nautical" + Chr(34), CompareMethod.Binary)
            If y1 > 0 Then
                sdummy = Mid(zvar, y1 + 17, 16)
                Call JPLcheck2()
                begin_nautical = sdummy
            begin_nau = SerialE
            End If
            ' Begin_Civil
            y1 = InStr(zvar, "begin_civil" + Chr(34), CompareMethod.Binary)
            If y1 > 0 Then
                sdummy = Mid(zvar, y1 + 14, 16)
                Call JPLcheck2()
                begin_civil = sdummy
                begin_civ = SerialE
            End If

        y1 = InStr(zvar, "sun_rise" + Chr(34), CompareMethod.Binary)
            If y1 > 0 Then
                sdummy = Mid(zvar, y1 + 11, 16)
                Call JPLcheck2()
                sun_rise = sdummy
            End If
            ' sun_transit
            y1 = InStr(zvar, "transit" + Chr(34), CompareMethod.Binary)
            If y1 > 0 Then
                sdummy = Mid(zvar, y1 + 10, 16)
                Call JPLcheck2()
                sun_transit = sdummy
            End If
            ' moon_set_phase
            y1 = InStr(zvar, "moon_set_phase" + Chr(34), CompareMethod.Binary)
            ' A phase is either the unquoted JSON null right after the colon, or a quoted value
            ' whose first four characters are read one position later; null is stored with a
            ' trailing space.
            If y1 > 0 Then
                sdummy = Mid(zvar, y1 + 16, 4)
            If sdummy = "null" Then
                moon_set_phase = "null "
            Else
                sdummy = Mid(zvar, y1 + 17, 4)
                moon_set_phase = sdummy
                End If
            End If
            y1 = InStr(zvar, "moon_set" + Chr(34), CompareMethod.Binary)
            If y1 > 0 Then
                sdummy = Mid(zvar, y1 + 11, 4)
                ' When the value starts with next, it is kept verbatim as 19 characters and gets
                ' no time conversion.
                If sdummy = "next" Then
                sdummy = Mid(zvar, y1 + 11, 19) ' nextday
                moon_set = sdummy
                Else
                    sdummy = Mid(zvar, y1 + 11, 16)
                    Call JPLcheck2()
                    moon_set = sdummy
                End If
            End If
            y1 = InStr(zvar, "moon_rise_phase" + Chr(34), CompareMethod.Binary)
            If y1 > 0 Then
                sdummy = Mid(zvar, y1 + 17, 4)
                If sdummy = "null" Then
                    moon_rise_phase = "null "
                Else
                    sdummy = Mid(zvar, y1 + 18, 4)
                    moon_rise_phase = sdummy
            End If
            End If
            y1 = InStr(zvar, "moon_rise" + Chr(34), CompareMethod.Binary)
            If y1 > 0 Then
                sdummy = Mid(zvar, y1 + 12, 4)
                If sdummy = "next" Then
                sdummy = Mid(zvar, y1 + 12, 19)       ' nextday
                moon_rise = sdummy
                Else
                    sdummy = Mid(zvar, y1 + 12, 16)
                    Call JPLcheck2()
                    moon_rise = sdummy
                End If
            End If
            y1 = InStr(zvar, "mid_dark" + Chr(34), CompareMethod.Binary)
            If y1 > 0 Then
                sdummy = Mid(zvar, y1 + 11, 16)
                Call JPLcheck2()
                mid_dark = sdummy
            End If
            y1 = InStr(zvar, "dark_time" + Chr(34), CompareMethod.Binary)
            If y1 > 0 Then
                ' dark_time is copied as its first five characters without the offset conversion.
                sdummy = Mid(zvar, y1 + 12, 5)
            dark_timeast = sdummy
            End If
        ' DateDiff gives end minus begin in minutes, and the sign is flipped. Example: end_nau
        ' 22:10 and begin_nau 04:40 next morning give -390, negated to 390, so d2 is 6.5, d4 is 6
        ' hours and d3 30 minutes, producing 06:30.
        sdummy = DateDiff(DateInterval.Minute, begin_nau, end_nau)
        d1 = Val(sdummy) * -1
        d2 = d1 / 60
        d3 = d1 Mod 60
        d4 = Math.Floor(d2)
        d5 = d3
        If d4 < 10 Then
            sdummy2 = "0" + Trim(Str(d4))
        Else
            sdummy2 = Trim(Str(d4))
        End If
        If d5 < 10 Then
            sdummy = "0" + Trim(Str(d5))
        Else
            sdummy = Trim(Str(d5))
        End If
        dark_timenau = sdummy2 + ":" + sdummy

        ' Same arithmetic for the civil twilight bounds, giving dark_timeciv.
        sdummy = DateDiff(DateInterval.Minute, begin_civ, end_civ)
        d1 = Val(sdummy) * -1
        d2 = d1 / 60
        d3 = d1 Mod 60
        d4 = Math.Floor(d2)
        d5 = d3
        If d4 < 10 Then
            sdummy2 = "0" + Trim(Str(d4))
        Else
            sdummy2 = Trim(Str(d4))
        End If
        If d5 < 10 Then
            sdummy = "0" + Trim(Str(d5))
        Else
            sdummy = Trim(Str(d5))
        End If
        dark_timeciv = sdummy2 + ":" + sdummy
        End If
    End Sub

    ''' <summary>
    ''' Parses sdummy with the invariant culture and adds offsetn hours; crossing midnight rolls the
    ''' date, e.g. 23:30 with +2 becomes 01:30 the next day. The hh format gives a 12-hour clock, so
    ''' the time part is then overwritten by the culture's short time, at most five characters from
    ''' position 12.
    ''' </summary>
    Private Sub JPLcheck2()
        SerialD = DateTime.ParseExact(sdummy, "yyyy-MM-dd HH:mm", System.Globalization.CultureInfo.InvariantCulture)
        SerialE = DateAdd("h", offsetn, SerialD)
    sdummy = Format(SerialE, "yyyy-MM-dd hh:mm")
    sdummy2 = FormatDateTime(SerialE, DateFormat.ShortTime)
    Mid(sdummy, 12, 5) = sdummy2
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposes the component container, and the Finally makes sure the base form is disposed
        ' even if that throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
