Public Class CustomersSyncAdapter
    Inherits Global.Microsoft.Synchronization.Data.Server.SyncAdapter
    
    Public Sub New()
        MyBase.New
        Me.InitializeCommands
        Me.InitializeAdapterProperties
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitializeCommands()
        Me.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.InsertCommand.CommandText = ";WITH CHANGE_TRACKING_CONTEXT (@sync_client_id_binary) INSERT INTO dbo.Customers ([Cust" &  _
            "omerID], [CompanyName], [ContactName], [ContactTitle], [Address], [City], [Regio" &  _
            "n], [PostalCode], [Country], [Phone], [Fax], [LastEditDate], [CreationDate]) VAL" &  _
            "UES (@CustomerID, @CompanyName, @ContactName, @ContactTitle, @Address, @City, @R" &  _
            "egion, @PostalCode, @Country, @Phone, @Fax, @LastEditDate, @CreationDate) SET @s" &  _
            "ync_row_count = @@rowcount; IF CHANGE_TRACKING_MIN_VALID_VERSION(object_id(N'dbo." &  _
            "Customers')) > @sync_last_received_anchor RAISERROR (N'SQL Server Change Tracking" &  _
            " has cleaned up tracking information for table ''%s''. To recover from this err" &  _
            "or, the client must reinitialize its local database and try again',16,3,N'dbo.Cu" &  _
            "stomers') "
        Me.InsertCommand.CommandType = Global.System.Data.CommandType.Text
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.NChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CompanyName", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ContactName", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ContactTitle", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Address", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@City", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Region", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PostalCode", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Country", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Phone", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fax", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastEditDate", Global.System.Data.SqlDbType.DateTime))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreationDate", Global.System.Data.SqlDbType.DateTime))
        Dim param As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@sync_row_count", Global.System.Data.SqlDbType.Int)
        param.Direction = Global.System.Data.ParameterDirection.Output
        Me.InsertCommand.Parameters.Add(param)
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.DeleteCommand.CommandText = ";WITH CHANGE_TRACKING_CONTEXT (@sync_client_id_binary) DELETE dbo.Customers FROM " &  _
            "dbo.Customers JOIN CHANGETABLE(VERSION dbo.Customers, ([CustomerID]), (@Customer" &  _
            "ID)) CT  ON CT.[CustomerID] = dbo.Customers.[CustomerID] WHERE (@sync_force_writ" &  _
            "e = 1 OR CT.SYS_CHANGE_VERSION IS NULL OR CT.SYS_CHANGE_VERSION <= @sync_last_re" &  _
            "ceived_anchor OR (CT.SYS_CHANGE_CONTEXT IS NOT NULL AND CT.SYS_CHANGE_CONTEXT = @" &  _
            "sync_client_id_binary)) SET @sync_row_count = @@rowcount; IF CHANGE_TRACKING_MIN" &  _
            "_VALID_VERSION(object_id(N'dbo.Customers')) > @sync_last_received_anchor RAISERR" &  _
            "OR (N'SQL Server Change Tracking has cleaned up tracking information for table '" &  _
            "'%s''. To recover from this error, the client must reinitialize its local databa" &  _
            "se and try again',16,3,N'dbo.Customers') "
        Me.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        Me.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        Me.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.NChar))
        Me.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_force_write", Global.System.Data.SqlDbType.Bit))
        Me.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        param = New Global.System.Data.SqlClient.SqlParameter("@sync_row_count", Global.System.Data.SqlDbType.Int)
        param.Direction = Global.System.Data.ParameterDirection.Output
        Me.DeleteCommand.Parameters.Add(param)
        Me.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.UpdateCommand.CommandText = ";WITH CHANGE_TRACKING_CONTEXT (@sync_client_id_binary) UPDATE dbo.Customers SET [C" &  _
            "ompanyName] = @CompanyName, [ContactName] = @ContactName, [ContactTitle] = @Cont" &  _
            "actTitle, [Address] = @Address, [City] = @City, [Region] = @Region, [PostalCode]" &  _
            " = @PostalCode, [Country] = @Country, [Phone] = @Phone, [Fax] = @Fax, [LastEditD" &  _
            "ate] = @LastEditDate, [CreationDate] = @CreationDate FROM dbo.Customers  JOIN CH" &  _
            "ANGETABLE(VERSION dbo.Customers, ([CustomerID]), (@CustomerID)) CT  ON CT.[Custo" &  _
            "merID] = dbo.Customers.[CustomerID] WHERE (@sync_force_write = 1 OR CT.SYS_CHANGE" &  _
            "_VERSION IS NULL OR CT.SYS_CHANGE_VERSION <= @sync_last_received_anchor OR (CT.SY" &  _
            "S_CHANGE_CONTEXT IS NOT NULL AND CT.SYS_CHANGE_CONTEXT = @sync_client_id_binary))" &  _
            " SET @sync_row_count = @@rowcount; IF CHANGE_TRACKING_MIN_VALID_VERSION(object_id" &  _
            "(N'dbo.Customers')) > @sync_last_received_anchor RAISERROR (N'SQL Server Change T" &  _
            "racking has cleaned up tracking information for table ''%s''. To recover from th" &  _
            "is error, the client must reinitialize its local database and try again',16,3,N'" &  _
            "dbo.Customers') "
        Me.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CompanyName", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ContactName", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ContactTitle", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Address", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@City", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Region", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PostalCode", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Country", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Phone", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fax", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastEditDate", Global.System.Data.SqlDbType.DateTime))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreationDate", Global.System.Data.SqlDbType.DateTime))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.NChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_force_write", Global.System.Data.SqlDbType.Bit))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        param = New Global.System.Data.SqlClient.SqlParameter("@sync_row_count", Global.System.Data.SqlDbType.Int)
        param.Direction = Global.System.Data.ParameterDirection.Output
        Me.UpdateCommand.Parameters.Add(param)
        Me.SelectConflictDeletedRowsCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectConflictDeletedRowsCommand.CommandText = "SELECT CT.[CustomerID], CT.SYS_CHANGE_CONTEXT, CT.SYS_CHANGE_VERSION FROM CHANGET" &  _
            "ABLE(CHANGES dbo.Customers, @sync_last_received_anchor) CT WHERE (CT.[CustomerID" &  _
            "] = @CustomerID AND CT.SYS_CHANGE_OPERATION = 'D')"
        Me.SelectConflictDeletedRowsCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectConflictDeletedRowsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectConflictDeletedRowsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.NChar))
        Me.SelectConflictUpdatedRowsCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectConflictUpdatedRowsCommand.CommandText = "SELECT dbo.Customers.[CustomerID], [CompanyName], [ContactName], [ContactTitle], " &  _
            "[Address], [City], [Region], [PostalCode], [Country], [Phone], [Fax], [LastEditDa" &  _
            "te], [CreationDate], CT.SYS_CHANGE_CONTEXT, CT.SYS_CHANGE_VERSION FROM dbo.Custom" &  _
            "ers JOIN CHANGETABLE(VERSION dbo.Customers, ([CustomerID]), (@CustomerID)) CT  O" &  _
            "N CT.[CustomerID] = dbo.Customers.[CustomerID]"
        Me.SelectConflictUpdatedRowsCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectConflictUpdatedRowsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.NChar))
        Me.SelectIncrementalInsertsCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectIncrementalInsertsCommand.CommandText = "IF @sync_initialized = 0 SELECT dbo.Customers.[CustomerID], [CompanyName], [Conta" &  _
            "ctName], [ContactTitle], [Address], [City], [Region], [PostalCode], [Country], [" &  _
            "Phone], [Fax], [LastEditDate], [CreationDate] FROM dbo.Customers LEFT OUTER JOIN" &  _
            " CHANGETABLE(CHANGES dbo.Customers, @sync_last_received_anchor) CT ON CT.[Custom" &  _
            "erID] = dbo.Customers.[CustomerID] WHERE (CT.SYS_CHANGE_CONTEXT IS NULL OR CT.SY" &  _
            "S_CHANGE_CONTEXT <> @sync_client_id_binary) ELSE  BEGIN SELECT dbo.Customers.[Cu" &  _
            "stomerID], [CompanyName], [ContactName], [ContactTitle], [Address], [City], [Reg" &  _
            "ion], [PostalCode], [Country], [Phone], [Fax], [LastEditDate], [CreationDate] FRO" &  _
            "M dbo.Customers JOIN CHANGETABLE(CHANGES dbo.Customers, @sync_last_received_ancho" &  _
            "r) CT ON CT.[CustomerID] = dbo.Customers.[CustomerID] WHERE (CT.SYS_CHANGE_OPERAT" &  _
            "ION = 'I' AND CT.SYS_CHANGE_CREATION_VERSION  <= @sync_new_received_anchor AND (" &  _
            "CT.SYS_CHANGE_CONTEXT IS NULL OR CT.SYS_CHANGE_CONTEXT <> @sync_client_id_binary)" &  _
            "); IF CHANGE_TRACKING_MIN_VALID_VERSION(object_id(N'dbo.Customers')) > @sync_last_" &  _
            "received_anchor RAISERROR (N'SQL Server Change Tracking has cleaned up tracking i" &  _
            "nformation for table ''%s''. To recover from this error, the client must reinitia" &  _
            "lize its local database and try again',16,3,N'dbo.Customers')  END "
        Me.SelectIncrementalInsertsCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_initialized", Global.System.Data.SqlDbType.Bit))
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_new_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalDeletesCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectIncrementalDeletesCommand.CommandText = "IF @sync_initialized > 0  BEGIN SELECT CT.[CustomerID] FROM CHANGETABLE(CHANGES d" &  _
            "bo.Customers, @sync_last_received_anchor) CT WHERE (CT.SYS_CHANGE_OPERATION = 'D'" &  _
            " AND CT.SYS_CHANGE_VERSION <= @sync_new_received_anchor AND (CT.SYS_CHANGE_CONTE" &  _
            "XT IS NULL OR CT.SYS_CHANGE_CONTEXT <> @sync_client_id_binary)); IF CHANGE_TRACKI" &  _
            "NG_MIN_VALID_VERSION(object_id(N'dbo.Customers')) > @sync_last_received_anchor RA" &  _
            "ISERROR (N'SQL Server Change Tracking has cleaned up tracking information for tab" &  _
            "le ''%s''. To recover from this error, the client must reinitialize its local da" &  _
            "tabase and try again',16,3,N'dbo.Customers')  END "
        Me.SelectIncrementalDeletesCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_initialized", Global.System.Data.SqlDbType.Bit))
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_new_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        Me.SelectIncrementalUpdatesCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectIncrementalUpdatesCommand.CommandText = "IF @sync_initialized > 0  BEGIN SELECT dbo.Customers.[CustomerID], [CompanyName]," &  _
            " [ContactName], [ContactTitle], [Address], [City], [Region], [PostalCode], [Count" &  _
            "ry], [Phone], [Fax], [LastEditDate], [CreationDate] FROM dbo.Customers JOIN CHANG" &  _
            "ETABLE(CHANGES dbo.Customers, @sync_last_received_anchor) CT ON CT.[CustomerID] " &  _
            "= dbo.Customers.[CustomerID] WHERE (CT.SYS_CHANGE_OPERATION = 'U' AND CT.SYS_CHAN" &  _
            "GE_VERSION <= @sync_new_received_anchor AND (CT.SYS_CHANGE_CONTEXT IS NULL OR CT." &  _
            "SYS_CHANGE_CONTEXT <> @sync_client_id_binary)); IF CHANGE_TRACKING_MIN_VALID_VER" &  _
            "SION(object_id(N'dbo.Customers')) > @sync_last_received_anchor RAISERROR (N'SQL " &  _
            "Server Change Tracking has cleaned up tracking information for table ''%s''. To" &  _
            " recover from this error, the client must reinitialize its local database and try" &  _
            " again',16,3,N'dbo.Customers')  END "
        Me.SelectIncrementalUpdatesCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_initialized", Global.System.Data.SqlDbType.Bit))
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_new_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitializeAdapterProperties()
        Me.TableName = "Customers"
    End Sub
End Class
