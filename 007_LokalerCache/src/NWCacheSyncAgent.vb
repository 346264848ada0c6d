''' <summary>The local cache's sync agent: the server's Northwind (NWCacheServerSyncProvider) paired with the local
''' store (My.Settings.ClientNorthwindConnectionString), and the four tables it keeps, downloaded by default.</summary>
Public Class NWCacheSyncAgent
    Inherits Microsoft.Synchronization.SyncAgent

    Public ReadOnly Property Categories As New Microsoft.Synchronization.Data.SyncTable("Categories")
    Public ReadOnly Property Customers As New Microsoft.Synchronization.Data.SyncTable("Customers")
    Public ReadOnly Property Orders As New Microsoft.Synchronization.Data.SyncTable("Orders")
    Public ReadOnly Property Products As New Microsoft.Synchronization.Data.SyncTable("Products")

    Public Sub New()
        Me.RemoteProvider = New NWCacheServerSyncProvider()
        Me.LocalProvider = New Microsoft.Synchronization.Data.SqlServerCe.SqlCeClientSyncProvider(My.Settings.ClientNorthwindConnectionString)
        Me.SyncTables.AddRange({Categories, Customers, Orders, Products})
    End Sub
End Class
