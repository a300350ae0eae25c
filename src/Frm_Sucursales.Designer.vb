<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Sucursales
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
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_ID = New System.Windows.Forms.TextBox()
        Me.Txt_Suc = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.BT_Add = New System.Windows.Forms.Button()
        Me.BT_Mod = New System.Windows.Forms.Button()
        Me.BT_Elim = New System.Windows.Forms.Button()
        Me.BT_Salir = New System.Windows.Forms.Button()
        Me.BT_Act = New System.Windows.Forms.Button()
        Me.BS1 = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(147, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ID:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Nombre de la sucursal:"
        '
        'Txt_ID
        '
        Me.Txt_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ID.Location = New System.Drawing.Point(180, 8)
        Me.Txt_ID.MaxLength = 2
        Me.Txt_ID.Name = "Txt_ID"
        Me.Txt_ID.Size = New System.Drawing.Size(42, 22)
        Me.Txt_ID.TabIndex = 0
        '
        'Txt_Suc
        '
        Me.Txt_Suc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Suc.Location = New System.Drawing.Point(180, 37)
        Me.Txt_Suc.Name = "Txt_Suc"
        Me.Txt_Suc.Size = New System.Drawing.Size(171, 22)
        Me.Txt_Suc.TabIndex = 1
        '
        'DataGridView1
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridView1.Location = New System.Drawing.Point(21, 135)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridView1.Size = New System.Drawing.Size(388, 236)
        Me.DataGridView1.TabIndex = 8
        '
        'BT_Add
        '
        Me.BT_Add.Enabled = False
        Me.BT_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Add.Location = New System.Drawing.Point(21, 75)
        Me.BT_Add.Name = "BT_Add"
        Me.BT_Add.Size = New System.Drawing.Size(108, 43)
        Me.BT_Add.TabIndex = 2
        Me.BT_Add.Text = "Agregar"
        Me.BT_Add.UseVisualStyleBackColor = True
        '
        'BT_Mod
        '
        Me.BT_Mod.Enabled = False
        Me.BT_Mod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Mod.Location = New System.Drawing.Point(161, 75)
        Me.BT_Mod.Name = "BT_Mod"
        Me.BT_Mod.Size = New System.Drawing.Size(108, 43)
        Me.BT_Mod.TabIndex = 3
        Me.BT_Mod.Text = "Modificar"
        Me.BT_Mod.UseVisualStyleBackColor = True
        '
        'BT_Elim
        '
        Me.BT_Elim.Enabled = False
        Me.BT_Elim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Elim.Location = New System.Drawing.Point(301, 75)
        Me.BT_Elim.Name = "BT_Elim"
        Me.BT_Elim.Size = New System.Drawing.Size(108, 43)
        Me.BT_Elim.TabIndex = 4
        Me.BT_Elim.Text = "Eliminar"
        Me.BT_Elim.UseVisualStyleBackColor = True
        '
        'BT_Salir
        '
        Me.BT_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Salir.Location = New System.Drawing.Point(301, 387)
        Me.BT_Salir.Name = "BT_Salir"
        Me.BT_Salir.Size = New System.Drawing.Size(108, 43)
        Me.BT_Salir.TabIndex = 6
        Me.BT_Salir.Text = "Salir"
        Me.BT_Salir.UseVisualStyleBackColor = True
        '
        'BT_Act
        '
        Me.BT_Act.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Act.Location = New System.Drawing.Point(21, 387)
        Me.BT_Act.Name = "BT_Act"
        Me.BT_Act.Size = New System.Drawing.Size(108, 43)
        Me.BT_Act.TabIndex = 5
        Me.BT_Act.Text = "Actualizar"
        Me.BT_Act.UseVisualStyleBackColor = True
        '
        'Frm_Sucursales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 442)
        Me.Controls.Add(Me.BT_Act)
        Me.Controls.Add(Me.BT_Salir)
        Me.Controls.Add(Me.BT_Elim)
        Me.Controls.Add(Me.BT_Mod)
        Me.Controls.Add(Me.BT_Add)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Txt_Suc)
        Me.Controls.Add(Me.Txt_ID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Frm_Sucursales"
        Me.Text = "Sucursales"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_ID As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Suc As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BS1 As System.Windows.Forms.BindingSource
    Friend WithEvents BT_Add As System.Windows.Forms.Button
    Friend WithEvents BT_Mod As System.Windows.Forms.Button
    Friend WithEvents BT_Elim As System.Windows.Forms.Button
    Friend WithEvents BT_Salir As System.Windows.Forms.Button
    Friend WithEvents BT_Act As System.Windows.Forms.Button
End Class
