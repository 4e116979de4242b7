' STAND-IN for Microsoft SQL Server Express (instance SQLEXPRESS) and its sqlcmd tool, which this
' machine does not have. It is not SQL Server: it answers the SQL Browser query for its instance
' on UDP 127.0.0.1:1434, speaks the part of TDS that System.Data.SqlClient uses on a TCP port of
' 127.0.0.1 (PRELOGIN without encryption, LOGIN7, SQL batches, RPC sp_executesql with nvarchar
' and int parameters) and runs the SQL it receives on one SQLite file per database.
'   mono SqlExpress.exe                        serve until stopped
'   mono SqlExpress.exe -d NAME -i FILE.sql    run a script on database NAME, creating it
' The data folder is the SQLEXPRESS_DATA environment variable, else "data" beside this program.
Imports Mono.Data.Sqlite

''' <summary>
''' Imitates a SQL Server Express instance whose databases are SQLite files in the data folder. With
''' -i it runs one script on the -d database and exits; otherwise it serves TDS on a free loopback
''' TCP port, which a background thread announces to SQL Browser queries, with one thread per
''' connection. A session keeps only the database chosen at login, and each batch or sp_executesql
''' call reopens that file and returns SQLite's results as TDS tokens.
''' </summary>
Module Server
    Const Instance As String = "SQLEXPRESS"
    ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Function DataFolder() As String
        Dim folder = Environment.GetEnvironmentVariable("SQLEXPRESS_DATA")
        If String.IsNullOrEmpty(folder) Then folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
        Return folder
    End Function

    Function DatabaseFile(name As String) As String
        Return Path.Combine(DataFolder(), name.ToLowerInvariant() & ".sqlite")
    End Function

    Function Main(args As String()) As Integer
        Dim database = "", script = ""
        ' Only -d and -i are read; other sqlcmd options such as -S, -U and -P are passed over
        ' without effect, unlike sqlcmd.
        For i = 0 To args.Length - 2
            If args(i) = "-d" Then database = args(i + 1)
            If args(i) = "-i" Then script = args(i + 1)
        Next
        If script <> "" Then
            Try
                Directory.CreateDirectory(DataFolder())
                Using conn As New SqliteConnection("Data Source=" & DatabaseFile(database))
                    conn.Open()
                    ' The whole script goes to SQLite as one command, with no splitting on GO
                    ' lines as sqlcmd does.
                    Using cmd As New SqliteCommand(File.ReadAllText(script), conn)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
            Catch ex As Exception
                Console.Error.WriteLine("sqlcmd: " & ex.Message)
                Return 1
            End Try
            Console.WriteLine("sqlcmd: ran " & script & " on " & database)
            Return 0
        End If

        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        Dim browser As New Threading.Thread(Sub() AnswerBrowser(port))
        browser.IsBackground = True
        browser.Start()
        Console.WriteLine("SQL Server stand-in: instance " & Instance & " on tcp port " & port & ", data in " & DataFolder())
        Do
            Dim client = listener.AcceptTcpClient()
            Dim session As New Threading.Thread(Sub() Serve(client))
            session.IsBackground = True
            session.Start()
        Loop
    End Function

    ' SQL Browser: 0x04 + instance name in, 0x05 + length +
    ' "ServerName;...;InstanceName;...;tcp;PORT;;" out.
    Sub AnswerBrowser(port As Integer)
        Dim udp As New UdpClient(New IPEndPoint(IPAddress.Loopback, 1434))
        Dim answer = Encoding.ASCII.GetBytes("ServerName;" & Environment.MachineName & ";InstanceName;" & Instance &
                                             ";IsClustered;No;Version;15.0.2000.5;tcp;" & port & ";;")
        Do
            Dim from As New IPEndPoint(IPAddress.Any, 0)
            Dim request = udp.Receive(from)
            Dim asked = Encoding.ASCII.GetString(request, 1, Math.Max(0, request.Length - 1)).TrimEnd(Chr(0))
            If request(0) = 4 AndAlso asked.Equals(Instance, StringComparison.OrdinalIgnoreCase) Then
                Dim reply As New List(Of Byte) From {5, CByte(answer.Length And &HFF), CByte(answer.Length >> 8)}
                reply.AddRange(answer)
                udp.Send(reply.ToArray(), reply.Count, from)
            End If
        Loop
    End Sub

    Sub Serve(client As TcpClient)
        Dim database As String = Nothing
        Try
            Using client
                Dim stream = client.GetStream()
                Do
                    Dim type As Byte
                    Dim message = ReadMessage(stream, type)
                    If message Is Nothing Then Exit Do
                    Dim reply As New List(Of Byte)
                    Select Case type
                        Case &H12 ' PRELOGIN: version, encryption not supported, instance ok, no MARS
                            ' This reply is the same whatever the client's PRELOGIN asked, where
                            ' SQL Server answers the options and versions actually offered.
                            reply.AddRange({0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                                            15, 0, 7, &HD0, 0, 0, 2, 0, 0})
                        Case &H10 ' LOGIN7
                            ' Only the database name is read from LOGIN7; user name and password
                            ' are never checked, so any login to an existing database file
                            ' succeeds, unlike SQL Server.
                            Dim name = UnicodeAt(message, BitConverter.ToUInt16(message, 68), BitConverter.ToUInt16(message, 70))
                            If name = "" Then name = "master"
                            If File.Exists(DatabaseFile(name)) Then
                                database = name
                                LoginAck(reply, name)
                            Else
                                AddError(reply, 4060, 11, "Cannot open database """ & name & """ requested by the login. The login failed.")
                                AddDone(reply, &HFD, 2, 0)
                            End If
                        Case &H1 ' SQL batch
                            Dim sql = Encoding.Unicode.GetString(message, SkipHeaders(message), message.Length - SkipHeaders(message))
                            Run(reply, database, sql, New Dictionary(Of String, Object), False)
                        Case &H3 ' RPC
                            Dim sql As String = Nothing
                            Dim parameters = ReadRpc(message, sql)
                            Run(reply, database, sql, parameters, True)
                        Case Else
                            Exit Do
                    End Select
                    WriteMessage(stream, reply)
                    If database Is Nothing AndAlso type = &H10 Then Exit Do
                Loop
            End Using
        Catch ex As Exception
            Console.WriteLine("session ended: " & ex.Message)
        End Try
    End Sub

    ' Runs the SQL on the session's database and adds its results: COLMETADATA and ROWs for each
    ' result set, DONE (DONEINPROC/DONEPROC for RPC) with row counts, or ERROR for a failing one.
    Sub Run(reply As List(Of Byte), database As String, sql As String, parameters As Dictionary(Of String, Object), rpc As Boolean)
        Console.WriteLine(database & "> " & sql)
        Dim inner As Byte = If(rpc, &HFF, &HFD)
        Dim affected = -1
        Try
            ' Each call opens a fresh SQLite connection, so no transaction or temporary table
            ' lasts from one batch to the next as in a SQL Server session.
            Using conn As New SqliteConnection("Data Source=" & DatabaseFile(database) & ";FailIfMissing=True")
                conn.Open()
                Using cmd As New SqliteCommand(sql, conn)
                    For Each p In parameters
                        cmd.Parameters.Add(New SqliteParameter(p.Key, p.Value))
                    Next
                    Using reader = cmd.ExecuteReader()
                        Do
                            If reader.FieldCount > 0 Then AddResultSet(reply, reader, inner)
                        Loop While reader.NextResult()
                        affected = reader.RecordsAffected
                    End Using
                End Using
            End Using
            If rpc Then
                If affected >= 0 Then AddDone(reply, inner, &H11, affected)
                reply.AddRange({&H79, 0, 0, 0, 0})
                AddDone(reply, &HFE, 0, 0)
            Else
                AddDone(reply, &HFD, If(affected >= 0, &H10, 0), Math.Max(affected, 0))
            End If
        Catch ex As Exception
            Console.WriteLine("error: " & ex.Message)
            ' Every failure is sent as error 208 at severity 16, whatever its cause; SQL Server
            ' gives each kind of error its own number.
            AddError(reply, 208, 16, ex.Message)
            AddDone(reply, If(rpc, &HFE, &HFD), 2, 0)
        End Try
    End Sub

    Sub AddResultSet(reply As List(Of Byte), reader As SqliteDataReader, inner As Byte)
        Dim count = reader.FieldCount
        Dim types(count - 1) As String
        Dim scales(count - 1) As Integer
        reply.AddRange({&H81, CByte(count), 0})
        For i = 0 To count - 1
            Dim declared = If(reader.GetDataTypeName(i), "").ToLowerInvariant()
            reply.AddRange({0, 0, 0, 0, 1, 0})
            ' Columns go out only as nvarchar, int, datetime or decimal(38, scale), picked from
            ' the SQLite declared type, so a bigint column is sent as int and a bit or float
            ' column as decimal, unlike SQL Server.
            If declared.Contains("char") OrElse declared.Contains("text") OrElse declared = "" Then
                types(i) = "nvarchar"
                reply.AddRange({&HE7, &H40, &H1F})
                reply.AddRange(Collation)
            ElseIf declared.Contains("int") Then
                types(i) = "int"
                reply.AddRange({&H26, 4})
            ElseIf declared.Contains("date") Then
                types(i) = "datetime"
                reply.AddRange({&H6F, 8})
            Else
                types(i) = "decimal"
                Dim size = declared.Split("(,)".ToCharArray())
                scales(i) = If(size.Length > 2, CInt(size(2)), 0)
                reply.AddRange({&H6A, 17, 38, CByte(scales(i))})
            End If
            AddBVarchar(reply, reader.GetName(i))
        Next
        Dim rows = 0
        While reader.Read()
            rows += 1
            reply.Add(&HD1)
            For i = 0 To count - 1
                Dim value = reader.GetValue(i)
                If TypeOf value Is DBNull Then
                    If types(i) = "nvarchar" Then reply.AddRange({&HFF, &HFF}) Else reply.Add(0)
                    Continue For
                End If
                Select Case types(i)
                    Case "nvarchar"
                        Dim text = Encoding.Unicode.GetBytes(Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
                        reply.AddRange(BitConverter.GetBytes(CUShort(text.Length)))
                        reply.AddRange(text)
                    Case "int"
                        reply.Add(4)
                        reply.AddRange(BitConverter.GetBytes(Convert.ToInt32(value)))
                    Case "datetime"
                        Dim d = Convert.ToDateTime(value, Globalization.CultureInfo.InvariantCulture)
                        reply.Add(8)
                        reply.AddRange(BitConverter.GetBytes(CInt((d.Date - New Date(1900, 1, 1)).TotalDays)))
                        reply.AddRange(BitConverter.GetBytes(CInt(d.TimeOfDay.TotalMilliseconds * 0.3)))
                    Case Else
                        Dim number = Convert.ToDecimal(value, Globalization.CultureInfo.InvariantCulture)
                        Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(number) * CDec(10 ^ scales(i))))
                        reply.AddRange({17, If(number < 0, 0, 1)})
                        For Each part In {bits(0), bits(1), bits(2), 0}
                            reply.AddRange(BitConverter.GetBytes(part))
                        Next
                End Select
            Next
        End While
        AddDone(reply, inner, &H11, rows)
    End Sub

    ' RPC: sp_executesql (by id 10 or by name) with the statement, its declarations and the
    ' parameters; each parameter is nvarchar (short or PLP) or int.
    Function ReadRpc(message As Byte(), ByRef sql As String) As Dictionary(Of String, Object)
        Dim parameters As New Dictionary(Of String, Object)
        Dim pos = SkipHeaders(message)
        Dim nameLength = BitConverter.ToUInt16(message, pos)
        pos += If(nameLength = &HFFFF, 4, 2 + nameLength * 2)
        pos += 2
        Dim index = 0
        While pos < message.Length
            Dim name = UnicodeAt(message, pos + 1, message(pos))
            pos += 1 + message(pos) * 2 + 1
            Dim type = message(pos)
            Dim value As Object = DBNull.Value
            Select Case type
                Case &HE7
                    Dim maxLength = BitConverter.ToUInt16(message, pos + 1)
                    pos += 8
                    If maxLength = &HFFFF Then
                        Dim total = BitConverter.ToUInt64(message, pos)
                        pos += 8
                        If total <> &HFFFFFFFFFFFFFFFFUL Then
                            Dim text As New List(Of Byte)
                            Do
                                Dim chunk = BitConverter.ToInt32(message, pos)
                                pos += 4
                                If chunk = 0 Then Exit Do
                                text.AddRange(message.Skip(pos).Take(chunk))
                                pos += chunk
                            Loop
                            value = Encoding.Unicode.GetString(text.ToArray())
                        End If
                    Else
                        Dim length = BitConverter.ToUInt16(message, pos)
                        pos += 2
                        If length <> &HFFFF Then
                            value = Encoding.Unicode.GetString(message, pos, length)
                            pos += length
                        End If
                    End If
                Case &H26
                    Dim length = message(pos + 2)
                    pos += 3
                    If length = 4 Then value = BitConverter.ToInt32(message, pos)
                    pos += length
                Case Else
                    Throw New IOException("parameter type " & type & " is not served")
            End Select
            If index = 0 Then sql = CStr(value)
            If index > 1 Then parameters(name) = value
            index += 1
        End While
        Return parameters
    End Function

    Sub LoginAck(reply As List(Of Byte), database As String)
        AddEnvChange(reply, 1, database, "master")
        Dim collationChange As New List(Of Byte) From {7, 5}
        collationChange.AddRange(Collation)
        collationChange.Add(0)
        reply.Add(&HE3)
        reply.AddRange(BitConverter.GetBytes(CUShort(collationChange.Count)))
        reply.AddRange(collationChange)
        AddEnvChange(reply, 4, "4096", "4096")
        Dim ack As New List(Of Byte) From {1, &H74, 0, 0, 4}
        AddBVarchar(ack, "Microsoft SQL Server")
        ack.AddRange({15, 0, 7, &HD0})
        reply.Add(&HAD)
        reply.AddRange(BitConverter.GetBytes(CUShort(ack.Count)))
        reply.AddRange(ack)
        AddDone(reply, &HFD, 0, 0)
    End Sub

    Sub AddEnvChange(reply As List(Of Byte), type As Byte, newValue As String, oldValue As String)
        Dim change As New List(Of Byte) From {type}
        AddBVarchar(change, newValue)
        AddBVarchar(change, oldValue)
        reply.Add(&HE3)
        reply.AddRange(BitConverter.GetBytes(CUShort(change.Count)))
        reply.AddRange(change)
    End Sub

    Sub AddError(reply As List(Of Byte), number As Integer, severity As Byte, text As String)
        Dim body As New List(Of Byte)
        body.AddRange(BitConverter.GetBytes(number))
        body.AddRange({1, severity})
        body.AddRange(BitConverter.GetBytes(CUShort(text.Length)))
        body.AddRange(Encoding.Unicode.GetBytes(text))
        AddBVarchar(body, Instance)
        AddBVarchar(body, "")
        body.AddRange(BitConverter.GetBytes(1))
        reply.Add(&HAA)
        reply.AddRange(BitConverter.GetBytes(CUShort(body.Count)))
        reply.AddRange(body)
    End Sub

    Sub AddDone(reply As List(Of Byte), token As Byte, status As Integer, count As Long)
        reply.Add(token)
        reply.AddRange(BitConverter.GetBytes(CUShort(status)))
        reply.AddRange({&HC1, 0})
        reply.AddRange(BitConverter.GetBytes(count))
    End Sub

    Sub AddBVarchar(reply As List(Of Byte), text As String)
        reply.Add(CByte(text.Length))
        reply.AddRange(Encoding.Unicode.GetBytes(text))
    End Sub

    Function UnicodeAt(message As Byte(), offset As Integer, characters As Integer) As String
        Return Encoding.Unicode.GetString(message, offset, characters * 2)
    End Function

    ' TDS 7.2 and later put ALL_HEADERS, led by its total length, before a batch or RPC.
    Function SkipHeaders(message As Byte()) As Integer
        Return BitConverter.ToInt32(message, 0)
    End Function

    ' A message is one or more packets: type, status (bit 0 ends the message), big-endian length
    ' including the 8-byte header, SPID, packet id, window.
    Function ReadMessage(stream As Stream, ByRef type As Byte) As Byte()
        Dim message As New List(Of Byte)
        Dim header(7) As Byte
        Do
            If Not ReadFully(stream, header) Then Return Nothing
            type = header(0)
            Dim body(header(2) * 256 + header(3) - 9) As Byte
            If Not ReadFully(stream, body) Then Return Nothing
            message.AddRange(body)
        Loop Until (header(1) And 1) = 1
        Return message.ToArray()
    End Function

    Function ReadFully(stream As Stream, buffer As Byte()) As Boolean
        Dim done = 0
        While done < buffer.Length
            Dim n = stream.Read(buffer, done, buffer.Length - done)
            If n = 0 Then Return False
            done += n
        End While
        Return True
    End Function

    Sub WriteMessage(stream As Stream, reply As List(Of Byte))
        Dim data = reply.ToArray()
        Dim offset = 0, packet As Byte = 1
        Do
            Dim size = Math.Min(4096 - 8, data.Length - offset)
            Dim last = offset + size >= data.Length
            Dim header As Byte() = {4, If(last, 1, 0), CByte((size + 8) >> 8), CByte((size + 8) And &HFF), 0, 51, packet, 0}
            stream.Write(header, 0, 8)
            stream.Write(data, offset, size)
            offset += size
            packet = CByte((packet + 1) Mod 256)
            If last Then Exit Do
        Loop
    End Sub
End Module
