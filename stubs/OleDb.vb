' Stand-in for System.Data.OleDb with Jet's provider, which Mono does not have: the few members
' that the program calls, handing its SQL on to SQLite through Mono.Data.Sqlite. It is compiled
' into the program, so that its types are taken before those of System.Data. The Jet database
' password in the connection string is not checked: SQLite has none.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend Sqlite As SqliteConnection

        ''' <summary>
        ''' Opens the file named by Data source=, and fails as Jet does when it is missing. The
        ''' forms leave old connections with a read transaction open; in WAL mode a new one still
        ''' opens and writes.
        ''' </summary>
        Public Sub Open()
            Dim file As String = Regex.Match(ConnectionString, "Data source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            Sqlite = New SqliteConnection("Data Source=" & file & ";FailIfMissing=True;Journal Mode=Wal")
            Sqlite.Open()
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                If Sqlite Is Nothing Then Return ConnectionState.Closed
                Return Sqlite.State
            End Get
        End Property

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub

        Public Function BeginTransaction(ByVal isolationLevel As IsolationLevel) As OleDbTransaction
            Return New OleDbTransaction With {.Sqlite = Sqlite.BeginTransaction(isolationLevel)}
        End Function
    End Class

    Public Class OleDbTransaction
        Friend Sqlite As SqliteTransaction

        Public Sub Commit()
            Sqlite.Commit()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim parameter As New OleDbParameter With {.Value = value}
            Add(parameter)
            Return parameter
        End Function
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public Property CommandText As String
        Public Property CommandTimeout As Integer
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Function CreateParameter() As OleDbParameter
            Return New OleDbParameter
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return ToSqlite().ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader With {.Sqlite = ToSqlite().ExecuteReader()}
        End Function

        ''' <summary>
        ''' The command in SQLite's words: Jet's Mid is SQLite's substr, and ALTER COLUMN, which
        ''' SQLite lacks, becomes a new column of the new type that takes the values and then the
        ''' old column's place. Each ? is bound by position, whatever name its parameter was added
        ''' under.
        ''' </summary>
        Private Function ToSqlite() As SqliteCommand
            Dim sql As String = Regex.Replace(CommandText, "\bMid\(", "substr(", RegexOptions.IgnoreCase)
            Dim alter As Match = Regex.Match(sql, "^\s*ALTER\s+TABLE\s+(\S+)\s+ALTER\s+COLUMN\s+(\S+)\s+(.+)$", RegexOptions.IgnoreCase)
            If alter.Success Then
                sql = String.Format("ALTER TABLE {0} ADD COLUMN {1}_new {2}; UPDATE {0} SET {1}_new = {1}; ALTER TABLE {0} DROP COLUMN {1}; ALTER TABLE {0} RENAME COLUMN {1}_new TO {1}",
                                    alter.Groups(1).Value, alter.Groups(2).Value, alter.Groups(3).Value)
            End If
            Dim command As New SqliteCommand(sql, Connection.Sqlite)
            If Transaction IsNot Nothing Then command.Transaction = Transaction.Sqlite
            command.CommandTimeout = CommandTimeout
            For Each parameter As OleDbParameter In Parameters
                command.Parameters.Add(New SqliteParameter With {.Value = parameter.Value})
            Next
            Return command
        End Function
    End Class

    Public Class OleDbDataReader
        Friend Sqlite As SqliteDataReader

        Public ReadOnly Property HasRows As Boolean
            Get
                Return Sqlite.HasRows
            End Get
        End Property

        Public Function Read() As Boolean
            Return Sqlite.Read()
        End Function

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Sqlite(name)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return Sqlite(ordinal)
            End Get
        End Property
    End Class

End Namespace
