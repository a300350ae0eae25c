''' <summary>
''' Checks the survey report screen, which is opened from the main window after an admin login. Each
''' test adds rows to SurveyQuest or Kioscos, opens the screen, and compares the grid or the combo
''' lists with the same data read back through Query. This way the seeded rows are counted as well
''' as the new ones.
''' </summary>
Public Class ReportesTests
    Inherits Screens

    Private Function Open() As Verificadores.Frm_Reportes
        Login("admin", "admin").TS_RepEnc.PerformClick()
        Return Forms.Frm_Reportes
    End Function

    <Fact>
    Public Sub GenerarShowsQuestionsNewestFirst()
        ' Both questions are inserted in one statement, so "¿Segunda?" gets the higher QuestID and
        ' must be listed first.
        Query("Insert into SurveyQuest (Question, KioscoID, StoreID, Button1, Button2, Button3, Button4) values ('¿Primera?', 'all', 'all', 'a', 'b', 'c', 'd'), ('¿Segunda?', 'all', 'all', 'a', 'b', 'c', 'd')")
        Dim screen As Verificadores.Frm_Reportes = Open()

        screen.BtGenerar.PerformClick()

        Dim expected = Query("Select Question From SurveyQuest Order By QuestID DESC").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))
        ' The grid's new-row placeholder is skipped, and cell 1 holds the question text.
        Assert.Equal(expected, screen.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value)))
        Assert.Equal("¿Segunda?", screen.DataGridView1.Rows(0).Cells(1).Value)
    End Sub

    <Fact>
    Public Sub StoreListLeavesOutInactive()
        ' Store items here read "number - NAME", with an empty first entry; store 3 is missing
        ' from the list.
        Assert.Equal({"", "1 - CENTRO", "2 - NORTE", "4 - ESTE"}, Open().CMBStore.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub KioskListNarrowsToChosenStore()
        Query("Insert into Kioscos (KioscoID, Descrip, StoreID) values ('R-2', 'Norte dos', 2), ('R-4', 'Este dos', 4)")
        Dim screen As Verificadores.Frm_Reportes = Open()
        ' While all stores are selected, the kiosk list includes kiosks from other stores.
        Assert.Contains("R-4 - Este dos", screen.CMBKiosco.Items.Cast(Of String))

        screen.CBAllStores.Checked = False
        screen.CMBStore.SelectedItem = "2 - NORTE"
        ' The checkboxes and the store are set in this order, so the kiosk list is filtered by
        ' store 2.
        screen.CBAllKiosco.Checked = False

        Dim expected As New List(Of String) From {""}
        expected.AddRange(Query("Select KioscoID, Descrip From Kioscos Where StoreID = 2 Order by ID").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)) & " - " & CStr(r(1))))
        ' Guards that the expected list holds the kiosk added here, not only the seeded ones.
        Assert.Contains("R-2 - Norte dos", expected)
        Assert.Equal(expected, screen.CMBKiosco.Items.Cast(Of String))
    End Sub

End Class
