Imports System
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Microsoft.SqlServer.Server

<Serializable()> _
<SqlUserDefinedAggregate(Format.Native)> _
Public Structure Spezialsumme
    Private _meineSumme As SqlDouble

    Public Sub Init()
        _meineSumme = 0
    End Sub

    ' Summieren aller Werte, die in die Funktion eingehen
    Public Sub Accumulate(ByVal value As SqlDouble)
        ' One null value makes the sum null for all later rows.
        _meineSumme += value
    End Sub

    ' Wird beim parallelen Verarbeiten benötigt
    Public Sub Merge(ByVal value As Spezialsumme)
        ' Addition is order-independent, so partial sums can merge in any order.
        _meineSumme += value._meineSumme
    End Sub

    ' Durchsetzung des Endergebnisses als sog. Scalar-Resultat
    Public Function Terminate() As SqlString
        Return _meineSumme.ToString()
    End Function
End Structure
