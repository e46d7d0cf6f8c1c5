' Stand-in for Microsoft SQL Server: one client connection speaking TDS 7.4: PRELOGIN (no
' encryption), LOGIN7, SQL batches, RPC calls to sp_executesql, transaction manager requests
' and attention. Results go back as column metadata, rows, done and error tokens.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Serves one TDS client connection: Run reads each whole message and dispatches it by packet type,
''' each handler writes a Tokens stream that Send cuts into reply packets of the size LOGIN7 asked
''' for, and the batch, RPC and transaction handlers all use the SqlEngine that LOGIN7 opened.
''' </summary>
Friend Class TdsSession
    Private Const PreLogin As Byte = &H12, Login7 As Byte = &H10, SqlBatch As Byte = &H1, Rpc As Byte = &H3
    Private Const TransactionManager As Byte = &HE, Attention As Byte = &H6, Reply As Byte = &H4
    Private Const DoneMore As UShort = &H1, DoneError As UShort = &H2, DoneInTransaction As UShort = &H4, DoneCount As UShort = &H10, DoneAttention As UShort = &H20
    ' SQL_Latin1_General_CP1_CI_AS
    Friend Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private ReadOnly m_client As TcpClient
    Private ReadOnly m_stream As NetworkStream
    Private m_packetSize As Integer = 4096
    Private m_engine As SqlEngine
    Private m_transactionId As Long

    Public Sub New(ByVal client As TcpClient)
        m_client = client
        m_stream = client.GetStream()
    End Sub

    Public Sub Run()
        Try
            Dim type As Byte
            Dim message As Byte() = Nothing
            While ReadMessage(type, message)
                Select Case type
                    Case PreLogin : SendPreLogin()
                    Case Login7 : If Not Login(message) Then Exit While
                    Case SqlBatch : RunBatch(message)
                    Case Rpc : RunRpc(message)
                    Case TransactionManager : RunTransaction(message)
                    Case Attention
                        Dim w = New Tokens()
                        w.Done(&HFD, DoneAttention, 0)
                        Send(w)
                End Select
            End While
        Catch ex As IOException
        Finally
            m_engine?.Dispose()
            m_client.Close()
        End Try
    End Sub

    ''' <summary>Reads packets up to the end of a message; False when the client has gone.</summary>
    Private Function ReadMessage(ByRef type As Byte, ByRef message As Byte()) As Boolean
        Dim body As New MemoryStream
        Dim header(7) As Byte
        Do
            If Not ReadFully(header) Then Return False
            type = header(0)
            Dim length = (CInt(header(2)) << 8) Or header(3)
            Dim payload(length - 9) As Byte
            If Not ReadFully(payload) Then Return False
            body.Write(payload, 0, payload.Length)
            ' The reset-connection bit only rolls back an open transaction here, while SQL Server
            ' also resets the rest of the session's state.
            If (header(1) And &H8) <> 0 AndAlso m_engine IsNot Nothing Then m_engine.EndTransaction(False)
            If (header(1) And &H1) <> 0 Then Exit Do
        Loop
        message = body.ToArray()
        Return True
    End Function

    Private Function ReadFully(ByVal buffer As Byte()) As Boolean
        Dim read = 0
        While read < buffer.Length
            Dim n = m_stream.Read(buffer, read, buffer.Length - read)
            If n = 0 Then Return False
            read += n
        End While
        Return True
    End Function

    ''' <summary>Sends the tokens as a reply message, split into packets.</summary>
    Private Sub Send(ByVal tokens As Tokens)
        Dim data = tokens.ToArray()
        Dim offset = 0
        Dim packetId As Byte = 1
        Do
            Dim size = Math.Min(m_packetSize - 8, data.Length - offset)
            Dim last = offset + size >= data.Length
            Dim packet(size + 7) As Byte
            packet(0) = Reply
            packet(1) = If(last, CByte(1), CByte(0))
            packet(2) = CByte((size + 8) >> 8)
            packet(3) = CByte((size + 8) And &HFF)
            packet(6) = packetId
            Array.Copy(data, offset, packet, 8, size)
            m_stream.Write(packet, 0, packet.Length)
            offset += size
            packetId = CByte((packetId + 1) And &HFF)
            If last Then Exit Do
        Loop
    End Sub

    Private Sub SendPreLogin()
        ' Options: version, encryption (not supported), instance, thread id, MARS; then their data.
        Dim options = {(CByte(0), New Byte() {16, 0, 0, 0, 0, 0}), (CByte(1), New Byte() {2}), (CByte(2), New Byte() {0}), (CByte(3), New Byte() {}), (CByte(4), New Byte() {0})}
        Dim w As New Tokens
        Dim offset = options.Length * 5 + 1
        For Each opt In options
            w.Byte1(opt.Item1)
            w.UInt16BE(offset)
            w.UInt16BE(opt.Item2.Length)
            offset += opt.Item2.Length
        Next
        w.Byte1(&HFF)
        For Each opt In options
            w.Bytes(opt.Item2)
        Next
        Send(w)
    End Sub

    Private Shared Function LoginString(ByVal message As Byte(), ByVal position As Integer) As String
        Dim offset = BitConverter.ToUInt16(message, position)
        Dim length = BitConverter.ToUInt16(message, position + 2)
        Return Encoding.Unicode.GetString(message, offset, length * 2)
    End Function

    Private Function Login(ByVal message As Byte()) As Boolean
        ' The login's user name and password are never read, so any login succeeds, unlike SQL
        ' Server, which refuses bad credentials with error 18456.
        m_packetSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(message, 8)))
        Dim catalog = LoginString(message, 68)
        If catalog = "" Then catalog = "master"
        Dim w As New Tokens
        Try
            m_engine = New SqlEngine(catalog, False)
        Catch ex As Exception
            w.ErrorToken(4060, ex.Message)
            w.Done(&HFD, DoneError, 0)
            Send(w)
            Return False
        End Try
        w.EnvChange(1, w.UnicodeBVarChar(catalog), w.UnicodeBVarChar("master"))
        w.EnvChange(7, Concat({CByte(Collation.Length)}, Collation), {0})
        w.EnvChange(4, w.UnicodeBVarChar(m_packetSize.ToString()), w.UnicodeBVarChar(m_packetSize.ToString()))
        ' LOGINACK: SQL interface, TDS 7.4, program name and version.
        Dim ack As New Tokens
        ack.Byte1(1)
        ack.Bytes({&H74, 0, 0, &H4})
        ack.Bytes(ack.UnicodeBVarChar("Microsoft SQL Server"))
        ack.Bytes({16, 0, 0, 0})
        Dim ackData = ack.ToArray()
        w.Byte1(&HAD)
        w.UInt16(ackData.Length)
        w.Bytes(ackData)
        w.Done(&HFD, 0, 0)
        Send(w)
        Return True
    End Function

    ''' <summary>Skips the ALL_HEADERS block that starts SQL batch, RPC and transaction requests.</summary>
    Private Shared Function SkipHeaders(ByVal message As Byte()) As Integer
        Return BitConverter.ToInt32(message, 0)
    End Function

    Private Sub RunBatch(ByVal message As Byte())
        Dim start = SkipHeaders(message)
        Dim sql = Encoding.Unicode.GetString(message, start, message.Length - start)
        Dim w As New Tokens
        WriteResults(w, m_engine.ExecuteBatch(sql, Nothing), False)
        Send(w)
    End Sub

    ''' <summary>sp_executesql: the statement, its parameter declarations, then the typed values.</summary>
    Private Sub RunRpc(ByVal message As Byte())
        Dim r As New BinaryReader(New MemoryStream(message), Encoding.Unicode)
        r.BaseStream.Position = SkipHeaders(message)
        Dim nameLength = r.ReadUInt16()
        Dim procName As String
        If nameLength = &HFFFF Then
            ' Only procedure id 10, sp_executesql, is known here; SQL Server would run any other
            ' procedure, which this stub answers with error 2812.
            procName = If(r.ReadUInt16() = 10, "sp_executesql", "?")
        Else
            procName = New String(r.ReadChars(nameLength))
        End If
        r.ReadUInt16()
        Dim values As New List(Of KeyValuePair(Of String, Object))
        While r.BaseStream.Position < r.BaseStream.Length
            Dim name = New String(r.ReadChars(r.ReadByte()))
            ' Parameter status flags are skipped, so output parameters never come back, unlike SQL
            ' Server, which returns them in RETURNVALUE tokens.
            r.ReadByte()
            values.Add(New KeyValuePair(Of String, Object)(name, ReadValue(r)))
        End While
        Dim w As New Tokens
        If procName.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) AndAlso values.Count > 0 Then
            Dim parameters As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 2 To values.Count - 1
                parameters(values(i).Key) = values(i).Value
            Next
            WriteResults(w, m_engine.ExecuteBatch(CStr(values(0).Value), parameters), True)
        Else
            w.ErrorToken(2812, "Could not find stored procedure '" & procName & "'.")
            w.Done(&HFD, DoneError, 0)
        End If
        Send(w)
    End Sub

    ''' <summary>Reads TYPE_INFO and a value of the types SqlClient sends.</summary>
    Private Shared Function ReadValue(ByVal r As BinaryReader) As Object
        Dim type = r.ReadByte()
        Select Case type
            Case &H26, &H68, &H6F ' INTN, BITN, DATETIMN
                r.ReadByte()
                Dim length = r.ReadByte()
                If length = 0 Then Return Nothing
                Dim bytes = r.ReadBytes(length)
                Select Case type
                    Case &H26 : Return If(length = 8, BitConverter.ToInt64(bytes, 0), If(length = 4, CLng(BitConverter.ToInt32(bytes, 0)), If(length = 2, CLng(BitConverter.ToInt16(bytes, 0)), CLng(bytes(0)))))
                    Case &H68 : Return If(bytes(0) <> 0, 1L, 0L)
                    Case Else
                        Dim value = New Date(1900, 1, 1).AddDays(BitConverter.ToInt32(bytes, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(bytes, 4) * 10 / 3.0))
                        Return value.ToString(If(value.Millisecond = 0, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff"))
                End Select
            Case &HE7, &HEF ' NVARCHAR, NCHAR
                r.ReadUInt16()
                r.ReadBytes(5)
                Dim length = r.ReadUInt16()
                If length = &HFFFF Then Return Nothing
                Return Encoding.Unicode.GetString(r.ReadBytes(length))
            Case Else
                ' SQL Server accepts every TDS parameter type; this stub throws for any but these
                ' five.
                Throw New InvalidDataException("Parameter type 0x" & type.ToString("X2") & " is not supported.")
        End Select
    End Function

    ''' <summary>Begin, commit or rollback, answered with the transaction's environment change.</summary>
    Private Sub RunTransaction(ByVal message As Byte())
        Dim request = BitConverter.ToUInt16(message, SkipHeaders(message))
        Dim w As New Tokens
        Dim descriptor = BitConverter.GetBytes(m_transactionId)
        ' Only begin (5), commit (7) and rollback (8) act; any other request, such as a save
        ' point, just gets a done token, where SQL Server would carry it out.
        Select Case request
            Case 5
                m_engine.BeginTransaction()
                m_transactionId += 1
                w.EnvChange(8, Concat({8}, BitConverter.GetBytes(m_transactionId)), {0})
            Case 7, 8
                m_engine.EndTransaction(request = 7)
                w.EnvChange(If(request = 7, CByte(9), CByte(10)), {0}, Concat({8}, descriptor))
        End Select
        w.Done(&HFD, 0, 0)
        Send(w)
    End Sub

    Private Shared Function Concat(ByVal a As Byte(), ByVal b As Byte()) As Byte()
        Return a.Concat(b).ToArray()
    End Function

    ''' <summary>Each statement's rows or error, then a done token; an RPC ends with its return status.</summary>
    Private Sub WriteResults(ByVal w As Tokens, ByVal results As List(Of StatementResult), ByVal isRpc As Boolean)
        Dim tx As UShort = If(m_engine.InTransaction, DoneInTransaction, 0US)
        Dim failed = False
        For i As Integer = 0 To results.Count - 1
            Dim result = results(i)
            Dim status As UShort = tx
            If result.ErrorMessage IsNot Nothing Then
                ' Every statement error goes out as number 50000, class 16, where SQL Server sends
                ' each error's own number and severity.
                w.ErrorToken(50000, result.ErrorMessage)
                status = status Or DoneError
                failed = True
            ElseIf result.Columns IsNot Nothing Then
                w.Results(result)
            End If
            If result.RowCount >= 0 Then status = status Or DoneCount
            If isRpc Then
                w.Done(&HFF, status Or DoneMore, Math.Max(0, result.RowCount))
            Else
                w.Done(&HFD, status Or If(i < results.Count - 1, DoneMore, 0US), Math.Max(0, result.RowCount))
            End If
        Next
        If isRpc Then
            w.Byte1(&H79)
            w.Int32(If(failed, 1, 0))
            w.Done(&HFE, tx Or If(failed, DoneError, 0US), 0)
        ElseIf results.Count = 0 Then
            w.Done(&HFD, tx, 0)
        End If
    End Sub
End Class

''' <summary>A TDS token stream being written (little endian unless named BE).</summary>
Friend Class Tokens
    Private ReadOnly m_data As New MemoryStream

    Public Function ToArray() As Byte()
        Return m_data.ToArray()
    End Function
    Public Sub Bytes(ByVal b As Byte())
        m_data.Write(b, 0, b.Length)
    End Sub
    Public Sub Byte1(ByVal b As Byte)
        m_data.WriteByte(b)
    End Sub
    Public Sub UInt16(ByVal v As Integer)
        Bytes(BitConverter.GetBytes(CUShort(v)))
    End Sub
    Public Sub UInt16BE(ByVal v As Integer)
        Byte1(CByte(v >> 8))
        Byte1(CByte(v And &HFF))
    End Sub
    Public Sub Int32(ByVal v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Function UnicodeBVarChar(ByVal s As String) As Byte()
        Return {CByte(s.Length)}.Concat(Encoding.Unicode.GetBytes(s)).ToArray()
    End Function
    Public Sub UsVarChar(ByVal s As String)
        UInt16(s.Length)
        Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub EnvChange(ByVal type As Byte, ByVal newValue As Byte(), ByVal oldValue As Byte())
        Byte1(&HE3)
        UInt16(1 + newValue.Length + oldValue.Length)
        Byte1(type)
        Bytes(newValue)
        Bytes(oldValue)
    End Sub

    Public Sub Done(ByVal token As Byte, ByVal status As UShort, ByVal rowCount As Long)
        Byte1(token)
        UInt16(status)
        UInt16(&HC1)
        Bytes(BitConverter.GetBytes(rowCount))
    End Sub

    Public Sub ErrorToken(ByVal number As Integer, ByVal message As String)
        Dim body As New Tokens
        body.Int32(number)
        body.Byte1(1)
        body.Byte1(16)
        body.UsVarChar(message)
        body.Bytes(body.UnicodeBVarChar("SqlServer"))
        body.Byte1(0)
        body.Int32(1)
        Dim data = body.ToArray()
        Byte1(&HAA)
        UInt16(data.Length)
        Bytes(data)
    End Sub

    ''' <summary>COLMETADATA, then one ROW token for each row.</summary>
    Public Sub Results(ByVal result As StatementResult)
        Byte1(&H81)
        UInt16(result.Columns.Count)
        For Each column In result.Columns
            Int32(0)
            UInt16(&H9) ' nullable, updateable
            Select Case column.Value
                Case SqlType.Int : Bytes({&H26, 4})
                Case SqlType.BigInt : Bytes({&H26, 8})
                Case SqlType.Bit : Bytes({&H68, 1})
                Case SqlType.DateTime : Bytes({&H6F, 8})
                ' Any column other than int, bigint, bit and datetime is declared nvarchar(4000)
                ' in one fixed collation, where SQL Server describes each column's real type and
                ' collation.
                Case Else
                    Byte1(&HE7)
                    UInt16(8000)
                    Bytes(TdsSession.Collation)
            End Select
            Bytes(UnicodeBVarChar(column.Key))
        Next
        For Each row In result.Rows
            Byte1(&HD1)
            For i As Integer = 0 To result.Columns.Count - 1
                Value(result.Columns(i).Value, row(i))
            Next
        Next
    End Sub

    Private Sub Value(ByVal type As SqlType, ByVal v As Object)
        If v Is Nothing Then
            If type <> SqlType.NVarChar Then
                Byte1(0)
            Else
                UInt16(&HFFFF)
            End If
            Exit Sub
        End If
        Select Case type
            Case SqlType.Int
                Byte1(4)
                Int32(CInt(v))
            Case SqlType.BigInt
                Byte1(8)
                Bytes(BitConverter.GetBytes(CLng(v)))
            Case SqlType.Bit
                Byte1(1)
                Byte1(If(CBool(v), CByte(1), CByte(0)))
            Case SqlType.DateTime
                Dim d = CDate(v)
                Byte1(8)
                Int32(CInt((d.Date - New Date(1900, 1, 1)).TotalDays))
                Bytes(BitConverter.GetBytes(CUInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 3 / 10))))
            Case Else
                Dim data = Encoding.Unicode.GetBytes(CStr(v))
                UInt16(data.Length)
                Bytes(data)
        End Select
    End Sub
End Class
