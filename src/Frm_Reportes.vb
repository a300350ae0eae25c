''' <summary>
''' Provides a reporting screen over survey data in SQL Server. A store combo, a kiosk combo and
''' "all" checkboxes choose the scope, and the generate button fills the grid with survey questions.
''' Every query method shares the form-wide ConnSQL connection: it opens the connection only when it
''' is closed and closes it in Finally, so each call leaves it closed for the next one. Store
''' entries are written as "ID - Name", and kiosk lookups recover the store ID by splitting that
''' text on spaces.
''' </summary>
Public Class Frm_Reportes

    Private Sub Frm_Reportes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        buscarStores()
        DefaultValues()
    End Sub

#Region "Display"
    Private Sub display1()
        Try

            ' The other query methods close ConnSQL in Finally, so it is normally closed here; the
            ' check keeps Open from being called on a connection that is already open.
            If (ConnSQL.State = ConnectionState.Closed) Then
                ConnSQL.Open()
            End If

            SQLAdap = New SqlClient.SqlDataAdapter("Select QuestID, Question, KioscoID, " & _
                                                   "StoreID, Button1, Button2, Button3, Button4, " & _
                                                   "DateRecord From Verifica.dbo.SurveyQuest Order By QuestID DESC", ConnSQL)
            Dim ScmdBuilder As SqlClient.SqlCommandBuilder = _
            New SqlClient.SqlCommandBuilder(SQLAdap)

            Dim tbl As New DataTable
            tbl.Locale = System.Globalization.CultureInfo.InvariantCulture

            SQLAdap.Fill(tbl)
            ' All nine selected columns, QuestID through DateRecord, are made read-only, so the
            ' bound grid can show them but not edit them.
            tbl.Columns(0).ReadOnly = True
            tbl.Columns(1).ReadOnly = True
            tbl.Columns(2).ReadOnly = True
            tbl.Columns(3).ReadOnly = True
            tbl.Columns(4).ReadOnly = True
            tbl.Columns(5).ReadOnly = True
            tbl.Columns(6).ReadOnly = True
            tbl.Columns(7).ReadOnly = True
            tbl.Columns(8).ReadOnly = True
            ' Any earlier result is replaced, and the grid shows the new table once BtGenerar
            ' binds it to BS1.
            BS1.DataSource = tbl

        Catch ex As Exception
            ' On failure only a message is shown, and BS1 keeps whatever source it had before.
            MessageBox.Show("Display1:" & ex.Message)
        Finally
            ConnSQL.Close()
        End Try
    End Sub
#End Region

    Private Sub BtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtClose.Click

        Me.Close()
    End Sub

    Private Sub DefaultValues()
        ' Both pickers show the day first with a two-digit year, so the third of May at 14:30
        ' reads 03/05/24 14:30:00.
        DateTimePicker1.Format = DateTimePickerFormat.Custom
        DateTimePicker1.CustomFormat = "dd/MM/yy HH:mm:ss"

        DateTimePicker2.Format = DateTimePickerFormat.Custom
        DateTimePicker2.CustomFormat = "dd/MM/yy HH:mm:ss"

        ' Setting these raises their CheckedChanged handlers only when they were unchecked before,
        ' which disables the combos and reloads the kiosk list.
        CBAllStores.Checked = True
        CBAllKiosco.Checked = True
        CBAllQuest.Checked = True
        LblQuest.Text = ""
    End Sub

    Private Sub buscarStores()
        Try
            CMBStore.Items.Clear()
            ' The leading empty item stands for no store, and CBAllKiosco_CheckedChanged tests for
            ' that empty text.
            CMBStore.Items.Add("")
            If (ConnSQL.State = ConnectionState.Closed) Then
                ConnSQL.Open()
            End If

            SQLCmd = New SqlClient.SqlCommand("select ID,Name from HQ1.dbo.Store where inactive = '0' Order by ID", ConnSQL)
            SQLRead = SQLCmd.ExecuteReader
            While SQLRead.Read
                ' Each entry is written as ID, dash, name, so "12 - Centro" is later split on
                ' spaces to give the store ID "12".
                CMBStore.Items.Add(Trim(SQLRead.GetValue(0)) & " - " & Trim(SQLRead.GetValue(1)))

            End While
            ' SQLRead is a shared field on the shared connection, and the reader is closed before
            ' the connection closes in Finally.
            SQLRead.Close()

        Catch ex As Exception
            MsgBox("Error al cargar las tiendas: " & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ConnSQL.Close()
        End Try

    End Sub
    Private Sub buscarKioscos()
        Try
            CMBKiosco.Items.Clear()
            CMBKiosco.Items.Add("")
            If (ConnSQL.State = ConnectionState.Closed) Then
                ConnSQL.Open()
            End If

            ' Gives the unfiltered kiosk list, which is used when all kiosks are wanted or no
            ' store is chosen.
            SQLCmd = New SqlClient.SqlCommand("select KioscoID, Descrip from Kioscos Order by ID", ConnSQL)
            SQLRead = SQLCmd.ExecuteReader
            While SQLRead.Read
                CMBKiosco.Items.Add(Trim(SQLRead.GetValue(0)) & " - " & Trim(SQLRead.GetValue(1)))

            End While
            SQLRead.Close()

        Catch ex As Exception
            MsgBox("Error al cargar los kioscos: " & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ConnSQL.Close()
        End Try
    End Sub
    Private Sub buscarKioscosCust(ByVal store As String)
        Try
            ' The text before the first space is taken as the store ID, so both "12 - Centro" and
            ' an already-split "12" give "12".
            Dim tienda() As String = Split(store, " ")
            Dim TDA As String = Trim(tienda(0))

            CMBKiosco.Items.Clear()
            CMBKiosco.Items.Add("")
            If (ConnSQL.State = ConnectionState.Closed) Then
                ConnSQL.Open()
            End If

            SQLCmd = New SqlClient.SqlCommand("select KioscoID, Descrip from Kioscos where StoreID = @StoreID Order by ID", ConnSQL)
            ' The store ID is passed as a parameter and is not built into the SQL text.
            SQLCmd.Parameters.AddWithValue("@StoreID", TDA)
            SQLRead = SQLCmd.ExecuteReader
            While SQLRead.Read
                CMBKiosco.Items.Add(Trim(SQLRead.GetValue(0)) & " - " & Trim(SQLRead.GetValue(1)))

            End While
            SQLRead.Close()

        Catch ex As Exception
            MsgBox("Error al cargar los kioscos: " & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ConnSQL.Close()
        End Try
    End Sub

    Private Sub CBAllKiosco_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBAllKiosco.CheckedChanged
        ' When checked, the combo is locked and holds every kiosk; when unchecked, it lists only
        ' the chosen store's kiosks, or all kiosks if no store is chosen.
        If CBAllKiosco.Checked = True Then
            CMBKiosco.Enabled = False
            CMBKiosco.Text = ""
            buscarKioscos()
        Else
            CMBKiosco.Enabled = True
            If CMBStore.Text <> "" Then
                Dim tienda() As String = Split(CMBStore.Text, " ")
                Dim TDA As String = Trim(tienda(0))
                buscarKioscosCust(TDA)
            Else
                buscarKioscos()
            End If

        End If
        CMBKiosco.BackColor = Color.White
    End Sub

    Private Sub CBAllStores_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBAllStores.CheckedChanged
        If CBAllStores.Checked = True Then
            CMBStore.Enabled = False
            CMBStore.Text = ""
            ' The kiosk text is cleared as well, because it may name a kiosk of the store that was
            ' just dropped.
            CMBKiosco.Text = ""
        Else
            CMBStore.Enabled = True
        End If

        CMBStore.BackColor = Color.White
        ' The full kiosk list is reloaded in either state, which discards any list filtered by
        ' store.
        buscarKioscos()
    End Sub

    Private Sub BtReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtReset.Click
        ' Only the pickers, checkboxes and label are reset, and the combo lists are left as they
        ' are.
        DefaultValues()
    End Sub

    ''' <summary>
    ''' Fills the grid with the survey questions. The bind follows display1, as on the other screens:
    ''' Mono's grid makes its columns only when bound.
    ''' </summary>
    Private Sub BtGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtGenerar.Click
        display1()
        DataGridView1.DataSource = BS1
    End Sub

    Private Sub CBAllQuest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBAllQuest.CheckedChanged
        ' Unchecking leaves LblQuest as it is; only checking clears it.
        If CBAllQuest.Checked Then
            LblQuest.Text = ""
        End If
    End Sub


End Class
