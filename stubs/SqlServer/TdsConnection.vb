' Stand-in for SQL Server: one client connection speaking TDS 7.4 (PRELOGIN without encryption, LOGIN7,
' SQL batches, RPC sp_executesql, transaction-manager requests, attention, packet splitting); Kill ends it
' as a service stop does (Program.ServiceControl).
Friend Class TdsConnection

    Private Class Message
        Public Type As Integer, Status As Integer, Data As Byte()
    End Class

    ' VERSION 15.0.2000, ENCRYPTION 2 (not supported), INSTOPT 0, THREADID empty, MARS 0
    Private Shared ReadOnly PreloginReply As Byte() = Convert.FromHexString("00001a00060100200001020021000103002200000400220001ff0f0007d00000020000")

    Private ReadOnly _client As TcpClient, _stream As NetworkStream, _spid As Integer
    Private ReadOnly _queue As New Concurrent.BlockingCollection(Of Message)
    Private _session As ISqlSession
    Private _packetSize As Integer = 4096, _packetId As Integer
    Private _loginDb As String, _db As String
    Private _tranDesc As Byte() = {}, _tranSeq As Long

    Sub New(client As TcpClient, spid As Integer)
        _client = client : _stream = client.GetStream() : _spid = spid
        client.NoDelay = True
    End Sub

    ''' <summary>Serves the connection: a reader thread queues the messages (and passes attention on at once), this one answers them.</summary>
    Sub Run()
        Dim reader As New Thread(AddressOf ReadLoop) With {.IsBackground = True}
        reader.Start()
        Try
            For Each m In _queue.GetConsumingEnumerable()
                If Not Handle(m) Then Exit For
            Next
        Catch ex As Exception
            Console.WriteLine("spid " & _spid & ": " & ex.Message)
        Finally
            Try
                If _session IsNot Nothing Then _session.Close()
            Catch ex As Exception
                Console.WriteLine("spid " & _spid & " close: " & ex.Message)
            End Try
            _client.Close()
        End Try
    End Sub

    ''' <summary>Service stop: what runs is stopped and the connection shut; Run then closes the session.</summary>
    Sub Kill()
        If _session IsNot Nothing Then _session.Cancel()
        Try
            _client.Client.Shutdown(SocketShutdown.Both)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ReadLoop()
        Try
            Do
                Dim m = ReadMessage()
                If m Is Nothing Then Exit Do
                If m.Type = 6 AndAlso _session IsNot Nothing Then _session.Cancel()
                _queue.Add(m)
            Loop
        Catch ex As Exception
        Finally
            _queue.CompleteAdding()
        End Try
    End Sub

    Private Function ReadMessage() As Message
        Dim ms As New MemoryStream(), m As Message = Nothing, head(7) As Byte
        Do
            If Not ReadFull(head, 8) Then Return Nothing
            Dim body(((CInt(head(2)) << 8) Or head(3)) - 9) As Byte
            If Not ReadFull(body, body.Length) Then Return Nothing
            If m Is Nothing Then m = New Message With {.Type = head(0), .Status = head(1)}
            ms.Write(body, 0, body.Length)
        Loop Until (head(1) And 1) <> 0
        m.Data = ms.ToArray()
        Return m
    End Function

    Private Function ReadFull(buf As Byte(), n As Integer) As Boolean
        Dim got = 0
        While got < n
            Dim r = _stream.Read(buf, got, n - got)
            If r <= 0 Then Return False
            got += r
        End While
        Return True
    End Function

    ''' <summary>Sends a reply (packet type 4), split into packets of the negotiated size.</summary>
    Private Sub Send(data As Byte())
        Dim off = 0
        Do
            Dim n = Math.Min(_packetSize - 8, data.Length - off)
            Dim pkt(n + 7) As Byte
            pkt(0) = 4 : pkt(1) = If(off + n >= data.Length, 1, 0)
            pkt(2) = (n + 8) >> 8 : pkt(3) = (n + 8) And &HFF : pkt(4) = _spid >> 8 : pkt(5) = _spid And &HFF
            _packetId = (_packetId + 1) And &HFF : pkt(6) = _packetId
            Array.Copy(data, off, pkt, 8, n)
            _stream.Write(pkt, 0, pkt.Length)
            off += n
        Loop While off < data.Length
    End Sub

    Private Function Handle(m As Message) As Boolean
        Select Case m.Type
            Case &H12 ' PRELOGIN
                Send(PreloginReply)
            Case &H10 ' LOGIN7
                Return Login(m.Data)
            Case &H6 ' attention
                Dim w As New TdsWriter : w.Done(&HFD, TdsWriter.DONE_ATTN, 0, 0) : Send(w.ToArray())
            Case &H1, &H3, &HE ' SQL batch, RPC, transaction manager
                If _session Is Nothing Then Return False
                Dim w As New TdsWriter
                Try
                    If (m.Status And &H8) <> 0 Then ResetSession(w)
                    Dim r As New TdsReader(m.Data)
                    r.SkipAllHeaders()
                    If m.Type = &H1 Then
                        Batch(w, r.RestText())
                    ElseIf m.Type = &H3 Then
                        Rpc(w, r)
                    Else
                        TransactionRequest(w, r)
                    End If
                Catch ex As Exception
                    Console.WriteLine("spid " & _spid & ": " & ex.ToString())
                    w = New TdsWriter : w.Error(New SqlError(0, 16, ex.Message)) : w.Done(&HFD, TdsWriter.DONE_ERROR, 0, 0)
                End Try
                Send(w.ToArray())
            Case Else
                Console.WriteLine("spid " & _spid & ": message type 0x" & Hex(m.Type) & " ignored")
        End Select
        Return True
    End Function

    Private Function Login(d As Byte()) As Boolean
        Dim r As New TdsReader(d)
        Dim tdsVersion = BitConverter.ToInt32(d, 4), packetSize = BitConverter.ToInt32(d, 8)
        Dim integrated = (d(25) And &H80) <> 0
        Dim user = If(integrated, Program.WindowsUser, r.LoginString(40))
        Dim password = If(integrated, "", r.LoginPassword(44))
        If Program.Trace Then Console.WriteLine("spid " & _spid & " login: " & user & " library " & r.LoginString(60) & " app " & r.LoginString(48))
        Dim err = Program.Db.Login(user, password, integrated, r.LoginString(68), _session)
        Dim w As New TdsWriter
        If err IsNot Nothing Then
            Console.WriteLine("spid " & _spid & ": login of " & user & " failed: " & err.Message)
            _session = Nothing
            If err.Number = 18456 AndAlso Not r.LoginString(60).Contains("SqlClient") Then w.Eed(err, "28000") Else w.Error(err)
            w.Done(&HFD, TdsWriter.DONE_ERROR, 0, 0) : Send(w.ToArray())
            Return False
        End If
        _loginDb = _session.Database : _db = _loginDb
        If packetSize < 512 OrElse packetSize > 32767 Then packetSize = 4096
        w.EnvString(1, _db, "master") : w.Message(&HAB, 5701, 2, 0, "Changed database context to '" & _db & "'.")
        w.EnvBytes(7, TdsWriter.Collation, {})
        ' The LOGIN7 language field is not read, so us_english is always reported, whereas SQL
        ' Server applies the requested language or the login's default.
        w.EnvString(2, "us_english", "") : w.Message(&HAB, 5703, 1, 0, "Changed language setting to us_english.")
        w.LoginAck(Math.Min(tdsVersion, &H74000004))
        w.EnvString(4, packetSize.ToString(), "4096")
        w.Done(&HFD, 0, 0, 0)
        Send(w.ToArray())
        _packetSize = packetSize
        Return True
    End Function

    ''' <summary>Pooled connection reused (RESETCONNECTION): back to the sign-in's database, no transaction.</summary>
    Private Sub ResetSession(w As TdsWriter)
        ' Only the transaction and the database are put back here, whereas SQL Server's connection
        ' reset also drops temporary tables and restores SET options.
        If _session.InTransaction Then _session.Rollback()
        _tranDesc = {}
        If _session.Database <> _loginDb Then _session.Execute("USE [" & _loginDb & "]", Nothing)
        _db = _loginDb
        w.EnvBytes(18, {}, {})
    End Sub

    Private Sub Batch(w As TdsWriter, sql As String)
        If Program.Trace Then Console.WriteLine("spid " & _spid & " batch: " & sql)
        Dim wasTran = _session.InTransaction
        Dim results = Execute(sql, Nothing)
        For i = 0 To results.Count - 1
            Dim last = i = results.Count - 1
            Dim tran As Action = Sub() TranChange(w, wasTran, sql)
            Statement(w, results(i), &HFD, If(last, 0, TdsWriter.DONE_MORE), If(last, tran, Nothing))
        Next
        If results.Count = 0 Then TranChange(w, wasTran, sql) : w.Done(&HFD, 0, 0, 0)
    End Sub

    Private Shared ReadOnly ProcNames As New Dictionary(Of Integer, String) From {
        {10, "sp_executesql"}, {11, "sp_prepare"}, {12, "sp_execute"}, {13, "sp_prepexec"}, {15, "sp_unprepare"}}

    Private Sub Rpc(w As TdsWriter, r As TdsReader)
        Do While Not r.AtEnd
            Dim nameLen = r.U16()
            Dim proc = If(nameLen = &HFFFF, ProcNames.GetValueOrDefault(r.U16(), "?"), r.UStr(nameLen))
            r.U16() ' option flags
            Dim ps As New List(Of SqlParam)
            While Not r.AtEnd AndAlso r.Data(r.Pos) <> &HFF AndAlso r.Data(r.Pos) <> &H80
                ps.Add(r.Param())
            End While
            Dim more = Not r.AtEnd
            If more Then r.Pos += 1
            Dim sql As String, args As List(Of SqlParam)
            If proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                sql = CStr(ps(0).Value) : args = ps.Skip(2).ToList()
                ' FreeTDS sends the values without names: they take the names of the declaration in order
                Dim names = If(ps.Count > 1, RegularExpressions.Regex.Matches(CStr(ps(1).Value), "@\w+").Select(Function(x) x.Value).ToList(), New List(Of String))
                For i = 0 To Math.Min(args.Count, names.Count) - 1
                    If args(i).Name = "" Then args(i).Name = names(i)
                Next
            Else ' a procedure called by name: EXEC proc @a = @a, ...
                For i = 0 To ps.Count - 1
                    If ps(i).Name = "" Then ps(i).Name = "@P" & (i + 1)
                Next
                sql = "EXEC " & proc & " " & String.Join(", ", ps.Select(Function(p) p.Name & " = " & p.Name)) : args = ps
            End If
            If Program.Trace Then Console.WriteLine("spid " & _spid & " rpc " & proc & ": " & sql & " | " &
                                                    String.Join(", ", args.Select(Function(p) p.Name & "=" & Convert.ToString(p.Value))))
            Dim wasTran = _session.InTransaction
            Dim results = Execute(sql, args)
            For Each s In results
                Statement(w, s, &HFF, TdsWriter.DONE_MORE, Nothing)
            Next
            TranChange(w, wasTran, sql)
            Dim failed = results.Any(Function(s) s.Error IsNot Nothing)
            w.B(&H79) : w.I32(If(failed, 1, 0))
            w.Done(&HFE, If(more, TdsWriter.DONE_MORE, 0) Or If(failed, TdsWriter.DONE_ERROR, 0), 0, 0)
        Loop
    End Sub

    Private Function Execute(sql As String, args As List(Of SqlParam)) As List(Of StatementResult)
        Try
            Return _session.Execute(sql, args)
        Catch ex As Exception
            Console.WriteLine("spid " & _spid & ": " & ex.ToString())
            Return New List(Of StatementResult) From {New StatementResult With {.Error = New SqlError(0, 16, ex.Message)}}
        End Try
    End Function

    ''' <summary>One statement's tokens: database change, ERROR or COLMETADATA + ROWs, then DONE with its count.</summary>
    Private Sub Statement(w As TdsWriter, s As StatementResult, doneToken As Integer, status As Integer, beforeDone As Action)
        If s.NewDatabase IsNot Nothing AndAlso s.NewDatabase <> _db Then
            w.EnvString(1, s.NewDatabase, _db) : w.Message(&HAB, 5701, 1, 0, "Changed database context to '" & s.NewDatabase & "'.")
            _db = s.NewDatabase
        End If
        Dim cmd = 0, count = 0L
        If s.Error IsNot Nothing Then
            w.Error(s.Error) : status = status Or TdsWriter.DONE_ERROR
        ElseIf s.Columns IsNot Nothing Then
            w.ColMetadata(s.Columns)
            For Each row In s.Rows
                w.Row(s.Columns, row)
            Next
            status = status Or TdsWriter.DONE_COUNT : cmd = &HC1 : count = s.Rows.Count
        ElseIf s.RowCount >= 0 Then
            status = status Or TdsWriter.DONE_COUNT : count = s.RowCount
        End If
        If beforeDone IsNot Nothing Then beforeDone()
        w.Done(doneToken, status, cmd, count)
    End Sub

    ''' <summary>BEGIN/COMMIT/ROLLBACK inside a batch: the ENVCHANGE the client keeps its transaction state by.</summary>
    Private Sub TranChange(w As TdsWriter, wasTran As Boolean, sql As String)
        If _session.InTransaction = wasTran Then Return
        If wasTran Then
            ' Commit and rollback are told apart by whether the batch text contains ROLLBACK, so a
            ' batch that commits but mentions ROLLBACK, for instance in a comment, reports type
            ' 10. SQL Server reports the kind that actually ended the transaction.
            TranEnded(w, If(sql.IndexOf("ROLLBACK", StringComparison.OrdinalIgnoreCase) >= 0, 10, 9))
        Else
            TranBegun(w)
        End If
    End Sub

    Private Sub TranBegun(w As TdsWriter)
        _tranSeq += 1 : _tranDesc = BitConverter.GetBytes(_tranSeq)
        w.EnvBytes(8, _tranDesc, {})
    End Sub

    Private Sub TranEnded(w As TdsWriter, kind As Integer)
        w.EnvBytes(kind, {}, _tranDesc) : _tranDesc = {}
    End Sub

    ''' <summary>Transaction manager: TM_BEGIN_XACT 5, TM_COMMIT_XACT 7, TM_ROLLBACK_XACT 8 (each may begin the next one).</summary>
    Private Sub TransactionRequest(w As TdsWriter, r As TdsReader)
        Dim kind = r.U16()
        Select Case kind
            Case 5
                _session.BeginTransaction() : TranBegun(w)
            Case 7, 8
                If Not r.AtEnd Then r.BVarChar()
                Dim again = Not r.AtEnd AndAlso (r.B() And 1) <> 0
                If Not _session.InTransaction Then
                    w.Error(New SqlError(If(kind = 7, 3902, 3903), 16, "The " & If(kind = 7, "COMMIT", "ROLLBACK") &
                                         " TRANSACTION request has no corresponding BEGIN TRANSACTION."))
                    w.Done(&HFD, TdsWriter.DONE_ERROR, 0, 0)
                    Return
                End If
                If kind = 7 Then _session.Commit() Else _session.Rollback()
                TranEnded(w, If(kind = 7, 9, 10))
                If again Then _session.BeginTransaction() : TranBegun(w)
            ' These requests get a plain DONE and have no effect here, so TM_SAVE_XACT sets no
            ' savepoint, unlike on SQL Server.
            Case Else ' TM_GET_DTC_ADDRESS, TM_SAVE_XACT...: nothing held here
                Console.WriteLine("spid " & _spid & ": transaction request " & kind & " ignored")
        End Select
        w.Done(&HFD, 0, 0, 0)
    End Sub

End Class
