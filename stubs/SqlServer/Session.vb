' Stands in for Microsoft SQL Server: one client connection, its TDS messages in and out, and the
' SQLite connection that runs its SQL.
Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports Microsoft.Data.Sqlite

Class Session

    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Const PacketSize As Integer = 4096

    Private ReadOnly Client As TcpClient
    Private ReadOnly Net As NetworkStream
    Private ReadOnly DataFolder As String
    Private Db As SqliteConnection

    Sub New(ByVal client As TcpClient, ByVal dataFolder As String)
        Me.Client = client
        Me.Net = client.GetStream()
        Me.DataFolder = dataFolder
    End Sub

    Sub Run()
        Try
            Do
                Dim type As Byte
                Dim message As Byte() = ReadMessage(type)
                If message Is Nothing Then Exit Do
                Select Case type
                    ' The pre-login reply refuses encryption, unlike SQL Server, which can
                    ' negotiate TLS, so a client that insists on encryption cannot connect.
                    Case &H12 : Send(PreLogin())
                    Case &H10 : Send(Login(message))
                    Case &H1 : Send(Execute(Encoding.Unicode.GetString(message, SkipHeaders(message), message.Length - SkipHeaders(message)), Nothing, False))
                    Case &H3 : Send(Rpc(message))
                    ' An attention is answered with a done token at once and nothing is cancelled,
                    ' since each request has already run to its end before the next read.
                    Case &H6 : Send(Done(&HFD, &H20, 0, 0))
                End Select
            Loop
        Catch ex As IOException
        Finally
            If Db IsNot Nothing Then Db.Dispose()
            Client.Close()
        End Try
    End Sub

    ' --- packets ---

    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim body As New MemoryStream()
        Dim header(7) As Byte
        Do
            If Not Fill(header) Then Return Nothing
            type = header(0)
            Dim part((header(2) * 256 + header(3)) - 9) As Byte
            If Not Fill(part) Then Return Nothing
            body.Write(part, 0, part.Length)
        Loop Until (header(1) And 1) = 1
        Return body.ToArray()
    End Function

    Private Function Fill(ByVal buffer As Byte()) As Boolean
        Dim done As Integer = 0
        While done < buffer.Length
            Dim n As Integer = Net.Read(buffer, done, buffer.Length - done)
            If n = 0 Then Return False
            done += n
        End While
        Return True
    End Function

    ''' <summary>Sends a whole reply as tabular-result packets of at most PacketSize bytes.</summary>
    Private Sub Send(ByVal payload As Byte())
        Dim offset As Integer = 0
        Dim number As Byte = 1
        Do
            Dim size As Integer = Math.Min(PacketSize - 8, payload.Length - offset)
            Dim last As Boolean = offset + size = payload.Length
            Dim packet(size + 7) As Byte
            packet(0) = &H4
            packet(1) = If(last, CByte(1), CByte(0))
            packet(2) = CByte((size + 8) >> 8)
            packet(3) = CByte((size + 8) And &HFF)
            packet(6) = number
            Array.Copy(payload, offset, packet, 8, size)
            Net.Write(packet, 0, packet.Length)
            offset += size
            number = CByte((number + 1) And &HFF)
            If last Then Exit Do
        Loop
    End Sub

    ' --- handshake ---

    Private Function PreLogin() As Byte()
        ' VERSION, ENCRYPTION (not supported), INSTOPT, MARS; then their data.
        Return {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                15, 0, 0, 0, 0, 0, 2, 0, 0}
    End Function

    Private Function Login(ByVal message As Byte()) As Byte()
        ' Only the database name is read from the login record; the user name and password are
        ' ignored, so any credentials are accepted, unlike SQL Server, which checks them.
        Dim database As String = Encoding.Unicode.GetString(message, BitConverter.ToUInt16(message, 68), BitConverter.ToUInt16(message, 70) * 2)
        Dim file As String = Path.Combine(DataFolder, database & ".db")
        Dim reply As New BinaryWriter(New MemoryStream())
        If database = "" OrElse Not IO.File.Exists(file) Then
            WriteError(reply, 4060, "Cannot open database """ & database & """ requested by the login. The login failed.")
            reply.Write(Done(&HFD, 2, 0, 0))
            Return ToArray(reply)
        End If
        If Db IsNot Nothing Then Db.Dispose()
        Db = New SqliteConnection("Data Source=:memory:")
        Db.Open()
        ' The login's database is attached first, so unqualified names find its tables first.
        Attach(file)
        For Each other As String In Directory.GetFiles(DataFolder, "*.db")
            If Path.GetFileName(other) <> Path.GetFileName(file) Then Attach(other)
        Next

        Dim ack As New BinaryWriter(New MemoryStream())
        ack.Write(CByte(1))
        ack.Write(New Byte() {&H74, 0, 0, 4})
        WriteBVarChar(ack, "Microsoft SQL Server")
        ack.Write(New Byte() {11, 0, 0, 0})
        Dim body As Byte() = ToArray(ack)
        reply.Write(CByte(&HAD))
        reply.Write(CUShort(body.Length))
        reply.Write(body)
        WriteEnvChange(reply, 1, Encoding.Unicode.GetBytes(database), database.Length)
        WriteEnvChange(reply, 7, Collation, Collation.Length)
        ' The packet size is reported as the fixed 4096 whatever size the client asked for,
        ' whereas SQL Server can grant a requested size.
        WriteEnvChange(reply, 4, Encoding.Unicode.GetBytes(CStr(PacketSize)), 4)
        reply.Write(Done(&HFD, 0, 0, 0))
        Return ToArray(reply)
    End Function

    Private Sub Attach(ByVal file As String)
        Using cmd As New SqliteCommand("ATTACH DATABASE @file AS """ & Path.GetFileNameWithoutExtension(file) & """", Db)
            cmd.Parameters.AddWithValue("@file", file)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>ENVCHANGE with a new value and an old value equal to it.</summary>
    Private Sub WriteEnvChange(ByVal w As BinaryWriter, ByVal type As Byte, ByVal value As Byte(), ByVal length As Integer)
        w.Write(CByte(&HE3))
        w.Write(CUShort(3 + 2 * value.Length))
        w.Write(type)
        w.Write(CByte(length))
        w.Write(value)
        w.Write(CByte(length))
        w.Write(value)
    End Sub

    ' --- requests ---

    ''' <summary>Where the SQL text or the RPC starts: past ALL_HEADERS.</summary>
    Private Shared Function SkipHeaders(ByVal message As Byte()) As Integer
        Return BitConverter.ToInt32(message, 0)
    End Function

    ''' <summary>sp_executesql: the statement, the parameter list (not needed), then the values.</summary>
    Private Function Rpc(ByVal message As Byte()) As Byte()
        Dim r As New BinaryReader(New MemoryStream(message))
        r.BaseStream.Position = SkipHeaders(message)
        Dim nameLength As Integer = r.ReadUInt16()
        If nameLength = &HFFFF Then
            r.ReadUInt16()
        Else
            r.ReadBytes(nameLength * 2)
        End If
        r.ReadUInt16()
        Dim values As New List(Of KeyValuePair(Of String, Object))
        While r.BaseStream.Position < message.Length
            Dim name As String = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
            r.ReadByte()
            values.Add(New KeyValuePair(Of String, Object)(name, ReadValue(r)))
        End While
        Return Execute(CStr(values(0).Value), values.Skip(2), True)
    End Function

    Private Function ReadValue(ByVal r As BinaryReader) As Object
        Dim type As Byte = r.ReadByte()
        Select Case type
            Case &H26
                r.ReadByte()
                Dim length As Integer = r.ReadByte()
                If length = 0 Then Return DBNull.Value
                Return If(length = 8, r.ReadInt64(), If(length = 4, r.ReadInt32(), If(length = 2, CLng(r.ReadInt16()), CLng(r.ReadByte()))))
            Case &HE7, &HEF, &HA7, &HAF
                Dim max As Integer = r.ReadUInt16()
                r.ReadBytes(5)
                Dim data As Byte()
                If max = &HFFFF Then
                    Dim total As ULong = r.ReadUInt64()
                    If total = ULong.MaxValue Then Return DBNull.Value
                    Dim body As New MemoryStream()
                    Dim chunk As Integer = r.ReadInt32()
                    While chunk > 0
                        body.Write(r.ReadBytes(chunk), 0, chunk)
                        chunk = r.ReadInt32()
                    End While
                    data = body.ToArray()
                Else
                    Dim length As Integer = r.ReadUInt16()
                    If length = &HFFFF Then Return DBNull.Value
                    data = r.ReadBytes(length)
                End If
                Return If(type = &HE7 OrElse type = &HEF, Encoding.Unicode.GetString(data), Encoding.Latin1.GetString(data))
            Case Else
                ' Only integer and character-string parameters are read; any other parameter type
                ' throws here, where SQL Server would accept it.
                Throw New NotSupportedException("Parameter type 0x" & type.ToString("X2") & " is not supported.")
        End Select
    End Function

    ''' <summary>
    ''' Runs one batch and answers with its result set, if any, and DONE with the row count; an RPC
    ''' ends with DONEINPROC, RETURNSTATUS and DONEPROC instead.
    ''' </summary>
    Private Function Execute(ByVal sql As String, ByVal values As IEnumerable(Of KeyValuePair(Of String, Object)), ByVal isRpc As Boolean) As Byte()
        Dim reply As New BinaryWriter(New MemoryStream())
        Try
            ' The batch runs on SQLite after Translate, so only statements SQLite also accepts
            ' work, not the full T-SQL that SQL Server runs.
            Using cmd As New SqliteCommand(Translate(sql), Db)
                If values IsNot Nothing Then
                    For Each value As KeyValuePair(Of String, Object) In values
                        cmd.Parameters.AddWithValue(value.Key, value.Value)
                    Next
                End If
                Using reader As SqliteDataReader = cmd.ExecuteReader()
                    Dim count As Long
                    Dim command As UShort = 0
                    If reader.FieldCount > 0 Then
                        Dim kinds(reader.FieldCount - 1) As Char
                        For i As Integer = 0 To kinds.Length - 1
                            kinds(i) = Kind(reader.GetDataTypeName(i))
                        Next
                        Dim rows As New List(Of Object())
                        While reader.Read()
                            Dim row(reader.FieldCount - 1) As Object
                            reader.GetValues(row)
                            rows.Add(row)
                        End While
                        WriteMetadata(reply, reader, kinds)
                        For Each row As Object() In rows
                            WriteRow(reply, row, kinds)
                        Next
                        count = rows.Count
                        command = &HC1
                    Else
                        count = Math.Max(reader.RecordsAffected, 0)
                    End If
                    If isRpc Then
                        reply.Write(Done(&HFF, &H11, command, count))
                        reply.Write(CByte(&H79))
                        reply.Write(0)
                        reply.Write(Done(&HFE, 0, 0, 0))
                    Else
                        reply.Write(Done(&HFD, &H10, command, count))
                    End If
                End Using
            End Using
        Catch ex As Exception
            reply = New BinaryWriter(New MemoryStream())
            ' Every failure is reported as error 50000 carrying SQLite's message, not with SQL
            ' Server's own error numbers and texts.
            WriteError(reply, 50000, ex.Message)
            reply.Write(Done(If(isRpc, CByte(&HFE), CByte(&HFD)), 2, 0, 0))
        End Try
        Return ToArray(reply)
    End Function

    ' --- results ---

    ''' <summary>
    ''' The TDS type a column is sent as, from its declared type: I int, L bigint, B bit, F
    ''' floating, D datetime, S text.
    ''' </summary>
    Private Shared Function Kind(ByVal declared As String) As Char
        ' A declared type such as decimal or money matches none of the tests below and is sent as
        ' text, where SQL Server would send a numeric column.
        declared = declared.ToLowerInvariant()
        If declared.Contains("char") OrElse declared.Contains("text") Then Return "S"c
        If declared.Contains("bigint") Then Return "L"c
        If declared.Contains("int") Then Return "I"c
        If declared = "bit" Then Return "B"c
        If declared.Contains("date") OrElse declared.Contains("time") Then Return "D"c
        If declared.Contains("real") OrElse declared.Contains("float") OrElse declared.Contains("double") Then Return "F"c
        Return "S"c
    End Function

    Private Sub WriteMetadata(ByVal w As BinaryWriter, ByVal reader As SqliteDataReader, ByVal kinds As Char())
        w.Write(CByte(&H81))
        w.Write(CUShort(kinds.Length))
        For i As Integer = 0 To kinds.Length - 1
            w.Write(0)
            w.Write(CUShort(1))
            Select Case kinds(i)
                Case "I"c : w.Write(New Byte() {&H26, 4})
                Case "L"c : w.Write(New Byte() {&H26, 8})
                Case "B"c : w.Write(New Byte() {&H68, 1})
                Case "F"c : w.Write(New Byte() {&H6D, 8})
                Case "D"c : w.Write(New Byte() {&H6F, 8})
                Case Else
                    w.Write(New Byte() {&HE7, &HFF, &HFF})
                    w.Write(Collation)
            End Select
            WriteBVarChar(w, reader.GetName(i))
        Next
    End Sub

    Private Sub WriteRow(ByVal w As BinaryWriter, ByVal row As Object(), ByVal kinds As Char())
        w.Write(CByte(&HD1))
        For i As Integer = 0 To row.Length - 1
            Dim value As Object = row(i)
            If kinds(i) = "S"c Then
                If value Is DBNull.Value Then
                    w.Write(ULong.MaxValue)
                Else
                    Dim data As Byte() = Encoding.Unicode.GetBytes(Convert.ToString(value, CultureInfo.InvariantCulture))
                    w.Write(CULng(data.Length))
                    If data.Length > 0 Then
                        w.Write(data.Length)
                        w.Write(data)
                    End If
                    w.Write(0)
                End If
            ElseIf value Is DBNull.Value Then
                w.Write(CByte(0))
            Else
                Select Case kinds(i)
                    Case "I"c
                        w.Write(CByte(4))
                        w.Write(Convert.ToInt32(value, CultureInfo.InvariantCulture))
                    Case "L"c
                        w.Write(CByte(8))
                        w.Write(Convert.ToInt64(value, CultureInfo.InvariantCulture))
                    Case "B"c
                        w.Write(CByte(1))
                        w.Write(If(Convert.ToInt64(value, CultureInfo.InvariantCulture) = 0, CByte(0), CByte(1)))
                    Case "F"c
                        w.Write(CByte(8))
                        w.Write(Convert.ToDouble(value, CultureInfo.InvariantCulture))
                    Case "D"c
                        ' Days since 1900-01-01, then three-hundredths of a second since midnight.
                        Dim time As DateTime = DateTime.Parse(CStr(value), CultureInfo.InvariantCulture)
                        w.Write(CByte(8))
                        w.Write(CInt((time.Date - New DateTime(1900, 1, 1)).TotalDays))
                        w.Write(CUInt(Math.Round(time.TimeOfDay.TotalMilliseconds * 0.3)))
                End Select
            End If
        Next
    End Sub

    Private Shared Function Done(ByVal token As Byte, ByVal status As UShort, ByVal command As UShort, ByVal count As Long) As Byte()
        Dim w As New BinaryWriter(New MemoryStream())
        w.Write(token)
        w.Write(status)
        w.Write(command)
        w.Write(count)
        Return ToArray(w)
    End Function

    Private Shared Sub WriteError(ByVal w As BinaryWriter, ByVal number As Integer, ByVal text As String)
        Dim body As New BinaryWriter(New MemoryStream())
        body.Write(number)
        body.Write(CByte(1))
        body.Write(CByte(16))
        body.Write(CUShort(text.Length))
        body.Write(Encoding.Unicode.GetBytes(text))
        WriteBVarChar(body, "")
        WriteBVarChar(body, "")
        body.Write(1)
        Dim data As Byte() = ToArray(body)
        w.Write(CByte(&HAA))
        w.Write(CUShort(data.Length))
        w.Write(data)
    End Sub

    Private Shared Sub WriteBVarChar(ByVal w As BinaryWriter, ByVal text As String)
        w.Write(CByte(text.Length))
        w.Write(Encoding.Unicode.GetBytes(text))
    End Sub

    Private Shared Function ToArray(ByVal w As BinaryWriter) As Byte()
        w.Flush()
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function

End Class
