' Stand-in for System.Data.OleDb.OleDbParameter and OleDbParameterCollection (Jet over SQLite): the command
' binds them by their position, not by their names.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Friend Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType)
            ParameterName = name
            OleDbType = dataType
        End Sub

        ''' <summary>
        ''' OleDbType and DbType are kept apart here: setting one leaves the other unchanged,
        ''' whereas the real OleDbParameter updates each from the other.
        ''' </summary>
        Public Property OleDbType() As OleDbType = OleDbType.VarWChar
        Public Overrides Property DbType() As DbType = DbType.String
        Public Overrides Property Direction() As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable() As Boolean
        Public Overrides Property ParameterName() As String = ""
        Public Overrides Property Size() As Integer
        Public Overrides Property SourceColumn() As String = ""
        Public Overrides Property SourceColumnNullMapping() As Boolean
        Public Overrides Property SourceVersion() As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value() As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.String
        End Sub
    End Class

    Friend Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly list As New List(Of OleDbParameter)

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            list.Add(value)
            Return value
        End Function

        Public Overloads Function Add(ByVal name As String, ByVal dataType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(name, dataType))
        End Function

        Public Overloads Function Add(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal sourceColumn As String) As OleDbParameter
            Dim p As New OleDbParameter(name, dataType)
            p.Size = size
            p.SourceColumn = sourceColumn
            Return Add(p)
        End Function

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return list(index)
            End Get
            Set(ByVal value As OleDbParameter)
                list(index) = value
            End Set
        End Property

        Public Overrides Function Add(ByVal value As Object) As Integer
            list.Add(CType(value, OleDbParameter))
            Return list.Count - 1
        End Function
        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub
        Public Overrides ReadOnly Property Count() As Integer
            Get
                Return list.Count
            End Get
        End Property
        Public Overrides ReadOnly Property SyncRoot() As Object
            Get
                Return list
            End Get
        End Property
        Public Overrides Sub Clear()
            list.Clear()
        End Sub
        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return list.Contains(TryCast(value, OleDbParameter))
        End Function
        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function
        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(list, ICollection).CopyTo(array, index)
        End Sub
        Public Overrides Function GetEnumerator() As IEnumerator
            Return list.GetEnumerator()
        End Function
        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return list.IndexOf(TryCast(value, OleDbParameter))
        End Function
        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            ' Names are matched exactly, case included; the real collection also finds a name that
            ' differs from the one given only in case.
            Return list.FindIndex(Function(p) p.ParameterName = parameterName)
        End Function
        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            list.Insert(index, CType(value, OleDbParameter))
        End Sub
        Public Overrides Sub Remove(ByVal value As Object)
            list.Remove(CType(value, OleDbParameter))
        End Sub
        Public Overrides Sub RemoveAt(ByVal index As Integer)
            list.RemoveAt(index)
        End Sub
        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            list.RemoveAt(IndexOf(parameterName))
        End Sub
        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return list(index)
        End Function
        ''' <summary>
        ''' A missing name gives IndexOf -1 and so an ArgumentOutOfRangeException from the list,
        ''' where the real collection throws IndexOutOfRangeException.
        ''' </summary>
        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return list(IndexOf(parameterName))
        End Function
        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            list(index) = CType(value, OleDbParameter)
        End Sub
        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            list(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class

End Namespace
