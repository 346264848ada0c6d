Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

Namespace EDM
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Order_Details")> _
<Serializable()> _
<DataContract(IsReference:=True)> _
Public Class Order_Details
    Inherits EntityObject

#Region "ファクトリ メソッド"
    ''' <summary>
    ''' 新しい Order_Details オブジェクトを作成します。
    ''' </summary>
    ''' <param name="order_ID">Order_ID プロパティの初期値。</param>
    ''' <param name="product_ID">Product_ID プロパティの初期値。</param>
    ''' <param name="unit_Price">Unit_Price プロパティの初期値。</param>
    ''' <param name="quantity">Quantity プロパティの初期値。</param>
    ''' <param name="discount">Discount プロパティの初期値。</param>
    Public Overloads Shared Function CreateOrder_Details(ByVal order_ID As Global.System.Int32, ByVal product_ID As Global.System.Int32, ByVal unit_Price As Global.System.Decimal, ByVal quantity As Global.System.Int16, ByVal discount As Global.System.Single) As Order_Details
        Dim newOrderDetails As New Order_Details()
        newOrderDetails.Order_ID = order_ID
        newOrderDetails.Product_ID = product_ID
        newOrderDetails.Unit_Price = unit_Price
        newOrderDetails.Quantity = quantity
        newOrderDetails.Discount = discount
        Return newOrderDetails
    End Function
#End Region

#Region "基本プロパティ"
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Order_ID() As Global.System.Int32
        Get
            Return _Order_ID
        End Get
        Set(ByVal value As Global.System.Int32)
            If _Order_ID <> value Then
                ReportPropertyChanging("Order_ID")
                _Order_ID = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("Order_ID")
            End If
        End Set
    End Property
    Private _Order_ID As Global.System.Int32
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Product_ID() As Global.System.Int32
        Get
            Return _Product_ID
        End Get
        Set(ByVal value As Global.System.Int32)
            If _Product_ID <> value Then
                ReportPropertyChanging("Product_ID")
                _Product_ID = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("Product_ID")
            End If
        End Set
    End Property
    Private _Product_ID As Global.System.Int32
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Unit_Price() As Global.System.Decimal
        Get
            Return _Unit_Price
        End Get
        Set(ByVal value As Global.System.Decimal)
            ReportPropertyChanging("Unit_Price")
            _Unit_Price = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Unit_Price")
        End Set
    End Property
    Private _Unit_Price As Global.System.Decimal
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Quantity() As Global.System.Int16
        Get
            Return _Quantity
        End Get
        Set(ByVal value As Global.System.Int16)
            ReportPropertyChanging("Quantity")
            _Quantity = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Quantity")
        End Set
    End Property
    Private _Quantity As Global.System.Int16
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Discount() As Global.System.Single
        Get
            Return _Discount
        End Get
        Set(ByVal value As Global.System.Single)
            ReportPropertyChanging("Discount")
            _Discount = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Discount")
        End Set
    End Property
    Private _Discount As Global.System.Single
#End Region

#Region "ナビゲーション プロパティ"
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Order_Details_FK00", "Products")> _
    Public Property Products() As Products
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Products)("NorthwindModel.Order_Details_FK00", "Products").Value
        End Get
        Set(ByVal value As Products)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Products)("NorthwindModel.Order_Details_FK00", "Products").Value = value
        End Set
    End Property
    <BrowsableAttribute(False)> _
    <DataMemberAttribute()> _
    Public Property ProductsReference() As EntityReference(Of Products)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Products)("NorthwindModel.Order_Details_FK00", "Products")
        End Get
        Set(ByVal value As EntityReference(Of Products))
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Products)("NorthwindModel.Order_Details_FK00", "Products", value)
            End If
        End Set
    End Property
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Order_Details_FK01", "Orders")> _
    Public Property Orders() As Orders
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("NorthwindModel.Order_Details_FK01", "Orders").Value
        End Get
        Set(ByVal value As Orders)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("NorthwindModel.Order_Details_FK01", "Orders").Value = value
        End Set
    End Property
    <BrowsableAttribute(False)> _
    <DataMemberAttribute()> _
    Public Property OrdersReference() As EntityReference(Of Orders)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("NorthwindModel.Order_Details_FK01", "Orders")
        End Get
        Set(ByVal value As EntityReference(Of Orders))
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Orders)("NorthwindModel.Order_Details_FK01", "Orders", value)
            End If
        End Set
    End Property
#End Region

End Class

<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Orders")> _
<Serializable()> _
<DataContract(IsReference:=True)> _
Public Class Orders
    Inherits EntityObject

#Region "ファクトリ メソッド"
    ''' <summary>
    ''' 新しい Orders オブジェクトを作成します。
    ''' </summary>
    ''' <param name="order_ID">Order_ID プロパティの初期値。</param>
    ''' <param name="customer_ID">Customer_ID プロパティの初期値。</param>
    Public Overloads Shared Function CreateOrders(ByVal order_ID As Global.System.Int32, ByVal customer_ID As Global.System.String) As Orders
        Dim newOrders As New Orders()
        newOrders.Order_ID = order_ID
        newOrders.Customer_ID = customer_ID
        Return newOrders
    End Function
#End Region

#Region "基本プロパティ"
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Order_ID() As Global.System.Int32
        Get
            Return _Order_ID
        End Get
        Set(ByVal value As Global.System.Int32)
            If _Order_ID <> value Then
                ReportPropertyChanging("Order_ID")
                _Order_ID = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("Order_ID")
            End If
        End Set
    End Property
    Private _Order_ID As Global.System.Int32
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Customer_ID() As Global.System.String
        Get
            Return _Customer_ID
        End Get
        Set(ByVal value As Global.System.String)
            ReportPropertyChanging("Customer_ID")
            _Customer_ID = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("Customer_ID")
        End Set
    End Property
    Private _Customer_ID As Global.System.String
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Employee_ID() As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return _Employee_ID
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Int32))
            ReportPropertyChanging("Employee_ID")
            _Employee_ID = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Employee_ID")
        End Set
    End Property
    Private _Employee_ID As Global.System.Nullable(Of Global.System.Int32)
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Ship_Name() As Global.System.String
        Get
            Return _Ship_Name
        End Get
        Set(ByVal value As Global.System.String)
            ReportPropertyChanging("Ship_Name")
            _Ship_Name = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("Ship_Name")
        End Set
    End Property
    Private _Ship_Name As Global.System.String
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Ship_Address() As Global.System.String
        Get
            Return _Ship_Address
        End Get
        Set(ByVal value As Global.System.String)
            ReportPropertyChanging("Ship_Address")
            _Ship_Address = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("Ship_Address")
        End Set
    End Property
    Private _Ship_Address As Global.System.String
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Ship_City() As Global.System.String
        Get
            Return _Ship_City
        End Get
        Set(ByVal value As Global.System.String)
            ReportPropertyChanging("Ship_City")
            _Ship_City = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("Ship_City")
        End Set
    End Property
    Private _Ship_City As Global.System.String
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Ship_Region() As Global.System.String
        Get
            Return _Ship_Region
        End Get
        Set(ByVal value As Global.System.String)
            ReportPropertyChanging("Ship_Region")
            _Ship_Region = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("Ship_Region")
        End Set
    End Property
    Private _Ship_Region As Global.System.String
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Ship_Postal_Code() As Global.System.String
        Get
            Return _Ship_Postal_Code
        End Get
        Set(ByVal value As Global.System.String)
            ReportPropertyChanging("Ship_Postal_Code")
            _Ship_Postal_Code = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("Ship_Postal_Code")
        End Set
    End Property
    Private _Ship_Postal_Code As Global.System.String
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Ship_Country() As Global.System.String
        Get
            Return _Ship_Country
        End Get
        Set(ByVal value As Global.System.String)
            ReportPropertyChanging("Ship_Country")
            _Ship_Country = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("Ship_Country")
        End Set
    End Property
    Private _Ship_Country As Global.System.String
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Ship_Via() As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return _Ship_Via
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Int32))
            ReportPropertyChanging("Ship_Via")
            _Ship_Via = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Ship_Via")
        End Set
    End Property
    Private _Ship_Via As Global.System.Nullable(Of Global.System.Int32)
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Order_Date() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return _Order_Date
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.DateTime))
            ReportPropertyChanging("Order_Date")
            _Order_Date = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Order_Date")
        End Set
    End Property
    Private _Order_Date As Global.System.Nullable(Of Global.System.DateTime)
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Required_Date() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return _Required_Date
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.DateTime))
            ReportPropertyChanging("Required_Date")
            _Required_Date = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Required_Date")
        End Set
    End Property
    Private _Required_Date As Global.System.Nullable(Of Global.System.DateTime)
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Shipped_Date() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return _Shipped_Date
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.DateTime))
            ReportPropertyChanging("Shipped_Date")
            _Shipped_Date = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Shipped_Date")
        End Set
    End Property
    Private _Shipped_Date As Global.System.Nullable(Of Global.System.DateTime)
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Freight() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _Freight
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Decimal))
            ReportPropertyChanging("Freight")
            _Freight = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Freight")
        End Set
    End Property
    Private _Freight As Global.System.Nullable(Of Global.System.Decimal)
#End Region

#Region "ナビゲーション プロパティ"
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Orders_FK00", "Customers")> _
    Public Property Customers() As Customers
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customers)("NorthwindModel.Orders_FK00", "Customers").Value
        End Get
        Set(ByVal value As Customers)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customers)("NorthwindModel.Orders_FK00", "Customers").Value = value
        End Set
    End Property
    <BrowsableAttribute(False)> _
    <DataMemberAttribute()> _
    Public Property CustomersReference() As EntityReference(Of Customers)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customers)("NorthwindModel.Orders_FK00", "Customers")
        End Get
        Set(ByVal value As EntityReference(Of Customers))
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Customers)("NorthwindModel.Orders_FK00", "Customers", value)
            End If
        End Set
    End Property
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Orders_FK02", "Employees")> _
    Public Property Employees() As Employees
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Employees)("NorthwindModel.Orders_FK02", "Employees").Value
        End Get
        Set(ByVal value As Employees)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Employees)("NorthwindModel.Orders_FK02", "Employees").Value = value
        End Set
    End Property
    <BrowsableAttribute(False)> _
    <DataMemberAttribute()> _
    Public Property EmployeesReference() As EntityReference(Of Employees)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Employees)("NorthwindModel.Orders_FK02", "Employees")
        End Get
        Set(ByVal value As EntityReference(Of Employees))
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Employees)("NorthwindModel.Orders_FK02", "Employees", value)
            End If
        End Set
    End Property
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Order_Details_FK01", "Order_Details")> _
    Public Property Order_Details() As EntityCollection(Of Order_Details)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order_Details)("NorthwindModel.Order_Details_FK01", "Order_Details")
        End Get
        Set(ByVal value As EntityCollection(Of Order_Details))
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order_Details)("NorthwindModel.Order_Details_FK01", "Order_Details", value)
            End If
        End Set
    End Property
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Orders_FK01", "Shippers")> _
    Public Property Shippers() As Shippers
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Shippers)("NorthwindModel.Orders_FK01", "Shippers").Value
        End Get
        Set(ByVal value As Shippers)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Shippers)("NorthwindModel.Orders_FK01", "Shippers").Value = value
        End Set
    End Property
    <BrowsableAttribute(False)> _
    <DataMemberAttribute()> _
    Public Property ShippersReference() As EntityReference(Of Shippers)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Shippers)("NorthwindModel.Orders_FK01", "Shippers")
        End Get
        Set(ByVal value As EntityReference(Of Shippers))
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Shippers)("NorthwindModel.Orders_FK01", "Shippers", value)
            End If
        End Set
    End Property
#End Region

End Class

<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Products")> _
<Serializable()> _
<DataContract(IsReference:=True)> _
Public Class Products
    Inherits EntityObject

#Region "ファクトリ メソッド"
    ''' <summary>
    ''' 新しい Products オブジェクトを作成します。
    ''' </summary>
    ''' <param name="product_ID">Product_ID プロパティの初期値。</param>
    ''' <param name="product_Name">Product_Name プロパティの初期値。</param>
    ''' <param name="discontinued">Discontinued プロパティの初期値。</param>
    Public Overloads Shared Function CreateProducts(ByVal product_ID As Global.System.Int32, ByVal product_Name As Global.System.String, ByVal discontinued As Global.System.Boolean) As Products
        Dim newProducts As New Products()
        newProducts.Product_ID = product_ID
        newProducts.Product_Name = product_Name
        newProducts.Discontinued = discontinued
        Return newProducts
    End Function
#End Region

#Region "基本プロパティ"
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Product_ID() As Global.System.Int32
        Get
            Return _Product_ID
        End Get
        Set(ByVal value As Global.System.Int32)
            If _Product_ID <> value Then
                ReportPropertyChanging("Product_ID")
                _Product_ID = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("Product_ID")
            End If
        End Set
    End Property
    Private _Product_ID As Global.System.Int32
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Supplier_ID() As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return _Supplier_ID
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Int32))
            ReportPropertyChanging("Supplier_ID")
            _Supplier_ID = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Supplier_ID")
        End Set
    End Property
    Private _Supplier_ID As Global.System.Nullable(Of Global.System.Int32)
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Category_ID() As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return _Category_ID
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Int32))
            ReportPropertyChanging("Category_ID")
            _Category_ID = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Category_ID")
        End Set
    End Property
    Private _Category_ID As Global.System.Nullable(Of Global.System.Int32)
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Product_Name() As Global.System.String
        Get
            Return _Product_Name
        End Get
        Set(ByVal value As Global.System.String)
            ReportPropertyChanging("Product_Name")
            _Product_Name = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("Product_Name")
        End Set
    End Property
    Private _Product_Name As Global.System.String
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property English_Name() As Global.System.String
        Get
            Return _English_Name
        End Get
        Set(ByVal value As Global.System.String)
            ReportPropertyChanging("English_Name")
            _English_Name = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("English_Name")
        End Set
    End Property
    Private _English_Name As Global.System.String
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Quantity_Per_Unit() As Global.System.String
        Get
            Return _Quantity_Per_Unit
        End Get
        Set(ByVal value As Global.System.String)
            ReportPropertyChanging("Quantity_Per_Unit")
            _Quantity_Per_Unit = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("Quantity_Per_Unit")
        End Set
    End Property
    Private _Quantity_Per_Unit As Global.System.String
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Unit_Price() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return _Unit_Price
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Decimal))
            ReportPropertyChanging("Unit_Price")
            _Unit_Price = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Unit_Price")
        End Set
    End Property
    Private _Unit_Price As Global.System.Nullable(Of Global.System.Decimal)
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Units_In_Stock() As Global.System.Nullable(Of Global.System.Int16)
        Get
            Return _Units_In_Stock
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Int16))
            ReportPropertyChanging("Units_In_Stock")
            _Units_In_Stock = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Units_In_Stock")
        End Set
    End Property
    Private _Units_In_Stock As Global.System.Nullable(Of Global.System.Int16)
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Units_On_Order() As Global.System.Nullable(Of Global.System.Int16)
        Get
            Return _Units_On_Order
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Int16))
            ReportPropertyChanging("Units_On_Order")
            _Units_On_Order = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Units_On_Order")
        End Set
    End Property
    Private _Units_On_Order As Global.System.Nullable(Of Global.System.Int16)
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Reorder_Level() As Global.System.Nullable(Of Global.System.Int16)
        Get
            Return _Reorder_Level
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Int16))
            ReportPropertyChanging("Reorder_Level")
            _Reorder_Level = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Reorder_Level")
        End Set
    End Property
    Private _Reorder_Level As Global.System.Nullable(Of Global.System.Int16)
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Discontinued() As Global.System.Boolean
        Get
            Return _Discontinued
        End Get
        Set(ByVal value As Global.System.Boolean)
            ReportPropertyChanging("Discontinued")
            _Discontinued = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Discontinued")
        End Set
    End Property
    Private _Discontinued As Global.System.Boolean
#End Region

#Region "ナビゲーション プロパティ"
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Products_FK01", "Categories")> _
    Public Property Categories() As Categories
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Categories)("NorthwindModel.Products_FK01", "Categories").Value
        End Get
        Set(ByVal value As Categories)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Categories)("NorthwindModel.Products_FK01", "Categories").Value = value
        End Set
    End Property
    <BrowsableAttribute(False)> _
    <DataMemberAttribute()> _
    Public Property CategoriesReference() As EntityReference(Of Categories)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Categories)("NorthwindModel.Products_FK01", "Categories")
        End Get
        Set(ByVal value As EntityReference(Of Categories))
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Categories)("NorthwindModel.Products_FK01", "Categories", value)
            End If
        End Set
    End Property
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Order_Details_FK00", "Order_Details")> _
    Public Property Order_Details() As EntityCollection(Of Order_Details)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order_Details)("NorthwindModel.Order_Details_FK00", "Order_Details")
        End Get
        Set(ByVal value As EntityCollection(Of Order_Details))
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order_Details)("NorthwindModel.Order_Details_FK00", "Order_Details", value)
            End If
        End Set
    End Property
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Products_FK00", "Suppliers")> _
    Public Property Suppliers() As Suppliers
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Suppliers)("NorthwindModel.Products_FK00", "Suppliers").Value
        End Get
        Set(ByVal value As Suppliers)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Suppliers)("NorthwindModel.Products_FK00", "Suppliers").Value = value
        End Set
    End Property
    <BrowsableAttribute(False)> _
    <DataMemberAttribute()> _
    Public Property SuppliersReference() As EntityReference(Of Suppliers)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Suppliers)("NorthwindModel.Products_FK00", "Suppliers")
        End Get
        Set(ByVal value As EntityReference(Of Suppliers))
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Suppliers)("NorthwindModel.Products_FK00", "Suppliers", value)
            End If
        End Set
    End Property
#End Region

End Class

End Namespace
