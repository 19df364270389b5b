Namespace DataSet1TableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class RaceResultsTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlServerCe.SqlCeDataAdapter
        
        Private _connection As Global.System.Data.SqlServerCe.SqlCeConnection
        
        Private _commandCollection() As Global.System.Data.SqlServerCe.SqlCeCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlServerCe.SqlCeDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend ReadOnly Property Connection() As Global.System.Data.SqlServerCe.SqlCeConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlServerCe.SqlCeCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlServerCe.SqlCeDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "RaceResults"
            tableMapping.ColumnMappings.Add("RaceName", "RaceName")
            tableMapping.ColumnMappings.Add("MemberNo", "MemberNo")
            tableMapping.ColumnMappings.Add("LoftName", "LoftName")
            tableMapping.ColumnMappings.Add("RingNo", "RingNo")
            tableMapping.ColumnMappings.Add("Letters", "Letters")
            tableMapping.ColumnMappings.Add("Year", "Year")
            tableMapping.ColumnMappings.Add("Colour", "Colour")
            tableMapping.ColumnMappings.Add("Sex", "Sex")
            tableMapping.ColumnMappings.Add("Club", "Club")
            tableMapping.ColumnMappings.Add("Union", "Union")
            tableMapping.ColumnMappings.Add("Fed", "Fed")
            tableMapping.ColumnMappings.Add("Combine1", "Combine1")
            tableMapping.ColumnMappings.Add("Combine2", "Combine2")
            tableMapping.ColumnMappings.Add("League", "League")
            tableMapping.ColumnMappings.Add("Velocity", "Velocity")
            tableMapping.ColumnMappings.Add("Distance", "Distance")
            tableMapping.ColumnMappings.Add("Variation", "Variation")
            tableMapping.ColumnMappings.Add("ReleaseDT", "ReleaseDT")
            tableMapping.ColumnMappings.Add("ClockStartDT", "ClockStartDT")
            tableMapping.ColumnMappings.Add("ClockStopDT", "ClockStopDT")
            tableMapping.ColumnMappings.Add("BirdClockDT", "BirdClockDT")
            tableMapping.ColumnMappings.Add("DarkHours", "DarkHours")
            tableMapping.ColumnMappings.Add("ClubPools", "ClubPools")
            tableMapping.ColumnMappings.Add("FedPools", "FedPools")
            tableMapping.ColumnMappings.Add("UnionPools", "UnionPools")
            tableMapping.ColumnMappings.Add("Special1", "Special1")
            tableMapping.ColumnMappings.Add("Special2", "Special2")
            tableMapping.ColumnMappings.Add("Special3", "Special3")
            tableMapping.ColumnMappings.Add("Special4", "Special4")
            tableMapping.ColumnMappings.Add("ClubSpecial", "ClubSpecial")
            tableMapping.ColumnMappings.Add("Position", "Position")
            tableMapping.ColumnMappings.Add("MemBird", "MemBird")
            tableMapping.ColumnMappings.Add("Scheme", "Scheme")
            tableMapping.ColumnMappings.Add("BirdClock", "BirdClock")
            tableMapping.ColumnMappings.Add("ClockMid", "ClockMid")
            tableMapping.ColumnMappings.Add("ClockEnd", "ClockEnd")
            tableMapping.ColumnMappings.Add("LeagueVelocity", "LeagueVelocity")
            tableMapping.ColumnMappings.Add("UnionName", "UnionName")
            tableMapping.ColumnMappings.Add("ClubName", "ClubName")
            tableMapping.ColumnMappings.Add("DateComp", "DateComp")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlServerCe.SqlCeConnection()
            Me._connection.ConnectionString = Global.VelriRel.My.MySettings.Default.LanraRenDBConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlServerCe.SqlCeCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlServerCe.SqlCeCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT [RaceName], [MemberNo], [LoftName], [RingNo], [Letters], [Year], [Colour]"& _ 
                ", [Sex], [Club], [Union], [Fed], [Combine1], [Combine2], [League], [Velocity], ["& _ 
                "Distance], [Variation], [ReleaseDT], [ClockStartDT], [ClockStopDT], [BirdClockDT"& _ 
                "], [DarkHours], [ClubPools], [FedPools], [UnionPools], [Special1], [Special2], ["& _ 
                "Special3], [Special4], [ClubSpecial], [Position], [MemBird], [Scheme], [BirdCloc"& _ 
                "k], [ClockMid], [ClockEnd], [LeagueVelocity], [UnionName], [ClubName], [DateComp"& _ 
                "] FROM [RaceResults]"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DataSet1.RaceResultsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
    End Class
    
End Namespace
