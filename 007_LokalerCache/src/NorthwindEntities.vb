' Defines the entity context over the Northwind model and the Categories entity it tracks. The
' context hands out one object set per entity set, created on first access, and its AddTo methods
' queue new entities for insertion on the next SaveChanges. Form1 keeps one instance and binds its
' Products set to a grid. Each Categories property setter brackets the field write with
' change-notification calls so the context's change tracker records the edit. SetValidValue
' applies the nullability declared in each property's attribute before storing.
Option Strict Off
Option Explicit On

Partial Public Class NorthwindEntities
    Inherits Global.System.Data.Objects.ObjectContext
    
    ''' <summary>
    ''' Stays Nothing until the Categories property is first read; the three fields below follow the
    ''' same pattern.
    ''' </summary>
    Private _Categories As Global.System.Data.Objects.ObjectSet(Of Categories)
    
    Private _Customers As Global.System.Data.Objects.ObjectSet(Of Customers)
    
    Private _Orders As Global.System.Data.Objects.ObjectSet(Of Orders)
    
    Private _Products As Global.System.Data.Objects.ObjectSet(Of Products)
    
    ''' <summary>
    ''' Takes its connection from the configuration entry named NorthwindEntities, with
    ''' NorthwindEntities as the default container for set names such as "Products".
    ''' </summary>
    Public Sub New()
        MyBase.New("name=NorthwindEntities", "NorthwindEntities")
        ' Lazy loading lets related entities load on first access without explicit loads; all
        ' three constructors set it the same way before the creation hook.
        Me.ContextOptions.LazyLoadingEnabled = true
        OnContextCreated
    End Sub
    
    ''' <summary>
    ''' Accepts a full connection string or a "name=" reference instead of the fixed configuration
    ''' entry.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
        OnContextCreated
    End Sub
    
    ''' <summary>
    ''' Reuses an existing entity connection; the container name is still NorthwindEntities.
    ''' </summary>
    Public Sub New(ByVal connection As Global.System.Data.EntityClient.EntityConnection)
        MyBase.New(connection, "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
        OnContextCreated
    End Sub
    
    Partial Private Sub OnContextCreated()
    End Sub
    
    Public ReadOnly Property Categories() As Global.System.Data.Objects.ObjectSet(Of Categories)
        Get
            ' Creates the set on first read and returns that same instance afterwards.
            If (Me._Categories Is Nothing) Then
                Me._Categories = MyBase.CreateObjectSet(Of Categories)("Categories")
            End If
            Return Me._Categories
        End Get
    End Property
    
    Public ReadOnly Property Customers() As Global.System.Data.Objects.ObjectSet(Of Customers)
        Get
            If (Me._Customers Is Nothing) Then
                Me._Customers = MyBase.CreateObjectSet(Of Customers)("Customers")
            End If
            Return Me._Customers
        End Get
    End Property
    
    Public ReadOnly Property Orders() As Global.System.Data.Objects.ObjectSet(Of Orders)
        Get
            If (Me._Orders Is Nothing) Then
                Me._Orders = MyBase.CreateObjectSet(Of Orders)("Orders")
            End If
            Return Me._Orders
        End Get
    End Property
    
    Public ReadOnly Property Products() As Global.System.Data.Objects.ObjectSet(Of Products)
        Get
            ' Form1 reads db.Products on every bind, and each read returns this one cached set.
            If (Me._Products Is Nothing) Then
                Me._Products = MyBase.CreateObjectSet(Of Products)("Products")
            End If
            Return Me._Products
        End Get
    End Property
    
    Public Sub AddToCategories(ByVal categories As Categories)
        ' The entity enters the Categories set in Added state; the INSERT happens only on the next
        ' SaveChanges, and the string must match the entity set name.
        MyBase.AddObject("Categories", categories)
    End Sub
    
    Public Sub AddToCustomers(ByVal customers As Customers)
        MyBase.AddObject("Customers", customers)
    End Sub
    
    Public Sub AddToOrders(ByVal orders As Orders)
        MyBase.AddObject("Orders", orders)
    End Sub
    
    Public Sub AddToProducts(ByVal products As Products)
        ' Same as the other AddTo methods: the entity is queued as Added under the "Products" set
        ' until SaveChanges.
        MyBase.AddObject("Products", products)
    End Sub
End Class

'''<summary>
'''There are no comments for Categories in the schema.
'''</summary>
<Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Categories"),  _
 Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=true),  _
 Global.System.Serializable()>  _
Partial Public Class Categories
    Inherits Global.System.Data.Objects.DataClasses.EntityObject
    
    ''' <summary>
    ''' Create a new Categories object.
    ''' </summary>
    ''' <param name="categoryID">Initial value of the CategoryID property.</param>
    ''' <param name="categoryName">Initial value of the CategoryName property.</param>
    Public Shared Function CreateCategories(ByVal categoryID As Integer, ByVal categoryName As String) As Categories
        ' Fills only the two non-nullable properties; the nullable columns stay Nothing until
        ' assigned.
        Dim categories As Categories = New Categories()
        categories.CategoryID = categoryID
        categories.CategoryName = categoryName
        Return categories
    End Function
    
    '''<summary>
    '''There are no comments for Property CategoryID in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CategoryID() As Integer
        Get
            Return Me._CategoryID
        End Get
        Set
            ' Reports only a real change; because this is the entity key, EF rejects changing it
            ' once the entity is attached to a context.
            If (Me._CategoryID <> value) Then
                ' Changing before and Changed after the write let the tracker record old and new
                ' values; without them this entity's edits would not reach SaveChanges.
                Me.ReportPropertyChanging("CategoryID")
                Me._CategoryID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("CategoryID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Key value, 0 on an entity made with New() until assigned.
    ''' </summary>
    Private _CategoryID As Integer
    
    '''<summary>
    '''There are no comments for Property CategoryName in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CategoryName() As String
        Get
            Return Me._CategoryName
        End Get
        Set
            ' Unlike CategoryID there is no equality check, so assigning the same name still
            ' raises the change notifications.
            Me.ReportPropertyChanging("CategoryName")
            ' False marks the column as non-nullable, so assigning Nothing throws instead of
            ' storing it.
            Me._CategoryName = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CategoryName")
        End Set
    End Property
    Private _CategoryName As String
    
    '''<summary>
    '''There are no comments for Property Description in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set
            Me.ReportPropertyChanging("Description")
            ' True accepts Nothing, matching IsNullable:=true in the attribute.
            Me._Description = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Description")
        End Set
    End Property
    Private _Description As String
    
    '''<summary>
    '''There are no comments for Property Picture in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Picture() As Byte()
        Get
            Return Global.System.Data.Objects.DataClasses.StructuralObject.GetValidValue(Me._Picture)
        End Get
        Set
            Me.ReportPropertyChanging("Picture")
            ' Nothing is accepted for the image bytes, with the same notification order around the
            ' write.
            Me._Picture = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Picture")
        End Set
    End Property
    Private _Picture As Byte()
    
    '''<summary>
    '''There are no comments for Property LastEditDate in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property LastEditDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._LastEditDate
        End Get
        Set
            Me.ReportPropertyChanging("LastEditDate")
            ' Nullable dates pass through as given; Nothing stores no date.
            Me._LastEditDate = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("LastEditDate")
        End Set
    End Property
    Private _LastEditDate As Global.System.Nullable(Of Date)
    
    '''<summary>
    '''There are no comments for Property CreationDate in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CreationDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._CreationDate
        End Get
        Set
            Me.ReportPropertyChanging("CreationDate")
            Me._CreationDate = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CreationDate")
        End Set
    End Property
    Private _CreationDate As Global.System.Nullable(Of Date)
    
    '''<summary>
    '''There are no comments for Property C__sysChangeTxBsn in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property C__sysChangeTxBsn() As Global.System.Nullable(Of Long)
        Get
            Return Me._C__sysChangeTxBsn
        End Get
        Set
            Me.ReportPropertyChanging("C__sysChangeTxBsn")
            ' This nullable Long column is exposed as an ordinary writable property, so an
            ' assignment from code is tracked and saved like any other column.
            Me._C__sysChangeTxBsn = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("C__sysChangeTxBsn")
        End Set
    End Property
    Private _C__sysChangeTxBsn As Global.System.Nullable(Of Long)
    
    '''<summary>
    '''There are no comments for Property C__sysInsertTxBsn in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property C__sysInsertTxBsn() As Global.System.Nullable(Of Long)
        Get
            Return Me._C__sysInsertTxBsn
        End Get
        Set
            Me.ReportPropertyChanging("C__sysInsertTxBsn")
            ' Same handling as C__sysChangeTxBsn: nullable Long, notifications on every
            ' assignment.
            Me._C__sysInsertTxBsn = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("C__sysInsertTxBsn")
        End Set
    End Property
    Private _C__sysInsertTxBsn As Global.System.Nullable(Of Long)
    
    '''<summary>
    '''There are no comments for Property C__sysTrackingContext in the schema.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property C__sysTrackingContext() As Global.System.Nullable(Of Global.System.Guid)
        Get
            Return Me._C__sysTrackingContext
        End Get
        Set
            Me.ReportPropertyChanging("C__sysTrackingContext")
            ' Nullable Guid column; the write is bracketed by the same change notifications.
            Me._C__sysTrackingContext = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("C__sysTrackingContext")
        End Set
    End Property
    ''' <summary>
    ''' Nothing until a value is loaded from the store or assigned.
    ''' </summary>
    Private _C__sysTrackingContext As Global.System.Nullable(Of Global.System.Guid)
    
End Class
