''' <summary>
''' Drives the survey screen through the program's own default forms: each test logs in as admin,
''' opens the screen from the main window's menu button, then checks the store and kiosk combos, the
''' grid and the SurveyQuest rows. The shared constructor adds two kiosks once for the class, so the
''' combos have known content. Add sends the question through the screen and accepts the
''' confirmation box, checking its text. Saved reads rows back by question text, so each test uses
''' its own question.
''' </summary>
Public Class EncuestaTests
    Inherits Screens

    Shared Sub New()
        ' Only E-1 belongs to store 1, which is why ForOneKiosk expects a blank entry plus E-1 in
        ' the kiosk list.
        Query("Insert into Kioscos (KioscoID, Descrip, StoreID) values ('E-1', 'Centro uno', 1), ('E-2', 'Este uno', 4)")
    End Sub

    Private Function Open() As Verificadores.Frm_Encuesta
        Login("admin", "admin").TS_Encuentas.PerformClick()
        Return Forms.Frm_Encuesta
    End Function

    Private Shared Function Items(ByVal combo As ComboBox) As String()
        Return combo.Items.Cast(Of String).ToArray()
    End Function

    Private Shared Function Saved(ByVal question As String) As String()
        ' Each matching row adds three strings in order (store, kiosk, Button1), so a question
        ' with no row gives an empty array.
        Return Query("Select StoreID, KioscoID, Button1 From SurveyQuest Where Question = @p0", question).Rows.Cast(Of DataRow).SelectMany(Function(r) r.ItemArray.Select(Function(v) CStr(v))).ToArray()
    End Function

    Private Sub Add(ByVal screen As Verificadores.Frm_Encuesta, ByVal question As String)
        screen.TBQuestion.Text = question
        Assert.Equal({"Creación exitosa"}, Answering(DialogResult.OK, Sub() screen.BtAdd.PerformClick()))
    End Sub

    Private Shared Sub ForOneKiosk(ByVal screen As Verificadores.Frm_Encuesta)
        screen.CBAllStores.Checked = False
        screen.CMBStore.SelectedItem = "1 - CENTRO"
        screen.CBAllKiosco.Checked = False
        Assert.Equal({"", "E-1 - Centro uno"}, Items(screen.CMBKiosco))
        screen.CMBKiosco.SelectedIndex = 1
    End Sub

    <Fact>
    Public Sub QuestionForAllShowsFirstInGrid()
        Dim screen As Verificadores.Frm_Encuesta = Open()
        Assert.Equal({"", "1 - CENTRO", "2 - NORTE", "4 - ESTE"}, Items(screen.CMBStore))

        Add(screen, "¿Encontró el precio?")

        Assert.Equal("¿Encontró el precio?", screen.DataGridView1.Rows(0).Cells(1).Value)
        ' Both All boxes stay checked, so StoreID and KioscoID are "all"; Button1 holds what the
        ' screen put in TBButton1, since the test never sets it.
        Assert.Equal({"all", "all", "Muy satisfactoria"}, Saved("¿Encontró el precio?"))
        Assert.Equal("", screen.TBQuestion.Text)
    End Sub

    <Fact>
    Public Sub QuestionForOneStoreAndKiosk()
        Dim screen As Verificadores.Frm_Encuesta = Open()
        ForOneKiosk(screen)

        Add(screen, "¿Le atendieron bien?")

        Assert.Equal({"1", "E-1", "Muy satisfactoria"}, Saved("¿Le atendieron bien?"))
    End Sub

    <Fact>
    Public Sub EmptyStoreTurnsRedAndWritesNothing()
        Dim screen As Verificadores.Frm_Encuesta = Open()
        screen.CBAllStores.Checked = False
        screen.TBQuestion.Text = "¿Sin tienda?"

        screen.BtAdd.PerformClick()

        Assert.Equal(Color.Red, screen.CMBStore.BackColor)
        Assert.Empty(Saved("¿Sin tienda?"))
    End Sub

    <Fact>
    Public Sub GridRowLoadsAndSaves()
        Dim screen As Verificadores.Frm_Encuesta = Open()
        ForOneKiosk(screen)
        Add(screen, "¿Volvería?")

        ClickRow(screen.DataGridView1, "¿Volvería?")
        Assert.Equal("¿Volvería?", screen.TBQuestion.Text)
        Assert.False(screen.CBAllStores.Checked Or screen.CBAllKiosco.Checked)
        Assert.Equal({"1 - CENTRO", "E-1 - Centro uno"}, {screen.CMBStore.Text, screen.CMBKiosco.Text})
        screen.TBButton1.Text = "Sí"
        ' Only the kiosk is widened, so saving writes "all" for KioscoID while StoreID stays 1.
        screen.CBAllKiosco.Checked = True
        Assert.Equal({"Actualización exitosa"}, Answering(DialogResult.OK, Sub() screen.BtSave.PerformClick()))

        Assert.Equal({"1", "all", "Sí"}, Saved("¿Volvería?"))
    End Sub

    <Fact>
    Public Sub DeleteAfterYes()
        Dim screen As Verificadores.Frm_Encuesta = Open()
        Add(screen, "¿Borrar?")

        ClickRow(screen.DataGridView1, "¿Borrar?")
        ' Yes accepts the delete confirmation; its text is not checked here.
        Answering(DialogResult.Yes, Sub() screen.BtDelete.PerformClick())

        Assert.Empty(Saved("¿Borrar?"))
        Assert.DoesNotContain(screen.DataGridView1.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(1).Value) = "¿Borrar?")
    End Sub

End Class
