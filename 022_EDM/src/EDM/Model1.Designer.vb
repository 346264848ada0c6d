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

End Namespace
