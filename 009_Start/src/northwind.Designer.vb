Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<Serializable(),  _
 DataContractAttribute(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="Customers")>  _
Public Class Customers
    Inherits EntityObject
    
    '''<summary>
    '''Create a new Customers object.
    '''</summary>
    '''<param name="customerID">Initial value of the CustomerID property.</param>
    '''<param name="companyName">Initial value of the CompanyName property.</param>
    Public Shared Function CreateCustomers(ByVal customerID As String, ByVal companyName As String) As Customers
        Dim newCustomers As Customers = New Customers()
        newCustomers.CustomerID = customerID
        newCustomers.CompanyName = companyName
        Return newCustomers
    End Function

    '''<summary>
    '''There are no comments for Property CustomerID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CustomerID() As String
        Get
            Return Me._CustomerID
        End Get
        Set
            If (Me._CustomerID <> value) Then
                Me.ReportPropertyChanging("CustomerID")
                Me._CustomerID = StructuralObject.SetValidValue(value, false)
                Me.ReportPropertyChanged("CustomerID")
            End If
        End Set
    End Property
    Private _CustomerID As String
    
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
    '''There are no comments for Orders in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_Orders_0", "Orders")>  _
    Public Property Orders() As EntityCollection(Of Orders)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Orders)("northwindEFModel.FK_Orders_0", "Orders")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Orders)("northwindEFModel.FK_Orders_0", "Orders", value)
            End If
        End Set
    End Property
End Class

<Serializable(),  _
 DataContractAttribute(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="Employees")>  _
Public Class Employees
    Inherits EntityObject
    
    '''<summary>
    '''Create a new Employees object.
    '''</summary>
    '''<param name="employeeID">Initial value of the EmployeeID property.</param>
    '''<param name="lastName">Initial value of the LastName property.</param>
    '''<param name="firstName">Initial value of the FirstName property.</param>
    Public Shared Function CreateEmployees(ByVal employeeID As Long, ByVal lastName As String, ByVal firstName As String) As Employees
        Dim newEmployees As Employees = New Employees()
        newEmployees.EmployeeID = employeeID
        newEmployees.LastName = lastName
        newEmployees.FirstName = firstName
        Return newEmployees
    End Function

    '''<summary>
    '''There are no comments for Property EmployeeID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property EmployeeID() As Long
        Get
            Return Me._EmployeeID
        End Get
        Set
            If (Me._EmployeeID <> value) Then
                Me.ReportPropertyChanging("EmployeeID")
                Me._EmployeeID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("EmployeeID")
            End If
        End Set
    End Property
    Private _EmployeeID As Long
    
    '''<summary>
    '''There are no comments for Property LastName in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property LastName() As String
        Get
            Return Me._LastName
        End Get
        Set
            Me.ReportPropertyChanging("LastName")
            Me._LastName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("LastName")
        End Set
    End Property
    Private _LastName As String
    
    '''<summary>
    '''There are no comments for Property FirstName in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property FirstName() As String
        Get
            Return Me._FirstName
        End Get
        Set
            Me.ReportPropertyChanging("FirstName")
            Me._FirstName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("FirstName")
        End Set
    End Property
    Private _FirstName As String
    
    '''<summary>
    '''There are no comments for Property Title in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Title() As String
        Get
            Return Me._Title
        End Get
        Set
            Me.ReportPropertyChanging("Title")
            Me._Title = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Title")
        End Set
    End Property
    Private _Title As String
    
    '''<summary>
    '''There are no comments for Property TitleOfCourtesy in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property TitleOfCourtesy() As String
        Get
            Return Me._TitleOfCourtesy
        End Get
        Set
            Me.ReportPropertyChanging("TitleOfCourtesy")
            Me._TitleOfCourtesy = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("TitleOfCourtesy")
        End Set
    End Property
    Private _TitleOfCourtesy As String
    
    '''<summary>
    '''There are no comments for Property BirthDate in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property BirthDate() As Nullable(Of Date)
        Get
            Return Me._BirthDate
        End Get
        Set
            Me.ReportPropertyChanging("BirthDate")
            Me._BirthDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("BirthDate")
        End Set
    End Property
    Private _BirthDate As Nullable(Of Date)
    
    '''<summary>
    '''There are no comments for Property HireDate in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property HireDate() As Nullable(Of Date)
        Get
            Return Me._HireDate
        End Get
        Set
            Me.ReportPropertyChanging("HireDate")
            Me._HireDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("HireDate")
        End Set
    End Property
    Private _HireDate As Nullable(Of Date)
    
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
    '''There are no comments for Property HomePhone in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property HomePhone() As String
        Get
            Return Me._HomePhone
        End Get
        Set
            Me.ReportPropertyChanging("HomePhone")
            Me._HomePhone = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("HomePhone")
        End Set
    End Property
    Private _HomePhone As String
    
    '''<summary>
    '''There are no comments for Property Extension in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Extension() As String
        Get
            Return Me._Extension
        End Get
        Set
            Me.ReportPropertyChanging("Extension")
            Me._Extension = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Extension")
        End Set
    End Property
    Private _Extension As String
    
    '''<summary>
    '''There are no comments for Property Photo in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Photo() As Byte()
        Get
            Return StructuralObject.GetValidValue(Me._Photo)
        End Get
        Set
            Me.ReportPropertyChanging("Photo")
            Me._Photo = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Photo")
        End Set
    End Property
    Private _Photo As Byte()
    
    '''<summary>
    '''There are no comments for Property Notes in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Notes() As String
        Get
            Return Me._Notes
        End Get
        Set
            Me.ReportPropertyChanging("Notes")
            Me._Notes = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Notes")
        End Set
    End Property
    Private _Notes As String
    
    '''<summary>
    '''There are no comments for Property PhotoPath in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property PhotoPath() As String
        Get
            Return Me._PhotoPath
        End Get
        Set
            Me.ReportPropertyChanging("PhotoPath")
            Me._PhotoPath = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("PhotoPath")
        End Set
    End Property
    Private _PhotoPath As String
    
    '''<summary>
    '''There are no comments for Territories in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "EmployeesTerritories", "Territories")>  _
    Public Property Territories() As EntityCollection(Of Territories)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Territories)("northwindEFModel.EmployeesTerritories", "Territories")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Territories)("northwindEFModel.EmployeesTerritories", "Territories", value)
            End If
        End Set
    End Property
End Class

<Serializable(),  _
 DataContractAttribute(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="InternationalOrders")>  _
Public Class InternationalOrders
    Inherits EntityObject
    
    '''<summary>
    '''Create a new InternationalOrders object.
    '''</summary>
    '''<param name="orderID">Initial value of the OrderID property.</param>
    '''<param name="customsDescription">Initial value of the CustomsDescription property.</param>
    '''<param name="exciseTax">Initial value of the ExciseTax property.</param>
    Public Shared Function CreateInternationalOrders(ByVal orderID As Long, ByVal customsDescription As String, ByVal exciseTax As Decimal) As InternationalOrders
        Dim newInternationalOrders As InternationalOrders = New InternationalOrders()
        newInternationalOrders.OrderID = orderID
        newInternationalOrders.CustomsDescription = customsDescription
        newInternationalOrders.ExciseTax = exciseTax
        Return newInternationalOrders
    End Function

    '''<summary>
    '''There are no comments for Property OrderID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property OrderID() As Long
        Get
            Return Me._OrderID
        End Get
        Set
            If (Me._OrderID <> value) Then
                Me.ReportPropertyChanging("OrderID")
                Me._OrderID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("OrderID")
            End If
        End Set
    End Property
    Private _OrderID As Long
    
    '''<summary>
    '''There are no comments for Property CustomsDescription in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CustomsDescription() As String
        Get
            Return Me._CustomsDescription
        End Get
        Set
            Me.ReportPropertyChanging("CustomsDescription")
            Me._CustomsDescription = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CustomsDescription")
        End Set
    End Property
    Private _CustomsDescription As String
    
    '''<summary>
    '''There are no comments for Property ExciseTax in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ExciseTax() As Decimal
        Get
            Return Me._ExciseTax
        End Get
        Set
            Me.ReportPropertyChanging("ExciseTax")
            Me._ExciseTax = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ExciseTax")
        End Set
    End Property
    Private _ExciseTax As Decimal
    
    '''<summary>
    '''There are no comments for Orders in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_InternationalOrders_0", "Orders")>  _
    Public Property Orders() As Orders
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("northwindEFModel.FK_InternationalOrders_0", "Orders").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("northwindEFModel.FK_InternationalOrders_0", "Orders").Value = value
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Orders in the schema.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property OrdersReference() As EntityReference(Of Orders)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("northwindEFModel.FK_InternationalOrders_0", "Orders")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Orders)("northwindEFModel.FK_InternationalOrders_0", "Orders", value)
            End If
        End Set
    End Property
End Class

<Serializable(),  _
 EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="OrderDetails"),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class OrderDetails
    Inherits EntityObject
    
    '''<summary>
    '''Create a new OrderDetails object.
    '''</summary>
    '''<param name="orderID">Initial value of the OrderID property.</param>
    '''<param name="productID">Initial value of the ProductID property.</param>
    '''<param name="unitPrice">Initial value of the UnitPrice property.</param>
    '''<param name="quantity">Initial value of the Quantity property.</param>
    '''<param name="discount">Initial value of the Discount property.</param>
    Public Shared Function CreateOrderDetails(ByVal orderID As Long, ByVal productID As Long, ByVal unitPrice As Decimal, ByVal quantity As Short, ByVal discount As Single) As OrderDetails
        Dim newOrderDetails As OrderDetails = New OrderDetails()
        newOrderDetails.OrderID = orderID
        newOrderDetails.ProductID = productID
        newOrderDetails.UnitPrice = unitPrice
        newOrderDetails.Quantity = quantity
        newOrderDetails.Discount = discount
        Return newOrderDetails
    End Function

    '''<summary>
    '''There are no comments for Property OrderID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property OrderID() As Long
        Get
            Return Me._OrderID
        End Get
        Set
            If (Me._OrderID <> value) Then
                Me.ReportPropertyChanging("OrderID")
                Me._OrderID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("OrderID")
            End If
        End Set
    End Property
    Private _OrderID As Long
    
    '''<summary>
    '''There are no comments for Property ProductID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ProductID() As Long
        Get
            Return Me._ProductID
        End Get
        Set
            If (Me._ProductID <> value) Then
                Me.ReportPropertyChanging("ProductID")
                Me._ProductID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("ProductID")
            End If
        End Set
    End Property
    Private _ProductID As Long
    
    '''<summary>
    '''There are no comments for Property UnitPrice in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property UnitPrice() As Decimal
        Get
            Return Me._UnitPrice
        End Get
        Set
            Me.ReportPropertyChanging("UnitPrice")
            Me._UnitPrice = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitPrice")
        End Set
    End Property
    Private _UnitPrice As Decimal
    
    '''<summary>
    '''There are no comments for Property Quantity in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Quantity() As Short
        Get
            Return Me._Quantity
        End Get
        Set
            Me.ReportPropertyChanging("Quantity")
            Me._Quantity = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Quantity")
        End Set
    End Property
    Private _Quantity As Short
    
    '''<summary>
    '''There are no comments for Property Discount in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Discount() As Single
        Get
            Return Me._Discount
        End Get
        Set
            Me.ReportPropertyChanging("Discount")
            Me._Discount = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Discount")
        End Set
    End Property
    Private _Discount As Single
    
    '''<summary>
    '''There are no comments for Products in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_OrderDetails_0", "Products")>  _
    Public Property Products() As Products
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Products)("northwindEFModel.FK_OrderDetails_0", "Products").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Products)("northwindEFModel.FK_OrderDetails_0", "Products").Value = value
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Products in the schema.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property ProductsReference() As EntityReference(Of Products)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Products)("northwindEFModel.FK_OrderDetails_0", "Products")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Products)("northwindEFModel.FK_OrderDetails_0", "Products", value)
            End If
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Orders in the schema.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_OrderDetails_1", "Orders")>  _
    Public Property Orders() As Orders
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("northwindEFModel.FK_OrderDetails_1", "Orders").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("northwindEFModel.FK_OrderDetails_1", "Orders").Value = value
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Orders in the schema.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property OrdersReference() As EntityReference(Of Orders)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("northwindEFModel.FK_OrderDetails_1", "Orders")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Orders)("northwindEFModel.FK_OrderDetails_1", "Orders", value)
            End If
        End Set
    End Property
End Class
