' TableAdapters of the typed DataSet Daten2: they fill its tables from Daten.mdb (My.Settings.DatenConnectionString)
' through OLE DB.
Namespace Daten2TableAdapters
    
    '''<summary>
    '''Represents the connection and command used to retrieve the data of Bestellungen.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class BestellungenTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Stays Nothing until the Adapter property is first read.
        ''' </summary>
        Private _adapter As Global.System.Data.OleDb.OleDbDataAdapter
        
        Private _connection As Global.System.Data.OleDb.OleDbConnection
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' With ClearBeforeFill True by default, Fill replaces the table's rows; set it to
            ' False to add the rows of several calls to one table.
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend ReadOnly Property Adapter() As Global.System.Data.OleDb.OleDbDataAdapter
            Get
                ' Lazy creation: the first read builds the adapter and its command, and
                ' InitAdapter reads Connection, so a connection from the settings is made as well
                ' if none was set.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Property Connection() As Global.System.Data.OleDb.OleDbConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' _connection is assigned before Adapter is read: if the adapter does not exist
                ' yet, InitAdapter then builds its command with this value rather than a
                ' connection from the settings.
                Me._connection = value
                ' Keeps an already built adapter's command on the new connection, so Fill uses it.
                Me.Adapter.SelectCommand.Connection = value
            End Set
        End Property
        
        Public Property ClearBeforeFill() As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.OleDb.OleDbConnection
            ' The connection is not opened here; OleDbDataAdapter.Fill opens a closed connection
            ' itself and closes it again afterwards.
            Me._connection.ConnectionString = Global.Crystal_Report.My.MySettings.Default.DatenConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.OleDb.OleDbDataAdapter
            ' Selects only the BestellNr column, in ascending order.
            Me._adapter.SelectCommand = New Global.System.Data.OleDb.OleDbCommand( _
                "SELECT BestellNr FROM Bestellungen ORDER BY BestellNr", Me.Connection)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Overloads Function Fill(ByVal dataTable As Daten2.BestellungenDataTable) As Integer
            ' Rows from an earlier Fill are removed first when ClearBeforeFill is set.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' Returns the number of rows the adapter added, 0 when the query finds none.
            Return Me.Adapter.Fill(dataTable)
        End Function
    End Class
    
    '''<summary>
    '''Represents the connection and command used to retrieve the data of RechnungsAbfrage.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class RechnungsAbfrageTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private _adapter As Global.System.Data.OleDb.OleDbDataAdapter
        
        Private _connection As Global.System.Data.OleDb.OleDbConnection
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend ReadOnly Property Adapter() As Global.System.Data.OleDb.OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Property Connection() As Global.System.Data.OleDb.OleDbConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                Me.Adapter.SelectCommand.Connection = value
            End Set
        End Property
        
        Public Property ClearBeforeFill() As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.OleDb.OleDbConnection
            Me._connection.ConnectionString = Global.Crystal_Report.My.MySettings.Default.DatenConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.OleDb.OleDbDataAdapter
            Me._adapter.SelectCommand = New Global.System.Data.OleDb.OleDbCommand( _
                "SELECT Artikelname, BestellNr, KundenCode, Versanddatum, Empfaenger, Strasse, Ort, PLZ, ArtikelNr, " & _
                "Einzelpreis, Anzahl FROM RechnungsAbfrage WHERE (BestellNr = ?)", Me.Connection)
            ' OLE DB binds parameters by position, not by name: this single parameter fills the
            ' one ? in the WHERE clause, and Fill addresses it as Parameters(0).
            Me._adapter.SelectCommand.Parameters.Add("BestellNr", Global.System.Data.OleDb.OleDbType.[Integer])
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Overloads Function Fill(ByVal dataTable As Daten2.RechnungsAbfrageDataTable, ByVal BestellNr As Integer) As Integer
            ' Set on every call, so each Fill queries only its own order; e.g. Fill(t, 5) loads
            ' just the invoice rows whose BestellNr is 5.
            Me.Adapter.SelectCommand.Parameters(0).Value = BestellNr
            If (Me.ClearBeforeFill = true) Then
                ' Without this clear, a second Fill for another order would leave the first
                ' order's rows in the table next to the new ones.
                dataTable.Clear
            End If
            Return Me.Adapter.Fill(dataTable)
        End Function
    End Class
End Namespace
