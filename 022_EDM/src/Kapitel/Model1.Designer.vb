Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Data.EntityClient
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Runtime.Serialization


Namespace Kapitel
<Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="MF_Modell", Name:="Kunden")> _
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
Partial Public Class Kunden
    Inherits Global.System.Data.Objects.DataClasses.EntityObject
    '''<summary>
    '''Keine Metadaten dokumentiert.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set
            If (Me._ID <> value) Then
                Me.ReportPropertyChanging("ID")
                Me._ID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("ID")
            End If
        End Set
    End Property
    Private _ID As Integer

    '''<summary>
    '''Keine Metadaten dokumentiert.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property Vorname() As String
        Get
            Return Me._Vorname
        End Get
        Set
            Me.ReportPropertyChanging("Vorname")
            Me._Vorname = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Vorname")
        End Set
    End Property
    Private _Vorname As String

    '''<summary>
    '''Keine Metadaten dokumentiert.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property Nachname() As String
        Get
            Return Me._Nachname
        End Get
        Set
            Me.ReportPropertyChanging("Nachname")
            Me._Nachname = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Nachname")
        End Set
    End Property
    Private _Nachname As String

    '''<summary>
    '''Keine Metadaten dokumentiert.
    '''</summary>
    <EdmComplexPropertyAttribute()> _
    <DataMemberAttribute()> _
    <XmlElementAttribute(IsNullable:=true)> _
    <SoapElementAttribute(IsNullable:=true)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Content)> _
    Public Property Adresse() As AdressType
        Get
            Me._Adresse = Me.GetValidValue(Me._Adresse, "Adresse", false, Me._AdresseInitialized)
            Me._AdresseInitialized = true
            Return Me._Adresse
        End Get
        Set
            Me.ReportPropertyChanging("Adresse")
            Me._Adresse = Me.SetValidValue(Me._Adresse, value, "Adresse")
            Me._AdresseInitialized = true
            Me.ReportPropertyChanged("Adresse")
        End Set
    End Property
    Private _Adresse As AdressType
    Private _AdresseInitialized As Boolean

    '''<summary>
    '''Erstellen Sie ein neues Kunden-Objekt.
    '''</summary>
    '''<param name="id">Anfangswert der ID-Eigenschaft.</param>
    '''<param name="vorname">Anfangswert der Vorname-Eigenschaft.</param>
    '''<param name="nachname">Anfangswert der Nachname-Eigenschaft.</param>
    '''<param name="adresse">Anfangswert der Adresse-Eigenschaft.</param>
    Public Shared Function CreateKunden(ByVal id As Integer, ByVal vorname As String, ByVal nachname As String, ByVal adresse As AdressType) As Kunden
        Dim neuerKunde As New Kunden
        neuerKunde.ID = id
        neuerKunde.Vorname = vorname
        neuerKunde.Nachname = nachname
        neuerKunde.Adresse = StructuralObject.VerifyComplexObjectIsNotNull(adresse, "Adresse")
        Return neuerKunde
    End Function

End Class

<Global.System.Data.Objects.DataClasses.EdmComplexTypeAttribute(NamespaceName:="MF_Modell", Name:="AdressType")> _
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
Partial Public Class AdressType
    Inherits Global.System.Data.Objects.DataClasses.ComplexObject
    '''<summary>
    '''Keine Metadaten dokumentiert.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property Strasse() As String
        Get
            Return Me._Strasse
        End Get
        Set
            Me.ReportPropertyChanging("Strasse")
            Me._Strasse = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Strasse")
        End Set
    End Property
    Private _Strasse As String

    '''<summary>
    '''Keine Metadaten dokumentiert.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property PLZ() As String
        Get
            Return Me._PLZ
        End Get
        Set
            Me.ReportPropertyChanging("PLZ")
            Me._PLZ = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("PLZ")
        End Set
    End Property
    Private _PLZ As String

    '''<summary>
    '''Keine Metadaten dokumentiert.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property Ort() As String
        Get
            Return Me._Ort
        End Get
        Set
            Me.ReportPropertyChanging("Ort")
            Me._Ort = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Ort")
        End Set
    End Property
    Private _Ort As String

    '''<summary>
    '''Erstellen Sie ein neues AdressType-Objekt.
    '''</summary>
    '''<param name="strasse">Anfangswert der Strasse-Eigenschaft.</param>
    '''<param name="pLZ">Anfangswert der PLZ-Eigenschaft.</param>
    '''<param name="ort">Anfangswert der Ort-Eigenschaft.</param>
    Public Shared Function CreateAdressType(ByVal strasse As String, ByVal pLZ As String, ByVal ort As String) As AdressType
        Dim neueAdresse As New AdressType
        neueAdresse.Strasse = strasse
        neueAdresse.PLZ = pLZ
        neueAdresse.Ort = ort
        Return neueAdresse
    End Function

End Class
End Namespace
