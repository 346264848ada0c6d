Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<Serializable(),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="Orders")>  _
Public Class Orders
    Inherits EntityObject
    
    Private _OrderID As Long
    
    Private _CustomerID As String
    
    Private _EmployeeID As Nullable(Of Long)
    
    Private _OrderDate As Nullable(Of Date)
    
    Private _RequiredDate As Nullable(Of Date)
    
    Private _ShippedDate As Nullable(Of Date)
    
    Private _Freight As Nullable(Of Decimal)
    
    Private _ShipName As String
    
    Private _ShipAddress As String
    
    Private _ShipCity As String
    
    Private _ShipRegion As String
    
    Private _ShipPostalCode As String
    
    Private _ShipCountry As String
    ''' <summary>
    ''' Create a new Orders object.
    ''' </summary>
    ''' <param name="orderID">Initial value of the OrderID property.</param>
    Public Shared Function CreateOrders(ByVal orderID As Long) As Orders
        Dim newOrder As Orders = New Orders()
        newOrder.OrderID = orderID
        Return newOrder
    End Function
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
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property CustomerID() As String
        Get
            Return Me._CustomerID
        End Get
        Set
            Me.ReportPropertyChanging("CustomerID")
            Me._CustomerID = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("CustomerID")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property EmployeeID() As Nullable(Of Long)
        Get
            Return Me._EmployeeID
        End Get
        Set
            Me.ReportPropertyChanging("EmployeeID")
            Me._EmployeeID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("EmployeeID")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property OrderDate() As Nullable(Of Date)
        Get
            Return Me._OrderDate
        End Get
        Set
            Me.ReportPropertyChanging("OrderDate")
            Me._OrderDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("OrderDate")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property RequiredDate() As Nullable(Of Date)
        Get
            Return Me._RequiredDate
        End Get
        Set
            Me.ReportPropertyChanging("RequiredDate")
            Me._RequiredDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RequiredDate")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property ShippedDate() As Nullable(Of Date)
        Get
            Return Me._ShippedDate
        End Get
        Set
            Me.ReportPropertyChanging("ShippedDate")
            Me._ShippedDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ShippedDate")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Freight() As Nullable(Of Decimal)
        Get
            Return Me._Freight
        End Get
        Set
            Me.ReportPropertyChanging("Freight")
            Me._Freight = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Freight")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property ShipName() As String
        Get
            Return Me._ShipName
        End Get
        Set
            Me.ReportPropertyChanging("ShipName")
            Me._ShipName = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipName")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property ShipAddress() As String
        Get
            Return Me._ShipAddress
        End Get
        Set
            Me.ReportPropertyChanging("ShipAddress")
            Me._ShipAddress = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipAddress")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property ShipCity() As String
        Get
            Return Me._ShipCity
        End Get
        Set
            Me.ReportPropertyChanging("ShipCity")
            Me._ShipCity = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipCity")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property ShipRegion() As String
        Get
            Return Me._ShipRegion
        End Get
        Set
            Me.ReportPropertyChanging("ShipRegion")
            Me._ShipRegion = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipRegion")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property ShipPostalCode() As String
        Get
            Return Me._ShipPostalCode
        End Get
        Set
            Me.ReportPropertyChanging("ShipPostalCode")
            Me._ShipPostalCode = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipPostalCode")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property ShipCountry() As String
        Get
            Return Me._ShipCountry
        End Get
        Set
            Me.ReportPropertyChanging("ShipCountry")
            Me._ShipCountry = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipCountry")
        End Set
    End Property
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_Orders_0", "Customers")>  _
    Public Property Customers() As Customers
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customers)("northwindEFModel.FK_Orders_0", "Customers").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customers)("northwindEFModel.FK_Orders_0", "Customers").Value = value
        End Set
    End Property
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property CustomersReference() As EntityReference(Of Customers)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customers)("northwindEFModel.FK_Orders_0", "Customers")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Customers)("northwindEFModel.FK_Orders_0", "Customers", value)
            End If
        End Set
    End Property
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_InternationalOrders_0", "InternationalOrders")>  _
    Public Property InternationalOrders() As InternationalOrders
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of InternationalOrders)("northwindEFModel.FK_InternationalOrders_0", "InternationalOrders").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of InternationalOrders)("northwindEFModel.FK_InternationalOrders_0", "InternationalOrders").Value = value
        End Set
    End Property
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property InternationalOrdersReference() As EntityReference(Of InternationalOrders)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of InternationalOrders)("northwindEFModel.FK_InternationalOrders_0", "InternationalOrders")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of InternationalOrders)("northwindEFModel.FK_InternationalOrders_0", "InternationalOrders", value)
            End If
        End Set
    End Property
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_OrderDetails_1", "OrderDetails")>  _
    Public Property OrderDetails() As EntityCollection(Of OrderDetails)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of OrderDetails)("northwindEFModel.FK_OrderDetails_1", "OrderDetails")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of OrderDetails)("northwindEFModel.FK_OrderDetails_1", "OrderDetails", value)
            End If
        End Set
    End Property
End Class
<EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="PreviousEmployees"),  _
 Serializable(),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class PreviousEmployees
    Inherits EntityObject
    
    Private _EmployeeID As Long
    
    Private _LastName As String
    
    Private _FirstName As String
    
    Private _Title As String
    
    Private _TitleOfCourtesy As String
    
    Private _BirthDate As Nullable(Of Date)
    
    Private _HireDate As Nullable(Of Date)
    
    Private _Address As String
    
    Private _City As String
    
    Private _Region As String
    
    Private _PostalCode As String
    
    Private _Country As String
    
    Private _HomePhone As String
    
    Private _Extension As String
    
    Private _Photo As Byte()
    
    Private _Notes As String
    
    Private _PhotoPath As String
    ''' <summary>
    ''' Create a new PreviousEmployees object.
    ''' </summary>
    ''' <param name="employeeID">Initial value of the EmployeeID property.</param>
    ''' <param name="lastName">Initial value of the LastName property.</param>
    ''' <param name="firstName">Initial value of the FirstName property.</param>
    Public Shared Function CreatePreviousEmployees(ByVal employeeID As Long, ByVal lastName As String, ByVal firstName As String) As PreviousEmployees
        Dim newEmployee As PreviousEmployees = New PreviousEmployees()
        newEmployee.EmployeeID = employeeID
        newEmployee.LastName = lastName
        newEmployee.FirstName = firstName
        Return newEmployee
    End Function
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
End Class
<EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="Products"),  _
 Serializable(),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class Products
    Inherits EntityObject
    
    Private _ProductID As Long
    
    Private _ProductName As String
    
    Private _SupplierID As Nullable(Of Long)
    
    Private _CategoryID As Nullable(Of Long)
    
    Private _QuantityPerUnit As String
    
    Private _UnitPrice As Nullable(Of Decimal)
    
    Private _UnitsInStock As Nullable(Of Short)
    
    Private _UnitsOnOrder As Nullable(Of Short)
    
    Private _ReorderLevel As Nullable(Of Short)
    
    Private _Discontinued As Boolean
    
    Private _DiscontinuedDate As Nullable(Of Date)
    ''' <summary>
    ''' Create a new Products object.
    ''' </summary>
    ''' <param name="productID">Initial value of the ProductID property.</param>
    ''' <param name="productName">Initial value of the ProductName property.</param>
    ''' <param name="discontinued">Initial value of the Discontinued property.</param>
    Public Shared Function CreateProducts(ByVal productID As Long, ByVal productName As String, ByVal discontinued As Boolean) As Products
        Dim newProduct As Products = New Products()
        newProduct.ProductID = productID
        newProduct.ProductName = productName
        newProduct.Discontinued = discontinued
        Return newProduct
    End Function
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
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ProductName() As String
        Get
            Return Me._ProductName
        End Get
        Set
            Me.ReportPropertyChanging("ProductName")
            Me._ProductName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("ProductName")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property SupplierID() As Nullable(Of Long)
        Get
            Return Me._SupplierID
        End Get
        Set
            Me.ReportPropertyChanging("SupplierID")
            Me._SupplierID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("SupplierID")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property CategoryID() As Nullable(Of Long)
        Get
            Return Me._CategoryID
        End Get
        Set
            Me.ReportPropertyChanging("CategoryID")
            Me._CategoryID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CategoryID")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property QuantityPerUnit() As String
        Get
            Return Me._QuantityPerUnit
        End Get
        Set
            Me.ReportPropertyChanging("QuantityPerUnit")
            Me._QuantityPerUnit = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("QuantityPerUnit")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property UnitPrice() As Nullable(Of Decimal)
        Get
            Return Me._UnitPrice
        End Get
        Set
            Me.ReportPropertyChanging("UnitPrice")
            Me._UnitPrice = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitPrice")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property UnitsInStock() As Nullable(Of Short)
        Get
            Return Me._UnitsInStock
        End Get
        Set
            Me.ReportPropertyChanging("UnitsInStock")
            Me._UnitsInStock = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsInStock")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property UnitsOnOrder() As Nullable(Of Short)
        Get
            Return Me._UnitsOnOrder
        End Get
        Set
            Me.ReportPropertyChanging("UnitsOnOrder")
            Me._UnitsOnOrder = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsOnOrder")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property ReorderLevel() As Nullable(Of Short)
        Get
            Return Me._ReorderLevel
        End Get
        Set
            Me.ReportPropertyChanging("ReorderLevel")
            Me._ReorderLevel = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ReorderLevel")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Discontinued() As Boolean
        Get
            Return Me._Discontinued
        End Get
        Set
            Me.ReportPropertyChanging("Discontinued")
            Me._Discontinued = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Discontinued")
        End Set
    End Property
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property DiscontinuedDate() As Nullable(Of Date)
        Get
            Return Me._DiscontinuedDate
        End Get
        Set
            Me.ReportPropertyChanging("DiscontinuedDate")
            Me._DiscontinuedDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("DiscontinuedDate")
        End Set
    End Property
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_Products_1", "Categories")>  _
    Public Property Categories() As Categories
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Categories)("northwindEFModel.FK_Products_1", "Categories").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Categories)("northwindEFModel.FK_Products_1", "Categories").Value = value
        End Set
    End Property
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property CategoriesReference() As EntityReference(Of Categories)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Categories)("northwindEFModel.FK_Products_1", "Categories")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Categories)("northwindEFModel.FK_Products_1", "Categories", value)
            End If
        End Set
    End Property
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_OrderDetails_0", "OrderDetails")>  _
    Public Property OrderDetails() As EntityCollection(Of OrderDetails)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of OrderDetails)("northwindEFModel.FK_OrderDetails_0", "OrderDetails")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of OrderDetails)("northwindEFModel.FK_OrderDetails_0", "OrderDetails", value)
            End If
        End Set
    End Property
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_Products_0", "Suppliers")>  _
    Public Property Suppliers() As Suppliers
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Suppliers)("northwindEFModel.FK_Products_0", "Suppliers").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Suppliers)("northwindEFModel.FK_Products_0", "Suppliers").Value = value
        End Set
    End Property
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property SuppliersReference() As EntityReference(Of Suppliers)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Suppliers)("northwindEFModel.FK_Products_0", "Suppliers")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Suppliers)("northwindEFModel.FK_Products_0", "Suppliers", value)
            End If
        End Set
    End Property
End Class
