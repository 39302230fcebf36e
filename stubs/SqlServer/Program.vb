' Stand-in for SQL Server and its Windows sign-in, so that the program runs where neither can be had.
' It listens on 127.0.0.1:1433, speaks as much TDS 7.4 as the program's SqlClient uses, accepts the
' NTLM sign-in without checking it, and hands each statement with its parameters to a SQLite file
' that it builds from the schema script when the file is missing.
' Usage: SqlServer <schema script> <SQLite file>
Module Program
    Private dbFile As String

    Sub Main(args As String())
        dbFile = args(1)
        If Not File.Exists(dbFile) Then
            Using db = Open(), cmd = db.CreateCommand()
                ' SQLite has no identity: an integer primary key numbers its rows itself.
                cmd.CommandText = Regex.Replace(File.ReadAllText(args(0)), "\bint\s+identity\s*\([^)]*\)", "integer", RegexOptions.IgnoreCase)
                cmd.ExecuteNonQuery()
            End Using
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, 1433)
        listener.Start()
        Do
            Dim client = listener.AcceptTcpClient()
            Call New Threading.Thread(Sub() Serve(client)) With {.IsBackground = True}.Start()
        Loop
    End Sub

    Function Open() As SqliteConnection
        Dim db As New SqliteConnection("Data Source=" & dbFile)
        db.Open()
        Return db
    End Function

    ''' <summary>Answers one client's messages until it goes away.</summary>
    Sub Serve(client As TcpClient)
        Using db = Open(), stream = client.GetStream()
            Try
                Do
                    Dim type As Byte
                    Dim message = Receive(stream, type)
                    Select Case type
                        Case &H12 : Send(stream, Prelogin())
                        Case &H10 : Send(stream, Challenge(message))
                        ' Every LOGIN7 gets this acknowledgement with db1 as its database,
                        ' whatever database it asks for, unlike SQL Server, which uses the
                        ' requested one.
                        Case &H11 : Send(stream, LoginAck())
                        ' Any other message type, such as an attention or a transaction request,
                        ' gets no answer here, where SQL Server would reply to it.
                        Case &H1, &H3 : Send(stream, Query(db, message, type = &H3))
                    End Select
                Loop
            Catch ex As IOException
            End Try
        End Using
    End Sub

    ''' <summary>Reads the packets of one message; the last has status bit 1.</summary>
    Function Receive(stream As Stream, ByRef type As Byte) As Byte()
        Dim body As New MemoryStream
        Dim header(7) As Byte
        Do
            stream.ReadExactly(header)
            type = header(0)
            Dim data((header(2) * 256 + header(3)) - 9) As Byte
            stream.ReadExactly(data)
            body.Write(data)
        Loop Until (header(1) And 1) = 1
        Return body.ToArray()
    End Function

    ''' <summary>Sends a tabular result in packets of 4096 bytes at most.</summary>
    Sub Send(stream As Stream, data As Byte())
        Dim offset = 0
        Do
            Dim n = Math.Min(4096 - 8, data.Length - offset)
            Dim size = n + 8
            stream.Write(New Byte() {4, If(offset + n = data.Length, 1, 0), size >> 8, size And 255, 0, 0, 1, 0})
            stream.Write(data, offset, n)
            offset += n
        Loop Until offset = data.Length
    End Sub

    Function Build(write As Action(Of BinaryWriter)) As Byte()
        Dim buffer As New MemoryStream
        write(New BinaryWriter(buffer, Encoding.Unicode))
        Return buffer.ToArray()
    End Function

    ''' <summary>A token whose content follows its UInt16 length.</summary>
    Function Token(type As Byte, content As Byte()) As Byte()
        Return Build(Sub(w)
                         w.Write(type) : w.Write(CUShort(content.Length)) : w.Write(content)
                     End Sub)
    End Function

    ''' <summary>B_VARCHAR: a length in characters, then UTF-16.</summary>
    Function BVar(text As String) As Byte()
        Return New Byte() {text.Length}.Concat(Encoding.Unicode.GetBytes(text)).ToArray()
    End Function

    Function Done(status As Integer, count As Long) As Byte()
        Return Build(Sub(w)
                         w.Write(CByte(&HFD)) : w.Write(CUShort(status)) : w.Write(CUShort(0)) : w.Write(count)
                     End Sub)
    End Function

    Function Prelogin() As Byte()
        ' VERSION, ENCRYPTION (2: not supported, so all goes in clear), INSTOPT, MARS, end; then their data.
        Return New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF, 15, 0, 7, &HD0, 0, 0, 2, 0, 0}
    End Function

    ''' <summary>Answers the NTLM NEGOTIATE inside LOGIN7's SPNEGO blob with a CHALLENGE.</summary>
    Function Challenge(login As Byte()) As Byte()
        Dim blob = login.Skip(BitConverter.ToUInt16(login, 78)).Take(BitConverter.ToUInt16(login, 80)).ToArray()
        Dim negotiate = Encoding.Latin1.GetString(blob).IndexOf("NTLMSSP")
        Dim flags = (BitConverter.ToUInt32(blob, negotiate + 12) And &HE28A8235UI) Or &H810000UI
        Dim name = Encoding.Unicode.GetBytes("STANDIN")
        Dim info = Build(Sub(w)
                             For Each pair In {(2, name), (1, name), (7, BitConverter.GetBytes(DateTime.UtcNow.ToFileTimeUtc())), (0, New Byte() {})}
                                 w.Write(CUShort(pair.Item1)) : w.Write(CUShort(pair.Item2.Length)) : w.Write(pair.Item2)
                             Next
                         End Sub)
        Dim ntlm = Build(Sub(w)
                             w.Write(Encoding.ASCII.GetBytes("NTLMSSP" & vbNullChar)) : w.Write(2)
                             w.Write(CUShort(name.Length)) : w.Write(CUShort(name.Length)) : w.Write(56)
                             w.Write(flags) : w.Write(Security.Cryptography.RandomNumberGenerator.GetBytes(8)) : w.Write(0L)
                             w.Write(CUShort(info.Length)) : w.Write(CUShort(info.Length)) : w.Write(56 + name.Length)
                             w.Write(New Byte() {6, 1, 0, 0, 0, 0, 0, 15}) : w.Write(name) : w.Write(info)
                         End Sub)
        ' NegTokenResp: accept-incomplete, the NTLMSSP mechanism, the CHALLENGE.
        Dim fields = Der(&HA0, New Byte() {&HA, 1, 1}).Concat(Der(&HA1, New Byte() {6, 10, &H2B, 6, 1, 4, 1, &H82, &H37, 2, 2, 10})).Concat(Der(&HA2, Der(4, ntlm)))
        Return Token(&HED, Der(&HA1, Der(&H30, fields.ToArray())))
    End Function

    Function Der(tag As Byte, content As Byte()) As Byte()
        Dim n = content.Length
        Dim length = If(n < 128, New Byte() {n}, If(n < 256, New Byte() {&H81, n}, New Byte() {&H82, n >> 8, n And 255}))
        Return New Byte() {tag}.Concat(length).Concat(content).ToArray()
    End Function

    Function LoginAck() As Byte()
        Return Build(Sub(w)
                         w.Write(Token(&HAD, New Byte() {1, &H74, 0, 0, 4}.Concat(BVar("stand-in")).Concat(New Byte() {15, 0, 7, &HD0}).ToArray()))
                         w.Write(Token(&HE3, New Byte() {1}.Concat(BVar("db1")).Concat(BVar("master")).ToArray()))
                         w.Write(Token(&HE3, New Byte() {4}.Concat(BVar("4096")).Concat(BVar("4096")).ToArray()))
                         w.Write(Token(&HE3, New Byte() {7, 5, 9, 4, &HD0, 0, &H34, 0}))
                         w.Write(Done(0, 0))
                     End Sub)
    End Function

    ''' <summary>Runs a SQL batch, or an sp_executesql call whose values after @stmt and @params become parameters.</summary>
    Function Query(db As SqliteConnection, message As Byte(), rpc As Boolean) As Byte()
        Try
            Using cmd = db.CreateCommand()
                Dim skip = BitConverter.ToInt32(message, 0)
                If Not rpc Then
                    cmd.CommandText = Encoding.Unicode.GetString(message, skip, message.Length - skip)
                Else
                    ' The procedure ID and option flags are skipped unread, so any RPC is run as
                    ' sp_executesql, where SQL Server would run the procedure it names; the
                    ' @params declarations at position 1 are ignored and SQLite binds the values
                    ' by name.
                    Dim r As New BinaryReader(New MemoryStream(message, skip + 6, message.Length - skip - 6))
                    Dim position = 0
                    While r.BaseStream.Position < r.BaseStream.Length
                        Dim name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
                        r.ReadByte()
                        Dim value = ReadValue(r)
                        If position = 0 Then cmd.CommandText = value
                        If position > 1 Then cmd.Parameters.AddWithValue(name, If(value, DBNull.Value))
                        position += 1
                    End While
                End If
                ' T-SQL has no true or false, so SQL Server reads either as a column name; SQLite would not.
                Dim literal = Regex.Match(cmd.CommandText, "\b(true|false)\b", RegexOptions.IgnoreCase)
                ' SQL Server reports this as error 207; here it goes out like every failure, as
                ' error 50000, state 1, class 16, and SQLite failures keep SQLite's own message
                ' text.
                If literal.Success Then Throw New Exception("Invalid column name '" & literal.Value & "'.")
                Return Execute(cmd)
            End Using
        Catch ex As Exception
            Dim text = Encoding.Unicode.GetBytes(ex.Message)
            Return Token(&HAA, Build(Sub(w)
                                         w.Write(50000) : w.Write(CByte(1)) : w.Write(CByte(16))
                                         w.Write(CUShort(ex.Message.Length)) : w.Write(text)
                                         w.Write(BVar("stand-in")) : w.Write(CByte(0)) : w.Write(0)
                                     End Sub)).Concat(Done(2, 0)).ToArray()
        End Try
    End Function

    ''' <summary>One parameter value: NVARCHAR (plain or PLP chunks), BITN or INTN.</summary>
    Function ReadValue(r As BinaryReader) As Object
        Dim type = r.ReadByte()
        If type = &HE7 Then
            Dim max = r.ReadUInt16()
            r.ReadBytes(5)
            If max < &HFFFF Then
                Dim length = r.ReadUInt16()
                Return If(length = &HFFFF, Nothing, Encoding.Unicode.GetString(r.ReadBytes(length)))
            End If
            If r.ReadUInt64() = ULong.MaxValue Then Return Nothing
            Dim data As New MemoryStream
            Dim chunk = r.ReadInt32()
            While chunk > 0
                data.Write(r.ReadBytes(chunk))
                chunk = r.ReadInt32()
            End While
            Return Encoding.Unicode.GetString(data.ToArray())
        End If
        ' Other parameter types, such as datetime or decimal, are refused with an error, where SQL
        ' Server accepts them.
        If type <> &H68 AndAlso type <> &H26 Then Throw New NotSupportedException("parameter type " & type)
        r.ReadByte()
        Dim bytes = r.ReadBytes(r.ReadByte())
        If bytes.Length = 0 Then Return Nothing
        If type = &H68 Then Return bytes(0) <> 0
        Return If(bytes.Length = 8, BitConverter.ToInt64(bytes, 0), CLng(BitConverter.ToInt32(bytes, 0)))
    End Function

    ''' <summary>Rows as COLMETADATA and ROW tokens, typed by the columns' declared types, then DONE with the count.</summary>
    Function Execute(cmd As SqliteCommand) As Byte()
        Using reader = cmd.ExecuteReader()
            If reader.FieldCount = 0 Then Return Done(&H10, reader.RecordsAffected)
            ' Result columns go out only as bit, 4-byte int or nvarchar(4000), chosen from the
            ' declared type name, whereas SQL Server sends each column's own type, such as
            ' datetime.
            Dim kinds = Enumerable.Range(0, reader.FieldCount).Select(Function(i) reader.GetDataTypeName(i).ToLower()).
                Select(Function(t) If(t.Contains("bit"), &H68, If(t.Contains("int"), &H26, &HE7))).ToArray()
            Return Build(Sub(w)
                             w.Write(CByte(&H81)) : w.Write(CUShort(kinds.Length))
                             For i = 0 To kinds.Length - 1
                                 w.Write(0) : w.Write(CUShort(1)) : w.Write(CByte(kinds(i)))
                                 Select Case kinds(i)
                                     Case &H68 : w.Write(CByte(1))
                                     Case &H26 : w.Write(CByte(4))
                                     Case Else : w.Write(CUShort(8000)) : w.Write(New Byte() {9, 4, &HD0, 0, &H34})
                                 End Select
                                 w.Write(BVar(reader.GetName(i)))
                             Next
                             Dim count = 0L
                             While reader.Read()
                                 w.Write(CByte(&HD1))
                                 For i = 0 To kinds.Length - 1
                                     If reader.IsDBNull(i) Then
                                         If kinds(i) = &HE7 Then w.Write(CUShort(&HFFFF)) Else w.Write(CByte(0))
                                     ElseIf kinds(i) = &H68 Then
                                         w.Write(New Byte() {1, If(reader.GetInt64(i) <> 0, 1, 0)})
                                     ElseIf kinds(i) = &H26 Then
                                         w.Write(CByte(4)) : w.Write(reader.GetInt32(i))
                                     Else
                                         Dim text = Encoding.Unicode.GetBytes(reader.GetString(i))
                                         w.Write(CUShort(text.Length)) : w.Write(text)
                                     End If
                                 Next
                                 count += 1
                             End While
                             w.Write(Done(&H10, count))
                         End Sub)
        End Using
    End Function
End Module
