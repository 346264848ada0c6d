Public Class CategoriesSyncAdapter
    Inherits Global.Microsoft.Synchronization.Data.Server.SyncAdapter
    
    Public Sub New()
        MyBase.New
        Me.InitializeCommands
        Me.InitializeAdapterProperties
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitializeCommands()
        Me.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.InsertCommand.CommandText = " SET IDENTITY_INSERT dbo.Categories ON ;WITH CHANGE_TRACKING_CONTEXT (@sync_clie" &  _
            "nt_id_binary) INSERT INTO dbo.Categories ([CategoryID], [CategoryName], [Descrip" &  _
            "tion], [Picture], [LastEditDate], [CreationDate]) VALUES (@CategoryID, @Category" &  _
            "Name, @Description, @Picture, @LastEditDate, @CreationDate) SET @sync_row_count " &  _
            "= @@rowcount; IF CHANGE_TRACKING_MIN_VALID_VERSION(object_id(N'dbo.Categories'))" &  _
            " > @sync_last_received_anchor RAISERROR (N'SQL Server Change Tracking has cleane" &  _
            "d up tracking information for table ''%s''. To recover from this error, the clie" &  _
            "nt must reinitialize its local database and try again',16,3,N'dbo.Categories')  " &  _
            "SET IDENTITY_INSERT dbo.Categories OFF "
        Me.InsertCommand.CommandType = Global.System.Data.CommandType.Text
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CategoryID", Global.System.Data.SqlDbType.Int))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CategoryName", Global.System.Data.SqlDbType.NVarChar))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Description", Global.System.Data.SqlDbType.NText))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Picture", Global.System.Data.SqlDbType.Image))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastEditDate", Global.System.Data.SqlDbType.DateTime))
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreationDate", Global.System.Data.SqlDbType.DateTime))
        Dim param As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@sync_row_count", Global.System.Data.SqlDbType.Int)
        param.Direction = Global.System.Data.ParameterDirection.Output
        Me.InsertCommand.Parameters.Add(param)
        Me.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.DeleteCommand.CommandText = ";WITH CHANGE_TRACKING_CONTEXT (@sync_client_id_binary) DELETE dbo.Categories FRO" &  _
            "M dbo.Categories JOIN CHANGETABLE(VERSION dbo.Categories, ([CategoryID]), (@Cate" &  _
            "goryID)) CT  ON CT.[CategoryID] = dbo.Categories.[CategoryID] WHERE (@sync_force" &  _
            "_write = 1 OR CT.SYS_CHANGE_VERSION IS NULL OR CT.SYS_CHANGE_VERSION <= @sync_la" &  _
            "st_received_anchor OR (CT.SYS_CHANGE_CONTEXT IS NOT NULL AND CT.SYS_CHANGE_CONTE" &  _
            "XT = @sync_client_id_binary)) SET @sync_row_count = @@rowcount; IF CHANGE_TRACKI" &  _
            "NG_MIN_VALID_VERSION(object_id(N'dbo.Categories')) > @sync_last_received_anchor " &  _
            "RAISERROR (N'SQL Server Change Tracking has cleaned up tracking information for " &  _
            "table ''%s''. To recover from this error, the client must reinitialize its local" &  _
            " database and try again',16,3,N'dbo.Categories') "
        Me.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        Me.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        Me.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CategoryID", Global.System.Data.SqlDbType.Int))
        Me.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_force_write", Global.System.Data.SqlDbType.Bit))
        Me.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        param = New Global.System.Data.SqlClient.SqlParameter("@sync_row_count", Global.System.Data.SqlDbType.Int)
        param.Direction = Global.System.Data.ParameterDirection.Output
        Me.DeleteCommand.Parameters.Add(param)
        Me.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.UpdateCommand.CommandText = ";WITH CHANGE_TRACKING_CONTEXT (@sync_client_id_binary) UPDATE dbo.Categories SET" &  _
            " [CategoryName] = @CategoryName, [Description] = @Description, [Picture] = @Pict" &  _
            "ure, [LastEditDate] = @LastEditDate, [CreationDate] = @CreationDate FROM dbo.Cat" &  _
            "egories  JOIN CHANGETABLE(VERSION dbo.Categories, ([CategoryID]), (@CategoryID))" &  _
            " CT  ON CT.[CategoryID] = dbo.Categories.[CategoryID] WHERE (@sync_force_write =" &  _
            " 1 OR CT.SYS_CHANGE_VERSION IS NULL OR CT.SYS_CHANGE_VERSION <= @sync_last_recei" &  _
            "ved_anchor OR (CT.SYS_CHANGE_CONTEXT IS NOT NULL AND CT.SYS_CHANGE_CONTEXT = @sy" &  _
            "nc_client_id_binary)) SET @sync_row_count = @@rowcount; IF CHANGE_TRACKING_MIN_V" &  _
            "ALID_VERSION(object_id(N'dbo.Categories')) > @sync_last_received_anchor RAISERRO" &  _
            "R (N'SQL Server Change Tracking has cleaned up tracking information for table ''" &  _
            "%s''. To recover from this error, the client must reinitialize its local databas" &  _
            "e and try again',16,3,N'dbo.Categories') "
        Me.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CategoryName", Global.System.Data.SqlDbType.NVarChar))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Description", Global.System.Data.SqlDbType.NText))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Picture", Global.System.Data.SqlDbType.Image))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastEditDate", Global.System.Data.SqlDbType.DateTime))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CreationDate", Global.System.Data.SqlDbType.DateTime))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CategoryID", Global.System.Data.SqlDbType.Int))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_force_write", Global.System.Data.SqlDbType.Bit))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        param = New Global.System.Data.SqlClient.SqlParameter("@sync_row_count", Global.System.Data.SqlDbType.Int)
        param.Direction = Global.System.Data.ParameterDirection.Output
        Me.UpdateCommand.Parameters.Add(param)
        Me.SelectConflictDeletedRowsCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectConflictDeletedRowsCommand.CommandText = "SELECT CT.[CategoryID], CT.SYS_CHANGE_CONTEXT, CT.SYS_CHANGE_VERSION FROM CHANGE" &  _
            "TABLE(CHANGES dbo.Categories, @sync_last_received_anchor) CT WHERE (CT.[Category" &  _
            "ID] = @CategoryID AND CT.SYS_CHANGE_OPERATION = 'D')"
        Me.SelectConflictDeletedRowsCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectConflictDeletedRowsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectConflictDeletedRowsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CategoryID", Global.System.Data.SqlDbType.Int))
        Me.SelectConflictUpdatedRowsCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectConflictUpdatedRowsCommand.CommandText = "SELECT dbo.Categories.[CategoryID], [CategoryName], [Description], [Picture], [L" &  _
            "astEditDate], [CreationDate], CT.SYS_CHANGE_CONTEXT, CT.SYS_CHANGE_VERSION FROM " &  _
            "dbo.Categories JOIN CHANGETABLE(VERSION dbo.Categories, ([CategoryID]), (@Catego" &  _
            "ryID)) CT  ON CT.[CategoryID] = dbo.Categories.[CategoryID]"
        Me.SelectConflictUpdatedRowsCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectConflictUpdatedRowsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CategoryID", Global.System.Data.SqlDbType.Int))
        Me.SelectIncrementalInsertsCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectIncrementalInsertsCommand.CommandText = "IF @sync_initialized = 0 SELECT dbo.Categories.[CategoryID], [CategoryName], [De" &  _
            "scription], [Picture], [LastEditDate], [CreationDate] FROM dbo.Categories LEFT O" &  _
            "UTER JOIN CHANGETABLE(CHANGES dbo.Categories, @sync_last_received_anchor) CT ON " &  _
            "CT.[CategoryID] = dbo.Categories.[CategoryID] WHERE (CT.SYS_CHANGE_CONTEXT IS NU" &  _
            "LL OR CT.SYS_CHANGE_CONTEXT <> @sync_client_id_binary) ELSE  BEGIN SELECT dbo.Ca" &  _
            "tegories.[CategoryID], [CategoryName], [Description], [Picture], [LastEditDate]," &  _
            " [CreationDate] FROM dbo.Categories JOIN CHANGETABLE(CHANGES dbo.Categories, @sy" &  _
            "nc_last_received_anchor) CT ON CT.[CategoryID] = dbo.Categories.[CategoryID] WHE" &  _
            "RE (CT.SYS_CHANGE_OPERATION = 'I' AND CT.SYS_CHANGE_CREATION_VERSION  <= @sync_n" &  _
            "ew_received_anchor AND (CT.SYS_CHANGE_CONTEXT IS NULL OR CT.SYS_CHANGE_CONTEXT <" &  _
            "> @sync_client_id_binary)); IF CHANGE_TRACKING_MIN_VALID_VERSION(object_id(N'dbo" &  _
            ".Categories')) > @sync_last_received_anchor RAISERROR (N'SQL Server Change Track" &  _
            "ing has cleaned up tracking information for table ''%s''. To recover from this e" &  _
            "rror, the client must reinitialize its local database and try again',16,3,N'dbo." &  _
            "Categories')  END "
        Me.SelectIncrementalInsertsCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_initialized", Global.System.Data.SqlDbType.Bit))
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        Me.SelectIncrementalInsertsCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_new_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalDeletesCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectIncrementalDeletesCommand.CommandText = "IF @sync_initialized > 0  BEGIN SELECT CT.[CategoryID] FROM CHANGETABLE(CHANGES " &  _
            "dbo.Categories, @sync_last_received_anchor) CT WHERE (CT.SYS_CHANGE_OPERATION = " &  _
            "'D' AND CT.SYS_CHANGE_VERSION <= @sync_new_received_anchor AND (CT.SYS_CHANGE_CO" &  _
            "NTEXT IS NULL OR CT.SYS_CHANGE_CONTEXT <> @sync_client_id_binary)); IF CHANGE_TR" &  _
            "ACKING_MIN_VALID_VERSION(object_id(N'dbo.Categories')) > @sync_last_received_anc" &  _
            "hor RAISERROR (N'SQL Server Change Tracking has cleaned up tracking information " &  _
            "for table ''%s''. To recover from this error, the client must reinitialize its l" &  _
            "ocal database and try again',16,3,N'dbo.Categories')  END "
        Me.SelectIncrementalDeletesCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_initialized", Global.System.Data.SqlDbType.Bit))
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_new_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalDeletesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
        Me.SelectIncrementalUpdatesCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me.SelectIncrementalUpdatesCommand.CommandText = "IF @sync_initialized > 0  BEGIN SELECT dbo.Categories.[CategoryID], [CategoryNam" &  _
            "e], [Description], [Picture], [LastEditDate], [CreationDate] FROM dbo.Categories" &  _
            " JOIN CHANGETABLE(CHANGES dbo.Categories, @sync_last_received_anchor) CT ON CT.[" &  _
            "CategoryID] = dbo.Categories.[CategoryID] WHERE (CT.SYS_CHANGE_OPERATION = 'U' A" &  _
            "ND CT.SYS_CHANGE_VERSION <= @sync_new_received_anchor AND (CT.SYS_CHANGE_CONTEXT" &  _
            " IS NULL OR CT.SYS_CHANGE_CONTEXT <> @sync_client_id_binary)); IF CHANGE_TRACKIN" &  _
            "G_MIN_VALID_VERSION(object_id(N'dbo.Categories')) > @sync_last_received_anchor R" &  _
            "AISERROR (N'SQL Server Change Tracking has cleaned up tracking information for t" &  _
            "able ''%s''. To recover from this error, the client must reinitialize its local " &  _
            "database and try again',16,3,N'dbo.Categories')  END "
        Me.SelectIncrementalUpdatesCommand.CommandType = Global.System.Data.CommandType.Text
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_initialized", Global.System.Data.SqlDbType.Bit))
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_last_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_new_received_anchor", Global.System.Data.SqlDbType.BigInt))
        Me.SelectIncrementalUpdatesCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sync_client_id_binary", Global.System.Data.SqlDbType.VarBinary))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitializeAdapterProperties()
        Me.TableName = "Categories"
    End Sub
End Class
