''' <summary>The form's typed DataSet: one table Umsatzentwicklung with the year, its turnover and its profit.</summary>
Public Class DataSet1
    Inherits System.Data.DataSet

    Public Sub New()
        Me.DataSetName = "DataSet1"
        Dim table As New System.Data.DataTable("Umsatzentwicklung")
        table.Columns.Add("Jahr", GetType(Integer))
        table.Columns.Add("Umsatz", GetType(Decimal))
        table.Columns.Add("Gewinn", GetType(Decimal))
        Me.Tables.Add(table)
    End Sub
End Class
