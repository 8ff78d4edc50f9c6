' Stand-in for System.Data.OleDb's OleDbDataAdapter, which Mono does not implement: DbDataAdapter
' fills and updates through the stand-in commands.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter
    End Class

End Namespace
