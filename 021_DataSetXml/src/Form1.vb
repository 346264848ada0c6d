' Builds a sample DataSet of persons and orders and turns it, schema included, into an XML string
' shown in TextBox1. A second button parses that text back into a DataSet and binds it to
' DataGrid1. Button2 is enabled only after the first conversion has filled the text box.
' Conversion errors do not surface: they become an empty string or Nothing.
Option Explicit On
Imports System.IO
Imports System.Xml
Imports System.Data

Public Class Form1

#Region "Konvertierung DataSet <-> Xml"

    Public Function ConvertDataSetToXML(ByVal ds As DataSet) As String

        Dim stream As MemoryStream = Nothing
        Dim writer As XmlTextWriter = Nothing

        Try
            stream = New MemoryStream()
            ' The writer uses little-endian UTF-16 without a byte order mark, so the default
            ' UnicodeEncoding used below decodes the bytes with no leading mark character.
            writer = New XmlTextWriter(stream, New System.Text.UnicodeEncoding(False, False))

            'write the DS schema and data as XML
            ds.WriteXml(writer, XmlWriteMode.WriteSchema)

            ' ToArray copies every written byte, whatever the stream's current position.
            Dim arr As Byte() = stream.ToArray()

            'reconstruct the XML string
            Dim encoding As New System.Text.UnicodeEncoding
            Return encoding.GetString(arr).Trim()
        Catch
            ' Any failure yields an empty string, which ConvertXMLToDataSet then cannot parse, so
            ' it returns Nothing.
            Return String.Empty
        Finally
            ' Closing the XmlTextWriter also closes the MemoryStream it wraps.
            If Not writer Is Nothing Then writer.Close()
        End Try

    End Function

    Public Function ConvertXMLToDataSet(ByVal xml As String) As DataSet
        Dim stringReader As StringReader = Nothing
        Try
            Dim xmlDS As DataSet = New DataSet()
            stringReader = New StringReader(xml)
            ' ReadXml reads the inline schema written by WriteSchema, so column types and the
            ' relation come back, not just strings.
            xmlDS.ReadXml(stringReader)
            Return xmlDS
        Catch
            ' Binding Nothing leaves the grid empty.
            Return Nothing
        Finally
            If Not stringReader Is Nothing Then stringReader.Close()
        End Try

    End Function

#End Region


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' 1. Testdaten
        ' 2. Xml-Konvertierung
        ' 3. Anzeige Xml Feld
        ' 5. Anzeige Xml in DataGrid nach Konvertierung

        Dim ds As DataSet = getTestDS()
        ' 2+3
        TextBox1.Text = ConvertDataSetToXML(ds)
        ' Button2 converts whatever TextBox1 holds, so it becomes usable once there is XML there.
        Button2.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' 5
        Dim ds As DataSet = ConvertXMLToDataSet(TextBox1.Text)
        ' The old binding is cleared before the new DataSet is assigned.
        DataGrid1.DataSource = Nothing
        DataGrid1.DataSource = ds
    End Sub

    Private Function getTestDS() As DataSet
        ' Personen
        ' NR: PK, AI
        ' Vorname, Nachname, Geburtstag

        ' Bestellungen
        ' NR: PK, AI
        ' Datum, Betrag, PersNr: Fremdschlüssel Personen, Int32, 0-> noch nicht zugeordnet, Bemerkung

        Dim dt As DataTable
        Dim col As DataColumn
        Dim ds As DataSet


        dt = New DataTable("Personen")
        ' NewRow fills Nr from seed 0 in steps of 1, so r1 gets 0 and r2 gets 1.
        col = dt.Columns.Add("Nr", GetType(Int32))
        col.AllowDBNull = False
        col.Unique = True
        col.AutoIncrement = True
        col.AutoIncrementStep = 1
        dt.Columns.Add("Vorname", GetType(String))
        dt.Columns.Add("Nachname", GetType(String))
        dt.Columns.Add("Geburtstag", GetType(Date))

        Dim dt2 As DataTable
        Dim r1 As DataRow = dt.NewRow()
        r1("Vorname") = "Klaus"
        r1("Nachname") = "Müller"
        ' Date and number strings are German, so they are parsed with the German culture.
        Dim de As New Globalization.CultureInfo("de-DE")
        ' With de-DE, "3.4.1975" is read as day.month.year, that is 3 April 1975.
        r1("Geburtstag") = Convert.ToDateTime("3.4.1975", de)

        Dim r2 As DataRow = dt.NewRow()
        r2("Vorname") = "Tobalt"
        r2("Nachname") = "Tonne"
        r2("Geburtstag") = Convert.ToDateTime("5.8.1984", de)

        dt.Rows.Add(r1)
        dt.Rows.Add(r2)


        dt2 = New DataTable("Bestellungen")
        col = dt2.Columns.Add("Nr", Type.GetType("System.Int32"))
        col.AllowDBNull = False
        col.Unique = True
        col.AutoIncrement = True
        col.AutoIncrementStep = 1
        dt2.Columns.Add("Datum", GetType(Date))
        dt2.Columns.Add("Betrag", GetType(Decimal))
        dt2.Columns.Add("PersNr", GetType(Int32))
        dt2.Columns.Add("Bemerkung", GetType(String))

        Dim r3 As DataRow = dt2.NewRow()
        r3("Datum") = Convert.ToDateTime("20.2.2006", de)
        ' The German decimal comma makes "256,50" equal 256.50.
        r3("Betrag") = Convert.ToDecimal("256,50", de)
        ' A PersNr of 0 also matches r1's Nr, so the relation added below finds a parent row.
        r3("PersNr") = 0
        r3("Bemerkung") = "per Nachname"
        dt2.Rows.Add(r3)


        Dim r4 As DataRow = dt2.NewRow()
        r4("Datum") = Convert.ToDateTime("8.3.2006", de)
        r4("Betrag") = Convert.ToDecimal("12,95", de)
        r4("PersNr") = 0
        r4("Bemerkung") = "per Scheck"
        dt2.Rows.Add(r4)

        ds = New DataSet()
        ds.Tables.Add(dt)
        ds.Tables.Add(dt2)

        ' Adding the relation creates a unique constraint on Personen.Nr and a foreign-key
        ' constraint on PersNr. It throws if any PersNr has no matching Nr.
        ds.Relations.Add("Person_Bestellungen", ds.Tables("Personen").Columns("Nr"), ds.Tables("Bestellungen").Columns("PersNr"))

        Return ds
    End Function

End Class
