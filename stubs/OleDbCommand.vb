' Stand-in for System.Data.OleDb's OleDbCommand and OleDbDataReader, which Mono does not implement:
' each command runs as an SQLite command on the stand-in connection.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Runs its Jet SQL on SQLite: "DELETE Table.* FROM Table" becomes "DELETE FROM Table", and the
    ''' parameters bind to the "?" marks by position.
    ''' </summary>
    Public Class OleDbCommand
        Inherits DbCommand

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            DbConnection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        ' Nothing is read back into a row after its insert or update.
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None
        Protected Overrides Property DbConnection As DbConnection
        Protected Overrides Property DbTransaction As DbTransaction
        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection = New OleDbParameterCollection

        Private Function ToSqlite() As SqliteCommand
            Dim command As New SqliteCommand(Regex.Replace(CommandText, "^DELETE\s+\w+\.\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase), CType(DbConnection, OleDbConnection).Sqlite)

            For Each parameter As DbParameter In Parameters
                command.Parameters.Add(New SqliteParameter With {.Value = If(parameter.Value, DBNull.Value)})
            Next
            Return command
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = ToSqlite()
                Return command.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using command As SqliteCommand = ToSqlite()
                Return command.ExecuteScalar()
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ToSqlite().ExecuteReader(behavior)
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(ExecuteDbDataReader(CommandBehavior.Default))
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Throw New NotSupportedException()
        End Function

        ' Statements are prepared when they run and finish before Execute returns.
        Public Overrides Sub Prepare()
        End Sub

        Public Overrides Sub Cancel()
        End Sub
    End Class

    ''' <summary>
    ''' The rows of a query, read through the SQLite reader.
    ''' </summary>
    Public Class OleDbDataReader
        Private ReadOnly Rows As DbDataReader

        Friend Sub New(rows As DbDataReader)
            Me.Rows = rows
        End Sub

        Public Function Read() As Boolean
            Return Rows.Read()
        End Function

        Public Function IsDBNull(ordinal As Integer) As Boolean
            Return Rows.IsDBNull(ordinal)
        End Function

        Public Function GetInt16(ordinal As Integer) As Short
            Return Rows.GetInt16(ordinal)
        End Function

        Public Function GetString(ordinal As Integer) As String
            Return Rows.GetString(ordinal)
        End Function

        Public Function GetBoolean(ordinal As Integer) As Boolean
            Return Rows.GetBoolean(ordinal)
        End Function

        Public Sub Close()
            Rows.Close()
        End Sub
    End Class

End Namespace
