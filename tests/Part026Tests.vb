Imports System.Text.RegularExpressions
Imports System.Xml.Linq

''' <summary>026 WpfApplication1: its window can't run under Mono; its one job, the orders with their details, is the
''' query MainWindow hands its view source, shown through the bindings of its XAML.</summary>
Public Class Part026Tests
    <Fact>
    Public Sub Window_Query_LoadsOrdersWithTheirDetails()
        EdmResources.EdmResources.Register()
        Using northwindContext As New EDM.EDM.NorthwindEntities()
            Dim orders = northwindContext.Orders.Include("Order_Details").ToList()
            Assert.NotEmpty(orders)
            Assert.True(orders.Any(Function(o) o.Order_Details.IsLoaded AndAlso o.Order_Details.Count > 0))
            Dim d = orders.SelectMany(Function(o) o.Order_Details).First()
            Assert.Same(d.Orders, orders.First(Function(o) o.Order_ID = d.Order_ID))
        End Using
    End Sub

    ''' <summary>Each column of both grids binds a property of the class its grid shows: the orders grid the Orders
    ''' that the view source gets, the details grid the items of the path its own view source follows from them.</summary>
    <Fact>
    Public Sub Window_BindingPaths_NamePropertiesOfTheShownClasses()
        Dim xaml = XDocument.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MainWindow.xaml"))
        Dim wpf As XNamespace = "http://schemas.microsoft.com/winfx/2006/xaml/presentation"
        Dim x As XNamespace = "http://schemas.microsoft.com/winfx/2006/xaml"
        Dim path = Function(e As XElement) Regex.Match(String.Concat(e.DescendantsAndSelf().Attributes()), "\{Binding Path=(\w+)").Groups(1).Value
        Dim details = xaml.Descendants(wpf + "CollectionViewSource").Single(Function(e) CStr(e.Attribute(x + "Key")) = "OrdersOrder_DetailsViewSource")
        Dim shown As New Dictionary(Of String, Type) From {
            {"OrdersDataGrid", GetType(EDM.EDM.Orders)},
            {"Order_DetailsDataGrid", GetType(EDM.EDM.Orders).GetProperty(path(details)).PropertyType.GetGenericArguments()(0)}}
        For Each grid In xaml.Descendants(wpf + "DataGrid")
            Dim columns = grid.Element(wpf + "DataGrid.Columns").Elements()
            Assert.Empty(columns.Select(path).Where(Function(p) shown(CStr(grid.Attribute(x + "Name"))).GetProperty(p) Is Nothing))
        Next
    End Sub
End Class
