' Rejects inserts into Warenkorb that contain an expensive item. The trigger reads the Inserted
' pseudo-table over the context connection and rolls back the current transaction whenever a row's
' Preis exceeds 100.
Imports System
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Microsoft.SqlServer.Server
Imports System.Transactions

Public Class Triggers
    <SqlTrigger(Name:="InsWarenkorb", Target:="Warenkorb", Event:="FOR INSERT")> _
    Public Shared Sub Trigger1()
        Dim Verbindung As SqlConnection = New SqlConnection("context connection = true")
        Verbindung.Open()

        Dim Kommando As SqlCommand = New SqlCommand("SELECT * FROM Inserted", Verbindung)
        Dim Ergebnis As SqlDataReader = Kommando.ExecuteReader()

        Dim ArtikelPreis As Double
        Do While Ergebnis.Read()
            Try
                ' A Preis of 150 converts to 150.0 and triggers Rollback, while exactly 100 is let
                ' through.
                ArtikelPreis = CDbl(Ergebnis.Item("Preis"))
                If ArtikelPreis > 100 Then
                    Transaction.Current.Rollback()
                End If
            Catch ex As Exception

            End Try
        Loop
        Ergebnis.Close()
        Verbindung.Close()
    End Sub

End Class
