' Stand-in for Crystal Reports' Windows Forms viewer: without the report's layout it shows the report's data
' plainly, the rows of its data source's first table (the invoice rows of 024), in a read-only grid.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly rows As New DataGridView()
        Private source As Object

        Public Sub New()
            rows.Name = "ReportRows"
            rows.Dock = DockStyle.Fill
            rows.ReadOnly = True
            rows.AllowUserToAddRows = False
            rows.AllowUserToDeleteRows = False
            Controls.Add(rows)
        End Sub

        Public Property ActiveViewIndex() As Integer
        Public Property DisplayGroupTree() As Boolean
        Public Property EnableDrillDown() As Boolean
        Public Property SelectionFormula() As String = ""
        Public Property ShowGroupTreeButton() As Boolean
        Public Property ViewTimeSelectionFormula() As String = ""

        ''' <summary>A ReportDocument, or an ICachedReport that makes one.</summary>
        Public Property ReportSource() As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                Dim cached = TryCast(value, CrystalDecisions.ReportSource.ICachedReport)
                source = If(cached IsNot Nothing, cached.CreateReport(), value)
                RefreshReport()
            End Set
        End Property

        ''' <summary>Shows the report's data anew.</summary>
        Public Sub RefreshReport()
            Dim report = TryCast(source, ReportDocument)
            rows.DataSource = Nothing
            If report IsNot Nothing AndAlso report.Data IsNot Nothing AndAlso report.Data.Tables.Count > 0 Then
                rows.DataSource = report.Data.Tables(0)
            End If
        End Sub
    End Class

End Namespace
