' Drives the photo screen the way a user would: each test logs in as admin, opens Frm_Fotos from
' the main window's menu item, and works its buttons while Answering closes the dialogs they
' raise. Pick picks a folder, which sets the photo count and whether upload is enabled. The
' assertions then read the screen's labels, the Parametros row for verifier '01' and the files
' copied into the fixture's photo folder.
Imports System.IO

Public Class FotosTests
    Inherits Screens

    ''' <summary>
    ''' Shared fixture from the App collection; its Folder holds test folders and Photos is the
    ''' upload target written into connect.ini.
    ''' </summary>
    Private ReadOnly Db As Database

    Public Sub New(ByVal db As Database)
        Me.Db = db
    End Sub

    Private Function Open() As Verificadores.Frm_Fotos
        Login("admin", "admin").TS_Fotos1.PerformClick()
        Return Forms.Frm_Fotos
    End Function

    ''' <summary>A new folder holding the given files.</summary>
    Private Function Folder(ByVal ParamArray files As String()) As String
        ' A GUID-named folder per call keeps tests apart, and each file holds its own name so
        ' copied content can be checked later.
        Dim path As String = IO.Path.Combine(Db.Folder, Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(path)
        For Each name As String In files
            File.WriteAllText(IO.Path.Combine(path, name), name)
        Next
        Return path
    End Function

    ''' <summary>Seleccionar, answering the folder dialog with the given folder.</summary>
    Private Sub Pick(ByVal screen As Verificadores.Frm_Fotos, ByVal path As String)
        ' Set before the click, so the dialog answered OK hands this path back to the screen.
        screen.FolderBrowserDialog1.SelectedPath = path
        Answering(DialogResult.OK, Sub() screen.BT_Buscar.PerformClick())
    End Sub

    <Fact>
    Public Sub SavedHeaderAndFooterLoadAgain()
        Dim screen As Verificadores.Frm_Fotos = Open()
        Assert.True(screen.BT_Guardar.Enabled)
        screen.TxtHeader.Text = "OFERTAS DE LA SEMANA"
        screen.TxtFooter.Text = "Gracias por su visita"

        Assert.Equal({"Actualización Exitosa"}, Answering(DialogResult.OK, Sub() screen.BT_Guardar.PerformClick()))
        screen.Close()

        screen = Open()
        Assert.Equal({"OFERTAS DE LA SEMANA", "Gracias por su visita"}, {screen.TxtHeader.Text, screen.TxtFooter.Text})
    End Sub

    <Fact>
    Public Sub FailedSaveIsNotReportedAsSaved()
        Dim screen As Verificadores.Frm_Fotos = Open()
        screen.TxtHeader.Text = "NO SE GUARDA"

        Dim texts As New List(Of String)
        ' Offline restores the connection string even if the click throws; texts is reassigned
        ' inside the lambda.
        Offline(Sub() texts = Answering(DialogResult.OK, Sub() screen.BT_Guardar.PerformClick()))

        Assert.Single(texts)
        Assert.DoesNotContain("Actualización Exitosa", texts)
        ' Read on a separate connection, so this checks what the database holds, not what the form
        ' shows.
        Assert.NotEqual("NO SE GUARDA", CStr(Query("Select Header From Parametros Where IDVerificador = '01'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub CountsOnlyJpgFiles()
        Dim screen As Verificadores.Frm_Fotos = Open()

        ' Two .jpg files and one .txt file, so the expected count is 2.
        Pick(screen, Folder("a.jpg", "b.jpg", "notas.txt"))

        Assert.Equal("2", screen.LblCant.Text)
        Assert.Equal("Listo para actualizar 2 fotos", screen.LblEstado.Text)
        Assert.True(screen.BT_Subir.Enabled)
    End Sub

    <Fact>
    Public Sub EmptyFolderKeepsUploadOff()
        Dim screen As Verificadores.Frm_Fotos = Open()

        Pick(screen, Folder())

        Assert.Equal("No se encontraron fotos en esta carpeta", screen.LblEstado.Text)
        Assert.False(screen.BT_Subir.Enabled)
    End Sub

    <Fact>
    Public Sub UploadSetsMaximoAndCopiesPhotos()
        Dim screen As Verificadores.Frm_Fotos = Open()
        Pick(screen, Folder("uno.jpg", "dos.jpg", "leeme.txt"))

        Dim texts As List(Of String) = Answering(DialogResult.Yes, Sub() screen.BT_Subir.PerformClick())

        Assert.Equal({"¿Esta seguro de que desea subir las fotos al servidor?", "Se subieron 2 fotos al servidor"}, texts)
        Assert.Equal("2", CStr(Query("Select Maximo From Parametros Where IDVerificador = '01'").Rows(0)(0)))
        ' Sorted because Directory.GetFiles returns names in no fixed order.
        Assert.Equal({"dos.jpg", "uno.jpg"}, Directory.GetFiles(Db.Photos).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        Assert.Equal("uno.jpg", File.ReadAllText(Path.Combine(Db.Photos, "uno.jpg")))
    End Sub

End Class
