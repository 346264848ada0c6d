Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Microsoft.SqlServer.Server

Public Class StoredProcedures
    'vv   Variante 1 in der Kombination mit (V)   vv
    <SqlProcedure()> _
    Public Shared Sub ZinsesZins(ByVal Betrag As SqlSingle, _
                                 ByVal Startjahr As SqlInt16, _
                                 ByVal Laufzeit As SqlInt16, _
                                 ByVal Zins As SqlSingle)

        Dim Jahr As Integer
        Dim Pipe As SqlPipe = SqlContext.Pipe
        Dim Record As SqlDataRecord

        'vv   (V)
        Dim Spalten(1) As SqlMetaData
        Spalten(0) = New SqlMetaData("Jahr", SqlDbType.Int)
        Spalten(1) = New SqlMetaData("Betrag", SqlDbType.Float)
        ' One record is reused for every row; its fields are overwritten before each send.
        Record = New SqlDataRecord(Spalten)
        '^^   Ende (V) Methode 1  ^^

        ' Ausgabe der Ergebnistabelle starten
        Pipe.SendResultsStart(Record)
        Jahr = Startjahr

        ' Runs Laufzeit+1 times, year 0 being the unchanged amount; Betrag 1000, Zins 5, Laufzeit
        ' 2 gives 1000, 1050, 1102.5.
        For i As Integer = 0 To Laufzeit
            'vv   (V)
            Record.SetInt32(0, Jahr)
            Record.SetSqlDouble(1, CSng(Betrag) * Math.Pow((1 + CDbl(Zins) / 100), i))
            '^^   Ende (V)  ^^

            'Jahr weiterzählen und Zeile senden
            Jahr = Jahr + 1
            Pipe.SendResultsRow(Record)
        Next
        ' Ausgabe der Ergebnistabelle beenden
        Pipe.SendResultsEnd()
    End Sub
    '^^   Ende Variante 1  ^^

    <SqlProcedure()> _
    Public Shared Sub Test_SP2()
        ' Verbindung zur lokalen SQL-Server-Datenbank aufbauen
        Dim cn As SqlConnection = New SqlConnection()
        ' The context connection runs inside the caller's session and transaction.
        cn.ConnectionString = "context connection = true"
        cn.Open()

        Dim cms As SqlCommand = New SqlCommand("SELECT * FROM Artikel", cn)
        Try
            SqlContext.Pipe.Send(cms.ExecuteReader())
        Finally
            ' Closing the connection closes its reader too.
            cn.Close()
        End Try
    End Sub

    'vv   Variante 2   vv
    <SqlProcedure()> _
    Public Shared Function Test_SP(ByVal Startwert As SqlInt16, _
                                   ByVal Countup As SqlInt16, _
                                   ByRef output As SqlInt16) As SqlInt32
        ' Returns the value output held on entry; Startwert 3, Countup 4, output 9 returns 9 and
        ' sets output to 7.
        Test_SP = output ' der ursprüngliche Wert des Parameters wird ausgegeben
        output = Startwert + Countup
    End Function
    '^^   Ende Variante 2  ^^
End Class
