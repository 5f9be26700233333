' Stand-in for SQL Server Compact's data provider (System.Data.SqlServerCe), which is Windows-only
' and served by no registry here. It hands the work to SQLite through Mono.Data.Sqlite: the database
' is the file that the connection string's Data Source names, and the SQL Server CE statements that
' the program sends are turned into SQLite's before they run. A failure is raised as SqlCeException.
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeException
        Inherits DbException

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public Class SqlCeParameter
        Public ReadOnly ParameterName As String
        Public ReadOnly Value As Object

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub
    End Class

    Public Class SqlCeEngine
        Implements IDisposable

        Private ReadOnly connectionString As String

        Public Sub New(ByVal connectionString As String)
            Me.connectionString = connectionString
        End Sub

        Public Sub CreateDatabase()
            Dim path As String = SqlCeConnection.DataSource(connectionString)
            If IO.File.Exists(path) Then Throw New SqlCeException("The database file already exists: " & path, Nothing)
            SqlCeConnection.Run(Sub() SqliteConnection.CreateFile(path))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class SqlCeConnection
        Implements IDisposable

        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Sqlite = New SqliteConnection("Data Source=" & DataSource(connectionString) & ";FailIfMissing=True")
        End Sub

        Friend Shared Function DataSource(ByVal connectionString As String) As String
            Dim builder As New DbConnectionStringBuilder()
            builder.ConnectionString = connectionString
            Return CStr(builder("Data Source"))
        End Function

        ' Runs one call against SQLite, raising its failure as SqlCeException.
        Friend Shared Sub Run(ByVal action As Action)
            Try
                action()
            Catch ex As SqliteException
                Throw New SqlCeException(ex.Message, ex)
            End Try
        End Sub

        Public Sub Open()
            Run(AddressOf Sqlite.Open)
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Public Class SqlCeCommand
        Implements IDisposable

        Private ReadOnly commandText As String
        Private ReadOnly connection As SqlCeConnection
        Public Property CommandType As CommandType = CommandType.Text
        Public ReadOnly Parameters As New List(Of SqlCeParameter)

        Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
            Me.commandText = commandText
            Me.connection = connection
        End Sub

        ' SQL Server CE's statements in SQLite's words: IDENTITY columns number the rows from 1,
        ' text compares without case, INFORMATION_SCHEMA.TABLES is read from SQLite's catalogue and
        ' DELETE may leave out FROM.
        Private Shared Function ToSqlite(ByVal sql As String) As String
            sql = Regex.Replace(sql, "\bINT\s+IDENTITY\s*\(\s*1\s*,\s*1\s*\)\s+PRIMARY\s+KEY", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "\bNVARCHAR\s*\(\s*\d+\s*\)", "$0 COLLATE NOCASE", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "\bINFORMATION_SCHEMA\.TABLES\b", "(SELECT name AS TABLE_NAME FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%')", RegexOptions.IgnoreCase)
            Return Regex.Replace(sql, "^\s*DELETE\s+(?!FROM\b)", "DELETE FROM ", RegexOptions.IgnoreCase)
        End Function

        Friend Function ToSqliteCommand() As SqliteCommand
            Dim command As New SqliteCommand(ToSqlite(commandText), connection.Sqlite)
            For Each parameter As SqlCeParameter In Parameters
                command.Parameters.Add(New SqliteParameter(parameter.ParameterName, parameter.Value))
            Next
            Return command
        End Function

        Public Function ExecuteNonQuery() As Integer
            Dim result As Integer
            Using command As SqliteCommand = ToSqliteCommand()
                SqlCeConnection.Run(Sub() result = command.ExecuteNonQuery())
            End Using
            Return result
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class SqlCeDataAdapter
        Implements IDisposable

        Public ReadOnly SelectCommand As SqlCeCommand

        Public Sub New(ByVal selectCommandText As String, ByVal connection As SqlCeConnection)
            SelectCommand = New SqlCeCommand(selectCommandText, connection)
        End Sub

        ' Without a name the rows land in a table called "Table", as the grids' table styles expect.
        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Fill(dataSet, "Table")
        End Function

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim result As Integer
            Using command As SqliteCommand = SelectCommand.ToSqliteCommand()
                Using adapter As New SqliteDataAdapter(command)
                    SqlCeConnection.Run(Sub() result = adapter.Fill(dataSet, srcTable))
                End Using
            End Using
            Return result
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
