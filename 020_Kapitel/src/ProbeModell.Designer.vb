Imports System.Data.EntityClient, System.Linq
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization

Public Class ProbeModell
    Inherits System.Data.Objects.ObjectContext

    Private _KundenMenge As ObjectSet(Of Kunden)

    Public Sub New()
        MyBase.New("name=ProbeModell", "ProbeModell")
        ContextOptions.LazyLoadingEnabled = True
    End Sub

    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "ProbeModell")
        ContextOptions.LazyLoadingEnabled = True
    End Sub

    Public Sub New(ByVal connection As EntityConnection)
        MyBase.New(connection, "ProbeModell")
        ContextOptions.LazyLoadingEnabled = True
    End Sub

    Public ReadOnly Property KundenMenge() As ObjectSet(Of Kunden)
        Get
            If (_KundenMenge Is Nothing) Then
                _KundenMenge = MyBase.CreateObjectSet(Of Kunden)("KundenMenge")
            End If
            Return _KundenMenge
        End Get
    End Property

    Public Sub AddToKundenMenge(ByVal kunden As Kunden)
        MyBase.AddObject("KundenMenge", kunden)
    End Sub

End Class
<Serializable()> _
<System.Runtime.Serialization.DataContractAttribute(IsReference:=True)> _
<EdmEntityType(NamespaceName:="MF_Modell", Name:="Kunden")> _
Public Class Kunden
    Inherits EntityObject

    Private _ID As Integer
    Private _Vorname As String
    Private _Nachname As String
    Private _Adresse As AdressType
    Private _AdresseInitialized As Boolean

    Public Shared Function CreateKunden(ByVal id As Integer, ByVal vorname As String, ByVal nachname As String, ByVal adresse As AdressType) As Kunden
        Dim kundenObjekt As Kunden = New Kunden()
        kundenObjekt.ID = id
        kundenObjekt.Vorname = vorname
        kundenObjekt.Nachname = nachname
        kundenObjekt.Adresse = StructuralObject.VerifyComplexObjectIsNotNull(adresse, "Adresse")
        Return kundenObjekt
    End Function

    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            If (_ID <> value) Then
                ReportPropertyChanging("ID")
                _ID = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("ID")
            End If
        End Set
    End Property

    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Vorname() As String
        Get
            Return _Vorname
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Vorname")
            _Vorname = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("Vorname")
        End Set
    End Property

    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Nachname() As String
        Get
            Return _Nachname
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Nachname")
            _Nachname = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("Nachname")
        End Set
    End Property

    <EdmComplexProperty(), _
     DataMemberAttribute(), _
     System.Xml.Serialization.SoapElement(IsNullable:=True), _
       System.Xml.Serialization.XmlElement(IsNullable:=True), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public Property Adresse() As AdressType
        Get
            _Adresse = GetValidValue(Of AdressType)(_Adresse, "Adresse", False, _AdresseInitialized)
            _AdresseInitialized = True
            Return _Adresse
        End Get
        Set(ByVal value As AdressType)
            ReportPropertyChanging("Adresse")
            _Adresse = SetValidValue(Of AdressType)(_Adresse, value, "Adresse")
            _AdresseInitialized = True
            ReportPropertyChanged("Adresse")
        End Set
    End Property

End Class
<Serializable()> _
<EdmComplexType(NamespaceName:="MF_Modell", Name:="AdressType")> _
<System.Runtime.Serialization.DataContractAttribute(IsReference:=True)> _
Public Class AdressType
    Inherits ComplexObject

    Private _Strasse As String
    Private _PLZ As String
    Private _Ort As String

    Public Shared Function CreateAdressType(ByVal strasse As String, ByVal pLZ As String, ByVal ort As String) As AdressType
        Dim adressObjekt As AdressType = New AdressType()
        adressObjekt.Strasse = strasse
        adressObjekt.PLZ = pLZ
        adressObjekt.Ort = ort
        Return adressObjekt
    End Function

    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Strasse() As String
        Get
            Return _Strasse
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Strasse")
            _Strasse = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("Strasse")
        End Set
    End Property

    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property PLZ() As String
        Get
            Return _PLZ
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("PLZ")
            _PLZ = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("PLZ")
        End Set
    End Property

    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Ort() As String
        Get
            Return _Ort
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Ort")
            _Ort = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("Ort")
        End Set
    End Property

End Class
