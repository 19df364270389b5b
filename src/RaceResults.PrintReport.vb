' Builds the data for the race result reports and shows them, all from one click handler. The
' handler reads the form's selections, ranks the chosen race's rows from DataSet1.RaceResults, and
' copies them into DataSet1.TempRaceResults with Position and MemBird numbers filled in. Control
' passes through a fixed series of If blocks: union, federation, combine, league, specials, report
' selection, then club results. Each block tests radio buttons and the NoBoardLofts flag, so
' several blocks can run in one click, and later blocks see what earlier ones left in the shared
' table. Totals, best velocity, outstanding clubs, prize names and the union's SecPerHour are
' gathered along the way and written into Crystal Reports formula fields before a report is handed
' to the Reports form's viewer. The no-board variants first stage the whole ranking in
' TempRaceResultsNoBoard, then move the board rows and one row per remaining loft into
' TempRaceResults.
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class RaceResults
    Inherits System.Windows.Forms.Form

#Region "Report Buttons"


    ''' <summary>
    ''' Any exit taken before the report step leaves in TempRaceResults whatever rows were copied up
    ''' to that point. The only state reset at the end is the no-board checkbox, and every path that
    ''' leaves early skips that reset.
    ''' </summary>
    Private Sub PrintReportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintReportButton.Click

        ' With RadioButton2 checked, the truck report replaces everything below, so none of the
        ' organisation, special-name or race checks run for it.
        If RadioButton2.Checked = True Then
            PrintTruckReport()
            Exit Sub
        End If
        ' In Visual Basic, comparing a String with Nothing is also true for an empty string, so a
        ' blank organisation box stops the handler here.
        If OrganisationComboBox.Text = Nothing Then
            MsgBox("you must select an Organisation !", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The special name is required only while its box is visible. VB's And evaluates both
        ' sides, which matters nothing here because neither side has side effects.
        If SpNameTextBox.Visible = True And SpNameTextBox.Text = Nothing Then
            MsgBox("you must enter the Special Name !", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' UnionInfo supplies the clock figure and the union name from its first row. First throws
        ' InvalidOperationException on an empty table, so at least one UnionInfo row must exist
        ' before any report can be built.
        Dim Udata = From UnionInfoRow In DataSet1.UnionInfo
        ' SecPerHour ends up quoted in every ClockMayVar formula below. Each First call enumerates
        ' the query again.
        Dim ClockMaxVar As Integer = Udata.First.SecPerHour
        ' UName is compared with the organisation box in the specials blocks to choose which
        ' special query runs.
        Dim UName As String = Udata.First.UnionName

        ' Clearing here gives the first block that runs an empty TempRaceResults. Blocks that do
        ' not clear again append to whatever an earlier block in this same call left.
        DataSet1.TempRaceResults.Clear()

        'get no of places to display
        Dim PlacesToDisplay As Integer = 0
       

        ' AllClubs and the distinct club list below feed only the outstanding-clubs text built in
        ' the two union blocks.
        Dim AllClubs = From ClubsRow In DataSet1.Clubs

        ' Rows of every race whose Year equals the one value that the ranking queries below leave
        ' out.
        Dim All2009Clubs = From RaceResultsRow In DataSet1.RaceResults _
                Where RaceResultsRow.Year = "2009"

        ' Distinct reduces the club names to one entry each, which the Contains test in the union
        ' blocks checks against.
        Dim Clubs2009 As IEnumerable(Of String) = (From RaceResultsRow In All2009Clubs _
                                      Select RaceResultsRow.Club).Distinct
        ' Stays empty unless a union block fills it. Every other block therefore sends an empty
        ' string to the ExclClubs formula.
        Dim OutstandingClubs As String = ""

        ' declare best velocity variable
        Dim BestVelocity As Decimal = Nothing
        ' MembersNo and BirdsNo start at zero because the federation and combine blocks add to
        ' them club by club. Blocks that set neither, such as the league and specials blocks,
        ' leave both at zero, and the report step then leaves the Members and Birds formulas
        ' empty.
        Dim MembersNo As Integer = 0
        Dim BirdsNo As Integer = 0

        'GET RACE INFORMATION To BE PUT ON REPORT
        Dim RP = From RaceProgramRow In DataSet1.RaceProgram _
                Where RaceProgramRow.RaceName = Me.RaceNameListBox.Text
        ' A Count of 0 means the race has no RaceProgram row.
        If RP.Count = 0 Then
            MsgBox("No Results !", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' S1 to S4 label the four special columns through the landscape reports' SP formulas. If
        ' several RaceProgram rows share the race name, only the first is read.
        Dim Prize1Nm As String = RP.First.S1
        Dim Prize2Nm As String = RP.First.S2
        Dim Prize3Nm As String = RP.First.S3
        Dim Prize4Nm As String = RP.First.S4

        ' A prize name that is empty or Nothing gets a numbered label instead, because a VB string
        ' compared with "" is also true for Nothing.
        If Prize1Nm = "" Then Prize1Nm = "Sp 1"
        If Prize2Nm = "" Then Prize2Nm = "Sp 2"
        If Prize3Nm = "" Then Prize3Nm = "Sp 3"
        If Prize4Nm = "" Then Prize4Nm = "Sp 4"

        '**********
        ' UNION RESULTS NO LEAGUE FROM RACE RESULTS
        '**********

        If UnionRadioButton.Checked = True And NoBoardLofts = False And LeagueRadioButton.Checked = False Then 'for boarding Lofts
            ' Both temp tables are cleared so this block's rows start at Position 1 and no staged
            ' rows from an earlier print remain.
            DataSet1.TempRaceResults.Clear()
            DataSet1.TempRaceResultsNoBoard.Clear()

            ' A club is checked only when it has no RaceResults row of the excluded Year value. It
            ' is listed when it has no Participants row for this race, or when its first such row
            ' has non-zero Members and Birds. A first row with zero Members or zero Birds leaves
            ' it off the list.
            For Each ClubsRow As DataSet1.ClubsRow In AllClubs
                If Clubs2009.Contains(ClubsRow.ClubName) = False Then
                    Dim PT = From ParticipantsRow In DataSet1.Participants _
                    Where ParticipantsRow.Club = ClubsRow.ClubName _
                    And ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                    Select ParticipantsRow
                    ' Count and First each run the query again, and only the first matching
                    ' Participants row is examined even when a club has several for the race.
                    If PT.Count = 0 Then
                        OutstandingClubs = OutstandingClubs + ClubsRow.ClubName & "  -  "
                    Else
                        If PT.First.Members = 0 Or PT.First.Birds = 0 Then
                            Continue For
                        Else
                            OutstandingClubs = OutstandingClubs + ClubsRow.ClubName & "  -  "
                        End If
                    End If
                End If
            Next ClubsRow
            If OutstandingClubs <> "" Then
                ' Each name was added with a five-character separator, so removing the last five
                ' characters drops the trailing one. For example, "A  -  B  -  " (12 characters)
                ' becomes "A  -  B" (7).
                OutstandingClubs = "CLUBS OUTSTANDING:  " & Mid(OutstandingClubs, 1, Len(OutstandingClubs) - 5)
            Else
                OutstandingClubs = ""
            End If


            ' Eligible union rows have a non-negative distance, a positive velocity, a clock time,
            ' and a BirdClock in the half-open window from ClockMid up to ClockEnd. A bird clocked
            ' exactly at ClockMid is kept and one exactly at ClockEnd is left out.
            Dim BLRace = From RaceResultsRow In DataSet1.RaceResults _
                    Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                    And RaceResultsRow.Year <> "2009" _
                    And RaceResultsRow.Distance >= 0 _
                    And RaceResultsRow.Velocity > 0 _
                    And RaceResultsRow.BirdClock IsNot Nothing _
                    And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
                    And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd)

            ' Declared as EnumerableRowCollection so both branches can assign an ordered query.
            ' The query is evaluated again on each Count, Take and First below.
            Dim BLRace_SortedByVelocity As EnumerableRowCollection(Of DataSet1.RaceResultsRow) = Nothing
            ' With IncludeJuniors on, every Variation ranks. With it off, only rows whose
            ' Variation is "SB" rank. Both orders put the fastest Velocity first.
            If Settings1.Default.IncludeJuniors = True Then
                BLRace_SortedByVelocity = From RaceResultsRow In BLRace _
                      Order By RaceResultsRow.Velocity Descending _
                      Select RaceResultsRow
            Else
                BLRace_SortedByVelocity = From RaceResultsRow In BLRace _
                            Where RaceResultsRow.Variation = "SB" _
                            Order By RaceResultsRow.Velocity Descending _
                            Select RaceResultsRow
            End If
            ' An empty ranking ends the handler with a message and no report, and both temp tables
            ' are left cleared.
            If BLRace_SortedByVelocity.Count = 0 Then
                MsgBox("No Results For Selection", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Union totals take every Participants row of the race, with no club or year filter.
            ' This differs from the federation and combine blocks, which add up per club name.
            MembersNo = (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            Select ParticipantsRow.Members).Sum
            BirdsNo = (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            Select ParticipantsRow.Birds).Sum

            'to print ALL Results
            'no of places to print is 0 on report indicating to print all results
            PlacesToDisplay = BLRace_SortedByVelocity.Count

            ' Val reads a leading number and returns 0 for blank or non-numeric text, so those
            ' leave the full ranked count in place. A typed number replaces the count and is
            ' rounded to Integer on assignment, so 7.6 gives 8.
            If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)

            End If

            ' Take stops early when fewer rows exist: a limit of 50 with 30 ranked rows copies all
            ' 30. Rows arrive in velocity order, which the Position loop below relies on.
            BLRace_SortedByVelocity.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)



            ' The first row of the untrimmed ranking is also the first copied row, the fastest
            ' eligible bird.
            BestVelocity = BLRace_SortedByVelocity.First.Velocity

            'sets position on RACERESULTS DATABASE FOR UNION POSITIONS
            Dim U As Integer = 0
            ' Numbers rows 1, 2, 3 in table order. After the clear above and the ordered copy,
            ' Position equals velocity rank.
            For Each TempRaceResultsRow In DataSet1.TempRaceResults
                U += 1
                TempRaceResultsRow.Position = U
            Next TempRaceResultsRow

            ' MemBird is a running count within each club in union Position order. Clubs A, B, A
            ' at positions 1 to 3 give MemBird 1, 1, 2.
            Dim ClubList As IEnumerable(Of String) = (From TempRaceResultsRow In DataSet1.TempRaceResults _
                                                Select TempRaceResultsRow.Club).Distinct


            For Each ClubName As String In ClubList

                'CLUB RESULTS SORTED BY Position ON UNION RESULTS
                Dim Club = From TempRaceResultsRow In DataSet1.TempRaceResults _
                Where TempRaceResultsRow.Club = ClubName _
                Select TempRaceResultsRow

                'SETS MEMBER BIRD POSITION FOR EACH CLUB
                Dim ClubMemBirdResults As Integer = 0

                ' Each club query filters TempRaceResults in table order, so the counter follows
                ' Position order within the club.
                For Each TempRaceResultsRow In Club
                    ClubMemBirdResults += 1
                    TempRaceResultsRow.MemBird = ClubMemBirdResults
                Next TempRaceResultsRow
            Next ClubName
        End If

        '*******************************************
        'PRINT UNION RESULT WITHOUT LOFTS NOT MAKING BOARD
        '******************************************
        If UnionRadioButton.Checked = True And NoBoardLofts = True And LeagueRadioButton.Checked = False Then   'not for boarding lofts
            ' Same clearing as the board variant. TempRaceResultsNoBoard serves here as a staging
            ' table for the whole ranking.
            DataSet1.TempRaceResults.Clear()
            DataSet1.TempRaceResultsNoBoard.Clear()

            ' The outstanding-clubs text is built by the same rules as in the board variant above.
            For Each ClubsRow As DataSet1.ClubsRow In AllClubs
                If Clubs2009.Contains(ClubsRow.ClubName) = False Then
                    Dim PT = From ParticipantsRow In DataSet1.Participants _
                    Where ParticipantsRow.Club = ClubsRow.ClubName _
                    And ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                    Select ParticipantsRow
                    If PT.Count = 0 Then
                        OutstandingClubs = OutstandingClubs + ClubsRow.ClubName & "  -  "
                    Else
                        If PT.First.Members = 0 Or PT.First.Birds = 0 Then
                            Continue For
                        Else
                            OutstandingClubs = OutstandingClubs + ClubsRow.ClubName & "  -  "
                        End If
                    End If
                End If
            Next ClubsRow
            ' The same five-character trim removes the trailing separator.
            If OutstandingClubs <> "" Then
                OutstandingClubs = "CLUBS OUTSTANDING:  " & Mid(OutstandingClubs, 1, Len(OutstandingClubs) - 5)
            Else
                OutstandingClubs = ""
            End If


            ' Same eligibility and clock-window filter as the board variant. The ranking is staged
            ' whole rather than trimmed, so rows past the limit stay available for the
            ' lofts-not-making-the-board section.
            Dim BLRace = From RaceResultsRow In DataSet1.RaceResults _
                    Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                    And RaceResultsRow.Year <> "2009" _
                    And RaceResultsRow.Distance >= 0 _
                    And RaceResultsRow.Velocity > 0 _
                    And RaceResultsRow.BirdClock IsNot Nothing _
                    And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
                    And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd)

            Dim BLRace_SortedByVelocity As EnumerableRowCollection(Of DataSet1.RaceResultsRow) = Nothing
            ' Same IncludeJuniors choice between every Variation and only "SB" rows, fastest
            ' first.
            If Settings1.Default.IncludeJuniors = True Then
                BLRace_SortedByVelocity = From RaceResultsRow In BLRace _
                      Order By RaceResultsRow.Velocity Descending _
                      Select RaceResultsRow
            Else
                BLRace_SortedByVelocity = From RaceResultsRow In BLRace _
                            Where RaceResultsRow.Variation = "SB" _
                            Order By RaceResultsRow.Velocity Descending _
                            Select RaceResultsRow
            End If

            ' An empty ranking ends the handler with both temp tables cleared.
            If BLRace_SortedByVelocity.Count = 0 Then
                MsgBox("No Results For Selection", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Totals cover every Participants row of the race, as in the board variant.
            MembersNo = (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            Select ParticipantsRow.Members).Sum
            BirdsNo = (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            Select ParticipantsRow.Birds).Sum

            'to print ALL Results

            PlacesToDisplay = BLRace_SortedByVelocity.Count

            ' PlacesToDisplay here is the board size rather than a copy limit. It splits the
            ' staged rows into board rows and the rest.
            If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)

            End If

            ' copy rows to tempRaceResults table to run through bird clock check again
            BLRace_SortedByVelocity.CopyToDataTable(DataSet1.TempRaceResultsNoBoard, LoadOption.PreserveChanges)

            ' The fastest staged row gives the best velocity shown on the report.
            BestVelocity = BLRace_SortedByVelocity.First.Velocity

            ' go back and reset the positions
            Dim U = 0
            ' Positions number the full staged ranking, so each row's Position is its rank among
            ' all eligible rows, not only those on the board.
            For Each TempRaceResultNoBoardRow In DataSet1.TempRaceResultsNoBoard
                U += 1
                TempRaceResultNoBoardRow.Position = U
            Next TempRaceResultNoBoardRow

            ' get the loftnames of loftsthat made the board
            Dim BoardResultWithNoBoard = From RaceBoard In DataSet1.TempRaceResultsNoBoard _
                Where RaceBoard.BirdClock IsNot Nothing _
                 And (PlacesToDisplay = 0 Or RaceBoard.Position <= PlacesToDisplay)

            ' LoftList holds the loft names already printed. Board lofts go in first, so the
            ' second pass can skip any loft that already has a bird on the board.
            Dim LoftList As New List(Of String)

            ' The board query is enumerated here and again by CopyToDataTable. Both passes read
            ' the same staged rows, so they see the same set.
            For Each RaceBoard In BoardResultWithNoBoard
                LoftList.Add(RaceBoard.LoftName)
            Next

            ' Board rows move into TempRaceResults with their staged Position values, in ascending
            ' Position order.
            BoardResultWithNoBoard.CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)

            ' Rows ranked beyond the board, read in staged table order, which is ascending
            ' Position.
            Dim BoardResultWithNoBoard2 = From NoBoard In DataSet1.TempRaceResultsNoBoard _
                Where NoBoard.BirdClock IsNot Nothing _
                 And (PlacesToDisplay = 0 Or NoBoard.Position > PlacesToDisplay)

            ' A separator row between the board and the remaining lofts: its LoftName and Club
            ' text read as one heading across two columns. The text and flag columns are set
            ' explicitly, while Velocity, Distance and the date columns are left unset.
            Dim TitleRow As DataSet1.TempRaceResultsRow = DataSet1.TempRaceResults.NewTempRaceResultsRow
            TitleRow.RaceName = ""
            TitleRow.MemberNo = ""
            TitleRow.LoftName = "  LOFTS  NOT  MAKING  THE"
            TitleRow.RingNo = ""
            TitleRow.Letters = ""
            TitleRow.Year = ""
            TitleRow.Colour = ""
            TitleRow.Sex = ""
            TitleRow.Club = "BOARD"
            TitleRow.Union = ""
            TitleRow.Fed = ""
            TitleRow.Combine1 = ""
            TitleRow.Combine2 = ""
            TitleRow.League = ""

            TitleRow.ClubPools = ""
            TitleRow.FedPools = ""
            TitleRow.UnionPools = ""
            TitleRow.Special1 = False
            TitleRow.Special2 = False
            TitleRow.Special3 = False
            TitleRow.Special4 = False
            TitleRow.ClubSpecial = False
            TitleRow.Position = 0
            ' Added after the board rows and before the per-loft rows, so in table order it sits
            ' between them.
            DataSet1.TempRaceResults.AddTempRaceResultsRow(TitleRow)

            ' Only the first, fastest remaining bird of each loft is copied, and a loft with any
            ' bird on the board is skipped. For example, with a board of 3 and positions 1 LoftX,
            ' 2 LoftY, 3 LoftX, 4 LoftZ, 5 LoftZ, 6 LoftY, the board holds X, Y, X, and only
            ' position 4 LoftZ appears below the heading.
            For Each NoBoard In BoardResultWithNoBoard2
                If LoftList.Contains(NoBoard.LoftName) = False Then

                    ' Each kept row is copied field by field into a new TempRaceResults row.
                    ' Columns not assigned here, MemBird among them, start empty until the MemBird
                    ' pass below.
                    TitleRow = DataSet1.TempRaceResults.NewTempRaceResultsRow
                    TitleRow.RaceName = NoBoard.RaceName
                    TitleRow.MemberNo = NoBoard.MemberNo
                    TitleRow.LoftName = NoBoard.LoftName
                    TitleRow.RingNo = NoBoard.RingNo
                    TitleRow.Letters = NoBoard.Letters
                    TitleRow.Year = NoBoard.Year
                    TitleRow.Colour = NoBoard.Colour
                    TitleRow.Sex = NoBoard.Sex
                    TitleRow.Club = NoBoard.Club
                    TitleRow.Union = NoBoard.Union
                    TitleRow.Fed = NoBoard.Fed
                    TitleRow.Combine1 = NoBoard.Combine1
                    TitleRow.Combine2 = NoBoard.Combine2
                    TitleRow.League = NoBoard.League
                    TitleRow.Velocity = NoBoard.Velocity
                    TitleRow.Distance = NoBoard.Distance
                    TitleRow.Variation = NoBoard.Variation
                    TitleRow.ReleaseDT = NoBoard.ReleaseDT
                    TitleRow.ClockStartDT = NoBoard.ClockStartDT
                    TitleRow.ClockStopDT = NoBoard.ClockStopDT
                    TitleRow.BirdClockDT = NoBoard.BirdClockDT
                    TitleRow.DarkHours = NoBoard.DarkHours

                    TitleRow.ClubPools = NoBoard.ClubPools
                    TitleRow.FedPools = NoBoard.FedPools
                    TitleRow.UnionPools = NoBoard.UnionPools
                    TitleRow.Special1 = NoBoard.Special1
                    TitleRow.Special2 = NoBoard.Special2
                    TitleRow.Special3 = NoBoard.Special3
                    TitleRow.Special4 = NoBoard.Special4
                    TitleRow.ClubSpecial = NoBoard.ClubSpecial
                    ' The staged Position is kept, so positions below the heading can jump, for
                    ' example from 4 to 9.
                    TitleRow.Position = NoBoard.Position
                    DataSet1.TempRaceResults.AddTempRaceResultsRow(TitleRow)
                    ' Adding the loft now makes later, slower birds from the same loft fail the
                    ' Contains test.
                    LoftList.Add(NoBoard.LoftName)
                End If

            Next

            ' The heading row's Club text "BOARD" is one of the distinct names, so that row gets
            ' MemBird 1 like a club.
            Dim ClubList As IEnumerable(Of String) = (From TempRaceResultsRow In DataSet1.TempRaceResults _
                                                Select TempRaceResultsRow.Club).Distinct


            For Each ClubName As String In ClubList

                'CLUB RESULTS SORTED BY Position ON UNION RESULTS
                Dim Club = From TempRaceResultsRow In DataSet1.TempRaceResults _
                Where TempRaceResultsRow.Club = ClubName _
                Select TempRaceResultsRow

                'SETS MEMBER BIRD POSITION FOR EACH CLUB
                Dim ClubMemBirdResults As Integer = 0

                ' Counting runs in table order (board rows, then the heading, then the remaining
                ' lofts), so a club's MemBird carries on across the heading.
                For Each TempRaceResultsRow In Club
                    ClubMemBirdResults += 1
                    TempRaceResultsRow.MemBird = ClubMemBirdResults
                Next TempRaceResultsRow
            Next ClubName
        End If


        '**********************************************
        'FEDERATION for boarding Lofts
        '**********************************************

        If FedRadioButton.Checked = True And NoBoardLofts = False And LeagueRadioButton.Checked = False Then
            ' Federation board variant. No outstanding-clubs text is built here, so ExclClubs
            ' stays empty.
            DataSet1.TempRaceResults.Clear()
            DataSet1.TempRaceResultsNoBoard.Clear()

            Dim FedRace_sortedByVelocity As EnumerableRowCollection(Of DataSet1.RaceResultsRow) = Nothing
            ' The Distance > 0 test is stricter than the union block's Distance >= 0, so
            ' zero-distance rows never rank in federation results. IncludeJuniors picks between
            ' every Variation and only "SB" rows.
            If Settings1.Default.IncludeJuniors = True Then
                FedRace_sortedByVelocity = From RaceResultsRow In DataSet1.RaceResults _
              Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
              And RaceResultsRow.Year <> "2009" _
              And RaceResultsRow.Distance >= 0 _
              And RaceResultsRow.Velocity > 0 _
              And RaceResultsRow.Distance > 0 _
              And RaceResultsRow.BirdClock IsNot Nothing _
              And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
              And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd) _
              Order By RaceResultsRow.Velocity Descending _
              Select RaceResultsRow
            Else
                FedRace_sortedByVelocity = From RaceResultsRow In DataSet1.RaceResults _
              Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
              And RaceResultsRow.Year <> "2009" _
              And RaceResultsRow.Distance >= 0 _
              And RaceResultsRow.Velocity > 0 _
              And RaceResultsRow.Distance > 0 _
              And RaceResultsRow.BirdClock IsNot Nothing _
              And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
              And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd) _
              And RaceResultsRow.Variation = "SB" _
              Order By RaceResultsRow.Velocity Descending _
              Select RaceResultsRow
            End If

            ' An empty ranking stops the handler with a message.
            If FedRace_sortedByVelocity.Count = 0 Then
                MsgBox("No Results For Selection", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Totals are added up per club name. Each name in Clubs adds the Participants rows of
            ' this race whose Fed equals that name, outside the excluded Year value. A name listed
            ' twice in Clubs counts twice, and rows whose Fed matches no club name add nothing.
            Dim Clubs = From ClubsRow In DataSet1.Clubs Select ClubsRow.ClubName

            For Each fedclub As String In Clubs

                MembersNo = MembersNo + (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Fed = fedclub _
                                            And ParticipantsRow.Year <> "2009" _
                                            Select ParticipantsRow.Members).Sum
                BirdsNo = BirdsNo + (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Fed = fedclub _
                                            And ParticipantsRow.Year <> "2009" _
                                            Select ParticipantsRow.Birds).Sum
            Next fedclub

            'to print ALL
            'no of places to print is 0 on report indicating to print all results
            PlacesToDisplay = FedRace_sortedByVelocity.Count

            ' Blank or non-numeric text keeps the full count. Any other number becomes the copy
            ' limit.
            If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)


            End If

            ' Copies the top PlacesToDisplay rows in Velocity order into the table cleared above.
            FedRace_sortedByVelocity.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)

            ' The fastest federation row gives the best velocity.
            BestVelocity = FedRace_sortedByVelocity.First.Velocity

            Dim U = 0
            ' Positions 1 to n follow table order, which is Velocity order after the clear and
            ' ordered copy.
            For Each TempRaceResultsRow In DataSet1.TempRaceResults
                U += 1
                TempRaceResultsRow.Position = U
            Next TempRaceResultsRow

            ' MemBird here counts within each Fed value rather than each club. Fed values F1, F2,
            ' F1 in Position order give 1, 1, 2.
            Dim FedList As IEnumerable(Of String) = (From TempRaceResultsRow In DataSet1.TempRaceResults _
                                                Select TempRaceResultsRow.Fed).Distinct


            For Each FedName As String In FedList

                Dim Fed = From TempRaceResultsRow In DataSet1.TempRaceResults _
                Where TempRaceResultsRow.Fed = FedName _
                Select TempRaceResultsRow

                Dim FedMemBird As Integer = 0

                For Each TempRaceResultsRow In Fed
                    FedMemBird += 1
                    TempRaceResultsRow.MemBird = FedMemBird
                Next TempRaceResultsRow
            Next FedName

        End If
        '***********
        'federation without Lofts not Making board
        '***********

        If FedRadioButton.Checked = True And NoBoardLofts = True And LeagueRadioButton.Checked = False Then
            ' Federation no-board variant. It uses the same staging approach as the union no-board
            ' block, with the federation filters and per-club-name totals.
            DataSet1.TempRaceResults.Clear()
            DataSet1.TempRaceResultsNoBoard.Clear()


            ' Same Distance > 0, clock-window and IncludeJuniors rules as the federation board
            ' variant.
            Dim FedRace_sortedByVelocity As EnumerableRowCollection(Of DataSet1.RaceResultsRow) = Nothing
            If Settings1.Default.IncludeJuniors = True Then
                FedRace_sortedByVelocity = From RaceResultsRow In DataSet1.RaceResults _
              Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
              And RaceResultsRow.Year <> "2009" _
              And RaceResultsRow.Distance >= 0 _
              And RaceResultsRow.Velocity > 0 _
              And RaceResultsRow.Distance > 0 _
              And RaceResultsRow.BirdClock IsNot Nothing _
              And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
              And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd) _
              Order By RaceResultsRow.Velocity Descending _
              Select RaceResultsRow
            Else
                FedRace_sortedByVelocity = From RaceResultsRow In DataSet1.RaceResults _
              Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
              And RaceResultsRow.Year <> "2009" _
              And RaceResultsRow.Distance >= 0 _
              And RaceResultsRow.Velocity > 0 _
              And RaceResultsRow.Distance > 0 _
              And RaceResultsRow.BirdClock IsNot Nothing _
              And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
              And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd) _
               And RaceResultsRow.Variation = "SB" _
              Order By RaceResultsRow.Velocity Descending _
              Select RaceResultsRow
            End If

            ' An empty ranking stops the handler with both temp tables cleared.
            If FedRace_sortedByVelocity.Count = 0 Then
                MsgBox("No Results For Selection", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Totals accumulate per club name through the Fed column, as in the federation board
            ' block.
            Dim Clubs = From ClubsRow In DataSet1.Clubs Select ClubsRow.ClubName

            For Each fedclub As String In Clubs

                MembersNo = MembersNo + (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Fed = fedclub _
                                            And ParticipantsRow.Year <> "2009" _
                                            Select ParticipantsRow.Members).Sum
                BirdsNo = BirdsNo + (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Fed = fedclub _
                                            And ParticipantsRow.Year <> "2009" _
                                            Select ParticipantsRow.Birds).Sum
            Next fedclub


            'to print ALL
            'no of places to print is 0 on report indicating to print all results
            PlacesToDisplay = FedRace_sortedByVelocity.Count

            ' The value chosen here decides how many staged rows count as the board.
            If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)

            End If

            ' The whole ranking is staged in TempRaceResultsNoBoard. Only rows up to
            ' PlacesToDisplay go straight to TempRaceResults.
            FedRace_sortedByVelocity.CopyToDataTable(DataSet1.TempRaceResultsNoBoard, LoadOption.PreserveChanges)


            ' The fastest staged row gives the best velocity.
            BestVelocity = FedRace_sortedByVelocity.First.Velocity

            Dim U = 0
            ' Positions number the whole staged ranking, so later rows keep their true rank.
            For Each TempRaceResultsNoBoardRow In DataSet1.TempRaceResultsNoBoard
                U += 1
                TempRaceResultsNoBoardRow.Position = U
            Next TempRaceResultsNoBoardRow

            Dim BoardResultWithNoBoard = From RaceBoard In DataSet1.TempRaceResultsNoBoard _
                Where RaceBoard.BirdClock IsNot Nothing _
                 And (PlacesToDisplay = 0 Or RaceBoard.Position <= PlacesToDisplay)

            ' Loft names already on the board, used to limit each remaining loft to one bird.
            Dim LoftList As New List(Of String)

            For Each RaceBoard In BoardResultWithNoBoard
                LoftList.Add(RaceBoard.LoftName)
            Next

            ' Board rows are copied with their staged positions.
            BoardResultWithNoBoard.CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)

            ' Rows past the board, in ascending Position.
            Dim BoardResultWithNoBoard2 = From NoBoard In DataSet1.TempRaceResultsNoBoard _
                Where NoBoard.BirdClock IsNot Nothing _
                 And (PlacesToDisplay = 0 Or NoBoard.Position > PlacesToDisplay)

            ' This heading row has Fed set to "", so in the Fed MemBird pass below it forms its
            ' own group with MemBird 1, unless other rows also have an empty Fed.
            Dim TitleRow As DataSet1.TempRaceResultsRow = DataSet1.TempRaceResults.NewTempRaceResultsRow
            TitleRow.RaceName = ""
            TitleRow.MemberNo = ""
            TitleRow.LoftName = "  LOFTS  NOT  MAKING  THE"
            TitleRow.RingNo = ""
            TitleRow.Letters = ""
            TitleRow.Year = ""
            TitleRow.Colour = ""
            TitleRow.Sex = ""
            TitleRow.Club = "BOARD"
            TitleRow.Union = ""
            TitleRow.Fed = ""
            TitleRow.Combine1 = ""
            TitleRow.Combine2 = ""
            TitleRow.League = ""

            TitleRow.ClubPools = ""
            TitleRow.FedPools = ""
            TitleRow.UnionPools = ""
            TitleRow.Special1 = False
            TitleRow.Special2 = False
            TitleRow.Special3 = False
            TitleRow.Special4 = False
            TitleRow.ClubSpecial = False
            TitleRow.Position = 0
            DataSet1.TempRaceResults.AddTempRaceResultsRow(TitleRow)

            ' Keeps only the fastest remaining bird of each loft that has no bird on the board, by
            ' the same rules as the union no-board block.
            For Each NoBoard In BoardResultWithNoBoard2
                If LoftList.Contains(NoBoard.LoftName) = False Then

                    TitleRow = DataSet1.TempRaceResults.NewTempRaceResultsRow
                    TitleRow.RaceName = NoBoard.RaceName
                    TitleRow.MemberNo = NoBoard.MemberNo
                    TitleRow.LoftName = NoBoard.LoftName
                    TitleRow.RingNo = NoBoard.RingNo
                    TitleRow.Letters = NoBoard.Letters
                    TitleRow.Year = NoBoard.Year
                    TitleRow.Colour = NoBoard.Colour
                    TitleRow.Sex = NoBoard.Sex
                    TitleRow.Club = NoBoard.Club
                    TitleRow.Union = NoBoard.Union
                    TitleRow.Fed = NoBoard.Fed
                    TitleRow.Combine1 = NoBoard.Combine1
                    TitleRow.Combine2 = NoBoard.Combine2
                    TitleRow.League = NoBoard.League
                    TitleRow.Velocity = NoBoard.Velocity
                    TitleRow.Distance = NoBoard.Distance
                    TitleRow.Variation = NoBoard.Variation
                    TitleRow.ReleaseDT = NoBoard.ReleaseDT
                    TitleRow.ClockStartDT = NoBoard.ClockStartDT
                    TitleRow.ClockStopDT = NoBoard.ClockStopDT
                    TitleRow.BirdClockDT = NoBoard.BirdClockDT
                    TitleRow.DarkHours = NoBoard.DarkHours

                    TitleRow.ClubPools = NoBoard.ClubPools
                    TitleRow.FedPools = NoBoard.FedPools
                    TitleRow.UnionPools = NoBoard.UnionPools
                    TitleRow.Special1 = NoBoard.Special1
                    TitleRow.Special2 = NoBoard.Special2
                    TitleRow.Special3 = NoBoard.Special3
                    TitleRow.Special4 = NoBoard.Special4
                    TitleRow.ClubSpecial = NoBoard.ClubSpecial
                    ' The original rank is kept, so positions below the heading can have gaps.
                    TitleRow.Position = NoBoard.Position
                    DataSet1.TempRaceResults.AddTempRaceResultsRow(TitleRow)
                    ' Recording the loft stops its slower birds from being added.
                    LoftList.Add(NoBoard.LoftName)
                End If

            Next

            ' The distinct Fed values include the heading's empty Fed. MemBird counts within each
            ' federation in table order, board rows first.
            Dim FedList As IEnumerable(Of String) = (From TempRaceResultsRow In DataSet1.TempRaceResults _
                                                Select TempRaceResultsRow.Fed).Distinct


            For Each FedName As String In FedList

                Dim Fed = From TempRaceResultsRow In DataSet1.TempRaceResults _
                Where TempRaceResultsRow.Fed = FedName _
                Select TempRaceResultsRow

                Dim FedMemBird As Integer = 0

                For Each TempRaceResultsRow In Fed
                    FedMemBird += 1
                    TempRaceResultsRow.MemBird = FedMemBird
                Next TempRaceResultsRow
            Next FedName
        End If

        '***********
        'FEDERATION for boarding Lofts AND LEAGUE
        '***********
        If FedRadioButton.Checked = True And NoBoardLofts = False And LeagueRadioButton.Checked = True Then
            ' Federation board variant with the league button also set. There is no IncludeJuniors
            ' test, so every Variation ranks.
            DataSet1.TempRaceResults.Clear()
            DataSet1.TempRaceResultsNoBoard.Clear()


            ' Same federation eligibility and clock window, ordered by Velocity, fastest first.
            Dim FedRace_sortedByVelocity = From RaceResultsRow In DataSet1.RaceResults _
              Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
              And RaceResultsRow.Year <> "2009" _
              And RaceResultsRow.Distance >= 0 _
              And RaceResultsRow.Velocity > 0 _
              And RaceResultsRow.Distance > 0 _
              And RaceResultsRow.BirdClock IsNot Nothing _
              And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
              And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd) _
              Order By RaceResultsRow.Velocity Descending _
              Select RaceResultsRow

            ' An empty ranking stops the handler before the league section runs.
            If FedRace_sortedByVelocity.Count = 0 Then
                MsgBox("No Results For Selection", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Totals accumulate per club name through the Fed column, outside the excluded Year
            ' value.
            Dim Clubs = From ClubsRow In DataSet1.Clubs Select ClubsRow.ClubName

            For Each fedclub As String In Clubs

                MembersNo = MembersNo + (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Fed = fedclub _
                                            And ParticipantsRow.Year <> "2009" _
                                            Select ParticipantsRow.Members).Sum
                BirdsNo = BirdsNo + (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Fed = fedclub _
                                            And ParticipantsRow.Year <> "2009" _
                                            Select ParticipantsRow.Birds).Sum
            Next fedclub


            'to print ALL
            'no of places to print is 0 on report indicating to print all results
            PlacesToDisplay = FedRace_sortedByVelocity.Count

            ' Blank or non-numeric text keeps the full count.
            If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)


            End If

            ' The LEAGUE RESULTS section further down leaves the rows placed here as they are.
            FedRace_sortedByVelocity.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)


            ' The fastest ranked row gives the best velocity.
            BestVelocity = FedRace_sortedByVelocity.First.Velocity

            Dim U = 0
            ' Positions follow the Velocity order of the copy into the cleared table.
            For Each TempRaceResultsRow In DataSet1.TempRaceResults
                U += 1
                TempRaceResultsRow.Position = U
            Next TempRaceResultsRow

            ' MemBird counted within each Fed value in Position order.
            Dim FedList As IEnumerable(Of String) = (From TempRaceResultsRow In DataSet1.TempRaceResults _
                                                Select TempRaceResultsRow.Fed).Distinct


            For Each FedName As String In FedList

                Dim Fed = From TempRaceResultsRow In DataSet1.TempRaceResults _
                Where TempRaceResultsRow.Fed = FedName _
                Select TempRaceResultsRow

                Dim FedMemBird As Integer = 0

                For Each TempRaceResultsRow In Fed
                    FedMemBird += 1
                    TempRaceResultsRow.MemBird = FedMemBird
                Next TempRaceResultsRow
            Next FedName
        End If
        '***********
        'LEAGUE OF Feds without Lofts not Making board
        '***********
        If FedRadioButton.Checked = True And NoBoardLofts = True And LeagueRadioButton.Checked = True Then
            ' League-with-federation no-board variant. Both temp tables are cleared so staging
            ' starts empty.
            DataSet1.TempRaceResults.Clear()
            DataSet1.TempRaceResultsNoBoard.Clear()

            ' No IncludeJuniors test here: rows of every Variation are ranked. The LEAGUE RESULTS
            ' section further down leaves the rows placed here as they are.
            Dim FedRace_sortedByVelocity = From RaceResultsRow In DataSet1.RaceResults _
              Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
              And RaceResultsRow.Year <> "2009" _
              And RaceResultsRow.Distance >= 0 _
              And RaceResultsRow.Velocity > 0 _
              And RaceResultsRow.Distance > 0 _
              And RaceResultsRow.BirdClock IsNot Nothing _
              And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
              And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd) _
              Order By RaceResultsRow.Velocity Descending _
              Select RaceResultsRow

            ' An empty ranking stops the handler with both temp tables cleared.
            If FedRace_sortedByVelocity.Count = 0 Then
                MsgBox("No Results For Selection", MsgBoxStyle.Information)
                Exit Sub
            End If


            ' Per-club-name totals through the Fed column, as in the other federation blocks.
            Dim Clubs = From ClubsRow In DataSet1.Clubs Select ClubsRow.ClubName

            For Each fedclub As String In Clubs

                MembersNo = MembersNo + (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Fed = fedclub _
                                            And ParticipantsRow.Year <> "2009" _
                                            Select ParticipantsRow.Members).Sum
                BirdsNo = BirdsNo + (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Fed = fedclub _
                                            And ParticipantsRow.Year <> "2009" _
                                            Select ParticipantsRow.Birds).Sum
            Next fedclub


            'to print ALL
            'no of places to print is 0 on report indicating to print all results
            PlacesToDisplay = FedRace_sortedByVelocity.Count

            ' The resulting value sets the board size used to split the staged rows.
            If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)


            End If


            ' The whole ranking is staged in TempRaceResultsNoBoard for the board split below.
            FedRace_sortedByVelocity.CopyToDataTable(DataSet1.TempRaceResultsNoBoard, LoadOption.PreserveChanges)


            ' The fastest staged row gives the best velocity.
            BestVelocity = FedRace_sortedByVelocity.First.Velocity


            Dim U = 0
            ' Staged positions give each row its rank among all eligible rows.
            For Each TempRaceResultsNoBoardRow In DataSet1.TempRaceResultsNoBoard
                U += 1
                TempRaceResultsNoBoardRow.Position = U
            Next TempRaceResultsNoBoardRow

            Dim BoardResultWithNoBoard = From RaceBoard In DataSet1.TempRaceResultsNoBoard _
                Where RaceBoard.BirdClock IsNot Nothing _
                 And (PlacesToDisplay = 0 Or RaceBoard.Position <= PlacesToDisplay)

            ' Board lofts collected first, so the remaining-lofts pass can skip them.
            Dim LoftList As New List(Of String)

            For Each RaceBoard In BoardResultWithNoBoard
                LoftList.Add(RaceBoard.LoftName)
            Next

            ' Board rows copied into TempRaceResults with their staged positions.
            BoardResultWithNoBoard.CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)

            ' Rows past the board, in ascending Position.
            Dim BoardResultWithNoBoard2 = From NoBoard In DataSet1.TempRaceResultsNoBoard _
                Where NoBoard.BirdClock IsNot Nothing _
                 And (PlacesToDisplay = 0 Or NoBoard.Position > PlacesToDisplay)

            ' The heading row has Club "BOARD". This block numbers MemBird per club rather than
            ' per federation, so the heading gets MemBird 1 under "BOARD".
            Dim TitleRow As DataSet1.TempRaceResultsRow = DataSet1.TempRaceResults.NewTempRaceResultsRow
            TitleRow.RaceName = ""
            TitleRow.MemberNo = ""
            TitleRow.LoftName = "  LOFTS  NOT  MAKING  THE"
            TitleRow.RingNo = ""
            TitleRow.Letters = ""
            TitleRow.Year = ""
            TitleRow.Colour = ""
            TitleRow.Sex = ""
            TitleRow.Club = "BOARD"
            TitleRow.Union = ""
            TitleRow.Fed = ""
            TitleRow.Combine1 = ""
            TitleRow.Combine2 = ""
            TitleRow.League = ""

            TitleRow.ClubPools = ""
            TitleRow.FedPools = ""
            TitleRow.UnionPools = ""
            TitleRow.Special1 = False
            TitleRow.Special2 = False
            TitleRow.Special3 = False
            TitleRow.Special4 = False
            TitleRow.ClubSpecial = False
            TitleRow.Position = 0
            DataSet1.TempRaceResults.AddTempRaceResultsRow(TitleRow)

            ' Fastest remaining bird per loft, skipping lofts already on the board, by the same
            ' rules as the other no-board blocks.
            For Each NoBoard In BoardResultWithNoBoard2
                If LoftList.Contains(NoBoard.LoftName) = False Then

                    TitleRow = DataSet1.TempRaceResults.NewTempRaceResultsRow
                    TitleRow.RaceName = NoBoard.RaceName
                    TitleRow.MemberNo = NoBoard.MemberNo
                    TitleRow.LoftName = NoBoard.LoftName
                    TitleRow.RingNo = NoBoard.RingNo
                    TitleRow.Letters = NoBoard.Letters
                    TitleRow.Year = NoBoard.Year
                    TitleRow.Colour = NoBoard.Colour
                    TitleRow.Sex = NoBoard.Sex
                    TitleRow.Club = NoBoard.Club
                    TitleRow.Union = NoBoard.Union
                    TitleRow.Fed = NoBoard.Fed
                    TitleRow.Combine1 = NoBoard.Combine1
                    TitleRow.Combine2 = NoBoard.Combine2
                    TitleRow.League = NoBoard.League
                    TitleRow.Velocity = NoBoard.Velocity
                    TitleRow.Distance = NoBoard.Distance
                    TitleRow.Variation = NoBoard.Variation
                    TitleRow.ReleaseDT = NoBoard.ReleaseDT
                    TitleRow.ClockStartDT = NoBoard.ClockStartDT
                    TitleRow.ClockStopDT = NoBoard.ClockStopDT
                    TitleRow.BirdClockDT = NoBoard.BirdClockDT
                    TitleRow.DarkHours = NoBoard.DarkHours

                    TitleRow.ClubPools = NoBoard.ClubPools
                    TitleRow.FedPools = NoBoard.FedPools
                    TitleRow.UnionPools = NoBoard.UnionPools
                    TitleRow.Special1 = NoBoard.Special1
                    TitleRow.Special2 = NoBoard.Special2
                    TitleRow.Special3 = NoBoard.Special3
                    TitleRow.Special4 = NoBoard.Special4
                    TitleRow.ClubSpecial = NoBoard.ClubSpecial
                    ' The staged rank is kept, so positions can jump after the heading.
                    TitleRow.Position = NoBoard.Position
                    DataSet1.TempRaceResults.AddTempRaceResultsRow(TitleRow)
                    LoftList.Add(NoBoard.LoftName)
                End If

            Next

            ' Unlike the other federation blocks, MemBird here is numbered within each club name.
            Dim ClubList As IEnumerable(Of String) = (From TempRaceResultsRow In DataSet1.TempRaceResults _
                                                Select TempRaceResultsRow.Club).Distinct


            For Each ClubName As String In ClubList

                'CLUB RESULTS SORTED BY Position ON UNION RESULTS
                Dim Club = From TempRaceResultsRow In DataSet1.TempRaceResults _
                Where TempRaceResultsRow.Club = ClubName _
                Select TempRaceResultsRow

                'SETS MEMBER BIRD POSITION FOR EACH CLUB
                Dim ClubMemBirdResults As Integer = 0

                For Each TempRaceResultsRow In Club
                    ClubMemBirdResults += 1
                    TempRaceResultsRow.MemBird = ClubMemBirdResults
                Next TempRaceResultsRow
            Next ClubName
        End If

        '***********
        'COMBINE without league
        '***********
        If CombineRadioButton.Checked = True And LeagueRadioButton.Checked = False Then

            ' The combine blocks clear neither temp table, so they append to whatever the table
            ' holds, which is empty after the clear at the top unless an earlier block ran.
            ' Ranking is by LeagueVelocity, not Velocity.
            Dim CombineRace_SortedByVelocity As EnumerableRowCollection(Of DataSet1.RaceResultsRow) = Nothing
            ' IncludeJuniors chooses between every Variation and only "SB" rows, under the same
            ' Distance > 0 and clock-window filter as the federation queries.
            If Settings1.Default.IncludeJuniors = True Then
                CombineRace_SortedByVelocity = From RaceResultsRow In DataSet1.RaceResults _
              Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
              And RaceResultsRow.Year <> "2009" _
              And RaceResultsRow.Distance >= 0 _
              And RaceResultsRow.Velocity > 0 _
              And RaceResultsRow.Distance > 0 _
              And RaceResultsRow.BirdClock IsNot Nothing _
              And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
              And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd) _
              Order By RaceResultsRow.LeagueVelocity Descending _
              Select RaceResultsRow
            Else
                CombineRace_SortedByVelocity = From RaceResultsRow In DataSet1.RaceResults _
              Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
              And RaceResultsRow.Year <> "2009" _
              And RaceResultsRow.Distance >= 0 _
              And RaceResultsRow.Velocity > 0 _
              And RaceResultsRow.Distance > 0 _
              And RaceResultsRow.BirdClock IsNot Nothing _
              And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
              And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd) _
              And RaceResultsRow.Variation = "SB" _
              Order By RaceResultsRow.LeagueVelocity Descending _
              Select RaceResultsRow
            End If
            ' An empty ranking stops the handler with a message.
            If CombineRace_SortedByVelocity.Count = 0 Then
                MsgBox("No Results For Selection", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Totals add the Participants rows of this race whose Combine1 matches each club name
            ' in turn, outside the excluded Year value.
            Dim Clubs = From ClubsRow In DataSet1.Clubs Select ClubsRow.ClubName

            For Each CombineClub As String In Clubs

                MembersNo = MembersNo + (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Combine1 = CombineClub _
                                            And ParticipantsRow.Year <> "2009" _
                                            Select ParticipantsRow.Members).Sum
                BirdsNo = BirdsNo + (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Combine1 = CombineClub _
                                            And ParticipantsRow.Year <> "2009" _
                                            Select ParticipantsRow.Birds).Sum
            Next CombineClub

            'to print ALL
            'no of places to print is 0 on report indicating to print all results
            PlacesToDisplay = CombineRace_SortedByVelocity.Count

            ' Blank or non-numeric text keeps the full count.
            If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)

            End If

            ' Copies the top rows in LeagueVelocity order.
            CombineRace_SortedByVelocity.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)

            ' BestVelocity is the Velocity of the row ranked first by LeagueVelocity. The two
            ' orders can differ, so it need not be the highest Velocity in the ranking.
            BestVelocity = CombineRace_SortedByVelocity.First.Velocity

            Dim U = 0
            ' Position counts every row in the table. With the table empty before the copy,
            ' Position 1 is the top LeagueVelocity row.
            For Each TempRaceResultsRow In DataSet1.TempRaceResults
                U += 1
                TempRaceResultsRow.Position = U
            Next TempRaceResultsRow


            ' MemBird counts within each Combine1 value. Values C1, C1, C2 in Position order give
            ' 1, 2, 1.
            Dim CombineList As IEnumerable(Of String) = (From TempRaceResultsRow In DataSet1.TempRaceResults _
                                                Select TempRaceResultsRow.Combine1).Distinct


            For Each CombineName As String In CombineList

                Dim CombineClub = From TempRaceResultsRow In DataSet1.TempRaceResults _
                Where TempRaceResultsRow.Combine1 = CombineName _
                Select TempRaceResultsRow

                Dim CombineMemBird As Integer = 0

                For Each TempRaceResultsRow In CombineClub
                    CombineMemBird += 1
                    TempRaceResultsRow.MemBird = CombineMemBird
                Next TempRaceResultsRow
            Next CombineName
        End If
        '***********
        'COMBINE WITH League
        '***********
        If CombineRadioButton.Checked = True And LeagueRadioButton.Checked = True Then

            ' No IncludeJuniors test here. The LEAGUE RESULTS section further down leaves these
            ' LeagueVelocity-ordered rows as they are.
            Dim CombineRace_SortedByVelocity = From RaceResultsRow In DataSet1.RaceResults _
              Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
              And RaceResultsRow.Year <> "2009" _
              And RaceResultsRow.Distance >= 0 _
              And RaceResultsRow.Velocity > 0 _
              And RaceResultsRow.Distance > 0 _
              And RaceResultsRow.BirdClock IsNot Nothing _
              And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
              And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd) _
              Order By RaceResultsRow.LeagueVelocity Descending _
              Select RaceResultsRow
            ' An empty ranking stops the handler before the league section.
            If CombineRace_SortedByVelocity.Count = 0 Then
                MsgBox("No Results For Selection", MsgBoxStyle.Information)
                Exit Sub
            End If


            ' Totals per club name through Combine1, as in the combine block above.
            Dim Clubs = From ClubsRow In DataSet1.Clubs Select ClubsRow.ClubName

            For Each CombineClub As String In Clubs

                MembersNo = MembersNo + (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Combine1 = CombineClub _
                                            And ParticipantsRow.Year <> "2009" _
                                            Select ParticipantsRow.Members).Sum
                BirdsNo = BirdsNo + (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Combine1 = CombineClub _
                                            And ParticipantsRow.Year <> "2009" _
                                            Select ParticipantsRow.Birds).Sum
            Next CombineClub

            'to print ALL
            'no of places to print is 0 on report indicating to print all results
            PlacesToDisplay = CombineRace_SortedByVelocity.Count

            ' Blank or non-numeric text keeps the full count.
            If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)

            End If

            ' Once these rows are copied, TempRaceResults is not empty, so the row-count guard in
            ' the league section's combine part stops it from adding more.
            CombineRace_SortedByVelocity.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)

            ' Velocity of the top LeagueVelocity row.
            BestVelocity = CombineRace_SortedByVelocity.First.Velocity

            Dim U = 0
            ' Positions follow the LeagueVelocity order of the copy.
            For Each TempRaceResultsRow In DataSet1.TempRaceResults
                U += 1
                TempRaceResultsRow.Position = U
            Next TempRaceResultsRow


            ' MemBird counted within each Combine1 value in Position order.
            Dim CombineList As IEnumerable(Of String) = (From TempRaceResultsRow In DataSet1.TempRaceResults _
                                                Select TempRaceResultsRow.Combine1).Distinct


            For Each CombineName As String In CombineList

                Dim CombineClub = From TempRaceResultsRow In DataSet1.TempRaceResults _
                Where TempRaceResultsRow.Combine1 = CombineName _
                Select TempRaceResultsRow

                Dim CombineMemBird As Integer = 0

                For Each TempRaceResultsRow In CombineClub
                    CombineMemBird += 1
                    TempRaceResultsRow.MemBird = CombineMemBird
                Next TempRaceResultsRow
            Next CombineName
        End If

        '******************
        'LEAGUE RESULTS
        '******************

        If LeagueRadioButton.Checked = True Then

            ' Scheme holds the scheme box text after the check below. An empty box stops the
            ' handler, but rows copied by earlier blocks stay in the table.
            Dim Scheme As String


            '***************
            ' check that scheme is selected
            '***************
            If SchemeComboBox.Text = "" Then
                MsgBox("You have to select a scheme !")
                Exit Sub
            Else
                Scheme = SchemeComboBox.Text
            End If
            ' "A League", "B League" and "C League" shorten to "A", "B" and "C". Any other text is
            ' kept as typed.
            If Scheme = "A League" Then
                Scheme = "A"
            ElseIf Scheme = "B League" Then
                Scheme = "B"
            ElseIf Scheme = "C League" Then
                Scheme = "C"
            End If

            ' No earlier block tests for the union-and-league pair, so unless another block also
            ' ran, these rows go into the table cleared at the top and Position starts at 1.
            If LeagueRadioButton.Checked = True And UnionRadioButton.Checked = True Then

                ' Same eligibility and clock window as the federation queries, every Variation,
                ' fastest Velocity first. Totals are not set here, so the Members and Birds
                ' formulas stay empty.
                Dim UnionRace_SortedByVelocity = From RaceResultsRow In DataSet1.RaceResults _
                Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                And RaceResultsRow.Year <> "2009" _
                And RaceResultsRow.Distance >= 0 _
                And RaceResultsRow.Velocity > 0 _
                And RaceResultsRow.Distance > 0 _
                And RaceResultsRow.BirdClock IsNot Nothing _
                And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
                And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd) _
                Order By RaceResultsRow.Velocity Descending _
                Select RaceResultsRow

                ' An empty ranking stops the handler with a message.
                If UnionRace_SortedByVelocity.Count = 0 Then
                    MsgBox("No Results For Selection", MsgBoxStyle.Information)
                    Exit Sub
                End If

                'to print ALL
                'no of places to print is 0 on report indicating to print all results
                PlacesToDisplay = UnionRace_SortedByVelocity.Count

                ' Blank or non-numeric text keeps the full count.
                If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                    PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)

                End If


                ' Rows are appended in Velocity order.
                UnionRace_SortedByVelocity.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)

                ' The fastest ranked row gives the best velocity.
                BestVelocity = UnionRace_SortedByVelocity.First.Velocity

                Dim U = 0
                ' Positions number every row in TempRaceResults, including any that an earlier
                ' block left there.
                For Each TempRaceResultsRow In DataSet1.TempRaceResults
                    U += 1
                    TempRaceResultsRow.Position = U
                Next TempRaceResultsRow
            End If

            'FOR CLUB LEAGUES

            If LeagueRadioButton.Checked = True And ClubRadioButton.Checked = True Then

                ' With the club and league buttons set, the club-and-league section after the
                ' report step clears the rows placed here and copies the race in LeagueVelocity
                ' order.
                Dim ClubRace_SortedByVelocity = From RaceResultsRow In DataSet1.RaceResults _
                Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                And RaceResultsRow.Year <> "2009" _
                And RaceResultsRow.Distance >= 0 _
                And RaceResultsRow.Velocity > 0 _
                And RaceResultsRow.Distance > 0 _
                And RaceResultsRow.BirdClock IsNot Nothing _
                And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
                And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd) _
                Order By RaceResultsRow.Velocity Descending _
                Select RaceResultsRow

                ' An empty ranking stops the handler before the club report step, so the
                ' club-and-league section never runs in that case.
                If ClubRace_SortedByVelocity.Count = 0 Then
                    MsgBox("No Results For Selection", MsgBoxStyle.Information)
                    Exit Sub
                End If

                'to print ALL
                'no of places to print is 0 on report indicating to print all results
                PlacesToDisplay = ClubRace_SortedByVelocity.Count

                ' Blank or non-numeric text keeps the full count.
                If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                    PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)

                End If

                ' Rows are appended in Velocity order.
                ClubRace_SortedByVelocity.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)


                ' The fastest ranked row gives the best velocity.
                BestVelocity = ClubRace_SortedByVelocity.First.Velocity

                Dim U = 0
                ' Numbers every row in the table in order, starting at 1.
                For Each TempRaceResultsRow In DataSet1.TempRaceResults
                    U += 1
                    TempRaceResultsRow.Position = U
                Next TempRaceResultsRow
            End If


            'FOR COMBINE LEAGUES

            If LeagueRadioButton.Checked = True And CombineRadioButton.Checked = True And DataSet1.TempRaceResults.Rows.Count = 0 Then

                ' Runs only when the combine league section above placed no rows in the table.
                Dim CombineRace_SortedByVelocity = From RaceResultsRow In DataSet1.RaceResults _
                Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                And RaceResultsRow.Year <> "2009" _
                And RaceResultsRow.Distance >= 0 _
                And RaceResultsRow.Velocity > 0 _
                And RaceResultsRow.Distance > 0 _
                And RaceResultsRow.BirdClock IsNot Nothing _
                And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
                And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd) _
                Order By RaceResultsRow.Velocity Descending _
                Select RaceResultsRow

                ' An empty ranking ends the handler with a message.
                If CombineRace_SortedByVelocity.Count = 0 Then
                    MsgBox("No Results For Selection", MsgBoxStyle.Information)
                    Exit Sub
                End If

                'to print ALL
                'no of places to print is 0 on report indicating to print all results
                PlacesToDisplay = CombineRace_SortedByVelocity.Count

                ' Blank or non-numeric text keeps the full count.
                If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                    PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)

                End If
                ' Rows are copied in Velocity order into the table, which is empty at this point.
                CombineRace_SortedByVelocity.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)

                ' The fastest ranked row gives the best velocity.
                BestVelocity = CombineRace_SortedByVelocity.First.Velocity

                Dim U = 0
                ' With the table empty before the copy, Position equals Velocity rank.
                For Each TempRaceResultsRow In DataSet1.TempRaceResults
                    U += 1
                    TempRaceResultsRow.Position = U
                Next TempRaceResultsRow
            End If

            'FOR FED LEAGUES

            If LeagueRadioButton.Checked = True And FedRadioButton.Checked = True And DataSet1.TempRaceResults.Rows.Count = 0 Then

                ' Runs only when the federation league sections above placed no rows in the table.
                Dim FedRace_SortedByVelocity = From RaceResultsRow In DataSet1.RaceResults _
                Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                And RaceResultsRow.Year <> "2009" _
                And RaceResultsRow.Distance >= 0 _
                And RaceResultsRow.Velocity > 0 _
                And RaceResultsRow.Distance > 0 _
                And RaceResultsRow.BirdClock IsNot Nothing _
                And (RaceResultsRow.BirdClock >= RaceResultsRow.ClockMid _
                And RaceResultsRow.BirdClock < RaceResultsRow.ClockEnd) _
                Order By RaceResultsRow.Velocity Descending _
                Select RaceResultsRow

                ' An empty ranking ends the handler with a message.
                If FedRace_SortedByVelocity.Count = 0 Then
                    MsgBox("No Results For Selection", MsgBoxStyle.Information)
                    Exit Sub
                End If

                'to print ALL
                'no of places to print is 0 on report indicating to print all results
                PlacesToDisplay = FedRace_SortedByVelocity.Count

                ' Blank or non-numeric text keeps the full count.
                If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                    PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)

                End If

                ' The guard above means the table was empty, so these rows start at Position 1.
                FedRace_SortedByVelocity.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
                ' The fastest ranked row gives the best velocity.
                BestVelocity = FedRace_SortedByVelocity.First.Velocity

                Dim U = 0
                ' Position numbering follows the Velocity order of the copy.
                For Each TempRaceResultsRow In DataSet1.TempRaceResults
                    U += 1
                    TempRaceResultsRow.Position = U
                Next TempRaceResultsRow
            End If

        End If
        '*************************************************************************************
        'SPECIALS
        '*************************************************************************************
        'Special 1 for Union
        If Sp1RadioButton.Checked = True Then

            ' For the union itself, the Special1 query keeps rows of every Year. For any other
            ' organisation, the excluded Year value is filtered out.
            If OrganisationComboBox.Text = UName Then
                ' Keeps the race's rows with a non-zero Special1, highest first. No clock window,
                ' velocity, distance or variation filter applies to specials.
                Dim UnionRace_SortedBySpeShare = From RaceResultsRow In DataSet1.RaceResults _
                    Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                    And RaceResultsRow.Special1 <> 0 _
                    Order By RaceResultsRow.Special1 Descending _
                    Select RaceResultsRow

                ' An empty special list stops the handler with a message.
                If UnionRace_SortedBySpeShare.Count = 0 Then
                    MsgBox("No Results For Selection", MsgBoxStyle.Information)
                    Exit Sub
                End If

                'to print ALL
                'no of places to print is 0 on report indicating to print all results
                PlacesToDisplay = UnionRace_SortedBySpeShare.Count


                ' Blank or non-numeric text keeps every special row.
                If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                    PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)


                End If

                ' Specials append without clearing. If a results block above also ran, the special
                ' rows follow its rows, and the Position loop renumbers them all together.
                UnionRace_SortedBySpeShare.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
                ' BestVelocity here is the Velocity of the top Special1 row, not necessarily the
                ' fastest bird.
                BestVelocity = UnionRace_SortedBySpeShare.First.Velocity

                Dim U = 0
                ' Numbers every row in table order, from 1.
                For Each TempRaceResultsRow In DataSet1.TempRaceResults
                    U += 1
                    TempRaceResultsRow.Position = U
                Next TempRaceResultsRow

            Else

                ' Same ordering as the union branch, with the excluded Year value left out.
                Dim UnionRace_SortedBySpeShare = From RaceResultsRow In DataSet1.RaceResults _
                Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                And RaceResultsRow.Year <> "2009" _
                And RaceResultsRow.Special1 <> 0 _
                Order By RaceResultsRow.Special1 Descending _
                Select RaceResultsRow

                ' An empty special list stops the handler.
                If UnionRace_SortedBySpeShare.Count = 0 Then
                    MsgBox("No Results For Selection", MsgBoxStyle.Information)
                    Exit Sub
                End If

                'to print ALL
                'no of places to print is 0 on report indicating to print all results
                PlacesToDisplay = UnionRace_SortedBySpeShare.Count


                ' Blank or non-numeric text keeps every special row.
                If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                    PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)


                End If

                ' Rows are appended after anything already in the table.
                UnionRace_SortedBySpeShare.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
                ' Velocity of the top Special1 row.
                BestVelocity = UnionRace_SortedBySpeShare.First.Velocity

                Dim U = 0
                ' Numbers every row in table order, from 1.
                For Each TempRaceResultsRow In DataSet1.TempRaceResults
                    U += 1
                    TempRaceResultsRow.Position = U
                Next TempRaceResultsRow
            End If
        End If

        'Special 2 for Union

        If Sp2RadioButton.Checked = True Then

            ' Same union-name switch as Special 1: only the union branch keeps every Year.
            If OrganisationComboBox.Text = UName Then

                ' Non-zero Special2 rows of the race, highest first.
                Dim UnionRace_SortedBySpeShare = From RaceResultsRow In DataSet1.RaceResults _
                Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                And RaceResultsRow.Special2 <> 0 _
                Order By RaceResultsRow.Special2 Descending _
                Select RaceResultsRow

                ' An empty special list stops the handler.
                If UnionRace_SortedBySpeShare.Count = 0 Then
                    MsgBox("No Results For Selection", MsgBoxStyle.Information)
                    Exit Sub
                End If

                'to print ALL
                'no of places to print is 0 on report indicating to print all results
                PlacesToDisplay = UnionRace_SortedBySpeShare.Count


                If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                    PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)


                End If

                ' Rows are appended after anything already in the table.
                UnionRace_SortedBySpeShare.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
                ' Velocity of the top Special2 row.
                BestVelocity = UnionRace_SortedBySpeShare.First.Velocity

                Dim U = 0
                For Each TempRaceResultsRow In DataSet1.TempRaceResults
                    U += 1
                    TempRaceResultsRow.Position = U
                Next TempRaceResultsRow
            Else

                ' Same Special2 ordering with the excluded Year value left out.
                Dim UnionRace_SortedBySpeShare = From RaceResultsRow In DataSet1.RaceResults _
                Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                And RaceResultsRow.Year <> "2009" _
                And RaceResultsRow.Special2 <> 0 _
                Order By RaceResultsRow.Special2 Descending _
                Select RaceResultsRow

                If UnionRace_SortedBySpeShare.Count = 0 Then
                    MsgBox("No Results For Selection", MsgBoxStyle.Information)
                    Exit Sub
                End If

                'to print ALL
                'no of places to print is 0 on report indicating to print all results
                PlacesToDisplay = UnionRace_SortedBySpeShare.Count


                If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                    PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)


                End If

                ' Rows are appended after anything already in the table.
                UnionRace_SortedBySpeShare.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
                ' Velocity of the top Special2 row.
                BestVelocity = UnionRace_SortedBySpeShare.First.Velocity

                Dim U = 0
                For Each TempRaceResultsRow In DataSet1.TempRaceResults
                    U += 1
                    TempRaceResultsRow.Position = U
                Next TempRaceResultsRow
            End If
        End If

        'Special 3 for Union

        If Sp3RadioButton.Checked = True Then

            ' For Special 3, both branches apply the same filter, leaving out the excluded Year
            ' value whatever the organisation.
            If OrganisationComboBox.Text = UName Then

                ' Non-zero Special3 rows of the race, highest first.
                Dim UnionRace_SortedBySpeShare = From RaceResultsRow In DataSet1.RaceResults _
                Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                And RaceResultsRow.Year <> "2009" _
                And RaceResultsRow.Special3 <> 0 _
                Order By RaceResultsRow.Special3 Descending _
                Select RaceResultsRow

                If UnionRace_SortedBySpeShare.Count = 0 Then
                    MsgBox("No Results For Selection", MsgBoxStyle.Information)
                    Exit Sub
                End If

                'to print ALL
                'no of places to print is 0 on report indicating to print all results
                PlacesToDisplay = UnionRace_SortedBySpeShare.Count


                If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                    PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)


                End If

                ' Rows are appended after anything already in the table.
                UnionRace_SortedBySpeShare.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
                ' Velocity of the top Special3 row.
                BestVelocity = UnionRace_SortedBySpeShare.First.Velocity

                Dim U = 0
                For Each TempRaceResultsRow In DataSet1.TempRaceResults
                    U += 1
                    TempRaceResultsRow.Position = U
                Next TempRaceResultsRow
            Else

                ' Same query as the union branch above.
                Dim UnionRace_SortedBySpeShare = From RaceResultsRow In DataSet1.RaceResults _
                Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                And RaceResultsRow.Year <> "2009" _
                And RaceResultsRow.Special3 <> 0 _
                Order By RaceResultsRow.Special3 Descending _
                Select RaceResultsRow

                If UnionRace_SortedBySpeShare.Count = 0 Then
                    MsgBox("No Results For Selection", MsgBoxStyle.Information)
                    Exit Sub
                End If

                'to print ALL
                'no of places to print is 0 on report indicating to print all results
                PlacesToDisplay = UnionRace_SortedBySpeShare.Count


                If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                    PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)


                End If

                UnionRace_SortedBySpeShare.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
                BestVelocity = UnionRace_SortedBySpeShare.First.Velocity

                Dim U = 0
                For Each TempRaceResultsRow In DataSet1.TempRaceResults
                    U += 1
                    TempRaceResultsRow.Position = U
                Next TempRaceResultsRow
            End If
        End If

        'Special 4 for Union

        If Sp4RadioButton.Checked = True Then

            ' For Special 4, as for Special 3, both branches leave out the excluded Year value.
            If OrganisationComboBox.Text = UName Then

                ' Non-zero Special4 rows of the race, highest first.
                Dim UnionRace_SortedBySpeShare = From RaceResultsRow In DataSet1.RaceResults _
                Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                And RaceResultsRow.Year <> "2009" _
                And RaceResultsRow.Special4 <> 0 _
                Order By RaceResultsRow.Special4 Descending _
                Select RaceResultsRow

                If UnionRace_SortedBySpeShare.Count = 0 Then
                    MsgBox("No Results For Selection", MsgBoxStyle.Information)
                    Exit Sub
                End If

                'to print ALL
                'no of places to print is 0 on report indicating to print all results
                PlacesToDisplay = UnionRace_SortedBySpeShare.Count


                If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                    PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)


                End If

                ' Rows are appended after anything already in the table.
                UnionRace_SortedBySpeShare.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
                ' Velocity of the top Special4 row.
                BestVelocity = UnionRace_SortedBySpeShare.First.Velocity

                ' Numbers every row in table order, from 1.
                Dim U = 0
                For Each TempRaceResultsRow In DataSet1.TempRaceResults
                    U += 1
                    TempRaceResultsRow.Position = U


                Next TempRaceResultsRow
            Else

                ' Same query as the union branch above.
                Dim UnionRace_SortedBySpeShare = From RaceResultsRow In DataSet1.RaceResults _
                Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                And RaceResultsRow.Year <> "2009" _
                And RaceResultsRow.Special4 <> 0 _
                Order By RaceResultsRow.Special4 Descending _
                Select RaceResultsRow

                If UnionRace_SortedBySpeShare.Count = 0 Then
                    MsgBox("No Results For Selection", MsgBoxStyle.Information)
                    Exit Sub
                End If

                'to print ALL
                'no of places to print is 0 on report indicating to print all results
                PlacesToDisplay = UnionRace_SortedBySpeShare.Count


                If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                    PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)


                End If

                ' Rows are appended after anything already in the table.
                UnionRace_SortedBySpeShare.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
                BestVelocity = UnionRace_SortedBySpeShare.First.Velocity

                Dim U = 0
                For Each TempRaceResultsRow In DataSet1.TempRaceResults
                    U += 1
                    TempRaceResultsRow.Position = U
                Next TempRaceResultsRow
            End If
        End If

        'club special
        If ClubSpRadioButton.Checked = True Then

            ' The club special ranks on ClubSpecial across every Year and every club in the race.
            ' No organisation filter applies.
            Dim ClubRace_SortedBySpeShare = From RaceResultsRow In DataSet1.RaceResults _
            Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
            And RaceResultsRow.ClubSpecial <> 0 _
            Order By RaceResultsRow.ClubSpecial Descending _
            Select RaceResultsRow

            ' An empty list stops the handler with a message.
            If ClubRace_SortedBySpeShare.Count = 0 Then
                MsgBox("No Results For Selection", MsgBoxStyle.Information)
                Exit Sub
            End If

            'to print ALL
            'no of places to print is 0 on report indicating to print all results
            PlacesToDisplay = ClubRace_SortedBySpeShare.Count

            ' Blank or non-numeric text keeps every row.
            If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)

            End If

            ' Rows are appended after anything already in the table.
            ClubRace_SortedBySpeShare.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
            ' Velocity of the top ClubSpecial row.
            BestVelocity = ClubRace_SortedBySpeShare.First.Velocity

            Dim U = 0
            ' Numbers every row in table order, from 1.
            For Each TempRaceResultsRow In DataSet1.TempRaceResults
                U += 1
                TempRaceResultsRow.Position = U


            Next TempRaceResultsRow
        End If


        '****************************************
        'REPORT SELECTION
        '***************************************

        If ClubRadioButton.Checked = False Then

            ' Builds the report heading. When the special-name box is visible, it uses the special
            ' name and organisation. When a scheme is chosen, it uses the organisation and the
            ' upper-cased scheme. Otherwise it uses the organisation alone.
            Dim OrgName = ""
            If SpNameTextBox.Visible = True Then
                ' For example, special name "cup" with organisation X gives "CUP (X)".
                OrgName = SpNameTextBox.Text.ToUpper & " (" & OrganisationComboBox.Text & ")"
            Else
                If SchemeComboBox.Text <> "" Then
                    ' For example, organisation X with scheme "A League" gives "X - A LEAGUE".
                    OrgName = OrganisationComboBox.Text & " - " & SchemeComboBox.Text.ToUpper
                Else
                    OrgName = OrganisationComboBox.Text
                End If
            End If


            ' Both strings stay empty when no members were counted, which leaves the Members and
            ' Birds formulas empty.
            Dim MembersString As String = ""
            Dim BirdsString As String = ""

            If MembersNo > 0 Then
                ' The Members formula receives quoted text, such as 'Members: 12'.
                MembersString = "'Members: " & MembersNo & "'"
                ' The Birds formula gets the bare count, a numeric literal in formula syntax,
                ' whereas the club blocks below pass quoted text.
                BirdsString = BirdsNo
            End If

            ' REPORT NORMAL AND LANDSCAPE FOR UNION AND FED
            If LandscapeCheckBox.Checked = False Then
                ' SetDataSource binds DataSet1 in its current state, so the rows prepared above
                ' must all be in place before this call.
                RaceResultsRprt.SetDataSource(DataSet1)
                ' Formula fields are looked up by name in the report, so a name changed on either
                ' side must be changed on the other. Each value is wrapped in single quotes to
                ' make it a Crystal string literal, and a quote inside a name is doubled.
                RaceResultsRprt.DataDefinition.FormulaFields("OrgName").Text = "'" & OrgName.Replace("'", "''") & "'"
                RaceResultsRprt.DataDefinition.FormulaFields("RaceName").Text = "'" & Me.RaceNameListBox.Text.Replace("'", "''") & "'"
                RaceResultsRprt.DataDefinition.FormulaFields("ExclClubs").Text = "'" & OutstandingClubs.Replace("'", "''") & "'"
                ' BestVelocity is turned into text with the current culture's number format and
                ' then quoted, so the report receives a string.
                RaceResultsRprt.DataDefinition.FormulaFields("BestVelocity").Text = "'" & BestVelocity & "'"
                ' ClockMaxVar, the union's SecPerHour, is passed as quoted text.
                RaceResultsRprt.DataDefinition.FormulaFields("ClockMayVar").Text = "'" & ClockMaxVar & "'"
                RaceResultsRprt.DataDefinition.FormulaFields("Members").Text = MembersString
                RaceResultsRprt.DataDefinition.FormulaFields("Birds").Text = BirdsString
                ' The viewer on the shared Reports form is given this report, replacing whatever
                ' source it showed before.
                Reports.CrystalReportViewer1.ReportSource = RaceResultsRprt
                Reports.Show()
            Else
                ' The landscape layout adds the prize-name formulas on top of the portrait ones.
                RaceResultsRprtLandscape.SetDataSource(DataSet1)
                ' The FedPools1 and Text4 report objects are suppressed unless federation results
                ' are printed.
                If FedRadioButton.Checked = False Then
                    RaceResultsRprtLandscape.ReportDefinition.ReportObjects.Item("FedPools1").ObjectFormat.EnableSuppress = True
                    RaceResultsRprtLandscape.ReportDefinition.ReportObjects.Item("Text4").ObjectFormat.EnableSuppress = True
                End If
                ' The prize names from the race programme, with their numbered fallbacks, label
                ' the special columns.
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("SP1").Text = "'" & Prize1Nm.Replace("'", "''") & "'"
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("SP2").Text = "'" & Prize2Nm.Replace("'", "''") & "'"
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("SP3").Text = "'" & Prize3Nm.Replace("'", "''") & "'"
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("SP4").Text = "'" & Prize4Nm.Replace("'", "''") & "'"
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("OrgName").Text = "'" & OrgName.Replace("'", "''") & "'"
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("RaceName").Text = "'" & Me.RaceNameListBox.Text.Replace("'", "''") & "'"
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("ExclClubs").Text = "'" & OutstandingClubs.Replace("'", "''") & "'"
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("BestVelocity").Text = "'" & BestVelocity & "'"
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("ClockMayVar").Text = "'" & ClockMaxVar & "'"
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("Members").Text = MembersString
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("Birds").Text = BirdsString
                ' The viewer shows the landscape report instead of the portrait one.
                Reports.CrystalReportViewer1.ReportSource = RaceResultsRprtLandscape
                Reports.Show()
            End If

        End If

        '****************************************
        ' CLUB RESULTS
        '***************************************
        If ClubRadioButton.Checked = True And LeagueRadioButton.Checked = False Then

            ' The club ranking has no clock-window test, unlike the union and federation queries.
            ' Any clocked row of the race with positive velocity and distance ranks, across every
            ' club in the race.
            Dim BLRace = From RaceResultsRow In DataSet1.RaceResults _
                  Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                  And RaceResultsRow.Year <> "2009" _
                  And RaceResultsRow.Distance >= 0 _
                  And RaceResultsRow.Velocity > 0 _
                  And RaceResultsRow.Distance > 0 _
                  And RaceResultsRow.BirdClock IsNot Nothing
            Dim BLRace_SortedByVelocity As EnumerableRowCollection(Of DataSet1.RaceResultsRow) = Nothing
            ' IncludeJuniors chooses between every Variation and only "SB" rows, fastest first.
            If Settings1.Default.IncludeJuniors = True Then
                BLRace_SortedByVelocity = From RaceResultsRow In BLRace _
                Order By RaceResultsRow.Velocity Descending _
                Select RaceResultsRow
            Else
                BLRace_SortedByVelocity = From RaceResultsRow In BLRace _
                        Where RaceResultsRow.Variation = "SB" _
                        Order By RaceResultsRow.Velocity Descending _
                        Select RaceResultsRow
            End If
            ' An empty ranking ends the handler with a message.
            If BLRace_SortedByVelocity.Count = 0 Then
                MsgBox("No Results For Selection", MsgBoxStyle.Information)
                Exit Sub
            End If
            'to print ALL
            'no of places to print is 0 on report indicating to print all results

            MembersNo = (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Club = OrganisationComboBox.Text _
                                            Select ParticipantsRow.Members).Sum
            ' Club totals use only the selected club's Participants rows for this race, replacing
            ' any totals from earlier blocks.
            BirdsNo = (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Club = OrganisationComboBox.Text _
                                            Select ParticipantsRow.Birds).Sum
            ' The ranked count is the default when the places box gives 0.
            PlacesToDisplay = BLRace_SortedByVelocity.Count

            If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)

            End If

            ' Rows are appended without clearing the table, and no Position or MemBird numbering
            ' is done in this block.
            BLRace_SortedByVelocity.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
            ' The fastest ranked row gives the best velocity.
            BestVelocity = BLRace_SortedByVelocity.First.Velocity
            'find the Checklist and display on Checklist Report
            If CheckListCheckBox.Checked = True Then

                ' The clock dates of the chosen race's clocked birds outside Year "2009". Distinct
                ' keeps first-seen order, so Clubdates.First is the date of the first such row in
                ' table order, which need not be the earliest date.
                Dim Clubdates = (From RaceResultsRow In DataSet1.RaceResults _
                                       Where RaceResultsRow.Year <> "2009" _
                                       And RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                                       And RaceResultsRow.BirdClock IsNot Nothing _
                                       Select RaceResultsRow.BirdClock.Value.Date).Distinct

                ' DateValue turns the Date into text and back, keeping only the date part. The
                ' non-empty ranking checked above guarantees at least one clocked row of this race
                ' outside the excluded Year, so First finds a value.
                SetOverNightDetail(DateValue(Clubdates.First))

                ' The checklist uses its own heading and reads the Day values from class-level
                ' fields after SetOverNightDetail has run.
                ChecklistRprt.SetDataSource(DataSet1)
                ' For example, organisation X becomes 'X - CHECKLIST', with any inner quote
                ' doubled.
                ChecklistRprt.DataDefinition.FormulaFields("OrgName").Text = "'" & OrganisationComboBox.Text.ToUpper.Replace("'", "''") & " - CHECKLIST'"
                ChecklistRprt.DataDefinition.FormulaFields("RaceName").Text = "'" & Me.RaceNameListBox.Text.Replace("'", "''") & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day1CloseTime").Text = "'" & Day1CloseTime & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day2DarkHours").Text = "'" & Day2DarkHours & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day2OpenTime").Text = "'" & Day2OpenTime & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day2CloseTime").Text = "'" & Day2CloseTime & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day3DarkHours").Text = "'" & Day3DarkHours & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day3OpenTime").Text = "'" & Day3OpenTime & "'"
                Reports.CrystalReportViewer1.ReportSource = ChecklistRprt
                Reports.Show()
                ' Clearing the places box and returning here skips the no-board checkbox reset at
                ' the end of the handler.
                PlacesToPrintTextBox.Clear()
                Exit Sub
            Else
                Dim MembersString As String = ""
                Dim BirdsString As String = ""
                ' Here both Members and Birds go to the report as quoted text, for example
                ' 'Members: 12' and 'Birds: 140'.
                If MembersNo > 0 Then
                    MembersString = "'Members: " & MembersNo & "'"
                    BirdsString = "'Birds: " & BirdsNo & "'"
                End If

                If LandscapeCheckBox.Checked = False Then

                    ClubRaceResultRprt.SetDataSource(DataSet1)

                    ' Inside this block the club button is always checked, so the club's full name
                    ' from Clubs is used. First throws when no Clubs row has the selected
                    ' ClubName.
                    If ClubRadioButton.Checked = True Then
                        Dim ClubRow = (From ClubsRow In DataSet1.Clubs Where ClubsRow.ClubName = OrganisationComboBox.Text).First
                        ClubRaceResultRprt.DataDefinition.FormulaFields("OrgName").Text = "'" & ClubRow.ClubFullName.Replace("'", "''") & "'"
                    Else
                        ClubRaceResultRprt.DataDefinition.FormulaFields("OrgName").Text = "'" & OrganisationComboBox.Text.ToUpper.Replace("'", "''") & "'"
                    End If
                    ClubRaceResultRprt.DataDefinition.FormulaFields("RaceName").Text = "'" & Me.RaceNameListBox.Text.Replace("'", "''") & "'"
                    ClubRaceResultRprt.DataDefinition.FormulaFields("BestVelocity").Text = "'" & BestVelocity & "'"
                    ClubRaceResultRprt.DataDefinition.FormulaFields("ClockMayVar").Text = "'" & ClockMaxVar & "'"
                    ClubRaceResultRprt.DataDefinition.FormulaFields("Members").Text = MembersString
                    ClubRaceResultRprt.DataDefinition.FormulaFields("Birds").Text = BirdsString
                    Reports.CrystalReportViewer1.ReportSource = ClubRaceResultRprt
                    Reports.Show()
                Else

                    ' The landscape club report adds the prize-name formulas.
                    ClubRaceResultsRprtLandscape.SetDataSource(DataSet1)
                    ' The same Clubs lookup applies, so the selected club must exist in Clubs.
                    If ClubRadioButton.Checked = True Then
                        Dim ClubRow = (From ClubsRow In DataSet1.Clubs Where ClubsRow.ClubName = OrganisationComboBox.Text).First
                        ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("OrgName").Text = "'" & ClubRow.ClubFullName.Replace("'", "''") & "'"
                    Else
                        ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("OrgName").Text = "'" & OrganisationComboBox.Text.ToUpper.Replace("'", "''") & "'"
                    End If
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("SP1").Text = "'" & Prize1Nm.Replace("'", "''") & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("SP2").Text = "'" & Prize2Nm.Replace("'", "''") & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("SP3").Text = "'" & Prize3Nm.Replace("'", "''") & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("SP4").Text = "'" & Prize4Nm.Replace("'", "''") & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("RaceName").Text = "'" & Me.RaceNameListBox.Text.Replace("'", "''") & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("BestVelocity").Text = "'" & BestVelocity & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("ClockMayVar").Text = "'" & ClockMaxVar & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("Members").Text = MembersString
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("Birds").Text = BirdsString
                    ' The viewer shows the landscape club report.
                    Reports.CrystalReportViewer1.ReportSource = ClubRaceResultsRprtLandscape
                    Reports.Show()
                End If

            End If
        End If

        '****************
        'for club report using league scheme
        If ClubRadioButton.Checked = True And LeagueRadioButton.Checked = True Then

            ' League version of the club ranking: ordered by LeagueVelocity, with no clock window
            ' and no IncludeJuniors test. Only Distance >= 0 is required, so zero-distance rows
            ' rank here, unlike the non-league club query.
            Dim ClubRace_SortedByVelocity = From RaceResultsRow In DataSet1.RaceResults _
                Where RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                And RaceResultsRow.Year <> "2009" _
                And RaceResultsRow.Distance >= 0 _
                And RaceResultsRow.Velocity > 0 _
                And RaceResultsRow.Distance >= 0 _
                And RaceResultsRow.BirdClock IsNot Nothing _
                Order By RaceResultsRow.LeagueVelocity Descending _
                Select RaceResultsRow

            ' An empty ranking stops the handler; rows the league section copied for the club stay
            ' in the table.
            If ClubRace_SortedByVelocity.Count = 0 Then
                MsgBox("No Results For Selection", MsgBoxStyle.Information)
                Exit Sub
            End If
            'to print ALL
            'no of places to print is 0 on report indicating to print all results
            MembersNo = (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Club = OrganisationComboBox.Text _
                                            Select ParticipantsRow.Members).Sum
            ' Totals come only from the selected club's Participants rows for the race.
            BirdsNo = (From ParticipantsRow In DataSet1.Participants _
                                            Where ParticipantsRow.RaceName = Me.RaceNameListBox.Text _
                                            And ParticipantsRow.Club = OrganisationComboBox.Text _
                                            Select ParticipantsRow.Birds).Sum

            ' The ranked count is the default when the places box gives 0.
            PlacesToDisplay = ClubRace_SortedByVelocity.Count

            If Val(Me.PlacesToPrintTextBox.Text) <> 0 Then
                PlacesToDisplay = Val(Me.PlacesToPrintTextBox.Text)

            End If


            ' Replaces the Velocity-ordered rows the LEAGUE RESULTS section placed for the club.
            DataSet1.TempRaceResults.Clear()
            ' Rows are copied in LeagueVelocity order, with no Position or MemBird numbering
            ' afterwards.
            ClubRace_SortedByVelocity.Take(PlacesToDisplay).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
            ' BestVelocity is the Velocity of the top LeagueVelocity row.
            BestVelocity = ClubRace_SortedByVelocity.First.Velocity

            'find the Checklist and display on Checklist Report

            If CheckListCheckBox.Checked = True Then

                ' Same date lookup as the non-league club checklist. The non-empty ranking above
                ' again guarantees that a date exists.
                Dim Clubdates = (From RaceResultsRow In DataSet1.RaceResults _
                                       Where RaceResultsRow.Year <> "2009" _
                                       And RaceResultsRow.RaceName = Me.RaceNameListBox.Text _
                                       And RaceResultsRow.BirdClock IsNot Nothing _
                                       Select RaceResultsRow.BirdClock.Value.Date).Distinct

                ' Runs before the Day formulas below read their class-level values.
                SetOverNightDetail(DateValue(Clubdates.First))

                ChecklistRprt.SetDataSource(DataSet1)
                ChecklistRprt.DataDefinition.FormulaFields("OrgName").Text = "'" & OrganisationComboBox.Text.ToUpper.Replace("'", "''") & " - CHECKLIST'"
                ChecklistRprt.DataDefinition.FormulaFields("RaceName").Text = "'" & Me.RaceNameListBox.Text.Replace("'", "''") & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day1CloseTime").Text = "'" & Day1CloseTime & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day2DarkHours").Text = "'" & Day2DarkHours & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day2OpenTime").Text = "'" & Day2OpenTime & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day2CloseTime").Text = "'" & Day2CloseTime & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day3DarkHours").Text = "'" & Day3DarkHours & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day3OpenTime").Text = "'" & Day3OpenTime & "'"
                Reports.CrystalReportViewer1.ReportSource = ChecklistRprt
                Reports.Show()
                ' Returning here also skips the no-board checkbox reset.
                PlacesToPrintTextBox.Clear()
                Exit Sub
            Else
                Dim MembersString As String = ""
                Dim BirdsString As String = ""
                ' Both totals are quoted text when any members were counted.
                If MembersNo > 0 Then
                    MembersString = "'Members: " & MembersNo & "'"
                    BirdsString = "'Birds: " & BirdsNo & "'"
                End If

                If LandscapeCheckBox.Checked = False Then

                    ClubRaceResultRprt.SetDataSource(DataSet1)


                    If ClubRadioButton.Checked = True Then
                        ' Only the portrait club report adds the scheme to the heading. For
                        ' example, full name X with scheme "A League" gives 'X - A League'.
                        Dim ClubRow = (From ClubsRow In DataSet1.Clubs Where ClubsRow.ClubName = OrganisationComboBox.Text).First
                        ClubRaceResultRprt.DataDefinition.FormulaFields("OrgName").Text = "'" & (ClubRow.ClubFullName & " - " & SchemeComboBox.Text).Replace("'", "''") & "'"
                    Else
                        ClubRaceResultRprt.DataDefinition.FormulaFields("OrgName").Text = "'" & OrganisationComboBox.Text.ToUpper.Replace("'", "''") & "'"
                    End If
                    ClubRaceResultRprt.DataDefinition.FormulaFields("RaceName").Text = "'" & Me.RaceNameListBox.Text.Replace("'", "''") & "'"
                    ClubRaceResultRprt.DataDefinition.FormulaFields("BestVelocity").Text = "'" & BestVelocity & "'"
                    ClubRaceResultRprt.DataDefinition.FormulaFields("ClockMayVar").Text = "'" & ClockMaxVar & "'"
                    ClubRaceResultRprt.DataDefinition.FormulaFields("Members").Text = MembersString
                    ClubRaceResultRprt.DataDefinition.FormulaFields("Birds").Text = BirdsString
                    Reports.CrystalReportViewer1.ReportSource = ClubRaceResultRprt
                    Reports.Show()
                Else

                    ' The landscape club report heading shows the club's full name without the
                    ' scheme.
                    ClubRaceResultsRprtLandscape.SetDataSource(DataSet1)

                    If ClubRadioButton.Checked = True Then
                        Dim ClubRow = (From ClubsRow In DataSet1.Clubs Where ClubsRow.ClubName = OrganisationComboBox.Text).First
                        ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("OrgName").Text = "'" & ClubRow.ClubFullName.Replace("'", "''") & "'"
                    Else
                        ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("OrgName").Text = "'" & OrganisationComboBox.Text.ToUpper.Replace("'", "''") & "'"
                    End If
                    ' The prize names label the special columns.
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("SP1").Text = "'" & Prize1Nm.Replace("'", "''") & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("SP2").Text = "'" & Prize2Nm.Replace("'", "''") & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("SP3").Text = "'" & Prize3Nm.Replace("'", "''") & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("SP4").Text = "'" & Prize4Nm.Replace("'", "''") & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("RaceName").Text = "'" & Me.RaceNameListBox.Text.Replace("'", "''") & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("BestVelocity").Text = "'" & BestVelocity & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("ClockMayVar").Text = "'" & ClockMaxVar & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("Members").Text = MembersString
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("Birds").Text = BirdsString
                    Reports.CrystalReportViewer1.ReportSource = ClubRaceResultsRprtLandscape
                    Reports.Show()
                End If
            End If
        End If
        ' Unchecks the no-board checkbox once a report has been shown. The checklist paths and
        ' every early exit return before this line and leave it as it was.
        NoBoardLoftsCheckBox.Checked = False

    End Sub

#End Region

 
End Class
