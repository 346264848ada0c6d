Imports System.Data.SqlTypes

''' <summary>SQL Server's part for the CLR objects that run outside it (the README's example).</summary>
Public Class Part011Tests
    <Fact>
    Public Sub Functions_ReturnTheirTexts()
        ' Value gives the plain String inside the returned SqlString.
        Assert.Equal("Hello", CLR_Test.UserDefinedFunctions.MeineErsteFunktion().Value)
        Assert.Equal("Mein zweites Funktionsergebnis: 3", CLR_Test.UserDefinedFunctions.MeineZweiteFunktion(1, 2).Value)
    End Sub

    <Fact>
    Public Sub MeineZweiteFunktion_WithNull_Throws()
        ' A SqlInt32.Null argument makes reading its Value throw SqlNullValueException, and the
        ' function lets it through.
        Assert.Throws(Of SqlNullValueException)(Function() CLR_Test.UserDefinedFunctions.MeineZweiteFunktion(SqlInt32.Null, 2))
    End Sub

    <Fact>
    Public Sub Spezialsumme_SumsTwoMergedGroups()
        Dim a, b As New CLR_Test.Spezialsumme
        a.Init() : a.Accumulate(1.5) : a.Accumulate(2)
        b.Init() : b.Accumulate(3)
        ' Merge adds the second group's partial sum: 1.5 + 2 + 3 = 6.5, written with a comma as
        ' the decimal separator.
        a.Merge(b)
        Assert.Equal("6,5", a.Terminate().Value)
    End Sub

    <Fact>
    Public Sub Spezialsumme_WithANull_IsNull()
        Dim a As New CLR_Test.Spezialsumme
        ' A single null among the values makes the whole result "Null", even though the other
        ' values are numbers.
        a.Init() : a.Accumulate(1) : a.Accumulate(SqlDouble.Null) : a.Accumulate(2)
        Assert.Equal("Null", a.Terminate().Value)
    End Sub

    <Fact>
    Public Sub Test_SP_ReturnsTheOldOutputAndSetsTheSum()
        Dim output As SqlInt16 = 9
        ' The procedure returns the output parameter's incoming value, 9, and sets the parameter
        ' to 3 + 4 = 7.
        Assert.Equal(9, CLR_Test.StoredProcedures.Test_SP(3, 4, output).Value)
        Assert.Equal(7S, output.Value)
    End Sub
End Class
