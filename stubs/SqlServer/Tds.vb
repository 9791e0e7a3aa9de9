' A stand-in for SQL Server, not the real thing: one client connection speaking TDS 7.4 (PRELOGIN
' without encryption, LOGIN7, SQL batches, RPC sp_executesql / sp_prepexec / sp_prepare / sp_execute,
' transaction manager requests, attention), each statement run on the SQLite database.
Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

''' <summary>
''' Serves one client socket: Run opens the SQLite database, then loops reading one whole TDS
''' message, dispatching on its packet type, and sending the tokens buffered in W through Flush as
''' response packets. SQL batches and RPC calls both end in Batch, which splits the text into
''' statements and runs each one on SQLite through RunStatement. TxId and ImplicitTx hold the
''' transaction state across messages. Login flushes its reply before changing PacketSize, so that
''' reply still goes out at the old size.
''' </summary>
Public Class TdsSession
    Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34} ' SQL_Latin1_General_CP1_CI_AS
    Shared ReadOnly Latin1 As Encoding = Encoding.Latin1
    Shared NextTx As Long = 1

    Private ReadOnly Net As NetworkStream
    Private ReadOnly Schema As Schema
    Private ReadOnly DbFile As String
    Private Db As SqliteConnection
    Private PacketSize As Integer = 4096
    Private Output As New MemoryStream
    Private W As New BinaryWriter(Output)
    Private TxId As Long = 0
    Private ImplicitTx As Boolean
    Private ReadOnly Prepared As New Dictionary(Of Integer, (Sql As String, Decl As String))
    Private NextHandle As Integer = 1
    Shared ReadOnly Trace As Boolean = Environment.GetEnvironmentVariable("SQLSTUB_TRACE") = "1"

    Public Sub New(client As TcpClient, schema As Schema, dbFile As String)
        Net = client.GetStream()
        Me.Schema = schema
        Me.DbFile = dbFile
    End Sub

    Public Sub Run()
        Try
            Db = Schema.Open(DbFile, Function() If(TxId <> 0, 1, 0))
            Do
                Dim status As Byte
                Dim type As Byte
                Dim msg = ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                If Trace Then Console.Error.WriteLine("<- type " & type & " status " & status & " len " & msg.Length)
                ' A connection reset only rolls back the open transaction; SET
                ' IMPLICIT_TRANSACTIONS and prepared handles stay as they were, unlike SQL Server,
                ' which resets session options.
                If (status And &H8) <> 0 AndAlso TxId <> 0 Then EndTx(False, False)
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : Login(msg)
                    Case &H1 : Batch(Encoding.Unicode.GetString(msg, SkipHeaders(msg), msg.Length - SkipHeaders(msg)), Nothing, False)
                    Case &H3 : Rpc(msg)
                    Case &HE : TransactionRequest(msg)
                    Case &H6 : Done(&H20, 0, 0)
                    Case Else : Done(0, 0, 0)
                End Select
                Flush()
            Loop
        Catch ex As IOException
            If Trace Then Console.Error.WriteLine("io: " & ex.Message)
        Catch ex As Exception
            Console.Error.WriteLine("session: " & ex.ToString())
        Finally
            If Db IsNot Nothing Then Db.Dispose()
            Net.Dispose()
        End Try
    End Sub

    ' ---------------------------------------------------------------- packets
    Private Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Dim got = 0
        While got < n
            Dim k = Net.Read(b, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim all As New MemoryStream
        Dim first = True
        Do
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            If first Then type = h(0) : status = h(1) : first = False
            Dim len = h(2) * 256 + h(3)
            Dim body = ReadExact(len - 8)
            If body Is Nothing Then Return Nothing
            all.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Exit Do
        Loop
        Return all.ToArray()
    End Function

    Private Sub Flush()
        Dim data = Output.ToArray()
        If data.Length = 0 Then Return
        Output.SetLength(0)
        If Trace Then Console.Error.WriteLine("-> " & data.Length & " bytes: " & BitConverter.ToString(data, 0, Math.Min(data.Length, 200)))
        Dim pos = 0, id As Byte = 1
        Dim size = PacketSize - 8
        Do
            Dim n = Math.Min(size, data.Length - pos)
            Dim last = pos + n >= data.Length
            ' Every packet header carries session id 51, where SQL Server sends the connection's
            ' own id.
            Dim h As Byte() = {4, If(last, CByte(1), CByte(0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 51, id, 0}
            Net.Write(h, 0, 8)
            Net.Write(data, pos, n)
            pos += n : id = CByte((id + 1) And 255)
            If last Then Exit Do
        Loop
        Net.Flush()
    End Sub

    Private Shared Function SkipHeaders(m As Byte()) As Integer
        If m.Length < 4 Then Return 0
        Dim total = BitConverter.ToInt32(m, 0)
        Return If(total >= 4 AndAlso total <= m.Length AndAlso total < 1024, total, 0)
    End Function

    ' ---------------------------------------------------------------- token writers
    Private Sub BVarchar(s As String)
        W.Write(CByte(s.Length)) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub UsVarchar(s As String)
        W.Write(CUShort(s.Length)) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub Done(status As Integer, curCmd As Integer, count As Long, Optional token As Byte = &HFD)
        W.Write(token) : W.Write(CUShort(status)) : W.Write(CUShort(curCmd)) : W.Write(count)
    End Sub

    Private Sub EnvChange(type As Byte, newValue As Byte(), oldValue As Byte())
        W.Write(CByte(&HE3)) : W.Write(CUShort(3 + newValue.Length + oldValue.Length))
        W.Write(type)
        W.Write(CByte(newValue.Length)) : W.Write(newValue)
        W.Write(CByte(oldValue.Length)) : W.Write(oldValue)
    End Sub

    Private Sub EnvChangeText(type As Byte, newValue As String, oldValue As String)
        W.Write(CByte(&HE3)) : W.Write(CUShort(3 + 2 * newValue.Length + 2 * oldValue.Length))
        W.Write(type) : BVarchar(newValue) : BVarchar(oldValue)
    End Sub

    Private Sub ErrorToken(number As Integer, message As String, Optional cls As Byte = 16)
        Dim server = "MOVEMANSQL"
        W.Write(CByte(&HAA))
        W.Write(CUShort(4 + 1 + 1 + 2 + 2 * message.Length + 1 + 2 * server.Length + 1 + 4))
        W.Write(number) : W.Write(CByte(1)) : W.Write(cls)
        UsVarchar(message) : BVarchar(server) : BVarchar("") : W.Write(1)
    End Sub

    ' ---------------------------------------------------------------- login
    Private Sub PreLogin()
        ' options: VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS (off)
        Dim opts As (Byte, Byte())() = {(0, New Byte() {16, 0, 7, 208, 0, 0}), (1, New Byte() {2}), (2, New Byte() {0}), (3, New Byte() {}), (4, New Byte() {0})}
        ' The ENCRYPTION answer of 2 means not supported, so no TLS is negotiated, even for the
        ' login.
        Dim offset = opts.Length * 5 + 1
        For Each o In opts
            W.Write(o.Item1) : W.Write(CByte(offset >> 8)) : W.Write(CByte(offset And 255))
            W.Write(CByte(0)) : W.Write(CByte(o.Item2.Length))
            offset += o.Item2.Length
        Next
        W.Write(CByte(&HFF))
        For Each o In opts : W.Write(o.Item2) : Next
    End Sub

    Private Sub Login(m As Byte())
        ' No user name or password is checked, and any requested database name is accepted without
        ' a check, unlike SQL Server, which rejects a failed login.
        Dim requested = BitConverter.ToInt32(m, 8)
        Dim dbOffset = BitConverter.ToUInt16(m, 68), dbLen = BitConverter.ToUInt16(m, 70)
        Dim database = If(dbLen > 0, Encoding.Unicode.GetString(m, dbOffset, dbLen * 2), "MoveManSQL")
        EnvChangeText(1, database, "master")
        EnvChange(7, Collation, New Byte() {})
        EnvChangeText(2, "us_english", "")
        Dim size = If(requested >= 512 AndAlso requested <= 32767, requested, 4096)
        EnvChangeText(4, size.ToString(), PacketSize.ToString())
        Dim prog = "Microsoft SQL Server"
        W.Write(CByte(&HAD)) : W.Write(CUShort(1 + 4 + 1 + 2 * prog.Length + 4))
        W.Write(CByte(1)) : W.Write(New Byte() {&H74, 0, 0, 4})
        BVarchar(prog) : W.Write(New Byte() {16, 0, 7, 208})
        Done(0, 0, 0)
        Flush()
        PacketSize = size
    End Sub

    ' ---------------------------------------------------------------- transactions
    Private Sub BeginTx()
        If TxId <> 0 Then Return
        Using cmd = Db.CreateCommand()
            cmd.CommandText = "BEGIN"
            cmd.ExecuteNonQuery()
        End Using
        TxId = Threading.Interlocked.Increment(NextTx)
        EnvChange(8, BitConverter.GetBytes(TxId), New Byte() {})
    End Sub

    Private Sub EndTx(commit As Boolean, report As Boolean)
        If TxId = 0 Then Return
        Using cmd = Db.CreateCommand()
            cmd.CommandText = If(commit, "COMMIT", "ROLLBACK")
            cmd.ExecuteNonQuery()
        End Using
        If report Then EnvChange(If(commit, CByte(9), CByte(10)), New Byte() {}, BitConverter.GetBytes(TxId))
        TxId = 0
    End Sub

    Private Sub TransactionRequest(m As Byte())
        Dim p = SkipHeaders(m)
        Dim req = BitConverter.ToUInt16(m, p) : p += 2
        Try
            Select Case req
                Case 5 ' begin
                    BeginTx()
                Case 7, 8 ' commit, rollback
                    p += 1 + 2 * m(p)
                    Dim flags = If(p < m.Length, m(p), CByte(0))
                    EndTx(req = 7, True)
                    If (flags And 1) <> 0 Then BeginTx()
                ' A save point request is acknowledged without effect, and a rollback request that
                ' names one still undoes the whole transaction, unlike SQL Server.
                Case 9 ' save point
                Case Else
                    Throw New Exception("[8509] Distributed transactions are not supported.")
            End Select
            Done(0, 0, 0)
        Catch ex As Exception
            SendError(ex)
            Done(2, 0, 0)
        End Try
    End Sub

    ' ---------------------------------------------------------------- RPC
    Private Sub Rpc(m As Byte())
        Dim p = SkipHeaders(m)
        While p < m.Length
            Dim nameLen = BitConverter.ToUInt16(m, p) : p += 2
            Dim proc As String
            If nameLen = &HFFFF Then
                Dim id = BitConverter.ToUInt16(m, p) : p += 2
                proc = Select_(id)
            Else
                proc = Encoding.Unicode.GetString(m, p, nameLen * 2).ToLowerInvariant() : p += nameLen * 2
                If proc.StartsWith("sys.") Then proc = proc.Substring(4)
            End If
            p += 2 ' option flags
            Dim prms As New List(Of (Name As String, Value As Object))
            While p < m.Length AndAlso m(p) <> &HFF AndAlso m(p) <> &H80 AndAlso m(p) <> &HFE
                Dim n = m(p) : p += 1
                Dim name = Encoding.Unicode.GetString(m, p, n * 2).ToLowerInvariant() : p += n * 2
                p += 1 ' status
                prms.Add((name, TdsValues.ReadParam(m, p)))
            End While
            Dim last = p >= m.Length
            If Not last Then p += 1
            RunProc(proc, prms, last)
        End While
    End Sub

    Private Shared Function Select_(id As Integer) As String
        Select Case id
            Case 10 : Return "sp_executesql"
            Case 11 : Return "sp_prepare"
            Case 12 : Return "sp_execute"
            Case 13 : Return "sp_prepexec"
            Case 15 : Return "sp_unprepare"
        End Select
        Return "proc#" & id
    End Function

    Private Sub RunProc(proc As String, prms As List(Of (Name As String, Value As Object)), last As Boolean)
        Dim handle As Integer = -1
        Dim sql As String = Nothing, decl As String = Nothing, first As Integer
        Select Case proc
            Case "sp_executesql"
                sql = CStr(prms(0).Value) : decl = If(prms.Count > 1, TryCast(prms(1).Value, String), "") : first = 2
            Case "sp_prepexec", "sp_prepare"
                decl = TryCast(prms(1).Value, String) : sql = CStr(prms(2).Value) : first = 3
                handle = NextHandle : NextHandle += 1
                Prepared(handle) = (sql, decl)
                If proc = "sp_prepare" Then sql = Nothing
            Case "sp_execute"
                Dim pr = Prepared(CInt(prms(0).Value)) : sql = pr.Sql : decl = pr.Decl : first = 1
            Case "sp_unprepare"
                Prepared.Remove(CInt(prms(0).Value))
            Case Else
                ErrorToken(2812, "Could not find stored procedure '" & proc & "'.")
                Done(If(last, 2, 3), 0, 0, &HFE)
                Return
        End Select
        Dim values As New Dictionary(Of String, Object)
        If sql IsNot Nothing Then
            Dim names = Regex.Matches(If(decl, ""), "@\w+").Select(Function(x) x.Value.ToLowerInvariant()).ToList()
            For i = first To prms.Count - 1
                Dim name = prms(i).Name
                If name = "" AndAlso i - first < names.Count Then name = names(i - first)
                values(name) = prms(i).Value
            Next
        End If
        Dim ok = If(sql Is Nothing, True, Batch(sql, values, True))
        W.Write(CByte(&H79)) : W.Write(If(ok, 0, 1))
        If handle >= 0 Then
            ' the @handle output parameter
            W.Write(CByte(&HAC)) : W.Write(CUShort(0)) : BVarchar("@handle") : W.Write(CByte(1))
            W.Write(0) : W.Write(CUShort(0)) : W.Write(CByte(&H26)) : W.Write(CByte(4))
            W.Write(CByte(4)) : W.Write(handle)
        End If
        Done(If(last, 0, 1) Or If(ok, 0, 2), &HE0, 0, &HFE)
    End Sub

    ' ---------------------------------------------------------------- statements
    ''' <summary>Runs each statement of the batch; False when one failed (its error has been sent).</summary>
    Private Function Batch(text As String, values As Dictionary(Of String, Object), inProc As Boolean) As Boolean
        Dim statements As List(Of List(Of Tok))
        Try
            statements = TSql.Split(TSql.Tokenize(text))
        Catch ex As Exception
            ' Text that fails to tokenize or split yields no statements and therefore a plain
            ' success reply, where SQL Server would return a syntax error.
            statements = New List(Of List(Of Tok))
        End Try
        Dim rw As New TSql(Schema)
        For i = 0 To statements.Count - 1
            Dim more = If(inProc OrElse i < statements.Count - 1, 1, 0)
            Dim token As Byte = If(inProc, CByte(&HFF), CByte(&HFD))
            Try
                RunStatement(statements(i), rw, values, more, token)
            Catch ex As Exception
                SendError(ex)
                Console.Error.WriteLine("failed: " & String.Join(" ", statements(i).Select(Function(t) t.Text)) & " -- " & ex.Message)
                If inProc Then Done(1 Or 2, 0, 0, token) Else Done(2, 0, 0)
                Return False
            End Try
        Next
        If statements.Count = 0 AndAlso Not inProc Then Done(0, 0, 0)
        Return True
    End Function

    Private Sub SendError(ex As Exception)
        Dim msg = ex.Message
        ' Error numbers come from a bracketed prefix or from matching SQLite message text, and
        ' anything else becomes 102, so a client may see a different number than SQL Server would
        ' raise.
        Dim m = Regex.Match(msg, "\[(\d+)\] ([^']*)")
        If m.Success Then
            ErrorToken(Integer.Parse(m.Groups(1).Value), m.Groups(2).Value.Trim())
        ElseIf msg.Contains("no such column") Then
            ErrorToken(207, "Invalid column name '" & msg.Substring(msg.IndexOf("column:") + 7).Trim().TrimEnd("'"c, "."c) & "'.")
        ElseIf msg.Contains("no such table") Then
            ErrorToken(208, "Invalid object name '" & msg.Substring(msg.IndexOf("table:") + 6).Trim().TrimEnd("'"c, "."c) & "'.")
        ElseIf msg.Contains("UNIQUE constraint") Then
            ErrorToken(2627, "Violation of PRIMARY KEY or UNIQUE KEY constraint. " & msg)
        ElseIf msg.Contains("NOT NULL constraint") Then
            ErrorToken(515, "Cannot insert the value NULL into a column that does not allow nulls. " & msg)
        Else
            ErrorToken(102, "Incorrect syntax or unsupported statement: " & msg)
        End If
    End Sub

    Private Sub RunStatement(toks As List(Of Tok), rw As TSql, values As Dictionary(Of String, Object), more As Integer, token As Byte)
        Dim kind = TSql.Classify(toks)
        Select Case kind
            Case "SET"
                ' Only IMPLICIT_TRANSACTIONS takes effect; every other SET is acknowledged and
                ' ignored.
                If toks.Count > 2 AndAlso toks(1).IsWord("IMPLICIT_TRANSACTIONS") Then ImplicitTx = toks(2).IsWord("ON")
                Done(more, &HC1, 0, token) : Return
            Case "BEGIN"
                BeginTx() : Done(more, &HD4, 0, token) : Return
            Case "COMMIT", "ROLLBACK"
                If TxId = 0 Then Throw New Exception(If(kind = "COMMIT", "[3902] The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.", "[3903] The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION."))
                EndTx(kind = "COMMIT", True) : Done(more, &HD5, 0, token) : Return
            Case "IFTRAN" ' IF @@TRANCOUNT > 0 COMMIT|ROLLBACK [BEGIN TRAN]
                ' @@TRANCOUNT is never evaluated; the action depends only on the words in the
                ' statement and on whether a transaction is open.
                Dim act = toks.FindIndex(Function(t) t.IsWord("COMMIT", "ROLLBACK"))
                If TxId <> 0 AndAlso act > 0 Then EndTx(toks(act).IsWord("COMMIT"), True)
                If toks.Any(Function(t) t.IsWord("BEGIN")) Then BeginTx()
                Done(more, &HD5, 0, token) : Return
        End Select
        Dim st = rw.Rewrite(toks)
        If Trace Then Console.Error.WriteLine("sql: " & st.Sql)
        If ImplicitTx AndAlso TxId = 0 AndAlso kind <> "OTHER" Then BeginTx()
        Using cmd = Db.CreateCommand()
            cmd.CommandText = st.Sql
            If values IsNot Nothing Then
                For Each kv In values
                    cmd.Parameters.AddWithValue(kv.Key, If(kv.Value, DBNull.Value))
                Next
            End If
            Using rd = cmd.ExecuteReader()
                If rd.FieldCount = 0 Then
                    Dim cur = If(kind = "INSERT", &HC3, If(kind = "UPDATE", &HC5, If(kind = "DELETE", &HC4, 0)))
                    Done(more Or If(cur <> 0, &H10, 0), cur, Math.Max(0, rd.RecordsAffected), token)
                    Return
                End If
                Dim rows As New List(Of Object())
                Dim decl(rd.FieldCount - 1) As String
                While rd.Read()
                    Dim row(rd.FieldCount - 1) As Object
                    rd.GetValues(row)
                    rows.Add(row)
                    If rows.Count = 1 Then
                        For i = 0 To rd.FieldCount - 1 : decl(i) = rd.GetDataTypeName(i) : Next
                    End If
                End While
                If rows.Count = 0 Then
                    For i = 0 To rd.FieldCount - 1
                        Try
                            decl(i) = rd.GetDataTypeName(i)
                        Catch ex As Exception
                        End Try
                    Next
                End If
                Dim cols As New List(Of TdsColumn)
                For i = 0 To rd.FieldCount - 1
                    Dim name = rd.GetName(i)
                    Dim hint As String = Nothing
                    st.Hints.TryGetValue(name, hint)
                    If name.StartsWith("~") Then name = ""
                    Dim ci = i
                    cols.Add(TdsColumn.Choose(name, decl(i), hint, rows.Select(Function(r) r(ci))))
                Next
                WriteResult(cols, rows)
                Done(more Or &H10, &HC1, rows.Count, token)
            End Using
        End Using
    End Sub

    Private Sub WriteResult(cols As List(Of TdsColumn), rows As List(Of Object()))
        W.Write(CByte(&H81)) : W.Write(CUShort(cols.Count))
        For Each c In cols
            c.WriteMeta(W)
            BVarchar(c.Name)
        Next
        For Each r In rows
            W.Write(CByte(&HD1))
            For i = 0 To cols.Count - 1
                cols(i).WriteValue(W, r(i))
            Next
        Next
    End Sub
End Class
