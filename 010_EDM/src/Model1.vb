' Declares the Products, Regions, Suppliers and Territories entity classes of the northwindEFModel
' model, each deriving from EntityObject so an ObjectContext can track it. Every scalar property
' keeps its value in a private field and wraps the assignment in ReportPropertyChanging and
' ReportPropertyChanged, which is how change tracking and listeners learn of edits. Navigation
' properties have no fields; they ask the entity's RelationshipManager for the reference or
' collection of a named relationship, so both ends of a link read the same relationship. The
' shared Create methods fill in only the non-nullable properties.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
#Region "Entities"
'''<summary>
'''No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="Products"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Products
    Inherits EntityObject
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Products object.
    '''</summary>
    '''<param name="productID">Initial value of the ProductID property.</param>
    '''<param name="productName">Initial value of the ProductName property.</param>
    '''<param name="discontinued">Initial value of the Discontinued property.</param>
    Public Shared Function CreateProducts(ByVal productID As Long, ByVal productName As String, ByVal discontinued As Boolean) As Products
        ' Builds a detached product and sets its three required properties through their setters,
        ' so the setter checks and notifications run, but no context records them yet. Every
        ' nullable property starts as Nothing. For example, CreateProducts(7, "Widget", False)
        ' yields ProductID 7, ProductName "Widget", Discontinued False, and SupplierID, CategoryID
        ' and UnitPrice all Nothing. Passing Nothing for productName throws from the ProductName
        ' setter.
        Dim product As Products = New Products()
        ' A new object's key field is already 0 and the key setter skips equal values, so
        ' CreateProducts(0, ...) leaves ProductID at 0 without raising any notification.
        product.ProductID = productID
        product.ProductName = productName
        product.Discontinued = discontinued
        Return product
    End Function
    #End Region

    #Region "Primitive Properties"
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ProductID() As Long
        Get
            Return Me._ProductID
        End Get
        Set
            ' Only a real change is reported, so assigning the key its current value raises no
            ' change events. The non-key setters in these classes report on every assignment.
            If (Me._ProductID <> value) Then
                Me.ReportPropertyChanging("ProductID")
                ' For a non-nullable value type, SetValidValue returns the value unchanged. The
                ' call keeps this setter in the same form as the string and nullable ones.
                Me._ProductID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("ProductID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Holds the entity key; EntityKeyProperty true marks this as the member the context uses to
    ''' identify a product.
    ''' </summary>
    Private _ProductID As Long
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ProductName() As String
        Get
            Return Me._ProductName
        End Get
        Set
            ' Unlike the key, this setter has no equality check, so listeners are notified even
            ' when the new name equals the old one.
            Me.ReportPropertyChanging("ProductName")
            ' The false argument makes SetValidValue reject Nothing with a ConstraintException,
            ' matching IsNullable false. The exception comes after ReportPropertyChanging has run
            ' but before the assignment, so the stored name stays as it was.
            Me._ProductName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("ProductName")
        End Set
    End Property
    Private _ProductName As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property SupplierID() As Global.System.Nullable(Of Long)
        Get
            Return Me._SupplierID
        End Get
        Set
            Me.ReportPropertyChanging("SupplierID")
            ' The Nullable overload passes the value through, Nothing included, so a product may
            ' have no supplier ID.
            Me._SupplierID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("SupplierID")
        End Set
    End Property
    Private _SupplierID As Global.System.Nullable(Of Long)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property CategoryID() As Global.System.Nullable(Of Long)
        Get
            Return Me._CategoryID
        End Get
        Set
            Me.ReportPropertyChanging("CategoryID")
            Me._CategoryID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CategoryID")
        End Set
    End Property
    Private _CategoryID As Global.System.Nullable(Of Long)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property QuantityPerUnit() As String
        Get
            Return Me._QuantityPerUnit
        End Get
        Set
            Me.ReportPropertyChanging("QuantityPerUnit")
            ' The true argument, unlike ProductName's false, lets Nothing through, matching
            ' IsNullable true on this property.
            Me._QuantityPerUnit = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("QuantityPerUnit")
        End Set
    End Property
    Private _QuantityPerUnit As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property UnitPrice() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._UnitPrice
        End Get
        Set
            Me.ReportPropertyChanging("UnitPrice")
            Me._UnitPrice = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitPrice")
        End Set
    End Property
    Private _UnitPrice As Global.System.Nullable(Of Decimal)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property UnitsInStock() As Global.System.Nullable(Of Short)
        Get
            Return Me._UnitsInStock
        End Get
        Set
            Me.ReportPropertyChanging("UnitsInStock")
            Me._UnitsInStock = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsInStock")
        End Set
    End Property
    Private _UnitsInStock As Global.System.Nullable(Of Short)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property UnitsOnOrder() As Global.System.Nullable(Of Short)
        Get
            Return Me._UnitsOnOrder
        End Get
        Set
            Me.ReportPropertyChanging("UnitsOnOrder")
            Me._UnitsOnOrder = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsOnOrder")
        End Set
    End Property
    Private _UnitsOnOrder As Global.System.Nullable(Of Short)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property ReorderLevel() As Global.System.Nullable(Of Short)
        Get
            Return Me._ReorderLevel
        End Get
        Set
            Me.ReportPropertyChanging("ReorderLevel")
            Me._ReorderLevel = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ReorderLevel")
        End Set
    End Property
    Private _ReorderLevel As Global.System.Nullable(Of Short)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Discontinued() As Boolean
        Get
            Return Me._Discontinued
        End Get
        Set
            Me.ReportPropertyChanging("Discontinued")
            ' A Boolean cannot be Nothing, so a new product starts at False, and CreateProducts
            ' sets this property explicitly in any case.
            Me._Discontinued = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Discontinued")
        End Set
    End Property
    Private _Discontinued As Boolean
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property DiscontinuedDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._DiscontinuedDate
        End Get
        Set
            Me.ReportPropertyChanging("DiscontinuedDate")
            Me._DiscontinuedDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("DiscontinuedDate")
        End Set
    End Property
    Private _DiscontinuedDate As Global.System.Nullable(Of Date)
    
    #End Region

    #Region "Navigation Properties"
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_Products_1", "Categories"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Categories() As Categories
        Get
            ' XmlIgnore and SoapIgnore keep navigation properties out of XML and SOAP
            ' serialization, while DataMember includes them for DataContract serialization.
            ' IsReference on the class lets a cycle such as product to supplier and back be
            ' written once. The getter reads Value of the EntityReference for FK_Products_1 with
            ' Categories as the target role; Value is the related category or Nothing.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Categories)("northwindEFModel.FK_Products_1", "Categories").Value
        End Get
        Set
            ' Assigning changes the relationship held by the RelationshipManager rather than a
            ' field: a new category replaces the old link, and Nothing removes it.
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Categories)("northwindEFModel.FK_Products_1", "Categories").Value = value
        End Set
    End Property
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property CategoriesReference() As EntityReference(Of Categories)
        Get
            ' Exposes the EntityReference itself, for calls such as Load or for reading the
            ' related EntityKey without loading the category. BrowsableAttribute(false) hides it
            ' from designers and property grids.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Categories)("northwindEFModel.FK_Products_1", "Categories")
        End Get
        Set
            ' A Nothing value is ignored, so this setter never clears an existing reference. A
            ' non-Nothing reference, such as one restored by DataContract deserialization, is
            ' bound to this entity through InitializeRelatedReference.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Categories)("northwindEFModel.FK_Products_1", "Categories", value)
            End If
        End Set
    End Property
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_OrderDetails_0", "OrderDetails"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property OrderDetails() As EntityCollection(Of OrderDetails)
        Get
            ' Returns the EntityCollection of order lines for FK_OrderDetails_0. The collection
            ' belongs to the RelationshipManager, so callers add or remove items in it rather than
            ' replace it.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of OrderDetails)("northwindEFModel.FK_OrderDetails_0", "OrderDetails")
        End Get
        Set
            ' Follows the same rule as the reference setters: Nothing is skipped, and a supplied
            ' collection is adopted only through InitializeRelatedCollection.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of OrderDetails)("northwindEFModel.FK_OrderDetails_0", "OrderDetails", value)
            End If
        End Set
    End Property
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_Products_0", "Suppliers"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Suppliers() As Suppliers
        Get
            ' Has the same shape as Categories but uses FK_Products_0. Suppliers.Products reads
            ' the other end of that relationship, so a product linked here appears in that
            ' supplier's collection.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Suppliers)("northwindEFModel.FK_Products_0", "Suppliers").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Suppliers)("northwindEFModel.FK_Products_0", "Suppliers").Value = value
        End Set
    End Property
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property SuppliersReference() As EntityReference(Of Suppliers)
        Get
            ' Returns the same EntityReference object whose Value the Suppliers property reads and
            ' writes.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Suppliers)("northwindEFModel.FK_Products_0", "Suppliers")
        End Get
        Set
            ' Nothing is ignored here too; only a supplied reference is bound, through
            ' InitializeRelatedReference.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Suppliers)("northwindEFModel.FK_Products_0", "Suppliers", value)
            End If
        End Set
    End Property
    
    #End Region

End Class

'''<summary>
'''No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="Regions"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Regions
    Inherits EntityObject
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Regions object.
    '''</summary>
    '''<param name="regionID">Initial value of the RegionID property.</param>
    '''<param name="regionDescription">Initial value of the RegionDescription property.</param>
    Public Shared Function CreateRegions(ByVal regionID As Long, ByVal regionDescription As String) As Regions
        ' Sets the key and the required description only. Territories needs no initial value,
        ' because reading it yields an empty collection from the RelationshipManager.
        Dim region As Regions = New Regions()
        region.RegionID = regionID
        region.RegionDescription = regionDescription
        Return region
    End Function
    #End Region

    #Region "Primitive Properties"
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property RegionID() As Long
        Get
            Return Me._RegionID
        End Get
        Set
            ' As with ProductID, an equal value skips both notifications.
            If (Me._RegionID <> value) Then
                Me.ReportPropertyChanging("RegionID")
                Me._RegionID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("RegionID")
            End If
        End Set
    End Property
    Private _RegionID As Long
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property RegionDescription() As String
        Get
            Return Me._RegionDescription
        End Get
        Set
            Me.ReportPropertyChanging("RegionDescription")
            ' Nothing throws here, because the description is declared non-nullable.
            Me._RegionDescription = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("RegionDescription")
        End Set
    End Property
    Private _RegionDescription As String
    
    #End Region

    #Region "Navigation Properties"
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_Territories_0", "Territories"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Territories() As EntityCollection(Of Territories)
        Get
            ' Exposes the many end of FK_Territories_0; each territory in it points back to this
            ' region through its Regions reference.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Territories)("northwindEFModel.FK_Territories_0", "Territories")
        End Get
        Set
            ' A Nothing assignment leaves the current collection in place.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Territories)("northwindEFModel.FK_Territories_0", "Territories", value)
            End If
        End Set
    End Property
    
    #End Region

End Class

'''<summary>
'''No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="Suppliers"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Suppliers
    Inherits EntityObject
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Suppliers object.
    '''</summary>
    '''<param name="supplierID">Initial value of the SupplierID property.</param>
    '''<param name="companyName">Initial value of the CompanyName property.</param>
    Public Shared Function CreateSuppliers(ByVal supplierID As Long, ByVal companyName As String) As Suppliers
        ' Needs only the key and the company name, because every other scalar property of a
        ' supplier accepts Nothing. For example, CreateSuppliers(3, "S1") leaves ContactName
        ' through HomePage all Nothing.
        Dim supplier As Suppliers = New Suppliers()
        supplier.SupplierID = supplierID
        supplier.CompanyName = companyName
        Return supplier
    End Function
    #End Region

    #Region "Primitive Properties"
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property SupplierID() As Long
        Get
            Return Me._SupplierID
        End Get
        Set
            ' As with the other keys, an equal value raises no notifications.
            If (Me._SupplierID <> value) Then
                Me.ReportPropertyChanging("SupplierID")
                Me._SupplierID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("SupplierID")
            End If
        End Set
    End Property
    Private _SupplierID As Long
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CompanyName() As String
        Get
            Return Me._CompanyName
        End Get
        Set
            Me.ReportPropertyChanging("CompanyName")
            ' Rejects Nothing with a ConstraintException, so a supplier always carries a company
            ' name once set.
            Me._CompanyName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CompanyName")
        End Set
    End Property
    Private _CompanyName As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property ContactName() As String
        Get
            Return Me._ContactName
        End Get
        Set
            Me.ReportPropertyChanging("ContactName")
            ' This property and each address and contact property below use true, so clearing a
            ' value with Nothing is allowed and still reported.
            Me._ContactName = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ContactName")
        End Set
    End Property
    Private _ContactName As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property ContactTitle() As String
        Get
            Return Me._ContactTitle
        End Get
        Set
            Me.ReportPropertyChanging("ContactTitle")
            Me._ContactTitle = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ContactTitle")
        End Set
    End Property
    Private _ContactTitle As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Address() As String
        Get
            Return Me._Address
        End Get
        Set
            Me.ReportPropertyChanging("Address")
            Me._Address = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Address")
        End Set
    End Property
    Private _Address As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property City() As String
        Get
            Return Me._City
        End Get
        Set
            Me.ReportPropertyChanging("City")
            Me._City = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("City")
        End Set
    End Property
    Private _City As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Region() As String
        Get
            Return Me._Region
        End Get
        Set
            Me.ReportPropertyChanging("Region")
            Me._Region = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Region")
        End Set
    End Property
    Private _Region As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property PostalCode() As String
        Get
            Return Me._PostalCode
        End Get
        Set
            Me.ReportPropertyChanging("PostalCode")
            Me._PostalCode = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("PostalCode")
        End Set
    End Property
    Private _PostalCode As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Country() As String
        Get
            Return Me._Country
        End Get
        Set
            Me.ReportPropertyChanging("Country")
            Me._Country = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Country")
        End Set
    End Property
    Private _Country As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Phone() As String
        Get
            Return Me._Phone
        End Get
        Set
            Me.ReportPropertyChanging("Phone")
            Me._Phone = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Phone")
        End Set
    End Property
    Private _Phone As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Fax() As String
        Get
            Return Me._Fax
        End Get
        Set
            Me.ReportPropertyChanging("Fax")
            Me._Fax = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Fax")
        End Set
    End Property
    Private _Fax As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property HomePage() As String
        Get
            Return Me._HomePage
        End Get
        Set
            Me.ReportPropertyChanging("HomePage")
            Me._HomePage = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("HomePage")
        End Set
    End Property
    Private _HomePage As String
    
    #End Region

    #Region "Navigation Properties"
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_Products_0", "Products"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Products() As EntityCollection(Of Products)
        Get
            ' Lists each product whose Suppliers reference points to this supplier. Adding a
            ' product here sets that product's Suppliers on the same relationship, and removing it
            ' clears that reference.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Products)("northwindEFModel.FK_Products_0", "Products")
        End Get
        Set
            ' Nothing is skipped; a supplied collection is bound through
            ' InitializeRelatedCollection.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Products)("northwindEFModel.FK_Products_0", "Products", value)
            End If
        End Set
    End Property
    
    #End Region

End Class

'''<summary>
'''No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="Territories"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Territories
    Inherits EntityObject
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Territories object.
    '''</summary>
    '''<param name="territoryID">Initial value of the TerritoryID property.</param>
    '''<param name="territoryDescription">Initial value of the TerritoryDescription property.</param>
    '''<param name="regionID">Initial value of the RegionID property.</param>
    Public Shared Function CreateTerritories(ByVal territoryID As Long, ByVal territoryDescription As String, ByVal regionID As Long) As Territories
        ' Takes three values, because RegionID is also non-nullable, so a territory is never
        ' created without a region number. Nothing here checks that such a region exists. For
        ' example, CreateTerritories(5, "North", 2) yields TerritoryID 5 and RegionID 2, while the
        ' Regions reference is still Nothing on the detached object.
        Dim territory As Territories = New Territories()
        territory.TerritoryID = territoryID
        territory.TerritoryDescription = territoryDescription
        territory.RegionID = regionID
        Return territory
    End Function
    #End Region

    #Region "Primitive Properties"
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property TerritoryID() As Long
        Get
            Return Me._TerritoryID
        End Get
        Set
            ' An equal key value skips notification, so TerritoryID stays at its default 0 without
            ' events when 0 is passed.
            If (Me._TerritoryID <> value) Then
                Me.ReportPropertyChanging("TerritoryID")
                Me._TerritoryID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("TerritoryID")
            End If
        End Set
    End Property
    Private _TerritoryID As Long
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property TerritoryDescription() As String
        Get
            Return Me._TerritoryDescription
        End Get
        Set
            Me.ReportPropertyChanging("TerritoryDescription")
            ' Like the other required strings, Nothing throws a ConstraintException here.
            Me._TerritoryDescription = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("TerritoryDescription")
        End Set
    End Property
    Private _TerritoryDescription As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property RegionID() As Long
        Get
            Return Me._RegionID
        End Get
        Set
            ' RegionID is not a key, so unlike TerritoryID this setter reports every assignment,
            ' even of the current value.
            Me.ReportPropertyChanging("RegionID")
            Me._RegionID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RegionID")
        End Set
    End Property
    Private _RegionID As Long
    
    #End Region

    #Region "Navigation Properties"
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_Territories_0", "Regions"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Regions() As Regions
        Get
            ' Reads the region on the other end of FK_Territories_0, the relationship
            ' Regions.Territories exposes from the region side. RegionID above is a separate
            ' scalar property on this class.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Regions)("northwindEFModel.FK_Territories_0", "Regions").Value
        End Get
        Set
            ' Setting a region moves this territory into that region's Territories collection and
            ' out of the previous region's, because both navigation properties read the one
            ' relationship. Nothing removes the link.
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Regions)("northwindEFModel.FK_Territories_0", "Regions").Value = value
        End Set
    End Property
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property RegionsReference() As EntityReference(Of Regions)
        Get
            ' Returns the same EntityReference object whose Value the Regions property reads and
            ' writes.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Regions)("northwindEFModel.FK_Territories_0", "Regions")
        End Get
        Set
            ' A Nothing value is ignored, so the existing reference stays bound.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Regions)("northwindEFModel.FK_Territories_0", "Regions", value)
            End If
        End Set
    End Property
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "EmployeesTerritories", "Employees"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Employees() As EntityCollection(Of Employees)
        Get
            ' Uses the EmployeesTerritories relationship, for which this class holds no scalar
            ' property; related employees are reached only through this collection.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Employees)("northwindEFModel.EmployeesTerritories", "Employees")
        End Get
        Set
            ' As with the other collection setters, Nothing is skipped and a supplied collection
            ' is bound through InitializeRelatedCollection.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Employees)("northwindEFModel.EmployeesTerritories", "Employees", value)
            End If
        End Set
    End Property
    
    #End Region

End Class

#End Region
