Imports System.IO
Imports System.Data.SqlClient

Module Module_Connect

    Public SQLRead As System.Data.SqlClient.SqlDataReader

    Public TipoUsuario As Integer
    Public NivelUsuario As Integer
    ''' <summary>
    ''' The path is relative to the working directory. Its first line becomes the connection string
    ''' and its second ServerPath, the folder that receives the photos.
    ''' </summary>
    Public ConnectFile As New System.IO.StreamReader(".\connect.ini")
    Public ConnectionString As String = ConnectFile.ReadLine
    Public ServerPath As String = ConnectFile.ReadLine

    ''' <summary>
    ''' One connection shared by every screen.
    ''' </summary>
    Public ConnSQL As New System.Data.SqlClient.SqlConnection(ConnectionString)
    Public SQLAdap As New System.Data.SqlClient.SqlDataAdapter
    Public SQLCmd As New System.Data.SqlClient.SqlCommand

    ''' <summary>
    ''' Runs after the fields above are set: both lines are read, so the file is released.
    ''' </summary>
    Sub New()
        ConnectFile.Close()
    End Sub

End Module
