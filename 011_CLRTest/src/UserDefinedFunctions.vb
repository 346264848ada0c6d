' Scalar SQL functions: one returns a fixed greeting, the other returns two integers' sum inside a
' text.
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Microsoft.SqlServer.Server

Public Class UserDefinedFunctions
    <SqlFunction()> _
    Public Shared Function MeineErsteFunktion() As SqlString
        Return "Hello"
    End Function

    <SqlFunction()> _
    Public Shared Function MeineZweiteFunktion(ByVal a As SqlInt32, ByVal b As SqlInt32) As SqlString
        ' For example, a=2 and b=3 give a text ending in 5.
        Dim ergebnis As Integer = CInt(a) + CInt(b)
        Return "Mein zweites Funktionsergebnis: " & ergebnis.ToString()
    End Function
End Class
