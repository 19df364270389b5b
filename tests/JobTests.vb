''' <summary>One test for each job the program offers, run as a user runs it.</summary>
Public Class JobTests

    ''' <summary>
    ''' Opening RaceResults fills each listed table of DataSet1 from the database, so each count
    ''' matches what StandardDatabase put in. That is two races, one truck race, one UnionInfo row,
    ''' three clubs, two federations, two combines, one member and two participants, plus the single
    ''' RaceResults row that AddBird adds here.
    ''' </summary>
    <Fact>
    Public Sub StartFillsEveryTable()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1500)
            Using form = OpenRaceResults()
                Dim counts = {"RaceProgram", "TruckRaceProgram", "UnionInfo", "Clubs", "Federations", "Combines", "Members", "Participants", "RaceResults"}.
                    Select(Function(t) t & "=" & form.DataSet1.Tables(t).Rows.Count)
                Assert.Equal("RaceProgram=2 TruckRaceProgram=1 UnionInfo=1 Clubs=3 Federations=2 Combines=2 Members=1 Participants=2 RaceResults=1", String.Join(" ", counts))
                ' Until a kind of result is picked, the boxes for normal results, truck results
                ' and the level stay hidden.
                Assert.False(form.GroupBox1.Visible Or form.GroupBox4.Visible Or form.GroupBox6.Visible)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub NormalAndTruckResultsShowTheirBoxes()
        Using db = StandardDatabase(), form = OpenRaceResults()
            ' Normal results show GroupBox1 and hide GroupBox6, and truck results below swap those
            ' two. GroupBox4, 2, 5 and 7 show for both.
            form.RadioButton1.Checked = True
            Assert.Equal({True, False, True, True, True, True}, {form.GroupBox1.Visible, form.GroupBox6.Visible, form.GroupBox4.Visible, form.GroupBox2.Visible, form.GroupBox5.Visible, form.GroupBox7.Visible})
            form.RadioButton2.Checked = True
            Assert.Equal({False, True, True, True, True, True}, {form.GroupBox1.Visible, form.GroupBox6.Visible, form.GroupBox4.Visible, form.GroupBox2.Visible, form.GroupBox5.Visible, form.GroupBox7.Visible})
            ' The truck race list is bound to TruckRaceProgram, which StandardDatabase gives one
            ' row.
            Assert.Equal({"Truck One"}, form.TruckRaceNameListBox.Items.Cast(Of DataRowView)().Select(Function(r) r("RaceName")))
        End Using
    End Sub

    <Fact>
    Public Sub PickingARaceResetsTheLevelAndRelabelsTheSpecials()
        Using db = StandardDatabase(), form = OpenRaceResults()
            ' Kimberley's S1 is Gold Cup, so Sp1 takes that name. Its S2 is empty, so Sp2 keeps
            ' the default label Special 2.
            Pick("Kimberley", form.UnionRadioButton, "Highveld Union")
            ' Bloemfontein is listed first although it was inserted second.
            Assert.Equal({"Bloemfontein", "Kimberley"}, form.RaceNameListBox.Items.Cast(Of DataRowView)().Select(Function(r) r("RaceName")))
            Assert.Equal({"Gold Cup", "Special 2"}, {form.Sp1RadioButton.Text, form.Sp2RadioButton.Text})
            ' Picking another race puts back the default labels, because Bloemfontein has no
            ' specials. It also unchecks the level and empties the organisation list, so the level
            ' must be chosen again for the new race.
            form.RaceNameListBox.SelectedIndex = form.RaceNameListBox.FindStringExact("Bloemfontein")
            Assert.Equal({"Special 1", "Special 2"}, {form.Sp1RadioButton.Text, form.Sp2RadioButton.Text})
            Assert.False(form.UnionRadioButton.Checked)
            Assert.Equal(0, form.OrganisationComboBox.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub EachLevelListsItsOrganisations()
        Using db = StandardDatabase(), form = OpenRaceResults()
            ' Passing no organisation only selects the race and the level, leaving the combo box
            ' as that level filled it.
            Dim listed = Function(level As RadioButton) String.Join(",", Pick("Kimberley", level, Nothing).OrganisationComboBox.Items.Cast(Of String)())
            Assert.Equal("Highveld Union", listed(form.UnionRadioButton))
            Assert.Equal("Eagles,Hawks,Doves", listed(form.ClubRadioButton))
            Assert.Equal("North Fed,South Fed", listed(form.FedRadioButton))
            Assert.Equal("Section A,Section B", listed(form.CombineRadioButton))
            ' Special 3 lists the union followed by the divisions, and the club special lists the
            ' clubs. The name box stays hidden until an organisation is chosen for a special.
            Assert.Equal("Highveld Union,North Fed,South Fed", listed(form.Sp3RadioButton))
            Assert.Equal("Eagles,Hawks,Doves", listed(form.ClubSpRadioButton))
            Assert.False(form.SpNameTextBox.Visible)
            Pick("Kimberley", form.ClubSpRadioButton, "Hawks")
            Assert.True(form.SpNameTextBox.Visible)
            ' For a race special, the name box is prefilled with the race's own special name, here
            ' Kimberley's S1.
            Pick("Kimberley", form.Sp1RadioButton, "North Fed")
            Assert.True(form.SpNameTextBox.Visible)
            Assert.Equal("Gold Cup", form.SpNameTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DoNotUseSchemesClearsTheSchemeFromTheHeading()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1500)
            Dim form = OpenRaceResults()
            Pick("Kimberley", form.FedRadioButton, "North Fed")
            ' League results offer five schemes, and ticking RadioButton3 afterwards empties that
            ' list. The printed heading is then only the quoted division name, with no scheme
            ' after it.
            form.LeagueRadioButton.Checked = True
            Assert.Equal(5, form.SchemeComboBox.Items.Count)
            form.SchemeComboBox.SelectedItem = "5 Bird Sc"
            form.RadioButton3.Checked = True
            Assert.Equal(0, form.SchemeComboBox.Items.Count)
            Assert.Null(Print(form))
            Assert.Equal("'North Fed'", Formula("OrgName"))
            form.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub LoftsNotMakingTheBoardSetsPlacesAndClearsOnLeaving()
        Using db = StandardDatabase(), form = OpenRaceResults()
            ' Ticking lofts not making the board sets the places to print by level: 200 for the
            ' union and 50 for a division. Moving to another level unticks the box, and the club
            ' level also hides it and empties the places.
            Pick("Kimberley", form.UnionRadioButton, "Highveld Union")
            form.NoBoardLoftsCheckBox.Checked = True
            Assert.Equal("200", form.PlacesToPrintTextBox.Text)
            Pick("Kimberley", form.FedRadioButton, "North Fed")
            Assert.False(form.NoBoardLoftsCheckBox.Checked)
            form.NoBoardLoftsCheckBox.Checked = True
            Assert.Equal("50", form.PlacesToPrintTextBox.Text)
            form.ClubRadioButton.Checked = True
            Assert.Equal({False, False, True}, {form.NoBoardLoftsCheckBox.Checked, form.NoBoardLoftsCheckBox.Visible, form.PlacesToPrintTextBox.Text = ""})
        End Using
    End Sub

    <Fact>
    Public Sub UnionResultsOnTheBoard()
        Using db = StandardDatabase()
            ' Ranked by velocity, Jones at 1500, Smith at 1400 and Brown at 1300 take positions 1
            ' to 3.
            AddBird(db, "Smith", "Eagles", 1400)
            AddBird(db, "Jones", "Hawks", 1500)
            AddBird(db, "Brown", "Eagles", 1300)
            Using form = OpenRaceResults()
                Pick("Kimberley", form.UnionRadioButton, "Highveld Union")
                Assert.Null(Print(form))
                Assert.IsType(Of RaceResultsRprt)(Report())
                Assert.Equal("Jones 1/1, Smith 2/1, Brown 3/2", Printed())
                ' The heading formulas come from the data. BestVelocity is the winner's 1500 and
                ' ClockMayVar is UnionInfo's SecPerHour of 2. Members sums the participants' 3 and
                ' 0, and Birds sums 20 and 10 to 30, printed bare rather than quoted.
                Assert.Equal({"'Highveld Union'", "'Kimberley'", "'1500'", "'2'", "'Members: 3'", "30"},
                             {Formula("OrgName"), Formula("RaceName"), Formula("BestVelocity"), Formula("ClockMayVar"), Formula("Members"), Formula("Birds")})
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub UnionWithLoftsNotMakingTheBoard()
        Using db = StandardDatabase()
            ' Five birds are entered with two places to print. Smith at 1500 and Jones at 1400
            ' make the board, and a row with position 0 heads the rest. Smith's third-placed 1300
            ' bird is left out because Smith is already on the board. Brown's best bird, at 1200,
            ' prints at position 4, and his 1100 bird does not.
            AddBird(db, "Smith", "Eagles", 1500)
            AddBird(db, "Jones", "Hawks", 1400)
            AddBird(db, "Smith", "Eagles", 1300)
            AddBird(db, "Brown", "Doves", 1200)
            AddBird(db, "Brown", "Doves", 1100)
            Using form = OpenRaceResults()
                Pick("Kimberley", form.UnionRadioButton, "Highveld Union")
                form.NoBoardLoftsCheckBox.Checked = True
                form.PlacesToPrintTextBox.Text = "2"
                Assert.Null(Print(form))
                Assert.Equal("Smith 1/1, Jones 2/1,   LOFTS  NOT  MAKING  THE 0/1, Brown 4/1", Printed())
                ' Printing unticks the box, so the next report is a plain one unless the box is
                ' ticked again.
                Assert.False(form.NoBoardLoftsCheckBox.Checked)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DivisionResultsWithoutAndWithSchemes()
        Using db = StandardDatabase()
            ' Both birds print whatever their Fed, Brown's 1500 ahead of Smith's 1400. Members and
            ' Birds, 3 and 30, sum the two North Fed participants' rows.
            AddBird(db, "Smith", "Eagles", 1400)
            AddBird(db, "Brown", "Doves", 1500)
            Using form = OpenRaceResults()
                Pick("Kimberley", form.FedRadioButton, "North Fed")
                Assert.Null(Print(form))
                Assert.Equal("Brown 1/1, Smith 2/1", Printed())
                Assert.Equal({"'North Fed'", "'Members: 3'", "30"}, {Formula("OrgName"), Formula("Members"), Formula("Birds")})
                ' With a scheme chosen, its name is appended to the heading in capitals, and the
                ' same rows print.
                form.LeagueRadioButton.Checked = True
                form.SchemeComboBox.SelectedItem = "10 Bird Sc"
                Assert.Null(Print(form))
                Assert.Equal("'North Fed - 10 BIRD SC'", Formula("OrgName"))
                Assert.Equal("Brown 1/1, Smith 2/1", Printed())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SectionResultsWithoutAndWithSchemes()
        Using db = StandardDatabase()
            ' Section results rank by LeagueVelocity, not Velocity: Brown's 1100 beats Smith's
            ' 1000, though Smith flew 1500 to Brown's 1400. BestVelocity is then the leader's
            ' Velocity of 1400, not the highest Velocity present.
            AddBird(db, "Smith", "Eagles", 1500, "LeagueVelocity", 1000)
            AddBird(db, "Brown", "Doves", 1400, "LeagueVelocity", 1100)
            Using form = OpenRaceResults()
                Pick("Kimberley", form.CombineRadioButton, "Section A")
                Assert.Null(Print(form))
                Assert.Equal("Brown 1/1, Smith 2/1", Printed())
                Assert.Equal({"'Section A'", "'1400'"}, {Formula("OrgName"), Formula("BestVelocity")})
                form.LeagueRadioButton.Checked = True
                ' JUNIORS is appended to the heading as the scheme name, and the ranking stays the
                ' same.
                form.SchemeComboBox.SelectedItem = "JUNIORS"
                Assert.Null(Print(form))
                Assert.Equal("'Section A - JUNIORS'", Formula("OrgName"))
                Assert.Equal("Brown 1/1, Smith 2/1", Printed())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SchemeResultsOfTheUnion()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1400)
            ' Jones's bird has variation YB rather than SB, yet the 20 Bird Sc scheme still lists
            ' it, first at 1500 ahead of Smith's 1400.
            AddBird(db, "Jones", "Hawks", 1500, "Variation", "YB")
            Using form = OpenRaceResults()
                Pick("Kimberley", form.UnionRadioButton, "Highveld Union")
                form.LeagueRadioButton.Checked = True
                form.SchemeComboBox.SelectedItem = "20 Bird Sc"
                Assert.Null(Print(form))
                Assert.Equal("'Highveld Union - 20 BIRD SC'", Formula("OrgName"))
                Assert.Equal("Jones,Smith", Lofts())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SpecialsRankByTheirValue()
        Using db = StandardDatabase()
            ' Each special ranks birds by its own column, highest first. Special1 puts Jones's 8
            ' over Smith's 5, Special2 puts 3 over 1, Special3 puts Smith's 7 over 4, Special4
            ' puts Jones's 6 over 2, and ClubSpecial puts Smith's 9 over 1. Brown's zeros keep him
            ' off each list, and MemBird prints empty.
            AddBird(db, "Smith", "Eagles", 1500, "Special1", 5, "Special2", 1, "Special3", 7, "Special4", 2, "ClubSpecial", 9)
            AddBird(db, "Jones", "Hawks", 1400, "Special1", 8, "Special2", 3, "Special3", 4, "Special4", 6, "ClubSpecial", 1)
            AddBird(db, "Brown", "Doves", 1300)
            Using form = OpenRaceResults()
                Dim ranked = Function(special As RadioButton, organisation As String) As String
                                 Pick("Kimberley", special, organisation)
                                 ' The typed special name goes into the heading in capitals, with
                                 ' the organisation in brackets after it.
                                 form.SpNameTextBox.Text = "Cup"
                                 Assert.Null(Print(form))
                                 Assert.Equal("'CUP (" & organisation & ")'", Formula("OrgName"))
                                 Return Printed()
                             End Function
                ' Both birds print whichever organisation is picked, including South Fed for
                ' Special 3 and Hawks for the club special.
                Assert.Equal("Jones 1/, Smith 2/", ranked(form.Sp1RadioButton, "Highveld Union"))
                Assert.Equal("Jones 1/, Smith 2/", ranked(form.Sp2RadioButton, "North Fed"))
                Assert.Equal("Smith 1/, Jones 2/", ranked(form.Sp3RadioButton, "South Fed"))
                Assert.Equal("Jones 1/, Smith 2/", ranked(form.Sp4RadioButton, "Highveld Union"))
                Assert.Equal("Smith 1/, Jones 2/", ranked(form.ClubSpRadioButton, "Hawks"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ClubResults()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1400)
            AddBird(db, "Green", "Eagles", 1500)
            Using form = OpenRaceResults()
                ' Club results use ClubRaceResultRprt and head the report with the club's full
                ' name from Clubs. Unlike the union report, they quote Birds with a prefix.
                Pick("Kimberley", form.ClubRadioButton, "Eagles")
                Assert.Null(Print(form))
                Assert.IsType(Of ClubRaceResultRprt)(Report())
                Assert.Equal({"'Eagles Racing Club'", "'1500'", "'Members: 3'", "'Birds: 20'"}, {Formula("OrgName"), Formula("BestVelocity"), Formula("Members"), Formula("Birds")})
                Assert.Equal("Green,Smith", Lofts())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ClubChecklistWithTheOvernightTimes()
        Using db = StandardDatabase()
            ' NoClock has no clock time, and Early belongs to Bloemfontein a week earlier. Only
            ' the overnight formulas are checked here.
            AddBird(db, "NoClock", "Eagles", 1200, "BirdClock", DBNull.Value)
            AddBird(db, "Early", "Eagles", 1300, "RaceName", "Bloemfontein", "BirdClock", "2024-04-27 11:00:00")
            AddBird(db, "Smith", "Eagles", 1400)
            Using form = OpenRaceResults()
                Pick("Kimberley", form.ClubRadioButton, "Eagles")
                form.CheckListCheckBox.Checked = True
                form.PlacesToPrintTextBox.Text = "5"
                Assert.Null(Print(form))
                Assert.IsType(Of ChecklistRprt)(Report())
                Assert.Equal("'EAGLES - CHECKLIST'", Formula("OrgName"))
                ' The formulas are quoted strings, so the quotes are trimmed before the dates are
                ' read. Day one closes at sunset on the race day, 4 May, and day two opens at
                ' sunrise on 5 May. The dark hours are the gap between those two times, compared
                ' as hours and minutes.
                Dim closes = CDate(Formula("Day1CloseTime").Trim("'"c))
                Assert.Equal(#5/4/2024# + TimeValue(form.GetSunSet(#5/4/2024#)).TimeOfDay, closes)
                Dim opens = CDate(Formula("Day2OpenTime").Trim("'"c))
                Assert.Equal(#5/5/2024# + TimeValue(form.GetSunRise(#5/5/2024#)).TimeOfDay, opens)
                Assert.Equal((opens - closes).ToString("hh\:mm"), CDate(Formula("Day2DarkHours").Trim("'"c)).ToString("HH:mm"))
                ' Printing the checklist empties the places to print.
                Assert.Equal("", form.PlacesToPrintTextBox.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ClubResultsByScheme()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1400)
            Using form = OpenRaceResults()
                Pick("Kimberley", form.ClubRadioButton, "Eagles")
                form.LeagueRadioButton.Checked = True
                form.SchemeComboBox.SelectedItem = "5 Bird Sc"
                Assert.Null(Print(form))
                Assert.IsType(Of ClubRaceResultRprt)(Report())
                ' At club level the scheme name keeps its own case, 5 Bird Sc, whereas the union,
                ' division and section headings put it in capitals.
                Assert.Equal("'Eagles Racing Club - 5 Bird Sc'", Formula("OrgName"))
                Assert.Equal("Smith", Lofts())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub LandscapeReports()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1400)
            Using form = OpenRaceResults()
                Pick("Kimberley", form.FedRadioButton, "North Fed")
                ' The landscape division report takes SP1 from Kimberley's S1, Gold Cup, and falls
                ' back to Sp 2 and Sp 4 for the empty specials. It shows the FedPools1 object.
                form.LandscapeCheckBox.Checked = True
                Assert.Null(Print(form))
                Assert.IsType(Of RaceResultsRprtLandscape)(Report())
                Assert.Equal({"'Gold Cup'", "'Sp 2'", "'Sp 4'"}, {Formula("SP1"), Formula("SP2"), Formula("SP4")})
                Assert.False(Report().ReportDefinition.ReportObjects("FedPools1").ObjectFormat.EnableSuppress)
                Pick("Kimberley", form.UnionRadioButton, "Highveld Union")
                ' At union level the same report suppresses FedPools1 and Text4, and at club level
                ' the landscape report is ClubRaceResultsRprtLandscape.
                Assert.Null(Print(form))
                Assert.True(Report().ReportDefinition.ReportObjects("FedPools1").ObjectFormat.EnableSuppress)
                Assert.True(Report().ReportDefinition.ReportObjects("Text4").ObjectFormat.EnableSuppress)
                Pick("Kimberley", form.ClubRadioButton, "Eagles")
                Assert.Null(Print(form))
                Assert.IsType(Of ClubRaceResultsRprtLandscape)(Report())
                Assert.Equal({"'Eagles Racing Club'", "'Gold Cup'"}, {Formula("OrgName"), Formula("SP1")})
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TruckReportOfTheUnion()
        Using db = StandardDatabase()
            ' Brown, whose UnionName is South Fed, does not print, while Jones at 1500 and Smith
            ' at 1400 do.
            AddBird(db, "Smith", "Eagles", 1400, "Scheme", "A")
            AddBird(db, "Jones", "Hawks", 1500, "Scheme", "A")
            AddBird(db, "Brown", "Doves", 1300, "UnionName", "South Fed")
            Insert(db, "Clubs", "ClubName", "O'Neil", "ClubFullName", "O'Neil Club", "UnionName", "South Fed")
            ' Members 7 and Birds 40 come from the Participants row for the truck race whose
            ' ClubName is the union. Doves and O'Neil, the two clubs without a Participants row,
            ' are named as outstanding. O'Neil's apostrophe is doubled inside the quoted formula
            ' text.
            Insert(db, "Participants", "RaceName", "Truck One", "ClubName", "Highveld Union", "Members", 7, "Birds", 40)
            Using form = OpenRaceResults()
                form.RadioButton2.Checked = True
                form.UnionRadioButton.Checked = True
                Assert.Null(Print(form))
                ' The union's name prints in capitals in the truck heading.
                Assert.Equal("Jones 1/1, Smith 2/2", Printed())
                Assert.Equal({"'HIGHVELD UNION'", "'Truck One'", "'Members: 7'", "40", "'CLUBS OUTSTANDING:  Doves  -  O''Neil'"},
                             {Formula("OrgName"), Formula("RaceName"), Formula("Members"), Formula("Birds"), Formula("ExclClubs")})
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub MenuClosesTheForm()
        Using db = StandardDatabase()
            Dim form = OpenRaceResults()
            ' The menu button closes the shown form, which also disposes it, so the form is not
            ' wrapped in Using.
            form.Button1.PerformClick()
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub SanpoRaceFile()
        Using db = StandardDatabase()
            For Each loft In {"L7", "L8"}
                ' The two SanpoData rows differ only in loft number.
                Insert(db, "SanpoData", "RECID", "1", "POSC", "2", "POSO", "3", "POSD", "4", "LOFTNO", loft, "NAME", "Smith", "CLUBABBR", "EAG", "DIVISIE", "N", "DISTANCE", "400.5",
                       "CLOCKTIME", "2024-05-04 11:26:05", "CLOCKDATE", "2024-05-04 00:00:00", "MPM", "1500.5", "RINGNO", "R1", "RINGSECTION", "ZA", "YEAR", "2024", "COLOUR", "Blue", "SEX", "C", "RACECODE", "K1")
            Next
            Using form = OpenRaceResults()
                Pick("Kimberley", form.UnionRadioButton, Nothing)
                ' The program writes the race file under the user's Documents folder, named after
                ' the race plus .xml. Any file left by an earlier run is deleted first so it is
                ' not read back.
                Dim folder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "SANPO RaceFiles")
                IO.Directory.CreateDirectory(folder)
                Dim file = IO.Path.Combine(folder, "Kimberley.xml")
                IO.File.Delete(file)
                Dim culture = Threading.Thread.CurrentThread.CurrentCulture
                ' Finnish culture writes decimals with a comma and dates with points, so the
                ' checks below show the file keeps a point in the distance, slashes in the date
                ' and colons in the time. The culture is put back even if the call throws.
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fi-FI")
                Try
                    Assert.StartsWith("Done", Answer(Sub() form.CreateSanpoXMLfile()))
                Finally
                    Threading.Thread.CurrentThread.CurrentCulture = culture
                End Try
                ' Items follow the order of the rows, and DIVCODE carries each row's DIVISIE
                ' value.
                Dim items = XDocument.Load(file).Root.Elements("item").ToList()
                Assert.Equal({"L7", "L8"}, items.Select(Function(i) i.Element("LOFTNO").Value))
                Dim item = items(0)
                Assert.Equal({"N", "400.5", "2024/05/04", "K1"}, {item.Element("DIVCODE").Value, item.Element("DISTANCE").Value, item.Element("CLOCKDATE").Value, item.Element("RACECODE").Value})
                Assert.Equal("11:26:05", item.Element("CLOCKTIME").Value)
                IO.File.Delete(file)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SunriseAndSunsetOfTheConfiguredPlace()
        ' London on 21 June 2024, British Summer Time: the almanac gives sunrise 04:43 and sunset 21:21.
        Dim settings = Global.VelriRel.My.MySettings.Default
        ' GetSunRise and GetSunSet work from the location and UTC adjustment in these settings.
        ' The ranges below allow three minutes either side of the stated times.
        settings.DarkHoursLocationLat = 51.5074D
        settings.DarkHoursLocationLong = -0.1278D
        settings.UTCadjustment = 1
        Try
            Using db = StandardDatabase(), form = OpenRaceResults()
                Assert.InRange(TimeValue(form.GetSunRise(#6/21/2024#)), #4:40:00 AM#, #4:46:00 AM#)
                Assert.InRange(TimeValue(form.GetSunSet(#6/21/2024#)), #9:18:00 PM#, #9:24:00 PM#)
            End Using
        Finally
            ' Reload returns the changed values to the saved settings, so later tests see the
            ' configured place.
            settings.Reload()
        End Try
    End Sub

    <Fact>
    Public Sub MemberScreenOpensWithItsFindImage()
        ' The Johntemp form opens, and its Button2 carries a 16 by 16 image.
        Using form As New Global.VelriRel.Johntemp()
            form.Show()
            Assert.True(form.Visible)
            Assert.Equal({16, 16}, {form.Button2.Image.Width, form.Button2.Image.Height})
        End Using
    End Sub

End Class
