' What the VereinDB model's classes name but no file held: the relationships their navigation
' properties use, the store function and function import of the context, and the sysdiagrams type
' of its set. The model itself is VereinDB.csdl/.ssdl/.msl (embedded resources).
Imports System.Data.Metadata.Edm

<Assembly: EdmSchema()>
<Assembly: EdmRelationship("VereinDBModel", "FK_Vereine_Mitglieder", "Mitglieder", RelationshipMultiplicity.One, GetType(Mitglieder), "Vereine", RelationshipMultiplicity.Many, GetType(Vereine))>
<Assembly: EdmRelationship("VereinDBModel", "Mitgliedsliste", "Mitglieder", RelationshipMultiplicity.Many, GetType(Mitglieder), "Vereine", RelationshipMultiplicity.Many, GetType(Vereine))>

Partial Public Class VereinDBEntities

    ''' <summary>The database function dbo.TestFunktion; only LINQ to Entities queries can call it.</summary>
    <EdmFunction("VereinDBModel.Store", "TestFunktion")>
    Public Function TestFunktion(ByVal vorname As String, ByVal nachname As String) As String
        ' Inside a LINQ to Entities query, the EdmFunction attribute maps a call of this method to
        ' the store function TestFunktion, and the query is translated to SQL, so this body never
        ' runs there; only a direct call from code reaches this throw.
        Throw New NotSupportedException("TestFunktion läuft nur in einer Abfrage auf der Datenbank.")
    End Function

    ''' <summary>The function import on the procedure dbo.Mitgliederanzahl: the number of members.</summary>
    Public Function Mitgliederanzahl() As ObjectResult(Of Nullable(Of Integer))
        ' ExecuteFunction runs the container's function import named "Mitgliederanzahl"; the
        ' ObjectResult it returns can be enumerated only once, and an element is Nothing when the
        ' procedure yields NULL.
        Return MyBase.ExecuteFunction(Of Nullable(Of Integer))("Mitgliederanzahl")
    End Function

End Class

''' <summary>
''' The namespace and name in EdmEntityType must match the sysdiagrams entity type in the model's
''' .csdl, since that is how the context ties this class to its set.
''' </summary>
<Serializable()>
<EdmEntityType(NamespaceName:="VereinDBModel", Name:="sysdiagrams")>
Public Class sysdiagrams
    Inherits EntityObject

    Private _name As String
    Private _principal_id As Integer
    Private _diagram_id As Integer
    Private _version As Nullable(Of Integer)
    Private _definition As Byte()

    ''' <summary>
    ''' Each setter follows the same pattern: ReportPropertyChanging and ReportPropertyChanged
    ''' bracket the assignment so the ObjectStateManager marks the property modified and SaveChanges
    ''' writes it. The string passed must equal the property's name.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("name")
            ' With isNullable False, SetValidValue throws a ConstraintException for Nothing,
            ' matching IsNullable:=False above.
            _name = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("name")
        End Set
    End Property

    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property principal_id() As Integer
        Get
            Return _principal_id
        End Get
        Set(ByVal value As Integer)
            ReportPropertyChanging("principal_id")
            _principal_id = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("principal_id")
        End Set
    End Property

    ''' <summary>
    ''' diagram_id is the entity key; once the entity is tracked by a context,
    ''' ReportPropertyChanging throws on any attempt to change it.
    ''' </summary>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    Public Property diagram_id() As Integer
        Get
            Return _diagram_id
        End Get
        Set(ByVal value As Integer)
            ReportPropertyChanging("diagram_id")
            _diagram_id = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("diagram_id")
        End Set
    End Property

    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=True)>
    Public Property version() As Nullable(Of Integer)
        Get
            Return _version
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ReportPropertyChanging("version")
            _version = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("version")
        End Set
    End Property

    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=True)>
    Public Property definition() As Byte()
        Get
            ' GetValidValue hands back a copy of the byte array, so changing the returned array
            ' does not change the entity without the setter.
            Return StructuralObject.GetValidValue(_definition)
        End Get
        Set(ByVal value As Byte())
            ReportPropertyChanging("definition")
            ' With isNullable True, Nothing is accepted; otherwise the array is copied, so later
            ' changes to the caller's array do not reach the entity.
            _definition = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("definition")
        End Set
    End Property

End Class
