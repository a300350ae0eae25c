Imports System.Data.SqlClient

''' <summary>
''' Changes the password of the user in LblUser, which MDIParent1 fills with the logged-in user.
''' </summary>
Public Class Frm_Clave

    ''' <summary>
    ''' The new password is written only when it is non-empty and both boxes match; otherwise the
    ''' method returns before the shared connection is touched.
    ''' </summary>
    Private Sub BT_Guardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Guardar.Click
        If TxtClave.Text = "" Or TxtClave.Text <> TxtClaveR.Text Then
            MsgBox("Las claves están vacías o no coinciden, Verifique", MsgBoxStyle.Exclamation)
            TxtClave.Focus()
            Exit Sub
        End If

        Try
            ConnSQL.Open()
            SQLCmd = New SqlCommand("Update Usuarios Set Pass = @Pass Where UserName = @UserName", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@Pass", TxtClave.Text)
            SQLCmd.Parameters.AddWithValue("@UserName", LblUser.Text)
            SQLCmd.ExecuteNonQuery()
            MsgBox("Se ha cambiado la clave")
        Catch ex As Exception
            MsgBox("Error al cambiar la clave, Verifique")
        Finally
            ' ConnSQL is shared with the other screens, so it is closed on every path, success or
            ' failure, and the next screen finds it closed.
            ConnSQL.Close()
            ' Both boxes are cleared even after a failed update, so a retry needs the password
            ' typed twice again.
            TxtClave.Text = ""
            TxtClaveR.Text = ""
        End Try
    End Sub

    Private Sub BT_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Cerrar.Click
        Me.Close()
    End Sub

End Class
