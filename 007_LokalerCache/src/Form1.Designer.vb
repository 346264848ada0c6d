<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.listBox1 = New System.Windows.Forms.ListBox()
        Me.button4 = New System.Windows.Forms.Button()
        Me.button3 = New System.Windows.Forms.Button()
        Me.button2 = New System.Windows.Forms.Button()
        Me.dataGridView1 = New System.Windows.Forms.DataGridView()
        Me.button1 = New System.Windows.Forms.Button()
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'progressBar1
        '
        Me.progressBar1.Location = New System.Drawing.Point(12, 540)
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(806, 23)
        Me.progressBar1.TabIndex = 13
        '
        'listBox1
        '
        Me.listBox1.FormattingEnabled = True
        Me.listBox1.Location = New System.Drawing.Point(12, 434)
        Me.listBox1.Name = "listBox1"
        Me.listBox1.Size = New System.Drawing.Size(387, 95)
        Me.listBox1.TabIndex = 12
        '
        'button4
        '
        Me.button4.Location = New System.Drawing.Point(361, 4)
        Me.button4.Name = "button4"
        Me.button4.Size = New System.Drawing.Size(194, 26)
        Me.button4.TabIndex = 11
        Me.button4.Text = "SERVER <=> CLIENT"
        Me.button4.UseVisualStyleBackColor = True
        '
        'button3
        '
        Me.button3.Location = New System.Drawing.Point(12, 2)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(97, 29)
        Me.button3.TabIndex = 10
        Me.button3.Text = "Laden"
        Me.button3.UseVisualStyleBackColor = True
        '
        'button2
        '
        Me.button2.Location = New System.Drawing.Point(680, 2)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(138, 28)
        Me.button2.TabIndex = 9
        Me.button2.Text = "SaveChanges"
        Me.button2.UseVisualStyleBackColor = True
        '
        'dataGridView1
        '
        Me.dataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView1.Location = New System.Drawing.Point(10, 41)
        Me.dataGridView1.Name = "dataGridView1"
        Me.dataGridView1.Size = New System.Drawing.Size(808, 387)
        Me.dataGridView1.TabIndex = 8
        MonoGridNewRow.Attach(Me.dataGridView1)
        '
        'button1
        '
        Me.button1.Location = New System.Drawing.Point(115, 2)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(235, 29)
        Me.button1.TabIndex = 7
        Me.button1.Text = "SERVER => CLIENT"
        Me.button1.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(826, 569)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.listBox1)
        Me.Controls.Add(Me.button4)
        Me.Controls.Add(Me.button3)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.dataGridView1)
        Me.Controls.Add(Me.button1)
        Me.Name = "Form1"
        Me.Text = "Lokaler Cache"
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents listBox1 As System.Windows.Forms.ListBox
    Private WithEvents button4 As System.Windows.Forms.Button
    Private WithEvents button3 As System.Windows.Forms.Button
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents dataGridView1 As System.Windows.Forms.DataGridView
    Private WithEvents button1 As System.Windows.Forms.Button

End Class
