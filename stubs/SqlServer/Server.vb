' Stand-in for Microsoft SQL Server: listens on 127.0.0.1 at the port given on its command line,
' speaks the part of TDS 7.4 that Mono's System.Data.SqlClient sends (PRELOGIN without encryption,
' LOGIN7, SQL batches, and RPC calls to sp_executesql with nvarchar, int and bit parameters), and
' runs each statement for real on a SQLite file through Mono.Data.Sqlite, answering with its rows,
' row counts and errors.
' Usage: mono SqlServer.exe PORT DATABASE-FILE SCHEMA-FILE (the schema runs when the file is new)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports Mono.Data.Sqlite

''' <summary>
''' Unlike SQL Server, it checks no login, offers no encryption, keeps the packet size at 4096
''' whatever the client asks for, and passes each statement unchanged to SQLite, so T-SQL that
''' SQLite does not know fails and result columns take SQLite's types instead of their declared SQL
''' Server types.
''' </summary>
Module Server
    Private Const PacketSize As Integer = 4096
    ''' <summary>Latin1_General_CI_AS, sent with every nvarchar.</summary>
    Private ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private connectionString As String

    Sub Main(args As String())
        connectionString = "Data Source=" & args(1)
        If Not File.Exists(args(1)) Then
            Using database As New SqliteConnection(connectionString), command = database.CreateCommand()
                database.Open()
                command.CommandText = File.ReadAllText(args(2))
                command.ExecuteNonQuery()
            End Using
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Do
            Dim client = listener.AcceptTcpClient()
            Dim session As New Threading.Thread(Sub() Serve(client)) With {.IsBackground = True}
            session.Start()
        Loop
    End Sub

    Private Sub Serve(client As TcpClient)
        Using stream = client.GetStream(), database As New SqliteConnection(connectionString)
            database.Open()
            Do
                Dim type As Byte
                Dim message = ReadMessage(stream, type)
                If message Is Nothing Then Return
                Using buffer As New MemoryStream(), reply As New BinaryWriter(buffer, Encoding.Unicode)
                    Select Case type
                        ' The reply marks encryption as not supported, so a client that requires
                        ' encryption cannot connect, unlike SQL Server, which can offer it.
                        Case &H12 : WritePrelogin(reply)
                        ' Any user name and password are accepted, and the requested database is
                        ' only echoed back, never switched to, whereas SQL Server checks the login
                        ' and opens that database.
                        Case &H10 : WriteLogin(reply, message)
                        Case &H1
                            Dim headers = BitConverter.ToInt32(message, 0)
                            Execute(database, Encoding.Unicode.GetString(message, headers, message.Length - headers), New List(Of SqliteParameter)(), reply, False)
                        Case &H3 : ExecuteSql(database, message, reply)
                        ' Any other message type ends the session, including an attention that
                        ' asks to cancel, which SQL Server would answer.
                        Case Else : Return
                    End Select
                    Send(stream, buffer.ToArray())
                End Using
            Loop
        End Using
    End Sub

    ''' <summary>Reads the packets of one message up to the one marked end of message; Nothing once the client has gone.</summary>
    Private Function ReadMessage(stream As Stream, ByRef type As Byte) As Byte()
        Dim message As New MemoryStream()
        Do
            Dim header = ReadExactly(stream, 8)
            If header Is Nothing Then Return Nothing
            type = header(0)
            Dim payload = ReadExactly(stream, (header(2) * 256 + header(3)) - 8)
            If payload Is Nothing Then Return Nothing
            message.Write(payload, 0, payload.Length)
            If (header(1) And 1) = 1 Then Return message.ToArray()
        Loop
    End Function

    Private Function ReadExactly(stream As Stream, count As Integer) As Byte()
        Dim data(count - 1) As Byte
        Dim done = 0
        While done < count
            Dim read = stream.Read(data, done, count - done)
            If read = 0 Then Return Nothing
            done += read
        End While
        Return data
    End Function

    ''' <summary>Sends a tabular result in packets of at most PacketSize bytes.</summary>
    Private Sub Send(stream As Stream, data As Byte())
        Dim offset = 0, packetId = 1
        Do
            Dim size = Math.Min(PacketSize - 8, data.Length - offset)
            Dim last = offset + size = data.Length
            Dim length = size + 8
            stream.Write({&H4, If(last, CByte(1), CByte(0)), CByte(length >> 8), CByte(length And &HFF), 0, 0, CByte(packetId And &HFF), 0}, 0, 8)
            stream.Write(data, offset, size)
            offset += size
            packetId += 1
            If last Then Return
        Loop
    End Sub

    ''' <summary>Version, encryption not supported, instance, MARS off.</summary>
    Private Sub WritePrelogin(reply As BinaryWriter)
        Dim options = {New Byte() {&HF, &H0, &H0, &H0, &H0, &H0}, New Byte() {2}, New Byte() {0}, New Byte() {0}}
        Dim tokens = New Byte() {0, 1, 2, 4}
        Dim offset = tokens.Length * 5 + 1
        For index = 0 To tokens.Length - 1
            reply.Write(tokens(index))
            reply.Write({CByte(offset >> 8), CByte(offset And &HFF), 0, CByte(options(index).Length)})
            offset += options(index).Length
        Next
        reply.Write(CByte(&HFF))
        For Each optionData In options
            reply.Write(optionData)
        Next
    End Sub

    Private Sub WriteLogin(reply As BinaryWriter, login As Byte())
        Dim database = Encoding.Unicode.GetString(login, BitConverter.ToUInt16(login, 68), BitConverter.ToUInt16(login, 70) * 2)
        WriteEnvChange(reply, 1, If(database = "", "master", database), "master")
        WriteEnvChange(reply, 4, PacketSize.ToString(), PacketSize.ToString())
        reply.Write(New Byte() {&HE3, 8, 0, 7, 5})
        reply.Write(Collation)
        reply.Write(CByte(0))
        Const ProgramName = "SQL Server stand-in"
        reply.Write(CByte(&HAD))
        reply.Write(CUShort(1 + 4 + 1 + ProgramName.Length * 2 + 4))
        reply.Write({CByte(1), &H74, 0, 0, 4})
        WriteText(reply, ProgramName)
        reply.Write({CByte(15), 0, 0, 0})
        WriteDone(reply, &HFD, 0, 0)
    End Sub

    Private Sub WriteEnvChange(reply As BinaryWriter, kind As Byte, newValue As String, oldValue As String)
        reply.Write(CByte(&HE3))
        reply.Write(CUShort(3 + (newValue.Length + oldValue.Length) * 2))
        reply.Write(kind)
        WriteText(reply, newValue)
        WriteText(reply, oldValue)
    End Sub

    ''' <summary>B_VARCHAR: a length in characters, then UCS-2.</summary>
    Private Sub WriteText(reply As BinaryWriter, text As String)
        reply.Write(CByte(text.Length))
        reply.Write(Encoding.Unicode.GetBytes(text))
    End Sub

    Private Sub WriteDone(reply As BinaryWriter, token As Byte, status As Integer, rows As Long)
        reply.Write(token)
        reply.Write(CUShort(status))
        reply.Write(CUShort(&HC1))
        reply.Write(rows)
    End Sub

    ''' <summary>An RPC to sp_executesql: the statement, its parameter declarations, then the parameters.</summary>
    Private Sub ExecuteSql(database As SqliteConnection, message As Byte(), reply As BinaryWriter)
        Dim position = BitConverter.ToInt32(message, 0)
        Dim nameLength = BitConverter.ToUInt16(message, position)
        ' The procedure name or id is skipped without being read, so every RPC runs as
        ' sp_executesql, whatever procedure it names.
        position += If(nameLength = &HFFFF, 4, 2 + nameLength * 2) + 2
        Dim parameters As New List(Of SqliteParameter)()
        While position < message.Length
            Dim name = Encoding.Unicode.GetString(message, position + 1, message(position) * 2)
            position += 1 + message(position) * 2 + 1
            parameters.Add(New SqliteParameter(name, ReadValue(message, position)))
        End While
        Execute(database, CStr(parameters(0).Value), parameters.Skip(2).ToList(), reply, True)
    End Sub

    ''' <summary>Reads one parameter's TYPE_INFO and value: nvarchar (plain or max), int or bit.</summary>
    Private Function ReadValue(message As Byte(), ByRef position As Integer) As Object
        Dim type = message(position)
        Select Case type
            Case &HE7
                Dim maxLength = BitConverter.ToUInt16(message, position + 1)
                position += 1 + 2 + 5
                If maxLength <> &HFFFF Then
                    Dim length = BitConverter.ToUInt16(message, position)
                    position += 2
                    If length = &HFFFF Then Return DBNull.Value
                    position += length
                    Return Encoding.Unicode.GetString(message, position - length, length)
                End If
                Dim total = BitConverter.ToUInt64(message, position)
                position += 8
                If total = ULong.MaxValue Then Return DBNull.Value
                Dim text As New StringBuilder()
                Do
                    Dim chunk = BitConverter.ToInt32(message, position)
                    position += 4
                    If chunk = 0 Then Return text.ToString()
                    text.Append(Encoding.Unicode.GetString(message, position, chunk))
                    position += chunk
                Loop
            Case &H26, &H68
                Dim length = message(position + 2)
                position += 3 + length
                If length = 0 Then Return DBNull.Value
                If type = &H68 Then Return message(position - 1) <> 0
                If length = 8 Then Return BitConverter.ToInt64(message, position - 8)
                Return BitConverter.ToInt32(message, position - 4)
            Case Else
                ' Other parameter types, such as datetime or decimal, are not read here, though
                ' SQL Server accepts them.
                Throw New NotSupportedException("TDS type " & type)
        End Select
    End Function

    ''' <summary>Runs a statement on SQLite and writes its columns and rows, or its row count, or its error.</summary>
    Private Sub Execute(database As SqliteConnection, sql As String, parameters As List(Of SqliteParameter), reply As BinaryWriter, isRpc As Boolean)
        Dim doneToken As Byte = If(isRpc, CByte(&HFF), CByte(&HFD))
        Dim more = If(isRpc, 1, 0)
        Try
            Using command = database.CreateCommand()
                command.CommandText = sql
                command.Parameters.AddRange(parameters.ToArray())
                Using reader = command.ExecuteReader()
                    Dim rows As Long = reader.RecordsAffected
                    If reader.FieldCount > 0 Then
                        rows = 0
                        WriteColumns(reply, reader)
                        While reader.Read()
                            WriteRow(reply, reader)
                            rows += 1
                        End While
                    End If
                    WriteDone(reply, doneToken, &H10 Or more, rows)
                End Using
            End Using
        Catch ex As Exception
            Dim text = ex.Message
            reply.Write(CByte(&HAA))
            reply.Write(CUShort(4 + 1 + 1 + 2 + text.Length * 2 + 1 + 1 + 4))
            ' Every failure is reported as error 50000 with state 1 and class 16 and SQLite's
            ' message, not under SQL Server's own error number.
            reply.Write(50000)
            reply.Write({CByte(1), CByte(16)})
            reply.Write(CUShort(text.Length))
            reply.Write(Encoding.Unicode.GetBytes(text))
            reply.Write({CByte(0), CByte(0)})
            reply.Write(1)
            WriteDone(reply, doneToken, 2 Or more, 0)
        End Try
        If isRpc Then
            reply.Write(CByte(&H79))
            reply.Write(0)
            WriteDone(reply, &HFE, 0, 0)
        End If
    End Sub

    ''' <summary>The TYPE_INFO of a fixed-length column (bit, int, bigint or float) after its declared type; Nothing for nvarchar.</summary>
    Private Function FixedTypeInfo(code As TypeCode) As Byte()
        Select Case code
            Case TypeCode.Boolean : Return {&H68, 1}
            Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32 : Return {&H26, 4}
            Case TypeCode.Int64 : Return {&H26, 8}
            Case TypeCode.Single, TypeCode.Double, TypeCode.Decimal : Return {&H6D, 8}
            Case Else : Return Nothing
        End Select
    End Function

    ''' <summary>COLMETADATA: each column as bit, int, bigint, float or nvarchar after its declared type.</summary>
    Private Sub WriteColumns(reply As BinaryWriter, reader As SqliteDataReader)
        reply.Write(CByte(&H81))
        reply.Write(CUShort(reader.FieldCount))
        For column = 0 To reader.FieldCount - 1
            reply.Write(0)
            reply.Write(CUShort(1))
            Dim fixedType = FixedTypeInfo(Type.GetTypeCode(reader.GetFieldType(column)))
            If fixedType IsNot Nothing Then
                reply.Write(fixedType)
            Else
                reply.Write(CByte(&HE7))
                ' Any column that is not a number or a boolean is described as nvarchar(8000) with
                ' this collation, whatever its declared type, where SQL Server describes each
                ' column by its declared type.
                reply.Write(CUShort(8000))
                reply.Write(Collation)
            End If
            WriteText(reply, reader.GetName(column))
        Next
    End Sub

    ''' <summary>ROW: each value after its length, a null as a zero length (0xFFFF for nvarchar).</summary>
    Private Sub WriteRow(reply As BinaryWriter, reader As SqliteDataReader)
        reply.Write(CByte(&HD1))
        For column = 0 To reader.FieldCount - 1
            Dim value = reader.GetValue(column)
            Dim code = Type.GetTypeCode(reader.GetFieldType(column))
            Dim fixedType = FixedTypeInfo(code)
            If fixedType Is Nothing Then
                If value Is DBNull.Value Then
                    reply.Write(UShort.MaxValue)
                Else
                    Dim bytes = Encoding.Unicode.GetBytes(Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
                    reply.Write(CUShort(bytes.Length))
                    reply.Write(bytes)
                End If
            ElseIf value Is DBNull.Value Then
                reply.Write(CByte(0))
            Else
                reply.Write(fixedType(1))
                Select Case code
                    Case TypeCode.Boolean : reply.Write(If(Convert.ToBoolean(value), CByte(1), CByte(0)))
                    Case TypeCode.Int64 : reply.Write(Convert.ToInt64(value))
                    Case TypeCode.Single, TypeCode.Double, TypeCode.Decimal : reply.Write(Convert.ToDouble(value))
                    Case Else : reply.Write(Convert.ToInt32(value))
                End Select
            End If
        Next
    End Sub

End Module
