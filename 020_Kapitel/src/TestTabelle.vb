' Maps a test table as an Entity Framework entity with an integer key and an optional text column.
' The factory sets only the key, and the setters report changes to the object context around each
' write.
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization

<Serializable()> _
<DataContract(IsReference:=True)> _
<EdmEntityType(NamespaceName:="VereinDBModel", Name:="TestTabelle")> _
Public Class TestTabelle
    Inherits EntityObject

    Private _Id As Integer
    Private _Testspalte As String

    Public Shared Function CreateTestTabelle(ByVal id As Integer) As TestTabelle
        Dim tabelle As TestTabelle = New TestTabelle()
        tabelle.Id = id
        Return tabelle
    End Function

    <DataMemberAttribute()> _
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)> _
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            ' Writing the value the key already holds is skipped, so no change events fire for it.
            If (_Id <> value) Then
                ReportPropertyChanging("Id")
                _Id = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("Id")
            End If
        End Set
    End Property

    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Testspalte() As String
        Get
            Return _Testspalte
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Testspalte")
            ' True allows Nothing, so an entity created by CreateTestTabelle is valid with
            ' Testspalte unset.
            _Testspalte = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("Testspalte")
        End Set
    End Property

End Class
 
