Namespace EDM

Public Class NorthwindEntities
    Inherits Global.System.Data.Objects.ObjectContext

    Public Sub New()
        MyBase.New("name=NorthwindEntities", "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
    End Sub

    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
    End Sub

    Public Sub New(ByVal connection As Global.System.Data.EntityClient.EntityConnection)
        MyBase.New(connection, "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
    End Sub


    Private _Categories As Global.System.Data.Objects.ObjectSet(Of Categories)
    Public ReadOnly Property Categories As Global.System.Data.Objects.ObjectSet(Of Categories)
        Get
            If (Me._Categories Is Nothing) Then
                Me._Categories = MyBase.CreateObjectSet(Of Categories)("Categories")
            End If
            Return Me._Categories
        End Get
    End Property

    Private _Customers As Global.System.Data.Objects.ObjectSet(Of Customers)
    Public ReadOnly Property Customers As Global.System.Data.Objects.ObjectSet(Of Customers)
        Get
            If (Me._Customers Is Nothing) Then
                Me._Customers = MyBase.CreateObjectSet(Of Customers)("Customers")
            End If
            Return Me._Customers
        End Get
    End Property

    Private _Employees As Global.System.Data.Objects.ObjectSet(Of Employees)
    Public ReadOnly Property Employees As Global.System.Data.Objects.ObjectSet(Of Employees)
        Get
            If (Me._Employees Is Nothing) Then
                Me._Employees = MyBase.CreateObjectSet(Of Employees)("Employees")
            End If
            Return Me._Employees
        End Get
    End Property

    Private _Order_Details As Global.System.Data.Objects.ObjectSet(Of Order_Details)
    Public ReadOnly Property Order_Details As Global.System.Data.Objects.ObjectSet(Of Order_Details)
        Get
            If (Me._Order_Details Is Nothing) Then
                Me._Order_Details = MyBase.CreateObjectSet(Of Order_Details)("Order_Details")
            End If
            Return Me._Order_Details
        End Get
    End Property

    Private _Orders As Global.System.Data.Objects.ObjectSet(Of Orders)
    Public ReadOnly Property Orders As Global.System.Data.Objects.ObjectSet(Of Orders)
        Get
            If (Me._Orders Is Nothing) Then
                Me._Orders = MyBase.CreateObjectSet(Of Orders)("Orders")
            End If
            Return Me._Orders
        End Get
    End Property

    Private _Products As Global.System.Data.Objects.ObjectSet(Of Products)
    Public ReadOnly Property Products As Global.System.Data.Objects.ObjectSet(Of Products)
        Get
            If (Me._Products Is Nothing) Then
                Me._Products = MyBase.CreateObjectSet(Of Products)("Products")
            End If
            Return Me._Products
        End Get
    End Property

    Private _Shippers As Global.System.Data.Objects.ObjectSet(Of Shippers)
    Public ReadOnly Property Shippers As Global.System.Data.Objects.ObjectSet(Of Shippers)
        Get
            If (Me._Shippers Is Nothing) Then
                Me._Shippers = MyBase.CreateObjectSet(Of Shippers)("Shippers")
            End If
            Return Me._Shippers
        End Get
    End Property

    Private _Suppliers As Global.System.Data.Objects.ObjectSet(Of Suppliers)
    Public ReadOnly Property Suppliers As Global.System.Data.Objects.ObjectSet(Of Suppliers)
        Get
            If (Me._Suppliers Is Nothing) Then
                Me._Suppliers = MyBase.CreateObjectSet(Of Suppliers)("Suppliers")
            End If
            Return Me._Suppliers
        End Get
    End Property

    Public Sub AddToCategories(ByVal categories As Categories)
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


End Class

'''<summary>
'''There are no comments for Categories in the schema.
'''</summary>
<Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Categories"),
 Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=True)>
<Global.System.Serializable>
Public Class Categories
    Inherits Global.System.Data.Objects.DataClasses.EntityObject
    '''<summary>
    '''Create a new Categories object.
    '''</summary>
    Public Shared Function CreateCategories(ByVal category_ID As Global.System.Int32, ByVal category_Name As Global.System.String) As Categories
        Dim categories As New Categories()
        categories.Category_ID = category_ID
        categories.Category_Name = category_Name
        Return categories
    End Function


    Private _Category_ID As Integer
    '''<summary>
    '''There are no comments for Category_ID in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Category_ID() As Integer
        Get
            Return Me._Category_ID
        End Get
        Set(ByVal value As Integer)
            If (Me._Category_ID <> value) Then
                Me.ReportPropertyChanging("Category_ID")
                Me._Category_ID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("Category_ID")
            End If
        End Set
    End Property


    Private _Category_Name As String
    '''<summary>
    '''There are no comments for Category_Name in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Category_Name() As String
        Get
            Return Me._Category_Name
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Category_Name")
            Me._Category_Name = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("Category_Name")
        End Set
    End Property


    Private _Description As String
    '''<summary>
    '''There are no comments for Description in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Description")
            Me._Description = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Description")
        End Set
    End Property


    Private _Picture As Byte()
    '''<summary>
    '''There are no comments for Picture in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Picture() As Byte()
        Get
            Return Global.System.Data.Objects.DataClasses.StructuralObject.GetValidValue(Me._Picture)
        End Get
        Set(ByVal value As Byte())
            Me.ReportPropertyChanging("Picture")
            Me._Picture = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Picture")
        End Set
    End Property


    '''<summary>
    '''There are no comments for Products in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Products_FK01", "Products"),
     Global.System.Runtime.Serialization.DataMemberAttribute(),
     Global.System.Xml.Serialization.XmlIgnoreAttribute(),
     Global.System.Xml.Serialization.SoapIgnoreAttribute()>
    Public Property Products() As Global.System.Data.Objects.DataClasses.EntityCollection(Of Products)
        Get
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Products)("NorthwindModel.Products_FK01", "Products")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityCollection(Of Products))
            If (Not value Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Products)("NorthwindModel.Products_FK01", "Products", value)
            End If
        End Set
    End Property

End Class

'''<summary>
'''There are no comments for Customers in the schema.
'''</summary>
<Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Customers"),
 Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=True)>
<Global.System.Serializable>
Public Class Customers
    Inherits Global.System.Data.Objects.DataClasses.EntityObject
    '''<summary>
    '''Create a new Customers object.
    '''</summary>
    '''<param name="customer_ID">Initial value of the Customer_ID property.</param>
    '''<param name="company_Name">Initial value of the Company_Name property.</param>
    Public Shared Function CreateCustomers(ByVal customer_ID As Global.System.String, ByVal company_Name As Global.System.String) As Customers
        Dim customers As New Customers()
        customers.Customer_ID = customer_ID
        customers.Company_Name = company_Name
        Return customers
    End Function


    Private _Customer_ID As String
    '''<summary>
    '''There are no comments for Customer_ID in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Customer_ID() As String
        Get
            Return Me._Customer_ID
        End Get
        Set(ByVal value As String)
            If (Me._Customer_ID <> value) Then
                Me.ReportPropertyChanging("Customer_ID")
                Me._Customer_ID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, False)
                Me.ReportPropertyChanged("Customer_ID")
            End If
        End Set
    End Property


    Private _Company_Name As String
    '''<summary>
    '''There are no comments for Company_Name in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Company_Name() As String
        Get
            Return Me._Company_Name
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Company_Name")
            Me._Company_Name = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("Company_Name")
        End Set
    End Property


    Private _Contact_Name As String
    '''<summary>
    '''There are no comments for Contact_Name in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Contact_Name() As String
        Get
            Return Me._Contact_Name
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Contact_Name")
            Me._Contact_Name = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Contact_Name")
        End Set
    End Property


    Private _Contact_Title As String
    '''<summary>
    '''There are no comments for Contact_Title in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Contact_Title() As String
        Get
            Return Me._Contact_Title
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Contact_Title")
            Me._Contact_Title = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Contact_Title")
        End Set
    End Property


    Private _Address As String
    '''<summary>
    '''There are no comments for Address in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Address() As String
        Get
            Return Me._Address
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Address")
            Me._Address = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Address")
        End Set
    End Property


    Private _City As String
    '''<summary>
    '''There are no comments for City in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property City() As String
        Get
            Return Me._City
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("City")
            Me._City = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("City")
        End Set
    End Property


    Private _Region As String
    '''<summary>
    '''There are no comments for Region in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Region() As String
        Get
            Return Me._Region
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Region")
            Me._Region = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Region")
        End Set
    End Property


    Private _Postal_Code As String
    '''<summary>
    '''There are no comments for Postal_Code in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Postal_Code() As String
        Get
            Return Me._Postal_Code
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Postal_Code")
            Me._Postal_Code = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Postal_Code")
        End Set
    End Property


    Private _Country As String
    '''<summary>
    '''There are no comments for Country in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Country() As String
        Get
            Return Me._Country
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Country")
            Me._Country = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Country")
        End Set
    End Property


    Private _Phone As String
    '''<summary>
    '''There are no comments for Phone in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Phone() As String
        Get
            Return Me._Phone
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Phone")
            Me._Phone = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Phone")
        End Set
    End Property


    Private _Fax As String
    '''<summary>
    '''There are no comments for Fax in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Fax() As String
        Get
            Return Me._Fax
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Fax")
            Me._Fax = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Fax")
        End Set
    End Property


    '''<summary>
    '''There are no comments for Orders in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Orders_FK00", "Orders"),
     Global.System.Xml.Serialization.XmlIgnoreAttribute(),
     Global.System.Runtime.Serialization.DataMemberAttribute(),
     Global.System.Xml.Serialization.SoapIgnoreAttribute()>
    Public Property Orders() As Global.System.Data.Objects.DataClasses.EntityCollection(Of Orders)
        Get
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Orders)("NorthwindModel.Orders_FK00", "Orders")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityCollection(Of Orders))
            If (Not value Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Orders)("NorthwindModel.Orders_FK00", "Orders", value)
            End If
        End Set
    End Property

End Class

'''<summary>
'''There are no comments for Employees in the schema.
'''</summary>
<Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Employees"),
 Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=True)>
<Global.System.Serializable>
Public Class Employees
    Inherits Global.System.Data.Objects.DataClasses.EntityObject
    '''<summary>
    '''Create a new Employees object.
    '''</summary>
    '''<param name="employee_ID">Initial value of the Employee_ID property.</param>
    '''<param name="last_Name">Initial value of the Last_Name property.</param>
    '''<param name="first_Name">Initial value of the First_Name property.</param>
    Public Shared Function CreateEmployees(ByVal employee_ID As Global.System.Int32, ByVal last_Name As Global.System.String, ByVal first_Name As Global.System.String) As Employees
        Dim employees As New Employees()
        employees.Employee_ID = employee_ID
        employees.Last_Name = last_Name
        employees.First_Name = first_Name
        Return employees
    End Function


    Private _Employee_ID As Integer
    '''<summary>
    '''There are no comments for Employee_ID in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Employee_ID() As Integer
        Get
            Return Me._Employee_ID
        End Get
        Set(ByVal value As Integer)
            If (Me._Employee_ID <> value) Then
                Me.ReportPropertyChanging("Employee_ID")
                Me._Employee_ID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("Employee_ID")
            End If
        End Set
    End Property


    Private _Last_Name As String
    '''<summary>
    '''There are no comments for Last_Name in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Last_Name() As String
        Get
            Return Me._Last_Name
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Last_Name")
            Me._Last_Name = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("Last_Name")
        End Set
    End Property


    Private _First_Name As String
    '''<summary>
    '''There are no comments for First_Name in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property First_Name() As String
        Get
            Return Me._First_Name
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("First_Name")
            Me._First_Name = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("First_Name")
        End Set
    End Property


    Private _Title As String
    '''<summary>
    '''There are no comments for Title in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Title() As String
        Get
            Return Me._Title
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Title")
            Me._Title = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Title")
        End Set
    End Property


    Private _Birth_Date As Global.System.Nullable(Of Global.System.DateTime)
    '''<summary>
    '''There are no comments for Birth_Date in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Birth_Date() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._Birth_Date
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.DateTime))
            Me.ReportPropertyChanging("Birth_Date")
            Me._Birth_Date = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Birth_Date")
        End Set
    End Property


    Private _Hire_Date As Global.System.Nullable(Of Global.System.DateTime)
    '''<summary>
    '''There are no comments for Hire_Date in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Hire_Date() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._Hire_Date
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.DateTime))
            Me.ReportPropertyChanging("Hire_Date")
            Me._Hire_Date = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Hire_Date")
        End Set
    End Property


    Private _Address As String
    '''<summary>
    '''There are no comments for Address in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Address() As String
        Get
            Return Me._Address
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Address")
            Me._Address = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Address")
        End Set
    End Property


    Private _City As String
    '''<summary>
    '''There are no comments for City in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property City() As String
        Get
            Return Me._City
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("City")
            Me._City = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("City")
        End Set
    End Property


    Private _Region As String
    '''<summary>
    '''There are no comments for Region in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Region() As String
        Get
            Return Me._Region
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Region")
            Me._Region = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Region")
        End Set
    End Property


    Private _Postal_Code As String
    '''<summary>
    '''There are no comments for Postal_Code in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Postal_Code() As String
        Get
            Return Me._Postal_Code
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Postal_Code")
            Me._Postal_Code = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Postal_Code")
        End Set
    End Property


    Private _Country As String
    '''<summary>
    '''There are no comments for Country in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Country() As String
        Get
            Return Me._Country
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Country")
            Me._Country = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Country")
        End Set
    End Property


    Private _Home_Phone As String
    '''<summary>
    '''There are no comments for Home_Phone in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Home_Phone() As String
        Get
            Return Me._Home_Phone
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Home_Phone")
            Me._Home_Phone = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Home_Phone")
        End Set
    End Property


    Private _Extension As String
    '''<summary>
    '''There are no comments for Extension in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Extension() As String
        Get
            Return Me._Extension
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Extension")
            Me._Extension = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Extension")
        End Set
    End Property


    Private _Photo As Byte()
    '''<summary>
    '''There are no comments for Photo in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Photo() As Byte()
        Get
            Return Global.System.Data.Objects.DataClasses.StructuralObject.GetValidValue(Me._Photo)
        End Get
        Set(ByVal value As Byte())
            Me.ReportPropertyChanging("Photo")
            Me._Photo = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Photo")
        End Set
    End Property


    Private _Notes As String
    '''<summary>
    '''There are no comments for Notes in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Notes() As String
        Get
            Return Me._Notes
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Notes")
            Me._Notes = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Notes")
        End Set
    End Property


    Private _Reports_To As Global.System.Nullable(Of Integer)
    '''<summary>
    '''There are no comments for Reports_To in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
     Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Reports_To() As Global.System.Nullable(Of Integer)
        Get
            Return Me._Reports_To
        End Get
        Set(ByVal value As Global.System.Nullable(Of Integer))
            Me.ReportPropertyChanging("Reports_To")
            Me._Reports_To = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Reports_To")
        End Set
    End Property


    '''<summary>
    '''There are no comments for Orders in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Orders_FK02", "Orders"),
     Global.System.Xml.Serialization.XmlIgnoreAttribute(),
     Global.System.Runtime.Serialization.DataMemberAttribute(),
     Global.System.Xml.Serialization.SoapIgnoreAttribute()>
    Public Property Orders() As Global.System.Data.Objects.DataClasses.EntityCollection(Of Orders)
        Get
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Orders)("NorthwindModel.Orders_FK02", "Orders")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityCollection(Of Orders))
            If (Not value Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Orders)("NorthwindModel.Orders_FK02", "Orders", value)
            End If
        End Set
    End Property

End Class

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

<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Shippers"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Partial Public Class Shippers
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    ''' Create a new Shippers object.
    '''</summary>
    '''<param name="shipper_ID">Initial value of the Shipper_ID property.</param>
    '''<param name="company_Name">Initial value of the Company_Name property.</param>
    Public Shared Function [CreateShippers](ByVal shipper_ID As Integer, ByVal company_Name As String) As Shippers
        Dim newShipper As New Shippers()
        newShipper.Shipper_ID = shipper_ID
        newShipper.Company_Name = company_Name
        Return newShipper
    End Function

    #End Region

    #Region "Primitive Properties"
    
    <EdmScalarProperty(EntityKeyProperty:=true, IsNullable:=false)>  _
    <DataMemberAttribute()>  _
    Public Property [Shipper_ID]() As Integer
        Get
            Return Me._Shipper_ID
        End Get
        Set
            If (Me._Shipper_ID <> value) Then
                Me.ReportPropertyChanging("Shipper_ID")
                Me._Shipper_ID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("Shipper_ID")
            End If
        End Set
    End Property
    Private _Shipper_ID As Integer
    
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=false)>  _
    <DataMemberAttribute()>  _
    Public Property [Company_Name]() As String
        Get
            Return Me._Company_Name
        End Get
        Set
            Me.ReportPropertyChanging("Company_Name")
            Me._Company_Name = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Company_Name")
        End Set
    End Property
    Private _Company_Name As String

    #End Region

    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute()>  _
    <SoapIgnoreAttribute()>  _
    <DataMemberAttribute()>  _
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Orders_FK01", "Orders")>  _
    Public Property [Orders]() As EntityCollection(Of Orders)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Orders)("NorthwindModel.Orders_FK01", "Orders")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Orders)("NorthwindModel.Orders_FK01", "Orders", value)
            End If
        End Set
    End Property

    #End Region

End Class

<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Suppliers"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Partial Public Class Suppliers
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    ''' Create a new Suppliers object.
    '''</summary>
    '''<param name="supplier_ID">Initial value of the Supplier_ID property.</param>
    '''<param name="company_Name">Initial value of the Company_Name property.</param>
    Public Shared Function [CreateSuppliers](ByVal supplier_ID As Integer, ByVal company_Name As String) As Suppliers
        Dim newSupplier As New Suppliers()
        newSupplier.Supplier_ID = supplier_ID
        newSupplier.Company_Name = company_Name
        Return newSupplier
    End Function

    #End Region

    #Region "Primitive Properties"
    
    <EdmScalarProperty(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMember()>  _
    Public Property [Supplier_ID]() As Integer
        Get
            Return Me._Supplier_ID
        End Get
        Set
            If (Me._Supplier_ID <> value) Then
                Me.ReportPropertyChanging("Supplier_ID")
                Me._Supplier_ID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("Supplier_ID")
            End If
        End Set
    End Property
    Private _Supplier_ID As Integer
    
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=false), _
     DataMember()>  _
    Public Property [Company_Name]() As String
        Get
            Return Me._Company_Name
        End Get
        Set
            Me.ReportPropertyChanging("Company_Name")
            Me._Company_Name = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Company_Name")
        End Set
    End Property
    Private _Company_Name As String
    
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()>  _
    Public Property [Contact_Name]() As String
        Get
            Return Me._Contact_Name
        End Get
        Set
            Me.ReportPropertyChanging("Contact_Name")
            Me._Contact_Name = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Contact_Name")
        End Set
    End Property
    Private _Contact_Name As String
    
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()>  _
    Public Property [Contact_Title]() As String
        Get
            Return Me._Contact_Title
        End Get
        Set
            Me.ReportPropertyChanging("Contact_Title")
            Me._Contact_Title = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Contact_Title")
        End Set
    End Property
    Private _Contact_Title As String
    
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()>  _
    Public Property [Address]() As String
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
    
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()>  _
    Public Property [City]() As String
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
    
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()>  _
    Public Property [Region]() As String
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
    
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()>  _
    Public Property [Postal_Code]() As String
        Get
            Return Me._Postal_Code
        End Get
        Set
            Me.ReportPropertyChanging("Postal_Code")
            Me._Postal_Code = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Postal_Code")
        End Set
    End Property
    Private _Postal_Code As String
    
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()>  _
    Public Property [Country]() As String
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
    
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()>  _
    Public Property [Phone]() As String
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
    
    <EdmScalarProperty(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()>   _
    Public Property [Fax]() As String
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

    #End Region

    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute()>  _
    <SoapIgnoreAttribute()>  _
    <DataMemberAttribute()>  _
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "Products_FK00", "Products")>  _
    Public Property [Products]() As EntityCollection(Of Products)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Products)("NorthwindModel.Products_FK00", "Products")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Products)("NorthwindModel.Products_FK00", "Products", value)
            End If
        End Set
    End Property

    #End Region

End Class

End Namespace
