Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' Starts the SQL Server stand-in on a free port with a fresh data folder, and writes connect.ini
''' (its connection string and a fresh photo folder) before any test touches Module_Connect.
''' </summary>
Public Class Database
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "verificadores-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Photos As String = Path.Combine(Folder, "fotos") & Path.DirectorySeparatorChar
    Private ReadOnly Server As Process

    Public Sub New()
        Directory.CreateDirectory(Photos)
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' tests/bin/CONFIGURATION/net48 beside stubs/SqlServer/bin/CONFIGURATION/net10.0
        Dim bin As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Dim stub As String = Path.Combine(bin.Parent.Parent.Parent.Parent.FullName, "stubs", "SqlServer", "bin", bin.Parent.Name, "net10.0", "SqlServer.dll")
        Server = Process.Start(New ProcessStartInfo("dotnet", """" & stub & """ " & port & " """ & Path.Combine(Folder, "data") & """") With {.UseShellExecute = False})
        File.WriteAllLines(Path.Combine(Environment.CurrentDirectory, "connect.ini"),
            {"Data Source=127.0.0.1," & port & ";Initial Catalog=Verifica;User ID=pruebas;Password=pruebas", Photos})
        For i As Integer = 1 To 100
            Try
                Using client As New TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(200)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
        Server.WaitForExit()
    End Sub

End Class

<CollectionDefinition("App")>
Public Class AppCollection
    Implements ICollectionFixture(Of Database)
End Class

''' <summary>
''' Each test uses the screens as the program does, through the default form instances, and closes
''' every form it left open.
''' </summary>
<Collection("App")>
Public MustInherit Class Screens
    Implements IDisposable

    Friend ReadOnly Property Forms As Verificadores.My.MyProject.MyForms
        Get
            Return Verificadores.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Logs in through LoginForm1 and returns the main window it opens.</summary>
    Protected Function Login(ByVal user As String, ByVal pass As String) As Verificadores.MDIParent1
        Forms.LoginForm1.Show()
        Forms.LoginForm1.UsernameTextBox.Text = user
        Forms.LoginForm1.PasswordTextBox.Text = pass
        Forms.LoginForm1.OK.PerformClick()
        Return Forms.MDIParent1
    End Function

    ''' <summary>
    ''' Runs action and answers every dialog it shows with answer; returns the message boxes' texts.
    ''' </summary>
    Protected Function Answering(ByVal answer As DialogResult, ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If box.Modal AndAlso box.Visible Then
                        Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If text IsNot Nothing Then texts.Add(CStr(text.GetValue(box)))
                        box.DialogResult = answer
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>Raises a control's protected event method, as a key, click or mouse would.</summary>
    Protected Shared Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    ''' <summary>Clicks the grid row whose second cell holds text.</summary>
    Protected Shared Sub ClickRow(ByVal grid As DataGridView, ByVal text As String)
        Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = text)
        Raise(grid, "OnCellMouseUp", New DataGridViewCellMouseEventArgs(1, row.Index, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
    End Sub

    ''' <summary>Runs action with the program's shared connection pointed where no server answers.</summary>
    Protected Shared Sub Offline(ByVal action As Action)
        Verificadores.Module_Connect.ConnSQL.ConnectionString = "Data Source=127.0.0.1,1;Connect Timeout=1"
        Try
            action()
        Finally
            Verificadores.Module_Connect.ConnSQL.ConnectionString = Verificadores.Module_Connect.ConnectionString
        End Try
    End Sub

    ''' <summary>Runs SQL on its own connection, with values as @p0, @p1 and so on.</summary>
    Protected Shared Function Query(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
        Dim table As New DataTable
        Using adapter As New SqlClient.SqlDataAdapter(sql, Verificadores.Module_Connect.ConnectionString)
            For i As Integer = 0 To values.Length - 1
                adapter.SelectCommand.Parameters.AddWithValue("@p" & i, values(i))
            Next
            adapter.Fill(table)
        End Using
        Return table
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            open.Dispose()
        Next
    End Sub

End Class
