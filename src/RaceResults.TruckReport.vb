' Builds a ranked race-results table for the selected organisation or scheme and shows it through
' one of several Crystal reports. PrintTruckReport clears DataSet1.TempRaceResults, then runs the
' blocks matching the Union, Fed, Combine, Club and League radio buttons and the NoBoardLofts
' flag. Each block filters DataSet1.RaceResults, orders it by Velocity descending and copies the
' requested places into TempRaceResults; every block except the non-league club one then numbers
' Position from 1. The no-board variants stage every result in TempRaceResultsNoBoard first, then
' append a separator row and the best later bird of each loft not yet placed. Values gathered on
' the way (best velocity, member and bird totals, outstanding clubs, SecPerHour) reach the report
' as formula-field strings before the Reports form is shown.
Option Strict Off
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Security.Permissions
Imports CrystalDecisions.ReportSource
Imports System.Web.Script.Serialization

Partial Public Class RaceResults
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the form, fills the temporary tables and shows a report. Each Exit Sub leaves the
    ''' tables as far as they were filled and skips the reset of NoBoardLoftsCheckBox at the end.
    ''' </summary>
    Public Sub PrintTruckReport()
        Dim SecPerHour As Integer

        ' Comparing a String to Nothing with = treats Nothing as an empty string, so an empty
        ' selection is caught here. The special name is required only while its text box is
        ' visible.
        If OrganisationComboBox.Text = Nothing Then
            MsgBox("you must select an Organisation !", MsgBoxStyle.Information)
            Exit Sub
        ElseIf (SpNameTextBox.Visible = True) And (SpNameTextBox.Text = Nothing) Then
            MsgBox("you must enter the Special Name !", MsgBoxStyle.Information)
            Exit Sub
        End If

        'get union sec per hour

        Dim UnionInfo = From row In DataSet1.UnionInfo
        ' SecPerHour comes from the first UnionInfo row and is later handed to every report as the
        ' ClockMayVar formula. First throws when UnionInfo has no rows.
        SecPerHour = UnionInfo.First.SecPerHour

        'get outstanding clubs for pools that have participated
        Dim Clubs = From row In DataSet1.Clubs
        ' This is the only clear the Combine, League and Club blocks get, so they rely on it to
        ' start from an empty TempRaceResults before rows are appended and numbered.
        DataSet1.TempRaceResults.Clear()
        Dim NoOfPlaces As Integer = 0

        ' Distinct names of clubs that have results for the selected organisation. The
        ' outstanding-clubs scan below treats any club not in this list as not yet reported.
        Dim ClubPartList = (From row In DataSet1.RaceResults Where row.UnionName = OrganisationComboBox.Text
                        Select row.ClubName Distinct)

        ' Outclubs is filled only by the two Union blocks. On every other path it stays empty, so
        ' the ExclClubs formula receives an empty quoted string.
        Dim Outclubs As String = ""

        ' Velocity, TotalMembers and TotalBirds are set inside whichever block runs and are read
        ' when the formula fields are filled. The Fed and Combine blocks add to the totals, so
        ' they depend on the zero start here.
        Dim Velocity As Decimal = 0
        Dim TotalMembers As Integer = 0
        Dim TotalBirds As Integer = 0

        ' Union scope without the no-board option ranks all results for the organisation and keeps
        ' only the requested number of places.
        If UnionRadioButton.Checked = True And NoBoardLofts = False And LeagueRadioButton.Checked = False Then
            DataSet1.TempRaceResults.Clear()
            DataSet1.TempRaceResultsNoBoard.Clear()


            ' A club with no results is listed as outstanding when it has no Participants row at
            ' all, or when its first Participants row has both Members and Birds non-zero. A club
            ' whose first row shows zero members or zero birds is taken as not competing and left
            ' off. Each listed name is followed by a five-character separator.
            For Each row In Clubs
                If ClubPartList.Contains(row.ClubName) = False Then
                    Dim ParticipantBird = From participant In DataSet1.Participants Where participant.ClubName = row.ClubName
                    If ParticipantBird.Count = 0 Then
                        Outclubs = Outclubs & row.ClubName & "  -  "
                    ElseIf ParticipantBird.First.Members <> 0 And ParticipantBird.First.Birds <> 0 Then
                        Outclubs = Outclubs & row.ClubName & "  -  "
                    End If
                End If
            Next

            If Outclubs <> "" Then
                ' Mid from position 1 with Len - 5 drops the trailing five-character separator.
                ' For example, "Ash  -  Elm  -  " (16 chars) becomes "Ash  -  Elm" (11 chars)
                ' before the heading is prefixed.
                Outclubs = "CLUBS OUTSTANDING:  " & Mid(Outclubs, 1, Len(Outclubs) - 5)
            Else
                Outclubs = ""
            End If

            ' The query is deferred, so Count, Take and First each re-run the filter and the
            ' descending sort over RaceResults. First therefore returns the fastest bird, which
            ' supplies BestVelocity.
            Dim rankedResults = (From row In DataSet1.RaceResults Where row.UnionName = OrganisationComboBox.Text _
                                      Select row Order By row.Velocity Descending)

            'race results get

            If rankedResults.Count = 0 Then
                MsgBox("No Results For Selection", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' These totals sum the Participants rows whose ClubName equals the selected
            ' organisation text. With no such rows both sums are 0, and a zero member total later
            ' leaves the Members and Birds formulas empty.
            TotalMembers = (From row In DataSet1.Participants Where row.ClubName = OrganisationComboBox.Text Select row.Members).Sum
            TotalBirds = (From row In DataSet1.Participants Where row.ClubName = OrganisationComboBox.Text Select row.Birds).Sum


            NoOfPlaces = rankedResults.Count

            ' Val reads the leading number of the text, so blank or non-numeric input gives 0 and
            ' keeps every place. With Option Strict Off a fractional value is rounded when
            ' assigned to the Integer, so "12.7" prints 13 places. Take returns every row when the
            ' number exceeds the count: 20 requested of 15 results gives 15.
            If Val(PlacesToPrintTextBox.Text) <> 0 Then NoOfPlaces = Val(PlacesToPrintTextBox.Text)

            ' CopyToDataTable appends into the freshly cleared typed table in ranked order. That
            ' order is what lets the loop below number Position by table order.
            rankedResults.Take(NoOfPlaces).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)

            Velocity = rankedResults.First.Velocity

            Dim position As Integer = 0

            ' Position runs 1, 2, 3 and so on in the order rows were appended, which is fastest
            ' first.
            For Each row In DataSet1.TempRaceResults
                position = position + 1
                row.Position = position
            Next

            ' MemBird is a rank within each Scheme value. The table is walked once per distinct
            ' scheme in velocity order, so rows with schemes A, B, A, B, A get MemBird 1, 1, 2, 2,
            ' 3.
            Dim schemes = (From item In DataSet1.TempRaceResults Select SchemeName = item.Scheme Distinct)

            For Each schemeName In schemes
                Dim byscheme = From row In DataSet1.TempRaceResults Where row.Scheme = schemeName
                Dim schemePosition = 0
                For Each row In byscheme
                    schemePosition = schemePosition + 1
                    row.MemBird = schemePosition
                Next
            Next

        End If

        ' Union scope with the no-board option prints the requested places as usual, then a
        ' separator row, then the fastest remaining bird of each loft that has no bird among those
        ' places.
        If UnionRadioButton.Checked = True And NoBoardLofts = True And LeagueRadioButton.Checked = False Then
            DataSet1.TempRaceResults.Clear()
            DataSet1.TempRaceResultsNoBoard.Clear()


            For Each row In Clubs
                If ClubPartList.Contains(row.ClubName) = False Then
                    Dim ParticipantBird = From participant In DataSet1.Participants Where participant.ClubName = row.ClubName
                    If ParticipantBird.Count = 0 Then
                        Outclubs = Outclubs & row.ClubName & "  -  "
                    ElseIf ParticipantBird.First.Members <> 0 And ParticipantBird.First.Birds <> 0 Then
                        Outclubs = Outclubs & row.ClubName & "  -  "
                    End If
                End If
            Next

            If Outclubs <> "" Then
                Outclubs = "CLUBS OUTSTANDING:  " & Mid(Outclubs, 1, Len(Outclubs) - 5)
            Else
                Outclubs = ""
            End If

            Dim rankedResults = (From row In DataSet1.RaceResults Where row.UnionName = OrganisationComboBox.Text _
                                      Select row Order By row.Velocity Descending)

            'race results get

            If rankedResults.Count = 0 Then
                MsgBox("No Results For Selection2", MsgBoxStyle.Information)
                Exit Sub
            End If

            TotalMembers = (From row In DataSet1.Participants Where row.ClubName = OrganisationComboBox.Text Select row.Members).Sum
            TotalBirds = (From row In DataSet1.Participants Where row.ClubName = OrganisationComboBox.Text Select row.Birds).Sum
            NoOfPlaces = rankedResults.Count

            If Val(PlacesToPrintTextBox.Text) <> 0 Then NoOfPlaces = Val(PlacesToPrintTextBox.Text)

            ' Every ranked row is copied here, not just the requested places, because the rows
            ' beyond the cut are scanned for lofts below.
            rankedResults.CopyToDataTable(DataSet1.TempRaceResultsNoBoard, LoadOption.PreserveChanges)

            Velocity = rankedResults.First.Velocity

            ' Positions are assigned in the staging table before the split. Rows carried over
            ' after the separator therefore keep their overall finishing position rather than
            ' continuing the printed sequence.
            Dim position As Integer = 0

            For Each row In DataSet1.TempRaceResultsNoBoard
                position = position + 1
                row.Position = position
            Next

            ' ResultsWithLofts is also deferred and is enumerated twice, once for the loft list
            ' and once for the copy. Both passes yield the same rows because
            ' TempRaceResultsNoBoard does not change in between.
            Dim ResultsWithLofts = From row In DataSet1.TempRaceResultsNoBoard Take NoOfPlaces
            ' boardLofts holds every loft already printed. It grows as later lofts are added, so
            ' each loft appears at most once after the separator.
            Dim boardLofts As New List(Of String)

            For Each row In ResultsWithLofts
                boardLofts.Add(row.LoftName)
            Next


            ' The copied rows already carry Position 1 to NoOfPlaces from the staging table.
            ResultsWithLofts.CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)

            ' Skip with the same NoOfPlaces yields exactly the rows Take left out, still in
            ' velocity order.
            Dim ResultsNoLofts = From row In DataSet1.TempRaceResultsNoBoard Skip NoOfPlaces
            Dim RaceResultDr As DataSet1.TempRaceResultsRow = DataSet1.TempRaceResults.NewTempRaceResultsRow

            ' The separator row fills every listed column with an empty string, zero, False or
            ' midnight, so it carries no result data. Its LoftName and Club texts read together as
            ' one heading across the report, and Position 0 keeps it outside the 1-based
            ' numbering.
            With RaceResultDr
                .RaceName = ""
                .MemberNo = ""
                .LoftName = "  LOFTS  NOT  MAKING  THE"
                .RingNo = ""
                .Letters = ""
                .Year = ""
                .Colour = ""
                .Sex = ""
                .Club = "BOARD"
                .Union = ""
                .Fed = ""
                .Combine1 = ""
                .Combine2 = ""
                .League = ""
                .Velocity = 0
                .Distance = 0
                .Variation = 0
                .ReleaseDT = #12:00:00 AM#
                .ClockStartDT = #12:00:00 AM#
                .ClockStopDT = #12:00:00 AM#
                .BirdClockDT = #12:00:00 AM#
                .DarkHours = #12:00:00 AM#
                .ClubPools = ""
                .FedPools = ""
                .UnionPools = ""
                .Special1 = False
                .Special2 = False
                .Special3 = False
                .Special4 = False
                .ClubSpecial = False
                .Position = 0
            End With

            ' The separator is added after the top places and before any later lofts. Its place in
            ' table order is what divides the two groups on the report.
            DataSet1.TempRaceResults.AddTempRaceResultsRow(RaceResultDr)

            ' Worked case with NoOfPlaces 3 and lofts in velocity order X, Y, X, Z, Z, W: X, Y and
            ' X print as positions 1 to 3. Z at position 4 is added, the second Z at 5 is skipped
            ' because Z was just recorded, and W is added with position 6.
            For Each row In ResultsNoLofts
                If boardLofts.Contains(row.LoftName) = False Then
                    RaceResultDr = DataSet1.TempRaceResults.NewTempRaceResultsRow
                    With RaceResultDr
                        .RaceName = row.RaceName
                        .MemberNo = row.MemberNo
                        .LoftName = row.LoftName
                        .RingNo = row.RingNo
                        .Letters = row.Letters
                        .Year = row.Year
                        .Colour = row.Colour
                        .Sex = row.Sex
                        .Club = row.Club
                        .Union = row.Union
                        .Fed = row.Fed
                        .Combine1 = row.Combine1
                        .Combine2 = row.Combine2
                        .League = row.League
                        .Velocity = row.Velocity
                        .Distance = row.Distance
                        .Variation = row.Variation
                        .ReleaseDT = row.ReleaseDT
                        .ClockStartDT = row.ClockStartDT
                        .ClockStopDT = row.ClockStopDT
                        .BirdClockDT = row.BirdClockDT
                        .DarkHours = row.DarkHours
                        .ClubPools = row.ClubPools
                        .FedPools = row.FedPools
                        .UnionPools = row.UnionPools
                        .Special1 = row.Special1
                        .Special2 = row.Special2
                        .Special3 = row.Special3
                        .Special4 = row.Special4
                        .ClubSpecial = row.ClubSpecial
                        ' Position is copied from the staging row, so the bird keeps its overall
                        ' place. This leaves gaps in the numbering where skipped birds were.
                        .Position = row.Position
                    End With
                    DataSet1.TempRaceResults.AddTempRaceResultsRow(RaceResultDr)
                    ' Recording the loft right after adding it limits each loft to its fastest
                    ' bird below the separator.
                    boardLofts.Add(row.LoftName)
                End If
            Next

            ' Scheme ranking here covers all of TempRaceResults as built above, including the
            ' separator and the rows after it.
            Dim schemes = (From item In DataSet1.TempRaceResults Select SchemeName = item.Scheme Distinct)

            For Each schemeName In schemes
                Dim byscheme = From row In DataSet1.TempRaceResults Where row.Scheme = schemeName
                Dim schemePosition = 0
                For Each row In byscheme
                    schemePosition = schemePosition + 1
                    row.MemBird = schemePosition
                Next
            Next

        End If

        'fed race check
        If FedRadioButton.Checked = True And NoBoardLofts = False And LeagueRadioButton.Checked = False Then
            ' Fed scope without the no-board option ranks and selects places as the plain Union
            ' block does. Member and bird totals come from every club of the organisation, and no
            ' outstanding-club list is built.
            DataSet1.TempRaceResults.Clear()
            DataSet1.TempRaceResultsNoBoard.Clear()

            Dim rankedResults = (From row In DataSet1.RaceResults Where row.UnionName = OrganisationComboBox.Text _
                                      Select row Order By row.Velocity Descending)

            'race results get

            If rankedResults.Count = 0 Then
                MsgBox("No Results For Selection", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Club names registered under the selected organisation; each one is used as a key
            ' into Participants below.
            Dim fedList = (From row In DataSet1.Clubs Where row.UnionName = OrganisationComboBox.Text Select row.ClubName)

            For Each row In fedList
                ' Each club adds the sum of its Participants rows that also carry the
                ' organisation's UnionName, so clubs with 12 and 9 members give TotalMembers 21. A
                ' club name listed twice in Clubs is counted twice.
                TotalMembers = TotalMembers + (From row1 In DataSet1.Participants Where row1.ClubName = row And row1.UnionName = OrganisationComboBox.Text Select row1.Members).Sum
                TotalBirds = TotalBirds + (From row1 In DataSet1.Participants Where row1.ClubName = row And row1.UnionName = OrganisationComboBox.Text Select row1.Birds).Sum
            Next

            NoOfPlaces = rankedResults.Count

            If Val(PlacesToPrintTextBox.Text) <> 0 Then NoOfPlaces = Val(PlacesToPrintTextBox.Text)

            rankedResults.Take(NoOfPlaces).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
            Velocity = rankedResults.First.Velocity

            Dim position As Integer = 0

            For Each row In DataSet1.TempRaceResults
                position = position + 1
                row.Position = position
            Next

            Dim schemes = (From row In DataSet1.TempRaceResults Select SchemeName = row.Scheme Distinct)

            For Each schemeName In schemes
                Dim byscheme = From row In DataSet1.TempRaceResults Where row.Scheme = schemeName
                Dim schemePosition = 0
                For Each row In byscheme
                    schemePosition = schemePosition + 1
                    row.MemBird = schemePosition
                Next
            Next
        End If

        ' Fed scope with the no-board option combines the Fed-style totals with the same staging,
        ' separator and loft filtering as the Union no-board block.
        If FedRadioButton.Checked = True And NoBoardLofts = True And LeagueRadioButton.Checked = False Then
            DataSet1.TempRaceResults.Clear()
            DataSet1.TempRaceResultsNoBoard.Clear()

            Dim rankedResults = (From row In DataSet1.RaceResults Where row.UnionName = OrganisationComboBox.Text _
                                      Select row Order By row.Velocity Descending)

            'race results get

            If rankedResults.Count = 0 Then
                MsgBox("No Results For Selection4", MsgBoxStyle.Information)
                Exit Sub
            End If

            Dim fedList = (From row In DataSet1.Clubs Where row.UnionName = OrganisationComboBox.Text Select row.ClubName)

            For Each row In fedList
                TotalMembers = TotalMembers + (From row1 In DataSet1.Participants Where row1.ClubName = row And row1.UnionName = OrganisationComboBox.Text Select row1.Members).Sum
                TotalBirds = TotalBirds + (From row1 In DataSet1.Participants Where row1.ClubName = row And row1.UnionName = OrganisationComboBox.Text Select row1.Birds).Sum
            Next

            NoOfPlaces = rankedResults.Count

            If Val(PlacesToPrintTextBox.Text) <> 0 Then NoOfPlaces = Val(PlacesToPrintTextBox.Text)

            rankedResults.CopyToDataTable(DataSet1.TempRaceResultsNoBoard, LoadOption.PreserveChanges)

            Velocity = rankedResults.First.Velocity

            Dim position As Integer = 0

            For Each row In DataSet1.TempRaceResultsNoBoard
                position = position + 1
                row.Position = position
            Next

            Dim ResultsWithLofts = From row In DataSet1.TempRaceResultsNoBoard Take NoOfPlaces
            Dim boardLofts As New List(Of String)

            For Each row In ResultsWithLofts
                boardLofts.Add(row.LoftName)
            Next


            ResultsWithLofts.CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)

            Dim ResultsNoLofts = From row In DataSet1.TempRaceResultsNoBoard Skip NoOfPlaces
            Dim RaceResultDr As DataSet1.TempRaceResultsRow = DataSet1.TempRaceResults.NewTempRaceResultsRow

            With RaceResultDr
                .RaceName = ""
                .MemberNo = ""
                .LoftName = "  LOFTS  NOT  MAKING  THE"
                .RingNo = ""
                .Letters = ""
                .Year = ""
                .Colour = ""
                .Sex = ""
                .Club = "BOARD"
                .Union = ""
                .Fed = ""
                .Combine1 = ""
                .Combine2 = ""
                .League = ""
                .Velocity = 0
                .Distance = 0
                .Variation = 0
                .ReleaseDT = #12:00:00 AM#
                .ClockStartDT = #12:00:00 AM#
                .ClockStopDT = #12:00:00 AM#
                .BirdClockDT = #12:00:00 AM#
                .DarkHours = #12:00:00 AM#
                .ClubPools = ""
                .FedPools = ""
                .UnionPools = ""
                .Special1 = False
                .Special2 = False
                .Special3 = False
                .Special4 = False
                .ClubSpecial = False
                .Position = 0
            End With

            DataSet1.TempRaceResults.AddTempRaceResultsRow(RaceResultDr)

            For Each row In ResultsNoLofts
                If boardLofts.Contains(row.LoftName) = False Then
                    RaceResultDr = DataSet1.TempRaceResults.NewTempRaceResultsRow
                    With RaceResultDr
                        .RaceName = row.RaceName
                        .MemberNo = row.MemberNo
                        .LoftName = row.LoftName
                        .RingNo = row.RingNo
                        .Letters = row.Letters
                        .Year = row.Year
                        .Colour = row.Colour
                        .Sex = row.Sex
                        .Club = row.Club
                        .Union = row.Union
                        .Fed = row.Fed
                        .Combine1 = row.Combine1
                        .Combine2 = row.Combine2
                        .League = row.League
                        .Velocity = row.Velocity
                        .Distance = row.Distance
                        .Variation = row.Variation
                        .ReleaseDT = row.ReleaseDT
                        .ClockStartDT = row.ClockStartDT
                        .ClockStopDT = row.ClockStopDT
                        .BirdClockDT = row.BirdClockDT
                        .DarkHours = row.DarkHours
                        .ClubPools = row.ClubPools
                        .FedPools = row.FedPools
                        .UnionPools = row.UnionPools
                        .Special1 = row.Special1
                        .Special2 = row.Special2
                        .Special3 = row.Special3
                        .Special4 = row.Special4
                        .ClubSpecial = row.ClubSpecial
                        .Position = row.Position
                    End With
                    DataSet1.TempRaceResults.AddTempRaceResultsRow(RaceResultDr)
                    boardLofts.Add(row.LoftName)
                End If
            Next

            Dim schemes = (From item In DataSet1.TempRaceResults Select SchemeName = item.Scheme Distinct)

            For Each schemeName In schemes
                Dim byscheme = From row In DataSet1.TempRaceResults Where row.Scheme = schemeName
                Dim schemePosition = 0
                For Each row In byscheme
                    schemePosition = schemePosition + 1
                    row.MemBird = schemePosition
                Next
            Next
        End If


        'Combine race check
        If CombineRadioButton.Checked = True And LeagueRadioButton.Checked = False Then

            ' Combine scope ignores the no-board flag and does not clear the tables itself. Apart
            ' from that it ranks, totals and numbers exactly as the plain Fed block does.
            Dim rankedResults = (From row In DataSet1.RaceResults Where row.UnionName = OrganisationComboBox.Text _
                       Select row Order By row.Velocity Descending)

            If rankedResults.Count = 0 Then
                MsgBox("No Results For Selection5", MsgBoxStyle.Information)
                Exit Sub
            End If

            Dim combList = (From row In DataSet1.Clubs Where row.UnionName = OrganisationComboBox.Text Select row.ClubName)
            For Each row In combList
                TotalMembers = TotalMembers + (From row1 In DataSet1.Participants Where row1.ClubName = row And row1.UnionName = OrganisationComboBox.Text Select row1.Members).Sum
                TotalBirds = TotalBirds + (From row1 In DataSet1.Participants Where row1.ClubName = row And row1.UnionName = OrganisationComboBox.Text Select row1.Birds).Sum
            Next
            NoOfPlaces = rankedResults.Count

            If Val(PlacesToPrintTextBox.Text) <> 0 Then NoOfPlaces = Val(PlacesToPrintTextBox.Text)

            rankedResults.Take(NoOfPlaces).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
            Velocity = rankedResults.First.Velocity
            Dim position As Integer = 0

            For Each row In DataSet1.TempRaceResults
                position = position + 1
                row.Position = position
            Next

            Dim schemes = (From row In DataSet1.TempRaceResults Select SchemeName = row.Scheme Distinct)

            For Each schemeName In schemes
                Dim byscheme = From row In DataSet1.TempRaceResults Where row.Scheme = schemeName
                Dim schemePosition = 0
                For Each row In byscheme
                    schemePosition = schemePosition + 1
                    row.MemBird = schemePosition
                Next
            Next
        End If

        ' League mode ranks by scheme across all of RaceResults rather than by organisation. The
        ' scope radio buttons only choose which of the four blocks below runs, and those blocks
        ' differ only in that test.
        If LeagueRadioButton.Checked = True Then
            Dim RaceScheme As String
            If SchemeComboBox.Text = "" Then
                MsgBox("You have to select a scheme !")
                Exit Sub
            Else
                RaceScheme = SchemeComboBox.Text
                ' Only the three listed combo texts are shortened to a single letter; any other
                ' text is matched against Scheme unchanged.
                If RaceScheme = "A League" Then
                    RaceScheme = "A"
                ElseIf RaceScheme = "B League" Then
                    RaceScheme = "B"
                ElseIf RaceScheme = "C League" Then
                    RaceScheme = "C"
                End If
            End If

            If LeagueRadioButton.Checked = True And UnionRadioButton.Checked = True Then

                ' The filter uses Scheme alone, so results from every organisation in the scheme
                ' are ranked together. No league block gathers totals, so the member total stays 0
                ' when the report is filled.
                Dim rankedResults = (From row In DataSet1.RaceResults Where row.Scheme = RaceScheme _
                           Select row Order By row.Velocity Descending)

                If rankedResults.Count = 0 Then
                    MsgBox("No Results For Selection6", MsgBoxStyle.Information)
                    Exit Sub
                End If

                NoOfPlaces = rankedResults.Count

                If Val(PlacesToPrintTextBox.Text) <> 0 Then NoOfPlaces = Val(PlacesToPrintTextBox.Text)
                ' League mode does no MemBird numbering; only Position is set.
                rankedResults.Take(NoOfPlaces).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
                Velocity = rankedResults.First.Velocity
                Dim position As Integer = 0

                For Each row In DataSet1.TempRaceResults
                    position = position + 1
                    row.Position = position
                Next
            End If

            If LeagueRadioButton.Checked = True And FedRadioButton.Checked = True Then

                Dim rankedResults = (From row In DataSet1.RaceResults Where row.Scheme = RaceScheme _
                           Select row Order By row.Velocity Descending)

                If rankedResults.Count = 0 Then
                    MsgBox("No Results For Selection6", MsgBoxStyle.Information)
                    Exit Sub
                End If

                NoOfPlaces = rankedResults.Count

                If Val(PlacesToPrintTextBox.Text) <> 0 Then NoOfPlaces = Val(PlacesToPrintTextBox.Text)
                rankedResults.Take(NoOfPlaces).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
                Velocity = rankedResults.First.Velocity
                Dim position As Integer = 0

                For Each row In DataSet1.TempRaceResults
                    position = position + 1
                    row.Position = position
                Next
            End If

            'Combine race check
            If LeagueRadioButton.Checked = True And CombineRadioButton.Checked = True Then

                Dim rankedResults = (From row In DataSet1.RaceResults Where row.Scheme = RaceScheme _
                           Select row Order By row.Velocity Descending)

                If rankedResults.Count = 0 Then
                    MsgBox("No Results For Selection6", MsgBoxStyle.Information)
                    Exit Sub
                End If

                NoOfPlaces = rankedResults.Count

                If Val(PlacesToPrintTextBox.Text) <> 0 Then NoOfPlaces = Val(PlacesToPrintTextBox.Text)
                rankedResults.Take(NoOfPlaces).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
                Velocity = rankedResults.First.Velocity
                Dim position As Integer = 0

                For Each row In DataSet1.TempRaceResults
                    position = position + 1
                    row.Position = position
                Next
            End If

            'CLUB DETAIL RESULTS  

            If LeagueRadioButton.Checked = True And ClubRadioButton.Checked = True Then

                Dim rankedResults = (From row In DataSet1.RaceResults Where row.Scheme = RaceScheme _
                           Select row Order By row.Velocity Descending)

                If rankedResults.Count = 0 Then
                    MsgBox("No Results For Selection6", MsgBoxStyle.Information)
                    Exit Sub
                End If

                NoOfPlaces = rankedResults.Count

                If Val(PlacesToPrintTextBox.Text) <> 0 Then NoOfPlaces = Val(PlacesToPrintTextBox.Text)
                rankedResults.Take(NoOfPlaces).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)
                Velocity = rankedResults.First.Velocity
                Dim position As Integer = 0

                For Each row In DataSet1.TempRaceResults
                    position = position + 1
                    row.Position = position
                Next
            End If
        End If


        ' For the league club report, pool and special flags are blanked on every copied row so
        ' they do not appear on the club sheet.
        If ClubRadioButton.Checked = True And LeagueRadioButton.Checked = True Then

            Dim results = From row In DataSet1.TempRaceResults
            For Each row In results
                With row
                    .ClubPools = ""
                    .ClubSpecial = False
                    .Special1 = False
                    .Special2 = False
                    .Special3 = False
                    .Special4 = False
                End With
            Next
            ' EndEdit on the binding source commits any pending edit of its current row before the
            ' report reads the dataset.
            TempRaceResultsBindingSource.EndEdit()

            ' The portrait club report names the club with the scheme text appended, while the
            ' landscape one uses the club's full name only. Neither sets Members or Birds on this
            ' path.
            If LandscapeCheckBox.Checked = False Then
                ClubRaceResultRprt.SetDataSource(DataSet1)
                If ClubRadioButton.Checked = True Then
                    Dim clubRows = From row In DataSet1.Clubs Where row.ClubName = OrganisationComboBox.Text
                    ' clubRows.First needs a Clubs row whose ClubName equals the selected text and
                    ' throws if none exists. The combined string is escaped as a whole, so a quote
                    ' in either part is doubled.
                    ClubRaceResultRprt.DataDefinition.FormulaFields("OrgName").Text = "'" & (clubRows.First.ClubFullName & " - " & SchemeComboBox.Text).Replace("'", "''") & "'"
                Else
                    ClubRaceResultRprt.DataDefinition.FormulaFields("OrgName").Text = "'" & OrganisationComboBox.Text.ToUpper.Replace("'", "''") & "'"
                End If
                ClubRaceResultRprt.DataDefinition.FormulaFields("RaceName").Text = "'" & HiddenTruckRaceNameTextBox.Text.Replace("'", "''") & "'"
                ' Each value is wrapped in single quotes so Crystal reads the formula as a string
                ' literal, and a quote inside a name is doubled. Velocity is turned into text with
                ' the current culture's number format.
                ClubRaceResultRprt.DataDefinition.FormulaFields("BestVelocity").Text = "'" & Velocity & "'"
                ClubRaceResultRprt.DataDefinition.FormulaFields("ClockMayVar").Text = "'" & SecPerHour & "'"

                ' The report is placed in the viewer on the Reports form and that form is shown;
                ' its data source and formula texts are set again on each call.
                Reports.CrystalReportViewer1.ReportSource = ClubRaceResultRprt
                Reports.Show()
            Else
                ClubRaceResultsRprtLandscape.SetDataSource(DataSet1)

                If ClubRadioButton.Checked = True Then
                    Dim clubRows = From row In DataSet1.Clubs Where row.ClubName = OrganisationComboBox.Text
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("OrgName").Text = "'" & clubRows.First.ClubFullName.Replace("'", "''") & "'"
                Else
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("OrgName").Text = "'" & OrganisationComboBox.Text.ToUpper.Replace("'", "''") & "'"
                End If
                ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("RaceName").Text = "'" & HiddenTruckRaceNameTextBox.Text.Replace("'", "''") & "'"
                ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("BestVelocity").Text = "'" & Velocity & "'"
                ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("ClockMayVar").Text = "'" & SecPerHour & "'"

                Reports.CrystalReportViewer1.ReportSource = ClubRaceResultsRprtLandscape
                Reports.Show()

            End If
        End If

        ' Every non-club scope, league or not, shares this report setup. Outclubs, the totals and
        ' Velocity come from whichever block filled them.
        If ClubRadioButton.Checked = False Then

            Dim OrgName = ""

            ' With the special name shown, the heading takes the form "SPRING CUP (Northern)": the
            ' special name is upper-cased, and the organisation in brackets keeps its own case.
            If SpNameTextBox.Visible Then
                OrgName = SpNameTextBox.Text.ToUpper & " (" & OrganisationComboBox.Text & ")"
            Else
                OrgName = OrganisationComboBox.Text.ToUpper
            End If

            Dim members As String = ""
            Dim birds As String = ""
            ' Members is sent as a quoted string formula, but Birds gets the bare number, so the
            ' Birds formula evaluates as a number. With a zero member total, both formulas are set
            ' to empty text.
            If TotalMembers > 0 Then
                members = "'Members: " & TotalMembers & "'"
                birds = TotalBirds
            End If

            If LandscapeCheckBox.Checked = False Then
                RaceResultsRprt.SetDataSource(DataSet1)
                RaceResultsRprt.DataDefinition.FormulaFields("OrgName").Text = "'" & OrgName.Replace("'", "''") & "'"
                If LeagueRadioButton.Checked = True Then
                    ' In portrait only, league mode replaces the heading with the organisation
                    ' name followed by the selected scheme text. The landscape report keeps the
                    ' plain name.
                    RaceResultsRprt.DataDefinition.FormulaFields("OrgName").Text = "'" & (OrgName & " - " & SchemeComboBox.Text).Replace("'", "''") & "'"
                End If
                RaceResultsRprt.DataDefinition.FormulaFields("RaceName").Text = "'" & HiddenTruckRaceNameTextBox.Text.Replace("'", "''") & "'"
                RaceResultsRprt.DataDefinition.FormulaFields("ExclClubs").Text = "'" & Outclubs.Replace("'", "''") & "'"
                RaceResultsRprt.DataDefinition.FormulaFields("BestVelocity").Text = "'" & Velocity & "'"
                RaceResultsRprt.DataDefinition.FormulaFields("ClockMayVar").Text = "'" & SecPerHour & "'"
                RaceResultsRprt.DataDefinition.FormulaFields("Members").Text = members
                RaceResultsRprt.DataDefinition.FormulaFields("Birds").Text = birds


                Reports.CrystalReportViewer1.ReportSource = RaceResultsRprt
                Reports.Show()

            Else
                RaceResultsRprtLandscape.SetDataSource(DataSet1)

                ' The landscape layout suppresses the FedPools1 and Text4 report objects for any
                ' scope other than Fed.
                If FedRadioButton.Checked = False Then
                    RaceResultsRprtLandscape.ReportDefinition.ReportObjects("FedPools1").ObjectFormat.EnableSuppress = True
                    RaceResultsRprtLandscape.ReportDefinition.ReportObjects("Text4").ObjectFormat.EnableSuppress = True
                End If

                RaceResultsRprtLandscape.DataDefinition.FormulaFields("OrgName").Text = "'" & OrgName.Replace("'", "''") & "'"
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("RaceName").Text = "'" & HiddenTruckRaceNameTextBox.Text.Replace("'", "''") & "'"
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("ExclClubs").Text = "'" & Outclubs.Replace("'", "''") & "'"
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("BestVelocity").Text = "'" & Velocity & "'"
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("ClockMayVar").Text = "'" & SecPerHour & "'"
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("Members").Text = members
                RaceResultsRprtLandscape.DataDefinition.FormulaFields("Birds").Text = birds

                Reports.CrystalReportViewer1.ReportSource = RaceResultsRprtLandscape
                Reports.Show()
            End If

        End If

        ' Club scope outside league mode runs last, after the non-club report block. It filters
        ' RaceResults by the Club column rather than by UnionName, and its rows get no Position or
        ' MemBird numbering here.
        If ClubRadioButton.Checked = True And LeagueRadioButton.Checked = False Then


            Dim rankedResults = (From row In DataSet1.RaceResults Where row.Club = OrganisationComboBox.Text _
                                      Select row Order By row.Velocity Descending)

            If rankedResults.Count = 0 Then
                MsgBox("No Results For Selection16", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' These totals use the Participants rows of this one club and feed the Members and
            ' Birds texts further down.
            TotalMembers = (From row In DataSet1.Participants Where row.ClubName = OrganisationComboBox.Text _
                            Select row.Members).Sum
            TotalBirds = (From row In DataSet1.Participants Where row.ClubName = OrganisationComboBox.Text _
                             Select row.Birds).Sum

            NoOfPlaces = rankedResults.Count

            If Val(PlacesToPrintTextBox.Text) <> 0 Then NoOfPlaces = Val(PlacesToPrintTextBox.Text)


            rankedResults.Take(NoOfPlaces).CopyToDataTable(DataSet1.TempRaceResults, LoadOption.PreserveChanges)

            Velocity = rankedResults.First.Velocity

            ' Pool and special flags are blanked here as in the league club report.
            Dim results = From row In DataSet1.TempRaceResults
            For Each row In results
                With row
                    .ClubPools = ""
                    .ClubSpecial = False
                    .Special1 = False
                    .Special2 = False
                    .Special3 = False
                    .Special4 = False
                End With
            Next
            TempRaceResultsBindingSource.EndEdit()

            ' The checklist branch prints a checklist instead of the club result sheet. It then
            ' clears the places box and exits before the check box reset at the end.
            If CheckListCheckBox.Checked = True Then
                ' The first distinct DateComp value is parsed with DateValue and passed to
                ' SetOverNightDetail. The Day1 to Day3 values below are read after this call, and
                ' each is inserted as a quoted string.
                Dim day1 = (From row In DataSet1.RaceResults Select row.DateComp Distinct)
                SetOverNightDetail(DateValue(day1.First))
                ChecklistRprt.SetDataSource(DataSet1)
                ChecklistRprt.DataDefinition.FormulaFields("OrgName").Text = "'" & OrganisationComboBox.Text.ToUpper.Replace("'", "''") & " - CHECKLIST'"
                ChecklistRprt.DataDefinition.FormulaFields("RaceName").Text = "'" & HiddenRaceNameTextBox.Text.Replace("'", "''") & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day1CloseTime").Text = "'" & Day1CloseTime & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day2DarkHours").Text = "'" & Day2DarkHours & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day2OpenTime").Text = "'" & Day2OpenTime & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day2CloseTime").Text = "'" & Day2CloseTime & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day3DarkHours").Text = "'" & Day3DarkHours & "'"
                ChecklistRprt.DataDefinition.FormulaFields("Day3OpenTime").Text = "'" & Day3OpenTime & "'"

                Reports.CrystalReportViewer1.ReportSource = ChecklistRprt
                Reports.Show()

                ' The places box is cleared only on this checklist path.
                PlacesToPrintTextBox.Clear()
                Exit Sub
            Else
                Dim UnionBirdText As String
                Dim UnionMemText As String
                UnionMemText = ""
                UnionBirdText = ""

                ' Unlike the non-club report, both texts here are quoted strings with their own
                ' labels, such as 'Members: 8' and 'Birds: 40'. With no members both stay empty.
                If TotalMembers > 0 Then
                    UnionMemText = "'Members: " & TotalMembers & "'"
                    UnionBirdText = "'Birds: " & TotalBirds & "'"
                End If
                If LandscapeCheckBox.Checked = False Then
                    ClubRaceResultRprt.SetDataSource(DataSet1)
                    If ClubRadioButton.Checked = True Then
                        Dim clubRows = From row In DataSet1.Clubs Where row.ClubName = OrganisationComboBox.Text
                        ClubRaceResultRprt.DataDefinition.FormulaFields("OrgName").Text = "'" & clubRows.First.ClubFullName.Replace("'", "''") & "'"
                    Else
                        ClubRaceResultRprt.DataDefinition.FormulaFields("OrgName").Text = "'" & OrganisationComboBox.Text.ToUpper.Replace("'", "''") & "'"
                    End If
                    ClubRaceResultRprt.DataDefinition.FormulaFields("RaceName").Text = "'" & HiddenTruckRaceNameTextBox.Text.Replace("'", "''") & "'"
                    ClubRaceResultRprt.DataDefinition.FormulaFields("BestVelocity").Text = "'" & Velocity & "'"
                    ClubRaceResultRprt.DataDefinition.FormulaFields("ClockMayVar").Text = "'" & SecPerHour & "'"
                    ClubRaceResultRprt.DataDefinition.FormulaFields("Members").Text = UnionMemText
                    ClubRaceResultRprt.DataDefinition.FormulaFields("Birds").Text = UnionBirdText

                    Reports.CrystalReportViewer1.ReportSource = ClubRaceResultRprt
                    Reports.Show()
                Else
                    ClubRaceResultsRprtLandscape.SetDataSource(DataSet1)

                    If ClubRadioButton.Checked = True Then
                        Dim clubRows = From row In DataSet1.Clubs Where row.ClubName = OrganisationComboBox.Text
                        ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("OrgName").Text = "'" & clubRows.First.ClubFullName.Replace("'", "''") & "'"
                    Else
                        ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("OrgName").Text = "'" & OrganisationComboBox.Text.ToUpper.Replace("'", "''") & "'"
                    End If

                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("RaceName").Text = "'" & HiddenTruckRaceNameTextBox.Text.Replace("'", "''") & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("BestVelocity").Text = "'" & Velocity & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("ClockMayVar").Text = "'" & SecPerHour & "'"
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("Members").Text = UnionMemText
                    ClubRaceResultsRprtLandscape.DataDefinition.FormulaFields("Birds").Text = UnionBirdText

                    Reports.CrystalReportViewer1.ReportSource = ClubRaceResultsRprtLandscape
                    Reports.Show()

                End If
            End If

        End If
        ' Reached only when no Exit Sub was taken; it unticks the no-board check box after a
        ' report has been set up.
        NoBoardLoftsCheckBox.Checked = False
    End Sub

End Class
