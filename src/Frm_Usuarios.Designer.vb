<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Usuarios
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
        Me.components = New System.ComponentModel.Container()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RB_Admin = New System.Windows.Forms.RadioButton()
        Me.RB_Regular = New System.Windows.Forms.RadioButton()
        Me.BS1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.TxtFullName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lbl_VerClav = New System.Windows.Forms.Label()
        Me.BT_Cerrar = New System.Windows.Forms.Button()
        Me.BT_Elim = New System.Windows.Forms.Button()
        Me.BT_Guardar = New System.Windows.Forms.Button()
        Me.BT_Crear = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.TxtClaveR = New System.Windows.Forms.TextBox()
        Me.TxtClave = New System.Windows.Forms.TextBox()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BT_Can = New System.Windows.Forms.Button()
        Me.GroupBox5.SuspendLayout()
        CType(Me.BS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(25, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(217, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Puede crear, editar y eliminar otros usuarios. "
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.RB_Admin)
        Me.GroupBox5.Controls.Add(Me.RB_Regular)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(22, 170)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(289, 117)
        Me.GroupBox5.TabIndex = 27
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Tipo de Usuarios"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(25, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(230, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "No puede crear, eliminar ni editar otros usurios. "
        '
        'RB_Admin
        '
        Me.RB_Admin.AutoSize = True
        Me.RB_Admin.Location = New System.Drawing.Point(6, 71)
        Me.RB_Admin.Name = "RB_Admin"
        Me.RB_Admin.Size = New System.Drawing.Size(122, 20)
        Me.RB_Admin.TabIndex = 1
        Me.RB_Admin.Text = "Administrador"
        Me.RB_Admin.UseVisualStyleBackColor = True
        '
        'RB_Regular
        '
        Me.RB_Regular.AutoSize = True
        Me.RB_Regular.Checked = True
        Me.RB_Regular.Location = New System.Drawing.Point(6, 21)
        Me.RB_Regular.Name = "RB_Regular"
        Me.RB_Regular.Size = New System.Drawing.Size(81, 20)
        Me.RB_Regular.TabIndex = 0
        Me.RB_Regular.TabStop = True
        Me.RB_Regular.Text = "Regular"
        Me.RB_Regular.UseVisualStyleBackColor = True
        '
        'TxtFullName
        '
        Me.TxtFullName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFullName.Location = New System.Drawing.Point(138, 53)
        Me.TxtFullName.Name = "TxtFullName"
        Me.TxtFullName.Size = New System.Drawing.Size(198, 21)
        Me.TxtFullName.TabIndex = 23
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 15)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Nombre completo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(73, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 15)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Usuario:"
        '
        'Lbl_VerClav
        '
        Me.Lbl_VerClav.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_VerClav.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_VerClav.Location = New System.Drawing.Point(244, 126)
        Me.Lbl_VerClav.Name = "Lbl_VerClav"
        Me.Lbl_VerClav.Size = New System.Drawing.Size(92, 19)
        Me.Lbl_VerClav.TabIndex = 37
        '
        'BT_Cerrar
        '
        Me.BT_Cerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Cerrar.Location = New System.Drawing.Point(710, 285)
        Me.BT_Cerrar.Name = "BT_Cerrar"
        Me.BT_Cerrar.Size = New System.Drawing.Size(90, 39)
        Me.BT_Cerrar.TabIndex = 32
        Me.BT_Cerrar.Text = "Cerrar"
        Me.BT_Cerrar.UseVisualStyleBackColor = True
        '
        'BT_Elim
        '
        Me.BT_Elim.Enabled = False
        Me.BT_Elim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Elim.Location = New System.Drawing.Point(597, 285)
        Me.BT_Elim.Name = "BT_Elim"
        Me.BT_Elim.Size = New System.Drawing.Size(90, 39)
        Me.BT_Elim.TabIndex = 31
        Me.BT_Elim.Text = "Eliminar"
        Me.BT_Elim.UseVisualStyleBackColor = True
        '
        'BT_Guardar
        '
        Me.BT_Guardar.Enabled = False
        Me.BT_Guardar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Guardar.Location = New System.Drawing.Point(484, 285)
        Me.BT_Guardar.Name = "BT_Guardar"
        Me.BT_Guardar.Size = New System.Drawing.Size(90, 39)
        Me.BT_Guardar.TabIndex = 30
        Me.BT_Guardar.Text = "Guardar"
        Me.BT_Guardar.UseVisualStyleBackColor = True
        '
        'BT_Crear
        '
        Me.BT_Crear.Enabled = False
        Me.BT_Crear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Crear.Location = New System.Drawing.Point(371, 285)
        Me.BT_Crear.Name = "BT_Crear"
        Me.BT_Crear.Size = New System.Drawing.Size(90, 39)
        Me.BT_Crear.TabIndex = 28
        Me.BT_Crear.Text = "Crear"
        Me.BT_Crear.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(355, 17)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(455, 249)
        Me.DataGridView1.TabIndex = 34
        '
        'TxtClaveR
        '
        Me.TxtClaveR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClaveR.Location = New System.Drawing.Point(138, 123)
        Me.TxtClaveR.Name = "TxtClaveR"
        Me.TxtClaveR.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtClaveR.Size = New System.Drawing.Size(100, 21)
        Me.TxtClaveR.TabIndex = 25
        '
        'TxtClave
        '
        Me.TxtClave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClave.Location = New System.Drawing.Point(138, 88)
        Me.TxtClave.Name = "TxtClave"
        Me.TxtClave.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtClave.Size = New System.Drawing.Size(100, 21)
        Me.TxtClave.TabIndex = 24
        '
        'TxtUsuario
        '
        Me.TxtUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUsuario.Location = New System.Drawing.Point(138, 21)
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.Size = New System.Drawing.Size(100, 21)
        Me.TxtUsuario.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(37, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 15)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Repetir Clave:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(88, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 15)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Clave:"
        '
        'BT_Can
        '
        Me.BT_Can.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Can.Location = New System.Drawing.Point(120, 293)
        Me.BT_Can.Name = "BT_Can"
        Me.BT_Can.Size = New System.Drawing.Size(102, 46)
        Me.BT_Can.TabIndex = 33
        Me.BT_Can.Text = "Cancelar"
        Me.BT_Can.UseVisualStyleBackColor = True
        '
        'Frm_Usuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(830, 365)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.TxtFullName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Lbl_VerClav)
        Me.Controls.Add(Me.BT_Cerrar)
        Me.Controls.Add(Me.BT_Elim)
        Me.Controls.Add(Me.BT_Guardar)
        Me.Controls.Add(Me.BT_Crear)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TxtClaveR)
        Me.Controls.Add(Me.TxtClave)
        Me.Controls.Add(Me.TxtUsuario)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BT_Can)
        Me.Name = "Frm_Usuarios"
        Me.Text = "Administración de Usuarios"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.BS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RB_Admin As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Regular As System.Windows.Forms.RadioButton
    Friend WithEvents BS1 As System.Windows.Forms.BindingSource
    Friend WithEvents TxtFullName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_VerClav As System.Windows.Forms.Label
    Friend WithEvents BT_Cerrar As System.Windows.Forms.Button
    Friend WithEvents BT_Elim As System.Windows.Forms.Button
    Friend WithEvents BT_Guardar As System.Windows.Forms.Button
    Friend WithEvents BT_Crear As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtClaveR As System.Windows.Forms.TextBox
    Friend WithEvents TxtClave As System.Windows.Forms.TextBox
    Friend WithEvents TxtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BT_Can As System.Windows.Forms.Button
End Class
