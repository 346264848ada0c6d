Option Strict On
Option Explicit On
Option Infer On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Data.EntityClient
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


''' <summary>
''' Maps the NorthwindModel Territories entity. It has a string key, a required description and an
''' integer RegionID. Scalar setters report changes to the tracker around each write. Region and
''' RegionReference both reach the same reference on the FK_Territories_Region association: the
''' first gives the entity, the second gives the reference object. Employees is the collection end
''' of the EmployeeTerritories association. CreateTerritories builds an instance with all three
''' required values.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Territories"), Serializable(), DataContractAttribute(IsReference:=True)>
Public Class Territories
    Inherits EntityObject

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMemberAttribute()>
    Public Property TerritoryID() As String
        Get
            Return Me._TerritoryID
        End Get
        Set(value As String)
            ' Change reports and validation happen only when the new key differs from the stored
            ' one, so re-assigning the same ID leaves the tracker untouched.
            If (Me._TerritoryID <> value) Then
                Me.ReportPropertyChanging("TerritoryID")
                ' False rejects Nothing with a ConstraintException, since the key column is
                ' non-nullable.
                Me._TerritoryID = StructuralObject.SetValidValue(value, False)
                Me.ReportPropertyChanged("TerritoryID")
            End If
        End Set
    End Property

    Private _TerritoryID As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMemberAttribute()>
    Public Property TerritoryDescription() As String
        Get
            Return Me._TerritoryDescription
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("TerritoryDescription")
            ' There is no equality check here, so assigning the same description still reports a
            ' change.
            Me._TerritoryDescription = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("TerritoryDescription")
        End Set
    End Property

    Private _TerritoryDescription As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMemberAttribute()>
    Public Property RegionID() As Integer
        Get
            Return Me._RegionID
        End Get
        Set(value As Integer)
            ' RegionID is set without an equality check, and SetValidValue passes an Integer
            ' through unchanged.
            Me.ReportPropertyChanging("RegionID")
            Me._RegionID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RegionID")
        End Set
    End Property

    Private _RegionID As Integer

    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Territories_Region", "Region")>
    Public Property Region() As Region
        Get
            ' The getter returns Nothing until the related Region has been loaded or assigned.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Region)("NorthwindModel.FK_Territories_Region", "Region").Value
        End Get
        Set(value As Region)
            ' Assigning Nothing here clears the Region end of the relationship.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Region)("NorthwindModel.FK_Territories_Region", "Region").Value = value
        End Set
    End Property

    ''' <summary>
    ''' Browsable(False) hides this property from designer property grids. It exposes the reference
    ''' object itself, for example to call Load on it.
    ''' </summary>
    <BrowsableAttribute(False), DataMemberAttribute()>
    Public Property RegionReference() As EntityReference(Of Region)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Region)("NorthwindModel.FK_Territories_Region", "Region")
        End Get
        Set(value As EntityReference(Of Region))
            ' Like the Products collection on Suppliers, a Nothing value is ignored instead of
            ' clearing the reference.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Region)("NorthwindModel.FK_Territories_Region", "Region", value)
            End If
        End Set
    End Property

    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "EmployeeTerritories", "Employees")>
    Public Property Employees() As EntityCollection(Of Employees)
        Get
            ' The EmployeeTerritories association links territories and employees through a
            ' collection rather than a single reference.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Employees)("NorthwindModel.EmployeeTerritories", "Employees")
        End Get
        Set(value As EntityCollection(Of Employees))
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Employees)("NorthwindModel.EmployeeTerritories", "Employees", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' All three values map to non-nullable columns. For example, CreateTerritories("01581",
    ''' Nothing, 1) throws from the TerritoryDescription setter.
    ''' </summary>
    Public Shared Function CreateTerritories(territoryID As String, territoryDescription As String, regionID As Integer) As Territories
        Dim territory As Territories

        territory = New Territories()

        territory.TerritoryID = territoryID

        territory.TerritoryDescription = territoryDescription

        territory.RegionID = regionID

        Return territory
    End Function

End Class
