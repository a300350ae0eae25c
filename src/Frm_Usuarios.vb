Imports System.Data
Imports System.Data.SqlClient
Imports System.IO.StringReader
Imports System.Globalization
Imports System.Linq
Public Class Frm_Usuarios
    ''' <summary>
    ''' UNew is 0 while the form is set up to create a user and 1 once an existing user has been
    ''' loaded from the grid or by lookup; it picks whether Crear or Guardar gets enabled and
    ''' focused. UType holds the level: 0 locks the user as admin, 1 is an editable admin, 2 is
    ''' regular.
    ''' </summary>
    Dim UType, Quest, UNew As Integer

    Private Sub Frm_Usuarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Actual()
    End Sub
    ''' <summary>
    ''' Resets the form to the blank new-user state and reloads the grid. It runs on load, on
    ''' Cancel, and in the Finally of every create, update and delete, so the grid shows the saved
    ''' result even after an error.
    ''' </summary>
    Private Sub Actual()
        ' Bound after display1 gives BS1 its table: Mono's grid makes its columns only when bound.
        display1()
        DataGridView1.DataSource = BS1

        UNew = 0
        UType = 2
        BT_Crear.Enabled = False
        BT_Elim.Enabled = False
        BT_Guardar.Enabled = False
        TxtUsuario.Enabled = True
        TxtFullName.Enabled = True
        TxtUsuario.Text = ""
        TxtUsuario.Focus()
        RB_Regular.Checked = True
        RB_Admin.Enabled = True
        RB_Regular.Enabled = True
        Lbl_VerClav.Text = ""
    End Sub

    Private Sub display1()
        Try

            ' ConnSQL is opened and closed around each query in this form, so it must be closed
            ' before any other handler opens it again.
            ConnSQL.Open()
            SQLAdap = New SqlDataAdapter("Select UserName, Nombre, Nivel, UserCreacion, FechaCreacion From Usuarios", ConnSQL)
            Dim CMBuilder As New SqlCommandBuilder(SQLAdap)
            Dim SQLDt As New DataTable
            SQLDt.Locale = CultureInfo.InvariantCulture
            SQLAdap.Fill(SQLDt)

            ' With every column read-only the grid cannot edit data, so changes only reach the
            ' database through the text boxes and buttons.
            SQLDt.Columns(0).ReadOnly() = True
            SQLDt.Columns(1).ReadOnly() = True
            SQLDt.Columns(2).ReadOnly() = True
            SQLDt.Columns(3).ReadOnly() = True
            SQLDt.Columns(4).ReadOnly() = True

            BS1.DataSource = SQLDt

        Catch ex As Exception
            ' Any failure in loading, not only an empty table, shows this message, and BS1 keeps
            ' its previous source.
            MessageBox.Show("No Hay Datos en la base de datos")
        Finally
            ConnSQL.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked row into the edit fields and switches to edit mode. A header click gives
    ''' RowIndex -1, which throws here, and the empty Catch ignores it.
    ''' </summary>
    Private Sub DataGridView1_CellMouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        Try

            TxtUsuario.Text = Trim(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            TxtFullName.Text = Trim(DataGridView1.Rows(e.RowIndex).Cells(1).Value)
            ' Nivel comes back as text and is converted to Integer implicitly, so a value that is
            ' not a number throws and is ignored by the Catch.
            UType = Trim(DataGridView1.Rows(e.RowIndex).Cells(2).Value)
            UNew = 1
            UsType()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_DataBindingComplete(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub


    ''' <summary>
    ''' Pressing Enter in the user box looks the name up. On a match the form switches to edit mode
    ''' through UsType. Otherwise it stays in create mode with a regular level, and focus moves on
    ''' to the full name.
    ''' </summary>
    Private Sub TxtUsuario_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUsuario.KeyUp
        If TxtUsuario.Text <> "" And e.KeyCode = Keys.Enter Then
            Try
                Dim flag As Boolean
                flag = False
                ConnSQL.Open()
                SQLCmd = New SqlCommand("Select UserName, Nombre, Nivel From Usuarios Where UserName = @UserName", ConnSQL)
                SQLCmd.Parameters.AddWithValue("@UserName", TxtUsuario.Text)

                SQLRead = SQLCmd.ExecuteReader()

                While SQLRead.Read()
                    ' A row only counts if its trimmed name equals the typed text exactly. A row
                    ' the database matches under its own comparison rules, such as a different
                    ' case, is treated as not found.
                    If TxtUsuario.Text = Trim(SQLRead.GetString(0)) Then
                        UNew = 1
                        flag = True
                        TxtFullName.Text = Trim(SQLRead.GetString(1))
                        UType = Trim(SQLRead.GetValue(2))
                        UsType()
                    End If

                End While

                SQLRead.Close()
                If Not flag Then
                    UNew = 0
                    UType = 2
                    TxtFullName.Focus()
                End If

            Catch ex As Exception
                MsgBox("Error al buscar el usuario, Verifique")
            Finally
                ConnSQL.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Clearing cascades: emptying the user box clears the name and both passwords. Clearing
    ''' TxtClave then empties TxtClaveR, whose handler blanks the label and disables Crear and
    ''' Guardar.
    ''' </summary>
    Private Sub TxtUsuario_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUsuario.TextChanged
        If TxtUsuario.Text = "" Then
            TxtFullName.Text = ""
            TxtClave.Text = ""
            TxtClaveR.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Applies UType to the controls. Level 0 freezes the name, the level and Delete, while 1 and 2
    ''' differ only in which radio button is checked. Any other value leaves the controls as they
    ''' were. Guardar is enabled here before any password is typed, which allows a save that keeps
    ''' the old password.
    ''' </summary>
    Private Sub UsType()

        If UType = 0 Then
            TxtUsuario.Enabled = False
            TxtFullName.Enabled = False
            TxtClave.Focus()
            RB_Admin.Checked = True
            RB_Admin.Enabled = False
            RB_Regular.Enabled = False
            BT_Elim.Enabled = False
            BT_Guardar.Enabled = True

        ElseIf UType = 1 Then
            TxtUsuario.Enabled = False
            TxtFullName.Enabled = True
            TxtClave.Focus()
            RB_Admin.Checked = True
            RB_Admin.Enabled = True
            RB_Regular.Enabled = True
            BT_Elim.Enabled = True
            BT_Guardar.Enabled = True

        ElseIf UType = 2 Then
            TxtUsuario.Enabled = False
            TxtFullName.Enabled = True
            TxtClave.Focus()
            RB_Regular.Checked = True
            RB_Admin.Enabled = True
            RB_Regular.Enabled = True
            BT_Elim.Enabled = True
            BT_Guardar.Enabled = True

        End If

    End Sub

    Private Sub BT_Can_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Can.Click
        Actual()
    End Sub

    Private Sub BT_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub TxtFullName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFullName.KeyUp
        If TxtFullName.Text <> "" And e.KeyCode = Keys.Enter Then
            TxtClave.Focus()
        End If
    End Sub

    Private Sub TxtFullName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFullName.TextChanged
        If TxtFullName.Text = "" Then
            TxtClave.Text = ""
            TxtClaveR.Text = ""
        End If
    End Sub

    Private Sub TxtClave_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtClave.KeyUp
        If TxtClave.Text <> "" And e.KeyCode = Keys.Enter Then
            TxtClaveR.Focus()
        End If
    End Sub

    Private Sub TxtClave_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtClave.TextChanged
        If TxtClave.Text = "" Then
            TxtClaveR.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Enter in the confirmation box moves focus to Crear when UNew is 0, or to Guardar when it is
    ''' 1.
    ''' </summary>
    Private Sub TxtClaveR_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtClaveR.KeyUp
        If TxtClaveR.Text <> "" And e.KeyCode = Keys.Enter Then
            If UNew = 0 Then
                BT_Crear.Focus()
            ElseIf UNew = 1 Then
                BT_Guardar.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The confirmation is compared on every keystroke. For example, with TxtClave "abc", typing
    ''' "ab" shows INCORRECTO and disables both buttons, then "abc" shows CORRECTO and enables Crear
    ''' or Guardar according to UNew. Emptying the box disables both.
    ''' </summary>
    Private Sub TxtClaveR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtClaveR.TextChanged
        If TxtClaveR.Text <> "" And TxtClaveR.Text = TxtClave.Text And UNew = 0 Then
            Lbl_VerClav.ForeColor = Drawing.Color.Green
            Lbl_VerClav.Text = "CORRECTO"
            BT_Crear.Enabled = True
        ElseIf TxtClaveR.Text <> "" And TxtClaveR.Text = TxtClave.Text And UNew = 1 Then
            Lbl_VerClav.ForeColor = Drawing.Color.Green
            Lbl_VerClav.Text = "CORRECTO"
            BT_Guardar.Enabled = True
        ElseIf TxtClaveR.Text <> "" And TxtClaveR.Text <> TxtClave.Text Then
            Lbl_VerClav.ForeColor = Drawing.Color.Red
            Lbl_VerClav.Text = "INCORRECTO"
            BT_Crear.Enabled = False
            BT_Guardar.Enabled = False
        ElseIf TxtClaveR.Text = "" Then
            Lbl_VerClav.Text = ""
            BT_Crear.Enabled = False
            BT_Guardar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Turns the radio buttons back into UType before saving. Level 0 only survives if it was
    ''' already 0 with Admin checked, which UsType enforces by disabling the radios. Otherwise
    ''' Regular gives 2 and Admin gives 1.
    ''' </summary>
    Private Sub tipoUser()
        If UType = 0 And RB_Admin.Checked Then
            UType = 0
        ElseIf RB_Regular.Checked Then
            UType = 2
        ElseIf RB_Admin.Checked Then
            UType = 1
        End If
    End Sub

    ''' <summary>
    ''' Inserts the user with Tipo fixed at '0', the level as text, and the creator taken from the
    ''' login form's user box.
    ''' </summary>
    Private Sub BT_Crear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Crear.Click
        Try

            tipoUser()

            ConnSQL.Open()
            SQLCmd = New SqlCommand("Insert into Usuarios (UserName, Nombre, Pass, Tipo, Nivel, FechaCreacion, UserCreacion) values (@UserName, @Nombre, @Pass, '0', @Nivel, @FechaCreacion, @UserCreacion)", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@UserName", TxtUsuario.Text)
            SQLCmd.Parameters.AddWithValue("@Nombre", TxtFullName.Text)
            SQLCmd.Parameters.AddWithValue("@Pass", TxtClave.Text)
            SQLCmd.Parameters.AddWithValue("@Nivel", CStr(UType))
            ' The creation date is stored as text formatted by the current culture, not the
            ' invariant locale set on the tables.
            SQLCmd.Parameters.AddWithValue("@FechaCreacion", CStr(DateTime.Now))
            SQLCmd.Parameters.AddWithValue("@UserCreacion", LoginForm1.UsernameTextBox.Text)
            SQLAdap = New SqlDataAdapter(SQLCmd)
            Dim CMBuilder As New SqlCommandBuilder(SQLAdap)
            Dim SQLDt As New DataTable
            SQLDt.Locale = CultureInfo.InvariantCulture
            ' Fill runs the INSERT itself; the table stays empty since the command returns no
            ' rows. A duplicate or rejected insert lands in the Catch.
            SQLAdap.Fill(SQLDt)
            ConnSQL.Close()
            MsgBox("Se ha creado el usuario")
        Catch ex As Exception
            MsgBox("Error al tratar de crear el usuario, Verifique")
        Finally
            ConnSQL.Close()
            Actual()
        End Try
    End Sub

    ''' <summary>
    ''' Updates the loaded user in one of two ways. If the confirmation matches the password, the
    ''' password is rewritten along with the name and level. If the confirmation is empty, only the
    ''' name and level change and the stored password is kept.
    ''' </summary>
    Private Sub BT_Guardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Guardar.Click
        Try
            tipoUser()
            ConnSQL.Open()
            If TxtClaveR.Text <> "" And TxtClave.Text = TxtClaveR.Text Then
                SQLCmd = New SqlCommand("Update Usuarios Set Nombre = @Nombre, Pass = @Pass, Nivel = @Nivel  Where UserName = @UserName", ConnSQL)
                SQLCmd.Parameters.AddWithValue("@Nombre", TxtFullName.Text)
                SQLCmd.Parameters.AddWithValue("@Pass", TxtClave.Text)
                SQLCmd.Parameters.AddWithValue("@Nivel", CStr(UType))
                SQLCmd.Parameters.AddWithValue("@UserName", TxtUsuario.Text)
            ElseIf TxtClaveR.Text = "" Then
                SQLCmd = New SqlCommand("Update Usuarios Set Nombre = @Nombre, Nivel = @Nivel  Where UserName = @UserName", ConnSQL)
                SQLCmd.Parameters.AddWithValue("@Nombre", TxtFullName.Text)
                SQLCmd.Parameters.AddWithValue("@Nivel", CStr(UType))
                SQLCmd.Parameters.AddWithValue("@UserName", TxtUsuario.Text)
            Else
                MsgBox("Las claves no coinciden, Verifique")
                ' Exit Try still runs Finally, so the form resets and the typed values are lost
                ' after this message.
                Exit Try
            End If

            SQLAdap = New SqlDataAdapter(SQLCmd)
            Dim CMBuilder As New SqlCommandBuilder(SQLAdap)
            Dim SQLDt As New DataTable
            SQLDt.Locale = CultureInfo.InvariantCulture
            ' Fill executes the UPDATE. A name that matches no row changes nothing and still
            ' reports success.
            SQLAdap.Fill(SQLDt)
            ConnSQL.Close()
            MsgBox("Se actualizaron los datos del usuario")
        Catch ex As Exception
            MsgBox("Error al actualizar los datos, Verificar")
        Finally
            ConnSQL.Close()
            Actual()
        End Try
    End Sub

    Private Sub BT_Elim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Elim.Click
        ' MsgBox returns a MsgBoxResult, stored in the Integer Quest and compared to Yes or No.
        ' Declining sends focus back to the user box without a reset.
        Quest = MsgBox("¿Esta seguro de eliminar este usuario: " + TxtUsuario.Text + " ?", MsgBoxStyle.YesNo)
        If Quest = MsgBoxResult.Yes Then

            Try
                ConnSQL.Open()
                SQLCmd = New SqlCommand("Delete From Usuarios where UserName = @UserName", ConnSQL)
                SQLCmd.Parameters.AddWithValue("@UserName", TxtUsuario.Text)
                SQLAdap = New SqlDataAdapter(SQLCmd)
                Dim CMBuilder As New SqlCommandBuilder(SQLAdap)
                Dim SQLDt As New DataTable
                SQLDt.Locale = CultureInfo.InvariantCulture
                ' Fill executes the DELETE. The grid is refreshed by Actual in the Finally.
                SQLAdap.Fill(SQLDt)
                ConnSQL.Close()
                MsgBox("Usuario Eliminado")

            Catch ex As Exception
                MsgBox("Error al tratar de eliminar el usuario, vuelva a intentarlo")
            Finally
                ConnSQL.Close()
                Actual()
            End Try


        ElseIf Quest = MsgBoxResult.No Then
            TxtUsuario.Focus()

        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
