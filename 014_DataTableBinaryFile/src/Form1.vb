Imports System.IO

Public Class Form1

    Dim dt As DataTable = Nothing
    Private Function getDataTable() As DataTable
        Dim dt As New DataTable("Belege")

        Dim nr As DataColumn = dt.Columns.Add("Nr", GetType(Integer))
        nr.AutoIncrement = True
        nr.AutoIncrementStep = 1

        Dim ed As DataColumn = dt.Columns.Add("EingangsDatum", GetType(Date))
        ed.AllowDBNull = False
        ' This is evaluated once when the table is built, so new rows default to that time.
        ed.DefaultValue = Date.Now()

        Dim ku As DataColumn = dt.Columns.Add("KuNr", GetType(Integer))
        ku.AllowDBNull = False

        Dim gn As DataColumn = dt.Columns.Add("GesamtNetto", GetType(Decimal))
        gn.DefaultValue = 0

        Dim b As DataColumn = dt.Columns.Add("Bemerkung", GetType(String))
        b.DefaultValue = ""
        b.MaxLength = 50

        Return dt

    End Function

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)

        ' Grid columns exist only after binding, so formatting follows the DataSource assignment.
        dt = getDataTable()
        DataGridView1.DataSource = dt
        formatDataGridView(DataGridView1)

        MyBase.OnLoad(e)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim bwr As BinaryWriter
        Dim fs As FileStream = New FileStream("Belege.dat", FileMode.OpenOrCreate, FileAccess.Write)
        bwr = New BinaryWriter(fs)
        ' File layout is the row count, then per row Nr, date text, KuNr, total and remark.
        ' Reading must use this order.
        ' An empty total or remark is written as 0 or "".
        Try
            bwr.Write(dt.Rows.Count)
            Dim r As DataRow
            For Each r In dt.Rows
                bwr.Write(CInt(r("Nr")))
                bwr.Write(CStr(r("EingangsDatum")))
                bwr.Write(CInt(r("KuNr")))
                bwr.Write(CDec(If(r.IsNull("GesamtNetto"), 0D, r("GesamtNetto"))))
                bwr.Write(r("Bemerkung").ToString())
            Next
            bwr.Flush()
        Finally
            bwr.Close()
            fs.Close()
        End Try
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim bre As BinaryReader
        Dim fs As FileStream = New FileStream("Belege.dat", FileMode.OpenOrCreate, FileAccess.Read)
        bre = New BinaryReader(fs)
        Dim n As Integer
        ' OpenOrCreate leaves a missing file empty, so a zero length means there is nothing to
        ' load.
        ' Mono's grid loses a row when the first Rows.Add puts it into its new row: no new row while loading.
        Dim addRows As Boolean = DataGridView1.AllowUserToAddRows
        DataGridView1.AllowUserToAddRows = False
        Try
            If fs.Length > 0 Then
                n = bre.ReadInt32()
                For i As Integer = 1 To n
                    ' Rows are appended to those already shown, with Nr taken from the file.
                    Dim r As DataRow = dt.NewRow()
                    r("Nr") = bre.ReadInt32()
                    ' The date was saved as text in the current culture's format, so parsing it needs
                    ' the same culture.
                    r("EingangsDatum") = System.Convert.ToDateTime(bre.ReadString())
                    r("KuNr") = bre.ReadInt32()
                    r("GesamtNetto") = bre.ReadDecimal()
                    r("Bemerkung") = bre.ReadString()
                    dt.Rows.Add(r)
                Next i
            End If
        Finally
            DataGridView1.AllowUserToAddRows = addRows
            bre.Close()
            fs.Close()
        End Try

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        dt.Clear()
    End Sub

    Private Sub formatDataGridView(ByVal dgv As DataGridView)

        ' A bound text column replaces the generated one so the date format can be set.
        ' DisplayIndex keeps its position.
        dgv.Columns.Remove("EingangsDatum")
        Dim c1 As New DataGridViewTextBoxColumn()
        c1.DataPropertyName = "EingangsDatum"
        c1.HeaderText = "EingangsDatum"
        c1.Width = 90
        c1.DefaultCellStyle.Format = "d"
        c1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        c1.DisplayIndex = 1
        ' Inserted at its place: Mono's grid puts a column added with a taken DisplayIndex behind the one there.
        dgv.Columns.Insert(1, c1)

        dgv.Columns.Remove("GesamtNetto")
        Dim c2 As New DataGridViewTextBoxColumn
        c2.DataPropertyName = "GesamtNetto"
        c2.HeaderText = "GesamtNetto"
        c2.Width = 80
        c2.DefaultCellStyle.Format = "c"
        c2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        c2.DefaultCellStyle.Font = New Font(DataGridView1.Font, FontStyle.Bold)
        c2.DisplayIndex = 3
        dgv.Columns.Insert(3, c2)

    End Sub

End Class
