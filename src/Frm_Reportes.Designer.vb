<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Reportes
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.CBAllKiosco = New System.Windows.Forms.CheckBox
        Me.CBAllStores = New System.Windows.Forms.CheckBox
        Me.CMBKiosco = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CMBStore = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.BtClose = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.BtGenerar = New System.Windows.Forms.Button
        Me.CBAllQuest = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.LblQuest = New System.Windows.Forms.Label
        Me.BtReset = New System.Windows.Forms.Button
        Me.BS1 = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CBAllKiosco
        '
        Me.CBAllKiosco.AutoSize = True
        Me.CBAllKiosco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBAllKiosco.Location = New System.Drawing.Point(336, 56)
        Me.CBAllKiosco.Name = "CBAllKiosco"
        Me.CBAllKiosco.Size = New System.Drawing.Size(155, 20)
        Me.CBAllKiosco.TabIndex = 12
        Me.CBAllKiosco.Text = "Todos los kioscos"
        Me.CBAllKiosco.UseVisualStyleBackColor = True
        '
        'CBAllStores
        '
        Me.CBAllStores.AutoSize = True
        Me.CBAllStores.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBAllStores.Location = New System.Drawing.Point(336, 23)
        Me.CBAllStores.Name = "CBAllStores"
        Me.CBAllStores.Size = New System.Drawing.Size(152, 20)
        Me.CBAllStores.TabIndex = 11
        Me.CBAllStores.Text = "Todas las tiendas"
        Me.CBAllStores.UseVisualStyleBackColor = True
        '
        'CMBKiosco
        '
        Me.CMBKiosco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBKiosco.FormattingEnabled = True
        Me.CMBKiosco.Location = New System.Drawing.Point(80, 56)
        Me.CMBKiosco.Name = "CMBKiosco"
        Me.CMBKiosco.Size = New System.Drawing.Size(240, 24)
        Me.CMBKiosco.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Kiosco:"
        '
        'CMBStore
        '
        Me.CMBStore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBStore.FormattingEnabled = True
        Me.CMBStore.Location = New System.Drawing.Point(80, 21)
        Me.CMBStore.Name = "CMBStore"
        Me.CMBStore.Size = New System.Drawing.Size(240, 24)
        Me.CMBStore.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Tienda:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 157)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 18)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Hasta:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 18)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Desde:"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker2.Location = New System.Drawing.Point(85, 155)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(211, 24)
        Me.DateTimePicker2.TabIndex = 14
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Location = New System.Drawing.Point(85, 104)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(211, 24)
        Me.DateTimePicker1.TabIndex = 13
        '
        'BtClose
        '
        Me.BtClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtClose.Location = New System.Drawing.Point(551, 494)
        Me.BtClose.Name = "BtClose"
        Me.BtClose.Size = New System.Drawing.Size(121, 50)
        Me.BtClose.TabIndex = 21
        Me.BtClose.Text = "Cerrar"
        Me.BtClose.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(21, 244)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(651, 208)
        Me.DataGridView1.TabIndex = 22
        '
        'BtGenerar
        '
        Me.BtGenerar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGenerar.Location = New System.Drawing.Point(21, 494)
        Me.BtGenerar.Name = "BtGenerar"
        Me.BtGenerar.Size = New System.Drawing.Size(121, 50)
        Me.BtGenerar.TabIndex = 23
        Me.BtGenerar.Text = "Generar"
        Me.BtGenerar.UseVisualStyleBackColor = True
        '
        'CBAllQuest
        '
        Me.CBAllQuest.AutoSize = True
        Me.CBAllQuest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBAllQuest.Location = New System.Drawing.Point(600, 209)
        Me.CBAllQuest.Name = "CBAllQuest"
        Me.CBAllQuest.Size = New System.Drawing.Size(72, 20)
        Me.CBAllQuest.TabIndex = 24
        Me.CBAllQuest.Text = "Todas"
        Me.CBAllQuest.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 207)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 18)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Pregunta:"
        '
        'LblQuest
        '
        Me.LblQuest.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblQuest.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQuest.Location = New System.Drawing.Point(105, 207)
        Me.LblQuest.Name = "LblQuest"
        Me.LblQuest.Size = New System.Drawing.Size(440, 23)
        Me.LblQuest.TabIndex = 26
        '
        'BtReset
        '
        Me.BtReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtReset.Location = New System.Drawing.Point(551, 129)
        Me.BtReset.Name = "BtReset"
        Me.BtReset.Size = New System.Drawing.Size(121, 50)
        Me.BtReset.TabIndex = 27
        Me.BtReset.Text = "Restablecer"
        Me.BtReset.UseVisualStyleBackColor = True
        '
        'Frm_Reportes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(722, 577)
        Me.Controls.Add(Me.BtReset)
        Me.Controls.Add(Me.LblQuest)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CBAllQuest)
        Me.Controls.Add(Me.BtGenerar)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.BtClose)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.CBAllKiosco)
        Me.Controls.Add(Me.CBAllStores)
        Me.Controls.Add(Me.CMBKiosco)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CMBStore)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Frm_Reportes"
        Me.Text = "Frm_Reportes"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CBAllKiosco As System.Windows.Forms.CheckBox
    Friend WithEvents CBAllStores As System.Windows.Forms.CheckBox
    Friend WithEvents CMBKiosco As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CMBStore As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtClose As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtGenerar As System.Windows.Forms.Button
    Friend WithEvents CBAllQuest As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblQuest As System.Windows.Forms.Label
    Friend WithEvents BtReset As System.Windows.Forms.Button
    Friend WithEvents BS1 As System.Windows.Forms.BindingSource
End Class
