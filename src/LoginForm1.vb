Imports System.Data.SqlClient

''' <summary>
''' Start screen. A right user name and password open MDIParent1 and hide this form, which stays the
''' main form: closing it ends the program.
''' </summary>
Public Class LoginForm1

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        If UsernameTextBox.Text = "" Then
            MsgBox("Debe escribir el usuario", MsgBoxStyle.Exclamation)
            UsernameTextBox.Focus()
            Exit Sub
        End If

        Dim flag As Boolean = False
        Try
            ' ConnSQL is shared, so it is opened only if closed; Finally closes it on every path,
            ' including the Exit Sub in Catch.
            If ConnSQL.State = ConnectionState.Closed Then ConnSQL.Open()
            SQLCmd = New SqlCommand("Select Pass, Nivel, Tipo From Usuarios Where UserName = @UserName", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@UserName", UsernameTextBox.Text)
            SQLRead = SQLCmd.ExecuteReader()
            ' Every row for the user name is checked, and the last row whose password matches sets
            ' NivelUsuario and TipoUsuario.
            While SQLRead.Read()
                ' Only the stored password is trimmed: a stored "abc " matches a typed "abc", but
                ' a typed "abc " fails.
                If Trim(SQLRead.GetValue(0)) = PasswordTextBox.Text Then
                    flag = True
                    NivelUsuario = SQLRead.GetValue(1)
                    TipoUsuario = SQLRead.GetValue(2)
                End If
            End While
            SQLRead.Close()
        Catch ex As Exception
            MsgBox("Error al conectar con la base de datos: " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            ConnSQL.Close()
        End Try

        ' flag stays False both for an unknown user and for a wrong password, so both get the same
        ' message.
        If flag Then
            PasswordTextBox.Text = ""
            MDIParent1.Show()
            Me.Hide()
        Else
            MsgBox("Usuario o clave incorrectos, Verifique", MsgBoxStyle.Exclamation)
            PasswordTextBox.Text = ""
            PasswordTextBox.Focus()
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

End Class
