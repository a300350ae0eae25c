' Manages photo upload settings for one parameters row keyed '01'. When the form loads, it runs
' the verify handler, which fills the header and footer boxes from that row. Choosing a folder
' counts its .jpg files, and the upload button is enabled only if that count is above zero.
' Uploading writes the shown count to the row's Maximo column, then calls PutFiles.Main. Every
' handler opens and closes the same shared connection and command objects.
Imports System.IO

Public Class Frm_Fotos
    Dim Cant As Integer
    Dim Quest As Integer

    Private Sub BT_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Salir.Click
        Me.Close()
    End Sub

    Private Sub BT_Buscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Buscar.Click
        If Me.FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The trailing backslash is appended to the path in TxtRuta, and that text is what Contar
        ' later searches.
        TxtRuta.Text = Me.FolderBrowserDialog1.SelectedPath & "\"
        Contar()
    End Sub

    Private Sub Frm_Fotos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A simulated click loads the header and footer before the user acts, which also enables
        ' saving when the row exists.
        BT_Verificar.PerformClick()
    End Sub
    Private Sub Contar()
        Try

            Dim Tus_Archivos() As String
            Dim Archivo As String
            ' GetFiles searches only this folder, not subfolders. If it throws on an empty or
            ' missing path, Cant stays 0 and the upload is disabled.
            Cant = 0
            Tus_Archivos = Directory.GetFiles(TxtRuta.Text, "*.jpg")

            LblEstado.Text = "Contando el total de fotos..."
            LblCant.Text = Cant
            Me.Update()
            ' Incrementing per file and repainting lets the label climb visibly, and Cant ends
            ' equal to the array length, e.g. 12 files give 12.
            For Each Archivo In Tus_Archivos
                Cant = Cant + 1
                LblCant.Text = Cant
                Me.Update()
            Next
        Catch ex As Exception

        End Try

        ' Cant cannot go negative, so one of these two branches always runs; with 3 files the
        ' status reads "Listo para actualizar 3 fotos".
        If Cant = 0 Then
            LblEstado.Text = "No se encontraron fotos en esta carpeta"
            BT_Subir.Enabled = False

        ElseIf Cant > 0 Then
            LblEstado.Text = "Listo para actualizar " & Cant & " fotos"
            BT_Subir.Enabled = True
        End If
        Me.Update()
    End Sub

    Private Sub BT_Subir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Subir.Click
        Quest = MsgBox("¿Esta seguro de que desea subir las fotos al servidor?", MsgBoxStyle.YesNo)
        If Quest = vbYes Then
            Try
                ConnSQL.Open()
                SQLCmd = New SqlClient.SqlCommand("Update Parametros Set Maximo = @Maximo  Where IDVerificador = '01'", ConnSQL)
                ' Maximo takes the label text, which after a count holds that number, e.g. "12".
                SQLCmd.Parameters.AddWithValue("@Maximo", LblCant.Text)
                SQLAdap = New SqlClient.SqlDataAdapter(SQLCmd)
                Dim sqlBuilder As New SqlClient.SqlCommandBuilder(SQLAdap)
                Dim SqlTable1 As New DataTable
                SqlTable1.Locale = System.Globalization.CultureInfo.InvariantCulture
                ' Fill executes the UPDATE, which returns no rows, so the table stays empty while
                ' the row change applies; PutFiles.Main runs only if this did not throw.
                SQLAdap.Fill(SqlTable1)
                PutFiles.Main()
            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                ' Closing in Finally keeps the shared connection closed for the next handler's
                ' Open, which would fail on an already open connection.
                ConnSQL.Close()
            End Try
        ElseIf Quest = vbNo Then
            BT_Subir.Focus()
        End If
    End Sub

    Private Sub BT_Verificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Verificar.Click
        Try
            ConnSQL.Open()


            SQLCmd = New SqlClient.SqlCommand("Select IDVerificador, Header, Footer From Parametros Where IDVerificador = '01'", ConnSQL)
            SQLRead = SQLCmd.ExecuteReader
            While SQLRead.Read
                ' Trim lets a space-padded key such as "01 " still match.
                If Trim(SQLRead.GetString(0)) = "01" Then
                    TxtHeader.Text = Trim(SQLRead.GetString(1))
                    TxtFooter.Text = Trim(SQLRead.GetString(2))

                    ' Saving is enabled only once the '01' row has been read, so the update
                    ' targets an existing row.
                    BT_Guardar.Enabled = True
                End If

            End While

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ConnSQL.Close()
        End Try

    End Sub

    Private Sub BT_Guardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Guardar.Click
        Try
            Try
                ConnSQL.Open()

                SQLCmd = New SqlClient.SqlCommand("Update Parametros Set Header = @Header, Footer = @Footer  Where IDVerificador = '01'", ConnSQL)
                SQLCmd.Parameters.AddWithValue("@Header", TxtHeader.Text)
                SQLCmd.Parameters.AddWithValue("@Footer", TxtFooter.Text)
                SQLAdap = New SqlClient.SqlDataAdapter(SQLCmd)
                Dim sqlBuilder As New SqlClient.SqlCommandBuilder(SQLAdap)
                Dim SqlTable1 As New DataTable
                SqlTable1.Locale = System.Globalization.CultureInfo.InvariantCulture
                ' As in the upload handler, Fill is what actually runs the header and footer
                ' UPDATE.
                SQLAdap.Fill(SqlTable1)
                MsgBox("Actualización Exitosa")
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Finally
            ConnSQL.Close()
        End Try
    End Sub

    Private Sub TxtHeader_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtHeader.TextChanged
    End Sub
End Class
