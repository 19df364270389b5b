Imports System.Data.OleDb
Imports System.Math
Imports System.Linq
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class RaceResults
    Inherits System.Windows.Forms.Form

    Private Sub Sp1RadioButton_CheckedChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Sp1RadioButton.CheckedChanged
        If Sp1RadioButton.Checked Then
            ' Unions are added before federations, so the combo box always lists all union names
            ' first.
            Dim UnionRows = From UnionInfo In DataSet1.UnionInfo _
                          Select UnionInfo

            Dim FedRows = From federations In DataSet1.Federations _
                          Select federations

            OrganisationComboBox.Items.Clear()
            For Each unionrow In UnionRows
                OrganisationComboBox.Items.Add(unionrow.UnionName)
            Next
            For Each fedrow In FedRows
                OrganisationComboBox.Items.Add(fedrow.FedName)
            Next
            Label7.Visible = False
            SpNameTextBox.Clear()
            SpNameTextBox.Visible = False
            ' A custom special name is prefilled while the box is still hidden. It becomes visible
            ' only after an organisation is picked in OrganisationComboBox_DropDownClosed.
            If Not Sp1RadioButton.Text = "Special 1" Then SpNameTextBox.Text = Sp1RadioButton.Text
        End If
    End Sub

    Private Sub Sp2RadioButton_CheckedChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Sp2RadioButton.CheckedChanged
        If Sp2RadioButton.Checked Then
            Dim UnionRows = From UnionInfo In DataSet1.UnionInfo _
                          Select UnionInfo

            Dim FedRows = From federations In DataSet1.Federations _
                          Select federations

            OrganisationComboBox.Items.Clear()
            For Each unionrow In UnionRows
                OrganisationComboBox.Items.Add(unionrow.UnionName)
            Next
            For Each fedrow In FedRows
                OrganisationComboBox.Items.Add(fedrow.FedName)
            Next
            Label7.Visible = False
            SpNameTextBox.Clear()
            SpNameTextBox.Visible = False
            If Not Sp2RadioButton.Text = "Special 2" Then SpNameTextBox.Text = Sp2RadioButton.Text
        End If
    End Sub

    Private Sub Sp3RadioButton_CheckedChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Sp3RadioButton.CheckedChanged
        If Sp3RadioButton.Checked Then
            Dim UnionRows = From UnionInfo In DataSet1.UnionInfo _
                          Select UnionInfo

            Dim FedRows = From federations In DataSet1.Federations _
                          Select federations

            OrganisationComboBox.Items.Clear()
            For Each unionrow In UnionRows
                OrganisationComboBox.Items.Add(unionrow.UnionName)
            Next
            For Each fedrow In FedRows
                OrganisationComboBox.Items.Add(fedrow.FedName)
            Next
            Label7.Visible = False
            SpNameTextBox.Clear()
            SpNameTextBox.Visible = False
            If Not Sp3RadioButton.Text = "Special 3" Then SpNameTextBox.Text = Sp3RadioButton.Text
        End If
    End Sub

    Private Sub Sp4RadioButton_CheckedChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Sp4RadioButton.CheckedChanged
        If Sp4RadioButton.Checked Then
            Dim UnionRows = From UnionInfo In DataSet1.UnionInfo _
                          Select UnionInfo

            Dim FedRows = From federations In DataSet1.Federations _
                          Select federations

            OrganisationComboBox.Items.Clear()
            For Each unionrow In UnionRows
                OrganisationComboBox.Items.Add(unionrow.UnionName)
            Next
            For Each fedrow In FedRows
                OrganisationComboBox.Items.Add(fedrow.FedName)
            Next
            Label7.Visible = False
            SpNameTextBox.Clear()
            SpNameTextBox.Visible = False
            If Not Sp4RadioButton.Text = "Special 4" Then SpNameTextBox.Text = Sp4RadioButton.Text
        End If
    End Sub

    Private Sub ClubSpRadioButton_CheckedChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ClubSpRadioButton.CheckedChanged
        If ClubSpRadioButton.Checked Then
            ' Club specials list clubs only, with no unions or federations.
            Dim ClubRows = From clubs In DataSet1.Clubs _
                          Select clubs

            OrganisationComboBox.Items.Clear()
            For Each clubrow In ClubRows
                OrganisationComboBox.Items.Add(clubrow.ClubName)
            Next

            Label7.Visible = False
            SpNameTextBox.Clear()
            SpNameTextBox.Visible = False
        End If
    End Sub

    Private Sub OrganisationComboBox_DropDownClosed(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles OrganisationComboBox.DropDownClosed, OrganisationComboBox.TextChanged
        ' Closing the list with nothing selected leaves the name box visibility as it was.
        If OrganisationComboBox.Text = vbNullString Then
            Exit Sub
        End If
        If Sp1RadioButton.Checked Or _
           Sp2RadioButton.Checked Or _
           Sp3RadioButton.Checked Or _
           Sp4RadioButton.Checked Or _
           ClubSpRadioButton.Checked Then
            Label7.Visible = True
            SpNameTextBox.Visible = True
        Else
            If Not Label7.Visible = True Then
                SpNameTextBox.Visible = False
            End If
        End If
    End Sub

    Private Sub HiddenRaceNameTextBox_TextChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles HiddenRaceNameTextBox.TextChanged

        ' Unchecking raises each CheckedChanged handler with Checked False. The federation handler
        ' then clears NoBoardLoftsCheckBox and PlacesToPrintTextBox.
        UnionRadioButton.Checked = False
        ClubRadioButton.Checked = False
        FedRadioButton.Checked = False
        CombineRadioButton.Checked = False
        LeagueRadioButton.Checked = False
        Sp1RadioButton.Checked = False
        Sp2RadioButton.Checked = False
        Sp3RadioButton.Checked = False
        Sp4RadioButton.Checked = False
        ClubSpRadioButton.Checked = False
        Label7.Visible = False
        SpNameTextBox.Clear()
        SpNameTextBox.Visible = False
        OrganisationComboBox.Items.Clear()

        Dim RaceProgramRows = From raceprogram In DataSet1.RaceProgram _
                              Where raceprogram.RaceName = HiddenRaceNameTextBox.Text _
                              Select raceprogram

        ' Labels are reset first so that names from the previously selected race do not linger
        ' when the new race leaves a slot empty.
        Sp1RadioButton.Text = "Special 1"
        Sp2RadioButton.Text = "Special 2"
        Sp3RadioButton.Text = "Special 3"
        Sp4RadioButton.Text = "Special 4"
        ' First throws InvalidOperationException when no RaceProgram row matches the race name. In
        ' VB an empty string equals vbNullString, so an empty S1 also keeps the default label.
        If Not RaceProgramRows.First.S1 = vbNullString Then Sp1RadioButton.Text = RaceProgramRows.First.S1
        If Not RaceProgramRows.First.S2 = vbNullString Then Sp2RadioButton.Text = RaceProgramRows.First.S2
        If Not RaceProgramRows.First.S3 = vbNullString Then Sp3RadioButton.Text = RaceProgramRows.First.S3
        If Not RaceProgramRows.First.S4 = vbNullString Then Sp4RadioButton.Text = RaceProgramRows.First.S4
    End Sub

    Public Function GetSunRise(ByVal SelDate As Date) As String

        Dim SunRise As String

        ' 90.8333 degrees is 90 degrees 50 minutes of arc.
        Dim zenith As Double = 90.83333333333333
        Dim to_rad As Double = (Math.PI / 180) '0.017453292519943295
        Dim to_deg As Double = (180 / Math.PI) '57.29577951308232
        Dim n As Integer = SelDate.DayOfYear

        'Convert the longitude to an hour value and calculate an approximate time
        Dim lng_hour As Decimal = DarkHoursLocationLong / 15
        ' Example: day 100 at longitude 30 gives lng_hour = 2, so approxT = 100 + (6 - 2) / 24,
        ' about 100.167. The 6 is the rising estimate; GetSunSet uses 18.
        Dim approxT As Decimal = n + ((6 - lng_hour) / 24)
        Dim tr As Double

        'From here, we enter the "official" calculation
        'approximate time as Double
        tr = approxT

        'calculate the sun's mean anomaly
        Dim M As Double = (0.9856 * tr) - 3.289

        'Calculate the sun's true longitude
        Dim L As Double
        Dim LQuadrant As Double
        Dim RAQuadrant As Double

        L = M + (1.916 * Math.Sin(M * to_rad)) + (0.02 * Math.Sin(2 * M * to_rad)) + 282.634
        'NOTE: the value for L must be in the range 0 - 360

        'adjust L into the range 0 - 360
        If L > 360 Then
            ' M stays below about 358, so L never exceeds 720 and one subtraction of 360 is
            ' enough.
            L = L - 360
        ElseIf L < 0 Then
            L = L + 360
        End If

        'calculate the suns Right Ascension
        Dim RA As Double
        ' Atan returns -90..90 degrees, so only the negative branch below can apply to RA here.
        RA = to_deg * Math.Atan(0.91764 * Math.Tan(L * to_rad))
        'NOTE: The value for RA must be in the range 0 - 360.

        If RA > 360 Then
            RA = RA - 360
        ElseIf RA < 0 Then
            RA = RA + 360
        End If

        'Some adjustments
        'Quadrant of L
        LQuadrant = Math.Floor(L / (90)) * 90
        'Quadrant of RA
        RAQuadrant = Math.Floor(RA / (90)) * 90
        ' Atan loses the quadrant, so RA is moved into the same 90 degree quadrant as L. Example:
        ' L = 200 gives Atan of about 18.46, LQuadrant = 180 and RAQuadrant = 0, so RA becomes about 198.46.
        RA = RA + (LQuadrant - RAQuadrant)

        'convert right ascension into hours
        RA = RA / 15

        'Calculate the sun's declination
        Dim sinDeclination As Double
        Dim cosDeclination As Double
        sinDeclination = 0.39782 * Math.Sin(L * to_rad)
        cosDeclination = Math.Cos(Math.Asin(sinDeclination))

        'Calculate hour angle (H)
        Dim cosH As Double
        Dim H As Double
        ' When the sun stays above or below the horizon all day at this latitude, cosH falls
        ' outside -1..1 and Math.Acos returns NaN. The NaN then carries through to hrs, and the
        ' conversion to Integer throws OverflowException. Sunrise takes the hour angle as 360
        ' minus the acos result, while GetSunSet uses the acos result directly.
        cosH = (Math.Cos(zenith * to_rad) - (sinDeclination * Math.Sin(DarkHoursLocationLat * to_rad))) / _
               (cosDeclination * Math.Cos(DarkHoursLocationLat * to_rad))

        'Finish calculating H
        H = 360 - to_deg * Math.Acos(cosH)
        H = H / 15

        'Calculate the local mean time of sunset / sunrise (T)
        Dim T As Double
        T = H + RA - (0.06571 * tr) - 6.622

        'Adjust back to UTC
        Dim UT As Double
        ' Subtracting lng_hour treats east longitudes as positive.
        UT = T - lng_hour

        'clock adjust
        Dim LT As Double
        LT = UT + UTCadjustment

        'constrain value within range 0 - 23.99
        If LT > 24 Then
            ' A single wrap is only correct while UTCadjustment keeps LT within -24..48.
            LT = LT - 24
        ElseIf LT < 0 Then
            LT = LT + 24
        End If

        'convert back to time
        Dim hrs As Integer
        Dim mins As Integer
        Dim dlh As Double

        hrs = Math.Floor(LT)
        dlh = LT - hrs

        ' CInt rounds to the nearest minute, so 59.7 minutes becomes 60. TimeSerial then carries
        ' that into the next hour, e.g. hrs 6 with 60 minutes gives 07:00.
        mins = CInt(dlh * 60)
        SunRise = TimeSerial(hrs, mins, 0)

        ' The time is returned as a string in the current culture's format. SetOverNightDetail
        ' parses it back with TimeValue, so both steps must run under the same culture settings.
        Return SunRise

    End Function

    Public Function GetSunSet(ByVal SelDate As Date) As String

        Dim Sunset As String

        Dim zenith As Double = 90.83333333333333
        Dim to_rad As Double = (Math.PI / 180) '0.017453292519943295
        Dim to_deg As Double = (180 / Math.PI) '57.29577951308232
        Dim n As Integer = SelDate.DayOfYear

        'Convert the longitude to an hour value and calculate an approximate time
        Dim lng_hour As Decimal = DarkHoursLocationLong / 15
        ' Uses 18 rather than GetSunRise's 6 as the approximate local hour of setting. Example:
        ' day 100 at longitude 30 gives 100 + 16 / 24, about 100.667.
        Dim approxT As Decimal = n + ((18 - lng_hour) / 24)
        Dim tr As Double

        'From here, we enter the "official" calculation
        'approximate time as Double
        tr = approxT

        'calculate the sun's mean anomaly
        Dim M As Double = (0.9856 * tr) - 3.289

        'Calculate the sun's true longitude
        Dim L As Double
        Dim LQuadrant As Double
        Dim RAQuadrant As Double

        L = M + (1.916 * Math.Sin(M * to_rad)) + (0.02 * Math.Sin(2 * M * to_rad)) + 282.634

        'adjust L into the range 0 - 360
        If L > 360 Then
            L = L - 360
        ElseIf (L < 0) Then
            L = L + 360
        End If

        'calculate the suns Right Ascension
        Dim RA As Double
        RA = to_deg * Math.Atan(0.91764 * Math.Tan(L * to_rad))

        If RA > 360 Then
            RA = RA - 360
        ElseIf RA < 0 Then
            RA = RA + 360
        End If

        'Some adjustments
        'Quadrant of L
        LQuadrant = Math.Floor(L / (90)) * 90
        'Quadrant of RA
        RAQuadrant = Math.Floor(RA / (90)) * 90
        RA = RA + (LQuadrant - RAQuadrant)

        'convert right ascension into hours
        RA = RA / 15

        'Calculate the sun's declination
        Dim sinDeclination As Double
        Dim cosDeclination As Double
        sinDeclination = 0.39782 * Math.Sin(L * to_rad)
        cosDeclination = Math.Cos(Math.Asin(sinDeclination))

        'Calculate hour angle (H)
        Dim cosH As Double
        Dim H As Double
        ' As in GetSunRise, a cosH outside -1..1 gives NaN here, and the Integer conversion of hrs
        ' throws.
        cosH = (Math.Cos(zenith * to_rad) - (sinDeclination * Math.Sin(DarkHoursLocationLat * to_rad))) / _
               (cosDeclination * Math.Cos(DarkHoursLocationLat * to_rad))

        'Finish calculating H
        H = to_deg * Math.Acos(cosH)
        H = H / 15

        'Calculate the local mean time of sunset / sunrise (T)
        Dim T As Double
        T = H + RA - (0.06571 * tr) - 6.622

        'Adjust back to UTC
        Dim UT As Double
        UT = T - lng_hour

        'clock adjust
        Dim LT As Double
        LT = UT + UTCadjustment

        'constrain value within range 0 - 23.99
        If LT > 24 Then
            LT = LT - 24
        ElseIf LT < 0 Then
            LT = LT + 24
        End If

        'convert back to time
        Dim hrs As Integer
        Dim mins As Integer
        Dim dlh As Double

        hrs = Math.Floor(LT)
        dlh = LT - hrs

        mins = CInt(dlh * 60)
        Sunset = TimeSerial(hrs, mins, 0)

        Return Sunset

    End Function

    Public Function SetOverNightDetail(ByVal RaceDate As Date)
        Dim Day2CloseTimeS, Day3OpenTimeS As String
        Dim LoftCloseTime, LoftOpenTime As Date
        Dim DarkHoursDay2, DarkHoursDay3 As Long
        Dim sDay2CalcTime As String
        ' The CStr and DateValue round trip drops any time of day from RaceDate before whole days
        ' are added.
        Dim BirdNextDay1Date = DateAdd(DateInterval.Day, 1, DateValue(CStr(RaceDate)))  'next day
        Dim BirdNextDay2Date = DateAdd(DateInterval.Day, 2, DateValue(CStr(RaceDate)))  'day after next
        Dim Day1SunSetTime = GetSunSet(RaceDate)
        Dim Day2SunRiseTime = GetSunRise(BirdNextDay1Date)    'sunrise of the next day
        'close loft at sunset of the race day
        Day2CloseTimeS = DateValue(CStr(RaceDate)) & " " & TimeValue(Day1SunSetTime)
        'open loft at sunrise of the next day
        Day3OpenTimeS = DateValue(CStr(BirdNextDay1Date)) & " " & TimeValue(Day2SunRiseTime)

        ' Example: sunset 18:00, sunrise 06:00, and 30 minutes for both settings. The loft closes
        ' at 18:30 and opens at 05:30, which gives 660 dark minutes.
        LoftCloseTime = DateAdd("n", MinutesAfterSunset, Day2CloseTimeS)

        LoftOpenTime = DateAdd("n", -(MinutesBeforeSunrise), Day3OpenTimeS)

        'OPEN - CLOSE = DARK HOURS MINUTES
        DarkHoursDay2 = DateDiff("n", LoftCloseTime, LoftOpenTime)

        ' TimeSerial carries the minutes into hours, so 660 becomes 11:00. The result is a Date
        ' whose date part is the race day and whose time part holds the duration.
        sDay2CalcTime = DateValue(CStr(RaceDate)) & " " & _
                        TimeValue(TimeSerial(0, DarkHoursDay2, 0))

        Day1CloseTime = LoftCloseTime
        Day2OpenTime = LoftOpenTime
        Day2DarkHours = CDate(sDay2CalcTime)  'Day 2 Dark Hours

        'take into account the SS and SR from Day2 to Day3 for Dark hours
        Dim Day2SunSetTime = GetSunSet(BirdNextDay1Date)
        Dim Day3SunRiseTime = GetSunRise(BirdNextDay2Date)   'sunrise of the day after next
        'close loft at sunset of the next day
        Day2CloseTimeS = DateValue(CStr(BirdNextDay1Date)) & " " & TimeValue(Day2SunSetTime)
        'open loft at sunrise of the day after next
        Day3OpenTimeS = DateValue(CStr(BirdNextDay2Date)) & " " & TimeValue(Day3SunRiseTime)

        LoftCloseTime = DateAdd("n", MinutesAfterSunset, Day2CloseTimeS)

        LoftOpenTime = DateAdd("n", -(MinutesBeforeSunrise), Day3OpenTimeS)

        'OPEN - CLOSE = DARK HOURS MINUTES, added to the Day 2 dark minutes
        DarkHoursDay3 = DateDiff("n", LoftCloseTime, LoftOpenTime) + DarkHoursDay2

        Day2CloseTime = LoftCloseTime
        Day3OpenTime = LoftOpenTime
        ' The total is cumulative over both nights. The minutes are added to the next day's date,
        ' so from 1440 minutes upward the whole days carry into the date: 25 hours is stored as
        ' 01:00 on the day after.
        Day3DarkHours = DateAdd(DateInterval.Minute, DarkHoursDay3, DateValue(CStr(BirdNextDay1Date)))
        ' Results are passed back only through the six Day fields. The return value is always
        ' Nothing.
        Return Nothing

    End Function

    Private Sub FedRadioButton_CheckedChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FedRadioButton.CheckedChanged

        If FedRadioButton.Checked Then
            Dim FedRows = From federations In DataSet1.Federations _
                                  Select federations

            OrganisationComboBox.Items.Clear()
            For Each fedrow In FedRows
                OrganisationComboBox.Items.Add(fedrow.FedName)
            Next

            NoBoardLoftsCheckBox.Visible = True
            Label7.Visible = False
            SpNameTextBox.Clear()
            SpNameTextBox.Visible = False

        End If
        ' This also runs when another race option is chosen. Clearing the check box raises its
        ' handler, which resets NoBoardLofts to False.
        If Not FedRadioButton.Checked Then
            NoBoardLoftsCheckBox.Checked = False
            PlacesToPrintTextBox.Clear()
            NoBoardLoftsCheckBox.Visible = False
        End If
    End Sub


    Private Sub NoBoardLoftsCheckBox_CheckedChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles NoBoardLoftsCheckBox.CheckedChanged
        ' Both the places count and NoBoardLofts are set only when the union or federation option
        ' is checked. Otherwise checking the box changes neither.
        If NoBoardLoftsCheckBox.Checked Then
            If UnionRadioButton.Checked Then
                PlacesToPrintTextBox.Text = "200"
                NoBoardLofts = True
            ElseIf FedRadioButton.Checked Then
                PlacesToPrintTextBox.Text = "50"
                NoBoardLofts = True
            End If

        ElseIf Not NoBoardLoftsCheckBox.Checked Then
            PlacesToPrintTextBox.Clear()
            NoBoardLofts = False
        End If

    End Sub

    Public Sub CreateSanpoXMLfile()

        Dim SanpoRows As EnumerableRowCollection(Of DataSet1.SanpoDataRow) = From sanpodata In DataSet1.SanpoData _
                                       Select sanpodata


        Dim XmlSettings As New XmlWriterSettings
        XmlSettings.Indent = True    'this tells XmlWriter to indent child nodes.


        ' The folder under My Documents must already exist, or XmlWriter.Create throws. A file
        ' with the same race name is overwritten, and an empty selection gives a file named
        ' ".xml".
        Using writer As XmlWriter = XmlWriter.Create(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\SANPO RaceFiles\" & Me.RaceNameListBox.Text & ".xml", XmlSettings)
            writer.WriteStartDocument()

            writer.WriteStartElement("file")
            For Each SanpoData In SanpoRows
                writer.WriteStartElement("item")
                writer.WriteElementString("RECID", SanpoData.RECID)
                writer.WriteElementString("POSC", SanpoData.POSC)
                writer.WriteElementString("POSO", SanpoData.POSO)
                writer.WriteElementString("POSD", SanpoData.POSD)
                writer.WriteElementString("LOFTNO", SanpoData.LOFTNO)
                writer.WriteElementString("NAME", SanpoData.NAME)
                writer.WriteElementString("CLUBABBR", SanpoData.CLUBABBR)
                writer.WriteElementString("DIVCODE", SanpoData.DIVISIE)
                writer.WriteElementString("DISTANCE", SanpoData.DISTANCE)
                writer.WriteElementString("CLOCKTIME", SanpoData.CLOCKTIME.ToString("T", Globalization.CultureInfo.InvariantCulture))
                ' The invariant culture keeps the layout fixed whatever the machine's culture:
                ' "/" as the date separator, and "T" as HH:mm:ss.
                writer.WriteElementString("CLOCKDATE", SanpoData.CLOCKDATE.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture))
                writer.WriteElementString("MPM", SanpoData.MPM)
                writer.WriteElementString("RINGNO", SanpoData.RINGNO)
                writer.WriteElementString("RINGSECTION", SanpoData.RINGSECTION)
                writer.WriteElementString("YEAR", SanpoData.YEAR)
                writer.WriteElementString("COLOUR", SanpoData.COLOUR)
                writer.WriteElementString("SEX", SanpoData.SEX)
                writer.WriteElementString("RACECODE", SanpoData.RACECODE)
                writer.WriteEndElement()
            Next

            ' WriteEndDocument also closes the open "file" element.
            writer.WriteEndDocument()
        End Using
        MsgBox("Done, You will find the file under Your Documents\" & " Pigeon Universe files")
    End Sub
    Private Sub RaceNameListBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaceNameListBox.Click

    End Sub

End Class
