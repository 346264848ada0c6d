Option Explicit On

Imports System
Imports System.Windows
Imports System.Windows.Data
''' <summary>
''' Interaction logic for MainWindow.xaml
''' </summary>

Partial Public Class MainWindow
Inherits System.Windows.Window


Sub New()
	
	' This call is required by the designer.
	InitializeComponent
	
	' Add any initialization after the InitializeComponent call.
	
End Sub

   Private Sub Window_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
       Dim northwindContext As New NorthwindEntities
       Dim ordersViewSource = CType(Me.FindResource("OrdersViewSource"), CollectionViewSource)

       ' Including Order_Details fetches each order's line items with it, which the second grid
       ' reads through its Order_Details binding.
       ordersViewSource.Source = northwindContext.Orders.Include("Order_Details")
   End Sub
       
End Class
