Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization

<Serializable()> _
<System.Runtime.Serialization.DataContractAttribute(IsReference:=True)> _
<EdmEntityType(NamespaceName:="VereinDBModel", Name:="Vereine")> _
Public Class Vereine
    Inherits EntityObject

    Private _Id As Integer
    Private _Name As String
    Private _Strasse As String
    Private _PLZ As String
    Private _Ort As String

    Public Shared Function CreateVereine(ByVal id As Integer) As Vereine
        Dim verein As Vereine = New Vereine()
        verein.Id = id
        Return verein
    End Function

    <DataMemberAttribute()> _
    <EdmScalarProperty(EntityKeyProperty:=True, IsNullable:=False)> _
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

    <DataMemberAttribute()> _
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=True)> _
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Name")
            _Name = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("Name")
        End Set
    End Property

    <DataMemberAttribute()> _
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=True)> _
    Public Property Strasse() As String
        Get
            Return _Strasse
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Strasse")
            _Strasse = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("Strasse")
        End Set
    End Property

    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property PLZ() As String
        Get
            Return _PLZ
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("PLZ")
            _PLZ = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("PLZ")
        End Set
    End Property

    <DataMemberAttribute()> _
    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=True)> _
    Public Property Ort() As String
        Get
            Return _Ort
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Ort")
            _Ort = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("Ort")
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    <EdmRelationshipNavigationProperty("VereinDBModel", "FK_Vereine_Mitglieder", "Mitglieder")> _
    <DataMemberAttribute()> _
    <System.Xml.Serialization.SoapIgnore()> _
    Public Property Vorsitzender() As Mitglieder
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Mitglieder)("VereinDBModel.FK_Vereine_Mitglieder", "Mitglieder").Value
        End Get
        Set(ByVal value As Mitglieder)
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Mitglieder)("VereinDBModel.FK_Vereine_Mitglieder", "Mitglieder").Value = value
        End Set
    End Property

    <DataMemberAttribute()> _
    <System.ComponentModel.Browsable(False)> _
    Public Property VorsitzenderReference() As EntityReference(Of Mitglieder)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Mitglieder)("VereinDBModel.FK_Vereine_Mitglieder", "Mitglieder")
        End Get
        Set(ByVal value As EntityReference(Of Mitglieder))
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Mitglieder)("VereinDBModel.FK_Vereine_Mitglieder", "Mitglieder", value)
            End If
        End Set
    End Property

    <DataMemberAttribute()> _
    <System.Xml.Serialization.XmlIgnore()> _
    <EdmRelationshipNavigationProperty("VereinDBModel", "Mitgliedsliste", "Mitglieder")> _
    <System.Xml.Serialization.SoapIgnore()> _
    Public Property Mitgliedsliste() As EntityCollection(Of Mitglieder)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Mitglieder)("VereinDBModel.Mitgliedsliste", "Mitglieder")
        End Get
        Set(ByVal value As EntityCollection(Of Mitglieder))
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Mitglieder)("VereinDBModel.Mitgliedsliste", "Mitglieder", value)
            End If
        End Set
    End Property

End Class

<Serializable()> _
<System.Runtime.Serialization.DataContractAttribute(IsReference:=True)> _
<EdmComplexType(NamespaceName:="VereinDBModel", Name:="TestProcedure_Result")> _
Public Class TestProcedure_Result
    Inherits ComplexObject

    Private _Id As Integer
    Private _Name As String

    Public Shared Function CreateTestProcedure_Result(ByVal id As Integer, ByVal name As String) As TestProcedure_Result
        Dim ergebnis As TestProcedure_Result = New TestProcedure_Result()
        ergebnis.Id = id
        ergebnis.Name = name
        Return ergebnis
    End Function

    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            ReportPropertyChanging("Id")
            _Id = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Id")
        End Set
    End Property

    <EdmScalarProperty(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Name")
            _Name = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("Name")
        End Set
    End Property

End Class
