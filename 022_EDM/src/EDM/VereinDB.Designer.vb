Namespace EDM
Public Class VereinDBEntities
    Inherits Global.System.Data.Objects.ObjectContext

    Public Sub New()
        MyBase.New("name=VereinDBEntities", "VereinDBEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
    End Sub


    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "VereinDBEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
    End Sub


    Public Sub New(ByVal connection As Global.System.Data.EntityClient.EntityConnection)
        MyBase.New(connection, "VereinDBEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
    End Sub

    Public ReadOnly Property Fahrzeuge() As Global.System.Data.Objects.ObjectSet(Of Fahrzeuge)
        Get
            If (Me._Fahrzeuge Is Nothing) Then
                Me._Fahrzeuge = MyBase.CreateObjectSet(Of Fahrzeuge)("Fahrzeuge")
            End If
            Return Me._Fahrzeuge
        End Get
    End Property
    Private _Fahrzeuge As Global.System.Data.Objects.ObjectSet(Of Fahrzeuge)

    Public ReadOnly Property Mitglieder() As Global.System.Data.Objects.ObjectSet(Of Mitglieder)
        Get
            If (Me._Mitglieder Is Nothing) Then
                Me._Mitglieder = MyBase.CreateObjectSet(Of Mitglieder)("Mitglieder")
            End If
            Return Me._Mitglieder
        End Get
    End Property
    Private _Mitglieder As Global.System.Data.Objects.ObjectSet(Of Mitglieder)

    Public ReadOnly Property sysdiagrams() As Global.System.Data.Objects.ObjectSet(Of sysdiagrams)
        Get
            If (Me._sysdiagrams Is Nothing) Then
                Me._sysdiagrams = MyBase.CreateObjectSet(Of sysdiagrams)("sysdiagrams")
            End If
            Return Me._sysdiagrams
        End Get
    End Property
    Private _sysdiagrams As Global.System.Data.Objects.ObjectSet(Of sysdiagrams)

    Public ReadOnly Property TestTabelle() As Global.System.Data.Objects.ObjectSet(Of TestTabelle)
        Get
            If (Me._TestTabelle Is Nothing) Then
                Me._TestTabelle = MyBase.CreateObjectSet(Of TestTabelle)("TestTabelle")
            End If
            Return Me._TestTabelle
        End Get
    End Property
    Private _TestTabelle As Global.System.Data.Objects.ObjectSet(Of TestTabelle)

    Public ReadOnly Property Vereine() As Global.System.Data.Objects.ObjectSet(Of Vereine)
        Get
            If (Me._Vereine Is Nothing) Then
                Me._Vereine = MyBase.CreateObjectSet(Of Vereine)("Vereine")
            End If
            Return Me._Vereine
        End Get
    End Property
    Private _Vereine As Global.System.Data.Objects.ObjectSet(Of Vereine)

    Public Sub AddToFahrzeuge(ByVal fahrzeuge As Fahrzeuge)
        MyBase.AddObject("Fahrzeuge", fahrzeuge)
    End Sub

    Public Sub AddToMitglieder(ByVal mitglieder As Mitglieder)
        MyBase.AddObject("Mitglieder", mitglieder)
    End Sub

    Public Sub AddTosysdiagrams(ByVal sysdiagrams As sysdiagrams)
        MyBase.AddObject("sysdiagrams", sysdiagrams)
    End Sub

    Public Sub AddToTestTabelle(ByVal testTabelle As TestTabelle)
        MyBase.AddObject("TestTabelle", testTabelle)
    End Sub

    Public Sub AddToVereine(ByVal vereine As Vereine)
        MyBase.AddObject("Vereine", vereine)
    End Sub

End Class
<Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="VereinDBModel", Name:="Fahrzeuge")> _
<Global.System.Serializable()> _
<Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=True)> _
Public Class Fahrzeuge
    Inherits Global.System.Data.Objects.DataClasses.EntityObject

    Public Shared Function CreateFahrzeuge(ByVal id As Integer, ByVal fahrzeugtyp As Integer) As Fahrzeuge
        Dim fahrzeuge As Fahrzeuge = New Fahrzeuge()
        fahrzeuge.Id = id
        fahrzeuge.Fahrzeugtyp = fahrzeugtyp
        Return fahrzeuge
    End Function

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Integer)
            If (Me._Id <> value) Then
                Me.ReportPropertyChanging("Id")
                Me._Id = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("Id")
            End If
        End Set
    End Property
    Private _Id As Integer

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Fahrzeugtyp() As Integer
        Get
            Return Me._Fahrzeugtyp
        End Get
        Set(ByVal value As Integer)
            Me.ReportPropertyChanging("Fahrzeugtyp")
            Me._Fahrzeugtyp = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Fahrzeugtyp")
        End Set
    End Property
    Private _Fahrzeugtyp As Integer

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Bezeichnung() As String
        Get
            Return Me._Bezeichnung
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Bezeichnung")
            Me._Bezeichnung = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Bezeichnung")
        End Set
    End Property
    Private _Bezeichnung As String

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Sitzplätze() As Global.System.Nullable(Of Integer)
        Get
            Return Me._Sitzplätze
        End Get
        Set(ByVal value As Global.System.Nullable(Of Integer))
            Me.ReportPropertyChanging("Sitzplätze")
            Me._Sitzplätze = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Sitzplätze")
        End Set
    End Property
    Private _Sitzplätze As Global.System.Nullable(Of Integer)

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Maximalgewicht() As Global.System.Nullable(Of Integer)
        Get
            Return Me._Maximalgewicht
        End Get
        Set(ByVal value As Global.System.Nullable(Of Integer))
            Me.ReportPropertyChanging("Maximalgewicht")
            Me._Maximalgewicht = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Maximalgewicht")
        End Set
    End Property
    Private _Maximalgewicht As Global.System.Nullable(Of Integer)

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Zuglast() As Global.System.Nullable(Of Integer)
        Get
            Return Me._Zuglast
        End Get
        Set(ByVal value As Global.System.Nullable(Of Integer))
            Me.ReportPropertyChanging("Zuglast")
            Me._Zuglast = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Zuglast")
        End Set
    End Property
    Private _Zuglast As Global.System.Nullable(Of Integer)

End Class
<Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="VereinDBModel", Name:="Mitglieder")> _
<Global.System.Serializable()> _
<Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=True)> _
Public Class Mitglieder
    Inherits Global.System.Data.Objects.DataClasses.EntityObject

    Public Shared Function CreateMitglieder(ByVal id As Integer, ByVal vorname As String, ByVal nachname As String) As Mitglieder
        Dim mitglieder As Mitglieder = New Mitglieder()
        mitglieder.Id = id
        mitglieder.Vorname = vorname
        mitglieder.Nachname = nachname
        Return mitglieder
    End Function

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Integer)
            If (Me._Id <> value) Then
                Me.ReportPropertyChanging("Id")
                Me._Id = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("Id")
            End If
        End Set
    End Property
    Private _Id As Integer

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Vorname() As String
        Get
            Return Me._Vorname
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Vorname")
            Me._Vorname = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Vorname")
        End Set
    End Property
    Private _Vorname As String

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Nachname() As String
        Get
            Return Me._Nachname
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Nachname")
            Me._Nachname = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Nachname")
        End Set
    End Property
    Private _Nachname As String

    <Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute(),  _
     Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("VereinDBModel", "FK_Vereine_Mitglieder", "Vereine"),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Vereine() As Global.System.Data.Objects.DataClasses.EntityCollection(Of Vereine)
        Get
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Vereine)("VereinDBModel.FK_Vereine_Mitglieder", "Vereine")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityCollection(Of Vereine))
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Vereine)("VereinDBModel.FK_Vereine_Mitglieder", "Vereine", value)
            End If
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute(),  _
     Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("VereinDBModel", "Mitgliedsliste", "Vereine"),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Vereine1() As Global.System.Data.Objects.DataClasses.EntityCollection(Of Vereine)
        Get
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Vereine)("VereinDBModel.Mitgliedsliste", "Vereine")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityCollection(Of Vereine))
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Vereine)("VereinDBModel.Mitgliedsliste", "Vereine", value)
            End If
        End Set
    End Property

End Class
<Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="VereinDBModel", Name:="sysdiagrams")> _
<Global.System.Serializable()> _
<Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=True)> _
Public Class sysdiagrams
    Inherits Global.System.Data.Objects.DataClasses.EntityObject

    Public Shared Function Createsysdiagrams(ByVal name As String, ByVal principal_id As Integer, ByVal diagram_id As Integer) As sysdiagrams
        Dim sysdiagrams As sysdiagrams = New sysdiagrams()
        sysdiagrams.name = name
        sysdiagrams.principal_id = principal_id
        sysdiagrams.diagram_id = diagram_id
        Return sysdiagrams
    End Function

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property name() As String
        Get
            Return Me._name
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("name")
            Me._name = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("name")
        End Set
    End Property
    Private _name As String

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property principal_id() As Integer
        Get
            Return Me._principal_id
        End Get
        Set(ByVal value As Integer)
            Me.ReportPropertyChanging("principal_id")
            Me._principal_id = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("principal_id")
        End Set
    End Property
    Private _principal_id As Integer

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property diagram_id() As Integer
        Get
            Return Me._diagram_id
        End Get
        Set(ByVal value As Integer)
            If (Me._diagram_id <> value) Then
                Me.ReportPropertyChanging("diagram_id")
                Me._diagram_id = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("diagram_id")
            End If
        End Set
    End Property
    Private _diagram_id As Integer

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property version() As Global.System.Nullable(Of Integer)
        Get
            Return Me._version
        End Get
        Set(ByVal value As Global.System.Nullable(Of Integer))
            Me.ReportPropertyChanging("version")
            Me._version = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("version")
        End Set
    End Property
    Private _version As Global.System.Nullable(Of Integer)

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property definition() As Byte()
        Get
            Return Global.System.Data.Objects.DataClasses.StructuralObject.GetValidValue(Me._definition)
        End Get
        Set(ByVal value As Byte())
            Me.ReportPropertyChanging("definition")
            Me._definition = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("definition")
        End Set
    End Property
    Private _definition As Byte()

End Class
<Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="VereinDBModel", Name:="TestTabelle")> _
<Global.System.Serializable()> _
<Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=True)> _
Public Class TestTabelle
    Inherits Global.System.Data.Objects.DataClasses.EntityObject

    Public Shared Function CreateTestTabelle(ByVal id As Integer) As TestTabelle
        Dim testTabelle As TestTabelle = New TestTabelle()
        testTabelle.Id = id
        Return testTabelle
    End Function

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Integer)
            If (Me._Id <> value) Then
                Me.ReportPropertyChanging("Id")
                Me._Id = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("Id")
            End If
        End Set
    End Property
    Private _Id As Integer

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Testspalte() As String
        Get
            Return Me._Testspalte
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Testspalte")
            Me._Testspalte = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Testspalte")
        End Set
    End Property
    Private _Testspalte As String

End Class
<Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="VereinDBModel", Name:="Vereine")> _
<Global.System.Serializable()> _
<Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=True)> _
Public Class Vereine
    Inherits Global.System.Data.Objects.DataClasses.EntityObject

    Public Shared Function CreateVereine(ByVal id As Integer, ByVal vorsitzender As Integer) As Vereine
        Dim vereine As Vereine = New Vereine()
        vereine.Id = id
        vereine.Vorsitzender = vorsitzender
        Return vereine
    End Function

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Integer)
            If (Me._Id <> value) Then
                Me.ReportPropertyChanging("Id")
                Me._Id = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("Id")
            End If
        End Set
    End Property
    Private _Id As Integer

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Name")
            Me._Name = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Name")
        End Set
    End Property
    Private _Name As String

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Strasse() As String
        Get
            Return Me._Strasse
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Strasse")
            Me._Strasse = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Strasse")
        End Set
    End Property
    Private _Strasse As String

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PLZ() As String
        Get
            Return Me._PLZ
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("PLZ")
            Me._PLZ = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("PLZ")
        End Set
    End Property
    Private _PLZ As String

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Ort() As String
        Get
            Return Me._Ort
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Ort")
            Me._Ort = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Ort")
        End Set
    End Property
    Private _Ort As String

    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Vorsitzender() As Integer
        Get
            Return Me._Vorsitzender
        End Get
        Set(ByVal value As Integer)
            Me.ReportPropertyChanging("Vorsitzender")
            Me._Vorsitzender = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Vorsitzender")
        End Set
    End Property
    Private _Vorsitzender As Integer

    <Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute(),  _
     Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("VereinDBModel", "FK_Vereine_Mitglieder", "Mitglieder"),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Mitglieder() As Mitglieder
        Get
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Mitglieder)("VereinDBModel.FK_Vereine_Mitglieder", "Mitglieder").Value
        End Get
        Set(ByVal value As Mitglieder)
            CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Mitglieder)("VereinDBModel.FK_Vereine_Mitglieder", "Mitglieder").Value = value
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public Property MitgliederReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of Mitglieder)
        Get
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Mitglieder)("VereinDBModel.FK_Vereine_Mitglieder", "Mitglieder")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityReference(Of Mitglieder))
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Mitglieder)("VereinDBModel.FK_Vereine_Mitglieder", "Mitglieder", value)
            End If
        End Set
    End Property

    <Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute(),  _
     Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("VereinDBModel", "Mitgliedsliste", "Mitglieder"),  _
     Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Mitglieder1() As Global.System.Data.Objects.DataClasses.EntityCollection(Of Mitglieder)
        Get
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Mitglieder)("VereinDBModel.Mitgliedsliste", "Mitglieder")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityCollection(Of Mitglieder))
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Mitglieder)("VereinDBModel.Mitgliedsliste", "Mitglieder", value)
            End If
        End Set
    End Property

End Class
End Namespace
