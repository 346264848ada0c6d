Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Data.EntityClient
Imports System.Runtime.Serialization
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Customers")>  _
<Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Customers
    Inherits EntityObject
    #Region "Factory Method"
    
    ''' <summary>
    ''' Create a new Customers object.
    ''' </summary>
    ''' <param name="customerID">Initial value of the CustomerID property.</param>
    ''' <param name="companyName">Initial value of the CompanyName property.</param>
    Public Shared Function CreateCustomers(customerID As String, companyName As String) As Customers
        Dim customer As New Customers()
        customer.CustomerID = customerID
        customer.CompanyName = companyName
        Return customer
    End Function
    
    #End Region
    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), DataMemberAttribute()>  _
    Public Property CustomerID As String
        Get
            Return Me._CustomerID
        End Get
        Set
            If (Me._CustomerID <> Value) Then
                Me.ReportPropertyChanging("CustomerID")
                Me._CustomerID = StructuralObject.SetValidValue(value, false)
                Me.ReportPropertyChanged("CustomerID")
            End If
        End Set
    End Property
    Private _CustomerID As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
    Public Property CompanyName As String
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property ContactName As String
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property ContactTitle As String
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property Address As String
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property City As String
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property Region As String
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property PostalCode As String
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property Country As String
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property Phone As String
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property Fax As String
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property LastEditDate As Global.System.Nullable(Of DateTime)
        Get
            Return Me._LastEditDate
        End Get
        Set
            Me.ReportPropertyChanging("LastEditDate")
            Me._LastEditDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("LastEditDate")
        End Set
    End Property
    Private _LastEditDate As Global.System.Nullable(Of DateTime)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property CreationDate As Global.System.Nullable(Of DateTime)
        Get
            Return Me._CreationDate
        End Get
        Set
            Me.ReportPropertyChanging("CreationDate")
            Me._CreationDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CreationDate")
        End Set
    End Property
    Private _CreationDate As Global.System.Nullable(Of DateTime)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property C__sysChangeTxBsn As Global.System.Nullable(Of Long)
        Get
            Return Me._C__sysChangeTxBsn
        End Get
        Set
            Me.ReportPropertyChanging("C__sysChangeTxBsn")
            Me._C__sysChangeTxBsn = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("C__sysChangeTxBsn")
        End Set
    End Property
    Private _C__sysChangeTxBsn As Global.System.Nullable(Of Long)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property C__sysInsertTxBsn As Global.System.Nullable(Of Long)
        Get
            Return Me._C__sysInsertTxBsn
        End Get
        Set
            Me.ReportPropertyChanging("C__sysInsertTxBsn")
            Me._C__sysInsertTxBsn = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("C__sysInsertTxBsn")
        End Set
    End Property
    Private _C__sysInsertTxBsn As Global.System.Nullable(Of Long)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property C__sysTrackingContext As Global.System.Nullable(Of Global.System.Guid)
        Get
            Return Me._C__sysTrackingContext
        End Get
        Set
            Me.ReportPropertyChanging("C__sysTrackingContext")
            Me._C__sysTrackingContext = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("C__sysTrackingContext")
        End Set
    End Property
    Private _C__sysTrackingContext As Global.System.Nullable(Of Global.System.Guid)
    
    #End Region
End Class

<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Orders")>  _
<Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Orders
    Inherits EntityObject
    #Region "Factory Method"
    
    ''' <summary>
    ''' Create a new Orders object.
    ''' </summary>
    ''' <param name="orderID">Initial value of the OrderID property.</param>
    Public Shared Function CreateOrders(orderID As Integer) As Orders
        Dim order As New Orders()
        order.OrderID = orderID
        Return order
    End Function
    
    #End Region
    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), DataMemberAttribute()>  _
    Public Property OrderID As Integer
        Get
            Return Me._OrderID
        End Get
        Set
            If (Me._OrderID <> Value) Then
                Me.ReportPropertyChanging("OrderID")
                Me._OrderID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("OrderID")
            End If
        End Set
    End Property
    Private _OrderID As Integer
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property CustomerID As String
        Get
            Return Me._CustomerID
        End Get
        Set
            Me.ReportPropertyChanging("CustomerID")
            Me._CustomerID = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("CustomerID")
        End Set
    End Property
    Private _CustomerID As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property EmployeeID As Global.System.Nullable(Of Integer)
        Get
            Return Me._EmployeeID
        End Get
        Set
            Me.ReportPropertyChanging("EmployeeID")
            Me._EmployeeID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("EmployeeID")
        End Set
    End Property
    Private _EmployeeID As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property OrderDate As Global.System.Nullable(Of DateTime)
        Get
            Return Me._OrderDate
        End Get
        Set
            Me.ReportPropertyChanging("OrderDate")
            Me._OrderDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("OrderDate")
        End Set
    End Property
    Private _OrderDate As Global.System.Nullable(Of DateTime)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property RequiredDate As Global.System.Nullable(Of DateTime)
        Get
            Return Me._RequiredDate
        End Get
        Set
            Me.ReportPropertyChanging("RequiredDate")
            Me._RequiredDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RequiredDate")
        End Set
    End Property
    Private _RequiredDate As Global.System.Nullable(Of DateTime)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property ShippedDate As Global.System.Nullable(Of DateTime)
        Get
            Return Me._ShippedDate
        End Get
        Set
            Me.ReportPropertyChanging("ShippedDate")
            Me._ShippedDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ShippedDate")
        End Set
    End Property
    Private _ShippedDate As Global.System.Nullable(Of DateTime)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property ShipVia As Global.System.Nullable(Of Integer)
        Get
            Return Me._ShipVia
        End Get
        Set
            Me.ReportPropertyChanging("ShipVia")
            Me._ShipVia = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ShipVia")
        End Set
    End Property
    Private _ShipVia As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property Freight As Global.System.Nullable(Of Decimal)
        Get
            Return Me._Freight
        End Get
        Set
            Me.ReportPropertyChanging("Freight")
            Me._Freight = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Freight")
        End Set
    End Property
    Private _Freight As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property ShipName As String
        Get
            Return Me._ShipName
        End Get
        Set
            Me.ReportPropertyChanging("ShipName")
            Me._ShipName = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipName")
        End Set
    End Property
    Private _ShipName As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property ShipAddress As String
        Get
            Return Me._ShipAddress
        End Get
        Set
            Me.ReportPropertyChanging("ShipAddress")
            Me._ShipAddress = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipAddress")
        End Set
    End Property
    Private _ShipAddress As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property ShipCity As String
        Get
            Return Me._ShipCity
        End Get
        Set
            Me.ReportPropertyChanging("ShipCity")
            Me._ShipCity = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipCity")
        End Set
    End Property
    Private _ShipCity As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property ShipRegion As String
        Get
            Return Me._ShipRegion
        End Get
        Set
            Me.ReportPropertyChanging("ShipRegion")
            Me._ShipRegion = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipRegion")
        End Set
    End Property
    Private _ShipRegion As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property ShipPostalCode As String
        Get
            Return Me._ShipPostalCode
        End Get
        Set
            Me.ReportPropertyChanging("ShipPostalCode")
            Me._ShipPostalCode = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipPostalCode")
        End Set
    End Property
    Private _ShipPostalCode As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property ShipCountry As String
        Get
            Return Me._ShipCountry
        End Get
        Set
            Me.ReportPropertyChanging("ShipCountry")
            Me._ShipCountry = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipCountry")
        End Set
    End Property
    Private _ShipCountry As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property LastEditDate As Global.System.Nullable(Of DateTime)
        Get
            Return Me._LastEditDate
        End Get
        Set
            Me.ReportPropertyChanging("LastEditDate")
            Me._LastEditDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("LastEditDate")
        End Set
    End Property
    Private _LastEditDate As Global.System.Nullable(Of DateTime)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property CreationDate As Global.System.Nullable(Of DateTime)
        Get
            Return Me._CreationDate
        End Get
        Set
            Me.ReportPropertyChanging("CreationDate")
            Me._CreationDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CreationDate")
        End Set
    End Property
    Private _CreationDate As Global.System.Nullable(Of DateTime)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property C__sysChangeTxBsn As Global.System.Nullable(Of Long)
        Get
            Return Me._C__sysChangeTxBsn
        End Get
        Set
            Me.ReportPropertyChanging("C__sysChangeTxBsn")
            Me._C__sysChangeTxBsn = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("C__sysChangeTxBsn")
        End Set
    End Property
    Private _C__sysChangeTxBsn As Global.System.Nullable(Of Long)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property C__sysInsertTxBsn As Global.System.Nullable(Of Long)
        Get
            Return Me._C__sysInsertTxBsn
        End Get
        Set
            Me.ReportPropertyChanging("C__sysInsertTxBsn")
            Me._C__sysInsertTxBsn = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("C__sysInsertTxBsn")
        End Set
    End Property
    Private _C__sysInsertTxBsn As Global.System.Nullable(Of Long)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property C__sysTrackingContext As Global.System.Nullable(Of Global.System.Guid)
        Get
            Return Me._C__sysTrackingContext
        End Get
        Set
            Me.ReportPropertyChanging("C__sysTrackingContext")
            Me._C__sysTrackingContext = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("C__sysTrackingContext")
        End Set
    End Property
    Private _C__sysTrackingContext As Global.System.Nullable(Of Global.System.Guid)
    
    #End Region
End Class

<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Products")>  _
<Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Products
    Inherits EntityObject
    #Region "Factory Method"
    
    ''' <summary>
    ''' Create a new Products object.
    ''' </summary>
    ''' <param name="productID">Initial value of the ProductID property.</param>
    ''' <param name="productName">Initial value of the ProductName property.</param>
    ''' <param name="discontinued">Initial value of the Discontinued property.</param>
    Public Shared Function CreateProducts(productID As Integer, productName As String, discontinued As Boolean) As Products
        Dim product As New Products()
        product.ProductID = productID
        product.ProductName = productName
        product.Discontinued = discontinued
        Return product
    End Function
    
    #End Region
    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), DataMemberAttribute()>  _
    Public Property ProductID As Integer
        Get
            Return Me._ProductID
        End Get
        Set
            If (Me._ProductID <> Value) Then
                Me.ReportPropertyChanging("ProductID")
                Me._ProductID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("ProductID")
            End If
        End Set
    End Property
    Private _ProductID As Integer
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
    Public Property ProductName As String
        Get
            Return Me._ProductName
        End Get
        Set
            Me.ReportPropertyChanging("ProductName")
            Me._ProductName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("ProductName")
        End Set
    End Property
    Private _ProductName As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property SupplierID As Global.System.Nullable(Of Integer)
        Get
            Return Me._SupplierID
        End Get
        Set
            Me.ReportPropertyChanging("SupplierID")
            Me._SupplierID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("SupplierID")
        End Set
    End Property
    Private _SupplierID As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property CategoryID As Global.System.Nullable(Of Integer)
        Get
            Return Me._CategoryID
        End Get
        Set
            Me.ReportPropertyChanging("CategoryID")
            Me._CategoryID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CategoryID")
        End Set
    End Property
    Private _CategoryID As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property QuantityPerUnit As String
        Get
            Return Me._QuantityPerUnit
        End Get
        Set
            Me.ReportPropertyChanging("QuantityPerUnit")
            Me._QuantityPerUnit = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("QuantityPerUnit")
        End Set
    End Property
    Private _QuantityPerUnit As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property UnitPrice As Global.System.Nullable(Of Decimal)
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property UnitsInStock As Global.System.Nullable(Of Short)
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property UnitsOnOrder As Global.System.Nullable(Of Short)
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property ReorderLevel As Global.System.Nullable(Of Short)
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
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>  _
    Public Property Discontinued As Boolean
        Get
            Return Me._Discontinued
        End Get
        Set
            Me.ReportPropertyChanging("Discontinued")
            Me._Discontinued = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Discontinued")
        End Set
    End Property
    Private _Discontinued As Boolean
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property LastEditDate As Global.System.Nullable(Of DateTime)
        Get
            Return Me._LastEditDate
        End Get
        Set
            Me.ReportPropertyChanging("LastEditDate")
            Me._LastEditDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("LastEditDate")
        End Set
    End Property
    Private _LastEditDate As Global.System.Nullable(Of DateTime)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property CreationDate As Global.System.Nullable(Of DateTime)
        Get
            Return Me._CreationDate
        End Get
        Set
            Me.ReportPropertyChanging("CreationDate")
            Me._CreationDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CreationDate")
        End Set
    End Property
    Private _CreationDate As Global.System.Nullable(Of DateTime)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property C__sysChangeTxBsn As Global.System.Nullable(Of Long)
        Get
            Return Me._C__sysChangeTxBsn
        End Get
        Set
            Me.ReportPropertyChanging("C__sysChangeTxBsn")
            Me._C__sysChangeTxBsn = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("C__sysChangeTxBsn")
        End Set
    End Property
    Private _C__sysChangeTxBsn As Global.System.Nullable(Of Long)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property C__sysInsertTxBsn As Global.System.Nullable(Of Long)
        Get
            Return Me._C__sysInsertTxBsn
        End Get
        Set
            Me.ReportPropertyChanging("C__sysInsertTxBsn")
            Me._C__sysInsertTxBsn = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("C__sysInsertTxBsn")
        End Set
    End Property
    Private _C__sysInsertTxBsn As Global.System.Nullable(Of Long)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>  _
    Public Property C__sysTrackingContext As Global.System.Nullable(Of Global.System.Guid)
        Get
            Return Me._C__sysTrackingContext
        End Get
        Set
            Me.ReportPropertyChanging("C__sysTrackingContext")
            Me._C__sysTrackingContext = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("C__sysTrackingContext")
        End Set
    End Property
    Private _C__sysTrackingContext As Global.System.Nullable(Of Global.System.Guid)
    
    #End Region
End Class
