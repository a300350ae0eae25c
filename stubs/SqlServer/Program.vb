' Stands in for Microsoft SQL Server, which can't be had here: it listens on 127.0.0.1, speaks the
' TDS that Mono's SqlClient sends for this program's calls, and runs the SQL on SQLite, one file a
' database in the data folder.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Microsoft.Data.Sqlite

Module Program

    ''' <summary>
    ''' Usage: SqlServer PORT DATAFOLDER. Each database script beside the program (Verifica.sql,
    ''' HQ1.sql) makes DATAFOLDER/NAME.db when that file is missing.
    ''' </summary>
    Sub Main(ByVal args As String())
        Dim port As Integer = Integer.Parse(args(0))
        Dim dataFolder As String = Path.GetFullPath(args(1))
        Directory.CreateDirectory(dataFolder)
        For Each script As String In Directory.GetFiles(AppContext.BaseDirectory, "*.sql")
            Dim file As String = Path.Combine(dataFolder, Path.GetFileNameWithoutExtension(script) & ".db")
            If Not IO.File.Exists(file) Then
                Using db As New SqliteConnection("Data Source=" & file)
                    db.Open()
                    Using cmd As New SqliteCommand(Translate(IO.File.ReadAllText(script)), db)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
            End If
        Next

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SqlServer stand-in on 127.0.0.1:" & port & ", data in " & dataFolder)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim session As New Session(client, dataFolder)
            Dim worker As New Thread(AddressOf session.Run)
            worker.IsBackground = True
            worker.Start()
        Loop
    End Sub

    ''' <summary>
    ''' Rewrites the T-SQL that SQLite won't take: three-part names become SCHEMA.TABLE on the
    ''' attached database, GETDATE() the local time, and an IDENTITY int the rowid.
    ''' </summary>
    Function Translate(ByVal sql As String) As String
        sql = Regex.Replace(sql, "\b(\w+)\.dbo\.", "$1.", RegexOptions.IgnoreCase)
        sql = Regex.Replace(sql, "\bGETDATE\(\)", "datetime('now','localtime')", RegexOptions.IgnoreCase)
        Return Regex.Replace(sql, "\bint\s+IDENTITY\s*\(\s*1\s*,\s*1\s*\)", "INTEGER", RegexOptions.IgnoreCase)
    End Function

End Module
