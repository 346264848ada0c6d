Option Strict On
Option Explicit On

Imports System
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


Public Partial Class northwindEFEntities
    Inherits ObjectContext
    #Region "Contexto de objetos extendido"

    ''' <summary>
    ''' Inicializa un nuevo objeto northwindEFEntities con el contenedor de entidad predeterminado.
    ''' </summary>
    Public Sub New()

        ' "name=" reads the connection string of that name from the application configuration
        ' file; the second argument is the default entity container.
        MyBase.New("name=northwindEFEntities", "northwindEFEntities")
        ' Navigation properties such as Categories.Products load their rows on first access, which
        ' needs this context to still be alive.
        MyBase.ContextOptions.LazyLoadingEnabled = True
        ' This is a partial method; with no implementation in another partial file, Visual Basic
        ' drops the call.
        Me.OnContextCreated()
    End Sub

    ''' <summary>
    ''' Inicializa un nuevo objeto northwindEFEntities con referencias específicas del contenedor de entidad.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)

        ' Accepts either a full entity connection string or a "name=" reference to the
        ' configuration file.
        MyBase.New(connectionString, "northwindEFEntities")
        MyBase.ContextOptions.LazyLoadingEnabled = True
        Me.OnContextCreated()
    End Sub

    ''' <summary>
    ''' Inicializa un nuevo objeto northwindEFEntities con una conexión específica del contenedor de entidad.
    ''' </summary>
    Public Sub New(ByVal connection As EntityConnection)

        MyBase.New(connection, "northwindEFEntities")
        MyBase.ContextOptions.LazyLoadingEnabled = True
        Me.OnContextCreated()
    End Sub

    #End Region

    #Region "Métodos parciales"

    Partial Private Sub OnContextCreated()
    End Sub

    #End Region

    #Region "ObjectSet"

    ''' <summary>
    ''' Each set is created on first access and then cached, so one context always hands out the
    ''' same ObjectSet instance.
    ''' </summary>
    Private _Categories As ObjectSet(Of Categories)
    Private _Customers As ObjectSet(Of Customers)
    Private _Employees As ObjectSet(Of Employees)
    Private _InternationalOrders As ObjectSet(Of InternationalOrders)
    Private _OrderDetails As ObjectSet(Of OrderDetails)
    Private _Orders As ObjectSet(Of Orders)
    Private _PreviousEmployees As ObjectSet(Of PreviousEmployees)
    Private _Products As ObjectSet(Of Products)
    Private _Regions As ObjectSet(Of Regions)
    Private _Suppliers As ObjectSet(Of Suppliers)
    Private _Territories As ObjectSet(Of Territories)
    Private _View1 As ObjectSet(Of View1)
    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    Public ReadOnly Property Categories() As ObjectSet(Of Categories)
        Get
            If (Me._Categories Is Nothing) Then
                ' The string must name an entity set of the container; a name the model lacks
                ' fails here, not at compile time.
                Me._Categories = MyBase.CreateObjectSet(Of Categories)("Categories")
            End If
            Return Me._Categories
        End Get
    End Property

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    Public ReadOnly Property Customers() As ObjectSet(Of Customers)
        Get
            If (Me._Customers Is Nothing) Then
                Me._Customers = MyBase.CreateObjectSet(Of Customers)("Customers")
            End If
            Return Me._Customers
        End Get
    End Property

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    Public ReadOnly Property Employees() As ObjectSet(Of Employees)
        Get
            If (Me._Employees Is Nothing) Then
                Me._Employees = MyBase.CreateObjectSet(Of Employees)("Employees")
            End If
            Return Me._Employees
        End Get
    End Property

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    Public ReadOnly Property InternationalOrders() As ObjectSet(Of InternationalOrders)
        Get
            If (Me._InternationalOrders Is Nothing) Then
                Me._InternationalOrders = MyBase.CreateObjectSet(Of InternationalOrders)("InternationalOrders")
            End If
            Return Me._InternationalOrders
        End Get
    End Property

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    Public ReadOnly Property OrderDetails() As ObjectSet(Of OrderDetails)
        Get
            If (Me._OrderDetails Is Nothing) Then
                Me._OrderDetails = MyBase.CreateObjectSet(Of OrderDetails)("OrderDetails")
            End If
            Return Me._OrderDetails
        End Get
    End Property

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    Public ReadOnly Property Orders() As ObjectSet(Of Orders)
        Get
            If (Me._Orders Is Nothing) Then
                Me._Orders = MyBase.CreateObjectSet(Of Orders)("Orders")
            End If
            Return Me._Orders
        End Get
    End Property

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    Public ReadOnly Property PreviousEmployees() As ObjectSet(Of PreviousEmployees)
        Get
            If (Me._PreviousEmployees Is Nothing) Then
                Me._PreviousEmployees = MyBase.CreateObjectSet(Of PreviousEmployees)("PreviousEmployees")
            End If
            Return Me._PreviousEmployees
        End Get
    End Property

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    Public ReadOnly Property Products() As ObjectSet(Of Products)
        Get
            If (Me._Products Is Nothing) Then
                Me._Products = MyBase.CreateObjectSet(Of Products)("Products")
            End If
            Return Me._Products
        End Get
    End Property

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    Public ReadOnly Property Regions() As ObjectSet(Of Regions)
        Get
            If (Me._Regions Is Nothing) Then
                Me._Regions = MyBase.CreateObjectSet(Of Regions)("Regions")
            End If
            Return Me._Regions
        End Get
    End Property

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    Public ReadOnly Property Suppliers() As ObjectSet(Of Suppliers)
        Get
            If (Me._Suppliers Is Nothing) Then
                Me._Suppliers = MyBase.CreateObjectSet(Of Suppliers)("Suppliers")
            End If
            Return Me._Suppliers
        End Get
    End Property

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    Public ReadOnly Property Territories() As ObjectSet(Of Territories)
        Get
            If (Me._Territories Is Nothing) Then
                Me._Territories = MyBase.CreateObjectSet(Of Territories)("Territories")
            End If
            Return Me._Territories
        End Get
    End Property

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    Public ReadOnly Property View1() As ObjectSet(Of View1)
        Get
            If (Me._View1 Is Nothing) Then
                Me._View1 = MyBase.CreateObjectSet(Of View1)("View1")
            End If
            Return Me._View1
        End Get
    End Property


    #End Region
    #Region "Métodos AddTo"

    ''' <summary>
    ''' Método obsoleto para agregar un objeto nuevo a EntitySet Categorías. Más información con ObjectSet.AddObject.
    ''' </summary>
    Public Sub AddToCategories(ByVal categories As Categories)
        ' AddObject only puts the entity in the Added state; nothing reaches the database until
        ' SaveChanges is called.
        MyBase.AddObject("Categories", categories)
    End Sub

    ''' <summary>
    ''' Método obsoleto para agregar un objeto nuevo a EntitySet Clientes. Más información con ObjectSet.AddObject.
    ''' </summary>
    Public Sub AddToCustomers(ByVal customers As Customers)
        MyBase.AddObject("Customers", customers)
    End Sub

    ''' <summary>
    ''' Método obsoleto para agregar un objeto nuevo a EntitySet Empleados. Más información con ObjectSet.AddObject.
    ''' </summary>
    Public Sub AddToEmployees(ByVal employees As Employees)
        MyBase.AddObject("Employees", employees)
    End Sub

    ''' <summary>
    ''' Método obsoleto para agregar un objeto nuevo a EntitySet Pedidos Internacionales. Más información con ObjectSet.AddObject.
    ''' </summary>
    Public Sub AddToInternationalOrders(ByVal internationalOrders As InternationalOrders)
        MyBase.AddObject("InternationalOrders", internationalOrders)
    End Sub

    ''' <summary>
    ''' Método obsoleto para agregar un objeto nuevo a EntitySet Detalles de Pedido. Más información con ObjectSet.AddObject.
    ''' </summary>
    Public Sub AddToOrderDetails(ByVal orderDetails As OrderDetails)
        MyBase.AddObject("OrderDetails", orderDetails)
    End Sub

    ''' <summary>
    ''' Método obsoleto para agregar un objeto nuevo a EntitySet Pedidos. Más información con ObjectSet.AddObject.
    ''' </summary>
    Public Sub AddToOrders(ByVal orders As Orders)
        MyBase.AddObject("Orders", orders)
    End Sub

    ''' <summary>
    ''' Método obsoleto para agregar un objeto nuevo a EntitySet Empleados Anteriores. Más información con ObjectSet.AddObject.
    ''' </summary>
    Public Sub AddToPreviousEmployees(ByVal previousEmployees As PreviousEmployees)
        MyBase.AddObject("PreviousEmployees", previousEmployees)
    End Sub

    ''' <summary>
    ''' Método obsoleto para agregar un objeto nuevo a EntitySet Productos. Más información con ObjectSet.AddObject.
    ''' </summary>
    Public Sub AddToProducts(ByVal products As Products)
        MyBase.AddObject("Products", products)
    End Sub

    ''' <summary>
    ''' Método obsoleto para agregar un objeto nuevo a EntitySet Regiones. Más información con ObjectSet.AddObject.
    ''' </summary>
    Public Sub AddToRegions(ByVal regions As Regions)
        MyBase.AddObject("Regions", regions)
    End Sub

    ''' <summary>
    ''' Método obsoleto para agregar un objeto nuevo a EntitySet Proveedores. Más información con ObjectSet.AddObject.
    ''' </summary>
    Public Sub AddToSuppliers(ByVal suppliers As Suppliers)
        MyBase.AddObject("Suppliers", suppliers)
    End Sub

    ''' <summary>
    ''' Método obsoleto para agregar un objeto nuevo a EntitySet Territorios. Más información con ObjectSet.AddObject.
    ''' </summary>
    Public Sub AddToTerritories(ByVal territories As Territories)
        MyBase.AddObject("Territories", territories)
    End Sub

    ''' <summary>
    ''' Método obsoleto para agregar un objeto nuevo a EntitySet View1. Más información con ObjectSet.AddObject.
    ''' </summary>
    Public Sub AddToView1(ByVal view1 As View1)
        MyBase.AddObject("View1", view1)
    End Sub

    #End Region

End Class

''' <summary>
''' No hay documentación disponible del objeto metadata.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="northwindEFModel", Name:="Categories"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Partial Public Class Categories
    Inherits EntityObject
    #Region "Constructor de fábrica"

    ''' <summary>
    ''' Crear un objeto nuevo de tipo Categories.
    ''' </summary>
    ''' <param name="categoryID">Valor inicial de la propiedad CategoryID.</param>
    ''' <param name="categoryName">Valor inicial de la propiedad CategoryName.</param>
    Public Shared Function CreateCategories(ByVal categoryID As Long, ByVal categoryName As String) As Categories
        ' Sets only the properties that may not be Nothing; Description and Picture stay Nothing
        ' until assigned.
        Dim categories As Categories = New Categories()
        categories.CategoryID = categoryID
        categories.CategoryName = categoryName
        Return categories
    End Function

    #End Region
    #Region "Propiedades primitivas"

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CategoryID() As Long
        Get
            Return Me._CategoryID
        End Get
        Set
            ' Assigning the same key again raises no change notification, which matters because a
            ' tracked entity may not change its key.
            If (Me._CategoryID <> Value) Then
                Me.ReportPropertyChanging("CategoryID")
                Me._CategoryID = StructuralObject.SetValidValue(Value)
                Me.ReportPropertyChanged("CategoryID")
            End If
        End Set
    End Property
    Private _CategoryID As Long

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CategoryName() As String
        Get
            Return Me._CategoryName
        End Get
        Set
            ' Unlike the key setter, this reports a change even when the new value equals the old,
            ' so an equal assignment can mark the entity Modified.
            Me.ReportPropertyChanging("CategoryName")
            ' false matches IsNullable:=false: assigning Nothing throws a ConstraintException.
            Me._CategoryName = StructuralObject.SetValidValue(Value, false)
            Me.ReportPropertyChanged("CategoryName")
        End Set
    End Property
    Private _CategoryName As String

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set
            Me.ReportPropertyChanging("Description")
            ' true allows Nothing, matching IsNullable:=true on this property.
            Me._Description = StructuralObject.SetValidValue(Value, true)
            Me.ReportPropertyChanged("Description")
        End Set
    End Property
    Private _Description As String

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Picture() As Byte()
        Get
            ' GetValidValue returns a copy of the array, so changing its bytes does not change the
            ' entity; assign a new array to record a change.
            Return StructuralObject.GetValidValue(Me._Picture)
        End Get
        Set
            Me.ReportPropertyChanging("Picture")
            Me._Picture = StructuralObject.SetValidValue(Value, true)
            Me.ReportPropertyChanged("Picture")
        End Set
    End Property
    Private _Picture As Byte()

    #End Region
    #Region "Propiedades de navegación"

    ''' <summary>
    ''' No hay documentación disponible del objeto metadata.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwindEFModel", "FK_Products_1", "Products")>  _
    Public Property Products() As EntityCollection(Of Products)
        Get
            ' Returns the products linked through FK_Products_1; with lazy loading on, it is
            ' filled from the database on first use while attached.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Products)("northwindEFModel.FK_Products_1", "Products")
        End Get
        Set
            ' Assigning Nothing is ignored and leaves the current collection in place.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Products)("northwindEFModel.FK_Products_1", "Products", value)
            End If
        End Set
    End Property

    #End Region

End Class
