<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIParent1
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIParent1))
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TS_Menu = New System.Windows.Forms.ToolStrip
        Me.TS_Conf = New System.Windows.Forms.ToolStripDropDownButton
        Me.TS_Usuarios = New System.Windows.Forms.ToolStripMenuItem
        Me.TS_CambiarUsuario = New System.Windows.Forms.ToolStripMenuItem
        Me.TS_CambiarClave = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.TS_Fotos1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TS_Kioscos = New System.Windows.Forms.ToolStripMenuItem
        Me.TS_Encuentas = New System.Windows.Forms.ToolStripMenuItem
        Me.TS_Rep = New System.Windows.Forms.ToolStripDropDownButton
        Me.TS_RepEnc = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip.SuspendLayout()
        Me.TS_Menu.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 673)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1095, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel.Text = "Estado"
        '
        'TS_Menu
        '
        Me.TS_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Conf, Me.ToolStripDropDownButton1, Me.TS_Rep})
        Me.TS_Menu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.TS_Menu.Location = New System.Drawing.Point(0, 0)
        Me.TS_Menu.Name = "TS_Menu"
        Me.TS_Menu.Size = New System.Drawing.Size(1095, 25)
        Me.TS_Menu.TabIndex = 9
        Me.TS_Menu.Text = "ToolStrip1"
        '
        'TS_Conf
        '
        Me.TS_Conf.AutoSize = False
        Me.TS_Conf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_Conf.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Usuarios, Me.TS_CambiarUsuario, Me.TS_CambiarClave})
        Me.TS_Conf.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TS_Conf.Image = CType(resources.GetObject("TS_Conf.Image"), System.Drawing.Image)
        Me.TS_Conf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TS_Conf.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TS_Conf.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Conf.Name = "TS_Conf"
        Me.TS_Conf.Size = New System.Drawing.Size(120, 20)
        Me.TS_Conf.Text = "Configuración"
        '
        'TS_Usuarios
        '
        Me.TS_Usuarios.Name = "TS_Usuarios"
        Me.TS_Usuarios.Size = New System.Drawing.Size(178, 22)
        Me.TS_Usuarios.Text = "Usuarios"
        '
        'TS_CambiarUsuario
        '
        Me.TS_CambiarUsuario.Name = "TS_CambiarUsuario"
        Me.TS_CambiarUsuario.Size = New System.Drawing.Size(178, 22)
        Me.TS_CambiarUsuario.Text = "Cambiar Usuario"
        '
        'TS_CambiarClave
        '
        Me.TS_CambiarClave.Name = "TS_CambiarClave"
        Me.TS_CambiarClave.Size = New System.Drawing.Size(178, 22)
        Me.TS_CambiarClave.Text = "Cambiar Clave"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Fotos1, Me.TS_Kioscos, Me.TS_Encuentas})
        Me.ToolStripDropDownButton1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(150, 22)
        Me.ToolStripDropDownButton1.Text = "Verificador y Kioscos"
        '
        'TS_Fotos1
        '
        Me.TS_Fotos1.Name = "TS_Fotos1"
        Me.TS_Fotos1.Size = New System.Drawing.Size(152, 22)
        Me.TS_Fotos1.Text = "Fotos e Info"
        '
        'TS_Kioscos
        '
        Me.TS_Kioscos.Name = "TS_Kioscos"
        Me.TS_Kioscos.Size = New System.Drawing.Size(152, 22)
        Me.TS_Kioscos.Text = "Kioscos"
        Me.TS_Kioscos.Visible = False
        '
        'TS_Encuentas
        '
        Me.TS_Encuentas.Name = "TS_Encuentas"
        Me.TS_Encuentas.Size = New System.Drawing.Size(152, 22)
        Me.TS_Encuentas.Text = "Encuentas"
        Me.TS_Encuentas.Visible = False
        '
        'TS_Rep
        '
        Me.TS_Rep.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_Rep.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_RepEnc})
        Me.TS_Rep.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TS_Rep.Image = CType(resources.GetObject("TS_Rep.Image"), System.Drawing.Image)
        Me.TS_Rep.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Rep.Name = "TS_Rep"
        Me.TS_Rep.Size = New System.Drawing.Size(75, 22)
        Me.TS_Rep.Text = "Reportes"
        '
        'TS_RepEnc
        '
        Me.TS_RepEnc.Name = "TS_RepEnc"
        Me.TS_RepEnc.Size = New System.Drawing.Size(138, 22)
        Me.TS_RepEnc.Text = "Encuentas"
        '
        'MDIParent1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1095, 695)
        Me.Controls.Add(Me.TS_Menu)
        Me.Controls.Add(Me.StatusStrip)
        Me.IsMdiContainer = True
        Me.Name = "MDIParent1"
        Me.Text = "Zalnolix - Verificadores de Precio"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.TS_Menu.ResumeLayout(False)
        Me.TS_Menu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents TS_Menu As System.Windows.Forms.ToolStrip
    Friend WithEvents TS_Conf As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TS_Usuarios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TS_Fotos1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS_CambiarUsuario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS_CambiarClave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS_Encuentas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS_Kioscos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS_Rep As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TS_RepEnc As System.Windows.Forms.ToolStripMenuItem

End Class
