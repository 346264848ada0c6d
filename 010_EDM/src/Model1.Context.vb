' Sets up the object context for the northwindEFEntities model. Each constructor passes a
' connection source and the default container name to ObjectContext, turns lazy loading on, and
' then calls the OnContextCreated hook. Each of the ten read-only properties builds an ObjectSet
' for one entity set on first read and keeps it in a private field. Later reads on the same
' context therefore return that one set. All sets of a context share its ObjectStateManager, so
' entities queried, added or deleted through any of them are tracked together and saved by the
' same context.
Option Strict On
Option Explicit On

Imports System
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses

Partial Public Class northwindEFEntities
    Inherits ObjectContext

    #Region "Constructors"

    ''' <summary>
    ''' Initializes a new northwindEFEntities object using the connection string found in the 'northwindEFEntities' section of the application configuration file.
    ''' </summary>
    Public Sub New()
        ' The "name=" prefix makes ObjectContext look up a connection string of that name in the
        ' application configuration. The second argument is the default container, which lets the
        ' properties below name entity sets such as "Orders" without a container prefix.
        MyBase.New("name=northwindEFEntities", "northwindEFEntities")
        ' With lazy loading on, reading a navigation property such as Products.Categories on an
        ' attached entity fetches the related data on first access. Without it, the property
        ' returns Nothing until the reference or collection is loaded explicitly.
        Me.ContextOptions.LazyLoadingEnabled = True
        ' OnContextCreated is a partial method, so this call does nothing unless another part of
        ' the class supplies a body. It comes last so that such a body sees the connection and
        ' options already configured.
        OnContextCreated()
    End Sub

    ''' <summary>
    ''' Initialize a new northwindEFEntities object.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        ' The string is handed to ObjectContext unchanged, so it may be a full entity connection
        ' string or a "name=" reference. The container name and lazy-loading setting are the same
        ' as in the parameterless constructor.
        MyBase.New(connectionString, "northwindEFEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
        OnContextCreated()
    End Sub

    ''' <summary>
    ''' Initialize a new northwindEFEntities object.
    ''' </summary>
    Public Sub New(ByVal connection As EntityConnection)
        ' This constructor uses a connection the caller has already built instead of a string. The
        ' remaining setup repeats the other constructors, so context behaviour does not depend on
        ' which constructor was used.
        MyBase.New(connection, "northwindEFEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
        OnContextCreated()
    End Sub

    #End Region

    #Region "Partial Methods"

    Partial Private Sub OnContextCreated()
    End Sub

    #End Region

    #Region "ObjectSet Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property Orders() As ObjectSet(Of Orders)
        Get
            ' CreateObjectSet resolves "Orders" against the default container given to the base
            ' constructor. The field check means the set is built only on the first read, and
            ' every property in this region follows the same pattern.
            If (Me._Orders Is Nothing) Then
                Me._Orders = MyBase.CreateObjectSet(Of Orders)("Orders")
            End If
            Return Me._Orders
        End Get
    End Property
    ''' <summary>
    ''' Remains Nothing until Orders is first read; after that it holds the set for the lifetime of
    ''' this context.
    ''' </summary>
    Private _Orders As ObjectSet(Of Orders)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property Customers() As ObjectSet(Of Customers)
        Get
            If (Me._Customers Is Nothing) Then
                Me._Customers = MyBase.CreateObjectSet(Of Customers)("Customers")
            End If
            Return Me._Customers
        End Get
    End Property
    Private _Customers As ObjectSet(Of Customers)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property Employees() As ObjectSet(Of Employees)
        Get
            If (Me._Employees Is Nothing) Then
                Me._Employees = MyBase.CreateObjectSet(Of Employees)("Employees")
            End If
            Return Me._Employees
        End Get
    End Property
    Private _Employees As ObjectSet(Of Employees)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property Shippers() As ObjectSet(Of Shippers)
        Get
            If (Me._Shippers Is Nothing) Then
                Me._Shippers = MyBase.CreateObjectSet(Of Shippers)("Shippers")
            End If
            Return Me._Shippers
        End Get
    End Property
    Private _Shippers As ObjectSet(Of Shippers)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property OrderDetails() As ObjectSet(Of OrderDetails)
        Get
            If (Me._OrderDetails Is Nothing) Then
                Me._OrderDetails = MyBase.CreateObjectSet(Of OrderDetails)("OrderDetails")
            End If
            Return Me._OrderDetails
        End Get
    End Property
    Private _OrderDetails As ObjectSet(Of OrderDetails)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property Products() As ObjectSet(Of Products)
        Get
            If (Me._Products Is Nothing) Then
                Me._Products = MyBase.CreateObjectSet(Of Products)("Products")
            End If
            Return Me._Products
        End Get
    End Property
    Private _Products As ObjectSet(Of Products)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property Suppliers() As ObjectSet(Of Suppliers)
        Get
            If (Me._Suppliers Is Nothing) Then
                Me._Suppliers = MyBase.CreateObjectSet(Of Suppliers)("Suppliers")
            End If
            Return Me._Suppliers
        End Get
    End Property
    Private _Suppliers As ObjectSet(Of Suppliers)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property Categories() As ObjectSet(Of Categories)
        Get
            If (Me._Categories Is Nothing) Then
                Me._Categories = MyBase.CreateObjectSet(Of Categories)("Categories")
            End If
            Return Me._Categories
        End Get
    End Property
    Private _Categories As ObjectSet(Of Categories)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property Regions() As ObjectSet(Of Regions)
        Get
            If (Me._Regions Is Nothing) Then
                Me._Regions = MyBase.CreateObjectSet(Of Regions)("Regions")
            End If
            Return Me._Regions
        End Get
    End Property
    Private _Regions As ObjectSet(Of Regions)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property Territories() As ObjectSet(Of Territories)
        Get
            If (Me._Territories Is Nothing) Then
                Me._Territories = MyBase.CreateObjectSet(Of Territories)("Territories")
            End If
            Return Me._Territories
        End Get
    End Property
    Private _Territories As ObjectSet(Of Territories)

    #End Region

End Class
