<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Fotos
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtRuta = New System.Windows.Forms.TextBox
        Me.BT_Buscar = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtHeader = New System.Windows.Forms.TextBox
        Me.TxtFooter = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.LblEstado = New System.Windows.Forms.Label
        Me.LblCant = New System.Windows.Forms.Label
        Me.BT_Subir = New System.Windows.Forms.Button
        Me.BT_Guardar = New System.Windows.Forms.Button
        Me.BT_Verificar = New System.Windows.Forms.Button
        Me.BT_Salir = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(487, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Seleccione la ruta en su maquina donde se encuentran las fotos (extensión JPG):"
        '
        'TxtRuta
        '
        Me.TxtRuta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRuta.Location = New System.Drawing.Point(25, 71)
        Me.TxtRuta.Name = "TxtRuta"
        Me.TxtRuta.Size = New System.Drawing.Size(382, 22)
        Me.TxtRuta.TabIndex = 1
        '
        'BT_Buscar
        '
        Me.BT_Buscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Buscar.Location = New System.Drawing.Point(417, 66)
        Me.BT_Buscar.Name = "BT_Buscar"
        Me.BT_Buscar.Size = New System.Drawing.Size(105, 32)
        Me.BT_Buscar.TabIndex = 2
        Me.BT_Buscar.Text = "Seleccionar"
        Me.BT_Buscar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 194)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Encabezado:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(71, 239)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Pie:"
        '
        'TxtHeader
        '
        Me.TxtHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtHeader.Location = New System.Drawing.Point(110, 191)
        Me.TxtHeader.MaxLength = 45
        Me.TxtHeader.Name = "TxtHeader"
        Me.TxtHeader.Size = New System.Drawing.Size(337, 22)
        Me.TxtHeader.TabIndex = 6
        Me.TxtHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtFooter
        '
        Me.TxtFooter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFooter.Location = New System.Drawing.Point(110, 236)
        Me.TxtFooter.MaxLength = 45
        Me.TxtFooter.Name = "TxtFooter"
        Me.TxtFooter.Size = New System.Drawing.Size(337, 22)
        Me.TxtFooter.TabIndex = 7
        Me.TxtFooter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(45, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Estado:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(32, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Cantidad:"
        '
        'LblEstado
        '
        Me.LblEstado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEstado.Location = New System.Drawing.Point(112, 101)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(295, 23)
        Me.LblEstado.TabIndex = 10
        '
        'LblCant
        '
        Me.LblCant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCant.Location = New System.Drawing.Point(112, 135)
        Me.LblCant.Name = "LblCant"
        Me.LblCant.Size = New System.Drawing.Size(46, 23)
        Me.LblCant.TabIndex = 11
        Me.LblCant.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BT_Subir
        '
        Me.BT_Subir.Enabled = False
        Me.BT_Subir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Subir.Location = New System.Drawing.Point(417, 120)
        Me.BT_Subir.Name = "BT_Subir"
        Me.BT_Subir.Size = New System.Drawing.Size(75, 38)
        Me.BT_Subir.TabIndex = 13
        Me.BT_Subir.Text = "Subir"
        Me.BT_Subir.UseVisualStyleBackColor = True
        '
        'BT_Guardar
        '
        Me.BT_Guardar.Enabled = False
        Me.BT_Guardar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Guardar.Location = New System.Drawing.Point(237, 299)
        Me.BT_Guardar.Name = "BT_Guardar"
        Me.BT_Guardar.Size = New System.Drawing.Size(88, 46)
        Me.BT_Guardar.TabIndex = 14
        Me.BT_Guardar.Text = "Guardar"
        Me.BT_Guardar.UseVisualStyleBackColor = True
        '
        'BT_Verificar
        '
        Me.BT_Verificar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Verificar.Location = New System.Drawing.Point(110, 299)
        Me.BT_Verificar.Name = "BT_Verificar"
        Me.BT_Verificar.Size = New System.Drawing.Size(88, 46)
        Me.BT_Verificar.TabIndex = 15
        Me.BT_Verificar.Text = "Verificar"
        Me.BT_Verificar.UseVisualStyleBackColor = True
        '
        'BT_Salir
        '
        Me.BT_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Salir.Location = New System.Drawing.Point(361, 299)
        Me.BT_Salir.Name = "BT_Salir"
        Me.BT_Salir.Size = New System.Drawing.Size(88, 46)
        Me.BT_Salir.TabIndex = 16
        Me.BT_Salir.Text = "Salir"
        Me.BT_Salir.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(453, 196)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "(45 Max)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(454, 241)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "(45 Max)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(47, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(395, 16)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "LOS FOTOS NO PUEDEN SER DE MAYORES DE 100KB"
        '
        'Frm_Fotos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(551, 374)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.BT_Salir)
        Me.Controls.Add(Me.BT_Verificar)
        Me.Controls.Add(Me.BT_Guardar)
        Me.Controls.Add(Me.BT_Subir)
        Me.Controls.Add(Me.LblCant)
        Me.Controls.Add(Me.LblEstado)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtFooter)
        Me.Controls.Add(Me.TxtHeader)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BT_Buscar)
        Me.Controls.Add(Me.TxtRuta)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Frm_Fotos"
        Me.Text = "Actualizar Fotos e Información"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtRuta As System.Windows.Forms.TextBox
    Friend WithEvents BT_Buscar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtHeader As System.Windows.Forms.TextBox
    Friend WithEvents TxtFooter As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblEstado As System.Windows.Forms.Label
    Friend WithEvents LblCant As System.Windows.Forms.Label
    Friend WithEvents BT_Subir As System.Windows.Forms.Button
    Friend WithEvents BT_Guardar As System.Windows.Forms.Button
    Friend WithEvents BT_Verificar As System.Windows.Forms.Button
    Friend WithEvents BT_Salir As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
