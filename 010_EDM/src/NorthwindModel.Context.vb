' Gives typed access to the NorthwindEntities container of an Entity Framework object context. The
' constructors choose the connection, the ObjectSet properties expose each entity set for queries,
' and the AddTo methods queue new entities for insertion. Each set property and AddTo method names
' its entity set by a string, which must match a set in the container "NorthwindEntities" passed
' to every base constructor. All three constructors switch on lazy loading, so navigation
' properties of tracked entities fetch related data on first read.
Option Strict On
Option Explicit On

Imports System
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses

Public Class NorthwindEntities
    Inherits ObjectContext

    #Region "Constructors"

    Public Sub New()
        ' The "name=" form makes the base class look up a connection string called
        ' NorthwindEntities in the application configuration. The second argument names the
        ' default container used to resolve the unqualified set names below.
        MyBase.New("name=NorthwindEntities", "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
    End Sub

    Public Sub New(ByVal connectionString As String)
        ' Takes a complete entity connection string, with metadata and provider parts, in place of
        ' a configuration entry.
        MyBase.New(connectionString, "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
    End Sub

    Public Sub New(ByVal connection As EntityConnection)
        ' Uses an EntityConnection the caller has already built, and turns on lazy loading as the
        ' other constructors do.
        MyBase.New(connection, "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
    End Sub

    #End Region

    #Region "ObjectSet Properties"

    Public ReadOnly Property Categories() As ObjectSet(Of Categories)
        Get
            ' The set is created on first read and cached in the field, so every later read on the
            ' same context returns the same ObjectSet; the other set properties follow this
            ' pattern.
            If (Me._Categories Is Nothing) Then
                Me._Categories = MyBase.CreateObjectSet(Of Categories)("Categories")
            End If
            Return Me._Categories
        End Get
    End Property
    ''' <summary>
    ''' Stays Nothing until Categories is first read.
    ''' </summary>
    Private _Categories As ObjectSet(Of Categories)

    Public ReadOnly Property Customers() As ObjectSet(Of Customers)
        Get
            If (Me._Customers Is Nothing) Then
                Me._Customers = MyBase.CreateObjectSet(Of Customers)("Customers")
            End If
            Return Me._Customers
        End Get
    End Property
    Private _Customers As ObjectSet(Of Customers)

    Public ReadOnly Property Employees() As ObjectSet(Of Employees)
        Get
            If (Me._Employees Is Nothing) Then
                Me._Employees = MyBase.CreateObjectSet(Of Employees)("Employees")
            End If
            Return Me._Employees
        End Get
    End Property
    Private _Employees As ObjectSet(Of Employees)

    Public ReadOnly Property Order_Details() As ObjectSet(Of Order_Details)
        Get
            If (Me._Order_Details Is Nothing) Then
                Me._Order_Details = MyBase.CreateObjectSet(Of Order_Details)("Order_Details")
            End If
            Return Me._Order_Details
        End Get
    End Property
    Private _Order_Details As ObjectSet(Of Order_Details)

    Public ReadOnly Property Orders() As ObjectSet(Of Orders)
        Get
            If (Me._Orders Is Nothing) Then
                Me._Orders = MyBase.CreateObjectSet(Of Orders)("Orders")
            End If
            Return Me._Orders
        End Get
    End Property
    Private _Orders As ObjectSet(Of Orders)

    Public ReadOnly Property Products() As ObjectSet(Of Products)
        Get
            If (Me._Products Is Nothing) Then
                Me._Products = MyBase.CreateObjectSet(Of Products)("Products")
            End If
            Return Me._Products
        End Get
    End Property
    Private _Products As ObjectSet(Of Products)

    Public ReadOnly Property Shippers() As ObjectSet(Of Shippers)
        Get
            If (Me._Shippers Is Nothing) Then
                Me._Shippers = MyBase.CreateObjectSet(Of Shippers)("Shippers")
            End If
            Return Me._Shippers
        End Get
    End Property
    Private _Shippers As ObjectSet(Of Shippers)

    Public ReadOnly Property Suppliers() As ObjectSet(Of Suppliers)
        Get
            If (Me._Suppliers Is Nothing) Then
                Me._Suppliers = MyBase.CreateObjectSet(Of Suppliers)("Suppliers")
            End If
            Return Me._Suppliers
        End Get
    End Property
    Private _Suppliers As ObjectSet(Of Suppliers)

    #End Region

    #Region "AddTo Methods"

    Public Sub AddToCategories(ByVal categories As Categories)
        ' AddObject puts the entity into the context in the Added state under the named set, and
        ' nothing reaches the database until SaveChanges runs on this context. The other AddTo
        ' methods differ only in the set name.
        MyBase.AddObject("Categories", categories)
    End Sub

    Public Sub AddToCustomers(ByVal customers As Customers)
        MyBase.AddObject("Customers", customers)
    End Sub

    Public Sub AddToEmployees(ByVal employees As Employees)
        MyBase.AddObject("Employees", employees)
    End Sub

    Public Sub AddToOrder_Details(ByVal order_Details As Order_Details)
        MyBase.AddObject("Order_Details", order_Details)
    End Sub

    Public Sub AddToOrders(ByVal orders As Orders)
        MyBase.AddObject("Orders", orders)
    End Sub

    Public Sub AddToProducts(ByVal products As Products)
        MyBase.AddObject("Products", products)
    End Sub

    Public Sub AddToShippers(ByVal shippers As Shippers)
        MyBase.AddObject("Shippers", shippers)
    End Sub

    Public Sub AddToSuppliers(ByVal suppliers As Suppliers)
        MyBase.AddObject("Suppliers", suppliers)
    End Sub

    #End Region

End Class
