' Main MDI window that hosts the application's child forms and shows or hides menu items by the
' user's level. Each menu handler makes a form's default instance a child of this window, shows it
' at the top-left corner and brings it forward. CheckUserType reads the shared NivelUsuario and
' runs on load and on each activation. Switching user hands control back to LoginForm1 and only
' hides this window.
Imports System.Windows.Forms

Public Class MDIParent1

    Private Sub TS_Sucursales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Frm_Sucursales.MdiParent = Me

        Frm_Sucursales.Show()
        Frm_Sucursales.Location = New Point(0, 0)
        Frm_Sucursales.BringToFront()

    End Sub

    Private Sub TS_Fotos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TS_Conf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_Conf.Click

    End Sub

    Private Sub MDIParent1_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Repeating the check on every activation applies a level that changed while this window
        ' was hidden.
        CheckUserType()
    End Sub

    Private Sub MDIParent1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        LoginForm1.Close()
    End Sub

    Private Sub MDIParent1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = "Zalnolix - Verificadores y Kioscos" & " - v" _
                + Me.GetType.Assembly.GetName.Version.ToString

        Catch ex As Exception

        End Try

        CheckUserType()
    End Sub

    Private Sub TS_Usuarios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TS_Clave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub CheckUserType()
        ' Levels 0 and 1 are administrators; level 2 does not see users, kiosks or surveys.
        Dim Admin As Boolean = NivelUsuario = 0 Or NivelUsuario = 1
        TS_Usuarios.Visible = Admin
        TS_Kioscos.Visible = Admin
        TS_Encuentas.Visible = Admin
    End Sub

    Private Sub UsuariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_Usuarios.Click

        ' The default instance is reused, so a second click brings the already open form forward
        ' instead of opening a copy.
        Frm_Usuarios.MdiParent = Me

        Frm_Usuarios.Show()
        ' The position is set after Show, in this window's client coordinates.
        Frm_Usuarios.Location = New Point(0, 0)
        Frm_Usuarios.BringToFront()

    End Sub

    Private Sub TS_Fotos1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_Fotos1.Click

        Frm_Fotos.MdiParent = Me

        Frm_Fotos.Show()
        Frm_Fotos.Location = New Point(0, 0)
        Frm_Fotos.BringToFront()

    End Sub

    Private Sub TS_CambiarUsuario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_CambiarUsuario.Click

        LoginForm1.Show()
        ' The name is cleared so the next user types their own; hiding keeps this window and its
        ' open child forms alive.
        LoginForm1.UsernameTextBox.Text = ""
        LoginForm1.UsernameTextBox.Focus()
        Me.Hide()

    End Sub

    Private Sub TS_CambiarClave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_CambiarClave.Click

        Frm_Clave.MdiParent = Me

        Frm_Clave.Show()
        Frm_Clave.Location = New Point(0, 0)
        Frm_Clave.BringToFront()
        ' The label takes whatever name the login box holds when this runs.
        Frm_Clave.LblUser.Text = LoginForm1.UsernameTextBox.Text

    End Sub

    Private Sub TS_Encuentas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_Encuentas.Click

        Frm_Encuesta.MdiParent = Me

        Frm_Encuesta.Show()
        Frm_Encuesta.Location = New Point(0, 0)
        Frm_Encuesta.BringToFront()

    End Sub

    Private Sub TS_Kioscos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_Kioscos.Click

        Frm_Kioscos.MdiParent = Me

        Frm_Kioscos.Show()
        Frm_Kioscos.Location = New Point(0, 0)
        Frm_Kioscos.BringToFront()

    End Sub

    Private Sub TS_RepEnc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_RepEnc.Click

        Frm_Reportes.MdiParent = Me

        Frm_Reportes.Show()
        Frm_Reportes.Location = New Point(0, 0)
        Frm_Reportes.BringToFront()

    End Sub
End Class
