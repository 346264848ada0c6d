' Defines two entity types of the NorthwindModel conceptual model, each an EntityObject whose
' state an object context tracks. Scalar properties keep their value in a private field and wrap
' each write in ReportPropertyChanging, StructuralObject.SetValidValue and ReportPropertyChanged,
' which is how the context records original and current values. Navigation properties have no
' fields of their own and delegate to the RelationshipManager by relationship and role name, so
' those strings must match the model. Shared factory methods build detached instances with every
' required value set, and DataContract with IsReference keeps object identity so cyclic graphs of
' related entities serialize.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

#Region "Entities"

'''<summary>
''' No Metadata Documentation available.
'''</summary>
<Serializable(),  _
 DataContractAttribute(IsReference:=true),  _
 EdmEntityType(NamespaceName:="NorthwindModel", Name:="Order_Details")>  _
Public Class Order_Details
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    ''' Create a new Order_Details object.
    '''</summary>
    '''<param name="order_ID">Initial value of Order_ID.</param>
    '''<param name="product_ID">Initial value of Product_ID.</param>
    '''<param name="unit_Price">Initial value of Unit_Price.</param>
    '''<param name="quantity">Initial value of Quantity.</param>
    '''<param name="discount">Initial value of Discount.</param>
    Public Shared Function CreateOrder_Details(ByVal order_ID As Integer, ByVal product_ID As Integer, ByVal unit_Price As Decimal, ByVal quantity As Short, ByVal discount As Single) As Order_Details
        ' Builds a detached entity through the public setters, so the usual change notifications
        ' fire. For example, CreateOrder_Details(10248, 11, 14D, 12, 0F) gives the composite key
        ' 10248 and 11, a price of 14, a quantity of 12 and no discount.
        Dim order_Details As New Order_Details()
        order_Details.Order_ID = order_ID
        order_Details.Product_ID = product_ID
        order_Details.Unit_Price = unit_Price
        order_Details.Quantity = quantity
        order_Details.Discount = discount
        Return order_Details
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Order_ID() As Integer
        Get
            Return Me._Order_ID
        End Get
        Set
            ' Key setters report a change only when the value differs, so assigning the current
            ' key, such as 0 on a new object, raises no notifications. A real key change on an
            ' entity the context tracks is rejected by the base class.
            If (Me._Order_ID <> value) Then
                Me.ReportPropertyChanging("Order_ID")
                ' For a non-nullable value type, SetValidValue returns the value unchanged. The
                ' call sits between Changing and Changed so the tracker sees both the old and the
                ' new value.
                Me._Order_ID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("Order_ID")
            End If
        End Set
    End Property
    Private _Order_ID As Integer
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Product_ID() As Integer
        Get
            Return Me._Product_ID
        End Get
        Set
            ' Second half of the composite key, with the same equality guard as Order_ID.
            If (Me._Product_ID <> value) Then
                Me.ReportPropertyChanging("Product_ID")
                Me._Product_ID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("Product_ID")
            End If
        End Set
    End Property
    Private _Product_ID As Integer
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Unit_Price() As Decimal
        Get
            Return Me._Unit_Price
        End Get
        Set
            ' Non-key setters report without comparing, so writing the same price still marks
            ' Unit_Price as modified on a tracked entity.
            Me.ReportPropertyChanging("Unit_Price")
            Me._Unit_Price = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Unit_Price")
        End Set
    End Property
    Private _Unit_Price As Decimal
    
    '''<summary>
    ''' No Metadata Documentation available.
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
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Discount() As Single
        Get
            Return Me._Discount
        End Get
        Set
            Me.ReportPropertyChanging("Discount")
            ' SetValidValue applies no range check to a Single, so any value, including a negative
            ' one, is stored as given.
            Me._Discount = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Discount")
        End Set
    End Property
    Private _Discount As Single
    
    #End Region

    #Region "Navigation Properties"
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Order_Details_FK00", "Products")>  _
    Public Property Products() As Products
        Get
            ' Reads the single related Products through relationship Order_Details_FK00 and target
            ' role Products, and returns Nothing when no product is related. With the context's
            ' lazy loading on, a tracked entity whose reference is not yet loaded loads it on this
            ' read.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Products)("NorthwindModel.Order_Details_FK00", "Products").Value
        End Get
        Set
            ' Assigning a product sets the relationship, which the next SaveChanges persists for a
            ' tracked entity. Assigning Nothing removes the relationship.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Products)("NorthwindModel.Order_Details_FK00", "Products").Value = value
        End Set
    End Property
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property ProductsReference() As EntityReference(Of Products)
        Get
            ' Returns the EntityReference itself, so callers can test IsLoaded, call Load
            ' explicitly or read the related key without fetching the product.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Products)("NorthwindModel.Order_Details_FK00", "Products")
        End Get
        Set
            ' Nothing is ignored. A non-null value goes to InitializeRelatedReference, which is
            ' the path data-contract deserialization uses to restore this DataMember-marked
            ' reference.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Products)("NorthwindModel.Order_Details_FK00", "Products", value)
            End If
        End Set
    End Property
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Order_Details_FK01", "Orders")>  _
    Public Property Orders() As Orders
        Get
            ' Same pattern as Products, through relationship Order_Details_FK01 and the Orders
            ' role, giving the single related Orders entity.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("NorthwindModel.Order_Details_FK01", "Orders").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("NorthwindModel.Order_Details_FK01", "Orders").Value = value
        End Set
    End Property
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property OrdersReference() As EntityReference(Of Orders)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("NorthwindModel.Order_Details_FK01", "Orders")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Orders)("NorthwindModel.Order_Details_FK01", "Orders", value)
            End If
        End Set
    End Property
    
    #End Region

End Class

'''<summary>
''' No Metadata Documentation available.
'''</summary>
<Serializable(),  _
 DataContractAttribute(IsReference:=true),  _
 EdmEntityType(NamespaceName:="NorthwindModel", Name:="Shippers")>  _
Public Class Shippers
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    ''' Create a new Shippers object.
    '''</summary>
    '''<param name="shipper_ID">Initial value of Shipper_ID.</param>
    '''<param name="company_Name">Initial value of Company_Name.</param>
    Public Shared Function CreateShippers(ByVal shipper_ID As Integer, ByVal company_Name As String) As Shippers
        ' Shippers needs only its key and Company_Name. Passing Nothing for Company_Name makes its
        ' setter throw before the object is returned.
        Dim shippers As New Shippers()
        shippers.Shipper_ID = shipper_ID
        shippers.Company_Name = company_Name
        Return shippers
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Shipper_ID() As Integer
        Get
            Return Me._Shipper_ID
        End Get
        Set
            ' Same key guard as in Order_Details: assigning the current Shipper_ID does nothing.
            If (Me._Shipper_ID <> value) Then
                Me.ReportPropertyChanging("Shipper_ID")
                Me._Shipper_ID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("Shipper_ID")
            End If
        End Set
    End Property
    Private _Shipper_ID As Integer
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Company_Name() As String
        Get
            Return Me._Company_Name
        End Get
        Set
            Me.ReportPropertyChanging("Company_Name")
            ' The false argument marks the string as non-nullable, so SetValidValue throws a
            ' ConstraintException when the value is Nothing.
            Me._Company_Name = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Company_Name")
        End Set
    End Property
    Private _Company_Name As String
    
    #End Region

    #Region "Navigation Properties"
    
    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Orders_FK01", "Orders")>  _
    Public Property Orders() As EntityCollection(Of Orders)
        Get
            ' Returns the EntityCollection of related Orders for relationship Orders_FK01. Adding
            ' or removing items changes the relationship, and with lazy loading on, a tracked
            ' shipper loads its orders when the collection is first enumerated.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Orders)("NorthwindModel.Orders_FK01", "Orders")
        End Get
        Set
            ' Nothing is ignored. A non-null collection is installed with
            ' InitializeRelatedCollection, which lets data-contract deserialization restore this
            ' DataMember-marked collection.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Orders)("NorthwindModel.Orders_FK01", "Orders", value)
            End If
        End Set
    End Property
    
    #End Region

End Class

#End Region
