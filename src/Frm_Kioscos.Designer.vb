<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Kioscos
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
        Me.tbKioscoID = New System.Windows.Forms.TextBox
        Me.tbDescrip = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbSucursal = New System.Windows.Forms.ComboBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.BT_Close = New System.Windows.Forms.Button
        Me.Bt_Crear = New System.Windows.Forms.Button
        Me.Bt_Actualizar = New System.Windows.Forms.Button
        Me.Bt_Eliminar = New System.Windows.Forms.Button
        Me.BS1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.bt_Clean = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbKioscoID
        '
        Me.tbKioscoID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbKioscoID.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbKioscoID.Location = New System.Drawing.Point(161, 52)
        Me.tbKioscoID.Name = "tbKioscoID"
        Me.tbKioscoID.Size = New System.Drawing.Size(74, 31)
        Me.tbKioscoID.TabIndex = 1
        '
        'tbDescrip
        '
        Me.tbDescrip.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbDescrip.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDescrip.Location = New System.Drawing.Point(161, 89)
        Me.tbDescrip.Name = "tbDescrip"
        Me.tbDescrip.Size = New System.Drawing.Size(468, 31)
        Me.tbDescrip.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(34, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 25)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ID Kiosco:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 25)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Descripciòn:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(42, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 25)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Sucursal:"
        '
        'cbSucursal
        '
        Me.cbSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSucursal.FormattingEnabled = True
        Me.cbSucursal.Location = New System.Drawing.Point(161, 11)
        Me.cbSucursal.Name = "cbSucursal"
        Me.cbSucursal.Size = New System.Drawing.Size(359, 33)
        Me.cbSucursal.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(15, 145)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(614, 205)
        Me.DataGridView1.TabIndex = 3
        '
        'BT_Close
        '
        Me.BT_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Close.Location = New System.Drawing.Point(15, 385)
        Me.BT_Close.Name = "BT_Close"
        Me.BT_Close.Size = New System.Drawing.Size(113, 56)
        Me.BT_Close.TabIndex = 4
        Me.BT_Close.Text = "Cerrar"
        Me.BT_Close.UseVisualStyleBackColor = True
        '
        'Bt_Crear
        '
        Me.Bt_Crear.Enabled = False
        Me.Bt_Crear.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bt_Crear.Location = New System.Drawing.Point(182, 385)
        Me.Bt_Crear.Name = "Bt_Crear"
        Me.Bt_Crear.Size = New System.Drawing.Size(113, 56)
        Me.Bt_Crear.TabIndex = 5
        Me.Bt_Crear.Text = "Crear"
        Me.Bt_Crear.UseVisualStyleBackColor = True
        '
        'Bt_Actualizar
        '
        Me.Bt_Actualizar.Enabled = False
        Me.Bt_Actualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bt_Actualizar.Location = New System.Drawing.Point(349, 385)
        Me.Bt_Actualizar.Name = "Bt_Actualizar"
        Me.Bt_Actualizar.Size = New System.Drawing.Size(113, 56)
        Me.Bt_Actualizar.TabIndex = 6
        Me.Bt_Actualizar.Text = "Actualizar"
        Me.Bt_Actualizar.UseVisualStyleBackColor = True
        '
        'Bt_Eliminar
        '
        Me.Bt_Eliminar.Enabled = False
        Me.Bt_Eliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bt_Eliminar.Location = New System.Drawing.Point(516, 385)
        Me.Bt_Eliminar.Name = "Bt_Eliminar"
        Me.Bt_Eliminar.Size = New System.Drawing.Size(113, 56)
        Me.Bt_Eliminar.TabIndex = 7
        Me.Bt_Eliminar.Text = "Eliminar"
        Me.Bt_Eliminar.UseVisualStyleBackColor = True
        '
        'bt_Clean
        '
        Me.bt_Clean.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_Clean.Location = New System.Drawing.Point(241, 52)
        Me.bt_Clean.Name = "bt_Clean"
        Me.bt_Clean.Size = New System.Drawing.Size(44, 28)
        Me.bt_Clean.TabIndex = 8
        Me.bt_Clean.Text = "X"
        Me.bt_Clean.UseVisualStyleBackColor = True
        '
        'Frm_Kioscos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(649, 471)
        Me.Controls.Add(Me.bt_Clean)
        Me.Controls.Add(Me.Bt_Eliminar)
        Me.Controls.Add(Me.Bt_Actualizar)
        Me.Controls.Add(Me.Bt_Crear)
        Me.Controls.Add(Me.BT_Close)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.cbSucursal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbDescrip)
        Me.Controls.Add(Me.tbKioscoID)
        Me.Name = "Frm_Kioscos"
        Me.Text = "Kioscos"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbKioscoID As System.Windows.Forms.TextBox
    Friend WithEvents tbDescrip As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BT_Close As System.Windows.Forms.Button
    Friend WithEvents Bt_Crear As System.Windows.Forms.Button
    Friend WithEvents Bt_Actualizar As System.Windows.Forms.Button
    Friend WithEvents Bt_Eliminar As System.Windows.Forms.Button
    Friend WithEvents BS1 As System.Windows.Forms.BindingSource
    Friend WithEvents bt_Clean As System.Windows.Forms.Button
End Class
