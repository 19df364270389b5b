<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Makes a database from src/'s schema, points the program at it, opens RaceResults and drives it,
''' closing any message box the program opens and telling what it said.
''' </summary>
Friend Module Harness

    ''' <summary>Makes LanraRenDB.sdf from the schema in a new folder and points the program at it.</summary>
    Function NewDatabase() As SqliteConnection
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "velrirel-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        AppDomain.CurrentDomain.SetData("DataDirectory", folder)
        Dim db As New SqliteConnection("Data Source=" & IO.Path.Combine(folder, "LanraRenDB.sdf"))
        db.Open()
        Using command = db.CreateCommand()
            command.CommandText = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LanraRenDB.sql"))
            command.ExecuteNonQuery()
        End Using
        Return db
    End Function

    ''' <summary>Inserts a row: pairs of column name and value.</summary>
    Sub Insert(db As SqliteConnection, table As String, ParamArray pairs() As Object)
        Using command = db.CreateCommand()
            Dim names As New List(Of String)
            For i = 0 To pairs.Length - 1 Step 2
                names.Add(CStr(pairs(i)))
                command.Parameters.AddWithValue("@p" & i, pairs(i + 1))
            Next
            command.CommandText = "INSERT INTO [" & table & "] ([" & String.Join("], [", names) & "]) VALUES (" &
                String.Join(", ", names.Select(Function(n, k) "@p" & (k * 2))) & ")"
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' A bird clocked in the race: in its club, the club's division and section, clocked at
    ''' 11:00 within the race's clock window unless the pairs given say otherwise.
    ''' </summary>
    Sub AddBird(db As SqliteConnection, loft As String, club As String, velocity As Decimal, ParamArray changes() As Object)
        Dim values As New Dictionary(Of String, Object) From {
            {"RaceName", "Kimberley"}, {"MemberNo", loft}, {"LoftName", loft}, {"RingNo", loft & "-" & velocity},
            {"Year", "2024"}, {"Club", club}, {"Fed", If(club = "Doves", "South Fed", "North Fed")},
            {"Combine1", If(club = "Doves", "Section B", "Section A")}, {"Velocity", velocity}, {"Distance", 400},
            {"Variation", "SB"}, {"ReleaseDT", "2024-05-04 07:00:00"}, {"ClockStartDT", "2024-05-04 05:00:00"},
            {"ClockStopDT", "2024-05-04 20:00:00"}, {"BirdClockDT", "2024-05-04 11:00:00"}, {"DarkHours", "2024-05-04 00:00:00"}, {"ClubPools", "CP"}, {"FedPools", "FP"}, {"Special1", 0}, {"Special2", 0},
            {"Special3", 0}, {"Special4", 0}, {"ClubSpecial", 0}, {"Scheme", "5 Bird Sc"},
            {"BirdClock", "2024-05-04 11:00:00"}, {"ClockMid", "2024-05-04 06:00:00"}, {"ClockEnd", "2024-05-05 06:00:00"},
            {"LeagueVelocity", velocity}, {"UnionName", "Highveld Union"}, {"ClubName", club}, {"DateComp", "2024-05-04"}}
        For i = 0 To changes.Length - 1 Step 2
            values(CStr(changes(i))) = changes(i + 1)
        Next
        Insert(db, "RaceResults", values.SelectMany(Function(v) New Object() {v.Key, v.Value}).ToArray())
    End Sub

    ''' <summary>
    ''' The union, its three clubs in two divisions and two sections, two races and a truck race,
    ''' and the Eagles' and Hawks' entries for Kimberley.
    ''' </summary>
    Function StandardDatabase() As SqliteConnection
        Dim db = NewDatabase()
        Insert(db, "RaceProgram", "RaceNo", 2, "RaceName", "Kimberley", "S1", "Gold Cup", "S2", "", "S3", "", "S4", "")
        Insert(db, "RaceProgram", "RaceNo", 1, "RaceName", "Bloemfontein", "S1", "", "S2", "", "S3", "", "S4", "")
        Insert(db, "TruckRaceProgram", "RaceName", "Truck One", "Category", "Old", "Race1", "Kimberley", "Race2", "Bloemfontein")
        Insert(db, "UnionInfo", "UnionName", "Highveld Union", "UnionAbrev", "HVU", "SecPerHour", 2)
        Insert(db, "Clubs", "ClubName", "Eagles", "ClubFullName", "Eagles Racing Club", "UnionName", "North Fed")
        Insert(db, "Clubs", "ClubName", "Hawks", "ClubFullName", "Hawks Homing Club", "UnionName", "North Fed")
        Insert(db, "Clubs", "ClubName", "Doves", "ClubFullName", "Doves Club", "UnionName", "South Fed")
        Insert(db, "Federations", "FedName", "North Fed")
        Insert(db, "Federations", "FedName", "South Fed")
        Insert(db, "Combines", "CombineName", "Section A")
        Insert(db, "Combines", "CombineName", "Section B")
        Insert(db, "Members", "MemberNo", "1", "LoftName", "Smith")
        Insert(db, "Participants", "RaceName", "Kimberley", "Club", "Eagles", "ClubName", "Eagles", "UnionName", "North Fed", "Fed", "Eagles", "Combine1", "Eagles", "Year", "2024", "Members", 3, "Birds", 20)
        Insert(db, "Participants", "RaceName", "Kimberley", "Club", "Hawks", "ClubName", "Hawks", "UnionName", "North Fed", "Fed", "Hawks", "Combine1", "Hawks", "Year", "2024", "Members", 0, "Birds", 10)
        Return db
    End Function

    ''' <summary>Opens RaceResults, which fills its tables from the database as it loads.</summary>
    Function OpenRaceResults() As RaceResults
        Dim form As New RaceResults()
        form.Show()
        Return form
    End Function

    ''' <summary>Normal results, the race, the level and the organisation, as a user picks them.</summary>
    Function Pick(race As String, level As RadioButton, organisation As String) As RaceResults
        Dim form = CType(level.FindForm(), RaceResults)
        form.RadioButton1.Checked = True
        form.RaceNameListBox.SelectedIndex = form.RaceNameListBox.FindStringExact(race)
        level.Checked = True
        If organisation IsNot Nothing Then Choose(form, organisation)
        Return form
    End Function

    ''' <summary>Picks the organisation from its list as a user does, opening and closing the list.</summary>
    Sub Choose(form As RaceResults, organisation As String)
        form.OrganisationComboBox.DroppedDown = True
        form.OrganisationComboBox.SelectedItem = organisation
        form.OrganisationComboBox.DroppedDown = False
    End Sub

    ''' <summary>Runs the action and closes the message box it opens; returns its text, or Nothing.</summary>
    Function Answer(action As Action) As String
        Dim message As String = Nothing
        Using timer As New Timer With {.Interval = 20}
            AddHandler timer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        message = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                        box.Close()
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return message
    End Function

    ''' <summary>Clicks Print Report with no report shown; returns the message the program gave.</summary>
    Function Print(form As RaceResults) As String
        Global.VelriRel.My.MyProject.Forms.Reports.CrystalReportViewer1.ReportSource = Nothing
        Return Answer(Sub() form.PrintReportButton.PerformClick())
    End Function

    ''' <summary>The report the Reports form shows, or Nothing.</summary>
    Function Report() As ReportDocument
        Return CType(Global.VelriRel.My.MyProject.Forms.Reports.CrystalReportViewer1.ReportSource, ReportDocument)
    End Function

    Function Formula(name As String) As String
        Return Report().DataDefinition.FormulaFields(name).Text
    End Function

    ''' <summary>The lofts of the rows the report prints, in order, joined by commas.</summary>
    Function Lofts() As String
        Return String.Join(",", Report().DataSource.Tables("TempRaceResults").Rows.Cast(Of DataRow)().Select(Function(r) r("LoftName")))
    End Function

    ''' <summary>The rows the report prints, in order, as "loft position/membird".</summary>
    Function Printed() As String
        Return String.Join(", ", Report().DataSource.Tables("TempRaceResults").Rows.Cast(Of DataRow)().Select(
            Function(r) r("LoftName").ToString() & " " & r("Position").ToString() & "/" & r("MemBird").ToString()))
    End Function

End Module
