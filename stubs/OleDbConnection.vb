' Stand-in for System.Data.OleDb's OleDbConnection and the Jet 4.0 provider, which Mono does not
' implement: it opens the database as an SQLite file through Mono.Data.Sqlite.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Opens the file that the connection string's Data Source names, "\" taken as a path separator,
    ''' as an SQLite database. A missing file is created from the schema of the same name beside the
    ''' program (MorrowindJournal.sql for MorrowindJournal.mdb). Other keys are accepted and ignored.
    ''' </summary>
    Public Class OleDbConnection
        Inherits DbConnection

        Friend Sqlite As SqliteConnection

        Shared Sub New()
            ' Jet's VBA functions that DbComUpdateDay calls; InStr is SQLite's own instr.
            SqliteFunction.RegisterFunction(GetType(JetMid))
            SqliteFunction.RegisterFunction(GetType(JetLen))
            SqliteFunction.RegisterFunction(GetType(JetCInt))
        End Sub

        Public Overrides Property ConnectionString As String = ""

        Public Overrides Sub Open()
            Dim file As String = CStr(New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}("Data Source")).Replace("\"c, Path.DirectorySeparatorChar)
            Dim schema As String = Nothing

            If Not IO.File.Exists(file) Then
                schema = IO.File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Path.ChangeExtension(Path.GetFileName(file), ".sql")))
            End If
            Sqlite = New SqliteConnection("Data Source=" & file)
            Sqlite.Open()
            If schema IsNot Nothing Then
                Using create As New SqliteCommand(schema, Sqlite)
                    create.ExecuteNonQuery()
                End Using
            End If
        End Sub

        Public Overrides Sub Close()
            Sqlite.Close()
        End Sub

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Sqlite Is Nothing, ConnectionState.Closed, Sqlite.State)
            End Get
        End Property

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Public Overrides ReadOnly Property Database As String
            Get
                Return Sqlite.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Sqlite.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Sqlite.ServerVersion
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Sqlite.ChangeDatabase(databaseName)
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return Sqlite.BeginTransaction(isolationLevel)
        End Function
    End Class

    <SqliteFunction(Name:="Mid", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetMid
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            Return Mid(args(0), args(1), args(2))
        End Function
    End Class

    <SqliteFunction(Name:="Len", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetLen
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            Return Len(args(0))
        End Function
    End Class

    <SqliteFunction(Name:="CInt", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCInt
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            Return CInt(args(0))
        End Function
    End Class

End Namespace
