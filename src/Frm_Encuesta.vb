''' <summary>
''' Maintains the survey questions stored in Verifica.dbo.SurveyQuest, each tied to one store and
''' one kiosk or to the marker "all" for either. The grid lists every question, and clicking a row
''' loads it into the editor and sets QuestID. Add and Save go through validateAfter to AddQuest or
''' SaveQuest, and Delete goes to DelQuest after a confirmation. Each success ends in DefaultValues,
''' which reloads the grid and clears the editor. QuestID is the shared state: 0 means a new
''' question, and validateBefore enables buttons from it. Every database step opens the shared
''' ConnSQL when it is closed and closes it again when done.
''' </summary>
Public Class Frm_Encuesta
    ''' <summary>
    ''' Key of the row loaded from the grid. It is 0 after DefaultValues, which makes the form treat
    ''' the editor as a new question.
    ''' </summary>
    Dim QuestID As Integer
    ''' <summary>
    ''' Holds the MsgBoxResult of the delete confirmation, compared against MsgBoxResult.Yes.
    ''' </summary>
    Dim iQuest As Integer
    ''' <summary>
    ''' Reset to 0 at the start of validateAfter and set to 1 by any failed field; only a 0 lets the
    ''' insert or update run.
    ''' </summary>
    Dim iErr As Integer

    Private Sub Frm_Encuesta_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Changing these boxes runs their CheckedChanged handlers, which disable the combos and
        ' load the full kiosk list before the store list is filled.
        CBAllStores.Checked = True
        CBAllKiosco.Checked = True
        Call buscarStores()
        Call DefaultValues()

    End Sub

    ''' <summary>
    ''' Reads every question, newest key first, into a new table bound to BS1; DefaultValues then
    ''' binds BS1 to the grid.
    ''' </summary>
    Private Sub display1()
        Try
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL.Open()
            End If

            ' The column order is relied on by DataGridView1_CellMouseUp, which reads cells by
            ' index: 0 QuestID, 1 Question, 2 KioscoID, 3 StoreID, 4 to 7 the four button texts.
            SQLAdap = New SqlClient.SqlDataAdapter("Select QuestID, Question, KioscoID, StoreID, Button1, Button2, Button3, Button4, DateRecord From Verifica.dbo.SurveyQuest Order By QuestID DESC", ConnSQL)
            Dim SQLBuild As New SqlClient.SqlCommandBuilder(SQLAdap)

            Dim tbl As New DataTable
            tbl.Locale = System.Globalization.CultureInfo.InvariantCulture
            SQLAdap.Fill(tbl)

            ' All nine columns are locked so the grid cannot edit rows; changes reach the database
            ' only through AddQuest, SaveQuest and DelQuest.
            tbl.Columns(0).ReadOnly = True
            tbl.Columns(1).ReadOnly = True
            tbl.Columns(2).ReadOnly = True
            tbl.Columns(3).ReadOnly = True
            tbl.Columns(4).ReadOnly = True
            tbl.Columns(5).ReadOnly = True
            tbl.Columns(6).ReadOnly = True
            tbl.Columns(7).ReadOnly = True
            tbl.Columns(8).ReadOnly = True

            BS1.DataSource = tbl

        Catch ex As Exception
            MessageBox.Show("Display1:" & ex.Message)
        Finally
            ' Closing here is harmless to later steps, since each of them reopens the connection
            ' when it finds it closed.
            ConnSQL.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked row into the editor so it can be saved or deleted. A click on a column
    ''' header gives a row index of -1, the Rows lookup throws, and the empty Catch leaves the form
    ''' unchanged.
    ''' </summary>
    Private Sub DataGridView1_CellMouseUp(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        Try
            Dim KioscoS As String
            Dim StoreS As String = ""
            KioscoS = ""
            ' QuestID is set before the text boxes below, because their TextChanged handlers run
            ' validateBefore, which needs a nonzero QuestID to enable Save and Delete instead of
            ' Add.
            QuestID = Trim(Me.DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            StoreS = Trim(Me.DataGridView1.Rows(e.RowIndex).Cells(3).Value)
            KioscoS = Trim(Me.DataGridView1.Rows(e.RowIndex).Cells(2).Value)

            ' The store and kiosk are resolved before the text fields are filled; BuscarDatos sets
            ' the checkboxes and combo texts from the stored ids.
            Call BuscarDatos(StoreS, KioscoS)
            TBQuestion.Text = Trim(Me.DataGridView1.Rows(e.RowIndex).Cells(1).Value)
            TBButton1.Text = Trim(Me.DataGridView1.Rows(e.RowIndex).Cells(4).Value)
            TBButton2.Text = Trim(Me.DataGridView1.Rows(e.RowIndex).Cells(5).Value)
            TBButton3.Text = Trim(Me.DataGridView1.Rows(e.RowIndex).Cells(6).Value)
            TBButton4.Text = Trim(Me.DataGridView1.Rows(e.RowIndex).Cells(7).Value)

            TBQuestion.SelectAll()
            TBQuestion.Focus()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Turns stored ids back into the checkbox and combo state. "all" checks the matching All box.
    ''' Otherwise the id is looked up, and a match shows "id - name" and unchecks the box. An id
    ''' with no match falls back to All.
    ''' </summary>
    Private Sub BuscarDatos(ByVal sStoreID As String, ByVal sKioscoID As String)
        Try

            ' The store comes first because setting CMBStore.Text runs CMBStore_TextChanged, which
            ' blanks CMBKiosco.Text; the kiosk text is therefore set afterwards.
            If sStoreID = "all" Then
                CBAllStores.Checked = True
            Else
                If ConnSQL.State = ConnectionState.Closed Then
                    ConnSQL.Open()
                End If

                Dim bExist As Boolean = False
                SQLCmd = New SqlClient.SqlCommand("select ID,Name from HQ1.dbo.Store Where ID = @StoreID", ConnSQL)
                SQLCmd.Parameters.AddWithValue("@StoreID", sStoreID)
                SQLRead = SQLCmd.ExecuteReader

                ' When several rows match, each one overwrites the combo text, so the last row
                ' read is the one shown.
                While SQLRead.Read
                    bExist = True
                    CMBStore.Text = Trim(SQLRead.GetValue(0)) & " - " & Trim(SQLRead.GetValue(1))
                End While
                SQLRead.Close()

                If bExist Then
                    CBAllStores.Checked = False
                Else
                    CBAllStores.Checked = True
                End If

            End If

            If sKioscoID = "all" Then
                CBAllKiosco.Checked = True
            Else
                If ConnSQL.State = ConnectionState.Closed Then
                    ConnSQL.Open()
                End If

                Dim bExist As Boolean = False

                ' Kioscos is not prefixed with a database name, so it resolves in the connection's
                ' current database.
                SQLCmd = New SqlClient.SqlCommand("select KioscoID, Descrip from Kioscos where KioscoID = @KioscoID", ConnSQL)
                SQLCmd.Parameters.AddWithValue("@KioscoID", sKioscoID)
                SQLRead = SQLCmd.ExecuteReader

                While SQLRead.Read
                    bExist = True
                    CMBKiosco.Text = Trim(SQLRead.GetValue(0)) & " - " & Trim(SQLRead.GetValue(1))
                End While
                SQLRead.Close()

                ' An unknown kiosk id clears the text as well, so no stale kiosk from an earlier
                ' row stays visible.
                If bExist = False Then
                    CBAllKiosco.Checked = True
                    CMBKiosco.Text = ""
                Else
                    CBAllKiosco.Checked = False
                End If

            End If


        Catch ex As Exception
        Finally
            ConnSQL.Close()
        End Try
    End Sub

    Private Sub DataGridView1_DataBindingComplete(sender As Object, e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        ' Runs after every rebind from DefaultValues, so the column widths follow the current
        ' contents.
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    Private Sub BtClose_Click(sender As System.Object, e As System.EventArgs) Handles BtClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the store combo with a blank first entry, then one "ID - Name" entry per row with
    ''' inactive = '0'. That format is what validateAfter and buscarKioscosCust split on a space:
    ''' "12 - Centro" yields "12".
    ''' </summary>
    Private Sub buscarStores()
        Try
            CMBStore.Items.Clear()
            CMBStore.Items.Add("")

            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL.Open()
            End If

            SQLCmd = New SqlClient.SqlCommand("select ID,Name from HQ1.dbo.Store where inactive = '0' Order by ID", ConnSQL)
            SQLRead = SQLCmd.ExecuteReader

            While SQLRead.Read
                CMBStore.Items.Add(Trim(SQLRead.GetValue(0)) & " - " & Trim(SQLRead.GetValue(1)))
            End While
            SQLRead.Close()

        Catch ex As Exception
            MsgBox("Error al cargar las tiendas: " & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ConnSQL.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Loads every kiosk, regardless of store, in the same "KioscoID - Descrip" format behind a
    ''' blank first entry.
    ''' </summary>
    Private Sub buscarKioscos()
        Try
            CMBKiosco.Items.Clear()
            CMBKiosco.Items.Add("")

            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL.Open()
            End If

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

    ''' <summary>
    ''' Accepts either a full combo entry or a bare id, because only the text before the first space
    ''' is used: "12 - Centro" and "12" both query StoreID 12.
    ''' </summary>
    Private Sub buscarKioscosCust(ByVal store As String)
        Dim PosStores() As String
        Dim Fstore As String
        Try
            PosStores = Split(store, " ")
            Fstore = Trim(PosStores(0))
            CMBKiosco.Items.Clear()
            CMBKiosco.Items.Add("")

            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL.Open()
            End If

            SQLCmd = New SqlClient.SqlCommand("select KioscoID, Descrip from Kioscos where StoreID = @StoreID Order by ID", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@StoreID", Fstore)
            SQLRead = SQLCmd.ExecuteReader

            While SQLRead.Read
                CMBKiosco.Items.Add(Trim(SQLRead.GetValue(0)) & " - " & Trim(SQLRead.GetValue(1)))
            End While
            SQLRead.Close()

            ' The close sits inside the Try here rather than in a Finally block.
            ConnSQL.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checked means the question applies to all kiosks, so the combo is disabled and blanked.
    ''' Unchecked enables it, with its list limited to the selected store when one is chosen.
    ''' </summary>
    Private Sub CBAllKiosco_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBAllKiosco.CheckedChanged
        If CBAllKiosco.Checked = True Then
            CMBKiosco.Enabled = False
            CMBKiosco.Text = ""
            Call buscarKioscos()
        Else
            CMBKiosco.Enabled = True
            If CMBStore.Text <> "" Then
                Dim PosStores() As String = Split(CMBStore.Text, " ")
                Dim Fstore As String
                Fstore = Trim(PosStores(0))
                Call buscarKioscosCust(Fstore)
            Else
                Call buscarKioscos()
            End If
        End If
        ' Clears the red mark that validateAfter puts on a missing kiosk.
        CMBKiosco.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Checking All Stores blanks both the store and the kiosk. Either way the kiosk list is
    ''' reloaded in full, replacing any list filtered by store.
    ''' </summary>
    Private Sub CBAllStores_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBAllStores.CheckedChanged
        If CBAllStores.Checked = True Then
            CMBStore.Enabled = False
            CMBStore.Text = ""
            CMBKiosco.Text = ""
        Else
            CMBStore.Enabled = True
        End If
        CMBStore.BackColor = Color.White
        Call buscarKioscos()
    End Sub

    Private Sub CMBStore_Click(sender As System.Object, e As System.EventArgs) Handles CMBStore.Click
        CMBStore.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Each change to the store text, whether picked or typed, blanks the kiosk and reloads the
    ''' kiosks of that store. An empty store text leaves the current list as it is.
    ''' </summary>
    Private Sub CMBStore_TextChanged(sender As System.Object, e As System.EventArgs) Handles CMBStore.TextChanged
        If CMBStore.Text <> "" Then
            CMBKiosco.Text = ""
            Call buscarKioscosCust(CMBStore.Text)
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to a blank new question and refreshes the grid. It runs on load, on Reset,
    ''' after each successful write, and when a delete is declined.
    ''' </summary>
    Private Sub DefaultValues()

        ' display1 and rebinding reload the grid so it shows the insert, update or delete just
        ' made. The bind comes after the fill: Mono's grid makes its columns only when bound.
        Call display1()
        Me.DataGridView1.DataSource = BS1

        ' Once these assignments are done the question box is empty, so validateBefore leaves Add,
        ' Save and Delete disabled until a question is typed.
        TBQuestion.Text = ""
        TBButton1.Text = "Muy satisfactoria"
        TBButton2.Text = "Satisfactoria"
        TBButton3.Text = "Poco satisfactoria"
        TBButton4.Text = "Insatisfactoria"
        CBAllKiosco.Checked = True
        CBAllStores.Checked = True
        ' From here, typing a question enables only Add, because validateBefore sees QuestID 0.
        QuestID = 0

        TBQuestion.Focus()
    End Sub


    Private Sub TBQuestion_TextChanged(sender As System.Object, e As System.EventArgs) Handles TBQuestion.TextChanged
        Call validateBefore()
    End Sub

    ''' <summary>
    ''' Sets the button state after every text change. All five texts filled with QuestID 0 enables
    ''' Add and leaves Save and Delete as they were. A positive QuestID swaps Add for Save and
    ''' Delete. Any empty text disables all three. The two branch conditions are complements, so one
    ''' of them always runs.
    ''' </summary>
    Private Sub validateBefore()
        If TBQuestion.Text <> "" And TBButton1.Text <> "" And TBButton2.Text <> "" And TBButton3.Text <> "" And TBButton4.Text <> "" Then
            If QuestID = 0 Then
                BtAdd.Enabled = True
            ElseIf QuestID > 0 Then
                BtAdd.Enabled = False
                BtSave.Enabled = True
                BtDelete.Enabled = True
            End If
        ElseIf TBQuestion.Text = "" Or TBButton1.Text = "" Or TBButton2.Text = "" Or TBButton3.Text = "" Or TBButton4.Text = "" Then
            BtAdd.Enabled = False
            BtSave.Enabled = False
            BtDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Checks the whole form before a write and builds the values to store. Each missing field
    ''' turns red and sets iErr. The store and kiosk become either "all" or the id before the first
    ''' space, so "12 - Centro" is stored as "12". sTyp picks the insert ("Add") or the update
    ''' ("Save"); any other value writes nothing.
    ''' </summary>
    Private Sub validateAfter(ByVal sTyp As String)
        iErr = 0

        Dim StoreD As String
        Dim KioscoD As String
        Dim Question As String
        Dim Button1 As String
        Dim Button2 As String
        Dim Button3 As String
        Dim Button4 As String

        Dim StoreD_Pos() As String
        Dim KioscoD_Pos() As String

        StoreD = ""
        KioscoD = ""
        Question = ""
        Button1 = ""
        Button2 = ""
        Button3 = ""
        Button4 = ""

        ' This is the only place the store and kiosk are checked; validateBefore looks only at the
        ' five text boxes.
        If CBAllStores.Checked = False And CMBStore.Text = "" Then
            CMBStore.BackColor = Color.Red
            iErr = 1
        ElseIf CBAllStores.Checked = True Then
            StoreD = "all"
        ElseIf CMBStore.Text <> "" Then
            StoreD_Pos = Split(CMBStore.Text, " ")
            StoreD = Trim(StoreD_Pos(0))
        End If

        If CBAllKiosco.Checked = False And CMBKiosco.Text = "" Then
            CMBKiosco.BackColor = Color.Red
            iErr = 1
        ElseIf CBAllKiosco.Checked = True Then
            KioscoD = "all"
        ElseIf CMBKiosco.Text <> "" Then
            KioscoD_Pos = Split(CMBKiosco.Text, " ")
            KioscoD = Trim(KioscoD_Pos(0))
        End If

        If TBQuestion.Text = "" Then
            TBQuestion.BackColor = Color.Red
            iErr = 1
        Else
            Question = TBQuestion.Text
        End If

        If TBButton1.Text = "" Then
            TBButton1.BackColor = Color.Red
            iErr = 1
        Else
            Button1 = TBButton1.Text
        End If

        If TBButton2.Text = "" Then
            TBButton2.BackColor = Color.Red
            iErr = 1
        Else
            Button2 = TBButton2.Text
        End If

        If TBButton3.Text = "" Then
            TBButton3.BackColor = Color.Red
            iErr = 1
        Else
            Button3 = TBButton3.Text
        End If

        If TBButton4.Text = "" Then
            TBButton4.BackColor = Color.Red
            iErr = 1
        Else
            Button4 = TBButton4.Text
        End If

        If iErr = 0 Then
            If sTyp = "Add" Then
                Call AddQuest(StoreD, KioscoD, Question, Button1, Button2, Button3, Button4)
            ElseIf sTyp = "Save" Then
                ' QuestID can be 0 here when Save was clicked after a reset, so the update is
                ' refused instead of sending key 0.
                If QuestID = 0 Then
                    MsgBox("Por favor seleccione de nuevo la pregunta a modificar", MsgBoxStyle.Exclamation)
                Else
                    Call SaveQuest(QuestID, StoreD, KioscoD, Question, Button1, Button2, Button3, Button4)
                End If
            End If
        End If

    End Sub

    Private Sub TBButton1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TBButton1.TextChanged
        Call validateBefore()
    End Sub

    Private Sub TBButton2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TBButton2.TextChanged
        Call validateBefore()
    End Sub

    Private Sub TBButton3_TextChanged(sender As System.Object, e As System.EventArgs) Handles TBButton3.TextChanged
        Call validateBefore()
    End Sub

    Private Sub TBButton4_TextChanged(sender As System.Object, e As System.EventArgs) Handles TBButton4.TextChanged
        Call validateBefore()
    End Sub

    Private Sub BTReset_Click(sender As System.Object, e As System.EventArgs) Handles BTReset.Click
        Call DefaultValues()
    End Sub

    Private Sub BtAdd_Click(sender As System.Object, e As System.EventArgs) Handles BtAdd.Click
        Call validateAfter("Add")
    End Sub

    Private Sub BtSave_Click(sender As System.Object, e As System.EventArgs) Handles BtSave.Click
        Call validateAfter("Save")
    End Sub

    Private Sub BtDelete_Click(sender As System.Object, e As System.EventArgs) Handles BtDelete.Click
        If QuestID = 0 Then
            MsgBox("Debe escojer la pregunta que desea eliminar", MsgBoxStyle.Exclamation)
        Else
            iQuest = MsgBox("¿Desea eliminar esta pregunta?", MsgBoxStyle.YesNo)
            ' Any answer but Yes resets the form and drops the selection.
            If iQuest = MsgBoxResult.Yes Then
                ' On success DelQuest runs DefaultValues itself, which resets QuestID and reloads
                ' the grid.
                Call DelQuest(QuestID)
            Else
                Call DefaultValues()
            End If
        End If
    End Sub

    Private Sub CMBKiosco_Click(sender As System.Object, e As System.EventArgs) Handles CMBKiosco.Click
        CMBKiosco.BackColor = Color.White
    End Sub

    Private Sub AddQuest(ByVal StoreID As String, ByVal KioscoID As String, ByVal Question As String, ByVal Button1 As String, ByVal Button2 As String, ByVal Button3 As String, ByVal Button4 As String)
        ' Any exception shows its message. The success box and the reset are skipped, so the
        ' entered values stay in the form.
        Try
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL.Open()
            End If

            ' QuestID and DateRecord are not among the inserted columns.
            SQLCmd = New SqlClient.SqlCommand("Insert into Verifica.dbo.SurveyQuest (StoreID, KioscoID, Question, Button1, Button2, Button3, Button4) Values(@StoreID, @KioscoID, @Question, @Button1, @Button2, @Button3, @Button4)", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@StoreID", StoreID)
            SQLCmd.Parameters.AddWithValue("@KioscoID", KioscoID)
            SQLCmd.Parameters.AddWithValue("@Question", Question)
            SQLCmd.Parameters.AddWithValue("@Button1", Button1)
            SQLCmd.Parameters.AddWithValue("@Button2", Button2)
            SQLCmd.Parameters.AddWithValue("@Button3", Button3)
            SQLCmd.Parameters.AddWithValue("@Button4", Button4)
            ' The insert runs through the adapter's Fill, which executes the command; the
            ' statement returns no rows, so the table stays empty and only the side effect
            ' matters.
            SQLAdap = New SqlClient.SqlDataAdapter(SQLCmd)
            Dim SQLBuild As New SqlClient.SqlCommandBuilder(SQLAdap)

            Dim tblAddQuest As New DataTable
            tblAddQuest.Locale = System.Globalization.CultureInfo.InvariantCulture
            SQLAdap.Fill(tblAddQuest)

            MsgBox("Creación exitosa", MsgBoxStyle.OkOnly)

            ' Reloads the grid so the new row is listed, and clears the editor for the next
            ' question.
            Call DefaultValues()

        Catch ex As Exception
            MsgBox("Error al crear la pregunta: " & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ConnSQL.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates the row whose QuestID equals QID with the editor values. As in AddQuest, any failure
    ''' shows its message and keeps the edited values and QuestID, so Save can be tried again.
    ''' </summary>
    Private Sub SaveQuest(ByVal QID As String, ByVal StoreID As String, ByVal KioscoID As String, ByVal Question As String, ByVal Button1 As String, ByVal Button2 As String, ByVal Button3 As String, ByVal Button4 As String)
        Try
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL.Open()
            End If

            SQLCmd = New SqlClient.SqlCommand("Update Verifica.dbo.SurveyQuest set StoreID = @StoreID, KioscoID = @KioscoID, Question = @Question, Button1 = @Button1, Button2 = @Button2, Button3 = @Button3, Button4 = @Button4 where QuestID = @QID", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@StoreID", StoreID)
            SQLCmd.Parameters.AddWithValue("@KioscoID", KioscoID)
            SQLCmd.Parameters.AddWithValue("@Question", Question)
            SQLCmd.Parameters.AddWithValue("@Button1", Button1)
            SQLCmd.Parameters.AddWithValue("@Button2", Button2)
            SQLCmd.Parameters.AddWithValue("@Button3", Button3)
            SQLCmd.Parameters.AddWithValue("@Button4", Button4)
            SQLCmd.Parameters.AddWithValue("@QID", QID)
            SQLAdap = New SqlClient.SqlDataAdapter(SQLCmd)
            Dim SQLBuild As New SqlClient.SqlCommandBuilder(SQLAdap)

            Dim tblSaveQuest As New DataTable
            tblSaveQuest.Locale = System.Globalization.CultureInfo.InvariantCulture
            ' Fill executes the UPDATE; the returned table is empty and is not used.
            SQLAdap.Fill(tblSaveQuest)

            MsgBox("Actualización exitosa", MsgBoxStyle.OkOnly)

            ' Clears QuestID as well, so a later Save needs the row to be picked from the grid
            ' again.
            Call DefaultValues()

        Catch ex As Exception
            MsgBox("Error al actualizar la pregunta: " & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ConnSQL.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the row with key QID through the same Fill-based execution. On failure the form
    ''' keeps its selection, and on success DefaultValues clears it and reloads the grid.
    ''' </summary>
    Private Sub DelQuest(ByVal QID As String)
        Try
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL.Open()
            End If

            SQLCmd = New SqlClient.SqlCommand("Delete From Verifica.dbo.SurveyQuest where QuestID = @QID", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@QID", QID)
            SQLAdap = New SqlClient.SqlDataAdapter(SQLCmd)
            Dim SQLBuild As New SqlClient.SqlCommandBuilder(SQLAdap)

            Dim tblDelQuest As New DataTable
            tblDelQuest.Locale = System.Globalization.CultureInfo.InvariantCulture
            SQLAdap.Fill(tblDelQuest)

            MsgBox("Eliminación exitosa", MsgBoxStyle.OkOnly)

            Call DefaultValues()

        Catch ex As Exception
            MsgBox("Error al eliminar la pregunta: " & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ConnSQL.Close()
        End Try
    End Sub
End Class
