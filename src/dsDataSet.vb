''' <summary>
''' The typed data set that Form1 binds: the table TabDelimJournal with the columns of
''' OleDbDataAdapter1's SELECT, in its order. It holds no primary key, so ImportJournal's Merge
''' adds every parsed entry as a new row and leaves the rows already held as they are.
''' </summary>
Public Class dsDataSet
    Inherits DataSet

    Public Sub New()
        With Tables.Add("TabDelimJournal").Columns
            .Add("DayOfEntry", GetType(Short))
            .Add("DoneFlag", GetType(Boolean))
            .Add("Entry", GetType(String))
            .Add("EntryDate", GetType(String))
            .Add("Location", GetType(String))
            .Add("Notes", GetType(String))
        End With
    End Sub

    Public ReadOnly Property TabDelimJournal() As DataTable
        Get
            Return Tables("TabDelimJournal")
        End Get
    End Property
End Class
