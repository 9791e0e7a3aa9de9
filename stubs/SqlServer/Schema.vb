' A stand-in for SQL Server, not the real thing: creates the SQLite database from the T-SQL DDL in
' database/*.sql, remembers each column's SQL Server type, and gives every SQLite connection the
' functions that stand in for T-SQL's (and for the DDL's scalar functions).
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports Microsoft.Data.Sqlite

Public Class Schema
    Public ReadOnly Columns As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Funcs As New List(Of (Name As String, Params As List(Of String), Sql As String))
    Private FuncConn As SqliteConnection
    Shared RowVersion As Long = DateTime.UtcNow.Ticks

    Public Shared Function Normalize(t As String) As String
        t = t.ToLowerInvariant()
        Select Case t
            Case "integer" : Return "int"
            Case "timestamp", "rowversion" : Return "rowversion"
            Case "double" : Return "float"
            Case "text" : Return "ntext"
            Case "nchar", "sysname" : Return "nvarchar"
            Case "char" : Return "varchar"
            Case "smalldatetime", "date", "datetime2" : Return "datetime"
            Case "binary" : Return "varbinary"
        End Select
        Return t
    End Function

    Public Function [TypeOf](table As String, column As String) As String
        Dim cols As Dictionary(Of String, String) = Nothing
        Dim t As String = Nothing
        If Columns.TryGetValue(table, cols) AndAlso cols.TryGetValue(column, t) Then Return t
        Return Nothing
    End Function

    ''' <summary>Reads the DDL; builds the database file when it does not exist yet.</summary>
    Public Sub Load(ddlFolder As String, dbFile As String)
        Dim create = Not File.Exists(dbFile)
        Dim script As New List(Of String)
        Dim rw As New TSql(Me)
        For Each f In Directory.GetFiles(ddlFolder, "*.sql").OrderBy(Function(x) x)
            Dim batch As New StringBuilder
            For Each line In File.ReadAllLines(f).Concat({"GO"})
                If line.Trim().Equals("GO", StringComparison.OrdinalIgnoreCase) Then
                    Dim toks = TSql.Tokenize(batch.ToString())
                    batch.Clear()
                    If toks.Count > 2 AndAlso toks(0).IsWord("CREATE") Then script.AddRange(Translate(toks, rw))
                Else
                    batch.AppendLine(line)
                End If
            Next
        Next
        FuncConn = New SqliteConnection("Data Source=:memory:")
        FuncConn.Open()
        Register(FuncConn, Function() 0)
        If create Then
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(dbFile)))
            Using c = Open(dbFile, Function() 0)
                Using cmd = c.CreateCommand()
                    cmd.CommandText = "PRAGMA journal_mode=WAL"
                    cmd.ExecuteNonQuery()
                    For Each s In script
                        cmd.CommandText = s
                        cmd.ExecuteNonQuery()
                    Next
                End Using
            End Using
        End If
    End Sub

    Private Function Translate(toks As List(Of Tok), rw As TSql) As List(Of String)
        Dim r As New List(Of String)
        Dim kind = toks(1).Text.ToUpperInvariant()
        Dim nameAt = If(toks(2).IsWord("dbo") AndAlso toks(3).IsOp("."), 4, 2)
        Dim name = toks(nameAt).Text
        If kind = "TABLE" Then
            Dim nodes = TSql.Tree(toks)
            Dim cols As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Columns(name) = cols
            Dim defs As New List(Of String)
            Dim hasIdentity = toks.Any(Function(t) t.IsWord("IDENTITY"))
            Dim rowversion As String = Nothing
            Dim items = nodes.Last().Kids
            For Each def In TSql.SplitCommas(items).Where(Function(x) x.Count > 0)
                Dim first = def(0).T
                If first.IsWord("CONSTRAINT", "PRIMARY", "FOREIGN", "UNIQUE", "CHECK") Then Continue For
                Dim ty = Normalize(def(1).T.Text)
                cols(first.Text) = ty
                Dim sb As New StringBuilder("[" & first.Text & "] ")
                If def.Any(Function(n) n.T IsNot Nothing AndAlso n.T.IsWord("IDENTITY")) Then
                    ' Any IDENTITY column becomes a SQLite autoincrement key numbered from 1 in
                    ' steps of 1; the seed and increment that SQL Server would honour are not
                    ' carried over.
                    sb.Append("integer primary key autoincrement")
                Else
                    sb.Append(ty)
                    ' NOCASE folds only ASCII letters, whereas SQL Server's case-insensitive
                    ' collations also fold accented and other letters.
                    If ty.Contains("char") OrElse ty = "ntext" Then sb.Append(" collate nocase")
                    If def.Any(Function(n) n.T IsNot Nothing AndAlso n.T.IsWord("PRIMARY")) AndAlso Not hasIdentity Then sb.Append(" primary key")
                    Dim d = def.FindIndex(Function(n) n.T IsNot Nothing AndAlso n.T.IsWord("DEFAULT"))
                    If d >= 0 Then sb.Append(" default " & DefaultExpr(def, d + 1, rw))
                End If
                If ty = "rowversion" Then rowversion = first.Text
                defs.Add(sb.ToString())
            Next
            r.Add("CREATE TABLE [" & name & "] (" & String.Join(", ", defs) & ")")
            If rowversion IsNot Nothing Then
                Dim upd = "UPDATE [" & name & "] SET [" & rowversion & "] = tsql_rowversion() WHERE rowid = NEW.rowid; END"
                r.Add("CREATE TRIGGER [" & name & "_rv_ins] AFTER INSERT ON [" & name & "] BEGIN " & upd)
                r.Add("CREATE TRIGGER [" & name & "_rv_upd] AFTER UPDATE ON [" & name & "] WHEN NEW.[" & rowversion & "] IS OLD.[" & rowversion & "] BEGIN " & upd)
            End If
        ElseIf kind = "VIEW" Then
            Dim a = toks.FindIndex(Function(t) t.IsWord("AS"))
            r.Add("CREATE VIEW [" & name & "] AS " & rw.Rewrite(toks.GetRange(a + 1, toks.Count - a - 1)).Sql)
        ElseIf kind = "FUNCTION" Then
            Dim nodes = TSql.Tree(toks.GetRange(nameAt + 1, toks.Count - nameAt - 1))
            Dim params = TSql.SplitCommas(nodes(0).Kids).Where(Function(x) x.Count > 0).Select(Function(p) p(0).T.Text.ToLowerInvariant()).ToList()
            Dim ret = toks.FindIndex(Function(t) t.IsWord("RETURN"))
            Dim endAt = toks.FindLastIndex(Function(t) t.IsWord("END"))
            Dim body = New List(Of Tok) From {New Tok("i"c, "SELECT")}
            body.AddRange(toks.GetRange(ret + 1, endAt - ret - 1))
            Funcs.Add((name, params, rw.Rewrite(body).Sql))
        End If
        Return r
    End Function

    Private Function DefaultExpr(def As List(Of Node), i As Integer, rw As TSql) As String
        Dim nd = def(i)
        If nd.T IsNot Nothing AndAlso nd.T.IsWord("NEWID") Then
            Return "(upper(hex(randomblob(4))||'-'||hex(randomblob(2))||'-'||hex(randomblob(2))||'-'||hex(randomblob(2))||'-'||hex(randomblob(6))))"
        End If
        If nd.T IsNot Nothing AndAlso nd.T.IsWord("GETDATE") Then Return "(strftime('%Y-%m-%d %H:%M:%f','now','localtime'))"
        If nd.IsGroup Then Return "(" & rw.Render(nd.Kids) & ")"
        If nd.T.IsOp("-") Then Return "-" & def(i + 1).T.Text
        Return nd.T.Text
    End Function

    ''' <summary>Opens a connection to the database with the T-SQL stand-in functions.</summary>
    Public Function Open(dbFile As String, tranCount As Func(Of Integer)) As SqliteConnection
        Dim c As New SqliteConnection("Data Source=" & dbFile & ";Default Timeout=30")
        c.Open()
        Register(c, tranCount)
        Using cmd = c.CreateCommand()
            cmd.CommandText = "PRAGMA busy_timeout=30000"
            cmd.ExecuteNonQuery()
        End Using
        Return c
    End Function

    Private Sub Register(c As SqliteConnection, tranCount As Func(Of Integer))
        c.CreateFunction(Of Object, Object, Object)("tsql_add", AddressOf Add)
        c.CreateFunction(Of Object, Object)("tsql_len", Function(a) If(IsNull(a), Nothing, CObj(CLng(Str(a).TrimEnd(" "c).Length))))
        c.CreateFunction(Of Object, Object)("tsql_datalength", AddressOf DataLength)
        c.CreateFunction(Of Object, Object, Object, Object)("tsql_charindex", AddressOf CharIndex)
        c.CreateFunction(Of Object, Object, Object, Object)("tsql_substring", AddressOf Substring)
        ' Gives the clock to the exact millisecond, while SQL Server's datetime rounds to steps of
        ' .000, .003 and .007 seconds.
        c.CreateFunction(Of Object)("tsql_getdate", Function() DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff"))
        c.CreateFunction(Of Object)("tsql_newid", Function() Guid.NewGuid().ToString().ToUpperInvariant())
        c.CreateFunction(Of Object)("tsql_rowversion", AddressOf NextRowVersion)
        c.CreateFunction(Of Object)("tsql_trancount", Function() CLng(tranCount()))
        c.CreateFunction(Of Object, Object, Object, Object, Object, Object)("tsql_convert", AddressOf Convert)
        c.CreateFunction(Of Object, Object, Object)("tsql_to", Function(t, v) [To](CStr(t), v))
        c.CreateFunction(Of Object, Object)("tsql_dt", Function(v) If(TypeOf v Is String AndAlso CStr(v) <> "", [To]("datetime", v), v))
        For Each f In Funcs
            Dim fn = f
            If fn.Params.Count = 5 Then
                ' Only user functions with exactly five parameters are registered; a DDL function
                ' with any other count cannot be called here, unlike on SQL Server.
                c.CreateFunction(Of Object, Object, Object, Object, Object, Object)(fn.Name, Function(a, b, d, e, g) CallUserFunction(fn.Sql, fn.Params, {a, b, d, e, g}))
            End If
        Next
    End Sub

    Private Function CallUserFunction(sql As String, names As List(Of String), args As Object()) As Object
        SyncLock FuncConn
            Using cmd = FuncConn.CreateCommand()
                cmd.CommandText = sql
                For i = 0 To names.Count - 1
                    cmd.Parameters.AddWithValue(names(i), If(IsNull(args(i)), DBNull.Value, args(i)))
                Next
                Dim v = cmd.ExecuteScalar()
                Return If(IsNull(v), Nothing, v)
            End Using
        End SyncLock
    End Function

    Private Shared Function NextRowVersion() As Object
        ' The counter starts from the clock at process start and lives only in memory, whereas SQL
        ' Server keeps one database-wide rowversion counter stored with the database.
        Dim b = BitConverter.GetBytes(Threading.Interlocked.Increment(RowVersion))
        Array.Reverse(b)
        Return b
    End Function

    ' ---------------------------------------------------------------- T-SQL semantics
    Public Shared Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    Public Shared Function Str(v As Object) As String
        ' Doubles are written round-trippable in full, while SQL Server's default float-to-text
        ' conversion keeps at most six significant digits.
        If TypeOf v Is Double Then Return CDbl(v).ToString("R", CultureInfo.InvariantCulture)
        If TypeOf v Is Byte() Then Return Encoding.Unicode.GetString(CType(v, Byte()))
        Return System.Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    Private Shared Function Add(a As Object, b As Object) As Object
        If IsNull(a) OrElse IsNull(b) Then Return Nothing
        ' A string plus a number concatenates here; SQL Server instead converts the string to the
        ' number's type and adds, failing when the string is not numeric.
        If TypeOf a Is String OrElse TypeOf b Is String Then Return Str(a) & Str(b)
        If TypeOf a Is Byte() AndAlso TypeOf b Is Byte() Then Return CType(a, Byte()).Concat(CType(b, Byte())).ToArray()
        If TypeOf a Is Double OrElse TypeOf b Is Double Then Return CDbl(a) + CDbl(b)
        Return CLng(a) + CLng(b)
    End Function

    Private Shared Function DataLength(a As Object) As Object
        If IsNull(a) Then Return Nothing
        If TypeOf a Is Byte() Then Return CLng(CType(a, Byte()).Length)
        ' Every string counts two bytes per character, as nvarchar does, although SQL Server gives
        ' one byte per character for varchar; datetimes, held as text, count as strings, where SQL
        ' Server gives 8; other values give 4, though SQL Server gives 8 for bigint.
        If TypeOf a Is String Then Return CLng(CStr(a).Length * 2)
        If TypeOf a Is Double Then Return 8L
        Return 4L
    End Function

    Private Shared Function CharIndex(find As Object, s As Object, start As Object) As Object
        If IsNull(find) OrElse IsNull(s) Then Return Nothing
        Dim st = If(IsNull(start), 1, Math.Max(1, CInt(start)))
        Dim text = Str(s)
        If st > text.Length Then Return 0L
        Return CLng(text.IndexOf(Str(find), st - 1, StringComparison.OrdinalIgnoreCase) + 1)
    End Function

    ' SUBSTRING(s, start, length): characters start .. start+length-1, positions below 1 cut off.
    Private Shared Function Substring(s As Object, start As Object, length As Object) As Object
        If IsNull(s) OrElse IsNull(start) OrElse IsNull(length) Then Return Nothing
        If CLng(length) < 0 Then Throw New Exception("[537] Invalid length parameter passed to the substring function.")
        Dim first = Math.Max(1L, CLng(start)), last = CLng(start) + CLng(length) - 1
        If TypeOf s Is Byte() Then
            Dim b = CType(s, Byte())
            last = Math.Min(last, b.Length)
            Return If(last < first, New Byte() {}, b.Skip(CInt(first - 1)).Take(CInt(last - first + 1)).ToArray())
        End If
        Dim text = Str(s)
        last = Math.Min(last, text.Length)
        Return If(last < first, "", text.Substring(CInt(first - 1), CInt(last - first + 1)))
    End Function

    ' CONVERT(type[(size)], value[, style]); the source type tells datetimes apart from text.
    Private Shared Function Convert(ty As Object, size As Object, v As Object, style As Object, src As Object) As Object
        If IsNull(v) Then Return Nothing
        Dim t = Normalize(CStr(ty))
        If t.Contains("char") Then
            Dim s As String
            Dim isDate = CStr(src) = "datetime" OrElse (CInt(style) <> 0 AndAlso CStr(src) = "" AndAlso TypeOf v Is String AndAlso
                         Text.RegularExpressions.Regex.IsMatch(CStr(v), "^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$"))
            If isDate AndAlso TypeOf v Is String Then
                Dim d = ParseDate(CStr(v))
                Select Case CInt(style)
                    Case 120, 20 : s = d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                    Case 121, 21 : s = d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
                    Case 23 : s = d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
                    Case 103 : s = d.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
                    Case 101 : s = d.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture)
                    Case 108 : s = d.ToString("HH:mm:ss", CultureInfo.InvariantCulture)
                    Case Else : s = d.ToString("MMM dd yyyy hh:mmtt", CultureInfo.InvariantCulture).Replace(" 0", "  ")
                End Select
            Else
                s = Str(v)
            End If
            Dim n = If(IsNull(size), 30, CInt(size))
            Return If(n > 0 AndAlso s.Length > n, s.Substring(0, n), s)
        End If
        Return [To](t, v)
    End Function

    Public Shared Function ParseDate(s As String) As DateTime
        Dim d As DateTime
        If DateTime.TryParse(s.Trim(), CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
        Throw New Exception("[241] Conversion failed when converting date and/or time from character string.")
    End Function

    ''' <summary>A value given for a column of type t, stored as SQL Server would store it.</summary>
    Public Shared Function [To](t As String, v As Object) As Object
        If IsNull(v) Then Return Nothing
        Dim s = TryCast(v, String)
        Select Case t
            Case "int", "smallint", "tinyint", "bigint"
                If s IsNot Nothing Then
                    s = s.Trim()
                    If s = "" Then Return 0L
                    Dim l As Long
                    If Long.TryParse(s, NumberStyles.Integer, CultureInfo.InvariantCulture, l) Then Return l
                    Throw New Exception("[245] Conversion failed when converting the nvarchar value '" & s & "' to data type " & t & ".")
                End If
                If TypeOf v Is Double Then Return CLng(Math.Truncate(CDbl(v)))
            Case "bit"
                If s IsNot Nothing Then
                    s = s.Trim()
                    If s = "" OrElse s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return 0L
                    If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1L
                    Dim d As Double
                    If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return If(d <> 0, 1L, 0L)
                    Throw New Exception("[245] Conversion failed when converting the nvarchar value '" & s & "' to data type bit.")
                End If
                If TypeOf v Is Long OrElse TypeOf v Is Double Then Return If(CDbl(v) <> 0, 1L, 0L)
            Case "real", "float", "money", "decimal", "numeric", "smallmoney"
                If s IsNot Nothing Then
                    s = s.Trim()
                    If s = "" Then Return 0.0
                    Dim d As Double
                    If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
                    Throw New Exception("[8114] Error converting data type nvarchar to " & t & ".")
                End If
            Case "datetime"
                If s IsNot Nothing Then
                    If s.Trim() = "" Then Return "1900-01-01 00:00:00.000"
                    Return ParseDate(s).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
                End If
                If TypeOf v Is Long OrElse TypeOf v Is Double Then Return New DateTime(1900, 1, 1).AddDays(CDbl(v)).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
            Case "nvarchar", "varchar", "ntext"
                If TypeOf v Is Long OrElse TypeOf v Is Double Then Return Str(v)
            Case "uniqueidentifier"
                If TypeOf v Is Byte() AndAlso CType(v, Byte()).Length = 16 Then Return New Guid(CType(v, Byte())).ToString().ToUpperInvariant()
                If s IsNot Nothing Then Return Guid.Parse(s).ToString().ToUpperInvariant()
        End Select
        Return v
    End Function
End Class
