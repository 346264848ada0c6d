' Defines an Entity Framework entity hierarchy. An abstract vehicle entity holds a key, a required
' name and an optional maximum weight, and three entity types derive from it, one of which adds
' towing load and seat count. Each setter wraps its field write in ReportPropertyChanging and
' ReportPropertyChanged so the object context can track changes. Each derived class has a factory
' that fills only the key and the required name.
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization

''' <summary>
''' The KnownType attributes let the DataContractSerializer accept Kleinwagen, Mittelklasse and Van
''' wherever the abstract base type is declared, and IsReference keeps shared object references
''' intact in the serialized graph.
''' </summary>
<Serializable()> _
<KnownType(GetType(Kleinwagen))> _
<DataContract(IsReference:=True)> _
<EdmEntityType(NamespaceName:="VereinDBModel", Name:="Fahrzeuge")> _
<KnownType(GetType(Mittelklasse))> _
<KnownType(GetType(Van))> _
Public MustInherit Class Fahrzeuge
    Inherits EntityObject

    Private _Id As Integer
    Private _Bezeichnung As String
    Private _Maximalgewicht As Nullable(Of Integer)

    <DataMemberAttribute()> _
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)> _
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            ' The key is reported and written only when the value actually changes, so assigning 0
            ' to a new entity, whose _Id already defaults to 0, raises no change notifications.
            If (_Id <> value) Then
                ReportPropertyChanging("Id")
                _Id = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("Id")
            End If
        End Set
    End Property

    <DataMemberAttribute()> _
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)> _
    Public Property Bezeichnung() As String
        Get
            Return _Bezeichnung
        End Get
        Set(ByVal value As String)
            ' Unlike Id, this setter has no equality check, so assigning the current name still
            ' raises both notifications.
            ReportPropertyChanging("Bezeichnung")
            ' Passing False marks the string as non-nullable, so SetValidValue rejects Nothing
            ' with an exception, after ReportPropertyChanging has already fired.
            _Bezeichnung = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("Bezeichnung")
        End Set
    End Property

    <DataMemberAttribute()> _
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=True)> _
    Public Property Maximalgewicht() As Nullable(Of Integer)
        Get
            Return _Maximalgewicht
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ReportPropertyChanging("Maximalgewicht")
            ' Nothing is accepted here, which matches IsNullable True in the mapping attribute.
            _Maximalgewicht = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Maximalgewicht")
        End Set
    End Property

End Class

<Serializable()> _
<DataContract(IsReference:=True)> _
<EdmEntityType(NamespaceName:="VereinDBModel", Name:="Kleinwagen")> _
Public Class Kleinwagen
    Inherits Fahrzeuge

    ''' <summary>
    ''' Sets only the two non-nullable members, so Maximalgewicht stays Nothing until it is
    ''' assigned.
    ''' </summary>
    Public Shared Function CreateKleinwagen(ByVal id As Integer, ByVal bezeichnung As String) As Kleinwagen
        Dim wagen As Kleinwagen = New Kleinwagen()
        wagen.Id = id
        wagen.Bezeichnung = bezeichnung
        Return wagen
    End Function

End Class

<Serializable()> _
<DataContract(IsReference:=True)> _
<EdmEntityType(NamespaceName:="VereinDBModel", Name:="Mittelklasse")> _
Public Class Mittelklasse
    Inherits Fahrzeuge

    Public Shared Function CreateMittelklasse(ByVal id As Integer, ByVal bezeichnung As String) As Mittelklasse
        Dim wagen As Mittelklasse = New Mittelklasse()
        wagen.Id = id
        wagen.Bezeichnung = bezeichnung
        Return wagen
    End Function

End Class

<Serializable()> _
<DataContract(IsReference:=True)> _
<EdmEntityType(NamespaceName:="VereinDBModel", Name:="Van")> _
Public Class Van
    Inherits Fahrzeuge

    Private _Zuglast As Nullable(Of Integer)
    Private _Sitzplätze As Nullable(Of Integer)

    ''' <summary>
    ''' Zuglast and Sitzplätze, like the inherited Maximalgewicht, stay Nothing after creation.
    ''' </summary>
    Public Shared Function CreateVan(ByVal id As Integer, ByVal bezeichnung As String) As Van
        Dim wagen As Van = New Van()
        wagen.Id = id
        wagen.Bezeichnung = bezeichnung
        Return wagen
    End Function

    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Zuglast() As Nullable(Of Integer)
        Get
            Return _Zuglast
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ReportPropertyChanging("Zuglast")
            _Zuglast = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Zuglast")
        End Set
    End Property

    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Sitzplätze() As Nullable(Of Integer)
        Get
            Return _Sitzplätze
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ReportPropertyChanging("Sitzplätze")
            _Sitzplätze = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Sitzplätze")
        End Set
    End Property

End Class
