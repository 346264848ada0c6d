Public Class OrdersSyncAdapter
    Inherits Global.Microsoft.Synchronization.Data.Server.SyncAdapter
    
    Public Sub New()
        MyBase.New
        Me.InitializeCommands
        Me.InitializeAdapterProperties
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitializeCommands()
        Me.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.InsertCommand.CommandText = " SET IDENTITY_INSERT dbo.Orders ON ;WITH CHANGE_TRACKING_CONTEXT (@sync_client_i" &  _
            "d_binary) INSERT INTO dbo.Orders ([OrderID], [CustomerID], [EmployeeID], [OrderD" &  _
            "ate], [RequiredDate], [ShippedDate], [ShipVia], [Freight], [ShipName], [ShipAddr" &  _
            "ess], [ShipCity], [ShipRegion], [ShipPostalCode], [ShipCountry], [LastEditDate]," &  _
            " [CreationDate]) VALUES (@OrderID, @CustomerID, @EmployeeID, @OrderDate, @Requir" &  _
            "edDate, @ShippedDate, @ShipVia, @Freight, @ShipName, @ShipAddress, @ShipCity, @S" &  _
            "hipRegion, @ShipPostalCode, @ShipCountry, @LastEditDate, @CreationDate) SET @syn" &  _
            "c_row_count = @@rowcount; IF CHANGE_TRACKING_MIN_VALID_VERSION(object_id(N'dbo.O" &  _
            "rders')) > @sync_last_received_anchor RAISERROR (N'SQL Server Change Tracking ha" &  _
            "s cleaned up tracking information for table ''%s''. To recover from this error, " &  _
            "the client must reinitialize its local database and try again',16,3,N'dbo.Orders" &  _
            "')  SET IDENTITY_INSERT dbo.Orders OFF "
        Me.InsertCommand.CommandType = Global.System.Data.CommandType.Text
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OrderID", Global.System.Data.SqlDbType.Int))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.NChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EmployeeID", Global.System.Data.SqlDbType.Int))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OrderDate", Global.System.Data.SqlDbType.DateTime))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RequiredDate", Global.System.Data.SqlDbType.DateTime))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShippedDate", Global.System.Data.SqlDbType.DateTime))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipVia", Global.System.Data.SqlDbType.Int))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Freight", Global.System.Data.SqlDbType.Money))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipName", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipAddress", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipCity", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipRegion", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipPostalCode", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipCountry", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastEditDate", Global.System.Data.SqlDbType.DateTime))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreationDate", Global.System.Data.SqlDbType.DateTime))
        Dim param As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@sync_row_count", Global.System.Data.SqlDbType.Int)
        param.Direction = Global.System.Data.ParameterDirection.Output
        Me.InsertCommand.Parameters.Add(param)
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.DeleteCommand.CommandText = ";WITH CHANGE_TRACKING_CONTEXT (@sync_client_id_binary) DELETE dbo.Orders FROM db" &  _
            "o.Orders JOIN CHANGETABLE(VERSION dbo.Orders, ([OrderID]), (@OrderID)) CT  ON CT" &  _
            ".[OrderID] = dbo.Orders.[OrderID] WHERE (@sync_force_write = 1 OR CT.SYS_CHANGE_" &  _
            "VERSION IS NULL OR CT.SYS_CHANGE_VERSION <= @sync_last_received_anchor OR (CT.SY" &  _
            "S_CHANGE_CONTEXT IS NOT NULL AND CT.SYS_CHANGE_CONTEXT = @sync_client_id_binary)" &  _
            ") SET @sync_row_count = @@rowcount; IF CHANGE_TRACKING_MIN_VALID_VERSION(object_" &  _
            "id(N'dbo.Orders')) > @sync_last_received_anchor RAISERROR (N'SQL Server Change T" &  _
            "racking has cleaned up tracking information for table ''%s''. To recover from th" &  _
            "is error, the client must reinitialize its local database and try again',16,3,N'" &  _
            "dbo.Orders') "
        Me.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        Me.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        Me.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OrderID", Global.System.Data.SqlDbType.Int))
        Me.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_force_write", Global.System.Data.SqlDbType.Bit))
        Me.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        param = New Global.System.Data.SqlClient.SqlParameter("@sync_row_count", Global.System.Data.SqlDbType.Int)
        param.Direction = Global.System.Data.ParameterDirection.Output
        Me.DeleteCommand.Parameters.Add(param)
        Me.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.UpdateCommand.CommandText = ";WITH CHANGE_TRACKING_CONTEXT (@sync_client_id_binary) UPDATE dbo.Orders SET [Cu" &  _
            "stomerID] = @CustomerID, [EmployeeID] = @EmployeeID, [OrderDate] = @OrderDate, [" &  _
            "RequiredDate] = @RequiredDate, [ShippedDate] = @ShippedDate, [ShipVia] = @ShipVi" &  _
            "a, [Freight] = @Freight, [ShipName] = @ShipName, [ShipAddress] = @ShipAddress, [" &  _
            "ShipCity] = @ShipCity, [ShipRegion] = @ShipRegion, [ShipPostalCode] = @ShipPosta" &  _
            "lCode, [ShipCountry] = @ShipCountry, [LastEditDate] = @LastEditDate, [CreationDa" &  _
            "te] = @CreationDate FROM dbo.Orders  JOIN CHANGETABLE(VERSION dbo.Orders, ([Orde" &  _
            "rID]), (@OrderID)) CT  ON CT.[OrderID] = dbo.Orders.[OrderID] WHERE (@sync_force" &  _
            "_write = 1 OR CT.SYS_CHANGE_VERSION IS NULL OR CT.SYS_CHANGE_VERSION <= @sync_la" &  _
            "st_received_anchor OR (CT.SYS_CHANGE_CONTEXT IS NOT NULL AND CT.SYS_CHANGE_CONTE" &  _
            "XT = @sync_client_id_binary)) SET @sync_row_count = @@rowcount; IF CHANGE_TRACKI" &  _
            "NG_MIN_VALID_VERSION(object_id(N'dbo.Orders')) > @sync_last_received_anchor RAIS" &  _
            "ERROR (N'SQL Server Change Tracking has cleaned up tracking information for tabl" &  _
            "e ''%s''. To recover from this error, the client must reinitialize its local dat" &  _
            "abase and try again',16,3,N'dbo.Orders') "
        Me.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.NChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EmployeeID", Global.System.Data.SqlDbType.Int))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OrderDate", Global.System.Data.SqlDbType.DateTime))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RequiredDate", Global.System.Data.SqlDbType.DateTime))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShippedDate", Global.System.Data.SqlDbType.DateTime))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipVia", Global.System.Data.SqlDbType.Int))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Freight", Global.System.Data.SqlDbType.Money))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipName", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipAddress", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipCity", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipRegion", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipPostalCode", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ShipCountry", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastEditDate", Global.System.Data.SqlDbType.DateTime))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreationDate", Global.System.Data.SqlDbType.DateTime))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OrderID", Global.System.Data.SqlDbType.Int))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_force_write", Global.System.Data.SqlDbType.Bit))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        param = New Global.System.Data.SqlClient.SqlParameter("@sync_row_count", Global.System.Data.SqlDbType.Int)
        param.Direction = Global.System.Data.ParameterDirection.Output
        Me.UpdateCommand.Parameters.Add(param)
        Me.SelectConflictDeletedRowsCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectConflictDeletedRowsCommand.CommandText = "SELECT CT.[OrderID], CT.SYS_CHANGE_CONTEXT, CT.SYS_CHANGE_VERSION FROM CHANGETAB" &  _
            "LE(CHANGES dbo.Orders, @sync_last_received_anchor) CT WHERE (CT.[OrderID] = @Ord" &  _
            "erID AND CT.SYS_CHANGE_OPERATION = 'D')"
        Me.SelectConflictDeletedRowsCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectConflictDeletedRowsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectConflictDeletedRowsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OrderID", Global.System.Data.SqlDbType.Int))
        Me.SelectConflictUpdatedRowsCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectConflictUpdatedRowsCommand.CommandText = "SELECT dbo.Orders.[OrderID], [CustomerID], [EmployeeID], [OrderDate], [RequiredD" &  _
            "ate], [ShippedDate], [ShipVia], [Freight], [ShipName], [ShipAddress], [ShipCity]" &  _
            ", [ShipRegion], [ShipPostalCode], [ShipCountry], [LastEditDate], [CreationDate]," &  _
            " CT.SYS_CHANGE_CONTEXT, CT.SYS_CHANGE_VERSION FROM dbo.Orders JOIN CHANGETABLE(V" &  _
            "ERSION dbo.Orders, ([OrderID]), (@OrderID)) CT  ON CT.[OrderID] = dbo.Orders.[Or" &  _
            "derID]"
        Me.SelectConflictUpdatedRowsCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectConflictUpdatedRowsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OrderID", Global.System.Data.SqlDbType.Int))
        Me.SelectIncrementalInsertsCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectIncrementalInsertsCommand.CommandText = "IF @sync_initialized = 0 SELECT dbo.Orders.[OrderID], [CustomerID], [EmployeeID]" &  _
            ", [OrderDate], [RequiredDate], [ShippedDate], [ShipVia], [Freight], [ShipName], " &  _
            "[ShipAddress], [ShipCity], [ShipRegion], [ShipPostalCode], [ShipCountry], [LastE" &  _
            "ditDate], [CreationDate] FROM dbo.Orders LEFT OUTER JOIN CHANGETABLE(CHANGES dbo" &  _
            ".Orders, @sync_last_received_anchor) CT ON CT.[OrderID] = dbo.Orders.[OrderID] W" &  _
            "HERE (CT.SYS_CHANGE_CONTEXT IS NULL OR CT.SYS_CHANGE_CONTEXT <> @sync_client_id_" &  _
            "binary) ELSE  BEGIN SELECT dbo.Orders.[OrderID], [CustomerID], [EmployeeID], [Or" &  _
            "derDate], [RequiredDate], [ShippedDate], [ShipVia], [Freight], [ShipName], [Ship" &  _
            "Address], [ShipCity], [ShipRegion], [ShipPostalCode], [ShipCountry], [LastEditDa" &  _
            "te], [CreationDate] FROM dbo.Orders JOIN CHANGETABLE(CHANGES dbo.Orders, @sync_l" &  _
            "ast_received_anchor) CT ON CT.[OrderID] = dbo.Orders.[OrderID] WHERE (CT.SYS_CHA" &  _
            "NGE_OPERATION = 'I' AND CT.SYS_CHANGE_CREATION_VERSION  <= @sync_new_received_an" &  _
            "chor AND (CT.SYS_CHANGE_CONTEXT IS NULL OR CT.SYS_CHANGE_CONTEXT <> @sync_client" &  _
            "_id_binary)); IF CHANGE_TRACKING_MIN_VALID_VERSION(object_id(N'dbo.Orders')) > @" &  _
            "sync_last_received_anchor RAISERROR (N'SQL Server Change Tracking has cleaned up" &  _
            " tracking information for table ''%s''. To recover from this error, the client m" &  _
            "ust reinitialize its local database and try again',16,3,N'dbo.Orders')  END "
        Me.SelectIncrementalInsertsCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_initialized", Global.System.Data.SqlDbType.Bit))
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_new_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalDeletesCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectIncrementalDeletesCommand.CommandText = "IF @sync_initialized > 0  BEGIN SELECT CT.[OrderID] FROM CHANGETABLE(CHANGES dbo" &  _
            ".Orders, @sync_last_received_anchor) CT WHERE (CT.SYS_CHANGE_OPERATION = 'D' AND" &  _
            " CT.SYS_CHANGE_VERSION <= @sync_new_received_anchor AND (CT.SYS_CHANGE_CONTEXT I" &  _
            "S NULL OR CT.SYS_CHANGE_CONTEXT <> @sync_client_id_binary)); IF CHANGE_TRACKING_" &  _
            "MIN_VALID_VERSION(object_id(N'dbo.Orders')) > @sync_last_received_anchor RAISERR" &  _
            "OR (N'SQL Server Change Tracking has cleaned up tracking information for table '" &  _
            "'%s''. To recover from this error, the client must reinitialize its local databa" &  _
            "se and try again',16,3,N'dbo.Orders')  END "
        Me.SelectIncrementalDeletesCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_initialized", Global.System.Data.SqlDbType.Bit))
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_new_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        Me.SelectIncrementalUpdatesCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectIncrementalUpdatesCommand.CommandText = "IF @sync_initialized > 0  BEGIN SELECT dbo.Orders.[OrderID], [CustomerID], [Empl" &  _
            "oyeeID], [OrderDate], [RequiredDate], [ShippedDate], [ShipVia], [Freight], [Ship" &  _
            "Name], [ShipAddress], [ShipCity], [ShipRegion], [ShipPostalCode], [ShipCountry]," &  _
            " [LastEditDate], [CreationDate] FROM dbo.Orders JOIN CHANGETABLE(CHANGES dbo.Ord" &  _
            "ers, @sync_last_received_anchor) CT ON CT.[OrderID] = dbo.Orders.[OrderID] WHERE" &  _
            " (CT.SYS_CHANGE_OPERATION = 'U' AND CT.SYS_CHANGE_VERSION <= @sync_new_received_" &  _
            "anchor AND (CT.SYS_CHANGE_CONTEXT IS NULL OR CT.SYS_CHANGE_CONTEXT <> @sync_clie" &  _
            "nt_id_binary)); IF CHANGE_TRACKING_MIN_VALID_VERSION(object_id(N'dbo.Orders')) >" &  _
            " @sync_last_received_anchor RAISERROR (N'SQL Server Change Tracking has cleaned " &  _
            "up tracking information for table ''%s''. To recover from this error, the client" &  _
            " must reinitialize its local database and try again',16,3,N'dbo.Orders')  END "
        Me.SelectIncrementalUpdatesCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_initialized", Global.System.Data.SqlDbType.Bit))
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_new_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitializeAdapterProperties()
        Me.TableName = "Orders"
    End Sub
End Class
