''' <summary>
''' Drives the user maintenance screen, opened from the main window after an admin login. Lookup
''' types a name and raises Enter on the name box, which makes the screen load an existing user.
''' Create runs that lookup for a new name, fills the name and both password boxes, and expects the
''' creation message. GridUsers reads the user names from grid column 0. The tests read back Nombre,
''' Pass, Nivel and UserCreacion to check new users, updates without a password, password
''' mismatches, a delete that needs Yes, and the protected main administrator.
''' </summary>
Public Class UsuariosTests
    Inherits Screens

    Private Function Open() As Verificadores.Frm_Usuarios
        Login("admin", "admin").TS_Usuarios.PerformClick()
        Return Forms.Frm_Usuarios
    End Function

    ''' <summary>Types the user name and presses Enter, which loads an existing user.</summary>
    Private Shared Sub Lookup(ByVal screen As Verificadores.Frm_Usuarios, ByVal user As String)
        screen.TxtUsuario.Text = user
        ' Only the Enter key on KeyUp starts the lookup, and setting Text alone does not.
        Raise(screen.TxtUsuario, "OnKeyUp", New KeyEventArgs(Keys.Enter))
    End Sub

    Private Shared Function GridUsers(ByVal screen As Verificadores.Frm_Usuarios) As List(Of String)
        Return screen.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToList()
    End Function

    Private Sub Create(ByVal screen As Verificadores.Frm_Usuarios, ByVal user As String, ByVal pass As String)
        ' The lookup for an unknown name comes first, so the screen is in its create state before
        ' the fields are filled.
        Lookup(screen, user)
        screen.TxtFullName.Text = "Nombre de " & user
        screen.TxtClave.Text = pass
        screen.TxtClaveR.Text = pass
        Assert.Equal({"Se ha creado el usuario"}, Answering(DialogResult.OK, Sub() screen.BT_Crear.PerformClick()))
    End Sub

    <Fact>
    Public Sub CreatedUserShowsInGrid()
        Dim screen As Verificadores.Frm_Usuarios = Open()
        Assert.Contains("admin", GridUsers(screen))

        Create(screen, "maria", "secreta")

        Assert.Contains("maria", GridUsers(screen))
        Dim row As DataRow = Query("Select Nombre, Pass, Nivel, UserCreacion From Usuarios Where UserName = 'maria'").Rows(0)
        ' A new user with no level chosen is stored as Nivel 2, and UserCreacion records the admin
        ' who is logged in.
        Assert.Equal({"Nombre de maria", "secreta", "2", "admin"}, row.ItemArray.Select(Function(v) CStr(v)))
    End Sub

    <Fact>
    Public Sub MismatchedPasswordKeepsCreateOff()
        Dim screen As Verificadores.Frm_Usuarios = Open()
        Lookup(screen, "pedro")
        screen.TxtFullName.Text = "Pedro"
        screen.TxtClave.Text = "una"
        screen.TxtClaveR.Text = "otra"

        ' The check runs as the second box is typed, before any button is clicked, and it disables
        ' Crear.
        Assert.Equal("INCORRECTO", screen.Lbl_VerClav.Text)
        Assert.False(screen.BT_Crear.Enabled)
    End Sub

    <Fact>
    Public Sub UpdateWithoutPasswordKeepsIt()
        Dim screen As Verificadores.Frm_Usuarios = Open()
        Create(screen, "luis", "clave1")

        Lookup(screen, "luis")
        Assert.Equal("Nombre de luis", screen.TxtFullName.Text)
        screen.TxtFullName.Text = "Luis Gómez"
        ' Checking RB_Admin stores Nivel 1, as the assert on the row shows.
        screen.RB_Admin.Checked = True
        Assert.Equal({"Se actualizaron los datos del usuario"}, Answering(DialogResult.OK, Sub() screen.BT_Guardar.PerformClick()))

        Dim row As DataRow = Query("Select Nombre, Pass, Nivel From Usuarios Where UserName = 'luis'").Rows(0)
        ' The password boxes stay empty here, so the stored password stays clave1.
        Assert.Equal({"Luis Gómez", "clave1", "1"}, row.ItemArray.Select(Function(v) CStr(v)))
    End Sub

    <Fact>
    Public Sub PasswordEditedAfterConfirmingSavesNothing()
        Dim screen As Verificadores.Frm_Usuarios = Open()
        Create(screen, "rosa", "clave1")

        Lookup(screen, "rosa")
        screen.TxtClave.Text = "nueva"
        screen.TxtClaveR.Text = "nueva"
        ' The first box is changed after the two boxes matched, so Guardar must compare them again
        ' when it is clicked.
        screen.TxtClave.Text = "distinta"

        Assert.Equal({"Las claves no coinciden, Verifique"}, Answering(DialogResult.OK, Sub() screen.BT_Guardar.PerformClick()))
        Assert.Equal("clave1", CStr(Query("Select Pass From Usuarios Where UserName = 'rosa'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub DeleteAsksFirst()
        Dim screen As Verificadores.Frm_Usuarios = Open()
        Create(screen, "ana", "clave")

        Lookup(screen, "ana")
        ' Answering No leaves the row in place, while answering Yes removes it from both the table
        ' and the grid.
        Assert.Equal({"¿Esta seguro de eliminar este usuario: ana ?"}, Answering(DialogResult.No, Sub() screen.BT_Elim.PerformClick()))
        Assert.Equal(1, Query("Select UserName From Usuarios Where UserName = 'ana'").Rows.Count)

        Answering(DialogResult.Yes, Sub() screen.BT_Elim.PerformClick())
        Assert.Equal(0, Query("Select UserName From Usuarios Where UserName = 'ana'").Rows.Count)
        Assert.DoesNotContain("ana", GridUsers(screen))
    End Sub

    <Fact>
    Public Sub MainAdministratorIsProtected()
        Dim screen As Verificadores.Frm_Usuarios = Open()
        Lookup(screen, "admin")

        ' For admin, Elim and the regular-level option are disabled, and saving keeps Nivel 0.
        Assert.False(screen.BT_Elim.Enabled)
        Assert.False(screen.RB_Regular.Enabled)
        Answering(DialogResult.OK, Sub() screen.BT_Guardar.PerformClick())
        Assert.Equal("0", CStr(Query("Select Nivel From Usuarios Where UserName = 'admin'").Rows(0)(0)))

        ' A new administrator typed in without the Enter lookup is level 1, never a second level 0.
        screen.TxtUsuario.Text = "jefa"
        screen.TxtFullName.Text = "Jefa de tienda"
        screen.TxtClave.Text = "clave"
        screen.TxtClaveR.Text = "clave"
        screen.RB_Admin.Checked = True
        Answering(DialogResult.OK, Sub() screen.BT_Crear.PerformClick())
        ' The typed name "jefa" with RB_Admin is saved at level 1.
        Assert.Equal("1", CStr(Query("Select Nivel From Usuarios Where UserName = 'jefa'").Rows(0)(0)))
    End Sub

End Class
