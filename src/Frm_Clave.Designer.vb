<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Clave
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblUser = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtClave = New System.Windows.Forms.TextBox()
        Me.TxtClaveR = New System.Windows.Forms.TextBox()
        Me.BT_Guardar = New System.Windows.Forms.Button()
        Me.BT_Cerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(68, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Usuario:"
        '
        'LblUser
        '
        Me.LblUser.AutoSize = True
        Me.LblUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUser.Location = New System.Drawing.Point(138, 22)
        Me.LblUser.Name = "LblUser"
        Me.LblUser.Size = New System.Drawing.Size(0, 15)
        Me.LblUser.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(37, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Nueva Clave:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(32, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Repetir Clave:"
        '
        'TxtClave
        '
        Me.TxtClave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClave.Location = New System.Drawing.Point(138, 54)
        Me.TxtClave.Name = "TxtClave"
        Me.TxtClave.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtClave.Size = New System.Drawing.Size(120, 21)
        Me.TxtClave.TabIndex = 3
        '
        'TxtClaveR
        '
        Me.TxtClaveR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClaveR.Location = New System.Drawing.Point(138, 89)
        Me.TxtClaveR.Name = "TxtClaveR"
        Me.TxtClaveR.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtClaveR.Size = New System.Drawing.Size(120, 21)
        Me.TxtClaveR.TabIndex = 5
        '
        'BT_Guardar
        '
        Me.BT_Guardar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Guardar.Location = New System.Drawing.Point(40, 130)
        Me.BT_Guardar.Name = "BT_Guardar"
        Me.BT_Guardar.Size = New System.Drawing.Size(102, 46)
        Me.BT_Guardar.TabIndex = 6
        Me.BT_Guardar.Text = "Guardar"
        Me.BT_Guardar.UseVisualStyleBackColor = True
        '
        'BT_Cerrar
        '
        Me.BT_Cerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Cerrar.Location = New System.Drawing.Point(156, 130)
        Me.BT_Cerrar.Name = "BT_Cerrar"
        Me.BT_Cerrar.Size = New System.Drawing.Size(102, 46)
        Me.BT_Cerrar.TabIndex = 7
        Me.BT_Cerrar.Text = "Cerrar"
        Me.BT_Cerrar.UseVisualStyleBackColor = True
        '
        'Frm_Clave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 200)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblUser)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtClave)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtClaveR)
        Me.Controls.Add(Me.BT_Guardar)
        Me.Controls.Add(Me.BT_Cerrar)
        Me.Name = "Frm_Clave"
        Me.Text = "Cambiar Clave"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblUser As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtClave As System.Windows.Forms.TextBox
    Friend WithEvents TxtClaveR As System.Windows.Forms.TextBox
    Friend WithEvents BT_Guardar As System.Windows.Forms.Button
    Friend WithEvents BT_Cerrar As System.Windows.Forms.Button

End Class
