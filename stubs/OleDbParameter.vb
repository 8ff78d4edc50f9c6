' Stand-in for System.Data.OleDb's OleDbParameter, its collection and OleDbType, which Mono does not
' implement: the stand-in command hands each parameter's value to SQLite.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' The Jet types that the designer's parameters name. SQLite binds each value by its own type, so
    ''' the stand-in does not keep them.
    ''' </summary>
    Public Enum OleDbType
        [Boolean]
        SmallInt
        VarWChar
    End Enum

    ''' <summary>
    ''' A "?" parameter that DbDataAdapter fills from SourceColumn in the row version SourceVersion.
    ''' </summary>
    Public Class OleDbParameter
        Inherits DbParameter

        Public Sub New(name As String, dataType As OleDbType, size As Integer, srcColumn As String)
            ParameterName = name
            Me.Size = size
            SourceColumn = srcColumn
        End Sub

        ''' <summary>
        ''' Precision and scale are dropped in this stub, unlike OleDbParameter, which keeps them in
        ''' its Precision and Scale properties.
        ''' </summary>
        Public Sub New(parameterName As String, dbType As OleDbType, size As Integer, direction As ParameterDirection, isNullable As Boolean, precision As Byte, scale As Byte, srcColumn As String, srcVersion As DataRowVersion, value As Object)
            Me.New(parameterName, dbType, size, srcColumn)
            Me.Direction = direction
            Me.IsNullable = isNullable
            SourceVersion = srcVersion
            Me.Value = value
        End Sub

        Public Overrides Property DbType As DbType
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        ''' <summary>
        ''' Does nothing in this stub, unlike OleDbParameter, where it sets the type back to one
        ''' inferred from Value.
        ''' </summary>
        Public Overrides Sub ResetDbType()
        End Sub
    End Class

    ''' <summary>
    ''' The parameters of an OleDbCommand, in the order of its "?" marks.
    ''' </summary>
    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly Items As New List(Of DbParameter)

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return Items
            End Get
        End Property

        Public Overrides Function Add(value As Object) As Integer
            ' Accepts a null or a parameter already held by another collection, unlike
            ' OleDbParameterCollection, which throws for both.
            Items.Add(value)
            Return Items.Count - 1
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each value As Object In values
                Add(value)
            Next
        End Sub

        Public Overrides Sub Clear()
            Items.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return Items.Contains(value)
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(Items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return Items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return Items(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return Items(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return Items.IndexOf(value)
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return Items.FindIndex(Function(parameter) parameter.ParameterName = parameterName)
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            Items.Insert(index, value)
        End Sub

        Public Overrides Sub Remove(value As Object)
            Items.Remove(value)
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            Items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            Items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            Items(index) = value
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            Items(IndexOf(parameterName)) = value
        End Sub
    End Class

End Namespace
