<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rechnungsdruck
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.toolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.crystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.toolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.toolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.toolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolStripComboBox1
        '
        Me.toolStripComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.toolStripComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.toolStripComboBox1.Name = "toolStripComboBox1"
        Me.toolStripComboBox1.Size = New System.Drawing.Size(121, 25)
        '
        'crystalReportViewer1
        '
        Me.crystalReportViewer1.ActiveViewIndex = -1
        Me.crystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crystalReportViewer1.DisplayGroupTree = False
        Me.crystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crystalReportViewer1.EnableDrillDown = False
        Me.crystalReportViewer1.Location = New System.Drawing.Point(0, 25)
        Me.crystalReportViewer1.Name = "crystalReportViewer1"
        Me.crystalReportViewer1.SelectionFormula = ""
        Me.crystalReportViewer1.ShowGroupTreeButton = False
        Me.crystalReportViewer1.Size = New System.Drawing.Size(556, 345)
        Me.crystalReportViewer1.TabIndex = 3
        Me.crystalReportViewer1.ViewTimeSelectionFormula = ""
        '
        'toolStrip1
        '
        Me.toolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripLabel1, Me.toolStripComboBox1})
        Me.toolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.toolStrip1.Name = "toolStrip1"
        Me.toolStrip1.Size = New System.Drawing.Size(556, 25)
        Me.toolStrip1.TabIndex = 2
        Me.toolStrip1.Text = "toolStrip1"
        '
        'toolStripLabel1
        '
        Me.toolStripLabel1.Name = "toolStripLabel1"
        Me.toolStripLabel1.Size = New System.Drawing.Size(98, 22)
        Me.toolStripLabel1.Text = "Rechnungsnummer"
        '
        'Rechnungsdruck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 370)
        Me.Controls.Add(Me.crystalReportViewer1)
        Me.Controls.Add(Me.toolStrip1)
        Me.Name = "Rechnungsdruck"
        Me.Text = "Rechnungsdruck"
        Me.toolStrip1.ResumeLayout(False)
        Me.toolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents toolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Private WithEvents crystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Private WithEvents toolStrip1 As System.Windows.Forms.ToolStrip
    Private WithEvents toolStripLabel1 As System.Windows.Forms.ToolStripLabel


End Class
