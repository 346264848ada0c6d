Imports System
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


'''<summary>
'''There are no comments for Regions in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="Regions"),  _
 Serializable(),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class Regions
    Inherits EntityObject
    
    '''<summary>
    '''Create a new Regions object.
    '''</summary>
    '''<param name="regionID">Initial value of the RegionID property.</param>
    '''<param name="regionDescription">Initial value of the RegionDescription property.</param>
    Public Shared Function CreateRegions(regionID As Long, regionDescription As String) As Regions
        Dim regions As Regions = New Regions()
        regions.RegionID = regionID
        regions.RegionDescription = regionDescription
        Return regions
    End Function
    
    '''<summary>
    '''There are no comments for Property RegionID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property RegionID() As Long
        Get
            Return Me._RegionID
        End Get
        Set
            If (Me._RegionID <> value) Then
                Me.ReportPropertyChanging("RegionID")
                Me._RegionID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("RegionID")
            End If
        End Set
    End Property
    Private _RegionID As Long
    
    '''<summary>
    '''There are no comments for Property RegionDescription in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property RegionDescription() As String
        Get
            Return Me._RegionDescription
        End Get
        Set
            Me.ReportPropertyChanging("RegionDescription")
            Me._RegionDescription = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("RegionDescription")
        End Set
    End Property
    Private _RegionDescription As String
    
    '''<summary>
    '''There are no comments for Territories in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_Territories_0", "Territories"), _
     DataMemberAttribute(),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute()>  _
    Public Property Territories() As EntityCollection(Of Territories)
        Get
            Return CType(Me,System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Territories)("northwindEFModel.FK_Territories_0", "Territories")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Territories)("northwindEFModel.FK_Territories_0", "Territories", value)
            End If
        End Set
    End Property
End Class

'''<summary>
'''There are no comments for Suppliers in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="Suppliers"),  _
 Serializable(),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class Suppliers
    Inherits EntityObject
    
    '''<summary>
    '''Create a new Suppliers object.
    '''</summary>
    '''<param name="supplierID">Initial value of the SupplierID property.</param>
    '''<param name="companyName">Initial value of the CompanyName property.</param>
    Public Shared Function CreateSuppliers(supplierID As Long, companyName As String) As Suppliers
        Dim suppliers As Suppliers = New Suppliers()
        suppliers.SupplierID = supplierID
        suppliers.CompanyName = companyName
        Return suppliers
    End Function
    
    '''<summary>
    '''There are no comments for Property SupplierID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property SupplierID() As Long
        Get
            Return Me._SupplierID
        End Get
        Set
            If (Me._SupplierID <> value) Then
                Me.ReportPropertyChanging("SupplierID")
                Me._SupplierID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("SupplierID")
            End If
        End Set
    End Property
    Private _SupplierID As Long
    
    '''<summary>
    '''There are no comments for Property CompanyName in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CompanyName() As String
        Get
            Return Me._CompanyName
        End Get
        Set
            Me.ReportPropertyChanging("CompanyName")
            Me._CompanyName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CompanyName")
        End Set
    End Property
    Private _CompanyName As String
    
    '''<summary>
    '''There are no comments for Property ContactName in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property ContactName() As String
        Get
            Return Me._ContactName
        End Get
        Set
            Me.ReportPropertyChanging("ContactName")
            Me._ContactName = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ContactName")
        End Set
    End Property
    Private _ContactName As String
    
    '''<summary>
    '''There are no comments for Property ContactTitle in the schema.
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
    '''There are no comments for Property Address in the schema.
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
    '''There are no comments for Property City in the schema.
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
    '''There are no comments for Property Region in the schema.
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
    '''There are no comments for Property PostalCode in the schema.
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
    '''There are no comments for Property Country in the schema.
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
    '''There are no comments for Property Phone in the schema.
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
    '''There are no comments for Property Fax in the schema.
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
    '''There are no comments for Property HomePage in the schema.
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
    
    '''<summary>
    '''There are no comments for Products in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_Products_0", "Products"),  _
     DataMemberAttribute(),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute()>  _
    Public Property Products() As EntityCollection(Of Products)
        Get
            Return CType(Me,System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Products)("northwindEFModel.FK_Products_0", "Products")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Products)("northwindEFModel.FK_Products_0", "Products", value)
            End If
        End Set
    End Property
End Class

'''<summary>
'''There are no comments for Territories in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="Territories"),  _
 Serializable(),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class Territories
    Inherits EntityObject
    
    '''<summary>
    '''Create a new Territories object.
    '''</summary>
    '''<param name="territoryID">Initial value of the TerritoryID property.</param>
    '''<param name="territoryDescription">Initial value of the TerritoryDescription property.</param>
    '''<param name="regionID">Initial value of the RegionID property.</param>
    Public Shared Function CreateTerritories(territoryID As Long, territoryDescription As String, regionID As Long) As Territories
        Dim territories As Territories = New Territories()
        territories.TerritoryID = territoryID
        territories.TerritoryDescription = territoryDescription
        territories.RegionID = regionID
        Return territories
    End Function
    
    '''<summary>
    '''There are no comments for Property TerritoryID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property TerritoryID() As Long
        Get
            Return Me._TerritoryID
        End Get
        Set
            If (Me._TerritoryID <> value) Then
                Me.ReportPropertyChanging("TerritoryID")
                Me._TerritoryID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("TerritoryID")
            End If
        End Set
    End Property
    Private _TerritoryID As Long
    
    '''<summary>
    '''There are no comments for Property TerritoryDescription in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property TerritoryDescription() As String
        Get
            Return Me._TerritoryDescription
        End Get
        Set
            Me.ReportPropertyChanging("TerritoryDescription")
            Me._TerritoryDescription = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("TerritoryDescription")
        End Set
    End Property
    Private _TerritoryDescription As String
    
    '''<summary>
    '''There are no comments for Property RegionID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property RegionID() As Long
        Get
            Return Me._RegionID
        End Get
        Set
            Me.ReportPropertyChanging("RegionID")
            Me._RegionID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RegionID")
        End Set
    End Property
    Private _RegionID As Long
    
    '''<summary>
    '''There are no comments for Regions in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_Territories_0", "Regions"),  _
     DataMemberAttribute(),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute()>  _
    Public Property Regions() As Regions
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Regions)("northwindEFModel.FK_Territories_0", "Regions").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Regions)("northwindEFModel.FK_Territories_0", "Regions").Value = value
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Regions in the schema.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property RegionsReference() As EntityReference(Of Regions)
        Get
            Return CType(Me,System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Regions)("northwindEFModel.FK_Territories_0", "Regions")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Regions)("northwindEFModel.FK_Territories_0", "Regions", value)
            End If
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Employees in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "EmployeesTerritories", "Employees"),  _
     DataMemberAttribute(),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute()>  _
    Public Property Employees() As EntityCollection(Of Employees)
        Get
            Return CType(Me,System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Employees)("northwindEFModel.EmployeesTerritories", "Employees")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Employees)("northwindEFModel.EmployeesTerritories", "Employees", value)
            End If
        End Set
    End Property
End Class

'''<summary>
'''There are no comments for View1 in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="View1"),  _
 Serializable(),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class View1
    Inherits EntityObject
    
    '''<summary>
    '''Create a new View1 object.
    '''</summary>
    '''<param name="categoryID">Initial value of the CategoryID property.</param>
    '''<param name="categoryName">Initial value of the CategoryName property.</param>
    Public Shared Function CreateView1(categoryID As Long, categoryName As String) As View1
        Dim view1 As View1 = New View1()
        view1.CategoryID = categoryID
        view1.CategoryName = categoryName
        Return view1
    End Function
    
    '''<summary>
    '''There are no comments for Property CategoryID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CategoryID() As Long
        Get
            Return Me._CategoryID
        End Get
        Set
            If (Me._CategoryID <> value) Then
                Me.ReportPropertyChanging("CategoryID")
                Me._CategoryID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("CategoryID")
            End If
        End Set
    End Property
    Private _CategoryID As Long
    
    '''<summary>
    '''There are no comments for Property CategoryName in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CategoryName() As String
        Get
            Return Me._CategoryName
        End Get
        Set
            If Not String.Equals(_CategoryName, value) Then
                Me.ReportPropertyChanging("CategoryName")
                Me._CategoryName = StructuralObject.SetValidValue(value, false)
                Me.ReportPropertyChanged("CategoryName")
            End If
        End Set
    End Property
    Private _CategoryName As String
    
    '''<summary>
    '''There are no comments for Property Description in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set
            Me.ReportPropertyChanging("Description")
            Me._Description = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Description")
        End Set
    End Property
    Private _Description As String
    
    '''<summary>
    '''There are no comments for Property Picture in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Picture() As Byte()
        Get
            Return StructuralObject.GetValidValue(Me._Picture)
        End Get
        Set
            Me.ReportPropertyChanging("Picture")
            Me._Picture = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Picture")
        End Set
    End Property
    Private _Picture As Byte()
End Class
