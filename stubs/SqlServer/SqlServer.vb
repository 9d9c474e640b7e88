''' <summary>
''' A stand-in for SQL Server, for running and testing PelveNia where no SQL Server can be had.
''' It keeps the data in a SQLite file and speaks just enough TDS 7.4 for what SqlClient sends:
''' prelogin, login, a SQL batch and sp_executesql with nvarchar parameters (not nvarchar(max)).
''' Usage: SqlServer.exe port file.sql ...  (the .sql files run in order at start)
''' </summary>
Public Module SqlServer

    Private database As String

    Public Sub Main(args As String())
        Start(CInt(args(0)), args.Skip(1).ToArray())
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Creates a new SQLite file, runs the .sql files on it, then serves the port on 127.0.0.1.</summary>
    Public Sub Start(port As Integer, sqlFiles As String())
        database = "Data Source=" & Path.GetTempFileName()
        Using conn As New SqliteConnection(database)
            conn.Open()
            For Each sqlFile In sqlFiles
                Using cmd As New SqliteCommand(File.ReadAllText(sqlFile), conn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim accept As New Thread(Sub()
                                     Do
                                         Dim client = listener.AcceptTcpClient()
                                         ' Pooled connections stay open between calls: one thread a socket.
                                         Dim worker As New Thread(Sub() Serve(client))
                                         worker.IsBackground = True
                                         worker.Start()
                                     Loop
                                 End Sub)
        accept.IsBackground = True
        accept.Start()
    End Sub

    Private Sub Serve(client As TcpClient)
        Using client
            Try
                Dim stream = client.GetStream()
                Dim type As Byte
                Dim message = ReadMessage(stream, type)
                Do While message IsNot Nothing
                    Dim reply As New MemoryStream()
                    Dim w As New BinaryWriter(reply)
                    Select Case type
                        Case &H12 'PRELOGIN: encryption not supported
                            w.Write(New Byte() {1, 0, 6, 0, 1, &HFF, 2})
                        Case &H10 'LOGIN7: collation, LOGINACK, DONE
                            w.Write(New Byte() {&HE3, 8, 0, 7, 5, 9, 4, &HD0, 0, &H34, 0})
                            w.Write(CByte(&HAD))
                            w.Write(CUShort(1 + 4 + 1 + 2 * "SqlServer".Length + 4))
                            w.Write(New Byte() {1, &H74, 0, 0, 4})
                            WriteText(w, "SqlServer", 1)
                            w.Write(New Byte() {1, 0, 0, 0})
                            WriteDone(w, 0, 0)
                        Case &H1, &H3 'SQL batch, RPC
                            Execute(message, type, reply, w)
                    End Select
                    Send(stream, reply.ToArray())
                    message = ReadMessage(stream, type)
                Loop
            Catch ex As IOException 'the client has gone
            End Try
        End Using
    End Sub

    ''' <summary>Runs a SQL batch or an sp_executesql call and writes its rows, or its error, as TDS tokens.</summary>
    Private Sub Execute(message As Byte(), type As Byte, reply As MemoryStream, w As BinaryWriter)
        Dim r As New BinaryReader(New MemoryStream(message))
        r.BaseStream.Position = r.ReadUInt32() 'ALL_HEADERS
        Try
            Using conn As New SqliteConnection(database), cmd As New SqliteCommand("", conn)
                If type = &H1 Then
                    cmd.CommandText = Encoding.Unicode.GetString(r.ReadBytes(message.Length))
                Else
                    r.ReadBytes(6) 'FFFF, ProcID 10 (sp_executesql), option flags
                    Dim index = 0
                    Do While r.BaseStream.Position < message.Length
                        Dim name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
                        r.ReadBytes(9) 'status, type NVARCHAR, max length, collation
                        Dim value As String = Nothing
                        Dim length = r.ReadUInt16()
                        If length <> &HFFFF Then value = Encoding.Unicode.GetString(r.ReadBytes(length))
                        'The statement, then its declarations, then the named values.
                        If index = 0 Then cmd.CommandText = value
                        If index > 1 Then cmd.Parameters.AddWithValue(name, If(CObj(value), DBNull.Value))
                        index += 1
                    Loop
                End If

                conn.Open()
                Using reader = cmd.ExecuteReader()
                    Dim rows = 0
                    If reader.FieldCount > 0 Then
                        w.Write(CByte(&H81))
                        w.Write(CUShort(reader.FieldCount))
                        For i = 0 To reader.FieldCount - 1
                            w.Write(0) 'UserType
                            w.Write(CUShort(1)) 'nullable
                            w.Write(New Byte() {&HE7, &H40, &H1F, 9, 4, &HD0, 0, &H34}) 'NVARCHAR(4000)
                            WriteText(w, reader.GetName(i), 1)
                        Next
                        Do While reader.Read()
                            w.Write(CByte(&HD1))
                            For i = 0 To reader.FieldCount - 1
                                If reader.IsDBNull(i) Then
                                    w.Write(UShort.MaxValue)
                                Else
                                    Dim value = Encoding.Unicode.GetBytes(reader.GetValue(i).ToString())
                                    w.Write(CUShort(value.Length))
                                    w.Write(value)
                                End If
                            Next
                            rows += 1
                        Loop
                    End If
                    WriteDone(w, &H10, rows)
                End Using
            End Using
        Catch ex As SqliteException
            reply.SetLength(0)
            w.Write(CByte(&HAA))
            w.Write(CUShort(4 + 1 + 1 + 2 + 2 * ex.Message.Length + 1 + 1 + 4))
            w.Write(50000) 'number
            w.Write(New Byte() {1, 16}) 'state, class
            WriteText(w, ex.Message, 2)
            w.Write(New Byte() {0, 0}) 'server name, procedure name
            w.Write(0) 'line number
            WriteDone(w, 2, 0)
        End Try
    End Sub

    ''' <summary>Writes a text's length in characters in a 1 or 2 byte field, then the text in UTF-16LE.</summary>
    Private Sub WriteText(w As BinaryWriter, text As String, size As Integer)
        If size = 1 Then w.Write(CByte(text.Length)) Else w.Write(CUShort(text.Length))
        w.Write(Encoding.Unicode.GetBytes(text))
    End Sub

    Private Sub WriteDone(w As BinaryWriter, status As UShort, rows As Long)
        w.Write(CByte(&HFD))
        w.Write(status)
        w.Write(CUShort(0))
        w.Write(rows)
    End Sub

    ''' <summary>Reads one message, which may span several packets; Nothing when the client has gone.</summary>
    Private Function ReadMessage(stream As NetworkStream, ByRef type As Byte) As Byte()
        Dim r As New BinaryReader(stream)
        Dim message As New MemoryStream()
        Dim header As Byte()
        Do
            header = r.ReadBytes(8)
            If header.Length < 8 Then Return Nothing
            type = header(0)
            Dim body = r.ReadBytes(header(2) * 256 + header(3) - 8)
            message.Write(body, 0, body.Length)
        Loop Until (header(1) And 1) = 1
        Return message.ToArray()
    End Function

    ''' <summary>Sends a reply in packets of type 4, the last one marked.</summary>
    Private Sub Send(stream As NetworkStream, data As Byte())
        Dim offset = 0
        Do
            Dim size = Math.Min(data.Length - offset, 32000)
            Dim last = If(offset + size = data.Length, 1, 0)
            stream.Write(New Byte() {4, last, (size + 8) >> 8, (size + 8) And 255, 0, 0, 1, 0}, 0, 8)
            stream.Write(data, offset, size)
            offset += size
        Loop Until offset = data.Length
    End Sub

End Module
