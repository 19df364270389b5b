'''<summary>
'''Represents a strongly typed in-memory cache of data: the tables the program reads from its
'''database, and the TempRaceResults tables the reports print.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSet1"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet

    Public ReadOnly Property RaceResults() As New RaceResultsDataTable()
    Public ReadOnly Property TempRaceResults() As New TempRaceResultsDataTable()
    Public ReadOnly Property TempRaceResultsNoBoard() As New TempRaceResultsNoBoardDataTable()
    Public ReadOnly Property Participants() As New ParticipantsDataTable()
    Public ReadOnly Property Clubs() As New ClubsDataTable()
    Public ReadOnly Property Federations() As New FederationsDataTable()
    Public ReadOnly Property UnionInfo() As New UnionInfoDataTable()
    Public ReadOnly Property Combines() As New CombinesDataTable()
    Public ReadOnly Property RaceProgram() As New RaceProgramDataTable()
    Public ReadOnly Property Members() As New MembersDataTable()
    Public ReadOnly Property TruckRaceProgram() As New TruckRaceProgramDataTable()
    Public ReadOnly Property SanpoData() As New SanpoDataDataTable()

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.DataSetName = "DataSet1"
        MyBase.Tables.Add(Me.RaceResults)
        MyBase.Tables.Add(Me.TempRaceResults)
        MyBase.Tables.Add(Me.TempRaceResultsNoBoard)
        MyBase.Tables.Add(Me.Participants)
        MyBase.Tables.Add(Me.Clubs)
        MyBase.Tables.Add(Me.Federations)
        MyBase.Tables.Add(Me.UnionInfo)
        MyBase.Tables.Add(Me.Combines)
        MyBase.Tables.Add(Me.RaceProgram)
        MyBase.Tables.Add(Me.Members)
        MyBase.Tables.Add(Me.TruckRaceProgram)
        MyBase.Tables.Add(Me.SanpoData)
        Me.EndInit
    End Sub

    '''<summary>
    '''A typed table: its columns are added by the table that derives from it, and its rows are TRow.
    '''</summary>
    Public MustInherit Class TypedTable(Of TRow As Global.System.Data.DataRow)
        Inherits Global.System.Data.TypedTableBase(Of TRow)

        Protected Sub New(ByVal tableName As String)
            MyBase.New
            Me.TableName = tableName
        End Sub

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TRow)
        End Function
    End Class

    '''<summary>
    '''A typed row. Text columns read as "" when empty; any other empty column throws, as in a
    '''generated typed row.
    '''</summary>
    Public MustInherit Class TypedRow
        Inherits Global.System.Data.DataRow

        Protected Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Protected Function GetText(ByVal column As String) As String
            If Me.IsNull(column) Then Return String.Empty
            Return CType(Me(column), String)
        End Function

        Protected Function GetValue(Of T)(ByVal column As String) As T
            If Me.IsNull(column) Then
                Throw New Global.System.Data.StrongTypingException("The value for column '" & column & "' in table '" & Me.Table.TableName & "' is DBNull.", Nothing)
            End If
            Return CType(Me(column), T)
        End Function
    End Class

    '''<summary>
    '''RaceResults, TempRaceResults and TempRaceResultsNoBoard share this one column list in this one
    '''order, since CopyToDataTable copies rows between them by position.
    '''</summary>
    Public MustInherit Class ResultsDataTable(Of TRow As ResultsRow)
        Inherits TypedTable(Of TRow)

        Protected Sub New(ByVal tableName As String)
            MyBase.New(tableName)
            Me.Columns.Add("RaceName", GetType(String))
            Me.Columns.Add("MemberNo", GetType(String))
            Me.Columns.Add("LoftName", GetType(String))
            Me.Columns.Add("RingNo", GetType(String))
            Me.Columns.Add("Letters", GetType(String))
            Me.Columns.Add("Year", GetType(String))
            Me.Columns.Add("Colour", GetType(String))
            Me.Columns.Add("Sex", GetType(String))
            Me.Columns.Add("Club", GetType(String))
            Me.Columns.Add("Union", GetType(String))
            Me.Columns.Add("Fed", GetType(String))
            Me.Columns.Add("Combine1", GetType(String))
            Me.Columns.Add("Combine2", GetType(String))
            Me.Columns.Add("League", GetType(String))
            Me.Columns.Add("Velocity", GetType(Decimal))
            Me.Columns.Add("Distance", GetType(Decimal))
            Me.Columns.Add("Variation", GetType(String))
            Me.Columns.Add("ReleaseDT", GetType(Date))
            Me.Columns.Add("ClockStartDT", GetType(Date))
            Me.Columns.Add("ClockStopDT", GetType(Date))
            Me.Columns.Add("BirdClockDT", GetType(Date))
            Me.Columns.Add("DarkHours", GetType(Date))
            Me.Columns.Add("ClubPools", GetType(String))
            Me.Columns.Add("FedPools", GetType(String))
            Me.Columns.Add("UnionPools", GetType(String))
            Me.Columns.Add("Special1", GetType(Decimal))
            Me.Columns.Add("Special2", GetType(Decimal))
            Me.Columns.Add("Special3", GetType(Decimal))
            Me.Columns.Add("Special4", GetType(Decimal))
            Me.Columns.Add("ClubSpecial", GetType(Decimal))
            Me.Columns.Add("Position", GetType(Integer))
            Me.Columns.Add("MemBird", GetType(Integer))
            Me.Columns.Add("Scheme", GetType(String))
            Me.Columns.Add("BirdClock", GetType(Date))
            Me.Columns.Add("ClockMid", GetType(Date))
            Me.Columns.Add("ClockEnd", GetType(Date))
            Me.Columns.Add("LeagueVelocity", GetType(Decimal))
            Me.Columns.Add("UnionName", GetType(String))
            Me.Columns.Add("ClubName", GetType(String))
            Me.Columns.Add("DateComp", GetType(Date))
        End Sub
    End Class

    Public MustInherit Class ResultsRow
        Inherits TypedRow

        Protected Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property RaceName() As String
            Get
                Return Me.GetText("RaceName")
            End Get
            Set
                Me("RaceName") = value
            End Set
        End Property

        Public Property MemberNo() As String
            Get
                Return Me.GetText("MemberNo")
            End Get
            Set
                Me("MemberNo") = value
            End Set
        End Property

        Public Property LoftName() As String
            Get
                Return Me.GetText("LoftName")
            End Get
            Set
                Me("LoftName") = value
            End Set
        End Property

        Public Property RingNo() As String
            Get
                Return Me.GetText("RingNo")
            End Get
            Set
                Me("RingNo") = value
            End Set
        End Property

        Public Property Letters() As String
            Get
                Return Me.GetText("Letters")
            End Get
            Set
                Me("Letters") = value
            End Set
        End Property

        Public Property Year() As String
            Get
                Return Me.GetText("Year")
            End Get
            Set
                Me("Year") = value
            End Set
        End Property

        Public Property Colour() As String
            Get
                Return Me.GetText("Colour")
            End Get
            Set
                Me("Colour") = value
            End Set
        End Property

        Public Property Sex() As String
            Get
                Return Me.GetText("Sex")
            End Get
            Set
                Me("Sex") = value
            End Set
        End Property

        Public Property Club() As String
            Get
                Return Me.GetText("Club")
            End Get
            Set
                Me("Club") = value
            End Set
        End Property

        Public Property Union() As String
            Get
                Return Me.GetText("Union")
            End Get
            Set
                Me("Union") = value
            End Set
        End Property

        Public Property Fed() As String
            Get
                Return Me.GetText("Fed")
            End Get
            Set
                Me("Fed") = value
            End Set
        End Property

        Public Property Combine1() As String
            Get
                Return Me.GetText("Combine1")
            End Get
            Set
                Me("Combine1") = value
            End Set
        End Property

        Public Property Combine2() As String
            Get
                Return Me.GetText("Combine2")
            End Get
            Set
                Me("Combine2") = value
            End Set
        End Property

        Public Property League() As String
            Get
                Return Me.GetText("League")
            End Get
            Set
                Me("League") = value
            End Set
        End Property

        Public Property Velocity() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Velocity")
            End Get
            Set
                Me("Velocity") = value
            End Set
        End Property

        Public Property Distance() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Distance")
            End Get
            Set
                Me("Distance") = value
            End Set
        End Property

        Public Property Variation() As String
            Get
                Return Me.GetText("Variation")
            End Get
            Set
                Me("Variation") = value
            End Set
        End Property

        Public Property ReleaseDT() As Date
            Get
                Return Me.GetValue(Of Date)("ReleaseDT")
            End Get
            Set
                Me("ReleaseDT") = value
            End Set
        End Property

        Public Property ClockStartDT() As Date
            Get
                Return Me.GetValue(Of Date)("ClockStartDT")
            End Get
            Set
                Me("ClockStartDT") = value
            End Set
        End Property

        Public Property ClockStopDT() As Date
            Get
                Return Me.GetValue(Of Date)("ClockStopDT")
            End Get
            Set
                Me("ClockStopDT") = value
            End Set
        End Property

        Public Property BirdClockDT() As Date
            Get
                Return Me.GetValue(Of Date)("BirdClockDT")
            End Get
            Set
                Me("BirdClockDT") = value
            End Set
        End Property

        Public Property DarkHours() As Date
            Get
                Return Me.GetValue(Of Date)("DarkHours")
            End Get
            Set
                Me("DarkHours") = value
            End Set
        End Property

        Public Property ClubPools() As String
            Get
                Return Me.GetText("ClubPools")
            End Get
            Set
                Me("ClubPools") = value
            End Set
        End Property

        Public Property FedPools() As String
            Get
                Return Me.GetText("FedPools")
            End Get
            Set
                Me("FedPools") = value
            End Set
        End Property

        Public Property UnionPools() As String
            Get
                Return Me.GetText("UnionPools")
            End Get
            Set
                Me("UnionPools") = value
            End Set
        End Property

        Public Property Special1() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Special1")
            End Get
            Set
                Me("Special1") = value
            End Set
        End Property

        Public Property Special2() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Special2")
            End Get
            Set
                Me("Special2") = value
            End Set
        End Property

        Public Property Special3() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Special3")
            End Get
            Set
                Me("Special3") = value
            End Set
        End Property

        Public Property Special4() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Special4")
            End Get
            Set
                Me("Special4") = value
            End Set
        End Property

        Public Property ClubSpecial() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ClubSpecial")
            End Get
            Set
                Me("ClubSpecial") = value
            End Set
        End Property

        Public Property Position() As Integer
            Get
                Return Me.GetValue(Of Integer)("Position")
            End Get
            Set
                Me("Position") = value
            End Set
        End Property

        Public Property MemBird() As Integer
            Get
                Return Me.GetValue(Of Integer)("MemBird")
            End Get
            Set
                Me("MemBird") = value
            End Set
        End Property

        Public Property Scheme() As String
            Get
                Return Me.GetText("Scheme")
            End Get
            Set
                Me("Scheme") = value
            End Set
        End Property

        Public Property BirdClock() As Global.System.Nullable(Of Date)
            Get
                If Me.IsNull("BirdClock") Then Return Nothing
                Return CType(Me("BirdClock"), Date)
            End Get
            Set
                If value.HasValue Then Me("BirdClock") = value.Value Else Me("BirdClock") = Global.System.DBNull.Value
            End Set
        End Property

        Public Property ClockMid() As Date
            Get
                Return Me.GetValue(Of Date)("ClockMid")
            End Get
            Set
                Me("ClockMid") = value
            End Set
        End Property

        Public Property ClockEnd() As Date
            Get
                Return Me.GetValue(Of Date)("ClockEnd")
            End Get
            Set
                Me("ClockEnd") = value
            End Set
        End Property

        Public Property LeagueVelocity() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("LeagueVelocity")
            End Get
            Set
                Me("LeagueVelocity") = value
            End Set
        End Property

        Public Property UnionName() As String
            Get
                Return Me.GetText("UnionName")
            End Get
            Set
                Me("UnionName") = value
            End Set
        End Property

        Public Property ClubName() As String
            Get
                Return Me.GetText("ClubName")
            End Get
            Set
                Me("ClubName") = value
            End Set
        End Property

        Public Property DateComp() As Date
            Get
                Return Me.GetValue(Of Date)("DateComp")
            End Get
            Set
                Me("DateComp") = value
            End Set
        End Property
    End Class

    Public Class RaceResultsDataTable
        Inherits ResultsDataTable(Of RaceResultsRow)

        Public Sub New()
            MyBase.New("RaceResults")
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RaceResultsRow(builder)
        End Function
    End Class

    Public Class RaceResultsRow
        Inherits ResultsRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class TempRaceResultsDataTable
        Inherits ResultsDataTable(Of TempRaceResultsRow)

        Public Sub New()
            MyBase.New("TempRaceResults")
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TempRaceResultsRow(builder)
        End Function

        Public Function NewTempRaceResultsRow() As TempRaceResultsRow
            Return CType(Me.NewRow, TempRaceResultsRow)
        End Function

        Public Sub AddTempRaceResultsRow(ByVal row As TempRaceResultsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Public Class TempRaceResultsRow
        Inherits ResultsRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class TempRaceResultsNoBoardDataTable
        Inherits ResultsDataTable(Of TempRaceResultsNoBoardRow)

        Public Sub New()
            MyBase.New("TempRaceResultsNoBoard")
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TempRaceResultsNoBoardRow(builder)
        End Function
    End Class

    Public Class TempRaceResultsNoBoardRow
        Inherits ResultsRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class ParticipantsDataTable
        Inherits TypedTable(Of ParticipantsRow)

        Public Sub New()
            MyBase.New("Participants")
            Me.Columns.Add("RaceName", GetType(String))
            Me.Columns.Add("Club", GetType(String))
            Me.Columns.Add("ClubName", GetType(String))
            Me.Columns.Add("UnionName", GetType(String))
            Me.Columns.Add("Fed", GetType(String))
            Me.Columns.Add("Combine1", GetType(String))
            Me.Columns.Add("Year", GetType(String))
            Me.Columns.Add("Members", GetType(Integer))
            Me.Columns.Add("Birds", GetType(Integer))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ParticipantsRow(builder)
        End Function
    End Class

    Public Class ParticipantsRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property RaceName() As String
            Get
                Return Me.GetText("RaceName")
            End Get
            Set
                Me("RaceName") = value
            End Set
        End Property

        Public Property Club() As String
            Get
                Return Me.GetText("Club")
            End Get
            Set
                Me("Club") = value
            End Set
        End Property

        Public Property ClubName() As String
            Get
                Return Me.GetText("ClubName")
            End Get
            Set
                Me("ClubName") = value
            End Set
        End Property

        Public Property UnionName() As String
            Get
                Return Me.GetText("UnionName")
            End Get
            Set
                Me("UnionName") = value
            End Set
        End Property

        Public Property Fed() As String
            Get
                Return Me.GetText("Fed")
            End Get
            Set
                Me("Fed") = value
            End Set
        End Property

        Public Property Combine1() As String
            Get
                Return Me.GetText("Combine1")
            End Get
            Set
                Me("Combine1") = value
            End Set
        End Property

        Public Property Year() As String
            Get
                Return Me.GetText("Year")
            End Get
            Set
                Me("Year") = value
            End Set
        End Property

        Public Property Members() As Integer
            Get
                Return Me.GetValue(Of Integer)("Members")
            End Get
            Set
                Me("Members") = value
            End Set
        End Property

        Public Property Birds() As Integer
            Get
                Return Me.GetValue(Of Integer)("Birds")
            End Get
            Set
                Me("Birds") = value
            End Set
        End Property
    End Class

    Public Class ClubsDataTable
        Inherits TypedTable(Of ClubsRow)

        Public Sub New()
            MyBase.New("Clubs")
            Me.Columns.Add("ClubName", GetType(String))
            Me.Columns.Add("ClubFullName", GetType(String))
            Me.Columns.Add("UnionName", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClubsRow(builder)
        End Function
    End Class

    Public Class ClubsRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ClubName() As String
            Get
                Return Me.GetText("ClubName")
            End Get
            Set
                Me("ClubName") = value
            End Set
        End Property

        Public Property ClubFullName() As String
            Get
                Return Me.GetText("ClubFullName")
            End Get
            Set
                Me("ClubFullName") = value
            End Set
        End Property

        Public Property UnionName() As String
            Get
                Return Me.GetText("UnionName")
            End Get
            Set
                Me("UnionName") = value
            End Set
        End Property
    End Class

    Public Class FederationsDataTable
        Inherits TypedTable(Of FederationsRow)

        Public Sub New()
            MyBase.New("Federations")
            Me.Columns.Add("FedName", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FederationsRow(builder)
        End Function
    End Class

    Public Class FederationsRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property FedName() As String
            Get
                Return Me.GetText("FedName")
            End Get
            Set
                Me("FedName") = value
            End Set
        End Property
    End Class

    Public Class UnionInfoDataTable
        Inherits TypedTable(Of UnionInfoRow)

        Public Sub New()
            MyBase.New("UnionInfo")
            Me.Columns.Add("UnionName", GetType(String))
            Me.Columns.Add("UnionAbrev", GetType(String))
            Me.Columns.Add("SecPerHour", GetType(Integer))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New UnionInfoRow(builder)
        End Function
    End Class

    Public Class UnionInfoRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property UnionName() As String
            Get
                Return Me.GetText("UnionName")
            End Get
            Set
                Me("UnionName") = value
            End Set
        End Property

        Public Property UnionAbrev() As String
            Get
                Return Me.GetText("UnionAbrev")
            End Get
            Set
                Me("UnionAbrev") = value
            End Set
        End Property

        Public Property SecPerHour() As Integer
            Get
                Return Me.GetValue(Of Integer)("SecPerHour")
            End Get
            Set
                Me("SecPerHour") = value
            End Set
        End Property
    End Class

    Public Class CombinesDataTable
        Inherits TypedTable(Of CombinesRow)

        Public Sub New()
            MyBase.New("Combines")
            Me.Columns.Add("CombineName", GetType(String))
            Me.Columns.Add("Breakpoint1Lat", GetType(Decimal))
            Me.Columns.Add("Breakpoint1Long", GetType(Decimal))
            Me.Columns.Add("Breakpoint2Lat", GetType(Decimal))
            Me.Columns.Add("Breakpoint2Long", GetType(Decimal))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CombinesRow(builder)
        End Function
    End Class

    Public Class CombinesRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property CombineName() As String
            Get
                Return Me.GetText("CombineName")
            End Get
            Set
                Me("CombineName") = value
            End Set
        End Property
    End Class

    Public Class RaceProgramDataTable
        Inherits TypedTable(Of RaceProgramRow)

        Public Sub New()
            MyBase.New("RaceProgram")
            Me.Columns.Add("RaceNo", GetType(Integer))
            Me.Columns.Add("RaceName", GetType(String))
            Me.Columns.Add("S1", GetType(String))
            Me.Columns.Add("S2", GetType(String))
            Me.Columns.Add("S3", GetType(String))
            Me.Columns.Add("S4", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RaceProgramRow(builder)
        End Function
    End Class

    Public Class RaceProgramRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property RaceName() As String
            Get
                Return Me.GetText("RaceName")
            End Get
            Set
                Me("RaceName") = value
            End Set
        End Property

        Public Property S1() As String
            Get
                Return Me.GetText("S1")
            End Get
            Set
                Me("S1") = value
            End Set
        End Property

        Public Property S2() As String
            Get
                Return Me.GetText("S2")
            End Get
            Set
                Me("S2") = value
            End Set
        End Property

        Public Property S3() As String
            Get
                Return Me.GetText("S3")
            End Get
            Set
                Me("S3") = value
            End Set
        End Property

        Public Property S4() As String
            Get
                Return Me.GetText("S4")
            End Get
            Set
                Me("S4") = value
            End Set
        End Property
    End Class

    Public Class MembersDataTable
        Inherits TypedTable(Of MembersRow)

        Public Sub New()
            MyBase.New("Members")
            Me.Columns.Add("MemberNo", GetType(String))
            Me.Columns.Add("Surname", GetType(String))
            Me.Columns.Add("Initials", GetType(String))
            Me.Columns.Add("LoftName", GetType(String))
            Me.Columns.Add("ClubAbrev", GetType(String))
            Me.Columns.Add("Latitude", GetType(Decimal))
            Me.Columns.Add("Longitude", GetType(Decimal))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MembersRow(builder)
        End Function
    End Class

    Public Class MembersRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class TruckRaceProgramDataTable
        Inherits TypedTable(Of TruckRaceProgramRow)

        Public Sub New()
            MyBase.New("TruckRaceProgram")
            Me.Columns.Add("RaceName", GetType(String))
            Me.Columns.Add("Category", GetType(String))
            Me.Columns.Add("Race1", GetType(String))
            Me.Columns.Add("Race2", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TruckRaceProgramRow(builder)
        End Function
    End Class

    Public Class TruckRaceProgramRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class SanpoDataDataTable
        Inherits TypedTable(Of SanpoDataRow)

        Public Sub New()
            MyBase.New("SanpoData")
            Me.Columns.Add("RECID", GetType(String))
            Me.Columns.Add("POSC", GetType(String))
            Me.Columns.Add("POSO", GetType(String))
            Me.Columns.Add("POSD", GetType(String))
            Me.Columns.Add("LOFTNO", GetType(String))
            Me.Columns.Add("NAME", GetType(String))
            Me.Columns.Add("CLUBABBR", GetType(String))
            Me.Columns.Add("DIVISIE", GetType(String))
            Me.Columns.Add("DISTANCE", GetType(String))
            Me.Columns.Add("CLOCKTIME", GetType(Date))
            Me.Columns.Add("CLOCKDATE", GetType(Date))
            Me.Columns.Add("MPM", GetType(String))
            Me.Columns.Add("RINGNO", GetType(String))
            Me.Columns.Add("RINGSECTION", GetType(String))
            Me.Columns.Add("YEAR", GetType(String))
            Me.Columns.Add("COLOUR", GetType(String))
            Me.Columns.Add("SEX", GetType(String))
            Me.Columns.Add("RACECODE", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SanpoDataRow(builder)
        End Function
    End Class

    Public Class SanpoDataRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property RECID() As String
            Get
                Return Me.GetText("RECID")
            End Get
            Set
                Me("RECID") = value
            End Set
        End Property

        Public Property POSC() As String
            Get
                Return Me.GetText("POSC")
            End Get
            Set
                Me("POSC") = value
            End Set
        End Property

        Public Property POSO() As String
            Get
                Return Me.GetText("POSO")
            End Get
            Set
                Me("POSO") = value
            End Set
        End Property

        Public Property POSD() As String
            Get
                Return Me.GetText("POSD")
            End Get
            Set
                Me("POSD") = value
            End Set
        End Property

        Public Property LOFTNO() As String
            Get
                Return Me.GetText("LOFTNO")
            End Get
            Set
                Me("LOFTNO") = value
            End Set
        End Property

        Public Property NAME() As String
            Get
                Return Me.GetText("NAME")
            End Get
            Set
                Me("NAME") = value
            End Set
        End Property

        Public Property CLUBABBR() As String
            Get
                Return Me.GetText("CLUBABBR")
            End Get
            Set
                Me("CLUBABBR") = value
            End Set
        End Property

        Public Property DIVISIE() As String
            Get
                Return Me.GetText("DIVISIE")
            End Get
            Set
                Me("DIVISIE") = value
            End Set
        End Property

        Public Property DISTANCE() As String
            Get
                Return Me.GetText("DISTANCE")
            End Get
            Set
                Me("DISTANCE") = value
            End Set
        End Property

        Public Property CLOCKTIME() As Date
            Get
                Return Me.GetValue(Of Date)("CLOCKTIME")
            End Get
            Set
                Me("CLOCKTIME") = value
            End Set
        End Property

        Public Property CLOCKDATE() As Date
            Get
                Return Me.GetValue(Of Date)("CLOCKDATE")
            End Get
            Set
                Me("CLOCKDATE") = value
            End Set
        End Property

        Public Property MPM() As String
            Get
                Return Me.GetText("MPM")
            End Get
            Set
                Me("MPM") = value
            End Set
        End Property

        Public Property RINGNO() As String
            Get
                Return Me.GetText("RINGNO")
            End Get
            Set
                Me("RINGNO") = value
            End Set
        End Property

        Public Property RINGSECTION() As String
            Get
                Return Me.GetText("RINGSECTION")
            End Get
            Set
                Me("RINGSECTION") = value
            End Set
        End Property

        Public Property YEAR() As String
            Get
                Return Me.GetText("YEAR")
            End Get
            Set
                Me("YEAR") = value
            End Set
        End Property

        Public Property COLOUR() As String
            Get
                Return Me.GetText("COLOUR")
            End Get
            Set
                Me("COLOUR") = value
            End Set
        End Property

        Public Property SEX() As String
            Get
                Return Me.GetText("SEX")
            End Get
            Set
                Me("SEX") = value
            End Set
        End Property

        Public Property RACECODE() As String
            Get
                Return Me.GetText("RACECODE")
            End Get
            Set
                Me("RACECODE") = value
            End Set
        End Property
    End Class
End Class
