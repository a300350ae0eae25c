<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Encuesta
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
        Me.components = New System.ComponentModel.Container()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.BS1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CMBStore = New System.Windows.Forms.ComboBox()
        Me.CMBKiosco = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CBAllStores = New System.Windows.Forms.CheckBox()
        Me.CBAllKiosco = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBQuestion = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TBButton1 = New System.Windows.Forms.TextBox()
        Me.TBButton2 = New System.Windows.Forms.TextBox()
        Me.TBButton3 = New System.Windows.Forms.TextBox()
        Me.TBButton4 = New System.Windows.Forms.TextBox()
        Me.BtAdd = New System.Windows.Forms.Button()
        Me.BtSave = New System.Windows.Forms.Button()
        Me.BtDelete = New System.Windows.Forms.Button()
        Me.BtClose = New System.Windows.Forms.Button()
        Me.BTReset = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(23, 263)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(996, 281)
        Me.DataGridView1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Tienda:"
        '
        'CMBStore
        '
        Me.CMBStore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBStore.FormattingEnabled = True
        Me.CMBStore.Location = New System.Drawing.Point(101, 9)
        Me.CMBStore.Name = "CMBStore"
        Me.CMBStore.Size = New System.Drawing.Size(240, 24)
        Me.CMBStore.TabIndex = 2
        '
        'CMBKiosco
        '
        Me.CMBKiosco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBKiosco.FormattingEnabled = True
        Me.CMBKiosco.Location = New System.Drawing.Point(101, 44)
        Me.CMBKiosco.Name = "CMBKiosco"
        Me.CMBKiosco.Size = New System.Drawing.Size(240, 24)
        Me.CMBKiosco.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(35, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Kiosco:"
        '
        'CBAllStores
        '
        Me.CBAllStores.AutoSize = True
        Me.CBAllStores.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBAllStores.Location = New System.Drawing.Point(357, 11)
        Me.CBAllStores.Name = "CBAllStores"
        Me.CBAllStores.Size = New System.Drawing.Size(152, 20)
        Me.CBAllStores.TabIndex = 5
        Me.CBAllStores.Text = "Todas las tiendas"
        Me.CBAllStores.UseVisualStyleBackColor = True
        '
        'CBAllKiosco
        '
        Me.CBAllKiosco.AutoSize = True
        Me.CBAllKiosco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBAllKiosco.Location = New System.Drawing.Point(357, 44)
        Me.CBAllKiosco.Name = "CBAllKiosco"
        Me.CBAllKiosco.Size = New System.Drawing.Size(155, 20)
        Me.CBAllKiosco.TabIndex = 6
        Me.CBAllKiosco.Text = "Todos los kioscos"
        Me.CBAllKiosco.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Pregunta:"
        '
        'TBQuestion
        '
        Me.TBQuestion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBQuestion.Location = New System.Drawing.Point(101, 82)
        Me.TBQuestion.Name = "TBQuestion"
        Me.TBQuestion.Size = New System.Drawing.Size(429, 22)
        Me.TBQuestion.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(30, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Botón 1:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(30, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Botón 2:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(30, 182)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Botón 3:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(30, 214)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Botón 4:"
        '
        'TBButton1
        '
        Me.TBButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBButton1.Location = New System.Drawing.Point(101, 113)
        Me.TBButton1.Name = "TBButton1"
        Me.TBButton1.Size = New System.Drawing.Size(179, 22)
        Me.TBButton1.TabIndex = 13
        '
        'TBButton2
        '
        Me.TBButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBButton2.Location = New System.Drawing.Point(101, 149)
        Me.TBButton2.Name = "TBButton2"
        Me.TBButton2.Size = New System.Drawing.Size(179, 22)
        Me.TBButton2.TabIndex = 14
        '
        'TBButton3
        '
        Me.TBButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBButton3.Location = New System.Drawing.Point(101, 179)
        Me.TBButton3.Name = "TBButton3"
        Me.TBButton3.Size = New System.Drawing.Size(179, 22)
        Me.TBButton3.TabIndex = 15
        '
        'TBButton4
        '
        Me.TBButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBButton4.Location = New System.Drawing.Point(101, 211)
        Me.TBButton4.Name = "TBButton4"
        Me.TBButton4.Size = New System.Drawing.Size(179, 22)
        Me.TBButton4.TabIndex = 16
        '
        'BtAdd
        '
        Me.BtAdd.Enabled = False
        Me.BtAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtAdd.Location = New System.Drawing.Point(291, 186)
        Me.BtAdd.Name = "BtAdd"
        Me.BtAdd.Size = New System.Drawing.Size(121, 50)
        Me.BtAdd.TabIndex = 17
        Me.BtAdd.Text = "Agregar"
        Me.BtAdd.UseVisualStyleBackColor = True
        '
        'BtSave
        '
        Me.BtSave.Enabled = False
        Me.BtSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtSave.Location = New System.Drawing.Point(435, 186)
        Me.BtSave.Name = "BtSave"
        Me.BtSave.Size = New System.Drawing.Size(121, 50)
        Me.BtSave.TabIndex = 18
        Me.BtSave.Text = "Guardar"
        Me.BtSave.UseVisualStyleBackColor = True
        '
        'BtDelete
        '
        Me.BtDelete.Enabled = False
        Me.BtDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtDelete.Location = New System.Drawing.Point(579, 186)
        Me.BtDelete.Name = "BtDelete"
        Me.BtDelete.Size = New System.Drawing.Size(121, 50)
        Me.BtDelete.TabIndex = 19
        Me.BtDelete.Text = "Eliminar"
        Me.BtDelete.UseVisualStyleBackColor = True
        '
        'BtClose
        '
        Me.BtClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtClose.Location = New System.Drawing.Point(723, 186)
        Me.BtClose.Name = "BtClose"
        Me.BtClose.Size = New System.Drawing.Size(121, 50)
        Me.BtClose.TabIndex = 20
        Me.BtClose.Text = "Cerrar"
        Me.BtClose.UseVisualStyleBackColor = True
        '
        'BTReset
        '
        Me.BTReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTReset.Location = New System.Drawing.Point(291, 118)
        Me.BTReset.Name = "BTReset"
        Me.BTReset.Size = New System.Drawing.Size(121, 50)
        Me.BTReset.TabIndex = 21
        Me.BTReset.Text = "Restablecer"
        Me.BTReset.UseVisualStyleBackColor = True
        '
        'Frm_Encuesta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1056, 589)
        Me.Controls.Add(Me.BTReset)
        Me.Controls.Add(Me.BtClose)
        Me.Controls.Add(Me.BtDelete)
        Me.Controls.Add(Me.BtSave)
        Me.Controls.Add(Me.BtAdd)
        Me.Controls.Add(Me.TBButton4)
        Me.Controls.Add(Me.TBButton3)
        Me.Controls.Add(Me.TBButton2)
        Me.Controls.Add(Me.TBButton1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TBQuestion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CBAllKiosco)
        Me.Controls.Add(Me.CBAllStores)
        Me.Controls.Add(Me.CMBKiosco)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CMBStore)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "Frm_Encuesta"
        Me.Text = "Encuestas"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BS1 As System.Windows.Forms.BindingSource
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CMBStore As System.Windows.Forms.ComboBox
    Friend WithEvents CMBKiosco As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CBAllStores As System.Windows.Forms.CheckBox
    Friend WithEvents CBAllKiosco As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBQuestion As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TBButton1 As System.Windows.Forms.TextBox
    Friend WithEvents TBButton2 As System.Windows.Forms.TextBox
    Friend WithEvents TBButton3 As System.Windows.Forms.TextBox
    Friend WithEvents TBButton4 As System.Windows.Forms.TextBox
    Friend WithEvents BtAdd As System.Windows.Forms.Button
    Friend WithEvents BtSave As System.Windows.Forms.Button
    Friend WithEvents BtDelete As System.Windows.Forms.Button
    Friend WithEvents BtClose As System.Windows.Forms.Button
    Friend WithEvents BTReset As System.Windows.Forms.Button
End Class
