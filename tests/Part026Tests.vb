''' <summary>026 WpfApplication1: its window can't run under Mono; its one job, the orders with their details, is the
''' query MainWindow hands its view source.</summary>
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
End Class
