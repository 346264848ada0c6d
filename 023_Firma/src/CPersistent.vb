''' <summary>Stores an object graph in a file and reads it back (binary serialization).</summary>
Public Class CPersistent
    Public Shared Sub saveObject(ByVal obj As Object, ByVal pfad As String)
        Using fs As New IO.FileStream(pfad, IO.FileMode.Create)
            Dim bf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            bf.Serialize(fs, obj)
        End Using
    End Sub

    Public Shared Function loadObject(ByVal pfad As String) As Object
        Using fs As New IO.FileStream(pfad, IO.FileMode.Open)
            Dim bf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Return bf.Deserialize(fs)
        End Using
    End Function
End Class
