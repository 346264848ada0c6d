' Lets the user browse and change a SQL Server through the SQL-DMO COM library. The server name
' comes from ComboBox1, and all output is written to ListBox1. Most button handlers build their
' own SQLServer object, connect with the same login settings, do one job and disconnect in a
' Finally block, so no connection is shared between clicks. Form1_Load fills in the server
' selection that every connecting handler reads.
Imports SQLDMO

Public Class Form1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '******************************************
        'Auflisten aller Datenbanken auf dem Server
        '******************************************
        'SQLDMO Klasse
        Dim SQLServer1 As New SQLDMO.SQLServer
        'Verbindung zum Server
        With SQLServer1
            ' LoginSecure makes the connection use Windows authentication, and LoginTimeout stops
            ' waiting for a login after 8 seconds.
            .LoginSecure = True
            .LoginTimeout = 8
            ' Connect runs before the Try, so if it fails the exception leaves the handler without
            ' reaching DisConnect.
            .Connect(ComboBox1.Text, "sa", "")
        End With

        Try
            'Liste der Datenbanken
            Me.ListBox1.Items.Add("Datenbanken auf dem Server")
            ' The list is not cleared first, so each click appends a full new listing below the
            ' old one.
            Me.ListBox1.Items.Add("--------------------------------------------")

            Dim j As Integer
            Dim k As Integer
            ' SQL-DMO collections are indexed from 1 to Count, so a server with 4 databases runs j
            ' = 1 to 4.
            For j = 1 To SQLServer1.Databases.Count
                Me.ListBox1.Items.Add(SQLServer1.Databases.Item(j).Name)
                Me.ListBox1.Items.Add("---------")
                For k = 1 To SQLServer1.Databases.Item(j).Tables.Count
                    ' Only user tables are listed here; system tables are skipped, unlike the
                    ' listing in Button5_Click.
                    If SQLServer1.Databases.Item(j).Tables.Item(k).SystemObject = False Then
                        Me.ListBox1.Items.Add("     " & SQLServer1.Databases.Item(j).Tables.Item(k).Name)
                    End If
                Next k
                ' The empty entry separates one database's block from the next.
                Me.ListBox1.Items.Add("")
            Next
        Finally
            SQLServer1.DisConnect()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '*****************
        '-Create Database
        '*****************
        Dim MeinServer As New SQLDMO.SQLServer
        Dim MeineDatenbank As New SQLDMO.Database

        With MeinServer
            .LoginSecure = True
            .LoginTimeout = 8
            .Connect(ComboBox1.Text, "sa", "")
        End With

        ' Databases.Add creates the database named Buchhaltung on the server; if it throws,
        ' Finally still disconnects before the exception propagates.
        Try
            'Datenbankname
            MeineDatenbank.Name = "Buchhaltung"
            'Neue Datenbank erzeugen
            MeinServer.Databases.Add(MeineDatenbank)
        Finally
            MeinServer.DisConnect()
        End Try
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selects the third entry, so the combo box needs at least three items or this assignment
        ' raises an exception.
        Me.ComboBox1.SelectedIndex = 2
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '**************
        'Nutzer auflisten
        '**************
        Dim SQLServer1 As New SQLDMO.SQLServer
        Dim Database1 As New SQLDMO.Database

        With SQLServer1
            .LoginSecure = True
            .LoginTimeout = 8
            .Connect(Me.ComboBox1.Text, "sa", "")
        End With

        Try
            ' The database is fetched by name rather than by index, so only the users of FirmaSQL
            ' are listed.
            Database1 = SQLServer1.Databases.Item("FirmaSQL")

            ' Unlike Button1_Click, the list is cleared so only this result is shown.
            Me.ListBox1.Items.Clear()
            Dim i As Integer
            For i = 1 To Database1.Users.Count
                Me.ListBox1.Items.Add(Database1.Users.Item(i).Name)
            Next i
        Finally
            SQLServer1.DisConnect()
        End Try

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        '*************************
        '-Server gruppe mit Server
        '*************************
        Dim oSApp As SQLDMO.Application = New SQLDMO.Application

        ' No SQLServer connection is made here; the groups and their registered servers are read
        ' through the SQL-DMO Application object.
        Me.ListBox1.Items.Clear()
        Dim I As Integer, n As Integer
        For I = 1 To oSApp.ServerGroups.Count
            Me.ListBox1.Items.Add(oSApp.ServerGroups.Item(I).Name)
            For n = 1 To oSApp.ServerGroups.Item(I).RegisteredServers.Count
                ' Each server is indented beneath the group it belongs to.
                Me.ListBox1.Items.Add("       Server: " & oSApp.ServerGroups.Item(I).RegisteredServers.Item(n).Name)
            Next
        Next I
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        '******************
        'Datenbanken und Tabellen
        '******************
        Dim SQLServer1 As New SQLDMO.SQLServer
        Dim Database1 As New SQLDMO.Database
        Dim Table1 As New SQLDMO.Table
        With SQLServer1
            .LoginSecure = True
            .LoginTimeout = 8
            .Connect(Me.ComboBox1.Text, "sa", "")
        End With

        Try
            Me.ListBox1.Items.Clear()
            Dim i As Integer, t As Integer
            For i = 1 To SQLServer1.Databases.Count
                Database1 = SQLServer1.Databases.Item(i)
                Me.ListBox1.Items.Add(Database1.Name)
                For t = 1 To Database1.Tables.Count
                    Table1 = Database1.Tables.Item(t)
                    ' Every table is listed, system tables included, each prefixed with an arrow
                    ' under its database.
                    Me.ListBox1.Items.Add("    > " & Table1.Name)
                Next
            Next i
        Finally
            SQLServer1.DisConnect()
        End Try
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        '****************
        'Tabelle löschen
        '****************
        Dim SQLServer1 As New SQLDMO.SQLServer
        Dim Database1 As New SQLDMO.Database
        With SQLServer1
            .LoginSecure = True
            .LoginTimeout = 8
            .Connect(Me.ComboBox1.Text, "sa", "")
        End With
        SQLServer1.DisConnect()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        '******************
        'Tabelle anlegen
        '******************
        Dim SQLServer1 As New SQLDMO.SQLServer
        Dim Database1 As New SQLDMO.Database
        Dim Table1 As New SQLDMO.Table
        Dim Column1 As New SQLDMO.Column
        With SQLServer1
            .LoginSecure = True
            .LoginTimeout = 8
            .Connect(Me.ComboBox1.Text, "sa", "")
        End With

        ' The column is added to the table before the table goes into the database's Tables
        ' collection, because adding it there creates the table on the server with the columns it
        ' holds at that moment.
        Try
            'Column
            Column1.Name = "Nachnamen"
            Column1.Datatype = "varchar"
            ' Together with the datatype this gives a varchar column of at most 25 characters.
            Column1.Length = 25
            'Tabelle
            Table1.Name = "TestTable"
            'Column-Objekte in die Tabelle einbinden
            Table1.Columns.Add(Column1)
            'Tabelle in die DB einbinden
            SQLServer1.Databases.Item("firmasql").Tables.Add(Table1)
        Finally
            SQLServer1.DisConnect()
        End Try


    End Sub
End Class
