Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

'''<summary>
'''Fahrzeuge
'''</summary>
<Serializable(),  _
 DataContract(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="VereinDBModel", Name:="Fahrzeuge")>  _
Partial Public Class Fahrzeuge
    Inherits EntityObject

    #Region "Factory-Methode"

    '''<summary>
    '''Erstellen Sie ein neues Fahrzeuge-Objekt.
    '''</summary>
    '''<param name="id">Anfangswert der Id-Eigenschaft.</param>
    '''<param name="fahrzeugtyp">Anfangswert der Fahrzeugtyp-Eigenschaft.</param>
    Public Shared Function CreateFahrzeuge(ByVal id As Integer, ByVal fahrzeugtyp As Integer) As Fahrzeuge
        Dim mFahrzeuge As Fahrzeuge = New Fahrzeuge()
        mFahrzeuge.Id = id
        mFahrzeuge.Fahrzeugtyp = fahrzeugtyp
        Return mFahrzeuge
    End Function

    #End Region

    #Region "Eigenschaften"
    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            If (_Id <> value) Then
                ReportPropertyChanging("Id")
                _Id = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("Id")
            End If
        End Set
    End Property
    Private _Id As Integer

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  
    Public Property Fahrzeugtyp() As Integer
        Get
            Return _Fahrzeugtyp
        End Get
        Set(ByVal value As Integer)
            ReportPropertyChanging("Fahrzeugtyp")
            _Fahrzeugtyp = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Fahrzeugtyp")
        End Set
    End Property
    Private _Fahrzeugtyp As Integer

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  
    Public Property Bezeichnung() As String
        Get
            Return _Bezeichnung
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Bezeichnung")
            _Bezeichnung = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("Bezeichnung")
        End Set
    End Property
    Private _Bezeichnung As String

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  
    Public Property Sitzplätze() As System.Nullable(Of Integer)
        Get
            Return _Sitzplätze
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            ReportPropertyChanging("Sitzplätze")
            _Sitzplätze = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Sitzplätze")
        End Set
    End Property
    Private _Sitzplätze As System.Nullable(Of Integer)

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  
    Public Property Maximalgewicht() As System.Nullable(Of Integer)
        Get
            Return _Maximalgewicht
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            ReportPropertyChanging("Maximalgewicht")
            _Maximalgewicht = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Maximalgewicht")
        End Set
    End Property
    Private _Maximalgewicht As System.Nullable(Of Integer)

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  
    Public Property Zuglast() As System.Nullable(Of Integer)
        Get
            Return _Zuglast
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            ReportPropertyChanging("Zuglast")
            _Zuglast = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Zuglast")
        End Set
    End Property
    Private _Zuglast As System.Nullable(Of Integer)

    #End Region

End Class

'''<summary>
'''Mitglieder
'''</summary>
<Serializable(),  _
 DataContract(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="VereinDBModel", Name:="Mitglieder")>  _
Partial Public Class Mitglieder
    Inherits EntityObject

    #Region "Factory-Methode"

    '''<summary>
    '''Erstellen Sie ein neues Mitglieder-Objekt.
    '''</summary>
    '''<param name="id">Anfangswert der Id-Eigenschaft.</param>
    '''<param name="vorname">Anfangswert der Vorname-Eigenschaft.</param>
    '''<param name="nachname">Anfangswert der Nachname-Eigenschaft.</param>
    Public Shared Function CreateMitglieder(ByVal id As Integer, ByVal vorname As String, ByVal nachname As String) As Mitglieder
        Dim mMitglieder As Mitglieder = New Mitglieder()
        mMitglieder.Id = id
        mMitglieder.Vorname = vorname
        mMitglieder.Nachname = nachname
        Return mMitglieder
    End Function

    #End Region

    #Region "Eigenschaften"
    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            If (_Id <> value) Then
                ReportPropertyChanging("Id")
                _Id = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("Id")
            End If
        End Set
    End Property
    Private _Id As Integer

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  
    Public Property Vorname() As String
        Get
            Return _Vorname
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Vorname")
            _Vorname = StructuralObject.SetValidValue(value, false)
            ReportPropertyChanged("Vorname")
        End Set
    End Property
    Private _Vorname As String

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  
    Public Property Nachname() As String
        Get
            Return _Nachname
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Nachname")
            _Nachname = StructuralObject.SetValidValue(value, false)
            ReportPropertyChanged("Nachname")
        End Set
    End Property
    Private _Nachname As String

    #End Region

    #Region "Navigationseigenschaften"
    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		        
    <DataMember(),  
     XmlIgnore(),  
     SoapIgnore(),  
     EdmRelationshipNavigationPropertyAttribute("VereinDBModel", "FK_Vereine_Mitglieder", "Vereine")>  
    Public Property Vereine() As EntityCollection(Of Vereine)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Vereine)("VereinDBModel.FK_Vereine_Mitglieder", "Vereine")
        End Get
        Set(ByVal value As EntityCollection(Of Vereine))
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Vereine)("VereinDBModel.FK_Vereine_Mitglieder", "Vereine", value)
            End If
        End Set
    End Property

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		        
    <DataMember(),  
     XmlIgnore(),  
     SoapIgnore(),  
     EdmRelationshipNavigationPropertyAttribute("VereinDBModel", "Mitgliedsliste", "Vereine")>  
    Public Property Vereine1() As EntityCollection(Of Vereine)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Vereine)("VereinDBModel.Mitgliedsliste", "Vereine")
        End Get
        Set(ByVal value As EntityCollection(Of Vereine))
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Vereine)("VereinDBModel.Mitgliedsliste", "Vereine", value)
            End If
        End Set
    End Property

    #End Region

End Class

'''<summary>
'''sysdiagrams
'''</summary>
<Serializable(),  _
 DataContract(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="VereinDBModel", Name:="sysdiagrams")>  _
Partial Public Class sysdiagrams
    Inherits EntityObject

    #Region "Factory-Methode"

    '''<summary>
    '''Erstellen Sie ein neues sysdiagrams-Objekt.
    '''</summary>
    '''<param name="name">Anfangswert der name-Eigenschaft.</param>
    '''<param name="principal_id">Anfangswert der principal_id-Eigenschaft.</param>
    '''<param name="diagram_id">Anfangswert der diagram_id-Eigenschaft.</param>
    Public Shared Function Createsysdiagrams(ByVal name As String, ByVal principal_id As Integer, ByVal diagram_id As Integer) As sysdiagrams
        Dim msysdiagrams As sysdiagrams = New sysdiagrams()
        msysdiagrams.name = name
        msysdiagrams.principal_id = principal_id
        msysdiagrams.diagram_id = diagram_id
        Return msysdiagrams
    End Function

    #End Region

    #Region "Eigenschaften"
    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  
    Public Property name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("name")
            _name = StructuralObject.SetValidValue(value, false)
            ReportPropertyChanged("name")
        End Set
    End Property
    Private _name As String

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  
    Public Property principal_id() As Integer
        Get
            Return _principal_id
        End Get
        Set(ByVal value As Integer)
            ReportPropertyChanging("principal_id")
            _principal_id = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("principal_id")
        End Set
    End Property
    Private _principal_id As Integer

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  
    Public Property diagram_id() As Integer
        Get
            Return _diagram_id
        End Get
        Set(ByVal value As Integer)
            If (_diagram_id <> value) Then
                ReportPropertyChanging("diagram_id")
                _diagram_id = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("diagram_id")
            End If
        End Set
    End Property
    Private _diagram_id As Integer

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  
    Public Property version() As System.Nullable(Of Integer)
        Get
            Return _version
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            ReportPropertyChanging("version")
            _version = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("version")
        End Set
    End Property
    Private _version As System.Nullable(Of Integer)

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  
    Public Property definition() As Byte()
        Get
            Return StructuralObject.GetValidValue(_definition)
        End Get
        Set(ByVal value As Byte())
            ReportPropertyChanging("definition")
            _definition = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("definition")
        End Set
    End Property
    Private _definition As Byte()

    #End Region

End Class

'''<summary>
'''TestTabelle
'''</summary>
<Serializable(),  _
 DataContract(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="VereinDBModel", Name:="TestTabelle")>  _
Partial Public Class TestTabelle
    Inherits EntityObject

    #Region "Factory-Methode"

    '''<summary>
    '''Erstellen Sie ein neues TestTabelle-Objekt.
    '''</summary>
    '''<param name="id">Anfangswert der Id-Eigenschaft.</param>
    Public Shared Function CreateTestTabelle(ByVal id As Integer) As TestTabelle
        Dim mTestTabelle As TestTabelle = New TestTabelle()
        mTestTabelle.Id = id
        Return mTestTabelle
    End Function

    #End Region

    #Region "Eigenschaften"
    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            If (_Id <> value) Then
                ReportPropertyChanging("Id")
                _Id = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("Id")
            End If
        End Set
    End Property
    Private _Id As Integer

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  
    Public Property Testspalte() As String
        Get
            Return _Testspalte
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Testspalte")
            _Testspalte = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("Testspalte")
        End Set
    End Property
    Private _Testspalte As String

    #End Region

End Class

'''<summary>
'''Vereine
'''</summary>
<Serializable(),  _
 DataContract(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="VereinDBModel", Name:="Vereine")>  _
Partial Public Class Vereine
    Inherits EntityObject

    #Region "Factory-Methode"

    '''<summary>
    '''Erstellen Sie ein neues Vereine-Objekt.
    '''</summary>
    '''<param name="id">Anfangswert der Id-Eigenschaft.</param>
    '''<param name="vorsitzender">Anfangswert der Vorsitzender-Eigenschaft.</param>
    Public Shared Function CreateVereine(ByVal id As Integer, ByVal vorsitzender As Integer) As Vereine
        Dim mVereine As Vereine = New Vereine()
        mVereine.Id = id
        mVereine.Vorsitzender = vorsitzender
        Return mVereine
    End Function

    #End Region

    #Region "Eigenschaften"
    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            If (_Id <> value) Then
                ReportPropertyChanging("Id")
                _Id = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("Id")
            End If
        End Set
    End Property
    Private _Id As Integer

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Name")
            _Name = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("Name")
        End Set
    End Property
    Private _Name As String

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  
    Public Property Strasse() As String
        Get
            Return _Strasse
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Strasse")
            _Strasse = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("Strasse")
        End Set
    End Property
    Private _Strasse As String

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  
    Public Property PLZ() As String
        Get
            Return _PLZ
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("PLZ")
            _PLZ = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("PLZ")
        End Set
    End Property
    Private _PLZ As String

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)>  
    Public Property Ort() As String
        Get
            Return _Ort
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Ort")
            _Ort = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("Ort")
        End Set
    End Property
    Private _Ort As String

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		         
    <DataMember(),  
     EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>  
    Public Property Vorsitzender() As Integer
        Get
            Return _Vorsitzender
        End Get
        Set(ByVal value As Integer)
            ReportPropertyChanging("Vorsitzender")
            _Vorsitzender = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Vorsitzender")
        End Set
    End Property
    Private _Vorsitzender As Integer

    #End Region

    #Region "Navigationseigenschaften"
    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		        
    <XmlIgnore(),  
     SoapIgnore(),  
     EdmRelationshipNavigationPropertyAttribute("VereinDBModel", "FK_Vereine_Mitglieder", "Mitglieder"),  
     DataMember()>  
    Public Property Mitglieder() As Mitglieder
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Mitglieder)("VereinDBModel.FK_Vereine_Mitglieder", "Mitglieder").Value
        End Get
        Set(ByVal value As Mitglieder)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Mitglieder)("VereinDBModel.FK_Vereine_Mitglieder", "Mitglieder").Value = value
        End Set
    End Property

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		        
    <Browsable(false),  
     DataMember()>  
    Public Property MitgliederReference() As EntityReference(Of Mitglieder)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Mitglieder)("VereinDBModel.FK_Vereine_Mitglieder", "Mitglieder")
        End Get
        Set(ByVal value As EntityReference(Of Mitglieder))
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Mitglieder)("VereinDBModel.FK_Vereine_Mitglieder", "Mitglieder", value)
            End If
        End Set
    End Property

    '''<summary>
'''Keine Dokumentation verfügbar.
'''</summary> 		        
    <XmlIgnore(),  
     SoapIgnore(),  
     EdmRelationshipNavigationPropertyAttribute("VereinDBModel", "Mitgliedsliste", "Mitglieder"),  
     DataMember()>  
    Public Property Mitglieder1() As EntityCollection(Of Mitglieder)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Mitglieder)("VereinDBModel.Mitgliedsliste", "Mitglieder")
        End Get
        Set(ByVal value As EntityCollection(Of Mitglieder))
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Mitglieder)("VereinDBModel.Mitgliedsliste", "Mitglieder", value)
            End If
        End Set
    End Property

    #End Region

End Class
