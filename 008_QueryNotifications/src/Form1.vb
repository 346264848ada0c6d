Imports System.Data.SqlClient
Imports System.Security.Permissions

Public Class Form1

    ''' <summary>
    ''' Notifications need a two-part table name and an explicit column list, so keep both if
    ''' this query changes.
    ''' </summary>
    Const SQLSTR As String = "SELECT CustomerID, CompanyName, " _
      + "ContactName, ContactTitle " _
      + "FROM dbo.Customers ORDER BY CompanyName"
    Private csb As SqlConnectionStringBuilder = Nothing
    Private conn As SqlConnection = Nothing
    Private cmd As SqlCommand = Nothing
    Private ds As DataSet = Nothing
    ' Den folgenden Text bitte immer in einer Zeile schreiben!
    Dim count As Integer = 0
    ''' <summary>
    ''' With count = 3 this reads "3 Änderungen sind aufgetreten."
    ''' </summary>
    Const msg As String = "{0} Änderungen sind aufgetreten."

    Private Function canRequestNotifications() As Boolean

        ' In ASP.NET 2.0, der Code wird nur in Partial Trust aufgerufen, wenn
        ' SqlClientPermission verfügbar ist. Zum Bereitstellen der Argumente,
        ' die erforderlich sind, um Benachrichtigung weise verfügbar zu sind
        ' von Bedeutung, ist es notwendig, diese eingeschränkte Vertrauens-
        ' stufe zu erkennen, bevor Benachrichtigungen angefordert werden.

        Try
            Dim perm As SqlClientPermission = New SqlClientPermission( _
              PermissionState.Unrestricted)
            perm.Demand()
            Return True
        Catch
            ' Any exception counts as lacking permission, which leaves Button1 disabled.
            Return False
        End Try

    End Function

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)

        ' Nach der Benachrichtigungsunterstützung fragen (nicht in
        ' eingeschränktem Vertrauensstufe)
        Button1.Enabled = canRequestNotifications()

        ' connection string builder
        csb = New SqlConnectionStringBuilder
        csb.DataSource = ".\SQLEXPRESS"
        csb.IntegratedSecurity = True
        csb.InitialCatalog = "Northwind"
        ' csb is set before the base call, so Load handlers already see the connection string.
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' Requires cmd and ds to exist, so it is only valid after Button1_Click has run.
    ''' </summary>
    Private Sub getData()

        ' zuerst das Dataset leeren
        ' Mono's grid misses the table's reset while bound, and stays empty: unbind it, the lines after Fill bind it again.
        DataGridView1.DataSource = Nothing
        ds.Clear()

        ' Vorhandene Datenabhängigkeit löschen
        cmd.Notification = Nothing

        ' Dann eine neue Datenabhängigkeit erstellen
        ' und an den Befehl binden
        Dim dep As SqlDependency = New SqlDependency(cmd)
        AddHandler dep.OnChange, AddressOf dep_OnChange
        ' Werte aus Datenbank holen und in Grid anzeigen
        Dim da As SqlDataAdapter = New SqlDataAdapter(cmd)
        ' Fill opens and closes the connection itself when it is closed.
        da.Fill(ds, "Customers")
        DataGridView1.DataSource = ds
        DataGridView1.DataMember = "Customers"
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, _
        ByVal e As EventArgs) Handles Button1.Click

        count = 0
        ToolStripStatusLabel1.Text = String.Format(msg, count)

        ' QueryNotification-Dienst anhalten und neu starten
        ' um sicherzustellen, dass der Server einwandfrei funktioniert.
        ' In ASP.NET Web-Apps ist es am besten, dies Global.asax oder
        ' eine einmalige Seite laden lassen.
        SqlDependency.Stop(csb.ConnectionString)
        ' Start has to run before getData creates a dependency, or no notifications are
        ' delivered.
        SqlDependency.Start(csb.ConnectionString)

        ' Connection, command and dataset are created once and reused on later clicks.
        If IsNothing(conn) Then
            conn = New SqlConnection(csb.ConnectionString)
        End If

        If IsNothing(cmd) Then
            cmd = New SqlCommand(SQLSTR, conn)
        End If

        If IsNothing(ds) Then
            ds = New DataSet
        End If

        getData()

    End Sub


    Private Sub dep_OnChange(ByVal sender As Object, _
      ByVal e As SqlNotificationEventArgs)

        ' Im Hintergrundthread ausgelöstes Ereignis.
        '
        ' Datenhaltung/Formular nicht direkt berühren. Zuerst die Freigabe
        ' in Synchronisierungskontext aufheben.
        If Me.InvokeRequired Then
            ' The handler runs on a background thread. This re-enters it on the UI thread with
            ' the same arguments, and Exit Sub stops the background pass from touching the
            ' grid or labels.
            Me.BeginInvoke( _
              New OnChangeEventHandler(AddressOf dep_OnChange), _
              New Object() {sender, e})
            Exit Sub
        End If

        ' Die Abhängigkeit und den Ereignishandler von der Aktivierung
        ' befreien. In Besprechung der vorhandenen Verwendungsmuster
        ' finden Sie weitere Informationen.
        Dim dep As SqlDependency = CType(sender, SqlDependency)
        ' Each dependency fires only once, so its handler is detached here and getData
        ' registers a fresh one for the next change.
        RemoveHandler dep.OnChange, AddressOf dep_OnChange

        ' Verwendung anzeigen
        count += 1
        ToolStripStatusLabel1.Text = _
           String.Format(msg, count)
        ' Einzelheiten anzeigen
        ListBox1.Items.Clear()
        ListBox1.Items.Add("Type: " + e.Type.ToString)
        ListBox1.Items.Add("Source: " + e.Source.ToString)
        ListBox1.Items.Add("Info: " + e.Info.ToString)

        ' Werte aus Datenbank holen und in Grid anzeigen
        getData()
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As EventArgs)

        ' Entfernt die SqlDependency-Instanz aus der Anwendungsdomäne
        SqlDependency.Stop(csb.ConnectionString)

        If Not IsNothing(conn) Then
            conn.Close()
        End If

        ' Standardbehandlung für Beendigungsereignis aufrufen
        MyBase.OnClosed(e)
    End Sub

End Class
