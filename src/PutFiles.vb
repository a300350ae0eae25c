Imports System.IO

''' <summary>
''' Uploads the photos: copies every .jpg in the folder that Frm_Fotos counted into ServerPath,
''' replacing files of the same name.
''' </summary>
Module PutFiles

    Sub Main()
        Dim Cuenta As Integer = 0
        Try
            For Each Archivo As String In Directory.GetFiles(Frm_Fotos.TxtRuta.Text, "*.jpg")
                File.Copy(Archivo, ServerPath & Path.GetFileName(Archivo), True)
                Cuenta = Cuenta + 1
            Next
            MsgBox("Se subieron " & Cuenta & " fotos al servidor")
        Catch ex As Exception
            MsgBox("Error al subir las fotos: " & ex.Message)
        End Try
    End Sub

End Module
