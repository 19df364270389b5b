' Stand-in for SQL Server Compact (System.Data.SqlServerCe), which can't be had here. It holds
' only the members the table adapters call and hands the work on to SQLite through Mono.Data.Sqlite:
' the database file is an SQLite file, and the adapters' SQL runs on it as it is.
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    ''' <summary>
    ''' This stub is not disposable, unlike SQL Server Compact's SqlCeConnection, which implements
    ''' IDisposable through DbConnection.
    ''' </summary>
    Public Class SqlCeConnection
        Private _connectionString As String
        Friend ReadOnly Sqlite As New SqliteConnection()

        ''' <summary>
        ''' Takes SQL Server Compact's form, "Data Source=|DataDirectory|\LanraRenDB.sdf": the
        ''' |DataDirectory| is the AppDomain's DataDirectory, else the program's folder.
        ''' </summary>
        Public Property ConnectionString() As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = value
                Dim builder As New DbConnectionStringBuilder()
                builder.ConnectionString = value
                Dim file = CStr(builder("Data Source"))
                If file.StartsWith("|DataDirectory|") Then
                    Dim dataDirectory = CStr(AppDomain.CurrentDomain.GetData("DataDirectory"))
                    If String.IsNullOrEmpty(dataDirectory) Then dataDirectory = AppDomain.CurrentDomain.BaseDirectory
                    file = IO.Path.Combine(dataDirectory, file.Substring("|DataDirectory|".Length).TrimStart("\"c))
                End If
                file = file.Replace("\"c, IO.Path.DirectorySeparatorChar)
                Sqlite.ConnectionString = "Data Source=" & file
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    ''' <summary>
    ''' This class is empty here, and ToSqlite never passes a command's Transaction on to SQLite.
    ''' SQL Server Compact's SqlCeTransaction commits or rolls back the commands enlisted in it.
    ''' </summary>
    Public Class SqlCeTransaction
    End Class

    Public Class SqlCeParameter
        Public ParameterName As String
        Public SourceColumn As String
        Public SourceVersion As DataRowVersion
        Public Property Value() As Object

        ''' <summary>
        ''' The type, size, direction, nullability, precision and scale are dropped here, unlike SQL
        ''' Server Compact's SqlCeParameter, which keeps them. Only the name, source column, source
        ''' version and value reach SQLite.
        ''' </summary>
        Public Sub New(parameterName As String, dbType As SqlDbType, size As Integer, direction As ParameterDirection,
                       isNullable As Boolean, precision As Byte, scale As Byte, sourceColumn As String,
                       sourceVersion As DataRowVersion, value As Object)
            Me.ParameterName = parameterName
            Me.SourceColumn = sourceColumn
            Me.SourceVersion = sourceVersion
            Me.Value = value
        End Sub
    End Class

    Public Class SqlCeCommand
        Public Property Connection() As SqlCeConnection
        Public Property CommandText() As String
        Public Property CommandType() As CommandType
        Public Property Transaction() As SqlCeTransaction
        Public ReadOnly Property Parameters() As New List(Of SqlCeParameter)

        Friend Function ToSqlite() As SqliteCommand
            Dim command As New SqliteCommand(CommandText, Connection.Sqlite)
            command.CommandType = CommandType
            For Each p In Parameters
                Dim sqliteParameter As New SqliteParameter(p.ParameterName)
                sqliteParameter.SourceColumn = p.SourceColumn
                sqliteParameter.SourceVersion = p.SourceVersion
                sqliteParameter.Value = If(p.Value, DBNull.Value)
                command.Parameters.Add(sqliteParameter)
            Next
            Return command
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using command = ToSqlite()
                Return command.ExecuteNonQuery()
            End Using
        End Function
    End Class

    Public Class SqlCeDataAdapter
        Public ReadOnly Property TableMappings() As New DataTableMappingCollection()
        Public Property SelectCommand() As SqlCeCommand
        Public Property InsertCommand() As SqlCeCommand
        Public Property UpdateCommand() As SqlCeCommand
        Public Property DeleteCommand() As SqlCeCommand

        Private Function ToSqlite() As SqliteDataAdapter
            Dim adapter As New SqliteDataAdapter()
            If SelectCommand IsNot Nothing Then adapter.SelectCommand = SelectCommand.ToSqlite()
            If InsertCommand IsNot Nothing Then adapter.InsertCommand = InsertCommand.ToSqlite()
            If UpdateCommand IsNot Nothing Then adapter.UpdateCommand = UpdateCommand.ToSqlite()
            If DeleteCommand IsNot Nothing Then adapter.DeleteCommand = DeleteCommand.ToSqlite()
            For Each mapping As ICloneable In TableMappings
                adapter.TableMappings.Add(CType(mapping.Clone(), DataTableMapping))
            Next
            Return adapter
        End Function

        Public Function Fill(dataTable As DataTable) As Integer
            Using adapter = ToSqlite()
                Return adapter.Fill(dataTable)
            End Using
        End Function

        Public Function Update(dataTable As DataTable) As Integer
            Using adapter = ToSqlite()
                Return adapter.Update(dataTable)
            End Using
        End Function

        Public Function Update(dataSet As DataSet, srcTable As String) As Integer
            Using adapter = ToSqlite()
                Return adapter.Update(dataSet, srcTable)
            End Using
        End Function

        Public Function Update(dataRows() As DataRow) As Integer
            Using adapter = ToSqlite()
                Return adapter.Update(dataRows)
            End Using
        End Function
    End Class

End Namespace
