' Defines the club-member entity for the VereinDBModel Entity Framework model: an integer key,
' first name, last name, and two collections of Vereine linked through two separate relationships.
' Scalar setters wrap each field write in ReportPropertyChanging/ReportPropertyChanged so the
' context tracks edits. The last name is checked before any change is reported. Factory methods
' and the two-argument constructor all fill the names through these setters, so the same check
' applies to them.
Option Strict On
Option Explicit On

Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

''' <summary>
''' IsReference:=True makes data-contract serialization keep object identity, so the member-to-club
''' cycles through the navigation collections do not recurse forever.
''' </summary>
<Serializable()>
<EdmEntityType(NamespaceName:="VereinDBModel", Name:="Mitglieder")>
<DataContractAttribute(IsReference:=True)>
Public Class Mitglieder
    Inherits EntityObject

    ''' <summary>
    ''' Backing fields start at 0 and Nothing; only the property setters below should write them, or
    ''' change tracking is bypassed.
    ''' </summary>
    Private _Id As Integer
    Private _Vorname As String
    Private _Nachname As String

    <DataMemberAttribute()>
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)>
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal Value As Integer)
            ' Notifications fire only on a real change: assigning 5 when Id is already 5 raises no
            ' events and leaves the entity unmodified.
            If Not (_Id = Value) Then
                ReportPropertyChanging("Id")
                _Id = StructuralObject.SetValidValue(Value)
                ReportPropertyChanged("Id")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Leaves every field at its default, so Mitgliedsname on such an object yields just " ".
    ''' </summary>
    Sub New()
        'Explizit aufzurufende Methoden:
        ' - CreateMitglieder(vorname As String, nachname As String) As Mitglieder

    End Sub

    ''' <summary>
    ''' Parameter order is last name first, unlike CreateMitglieder, which takes the first name
    ''' first. Nachname is assigned first, so its length check runs before Vorname is touched.
    ''' </summary>
    Sub New(ByVal nachname As String, ByVal vorname As String)
        'Implizit aufrufbare Methode:
        ' - Sub New(nachname As String, vorname As String)

        Me.Nachname = nachname
        Me.Vorname = vorname

    End Sub

    '-----------------------------------------------------------------------
    '-----------------------------------------------------------------------
    Public Shared Function CreateMitglieder(ByVal vorname As String, ByVal nachname As String) As Mitglieder
        'Methode um ein Mitlieder aufzurufen.
        'Aufruf in der Form:
        ' dim Mitglied1 as Mitglieder = CreateMitglieder(vorname, nachname)

        Dim diesesMitglied As New Mitglieder()

        ' Assigning through the properties rather than the fields raises change events and applies
        ' the last-name check.
        diesesMitglied.Vorname = vorname
        diesesMitglied.Nachname = nachname

        Return diesesMitglied

    End Function

    'Fertsziehen der Eigenschaft Mitgliedsname
    Public Property Mitgliedsname() As String
        Get
            ' Built on every read from the two fields, e.g. Vorname "Eva" and Nachname "Roth" give
            ' "Eva Roth"; the setter discards its value.
            Return _Vorname & " " & _Nachname
        End Get
        Set(ByVal Value As String)
            'Wir können den Eigenschaft "Mitgliedsname" keinen Wert zuweisen.
            'Er wird aus der Kombination Vorname + " "+ Nachname der entsprechenden
            'Eigenschaften der Klasse Mitglieder ermittelt 
        End Set
    End Property

    '-----------------------------------------------------------------------
    '-----------------------------------------------------------------------
    Private Sub Mitglieder_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles Me.PropertyChanged
        '-----------------------------------------------------------------------
        'Primitive Methode. Wird aufgerufen, nachdem in einer Eigenschaft
        'ein Wert übergenen wurde.


    End Sub
    '-----------------------------------------------------------------------
    Private Sub Mitglieder_PropertyChanging(sender As Object, e As System.ComponentModel.PropertyChangingEventArgs) Handles Me.PropertyChanging

    End Sub
    '-----------------------------------------------------------------------
    '-----------------------------------------------------------------------


    '-----------------------------------------------------------------------
    Private Sub OnNachnameChanging(value As String)

        ' Runs before ReportPropertyChanging, so a name such as "Li" (length 2) throws and leaves
        ' _Nachname and the change state untouched.
        If value.Length < 3 Then
            Throw New Exception("Geben Sie einen Nachnamen ein!")
        End If
    End Sub
    '-----------------------------------------------------------------------
    Private Sub OnNachnameChanged()

    End Sub

    Protected Overrides Sub OnPropertyChanging(ByVal [property] As String)
        ' Only forwards to the base change-tracking logic.
        MyBase.OnPropertyChanging([property])
    End Sub
    '-----------------------------------------------------------------------
    '-----------------------------------------------------------------------

    Public Shared Function CreateMitglieder(ByVal id As Integer, ByVal vorname As String, ByVal nachname As String) As Mitglieder
        '-----------------------------------------------------------------------
        '-----------------------------------------------------------------------
        Dim mitglieder As New Mitglieder()
        ' With id 0 on a new object the Id setter sees no difference and raises no events.
        mitglieder.Id = id
        mitglieder.Vorname = vorname
        mitglieder.Nachname = nachname
        Return mitglieder
    End Function

    <DataMemberAttribute()>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property Vorname() As String
        Get
            Return _Vorname
        End Get
        Set(ByVal Value As String)
            ReportPropertyChanging("Vorname")
            ' The False flag marks the value as non-nullable, matching IsNullable:=False on the
            ' property.
            _Vorname = StructuralObject.SetValidValue(Value, False)
            ReportPropertyChanged("Vorname")
        End Set
    End Property

    <DataMemberAttribute()>
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property Nachname() As String
        Get
            Return _Nachname
        End Get
        Set(ByVal Value As String)
            ' Validation first, then the change events; reversing them would report a change that
            ' is then rejected.
            OnNachnameChanging(Value)
            ReportPropertyChanging("Nachname")
            _Nachname = StructuralObject.SetValidValue(Value, False)
            ReportPropertyChanged("Nachname")
            OnNachnameChanged()
        End Set
    End Property

    <SoapIgnore()>
    <XmlIgnore()>
    <EdmRelationshipNavigationProperty("VereinDBModel", "FK_Vereine_Mitglieder", "Vereine")>
    <DataMemberAttribute()>
    Public Property VereinsVorsitze() As EntityCollection(Of Vereine)
        Get
            ' The collection comes from the relationship manager, so it reflects whatever the
            ' context has loaded or attached for this relationship.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Vereine)("VereinDBModel.FK_Vereine_Mitglieder", "Vereine")
        End Get
        Set(ByVal Value As EntityCollection(Of Vereine))
            ' A Nothing assignment is ignored, leaving the existing related collection in place.
            If Value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Vereine)("VereinDBModel.FK_Vereine_Mitglieder", "Vereine", Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as VereinsVorsitze but over the Mitgliedsliste relationship, so one Vereine
    ''' object may appear in both collections.
    ''' </summary>
    <XmlIgnore()>
    <EdmRelationshipNavigationProperty("VereinDBModel", "Mitgliedsliste", "Vereine")>
    <DataMemberAttribute()>
    <SoapIgnore()>
    Public Property VereinsMitgliedschaften() As EntityCollection(Of Vereine)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Vereine)("VereinDBModel.Mitgliedsliste", "Vereine")
        End Get
        Set(ByVal Value As EntityCollection(Of Vereine))
            If Value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Vereine)("VereinDBModel.Mitgliedsliste", "Vereine", Value)
            End If
        End Set
    End Property

End Class
