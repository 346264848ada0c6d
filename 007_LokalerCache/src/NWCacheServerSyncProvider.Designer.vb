Imports System.Data.SqlClient
Imports Microsoft.Synchronization
Imports Microsoft.Synchronization.Data
Imports Microsoft.Synchronization.Data.Server

Public Class ProductsSyncAdapter
    Inherits Microsoft.Synchronization.Data.Server.SyncAdapter
    
    Public Sub New()
        MyBase.New
        Me.InitializeCommands
        Me.InitializeAdapterProperties
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitializeCommands()
        Me.InsertCommand = New System.Data.SqlClient.SqlCommand
        Me.InsertCommand.CommandText = " SET IDENTITY_INSERT dbo.Products ON ;WITH CHANGE_TRACKING_CONTEXT (@sync_client_id_binary) " & _ 
            "INSERT INTO dbo.Products ([ProductID], [ProductName], [SupplierID], [CategoryID], " & _ 
            "[QuantityPerUnit], [UnitPrice], [UnitsInStock], [UnitsOnOrder], [ReorderLevel], " & _ 
            "[Discontinued], [LastEditDate], [CreationDate]) " & _ 
            "VALUES (@ProductID, @ProductName, @SupplierID, @CategoryID, @QuantityPerUnit, " & _ 
            "@UnitPrice, @UnitsInStock, @UnitsOnOrder, @ReorderLevel, @Discontinued, " & _ 
            "@LastEditDate, @CreationDate) SET @sync_row_count = @@rowcount; IF CHANGE_TRACKING" & _ 
            "_MIN_VALID_VERSION(object_id(N'dbo.Products')) > @sync_last_received_anchor RAISE" & _ 
            "RROR (N'SQL Server Change Tracking has cleaned up tracking information for table " & _ 
            "''%s''. To recover from this error, the client must reinitialize its local databa" & _ 
            "se and try again',16,3,N'dbo.Products')  SET IDENTITY_INSERT dbo." & _ 
            "Products OFF "
        Me.InsertCommand.CommandType = System.Data.CommandType.Text
        Me.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_client_id_binary", System.Data.SqlDbType.VarBinary))
        Me.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int))
        Me.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductName", System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SupplierID", System.Data.SqlDbType.Int))
        Me.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CategoryID", System.Data.SqlDbType.Int))
        Me.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QuantityPerUnit", System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnitPrice", System.Data.SqlDbType.Money))
        Me.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnitsInStock", System.Data.SqlDbType.SmallInt))
        Me.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnitsOnOrder", System.Data.SqlDbType.SmallInt))
        Me.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReorderLevel", System.Data.SqlDbType.SmallInt))
        Me.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Discontinued", System.Data.SqlDbType.Bit))
        Me.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastEditDate", System.Data.SqlDbType.DateTime))
        Me.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreationDate", System.Data.SqlDbType.DateTime))
        Dim p As System.Data.SqlClient.SqlParameter = New System.Data.SqlClient.SqlParameter("@sync_row_count", System.Data.SqlDbType.Int)
        p.Direction = System.Data.ParameterDirection.Output
        Me.InsertCommand.Parameters.Add(p)
        Me.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", System.Data.SqlDbType.BigInt))
        Me.DeleteCommand = New System.Data.SqlClient.SqlCommand
        Me.DeleteCommand.CommandText = ";WITH CHANGE_TRACKING_CONTEXT (@sync_client_id_binary) DELETE dbo.Products FROM dbo.Products JOIN CHANGETABLE(VERSION dbo.P" & _ 
            "roducts, ([ProductID]), (@ProductID)) CT  ON CT.[ProductID] = dbo.Products.[Produ" & _ 
            "ctID] WHERE (@sync_force_write = 1 OR CT.SYS_CHANGE_VERSION IS NULL OR CT.SYS_CHAN" & _ 
            "GE_VERSION <= @sync_last_received_anchor OR (CT.SYS_CHANGE_CONTEXT IS NOT NULL AND" & _ 
            " CT.SYS_CHANGE_CONTEXT = @sync_client_id_binary)) SET @sync_row_count = @@rowcount" & _ 
            "; IF CHANGE_TRACKING_MIN_VALID_VERSION(object_id(N'dbo.Products')) > @sync_last_r" & _ 
            "eceived_anchor RAISERROR (N'SQL Server Change Tracking has cleaned up tracking in" & _ 
            "formation for table ''%s''. To recover from this error, the client must reinitial" & _ 
            "ize its local database and try again',16,3,N'dbo.Products') "
        Me.DeleteCommand.CommandType = System.Data.CommandType.Text
        Me.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_client_id_binary", System.Data.SqlDbType.VarBinary))
        Me.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int))
        Me.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_force_write", System.Data.SqlDbType.Bit))
        Me.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", System.Data.SqlDbType.BigInt))
        p = New System.Data.SqlClient.SqlParameter("@sync_row_count", System.Data.SqlDbType.Int)
        p.Direction = System.Data.ParameterDirection.Output
        Me.DeleteCommand.Parameters.Add(p)
        Me.UpdateCommand = New System.Data.SqlClient.SqlCommand
        Me.UpdateCommand.CommandText = ";WITH CHANGE_TRACKING_CONTEXT (@sync_client_id_binary) UPDATE dbo.Products SET [ProductName] = @ProductName, [SupplierID] =" & _ 
            " @SupplierID, [CategoryID] = @CategoryID, [QuantityPerUnit] = @QuantityPerUnit, [" & _ 
            "UnitPrice] = @UnitPrice, [UnitsInStock] = @UnitsInStock, [UnitsOnOrder] = @UnitsO" & _ 
            "nOrder, [ReorderLevel] = @ReorderLevel, [Discontinued] = @Discontinued, [LastEditD" & _ 
            "ate] = @LastEditDate, [CreationDate] = @CreationDate FROM dbo.Products  JOIN CHAN" & _ 
            "GETABLE(VERSION dbo.Products, ([ProductID]), (@ProductID)) CT  ON CT.[ProductID] =" & _ 
            " dbo.Products.[ProductID] WHERE (@sync_force_write = 1 OR CT.SYS_CHANGE_VERSION I" & _ 
            "S NULL OR CT.SYS_CHANGE_VERSION <= @sync_last_received_anchor OR (CT.SYS_CHANGE_C" & _ 
            "ONTEXT IS NOT NULL AND CT.SYS_CHANGE_CONTEXT = @sync_client_id_binary)) SET @sync" & _ 
            "_row_count = @@rowcount; IF CHANGE_TRACKING_MIN_VALID_VERSION(object_id(N'dbo.Pro" & _ 
            "ducts')) > @sync_last_received_anchor RAISERROR (N'SQL Server Change Tracking has " & _ 
            "cleaned up tracking information for table ''%s''. To recover from this error, the " & _ 
            "client must reinitialize its local database and try again',16,3,N'dbo.Products') "
        Me.UpdateCommand.CommandType = System.Data.CommandType.Text
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductName", System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SupplierID", System.Data.SqlDbType.Int))
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CategoryID", System.Data.SqlDbType.Int))
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QuantityPerUnit", System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnitPrice", System.Data.SqlDbType.Money))
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnitsInStock", System.Data.SqlDbType.SmallInt))
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UnitsOnOrder", System.Data.SqlDbType.SmallInt))
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReorderLevel", System.Data.SqlDbType.SmallInt))
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Discontinued", System.Data.SqlDbType.Bit))
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastEditDate", System.Data.SqlDbType.DateTime))
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreationDate", System.Data.SqlDbType.DateTime))
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int))
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_force_write", System.Data.SqlDbType.Bit))
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", System.Data.SqlDbType.BigInt))
        Me.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_client_id_binary", System.Data.SqlDbType.VarBinary))
        p = New System.Data.SqlClient.SqlParameter("@sync_row_count", System.Data.SqlDbType.Int)
        p.Direction = System.Data.ParameterDirection.Output
        Me.UpdateCommand.Parameters.Add(p)
        Me.SelectConflictDeletedRowsCommand = New System.Data.SqlClient.SqlCommand
        Me.SelectConflictDeletedRowsCommand.CommandText = "SELECT CT.[ProductID], CT.SYS_CHANGE_CONTEXT, CT.SYS_CHANGE_VERSION FROM CHANGETAB" & _ 
            "LE(CHANGES dbo.Products, @sync_last_received_anchor) CT WHERE (CT.[ProductID] = @" & _ 
            "ProductID AND CT.SYS_CHANGE_OPERATION = 'D')"
        Me.SelectConflictDeletedRowsCommand.CommandType = System.Data.CommandType.Text
        Me.SelectConflictDeletedRowsCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", System.Data.SqlDbType.BigInt))
        Me.SelectConflictDeletedRowsCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int))
        Me.SelectConflictUpdatedRowsCommand = New System.Data.SqlClient.SqlCommand
        Me.SelectConflictUpdatedRowsCommand.CommandText = "SELECT dbo.Products.[ProductID], [ProductName], [SupplierID], [CategoryID], [Quan" & _ 
            "tityPerUnit], [UnitPrice], [UnitsInStock], [UnitsOnOrder], [ReorderLevel], [Disco" & _ 
            "ntinued], [LastEditDate], [CreationDate], CT.SYS_CHANGE_CONTEXT, CT.SYS_CHANGE_VE" & _ 
            "RSION FROM dbo.Products JOIN CHANGETABLE(VERSION dbo.Products, ([ProductID]), (" & _ 
            "@ProductID)) CT  ON CT.[ProductID] = dbo.Products.[ProductID]"
        Me.SelectConflictUpdatedRowsCommand.CommandType = System.Data.CommandType.Text
        Me.SelectConflictUpdatedRowsCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int))
        Me.SelectIncrementalInsertsCommand = New System.Data.SqlClient.SqlCommand
        Me.SelectIncrementalInsertsCommand.CommandText = "IF @sync_initialized = 0 SELECT dbo.Products.[ProductID], [ProductName], [Suppli" & _ 
            "erID], [CategoryID], [QuantityPerUnit], [UnitPrice], [UnitsInStock], [UnitsOnOrde" & _ 
            "r], [ReorderLevel], [Discontinued], [LastEditDate], [CreationDate] FROM dbo.Produ" & _ 
            "cts LEFT OUTER JOIN CHANGETABLE(CHANGES dbo.Products, @sync_last_received_anchor)" & _ 
            " CT ON CT.[ProductID] = dbo.Products.[ProductID] WHERE (CT.SYS_CHANGE_CONTEXT IS " & _ 
            "NULL OR CT.SYS_CHANGE_CONTEXT <> @sync_client_id_binary) ELSE  BEGIN SELECT dbo.P" & _ 
            "roducts.[ProductID], [ProductName], [SupplierID], [CategoryID], [QuantityPerUnit]" & _ 
            ", [UnitPrice], [UnitsInStock], [UnitsOnOrder], [ReorderLevel], [Discontinued], [L" & _ 
            "astEditDate], [CreationDate] FROM dbo.Products JOIN CHANGETABLE(CHANGES dbo.Produ" & _ 
            "cts, @sync_last_received_anchor) CT ON CT.[ProductID] = dbo.Products.[ProductID] " & _ 
            "WHERE (CT.SYS_CHANGE_OPERATION = 'I' AND CT.SYS_CHANGE_CREATION_VERSION  <= @sync" & _ 
            "_new_received_anchor AND (CT.SYS_CHANGE_CONTEXT IS NULL OR CT.SYS_CHANGE_CONTEXT " & _ 
            "<> @sync_client_id_binary)); IF CHANGE_TRACKING_MIN_VALID_VERSION(object_id(N'dbo" & _ 
            ".Products')) > @sync_last_received_anchor RAISERROR (N'SQL Server Change Tracking" & _ 
            " has cleaned up tracking information for table ''%s''. To recover from this error" & _ 
            ", the client must reinitialize its local database and try again',16,3,N'dbo.Produc" & _ 
            "ts')  END "
        Me.SelectIncrementalInsertsCommand.CommandType = System.Data.CommandType.Text
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_initialized", System.Data.SqlDbType.Bit))
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_client_id_binary", System.Data.SqlDbType.VarBinary))
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_new_received_anchor", System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalDeletesCommand = New System.Data.SqlClient.SqlCommand
        Me.SelectIncrementalDeletesCommand.CommandText = "IF @sync_initialized > 0  BEGIN SELECT CT.[ProductID] FROM CHANGETABLE(CHANGES dbo" & _ 
            ".Products, @sync_last_received_anchor) CT WHERE (CT.SYS_CHANGE_OPERATION = 'D' AN" & _ 
            "D CT.SYS_CHANGE_VERSION <= @sync_new_received_anchor AND (CT.SYS_CHANGE_CONTEXT I" & _ 
            "S NULL OR CT.SYS_CHANGE_CONTEXT <> @sync_client_id_binary)); IF CHANGE_TRACKING_M" & _ 
            "IN_VALID_VERSION(object_id(N'dbo.Products')) > @sync_last_received_anchor RAISERR" & _ 
            "OR (N'SQL Server Change Tracking has cleaned up tracking information for table ''" & _ 
            "%s''. To recover from this error, the client must reinitialize its local database " & _ 
            "and try again',16,3,N'dbo.Products')  END "
        Me.SelectIncrementalDeletesCommand.CommandType = System.Data.CommandType.Text
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_initialized", System.Data.SqlDbType.Bit))
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_new_received_anchor", System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_client_id_binary", System.Data.SqlDbType.VarBinary))
        Me.SelectIncrementalUpdatesCommand = New System.Data.SqlClient.SqlCommand
        Me.SelectIncrementalUpdatesCommand.CommandText = "IF @sync_initialized > 0  BEGIN SELECT dbo.Products.[ProductID], [ProductName], [S" & _ 
            "upplierID], [CategoryID], [QuantityPerUnit], [UnitPrice], [UnitsInStock], [UnitsO" & _ 
            "nOrder], [ReorderLevel], [Discontinued], [LastEditDate], [CreationDate] FROM dbo." & _ 
            "Products JOIN CHANGETABLE(CHANGES dbo.Products, @sync_last_received_anchor) CT O" & _ 
            "N CT.[ProductID] = dbo.Products.[ProductID] WHERE (CT.SYS_CHANGE_OPERATION = 'U' " & _ 
            "AND CT.SYS_CHANGE_VERSION <= @sync_new_received_anchor AND (CT.SYS_CHANGE_CONTEXT" & _ 
            " IS NULL OR CT.SYS_CHANGE_CONTEXT <> @sync_client_id_binary)); IF CHANGE_TRACKING" & _ 
            "_MIN_VALID_VERSION(object_id(N'dbo.Products')) > @sync_last_received_anchor RAISE" & _ 
            "RROR (N'SQL Server Change Tracking has cleaned up tracking information for table " & _ 
            "''%s''. To recover from this error, the client must reinitialize its local databa" & _ 
            "se and try again',16,3,N'dbo.Products')  END "
        Me.SelectIncrementalUpdatesCommand.CommandType = System.Data.CommandType.Text
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_initialized", System.Data.SqlDbType.Bit))
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_new_received_anchor", System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sync_client_id_binary", System.Data.SqlDbType.VarBinary))
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitializeAdapterProperties()
        Me.TableName = "Products"
    End Sub
End Class

Public Class NWCacheServerSyncProvider
    Inherits Microsoft.Synchronization.Data.Server.DbServerSyncProvider
    
    Private _categoriesSyncAdapter As CategoriesSyncAdapter
    
    Private _customersSyncAdapter As CustomersSyncAdapter
    
    Private _ordersSyncAdapter As OrdersSyncAdapter
    
    Private _productsSyncAdapter As ProductsSyncAdapter
    
    Public Sub New()
        MyBase.New
        Dim connectionString As String = My.MySettings.Default.ServerNorthwindConnectionString
        Me.InitializeConnection(connectionString)
        Me.InitializeSyncAdapters
        Me.InitializeNewAnchorCommand
    End Sub
    
    Public Sub New(ByVal connectionString As String)
        MyBase.New
        Me.InitializeConnection(connectionString)
        Me.InitializeSyncAdapters
        Me.InitializeNewAnchorCommand
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property CategoriesSyncAdapter() As CategoriesSyncAdapter
        Get
            Return Me._categoriesSyncAdapter
        End Get
        Set
            Me._categoriesSyncAdapter = value
        End Set
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property CustomersSyncAdapter() As CustomersSyncAdapter
        Get
            Return Me._customersSyncAdapter
        End Get
        Set
            Me._customersSyncAdapter = value
        End Set
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property OrdersSyncAdapter() As OrdersSyncAdapter
        Get
            Return Me._ordersSyncAdapter
        End Get
        Set
            Me._ordersSyncAdapter = value
        End Set
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property ProductsSyncAdapter() As ProductsSyncAdapter
        Get
            Return Me._productsSyncAdapter
        End Get
        Set
            Me._productsSyncAdapter = value
        End Set
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitializeConnection(ByVal connectionString As String)
        Me.Connection = New System.Data.SqlClient.SqlConnection(connectionString)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitializeSyncAdapters()
        Me._categoriesSyncAdapter = New CategoriesSyncAdapter
        Me.SyncAdapters.Add(Me._categoriesSyncAdapter)
        Me._customersSyncAdapter = New CustomersSyncAdapter
        Me.SyncAdapters.Add(Me._customersSyncAdapter)
        Me._ordersSyncAdapter = New OrdersSyncAdapter
        Me.SyncAdapters.Add(Me._ordersSyncAdapter)
        Me._productsSyncAdapter = New ProductsSyncAdapter
        Me.SyncAdapters.Add(Me._productsSyncAdapter)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitializeNewAnchorCommand()
        Me.SelectNewAnchorCommand = New System.Data.SqlClient.SqlCommand
        Me.SelectNewAnchorCommand.CommandText = "Select @sync_new_received_anchor = CHANGE_TRACKING_CURRENT_VERSION()"
        Me.SelectNewAnchorCommand.CommandType = System.Data.CommandType.Text
        Dim p As System.Data.SqlClient.SqlParameter = New System.Data.SqlClient.SqlParameter("@sync_new_received_anchor", System.Data.SqlDbType.BigInt)
        p.Direction = System.Data.ParameterDirection.Output
        Me.SelectNewAnchorCommand.Parameters.Add(p)
    End Sub
End Class
