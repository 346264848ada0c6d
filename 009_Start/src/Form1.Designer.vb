<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.button7 = New System.Windows.Forms.Button()
        Me.button6 = New System.Windows.Forms.Button()
        Me.button5 = New System.Windows.Forms.Button()
        Me.button4 = New System.Windows.Forms.Button()
        Me.dataGridView1 = New System.Windows.Forms.DataGridView()
        Me.button3 = New System.Windows.Forms.Button()
        Me.button2 = New System.Windows.Forms.Button()
        Me.button1 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'button7
        '
        Me.button7.Location = New System.Drawing.Point(8, 293)
        Me.button7.Name = "button7"
        Me.button7.Size = New System.Drawing.Size(161, 35)
        Me.button7.TabIndex = 15
        Me.button7.Text = "ATTACH"
        Me.button7.UseVisualStyleBackColor = True
        '
        'button6
        '
        Me.button6.Location = New System.Drawing.Point(8, 248)
        Me.button6.Name = "button6"
        Me.button6.Size = New System.Drawing.Size(161, 39)
        Me.button6.TabIndex = 14
        Me.button6.Text = "Datenbank komprimieren"
        Me.button6.UseVisualStyleBackColor = True
        '
        'button5
        '
        Me.button5.Location = New System.Drawing.Point(8, 176)
        Me.button5.Name = "button5"
        Me.button5.Size = New System.Drawing.Size(162, 40)
        Me.button5.TabIndex = 13
        Me.button5.Text = "Daten speichern"
        Me.button5.UseVisualStyleBackColor = True
        '
        'button4
        '
        Me.button4.Location = New System.Drawing.Point(8, 135)
        Me.button4.Name = "button4"
        Me.button4.Size = New System.Drawing.Size(162, 40)
        Me.button4.TabIndex = 12
        Me.button4.Text = "Tabelle öffnen"
        Me.button4.UseVisualStyleBackColor = True
        '
        'dataGridView1
        '
        Me.dataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView1.Location = New System.Drawing.Point(187, 12)
        Me.dataGridView1.Name = "dataGridView1"
        Me.dataGridView1.Size = New System.Drawing.Size(592, 276)
        Me.dataGridView1.TabIndex = 11
        MonoGridNewRow.Attach(Me.dataGridView1)
        '
        'button3
        '
        Me.button3.Location = New System.Drawing.Point(8, 94)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(162, 40)
        Me.button3.TabIndex = 10
        Me.button3.Text = "Tabelle erzeugen "
        Me.button3.UseVisualStyleBackColor = True
        '
        'button2
        '
        Me.button2.Location = New System.Drawing.Point(8, 53)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(162, 40)
        Me.button2.TabIndex = 9
        Me.button2.Text = "Datenbank verschlüsseln"
        Me.button2.UseVisualStyleBackColor = True
        '
        'button1
        '
        Me.button1.Location = New System.Drawing.Point(8, 12)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(162, 40)
        Me.button1.TabIndex = 8
        Me.button1.Text = "Datenbank erstellen"
        Me.button1.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(9, 330)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(161, 35)
        Me.Button8.TabIndex = 16
        Me.Button8.Text = "InMemory"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(8, 361)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(161, 35)
        Me.Button9.TabIndex = 17
        Me.Button9.Text = "ATTACH"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(791, 451)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.button7)
        Me.Controls.Add(Me.button6)
        Me.Controls.Add(Me.button5)
        Me.Controls.Add(Me.button4)
        Me.Controls.Add(Me.dataGridView1)
        Me.Controls.Add(Me.button3)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.button1)
        Me.Name = "Form1"
        Me.Text = "SQLite"
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents button7 As System.Windows.Forms.Button
    Private WithEvents button6 As System.Windows.Forms.Button
    Private WithEvents button5 As System.Windows.Forms.Button
    Private WithEvents button4 As System.Windows.Forms.Button
    Private WithEvents dataGridView1 As System.Windows.Forms.DataGridView
    Private WithEvents button3 As System.Windows.Forms.Button
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents button1 As System.Windows.Forms.Button
    Private WithEvents Button8 As System.Windows.Forms.Button
    Private WithEvents Button9 As System.Windows.Forms.Button

End Class
