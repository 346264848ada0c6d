' Typed ObjectContext over the VereinDBEntities entity container, exposing five entity sets and a
' matching AddTo method for each. Every constructor passes "VereinDBEntities" as the default
' container name and turns on lazy loading. Each set property creates its ObjectSet on first read
' and caches it in a private field. The set names in CreateObjectSet and AddObject must match the
' container's entity set names, or those calls fail at run time.
Option Strict On
Option Explicit On

Imports System
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses

Partial Public Class VereinDBEntities
    Inherits ObjectContext

    #Region "Standard-Construktor"
	Public Sub New()
        ' The "name=" form makes the base class read the connection string of that name from the
        ' application configuration. The second argument is the default container, so set names
        ' elsewhere can stay unqualified.
        MyBase.New("name=VereinDBEntities", "VereinDBEntities")
        ' With lazy loading on, navigation properties of loaded entities fetch their related rows
        ' when first accessed, not at query time.
        Me.ContextOptions.LazyLoadingEnabled = True
    End Sub

    ''' <summary>
    ''' Takes a full entity connection string instead of a configuration entry, with the same
    ''' default container.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "VereinDBEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
    End Sub

    ''' <summary>
    ''' Uses a caller-supplied EntityConnection rather than opening one from a string.
    ''' </summary>
    Public Sub New(ByVal connection As EntityConnection)
        MyBase.New(connection, "VereinDBEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
    End Sub

    #End Region

    #Region "ObjectSet Properties"
    Public ReadOnly Property Fahrzeuge() As ObjectSet(Of Fahrzeuge)
        Get
            ' The first read creates the set and later reads return that same cached instance, so
            ' every caller of this context shares one Fahrzeuge set.
            If (_Fahrzeuge Is Nothing) Then
                _Fahrzeuge = Me.CreateObjectSet(Of Fahrzeuge)("Fahrzeuge")
            End If
            Return _Fahrzeuge
        End Get
    End Property
    Private _Fahrzeuge As ObjectSet(Of Fahrzeuge)

    Public ReadOnly Property Mitglieder() As ObjectSet(Of Mitglieder)
        Get
            If (_Mitglieder Is Nothing) Then
                _Mitglieder = Me.CreateObjectSet(Of Mitglieder)("Mitglieder")
            End If
            Return _Mitglieder
        End Get
    End Property
    Private _Mitglieder As ObjectSet(Of Mitglieder)

    Public ReadOnly Property sysdiagrams() As ObjectSet(Of sysdiagrams)
        Get
            If (_sysdiagrams Is Nothing) Then
                _sysdiagrams = Me.CreateObjectSet(Of sysdiagrams)("sysdiagrams")
            End If
            Return _sysdiagrams
        End Get
    End Property
    Private _sysdiagrams As ObjectSet(Of sysdiagrams)

    Public ReadOnly Property TestTabelle() As ObjectSet(Of TestTabelle)
        Get
            If (_TestTabelle Is Nothing) Then
                _TestTabelle = Me.CreateObjectSet(Of TestTabelle)("TestTabelle")
            End If
            Return _TestTabelle
        End Get
    End Property
    Private _TestTabelle As ObjectSet(Of TestTabelle)

    Public ReadOnly Property Vereine() As ObjectSet(Of Vereine)
        Get
            If (_Vereine Is Nothing) Then
                _Vereine = Me.CreateObjectSet(Of Vereine)("Vereine")
            End If
            Return _Vereine
        End Get
    End Property
    Private _Vereine As ObjectSet(Of Vereine)

    #End Region

    #Region "AddTo-Methoden"

    '''<summary>
    '''Veraltet: Verwenden Sie die ObjectSet.AddObject-Methode. Weitere Informationen finden Sie im Thema "http://go.microsoft.com/fwlink/?LinkID=227836".
    '''</summary>
    Public Sub AddToFahrzeuge(ByVal fahrzeuge As Fahrzeuge)
        ' Names the same "Fahrzeuge" set as the property above. The entity is tracked as Added and
        ' is inserted when SaveChanges runs.
        MyBase.AddObject("Fahrzeuge", fahrzeuge)
    End Sub

    '''<summary>
    '''Veraltet: Verwenden Sie die ObjectSet.AddObject-Methode. Weitere Informationen finden Sie im Thema "http://go.microsoft.com/fwlink/?LinkID=227836".
    '''</summary>
    Public Sub AddToMitglieder(ByVal mitglieder As Mitglieder)
        MyBase.AddObject("Mitglieder", mitglieder)
    End Sub

    '''<summary>
    '''Veraltet: Verwenden Sie die ObjectSet.AddObject-Methode. Weitere Informationen finden Sie im Thema "http://go.microsoft.com/fwlink/?LinkID=227836".
    '''</summary>
    Public Sub AddTosysdiagrams(ByVal sysdiagrams As sysdiagrams)
        MyBase.AddObject("sysdiagrams", sysdiagrams)
    End Sub

    '''<summary>
    '''Veraltet: Verwenden Sie die ObjectSet.AddObject-Methode. Weitere Informationen finden Sie im Thema "http://go.microsoft.com/fwlink/?LinkID=227836".
    '''</summary>
    Public Sub AddToTestTabelle(ByVal testTabelle As TestTabelle)
        MyBase.AddObject("TestTabelle", testTabelle)
    End Sub

    '''<summary>
    '''Veraltet: Verwenden Sie die ObjectSet.AddObject-Methode. Weitere Informationen finden Sie im Thema "http://go.microsoft.com/fwlink/?LinkID=227836".
    '''</summary>
    Public Sub AddToVereine(ByVal vereine As Vereine)
        ' Like the other AddTo methods, this only changes tracked state, and nothing reaches the
        ' database until SaveChanges.
        MyBase.AddObject("Vereine", vereine)
    End Sub

    #End Region


End Class
