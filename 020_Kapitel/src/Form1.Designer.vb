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
        Me.button11 = New System.Windows.Forms.Button()
        Me.listBox1 = New System.Windows.Forms.ListBox()
        Me.button10 = New System.Windows.Forms.Button()
        Me.button9 = New System.Windows.Forms.Button()
        Me.dataGridView2 = New System.Windows.Forms.DataGridView()
        Me.button8 = New System.Windows.Forms.Button()
        Me.button7 = New System.Windows.Forms.Button()
        Me.button6 = New System.Windows.Forms.Button()
        Me.button5 = New System.Windows.Forms.Button()
        Me.button4 = New System.Windows.Forms.Button()
        Me.button3 = New System.Windows.Forms.Button()
        Me.dataGridView1 = New System.Windows.Forms.DataGridView()
        Me.button2 = New System.Windows.Forms.Button()
        Me.button1 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.button21 = New System.Windows.Forms.Button()
        Me.button20 = New System.Windows.Forms.Button()
        Me.button19 = New System.Windows.Forms.Button()
        Me.button18 = New System.Windows.Forms.Button()
        Me.button17 = New System.Windows.Forms.Button()
        Me.button16 = New System.Windows.Forms.Button()
        Me.button15 = New System.Windows.Forms.Button()
        Me.button14 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        CType(Me.dataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'button11
        '
        Me.button11.Location = New System.Drawing.Point(10, 248)
        Me.button11.Name = "button11"
        Me.button11.Size = New System.Drawing.Size(238, 22)
        Me.button11.TabIndex = 27
        Me.button11.Text = "Anzeige ObjectStateManager"
        Me.button11.UseVisualStyleBackColor = True
        '
        'listBox1
        '
        Me.listBox1.Font = New System.Drawing.Font("Consolas", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listBox1.FormattingEnabled = True
        Me.listBox1.ItemHeight = 18
        Me.listBox1.Location = New System.Drawing.Point(261, 344)
        Me.listBox1.Name = "listBox1"
        Me.listBox1.Size = New System.Drawing.Size(534, 94)
        Me.listBox1.TabIndex = 26
        '
        'button10
        '
        Me.button10.Location = New System.Drawing.Point(10, 224)
        Me.button10.Name = "button10"
        Me.button10.Size = New System.Drawing.Size(238, 22)
        Me.button10.TabIndex = 25
        Me.button10.Text = "Vereinsvorsitzenden abrufen"
        Me.button10.UseVisualStyleBackColor = True
        '
        'button9
        '
        Me.button9.Location = New System.Drawing.Point(10, 200)
        Me.button9.Name = "button9"
        Me.button9.Size = New System.Drawing.Size(238, 22)
        Me.button9.TabIndex = 24
        Me.button9.Text = "Mitgliedsliste C#-Verein"
        Me.button9.UseVisualStyleBackColor = True
        '
        'dataGridView2
        '
        Me.dataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView2.Location = New System.Drawing.Point(261, 180)
        Me.dataGridView2.Name = "dataGridView2"
        Me.dataGridView2.Size = New System.Drawing.Size(535, 152)
        Me.dataGridView2.TabIndex = 23
        '
        'button8
        '
        Me.button8.Location = New System.Drawing.Point(10, 176)
        Me.button8.Name = "button8"
        Me.button8.Size = New System.Drawing.Size(238, 22)
        Me.button8.TabIndex = 22
        Me.button8.Text = "Vereinsmitgliedschaften anzeigen"
        Me.button8.UseVisualStyleBackColor = True
        '
        'button7
        '
        Me.button7.Location = New System.Drawing.Point(10, 152)
        Me.button7.Name = "button7"
        Me.button7.Size = New System.Drawing.Size(238, 22)
        Me.button7.TabIndex = 21
        Me.button7.Text = "ApplyPropertyChanges"
        Me.button7.UseVisualStyleBackColor = True
        '
        'button6
        '
        Me.button6.Location = New System.Drawing.Point(10, 128)
        Me.button6.Name = "button6"
        Me.button6.Size = New System.Drawing.Size(238, 22)
        Me.button6.TabIndex = 20
        Me.button6.Text = "Verein + Mitglieder erzeugen"
        Me.button6.UseVisualStyleBackColor = True
        '
        'button5
        '
        Me.button5.Location = New System.Drawing.Point(10, 104)
        Me.button5.Name = "button5"
        Me.button5.Size = New System.Drawing.Size(238, 22)
        Me.button5.TabIndex = 19
        Me.button5.Text = "Verein Taubenzüchter erzeugen"
        Me.button5.UseVisualStyleBackColor = True
        '
        'button4
        '
        Me.button4.Location = New System.Drawing.Point(10, 80)
        Me.button4.Name = "button4"
        Me.button4.Size = New System.Drawing.Size(238, 22)
        Me.button4.TabIndex = 18
        Me.button4.Text = "Einige Mitglieder erzeugen"
        Me.button4.UseVisualStyleBackColor = True
        '
        'button3
        '
        Me.button3.Location = New System.Drawing.Point(10, 56)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(238, 22)
        Me.button3.TabIndex = 17
        Me.button3.Text = "Sichern"
        Me.button3.UseVisualStyleBackColor = True
        '
        'dataGridView1
        '
        Me.dataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView1.Location = New System.Drawing.Point(261, 12)
        Me.dataGridView1.Name = "dataGridView1"
        Me.dataGridView1.Size = New System.Drawing.Size(535, 158)
        Me.dataGridView1.TabIndex = 16
        MonoGridNewRow.Attach(Me.dataGridView1)
        '
        'button2
        '
        Me.button2.Location = New System.Drawing.Point(10, 32)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(238, 22)
        Me.button2.TabIndex = 15
        Me.button2.Text = "Mitglieder abrufen"
        Me.button2.UseVisualStyleBackColor = True
        '
        'button1
        '
        Me.button1.Location = New System.Drawing.Point(10, 8)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(238, 22)
        Me.button1.TabIndex = 14
        Me.button1.Text = "Context öffnen"
        Me.button1.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(10, 272)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(238, 22)
        Me.Button12.TabIndex = 28
        Me.Button12.Text = "EntityClient"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(10, 296)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(238, 22)
        Me.Button13.TabIndex = 29
        Me.Button13.Text = "ESQL"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'button21
        '
        Me.button21.Location = New System.Drawing.Point(10, 488)
        Me.button21.Name = "button21"
        Me.button21.Size = New System.Drawing.Size(238, 22)
        Me.button21.TabIndex = 37
        Me.button21.Text = "ExecutingStoreQuery"
        Me.button21.UseVisualStyleBackColor = True
        '
        'button20
        '
        Me.button20.Location = New System.Drawing.Point(10, 464)
        Me.button20.Name = "button20"
        Me.button20.Size = New System.Drawing.Size(238, 22)
        Me.button20.TabIndex = 36
        Me.button20.Text = "ExecuteStoreCommand"
        Me.button20.UseVisualStyleBackColor = True
        '
        'button19
        '
        Me.button19.Location = New System.Drawing.Point(10, 440)
        Me.button19.Name = "button19"
        Me.button19.Size = New System.Drawing.Size(238, 22)
        Me.button19.TabIndex = 35
        Me.button19.Text = "GetObjectByKey"
        Me.button19.UseVisualStyleBackColor = True
        '
        'button18
        '
        Me.button18.Location = New System.Drawing.Point(10, 344)
        Me.button18.Name = "button18"
        Me.button18.Size = New System.Drawing.Size(238, 22)
        Me.button18.TabIndex = 34
        Me.button18.Text = "Ohne Lazy Loading"
        Me.button18.UseVisualStyleBackColor = True
        '
        'button17
        '
        Me.button17.Location = New System.Drawing.Point(10, 416)
        Me.button17.Name = "button17"
        Me.button17.Size = New System.Drawing.Size(238, 22)
        Me.button17.TabIndex = 33
        Me.button17.Text = "EnityClient Parameter"
        Me.button17.UseVisualStyleBackColor = True
        '
        'button16
        '
        Me.button16.Location = New System.Drawing.Point(10, 392)
        Me.button16.Name = "button16"
        Me.button16.Size = New System.Drawing.Size(238, 22)
        Me.button16.TabIndex = 32
        Me.button16.Text = "EnityClient Skalar"
        Me.button16.UseVisualStyleBackColor = True
        '
        'button15
        '
        Me.button15.Location = New System.Drawing.Point(10, 368)
        Me.button15.Name = "button15"
        Me.button15.Size = New System.Drawing.Size(238, 22)
        Me.button15.TabIndex = 31
        Me.button15.Text = "Model-First-Entwurf"
        Me.button15.UseVisualStyleBackColor = True
        '
        'button14
        '
        Me.button14.Location = New System.Drawing.Point(10, 320)
        Me.button14.Name = "button14"
        Me.button14.Size = New System.Drawing.Size(238, 22)
        Me.button14.TabIndex = 30
        Me.button14.Text = "Server-Funktion nutzen"
        Me.button14.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(371, 517)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(192, 57)
        Me.Button22.TabIndex = 38
        Me.Button22.Text = "Button22"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(802, 611)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.button21)
        Me.Controls.Add(Me.button20)
        Me.Controls.Add(Me.button19)
        Me.Controls.Add(Me.button18)
        Me.Controls.Add(Me.button17)
        Me.Controls.Add(Me.button16)
        Me.Controls.Add(Me.button15)
        Me.Controls.Add(Me.button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.button11)
        Me.Controls.Add(Me.listBox1)
        Me.Controls.Add(Me.button10)
        Me.Controls.Add(Me.button9)
        Me.Controls.Add(Me.dataGridView2)
        Me.Controls.Add(Me.button8)
        Me.Controls.Add(Me.button7)
        Me.Controls.Add(Me.button6)
        Me.Controls.Add(Me.button5)
        Me.Controls.Add(Me.button4)
        Me.Controls.Add(Me.button3)
        Me.Controls.Add(Me.dataGridView1)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.button1)
        Me.Name = "Form1"
        Me.Text = "Entity Framework"
        CType(Me.dataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents button11 As System.Windows.Forms.Button
    Private WithEvents listBox1 As System.Windows.Forms.ListBox
    Private WithEvents button10 As System.Windows.Forms.Button
    Private WithEvents button9 As System.Windows.Forms.Button
    Private WithEvents dataGridView2 As System.Windows.Forms.DataGridView
    Private WithEvents button8 As System.Windows.Forms.Button
    Private WithEvents button7 As System.Windows.Forms.Button
    Private WithEvents button6 As System.Windows.Forms.Button
    Private WithEvents button5 As System.Windows.Forms.Button
    Private WithEvents button4 As System.Windows.Forms.Button
    Private WithEvents button3 As System.Windows.Forms.Button
    Private WithEvents dataGridView1 As System.Windows.Forms.DataGridView
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents button1 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Private WithEvents button21 As System.Windows.Forms.Button
    Private WithEvents button20 As System.Windows.Forms.Button
    Private WithEvents button19 As System.Windows.Forms.Button
    Private WithEvents button18 As System.Windows.Forms.Button
    Private WithEvents button17 As System.Windows.Forms.Button
    Private WithEvents button16 As System.Windows.Forms.Button
    Private WithEvents button15 As System.Windows.Forms.Button
    Private WithEvents button14 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button

End Class
