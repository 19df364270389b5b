''' <summary>One test for each job in shared/jobs.md, run as a user runs it.</summary>
Public Class JobTests

    <Fact>
    Public Sub Job01_StartFillsEveryTable()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1500)
            Using form = OpenRaceResults()
                Dim counts = {"RaceProgram", "TruckRaceProgram", "UnionInfo", "Clubs", "Federations", "Combines", "Members", "Participants", "RaceResults"}.Select(Function(t) t & "=" & form.DataSet1.Tables(t).Rows.Count)
                Assert.Equal("RaceProgram=2 TruckRaceProgram=1 UnionInfo=1 Clubs=3 Federations=2 Combines=2 Members=1 Participants=2 RaceResults=1", String.Join(" ", counts))
                Assert.False(form.GroupBox1.Visible Or form.GroupBox4.Visible Or form.GroupBox6.Visible)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Job07a_UnionResultsOnTheBoard()
        Using db = StandardDatabase()
            AddBird(db, "Smith", "Eagles", 1400)
            AddBird(db, "Jones", "Hawks", 1500)
            Using form = OpenRaceResults()
                Pick("Kimberley", form.UnionRadioButton, "Highveld Union")
                Assert.Null(Print(form))
                Assert.IsType(Of RaceResultsRprt)(Report())
                Assert.Equal("Jones 1/1, Smith 2/1", Printed())
                Assert.Equal("'Highveld Union'", Formula("OrgName"))
                Assert.Equal("'1500'", Formula("BestVelocity"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Job07_NoOrganisationShowsAMessage()
        Using db = StandardDatabase()
            Using form = OpenRaceResults()
                Pick("Kimberley", form.ClubRadioButton, Nothing)
                Assert.Equal("you must select an Organisation !", Print(form))
                Assert.Null(Report())
            End Using
        End Using
    End Sub
End Class
