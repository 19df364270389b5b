''' <summary>The truck report's own branches (PrintTruckReport, through Print Report).</summary>
Public Class TruckTests

    ''' <summary>
    ''' Truck finds the RaceResults form that owns the level button and checks RadioButton2 for the
    ''' truck report. It then checks the level and chooses the organisation. The form is returned so
    ''' a caller can set another control in the same statement.
    ''' </summary>
    Private Shared Function Truck(level As RadioButton, organisation As String) As RaceResults
        Dim form = CType(level.FindForm(), RaceResults)
        form.RadioButton2.Checked = True
        level.Checked = True
        Choose(form, organisation)
        Return form
    End Function

    <Fact>
    Public Sub UnionLoftsNotMakingTheBoardFollowTheBoardOncePerLoft()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1500)
            AddBird(db, "Jones", "Hawks", 1400)
            AddBird(db, "Smith", "Eagles", 1300)
            AddBird(db, "Brown", "Doves", 1200)
            AddBird(db, "Brown", "Doves", 1100)
            Using form = OpenRaceResults()
                Truck(form.UnionRadioButton, "Highveld Union").NoBoardLoftsCheckBox.Checked = True
                form.PlacesToPrintTextBox.Text = "2"
                Assert.Null(Print(form))
                ' Places run Smith 1500 at 1, Jones 1400 at 2, Smith 1300 at 3, Brown 1200 at 4
                ' and Brown 1100 at 5. With a cut of 2, Smith and Jones make the board. Smith's
                ' third-place bird is not shown again, and Brown appears once at 4. The pattern
                ' leaves Brown's second number open.
                Assert.Matches("^Smith 1/1, Jones 2/2,   LOFTS  NOT  MAKING  THE 0/1, Brown 4/\d$", Printed())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DivisionTotalsAddUpItsClubsEntries()
        Using db = StandardDatabase()
            ' The UnionName column sets which division each bird belongs to.
            AddBird(db, "Smith", "Eagles", 1500, "UnionName", "North Fed")
            AddBird(db, "Brown", "Doves", 1600, "UnionName", "South Fed")
            Using form = OpenRaceResults()
                Truck(form.FedRadioButton, "North Fed")
                Assert.Null(Print(form))
                Assert.Equal("Smith 1/1", Printed())
                ' The truck division report is expected to give an upper-case name, totals of 3
                ' members and 30 birds, and no outstanding clubs.
                Assert.Equal({"'NORTH FED'", "'Members: 3'", "30", "''"}, {Formula("OrgName"), Formula("Members"), Formula("Birds"), Formula("ExclClubs")})
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SchemeReportsTakeOnlyTheSchemesBirds()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1500, "Scheme", "10 Bird Sc")
            AddBird(db, "Jones", "Hawks", 1600, "Scheme", "5 Bird Sc")
            ' Brown is tagged South Fed, yet as a 10 Bird Sc bird in Section A he is still
            ' expected in the list.
            AddBird(db, "Brown", "Doves", 1400, "Scheme", "10 Bird Sc", "UnionName", "South Fed")
            Using form = OpenRaceResults()
                Truck(form.CombineRadioButton, "Section A").LeagueRadioButton.Checked = True
                form.SchemeComboBox.SelectedItem = "10 Bird Sc"
                Assert.Null(Print(form))
                Assert.Equal("'SECTION A - 10 Bird Sc'", Formula("OrgName"))
                ' Scheme reports are expected to print an empty second number after each place.
                Assert.Equal("Smith 1/, Brown 2/", Printed())
                ' Clearing the items leaves no scheme to select, which is expected to give the
                ' same message as never choosing one.
                form.SchemeComboBox.Items.Clear()
                Assert.Equal("You have to select a scheme !", Print(form))
                Assert.Null(Report())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ClubReportsTakeTheClubsBirdsWithoutPoolsOrSpecials()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1500, "Special1", 4)
            AddBird(db, "Jones", "Hawks", 1600)
            Using form = OpenRaceResults()
                Truck(form.ClubRadioButton, "Eagles")
                ' The checklist option is expected to be hidden once the truck report is set to
                ' club level.
                Assert.False(form.CheckListCheckBox.Visible)
                Assert.Null(Print(form))
                Assert.IsType(Of ClubRaceResultRprt)(Report())
                ' Unlike the other reports, the club report's bird total comes back as labelled
                ' text.
                Assert.Equal({"'Eagles Racing Club'", "'Members: 3'", "'Birds: 20'"}, {Formula("OrgName"), Formula("Members"), Formula("Birds")})
                Dim row = Report().DataSource.Tables("TempRaceResults").Rows.Cast(Of DataRow)().Single()
                ' The bird's Special1 of 4 is expected to be cleared to 0, and ClubPools is
                ' expected to be empty.
                Assert.Equal({"Smith", "", "0"}, {row("LoftName").ToString(), row("ClubPools").ToString(), row("Special1").ToString()})
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ClubChecklistTakesTheRaceDate()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1500, "DateComp", "2024-06-21")
            Using form = OpenRaceResults()
                Pick("Kimberley", form.ClubRadioButton, "Eagles")
                form.CheckListCheckBox.Checked = True
                form.RadioButton2.Checked = True
                ' Here the checklist is ticked before the truck report is chosen, which is the
                ' reverse of Truck's order.
                Assert.Null(Print(form))
                Assert.IsType(Of ChecklistRprt)(Report())
                Assert.Equal({"'EAGLES - CHECKLIST'", "'Kimberley'"}, {Formula("OrgName"), Formula("RaceName")})
                ' TimeValue keeps only the time of day from GetSunSet, so the close time is
                ' expected to be the DateComp date plus that sunset time.
                Assert.Equal(#6/21/2024# + TimeValue(form.GetSunSet(#6/21/2024#)).TimeOfDay, CDate(Formula("Day1CloseTime").Trim("'"c)))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub MistakesShowAMessageAndLeaveNoReport()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1500)
            Using form = OpenRaceResults()
                form.RadioButton2.Checked = True
                form.ClubRadioButton.Checked = True
                Assert.Equal("you must select an Organisation !", Print(form))
                ' All birds here belong to the standard data's divisions, and South Fed is
                ' expected to have none of them ranked.
                Truck(form.FedRadioButton, "South Fed")
                Assert.Equal("No Results For Selection", Print(form))
                Truck(form.Sp1RadioButton, "North Fed")
                ' Truck checks buttons and chooses the organisation but sets no special name, so
                ' the truck path stops at this message.
                Assert.Equal("you must enter the Special Name !", Print(form))
                Assert.Null(Report())
            End Using
        End Using
    End Sub

End Class
