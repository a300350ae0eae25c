''' <summary>
''' Checks the login window and the main window it opens. AddUser inserts a user straight into
''' Usuarios with password 'clave' and the given Nivel, and Menu reads whether the users, kiosks and
''' surveys menu items are available. The admin login gets all three items and level-2 users get
''' none, including after switching user in an open session. Other tests cover rejected logins,
''' changing the password and closing the main window.
''' </summary>
Public Class LoginTests
    Inherits Screens

    Private Sub AddUser(ByVal user As String, ByVal level As Integer)
        ' @p0 fills both UserName and Nombre, so the full name is the same as the login.
        Query("Insert into Usuarios (UserName, Nombre, Pass, Tipo, Nivel) values (@p0, @p0, 'clave', 0, @p1)", user, level)
    End Sub

    Private Shared Function Menu(ByVal main As Verificadores.MDIParent1) As Boolean()
        ' Available is read rather than Visible because a ToolStripItem reports Visible as False
        ' whenever its owner is not on screen.
        Return {main.TS_Usuarios.Available, main.TS_Kioscos.Available, main.TS_Encuentas.Available}
    End Function

    <Fact>
    Public Sub AdministratorOpensMainWindowWithFullMenu()
        Dim main As Verificadores.MDIParent1 = Login("admin", "admin")

        Assert.True(main.Visible)
        Assert.False(Forms.LoginForm1.Visible)
        ' The window title ends with " - v" and the version of the assembly that holds MDIParent1.
        Assert.EndsWith(" - v" & GetType(Verificadores.MDIParent1).Assembly.GetName().Version.ToString(), main.Text)
        Assert.Equal({True, True, True}, Menu(main))
    End Sub

    <Fact>
    Public Sub WrongPasswordAndEmptyNameOpenNothing()
        Dim texts As List(Of String) = Answering(DialogResult.OK, Sub() Login("admin", "otra"))
        ' Both failed attempts are collected into one list, so the assert also checks that the
        ' messages come in order.
        texts.AddRange(Answering(DialogResult.OK, Sub() Login("", "admin")))

        Assert.Equal({"Usuario o clave incorrectos, Verifique", "Debe escribir el usuario"}, texts)
        Assert.False(Forms.MDIParent1.Visible)
        Assert.True(Forms.LoginForm1.Visible)
    End Sub

    <Fact>
    Public Sub RegularUserDoesNotSeeAdministration()
        AddUser("regular", 2)

        Assert.Equal({False, False, False}, Menu(Login("regular", "clave")))
    End Sub

    <Fact>
    Public Sub SwitchingUserChangesMenuAndKeepsScreens()
        AddUser("cajero", 2)
        Dim main As Verificadores.MDIParent1 = Login("admin", "admin")
        ' Opens the photos screen first so the test can check that it survives the switch.
        main.TS_Fotos1.PerformClick()

        main.TS_CambiarUsuario.PerformClick()
        Assert.False(main.Visible)
        ' The login window comes back with the user name cleared.
        Assert.Equal("", Forms.LoginForm1.UsernameTextBox.Text)
        Login("cajero", "clave")
        ' The window manager activates the window that comes back; Xvfb has none.
        Raise(main, "OnActivated", EventArgs.Empty)

        Assert.True(main.Visible)
        Assert.Equal({False, False, False}, Menu(main))
        Assert.False(Forms.Frm_Fotos.IsDisposed)
    End Sub

    <Fact>
    Public Sub ChangedPasswordLogsInAndMismatchWritesNothing()
        ' The user is named "clave" with password "clave", and LblUser shows the user name, not
        ' the password.
        AddUser("clave", 2)
        Dim main As Verificadores.MDIParent1 = Login("clave", "clave")
        main.TS_CambiarClave.PerformClick()
        Dim screen As Verificadores.Frm_Clave = Forms.Frm_Clave
        Assert.Equal("clave", screen.LblUser.Text)

        screen.TxtClave.Text = "nueva"
        screen.TxtClaveR.Text = "otra"
        Assert.Equal({"Las claves están vacías o no coinciden, Verifique"}, Answering(DialogResult.OK, Sub() screen.BT_Guardar.PerformClick()))
        ' The mismatch leaves Pass in the table as it was.
        Assert.Equal("clave", Query("Select Pass From Usuarios Where UserName = 'clave'").Rows(0)(0))

        screen.TxtClave.Text = "nueva"
        screen.TxtClaveR.Text = "nueva"
        Assert.Equal({"Se ha cambiado la clave"}, Answering(DialogResult.OK, Sub() screen.BT_Guardar.PerformClick()))
        main.TS_CambiarUsuario.PerformClick()
        ' Logging in with "nueva" after switching user proves that the new password was saved.
        Assert.True(Login("clave", "nueva").Visible)
    End Sub

    <Fact>
    Public Sub ClosingMainWindowClosesLogin()
        ' The login form is kept before logging in, so the test can check that closing the main
        ' window disposes it.
        Dim start As Verificadores.LoginForm1 = Forms.LoginForm1
        Login("admin", "admin").Close()

        Assert.True(start.IsDisposed)
    End Sub

End Class
