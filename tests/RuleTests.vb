''' <summary>The rules that decide the results, and the mistakes Print Report checks.</summary>
Public Class RuleTests

    ''' <summary>
    ''' The test expects a bird timed at 06:00 on 4 May and one at 05:59 on 5 May to be ranked. A
    ''' bird timed exactly at 06:00 on 5 May, one with no clock time and one from 2009 are expected
    ''' to be left out. The result is the same at union and at division level.
    ''' </summary>
    <Fact>
    Public Sub OnlyBirdsInTheClockWindowAndNot2009AreRanked()
        Using db = StandardDatabase()
            AddBird(db, "AtMid", "Eagles", 1500, "BirdClock", "2024-05-04 06:00:00")
            AddBird(db, "BeforeEnd", "Eagles", 1400, "BirdClock", "2024-05-05 05:59:00")
            AddBird(db, "AtEnd", "Eagles", 1450, "BirdClock", "2024-05-05 06:00:00")
            ' DBNull.Value leaves the clock column empty, which is the no-clock case.
            AddBird(db, "NoClock", "Eagles", 1460, "BirdClock", DBNull.Value)
            AddBird(db, "Old", "Eagles", 1470, "Year", "2009")
            Using form = OpenRaceResults()
                Pick("Kimberley", form.UnionRadioButton, "Highveld Union")
                Assert.Null(Print(form))
                ' Ranked lofts come back comma-joined in velocity order, so AtMid at 1500 comes
                ' before BeforeEnd at 1400.
                Assert.Equal("AtMid,BeforeEnd", Lofts())
                Pick("Kimberley", form.FedRadioButton, "North Fed")
                Assert.Null(Print(form))
                Assert.Equal("AtMid,BeforeEnd", Lofts())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub JuniorsAreRankedOnlyWhenIncluded()
        Using db = StandardDatabase()
            AddBird(db, "Senior", "Eagles", 1400)
            ' A Variation of "YB" is what marks this bird as the junior.
            AddBird(db, "Junior", "Hawks", 1500, "Variation", "YB")
            Try
                Using form = OpenRaceResults()
                    Pick("Kimberley", form.UnionRadioButton, "Highveld Union")
                    Assert.Null(Print(form))
                    Assert.Equal("Senior", Lofts())
                    ' The setting is changed in memory while the form is still open, and the next
                    ' print is expected to pick it up.
                    Settings1.Default.IncludeJuniors = True
                    Assert.Null(Print(form))
                    Assert.Equal("Junior,Senior", Lofts())
                End Using
            Finally
                ' Reload throws away the in-memory change, so later tests see the stored
                ' IncludeJuniors value again.
                Settings1.Default.Reload()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PlacesToPrintCutsTheListButNotTheBestVelocity()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1400)
            AddBird(db, "Jones", "Hawks", 1500)
            AddBird(db, "Brown", "Doves", 1300)
            Using form = OpenRaceResults()
                Pick("Kimberley", form.FedRadioButton, "North Fed")
                ' A cut of 2 keeps Jones at 1500 and Smith at 1400 and drops Brown at 1300.
                form.PlacesToPrintTextBox.Text = "2"
                Assert.Null(Print(form))
                Assert.Equal("Jones,Smith", Lofts())
                ' Text that is not a number is expected to print every placed loft, not to raise
                ' an error.
                form.PlacesToPrintTextBox.Text = "none"
                Assert.Null(Print(form))
                Assert.Equal("Jones,Smith,Brown", Lofts())
                ' String formulas come back as quoted text, so the best velocity is compared as
                ' '1500'.
                Assert.Equal("'1500'", Formula("BestVelocity"))
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Printed shows each bird as loft, place and member number.
    ''' </summary>
    <Fact>
    Public Sub MemberBirdsAreNumberedPerClubPerDivisionAndPerSection()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1500)
            AddBird(db, "Jones", "Hawks", 1400, "Combine1", "Section B")
            AddBird(db, "Green", "Eagles", 1300)
            Using form = OpenRaceResults()
                Pick("Kimberley", form.UnionRadioButton, "Highveld Union")
                Assert.Null(Print(form))
                ' At union level the number counts within each club: Smith is Eagles' first bird,
                ' Jones is Hawks' first and Green is Eagles' second.
                Assert.Equal("Smith 1/1, Jones 2/1, Green 3/2", Printed())
                Pick("Kimberley", form.FedRadioButton, "North Fed")
                Assert.Null(Print(form))
                ' At division level the number runs across all three birds, whatever their club.
                Assert.Equal("Smith 1/1, Jones 2/2, Green 3/3", Printed())
                Pick("Kimberley", form.CombineRadioButton, "Section A")
                Assert.Null(Print(form))
                ' Jones is in Section B, and Section A numbers Smith and Green as 1 and 2. Jones
                ' keeps 1 as the first bird of his own section.
                Assert.Equal("Smith 1/1, Jones 2/1, Green 3/2", Printed())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub OutstandingClubsLeaveOutClubsWithEmptyEntriesOr2009Birds()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1500)
            Using form = OpenRaceResults()
                Pick("Kimberley", form.UnionRadioButton, "Highveld Union")
                Assert.Null(Print(form))
                ' Outstanding clubs are joined by two spaces, a dash and two spaces after the
                ' heading. The division-level formula is expected to be empty.
                Assert.Equal("'CLUBS OUTSTANDING:  Eagles  -  Doves'", Formula("ExclClubs"))
                Pick("Kimberley", form.FedRadioButton, "North Fed")
                Assert.Null(Print(form))
                Assert.Equal("''", Formula("ExclClubs"))
            End Using
            ' This bird is for another race, but as a 2009 Doves bird it is expected to drop Doves
            ' from the union's outstanding list.
            AddBird(db, "Brown", "Doves", 1000, "RaceName", "Bloemfontein", "Year", "2009")
            Using form = OpenRaceResults()
                Pick("Kimberley", form.UnionRadioButton, "Highveld Union")
                Assert.Null(Print(form))
                Assert.Equal("'CLUBS OUTSTANDING:  Eagles'", Formula("ExclClubs"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DivisionAndSectionTotalsCountTheirClubsEntriesOutside2009()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1500)
            ' None of the three inserted entries names South Fed or Section B. They differ by
            ' year, race and club.
            Insert(db, "Participants", "RaceName", "Kimberley", "Club", "Eagles", "Fed", "Eagles", "Combine1", "Doves", "Year", "2009", "Members", 4, "Birds", 40)
            Insert(db, "Participants", "RaceName", "Kimberley", "Club", "Owls", "Fed", "Owls", "Combine1", "Owls", "Year", "2024", "Members", 6, "Birds", 60)
            Insert(db, "Participants", "RaceName", "Bloemfontein", "Club", "Doves", "Fed", "Doves", "Combine1", "Doves", "Year", "2024", "Members", 8, "Birds", 80)
            Using form = OpenRaceResults()
                Pick("Kimberley", form.FedRadioButton, "South Fed")
                Assert.Null(Print(form))
                ' Members comes back as quoted text with a label, while Birds comes back as a bare
                ' number.
                Assert.Equal({"'Members: 3'", "30"}, {Formula("Members"), Formula("Birds")})
                Pick("Kimberley", form.CombineRadioButton, "Section B")
                Assert.Null(Print(form))
                Assert.Equal({"'Members: 3'", "30"}, {Formula("Members"), Formula("Birds")})
                Pick("Kimberley", form.UnionRadioButton, "Highveld Union")
                Assert.Null(Print(form))
                ' At union level the expected totals rise to 13 members and 130 birds.
                Assert.Equal({"'Members: 13'", "130"}, {Formula("Members"), Formula("Birds")})
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DivisionLoftsNotMakingTheBoardShowOncePerLoftBelowTheCut()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1500)
            AddBird(db, "Smith", "Eagles", 1400)
            AddBird(db, "Jones", "Hawks", 1300)
            AddBird(db, "Jones", "Hawks", 1200)
            AddBird(db, "Brown", "Doves", 1100)
            Using form = OpenRaceResults()
                Pick("Kimberley", form.FedRadioButton, "North Fed")
                ' Ticking the box is expected to reset the cut to 50 at once, before any print.
                ' The cut is then lowered to 1.
                form.NoBoardLoftsCheckBox.Checked = True
                Assert.Equal("50", form.PlacesToPrintTextBox.Text)
                form.PlacesToPrintTextBox.Text = "1"
                Assert.Null(Print(form))
                ' Places run Smith 1500 at 1, Smith 1400 at 2, Jones 1300 at 3, Jones 1200 at 4
                ' and Brown 1100 at 5. Smith alone makes the board. After a heading row numbered
                ' 0, each loft below the cut appears once at its best place, and Smith's second
                ' bird does not appear again.
                Assert.Equal("Smith 1/1,   LOFTS  NOT  MAKING  THE 0/1, Jones 3/2, Brown 5/1", Printed())
                form.LeagueRadioButton.Checked = True
                form.SchemeComboBox.SelectedItem = "5 Bird Sc"
                form.NoBoardLoftsCheckBox.Checked = True
                form.PlacesToPrintTextBox.Text = "1"
                Assert.Null(Print(form))
                ' Under the league scheme the same lofts and places are expected, but Jones's
                ' second number becomes 1 instead of 2.
                Assert.Equal("Smith 1/1,   LOFTS  NOT  MAKING  THE 0/1, Jones 3/1, Brown 5/1", Printed())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SpecialsOfTheUnionCount2009BirdsAndOthersDoNot()
        Using db = StandardDatabase()
            ' Special1 holds each bird's count for the first special.
            AddBird(db, "Smith", "Eagles", 1500, "Special1", 5)
            AddBird(db, "Old", "Hawks", 1400, "Special1", 9, "Year", "2009")
            Using form = OpenRaceResults()
                Pick("Kimberley", form.Sp1RadioButton, "Highveld Union")
                Assert.Null(Print(form))
                Assert.Equal("'GOLD CUP (Highveld Union)'", Formula("OrgName"))
                ' The order here is not by velocity: Old at 1400 is expected ahead of Smith at
                ' 1500.
                Assert.Equal("Old,Smith", Lofts())
                Pick("Kimberley", form.Sp1RadioButton, "North Fed")
                Assert.Null(Print(form))
                ' At division level the 2009 bird is expected to drop out of the special.
                Assert.Equal("Smith", Lofts())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub OvernightTimesFollowSunsetAndSunriseOfTheConfiguredPlace()
        ' London, British Summer Time: sunset 21:21 on 21 June 2024, sunrise 04:43 on 22 June.
        Dim settings = Global.VelriRel.My.MySettings.Default
        settings.DarkHoursLocationLat = 51.5074D
        settings.DarkHoursLocationLong = -0.1278D
        ' A UTC adjustment of 1 puts the computed times into British Summer Time.
        settings.UTCadjustment = 1
        settings.MinutesAfterSunset = 30
        settings.MinutesBeforeSunrise = 20
        ' The helper strips the formula's single quotes and parses what is left with CDate, which
        ' follows the current culture.
        Dim time = Function(name As String) CDate(Formula(name).Trim("'"c))
        Try
            Using db = StandardDatabase()
                AddBird(db, "Smith", "Eagles", 1500, "BirdClock", "2024-06-21 14:00:00", "ClockMid", "2024-06-21 06:00:00", "ClockEnd", "2024-06-22 06:00:00")
                Using form = OpenRaceResults()
                    Pick("Kimberley", form.ClubRadioButton, "Eagles")
                    form.CheckListCheckBox.Checked = True
                    Assert.Null(Print(form))
                    ' Sunset 21:21 plus 30 minutes gives 21:51, and the range allows three minutes
                    ' either way.
                    Assert.InRange(time("Day1CloseTime"), #6/21/2024 9:48:00 PM#, #6/21/2024 9:54:00 PM#)
                    ' Sunrise 04:43 less 20 minutes gives 04:23, again with three minutes of
                    ' slack.
                    Assert.InRange(time("Day2OpenTime"), #6/22/2024 4:20:00 AM#, #6/22/2024 4:26:00 AM#)
                    Dim night1 = time("Day2OpenTime") - time("Day1CloseTime")
                    ' Dark hours are shown as midnight of the first day plus the night's length.
                    ' For example, 21:51 to 04:23 is 6 h 32 min, which shows as 21 June 06:32.
                    Assert.Equal(#6/21/2024# + night1, time("Day2DarkHours"))
                    Assert.Equal(#6/22/2024#, time("Day2CloseTime").Date)
                    Assert.Equal(#6/23/2024#, time("Day3OpenTime").Date)
                    Dim night2 = time("Day3OpenTime") - time("Day2CloseTime")
                    ' The day-3 figure adds both nights onto midnight of 22 June, so dark time
                    ' builds up from one night to the next.
                    Assert.Equal(#6/22/2024# + night1 + night2, time("Day3DarkHours"))
                End Using
            End Using
            ' Two winter nights come to more than a day of dark time, which the total keeps.
            Using db = StandardDatabase()
                AddBird(db, "Smith", "Eagles", 1500, "BirdClock", "2024-12-21 14:00:00")
                Using form = OpenRaceResults()
                    Pick("Kimberley", form.ClubRadioButton, "Eagles")
                    form.CheckListCheckBox.Checked = True
                    Assert.Null(Print(form))
                    Dim nights = (time("Day2OpenTime") - time("Day1CloseTime")) + (time("Day3OpenTime") - time("Day2CloseTime"))
                    ' London winter nights are over twelve hours each, so two of them pass a full
                    ' day.
                    Assert.True(nights.TotalHours > 24)
                    ' The total, added onto 22 December, is expected to land past 23 December
                    ' rather than wrapping round.
                    Assert.Equal(#12/22/2024# + nights, time("Day3DarkHours"))
                End Using
            End Using
        Finally
            ' Reload restores every location and offset setting changed above, even when an
            ' assertion fails.
            settings.Reload()
        End Try
    End Sub

    <Fact>
    Public Sub MistakesShowAMessageAndLeaveNoReport()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1500)
            Using form = OpenRaceResults()
                ' An organisation of Nothing is the missing-organisation case.
                Pick("Kimberley", form.ClubRadioButton, Nothing)
                Assert.Equal("you must select an Organisation !", Print(form))
                Pick("Kimberley", form.Sp2RadioButton, "North Fed")
                Assert.Equal("you must enter the Special Name !", Print(form))
                Pick("Bloemfontein", form.UnionRadioButton, "Highveld Union")
                ' A race with no birds in the standard data gives this message.
                Assert.Equal("No Results For Selection", Print(form))
                Pick("Kimberley", form.FedRadioButton, "North Fed")
                form.LeagueRadioButton.Checked = True
                ' Choosing a league with no scheme selected is a mistake of its own.
                Assert.Equal("You have to select a scheme !", Print(form))
                ' None of the failed prints above is expected to leave a report behind.
                Assert.Null(Report())
            End Using
        End Using
        ' This database holds only a union record, with no birds and no race.
        Using db = NewDatabase()
            Insert(db, "UnionInfo", "UnionName", "Highveld Union", "UnionAbrev", "HVU", "SecPerHour", 2)
            Using form = OpenRaceResults()
                Pick("", form.UnionRadioButton, Nothing)
                ' With an empty race name and nothing to rank, a different message is expected
                ' from the one for a race that has no results.
                Assert.Equal("No Results !", Print(form))
                Assert.Null(Report())
            End Using
        End Using
    End Sub

End Class
