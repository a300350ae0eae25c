''' <summary>
''' Keeps the ID box numeric and, once it is empty, clears Txt_Suc and disables the modify, delete
''' and add buttons; the exit button closes the form.
''' </summary>
Public Class Frm_Sucursales

    Private Sub BT_Salir_Click(sender As System.Object, e As System.EventArgs) Handles BT_Salir.Click
        Me.Close()
    End Sub

    Private Sub Txt_ID_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Txt_ID.KeyUp
        If (Txt_ID.Text <> "") And e.KeyCode = Keys.Enter Then
        End If
    End Sub

    Private Sub Txt_ID_TextChanged(sender As Object, e As System.EventArgs) Handles Txt_ID.TextChanged
        If Txt_ID.Text <> "" AndAlso Not IsNumeric(Txt_ID.Text) Then
            ' Clearing the text raises TextChanged again, and that nested call takes the
            ' empty-text path below, so Exit Sub skips running it twice.
            Txt_ID.Text = ""
            Exit Sub
        End If

        If Txt_ID.Text = "" Then
            Txt_Suc.Text = ""
            BT_Mod.Enabled = False
            BT_Elim.Enabled = False
            BT_Add.Enabled = False

        End If
    End Sub

End Class
