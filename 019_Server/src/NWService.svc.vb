Option Strict On
Option Explicit On
Imports System.ServiceModel
Imports System.ServiceModel.Web
Imports System.Web
Imports System.Data.Services
Imports System.Data.Services.Common
Imports System.Linq

''' <summary>
''' Exposes the Northwind entity model as a read-only WCF data service with two extra GET
''' operations: one turns a string into an integer, and one returns products whose stock exceeds a
''' threshold.
''' </summary>
Public Class NWService
    Inherits DataService(Of NorthwindEntities)

    ' This method is called only once to initialize service-wide policies.
    Public Shared Sub InitializeService(ByVal config As DataServiceConfiguration)
        ' The "*" wildcard grants read access to every entity set. Service operations need their
        ' own rules, set below by name, and those names must match the method names.
        config.SetEntitySetAccessRule("*", EntitySetRights.AllRead)

        config.SetServiceOperationAccessRule("ServiceOperation1", ServiceOperationRights.AllRead)
        config.SetServiceOperationAccessRule("ServiceOperation2", ServiceOperationRights.AllRead)
        config.DataServiceBehavior.MaxProtocolVersion = DataServiceProtocolVersion.V2
    End Sub

    <WebGet()>
    Public Function ServiceOperation1(ByVal param1 As String) As Integer
        Try
            ' Convert.ToInt32 returns 0 for Nothing. A non-numeric or out-of-range string throws,
            ' and the exception is wrapped below.
            Return Convert.ToInt32(param1)
        Catch ex As Exception
            Throw New ApplicationException("An error occured: {0}", ex)
        End Try
    End Function

    <WebGet()>
    Public Function ServiceOperation2(ByVal anz As Integer) As IQueryable(Of Products)
        Dim context As NorthwindEntities = Me.CurrentDataSource

        Try
            ' The comparison is strict: with anz = 10, a product holding exactly 10 units is
            ' excluded. The query is only composed here, and it runs when the service enumerates
            ' the result.
            Return From p In context.Products
                   Where (p.Units_In_Stock > anz)
                   Select p
        Catch ex As Exception
            Throw New ApplicationException("An error occured: {0}", ex)
        End Try
    End Function

End Class
