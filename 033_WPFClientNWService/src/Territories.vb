' Defines a client-side entity for a data service's Territories set, keyed by TerritoryID, holding
' a territory's text fields, its region and a collection of related Employees. Each property
' setter stores the new value and then calls OnPropertyChanged, so bound views or a tracking
' collection learn of every change. CreateTerritories builds an instance through those same
' setters. Region and Employees are navigation values that the shared factory never fills.
Option Strict Off
Option Explicit On


''' <summary>
''' DataServiceKey makes TerritoryID the identity the client library uses to match this object to a
''' server entity, and EntitySet names the set that requests for these objects target.
''' </summary>
<System.Data.Services.Common.DataServiceKeyAttribute("TerritoryID"),  _
 System.Data.Services.Common.EntitySetAttribute("Territories")>  _
Public Class Territories
    Implements Global.System.ComponentModel.INotifyPropertyChanged
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")>  _
    Private _TerritoryID As String
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")>  _
    Private _TerritoryDescription As String
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")>  _
    Private _RegionID As Integer
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")>  _
    Private _Region As Region
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")>  _
    Private _Employees As Global.System.Data.Services.Client.DataServiceCollection(Of Employees)
    
    Public Sub New()
        MyBase.New
        ' Employees starts as an empty collection with no context and TrackingMode.None, so it is
        ' never Nothing on a new object and items added to it are not tracked for saving
        ' automatically.
        Me._Employees = New Global.System.Data.Services.Client.DataServiceCollection(Of Employees)(Nothing, Global.System.Data.Services.Client.TrackingMode.None)
    End Sub
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")>  _
    Public Shared Function CreateTerritories(ByVal territoryID As String, ByVal territoryDescription As String, ByVal regionID As Integer) As Territories
        ' Only the key, the description and RegionID are set here, so Region stays Nothing and
        ' Employees stays empty. Each setter raises PropertyChanged, but a new object has no
        ' handlers yet.
        Dim newTerritories As Territories = New Territories()
        newTerritories.TerritoryID = territoryID
        newTerritories.TerritoryDescription = territoryDescription
        newTerritories.RegionID = regionID
        Return newTerritories
    End Function
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")>  _
    Public Property TerritoryID() As String
        Get
            Return Me._TerritoryID
        End Get
        Set
            ' There is no equality check, so assigning the current value again still raises
            ' PropertyChanged.
            Me._TerritoryID = value
            Me.OnPropertyChanged("TerritoryID")
        End Set
    End Property
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")>  _
    Public Property TerritoryDescription() As String
        Get
            Return Me._TerritoryDescription
        End Get
        Set
            Me._TerritoryDescription = value
            Me.OnPropertyChanged("TerritoryDescription")
        End Set
    End Property
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")>  _
    Public Property RegionID() As Integer
        Get
            Return Me._RegionID
        End Get
        Set
            Me._RegionID = value
            Me.OnPropertyChanged("RegionID")
        End Set
    End Property
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")>  _
    Public Property Region() As Region
        Get
            Return Me._Region
        End Get
        Set
            Me._Region = value
            Me.OnPropertyChanged("Region")
        End Set
    End Property
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")>  _
    Public Property Employees() As Global.System.Data.Services.Client.DataServiceCollection(Of Employees)
        Get
            Return Me._Employees
        End Get
        Set
            ' This replaces the whole collection reference, and Nothing is accepted, so callers
            ' reading Employees cannot assume a non-empty or non-null value after a set.
            Me._Employees = value
            Me.OnPropertyChanged("Employees")
        End Set
    End Property
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Services.Design", "1.0.0")>  _
    Protected Overridable Sub OnPropertyChanged(ByVal [property] As String)
        ' PropertyChangedEvent is the delegate Visual Basic keeps behind the PropertyChanged
        ' event. It is Nothing until a handler is attached, so with no listeners the method does
        ' nothing.
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs([property]))
        End If
    End Sub
End Class
