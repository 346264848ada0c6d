Option Strict On
Option Explicit On
Option Infer On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Data.EntityClient
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

''' <summary>
''' Maps the NorthwindModel Suppliers entity for the Entity Framework. Each scalar property keeps
''' its value in a private field. Each setter wraps the write in ReportPropertyChanging and
''' ReportPropertyChanged, so an attached ObjectContext records the old and new values. The Products
''' navigation property is delegated to the RelationshipManager and is not stored in a field.
''' CreateSuppliers fills the key and the one required text column. IsReference:=True lets
''' data-contract serialization keep shared references, such as a supplier reached again through its
''' products, instead of duplicating them.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Suppliers"), Serializable(), DataContractAttribute(IsReference:=True)>
Public Class Suppliers
    Inherits EntityObject

    ''' <summary>
    ''' SupplierID is the entity key. The early return means that assigning the current key again
    ''' sends nothing to the change tracker.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMemberAttribute()>
    Public Property SupplierID() As Integer
        Get
            Return Me._SupplierID
        End Get
        Set(value As Integer)
            If (Me._SupplierID = value) Then
                Return
            End If

            Me.ReportPropertyChanging("SupplierID")
            ' For an Integer, SetValidValue only passes the value through. The call keeps the same
            ' shape as the string setters.
            Me._SupplierID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("SupplierID")
        End Set
    End Property

    ''' <summary>
    ''' Only the property setter reports changes. Code that writes this field directly goes around
    ''' change tracking.
    ''' </summary>
    Private _SupplierID As Integer

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMemberAttribute()>
    Public Property CompanyName() As String
        Get
            Return Me._CompanyName
        End Get
        Set(value As String)
            ' Changing must come before the write and Changed after it, so the tracker sees the
            ' original value first. Unlike SupplierID, no equality check is made, so assigning the
            ' same name still reports a change.
            Me.ReportPropertyChanging("CompanyName")
            ' False marks the column as non-nullable: SetValidValue throws a ConstraintException
            ' for Nothing, and the field keeps its old value.
            Me._CompanyName = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("CompanyName")
        End Set
    End Property

    Private _CompanyName As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMemberAttribute()>
    Public Property ContactName() As String
        Get
            Return Me._ContactName
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("ContactName")
            ' True allows Nothing. Every optional text column from here through HomePage follows
            ' this same pattern without an equality check.
            Me._ContactName = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ContactName")
        End Set
    End Property

    Private _ContactName As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMemberAttribute()>
    Public Property ContactTitle() As String
        Get
            Return Me._ContactTitle
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("ContactTitle")
            Me._ContactTitle = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ContactTitle")
        End Set
    End Property

    Private _ContactTitle As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMemberAttribute()>
    Public Property Address() As String
        Get
            Return Me._Address
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("Address")
            Me._Address = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Address")
        End Set
    End Property

    Private _Address As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMemberAttribute()>
    Public Property City() As String
        Get
            Return Me._City
        End Get
        Set(value As String)
            ' A Nothing City is stored as is. Only CompanyName rejects Nothing among the text
            ' columns.
            Me.ReportPropertyChanging("City")
            Me._City = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("City")
        End Set
    End Property

    Private _City As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMemberAttribute()>
    Public Property Region() As String
        Get
            Return Me._Region
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("Region")
            Me._Region = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Region")
        End Set
    End Property

    Private _Region As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMemberAttribute()>
    Public Property PostalCode() As String
        Get
            Return Me._PostalCode
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("PostalCode")
            Me._PostalCode = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("PostalCode")
        End Set
    End Property

    Private _PostalCode As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMemberAttribute()>
    Public Property Country() As String
        Get
            Return Me._Country
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("Country")
            Me._Country = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Country")
        End Set
    End Property

    Private _Country As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMemberAttribute()>
    Public Property Phone() As String
        Get
            Return Me._Phone
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("Phone")
            Me._Phone = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Phone")
        End Set
    End Property

    Private _Phone As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMemberAttribute()>
    Public Property Fax() As String
        Get
            Return Me._Fax
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("Fax")
            ' The Fax setter follows the same report, validate and report order as the other
            ' optional columns.
            Me._Fax = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Fax")
        End Set
    End Property

    Private _Fax As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMemberAttribute()>
    Public Property HomePage() As String
        Get
            Return Me._HomePage
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("HomePage")
            Me._HomePage = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("HomePage")
        End Set
    End Property

    Private _HomePage As String

    ''' <summary>
    ''' The XML and SOAP ignore attributes keep the collection out of those serializers, while
    ''' DataMember includes it in data-contract output.
    ''' </summary>
    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Products_Suppliers", "Products")>
    Public Property Products() As EntityCollection(Of Products)
        Get
            ' The relationship name here is namespace-qualified, whereas the attribute above
            ' passes the namespace and the name separately. Both must name the same association
            ' and the same Products end.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Products)("NorthwindModel.FK_Products_Suppliers", "Products")
        End Get
        Set(value As EntityCollection(Of Products))
            ' A Nothing value is silently ignored. A non-null collection is attached as this
            ' supplier's Products end, which is how deserializers supply it.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Products)("NorthwindModel.FK_Products_Suppliers", "Products", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only the key and the required CompanyName are set; every optional column stays Nothing. For
    ''' example, CreateSuppliers(7, Nothing) throws from the CompanyName setter before any supplier
    ''' is returned.
    ''' </summary>
    Public Shared Function CreateSuppliers(supplierID As Integer, companyName As String) As Suppliers
        Dim supplier As Suppliers

        supplier = New Suppliers()

        supplier.SupplierID = supplierID

        supplier.CompanyName = companyName

        Return supplier
    End Function

End Class
