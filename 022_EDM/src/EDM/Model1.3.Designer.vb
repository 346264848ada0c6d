Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

Namespace EDM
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
