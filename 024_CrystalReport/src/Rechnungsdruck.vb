Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Public Class Rechnungsdruck
    Dim myFirma As New Daten2
    Dim rp As New RechnungV2
    Dim taRech As Daten2TableAdapters.RechnungsAbfrageTableAdapter
    Dim taBestellungen As Daten2TableAdapters.BestellungenTableAdapter

    ''' <summary>
    ''' The adapter is created before the combo box is bound below, because binding can raise
    ''' SelectedIndexChanged, and that handler calls taRech.Fill.
    ''' </summary>
    Private Sub Rechnungsdruck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        taRech = New Daten2TableAdapters.RechnungsAbfrageTableAdapter

        taBestellungen = New Daten2TableAdapters.BestellungenTableAdapter
        taBestellungen.Fill(myFirma.Bestellungen)
        toolStripComboBox1.ComboBox.DataSource = myFirma.Bestellungen
        toolStripComboBox1.ComboBox.DisplayMember = "Bestellnr"

        ' Column 0 of the selected order row is the query parameter. If Bestellungen is empty,
        ' SelectedItem is Nothing and there is no invoice to show.
        If toolStripComboBox1.SelectedItem IsNot Nothing Then taRech.Fill(myFirma.RechnungsAbfrage, CInt(CType(toolStripComboBox1.SelectedItem, DataRowView).Row(0)))
        rp.SetDataSource(myFirma)
        crystalReportViewer1.ReportSource = rp


    End Sub
    Private Sub toolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripComboBox1.SelectedIndexChanged
        ' Reloads the invoice rows for the newly chosen order and hands them to the report, which
        ' keeps a copy of the data it was given.
        If toolStripComboBox1.SelectedItem Is Nothing Then Return
        taRech.Fill(myFirma.RechnungsAbfrage, CInt(CType(toolStripComboBox1.SelectedItem, DataRowView).Row(0)))
        rp.SetDataSource(myFirma)
        crystalReportViewer1.RefreshReport()
    End Sub

    Private Sub toolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripLabel1.Click

    End Sub
End Class
