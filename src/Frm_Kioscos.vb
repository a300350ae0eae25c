' Manages kiosk records: it fills the store combo box, shows the kiosk table in DataGridView1
' through BS1, and inserts, updates or deletes rows with parameterized commands on the shared
' ConnSQL connection. Each routine opens ConnSQL only if it is closed and closes it when done. A
' record is selected by clicking a grid row or by typing a kiosk code and entering the description
' box, which runs Validar. Selecting sets KioscoID and enables Update and Delete, and limpiar
' resets the form. After each change, display1 reloads the grid and limpiar clears the form.
Imports System.Data.SqlClient
Public Class Frm_Kioscos

    ''' <summary>
    ''' Holds the ID column value of the selected record, not the KioscoID column; it is empty when
    ''' nothing is selected. Update and Delete use it in their WHERE clauses.
    ''' </summary>
    Dim KioscoID As String
    ''' <summary>
    ''' Holds the YesNo result of the delete confirmation.
    ''' </summary>
    Dim Quest As Integer
    Private Sub BT_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Close.Click
        Me.Close()
    End Sub

    Private Sub Frm_Kioscos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        sucursales()
        ' Bound once here, after the first display1: Mono's grid makes its columns only when bound.
        ' Each later display1 call swaps BS1's data source, and the grid follows it.
        display1()
        DataGridView1.DataSource = BS1

    End Sub

    ''' <summary>
    ''' Fills the combo with one "ID Name" item per store, in ID order, so the store ID is always
    ''' the first space-separated token.
    ''' </summary>
    Private Sub sucursales()
        Try

            ' Clearing first keeps a repeated call from adding the same stores twice.
            cbSucursal.Items.Clear()
            If ConnSQL.State = ConnectionState.Closed Then ConnSQL.Open()
            SQLCmd = New SqlCommand("select ID, Name From HQ1.dbo.Store Order by ID", ConnSQL)
            SQLRead = SQLCmd.ExecuteReader
            Do While SQLRead.Read
                cbSucursal.Items.Add(Trim(SQLRead.GetValue(0)) & " " & Trim(SQLRead.GetValue(1)))
            Loop
            SQLRead.Close()

        Catch ex As Exception
            MsgBox("Error al cargar las sucursales: " & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ' Runs on success and on error, so a failed read still leaves the shared connection
            ' closed for the next routine.
            ConnSQL.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Resets the inputs and the selection and disables all three buttons. Create becomes available
    ''' again only when Validar finds no match for a typed code.
    ''' </summary>
    Private Sub limpiar()
        cbSucursal.Text = ""
        tbKioscoID.Text = ""
        tbDescrip.Text = ""
        KioscoID = ""
        Bt_Crear.Enabled = False
        Bt_Actualizar.Enabled = False
        Bt_Eliminar.Enabled = False

    End Sub

    ''' <summary>
    ''' Reloads the whole kiosk table into a new DataTable and gives it to BS1, so the bound grid
    ''' shows the new rows.
    ''' </summary>
    Private Sub display1()
        Try
            If ConnSQL.State = ConnectionState.Closed Then ConnSQL.Open()
            SQLAdap = New SqlClient.SqlDataAdapter("Select ID, KioscoID, Descrip, StoreID, DateRecord From Verifica.dbo.Kioscos Order By ID", ConnSQL)
            Dim SQLBuild As New SqlClient.SqlCommandBuilder(SQLAdap)
            Dim DtS As New DataTable
            ' The invariant locale keeps the table's string comparison and formatting the same on
            ' every machine culture.
            DtS.Locale() = System.Globalization.CultureInfo.InvariantCulture
            SQLAdap.Fill(DtS)
            ' All five columns are made read-only, so the grid only displays rows; every change
            ' goes through the buttons.
            DtS.Columns(0).ReadOnly = True
            DtS.Columns(1).ReadOnly = True
            DtS.Columns(2).ReadOnly = True
            DtS.Columns(3).ReadOnly = True
            DtS.Columns(4).ReadOnly = True
            BS1.DataSource = DtS

        Catch ex As Exception
            MessageBox.Show("Display1:" & ex.Message)
        Finally
            ConnSQL.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a kiosk. Each empty field shows its own message, so the user may see up to three
    ''' messages before the insert is skipped.
    ''' </summary>
    Private Sub Bt_Crear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Crear.Click
        Dim Verify As Integer = 0

        If cbSucursal.Text = "" Then
            MsgBox("Debe escoger la sucursal", MsgBoxStyle.Exclamation)
            Verify = 1
        End If
        If tbKioscoID.Text = "" Then
            MsgBox("Debe colocar un ID para el Kiosco", MsgBoxStyle.Exclamation)
            Verify = 1
        End If
        If tbDescrip.Text = "" Then
            MsgBox("Debe colocar una descripción para el Kiosco", MsgBoxStyle.Exclamation)
            Verify = 1
        End If
        ' Takes the first token as the store ID. "5 Centro" gives "5", and a bare "5" filled in
        ' from the grid also gives "5".
        Dim aSplit As String() = Split(cbSucursal.Text, " ")
        Dim iStoreID As String = aSplit(0)

        If Verify = 0 Then
            Try
                If ConnSQL.State = ConnectionState.Closed Then ConnSQL.Open()
                SQLCmd = New SqlCommand("Insert Into Kioscos (KioscoID, StoreID, Descrip) Values (@KioscoID, @StoreID, @Descrip)", ConnSQL)
                SQLCmd.Parameters.AddWithValue("@KioscoID", tbKioscoID.Text)
                SQLCmd.Parameters.AddWithValue("@StoreID", iStoreID)
                SQLCmd.Parameters.AddWithValue("@Descrip", tbDescrip.Text)
                SQLAdap = New SqlClient.SqlDataAdapter(SQLCmd)
                Dim SQLBuild As New SqlClient.SqlCommandBuilder(SQLAdap)
                Dim DtS As New DataTable
                DtS.Locale() = System.Globalization.CultureInfo.InvariantCulture
                ' Fill runs the INSERT through the adapter; the table it fills is not used.
                SQLAdap.Fill(DtS)
                ConnSQL.Close()
            Catch ex As Exception
                MsgBox("Error al crear el kiosco: " & ex.Message, MsgBoxStyle.Exclamation)
                ' The entered values stay in the form, so the user can try again.
                ConnSQL.Close()
                Exit Sub
            End Try
            DataGridView1.DataSource = BS1
            ' Reloads the grid so the new row appears, then clears the form.
            display1()
            limpiar()
        End If

    End Sub

    ''' <summary>
    ''' Updates the selected record. It has the same checks as create, and it rewrites the code,
    ''' store and description of the row whose ID is in KioscoID.
    ''' </summary>
    Private Sub Bt_Actualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Actualizar.Click
        Dim Verify As Integer = 0

        If cbSucursal.Text = "" Then
            MsgBox("Debe escoger la sucursal", MsgBoxStyle.Exclamation)
            Verify = 1
        End If
        If tbKioscoID.Text = "" Then
            MsgBox("Debe colocar un ID para el Kiosco", MsgBoxStyle.Exclamation)
            Verify = 1
        End If
        If tbDescrip.Text = "" Then
            MsgBox("Debe colocar una descripción para el Kiosco", MsgBoxStyle.Exclamation)
            Verify = 1
        End If

        Dim aSplit As String() = Split(cbSucursal.Text, " ")
        Dim iStoreID As String = aSplit(0)

        If Verify = 0 Then
            Try
                If ConnSQL.State = ConnectionState.Closed Then ConnSQL.Open()
                SQLCmd = New SqlCommand("Update Kioscos Set KioscoID = @KioscoID, StoreID = @StoreID, Descrip = @Descrip where ID = @ID", ConnSQL)
                SQLCmd.Parameters.AddWithValue("@KioscoID", tbKioscoID.Text)
                SQLCmd.Parameters.AddWithValue("@StoreID", iStoreID)
                SQLCmd.Parameters.AddWithValue("@Descrip", tbDescrip.Text)
                ' The WHERE clause uses the ID remembered at selection time, so the kiosk code
                ' itself can be changed.
                SQLCmd.Parameters.AddWithValue("@ID", KioscoID)
                SQLAdap = New SqlClient.SqlDataAdapter(SQLCmd)
                Dim SQLBuild As New SqlClient.SqlCommandBuilder(SQLAdap)
                Dim DtS As New DataTable
                DtS.Locale() = System.Globalization.CultureInfo.InvariantCulture
                SQLAdap.Fill(DtS)
                ConnSQL.Close()

            Catch ex As Exception
                MsgBox("Error al actualizar el kiosco: " & ex.Message, MsgBoxStyle.Exclamation)
                ' The entered values stay in the form, so the user can try again.
                ConnSQL.Close()
                Exit Sub
            End Try
            DataGridView1.DataSource = BS1
            display1()
            limpiar()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected record after a Yes/No confirmation. Answering No only clears the form.
    ''' </summary>
    Private Sub Bt_Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Eliminar.Click
        If KioscoID <> "" Then
            Quest = MsgBox("¿Desea eliminar este kiosco: " & tbKioscoID.Text & "?", MsgBoxStyle.YesNo)
            If Quest = MsgBoxResult.Yes Then

                Try
                    If ConnSQL.State = ConnectionState.Closed Then ConnSQL.Open()
                    SQLCmd = New SqlCommand("Delete From Kioscos where ID = @ID", ConnSQL)
                    SQLCmd.Parameters.AddWithValue("@ID", KioscoID)
                    SQLAdap = New SqlClient.SqlDataAdapter(SQLCmd)
                    Dim SQLBuild As New SqlClient.SqlCommandBuilder(SQLAdap)
                    Dim DtS As New DataTable
                    DtS.Locale() = System.Globalization.CultureInfo.InvariantCulture
                    ' Fill runs the DELETE; the returned table is not used.
                    SQLAdap.Fill(DtS)
                    ConnSQL.Close()
                Catch ex As Exception
                    MsgBox("Error al eliminar el kiosco: " & ex.Message, MsgBoxStyle.Exclamation)
                End Try
                ' Unlike create and update, a failed delete still reloads the grid and clears the
                ' form.
                DataGridView1.DataSource = BS1
                display1()
                limpiar()
            Else
                limpiar()
            End If
        Else
            MsgBox("Debe seleccionar un kiosco de la lista", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Copies the clicked row into the form. Cells 0 to 3 follow display1's column order: ID,
    ''' KioscoID, Descrip, StoreID.
    ''' </summary>
    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        Try
            ' On a header click, e.RowIndex is -1, so Rows throws and the empty Catch leaves the
            ' form as it was.
            KioscoID = Trim(Me.DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            tbKioscoID.Text = Trim(Me.DataGridView1.Rows(e.RowIndex).Cells(1).Value)
            tbDescrip.Text = Trim(Me.DataGridView1.Rows(e.RowIndex).Cells(2).Value)
            cbSucursal.Text = Trim(Me.DataGridView1.Rows(e.RowIndex).Cells(3).Value)
            Bt_Crear.Enabled = False
            Bt_Actualizar.Enabled = True
            Bt_Eliminar.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs after every rebind, so the column widths fit each reload made by display1.
    ''' </summary>
    Private Sub DataGridView1_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    Private Sub bt_Clean_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_Clean.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' Clicking the description box checks the typed code, but only when one has been entered.
    ''' </summary>
    Private Sub tbDescrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDescrip.Click
        If tbKioscoID.Text <> "" Then
            Validar(tbKioscoID.Text)
        End If
    End Sub

    ''' <summary>
    ''' Looks up a kiosk code. On a match it loads that record and enables Update and Delete; with
    ''' no match it enables only Create. Typing "K01" and entering the description box either fills
    ''' the record for K01 or offers to create it.
    ''' </summary>
    Private Sub Validar(ByVal sKioscoID As String)
        Try
            If ConnSQL.State = ConnectionState.Closed Then ConnSQL.Open()
            Dim Flag As Boolean
            Flag = False
            SQLCmd = New SqlCommand("Select ID, KioscoID, Descrip, StoreID From Kioscos where KioscoID = @KioscoID", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@KioscoID", sKioscoID)
            SQLRead = SQLCmd.ExecuteReader
            Do While SQLRead.Read
                ' Compares against the trimmed column value, so padding stored in the database
                ' still matches the typed code.
                If sKioscoID = Trim(SQLRead.GetValue(1)) Then
                    Flag = True
                    KioscoID = Trim(SQLRead.GetValue(0))
                    tbDescrip.Text = Trim(SQLRead.GetValue(2))
                    cbSucursal.Text = Trim(SQLRead.GetValue(3))
                    Bt_Crear.Enabled = False
                    Bt_Actualizar.Enabled = True
                    Bt_Eliminar.Enabled = True
                End If
            Loop
            SQLRead.Close()
            ' Flag stays False when no row matched, so the code counts as new.
            If Flag = False Then
                Bt_Crear.Enabled = True
                Bt_Actualizar.Enabled = False
                Bt_Eliminar.Enabled = False
            End If
        Catch ex As Exception
            ' No message here: the box would hand focus back to tbDescrip, whose GotFocus
            ' validates again. With the code unchecked, no action is offered.
            Bt_Crear.Enabled = False
            Bt_Actualizar.Enabled = False
            Bt_Eliminar.Enabled = False
        Finally
            ConnSQL.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Entering the box by Tab or by mouse also runs the check, even when the code box is empty.
    ''' </summary>
    Private Sub tbDescrip_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDescrip.GotFocus
        Validar(tbKioscoID.Text)
    End Sub
End Class
