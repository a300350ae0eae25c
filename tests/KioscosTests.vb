''' <summary>
''' Exercises the kiosk maintenance screen, opened from the main window after an admin login. Fill
''' picks a store, types a code and raises OnClick on the description box, which is what makes the
''' screen check the code. Create builds on Fill with store "2 NORTE" and a description of "Kiosco "
''' plus the code. Row finds a kiosk in the grid by the code in cell 1. The tests compare the grid
''' with the Kioscos table after each create, update and delete, and they use Offline to check that
''' failed writes show an error, change nothing in the table and keep the typed values.
''' </summary>
Public Class KioscosTests
    Inherits Screens

    ''' <summary>
    ''' Returns the form through Forms after the menu click, so the tests work on the same instance
    ''' the main window opened.
    ''' </summary>
    Private Function Open() As Verificadores.Frm_Kioscos
        Login("admin", "admin").TS_Kioscos.PerformClick()
        Return Forms.Frm_Kioscos
    End Function

    ''' <summary>Picks a store, types a code, then clicks in the description, which validates the code.</summary>
    Private Shared Sub Fill(ByVal screen As Verificadores.Frm_Kioscos, ByVal store As String, ByVal code As String)
        ' Nothing clears the store selection, which EmptyFieldsWriteNothing uses to leave the
        ' store unpicked.
        screen.cbSucursal.SelectedItem = store
        screen.tbKioscoID.Text = code
        ' Setting Text alone does not check the code, because the screen reacts to the click in
        ' the description box.
        Raise(screen.tbDescrip, "OnClick", EventArgs.Empty)
    End Sub

    Private Sub Create(ByVal screen As Verificadores.Frm_Kioscos, ByVal code As String)
        Fill(screen, "2 NORTE", code)
        ' Crear must be enabled after an unknown code has been checked; a code that already exists
        ' disables it, as ExistingCodeLoadsKiosk shows.
        Assert.True(screen.Bt_Crear.Enabled)
        screen.tbDescrip.Text = "Kiosco " & code
        screen.Bt_Crear.PerformClick()
    End Sub

    Private Shared Function Row(ByVal screen As Verificadores.Frm_Kioscos, ByVal code As String) As DataGridViewRow
        ' Returns Nothing when no row has the code, so DeleteAfterYes can assert that the row is
        ' gone.
        Return screen.DataGridView1.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) CStr(r.Cells(1).Value) = code)
    End Function

    <Fact>
    Public Sub CreatedKioskShowsInGridAndTable()
        Dim screen As Verificadores.Frm_Kioscos = Open()
        ' The stores are listed as "number NAME", and only the leading number is stored: "2 NORTE"
        ' is saved as StoreID 2.
        Assert.Equal({"1 CENTRO", "2 NORTE", "3 SUR", "4 ESTE"}, screen.cbSucursal.Items.Cast(Of String))

        Create(screen, "K-100")

        Assert.Equal("Kiosco K-100", Row(screen, "K-100").Cells(2).Value)
        Dim saved As DataRow = Query("Select StoreID, Descrip From Kioscos Where KioscoID = 'K-100'").Rows(0)
        Assert.Equal({"2", "Kiosco K-100"}, saved.ItemArray.Select(Function(v) CStr(v)))
        ' A successful create clears the code box; FailedWritesAreReported checks that a failed
        ' create keeps it.
        Assert.Equal("", screen.tbKioscoID.Text)
    End Sub

    <Fact>
    Public Sub EmptyFieldsWriteNothing()
        Dim screen As Verificadores.Frm_Kioscos = Open()
        Fill(screen, Nothing, "K-200")
        ' The row count is taken before clicking Crear so the test can show that the refused click
        ' inserted nothing.
        Dim before As Integer = Query("Select ID From Kioscos").Rows.Count

        Dim texts As List(Of String) = Answering(DialogResult.OK, Sub() screen.Bt_Crear.PerformClick())

        ' There is one message for each missing field and none for the code, which Fill supplied.
        Assert.Equal({"Debe escoger la sucursal", "Debe colocar una descripción para el Kiosco"}, texts)
        Assert.Equal(before, Query("Select ID From Kioscos").Rows.Count)
    End Sub

    <Fact>
    Public Sub ExistingCodeLoadsKiosk()
        Dim screen As Verificadores.Frm_Kioscos = Open()
        Create(screen, "K-300")

        screen.tbKioscoID.Text = "K-300"
        ' Typing an existing code and clicking the description fills the form from the table, as a
        ' grid click does.
        Raise(screen.tbDescrip, "OnClick", EventArgs.Empty)

        Assert.Equal("Kiosco K-300", screen.tbDescrip.Text)
        ' After a lookup the combo text is the bare store number, not the "2 NORTE" list text.
        Assert.Equal("2", screen.cbSucursal.Text)
        Assert.False(screen.Bt_Crear.Enabled)
        Assert.True(screen.Bt_Actualizar.Enabled And screen.Bt_Eliminar.Enabled)
    End Sub

    <Fact>
    Public Sub GridRowUpdates()
        Dim screen As Verificadores.Frm_Kioscos = Open()
        Create(screen, "K-400")

        ClickRow(screen.DataGridView1, "K-400")
        Assert.Equal("Kiosco K-400", screen.tbDescrip.Text)
        screen.tbDescrip.Text = "Entrada principal"
        ' Changing the store as well proves that Actualizar saves both columns: "4 ESTE" becomes
        ' StoreID 4.
        screen.cbSucursal.SelectedItem = "4 ESTE"
        screen.Bt_Actualizar.PerformClick()

        Dim saved As DataRow = Query("Select StoreID, Descrip From Kioscos Where KioscoID = 'K-400'").Rows(0)
        Assert.Equal({"4", "Entrada principal"}, saved.ItemArray.Select(Function(v) CStr(v)))
        Assert.Equal("Entrada principal", Row(screen, "K-400").Cells(2).Value)
    End Sub

    <Fact>
    Public Sub DeleteAfterYes()
        Dim screen As Verificadores.Frm_Kioscos = Open()
        Create(screen, "K-500")

        ClickRow(screen.DataGridView1, "K-500")
        ' Yes answers the one confirmation, and it names the kiosk code from the clicked row.
        Assert.Equal({"¿Desea eliminar este kiosco: K-500?"}, Answering(DialogResult.Yes, Sub() screen.Bt_Eliminar.PerformClick()))

        Assert.Equal(0, Query("Select ID From Kioscos Where KioscoID = 'K-500'").Rows.Count)
        Assert.Null(Row(screen, "K-500"))
    End Sub

    <Fact>
    Public Sub FailedWritesAreReported()
        Dim screen As Verificadores.Frm_Kioscos = Open()
        Create(screen, "K-600")
        ' The same list is reassigned for each of the three failing writes, and every assert reads
        ' only the latest run.
        Dim texts As New List(Of String)

        ClickRow(screen.DataGridView1, "K-600")
        screen.tbDescrip.Text = "Otra"
        Offline(Sub() texts = Answering(DialogResult.OK, Sub() screen.Bt_Actualizar.PerformClick()))
        ' Assert.Single fails unless exactly one message appeared, and it returns that message for
        ' the prefix check.
        Assert.StartsWith("Error al actualizar el kiosco: ", Assert.Single(texts))
        Assert.Equal("Otra", screen.tbDescrip.Text)

        ' The row is clicked again so the delete works on K-600 as it is stored, after the failed
        ' update.
        ClickRow(screen.DataGridView1, "K-600")
        Offline(Sub() texts = Answering(DialogResult.Yes, Sub() screen.Bt_Eliminar.PerformClick()))
        ' Index 1 skips the confirmation question at index 0, which is answered Yes before the
        ' write fails.
        Assert.StartsWith("Error al eliminar el kiosco: ", texts(1))
        ' The description is still the one Create saved, so neither the failed update nor the
        ' failed delete changed the row.
        Assert.Equal("Kiosco K-600", Query("Select Descrip From Kioscos Where KioscoID = 'K-600'").Rows(0)(0))

        Fill(screen, "4 ESTE", "K-601")
        screen.tbDescrip.Text = "Kiosco K-601"
        Offline(Sub() texts = Answering(DialogResult.OK, Sub() screen.Bt_Crear.PerformClick()))
        Assert.StartsWith("Error al crear el kiosco: ", Assert.Single(texts))
        ' Unlike the successful create, a failed one leaves the code typed in.
        Assert.Equal("K-601", screen.tbKioscoID.Text)
    End Sub

End Class
