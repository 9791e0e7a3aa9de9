' A stand-in for SQL Server, not the real thing: turns the T-SQL the programs send into SQLite SQL.
' It splits a batch into statements and rewrites each one (names, functions, TOP, "+", datetime
' comparisons, values given to typed columns); the statement itself then runs on the SQLite data.
Imports System.Text

''' <summary>
''' Tokenize turns a batch into typed tokens, Split cuts the token list into statements, and Rewrite
''' turns each statement into SQLite text. Rewrite first strips "dbo" prefixes and records the table
''' names and aliases in the statement, so that ColumnType can look up column types while the
''' statement is rendered. It then builds a tree of parenthesized groups and renders it, with SELECT
''' lists, INSERT values and UPDATE assignments handled by their own methods. The Tables and Aliases
''' fields are shared instance state, and Rewrite resets them for each statement. Counter is never
''' reset, so generated column names keep growing for the life of the instance.
''' </summary>
Public Class Tok
    Public Kind As Char ' i identifier/keyword, s string, n number, p @param, v @@variable, o operator
    Public Text As String
    Public Quoted As Boolean
    Public Sub New(k As Char, t As String, Optional q As Boolean = False)
        Kind = k : Text = t : Quoted = q
    End Sub
    Public Function IsWord(ParamArray words() As String) As Boolean
        If Kind <> "i"c OrElse Quoted Then Return False
        For Each w In words
            If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
    Public Function IsOp(o As String) As Boolean
        Return Kind = "o"c AndAlso Text = o
    End Function
    Public Function Render() As String
        If Kind = "i"c AndAlso Quoted Then Return "[" & Text & "]"
        Return Text
    End Function
End Class

''' <summary>A parenthesized group or a token.</summary>
Public Class Node
    Public T As Tok
    Public Kids As List(Of Node)
    Public ReadOnly Property IsGroup As Boolean
        Get
            Return Kids IsNot Nothing
        End Get
    End Property
End Class

''' <summary>One statement rewritten for SQLite.</summary>
Public Class Stmt
    Public Kind As String ' SELECT, INSERT, UPDATE, DELETE, SET, BEGIN, COMMIT, ROLLBACK, IFTRAN, OTHER
    Public Sql As String
    Public Toks As List(Of Tok)
    Public Hints As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
End Class

Public Class TSql
    Shared ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "AS", "ON", "JOIN", "INNER", "LEFT", "RIGHT", "OUTER", "FULL",
        "CROSS", "GROUP", "BY", "ORDER", "HAVING", "WHEN", "THEN", "ELSE", "END", "CASE", "IS", "LIKE", "IN", "BETWEEN",
        "DISTINCT", "INTO", "VALUES", "SET", "UPDATE", "INSERT", "DELETE", "UNION", "ALL", "ASC", "DESC", "LIMIT",
        "EXISTS", "TOP", "PERCENT", "WITH", "NOLOCK", "ESCAPE"}
    Shared ReadOnly Comparisons As New HashSet(Of String) From {"=", "<>", "!=", "<", ">", "<=", ">=", "!<", "!>"}

    ' ---------------------------------------------------------------- tokens
    Public Shared Function Tokenize(sql As String) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0, n = sql.Length
        While i < n
            Dim c = sql(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf(0) : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2) : i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                ' The N prefix is skipped and the token keeps only the quoted text, so N'..' and
                ' '..' become the same literal here, while SQL Server types the first as nvarchar.
                If c <> "'"c Then i += 1
                Dim s = i : i += 1
                While i < n
                    If sql(i) = "'"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "'"c Then i += 2 : Continue While
                        Exit While
                    End If
                    i += 1
                End While
                i += 1
                r.Add(New Tok("s"c, sql.Substring(s, Math.Min(i, n) - s)))
            ElseIf c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c)
                Dim sb As New StringBuilder : i += 1
                While i < n
                    If sql(i) = close Then
                        If i + 1 < n AndAlso sql(i + 1) = close Then sb.Append(close) : i += 2 : Continue While
                        Exit While
                    End If
                    sb.Append(sql(i)) : i += 1
                End While
                i += 1
                r.Add(New Tok("i"c, sb.ToString(), True))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                Dim s = i
                While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) Then
                    i += 1
                    If i < n AndAlso (sql(i) = "+"c OrElse sql(i) = "-"c) Then i += 1
                    While i < n AndAlso Char.IsDigit(sql(i)) : i += 1 : End While
                End If
                r.Add(New Tok("n"c, sql.Substring(s, i - s)))
            ElseIf c = "@"c Then
                Dim s = i : i += 1
                If i < n AndAlso sql(i) = "@"c Then i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse "_#@$".Contains(sql(i))) : i += 1 : End While
                Dim t = sql.Substring(s, i - s)
                r.Add(New Tok(If(t.StartsWith("@@"), "v"c, "p"c), t))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim s = i
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse "_#$".Contains(sql(i))) : i += 1 : End While
                r.Add(New Tok("i"c, sql.Substring(s, i - s)))
            ElseIf c = "?"c Then
                r.Add(New Tok("p"c, "?")) : i += 1
            Else
                Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
                If {"<>", "!=", ">=", "<=", "!<", "!>", "||"}.Contains(two) Then
                    r.Add(New Tok("o"c, two)) : i += 2
                Else
                    r.Add(New Tok("o"c, c.ToString())) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    ''' <summary>Splits a batch at ";" and where a new statement keyword starts at the top level.</summary>
    Public Shared Function Split(toks As List(Of Tok)) As List(Of List(Of Tok))
        Dim all As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim depth = 0, caseDepth = 0
        For Each t In toks
            If t.IsOp("(") Then depth += 1
            If t.IsOp(")") Then depth -= 1
            If t.IsWord("CASE") Then caseDepth += 1
            If t.IsWord("END") AndAlso caseDepth > 0 Then caseDepth -= 1 : cur.Add(t) : Continue For
            If depth = 0 AndAlso t.IsOp(";") Then
                If cur.Count > 0 Then all.Add(cur)
                cur = New List(Of Tok) : Continue For
            End If
            If depth = 0 AndAlso caseDepth = 0 AndAlso cur.Count > 0 AndAlso StartsStatement(t, cur) Then
                all.Add(cur) : cur = New List(Of Tok)
            End If
            cur.Add(t)
        Next
        If cur.Count > 0 Then all.Add(cur)
        Return all
    End Function

    Private Shared Function StartsStatement(t As Tok, cur As List(Of Tok)) As Boolean
        Dim first = cur(0), prev = cur(cur.Count - 1)
        If t.IsWord("INSERT", "DELETE", "DECLARE", "EXEC", "EXECUTE", "COMMIT", "ROLLBACK", "SAVE") Then
            Return Not first.IsWord("IF") OrElse cur.Count > 4
        End If
        If t.IsWord("BEGIN") Then Return Not first.IsWord("IF")
        If t.IsWord("UPDATE") Then Return Not first.IsWord("IF")
        If t.IsWord("SET") Then Return Not first.IsWord("UPDATE")
        If t.IsWord("SELECT") Then
            If prev.IsWord("UNION", "ALL", "EXCEPT", "INTERSECT") Then Return False
            If first.IsWord("INSERT") AndAlso Not cur.Any(Function(x) x.IsWord("VALUES")) Then Return False
            If first.IsWord("IF") AndAlso cur.Count <= 4 Then Return False
            Return True
        End If
        Return False
    End Function

    ' ---------------------------------------------------------------- statement rewriting
    Private ReadOnly Schema As Schema
    Private Tables As New List(Of String)
    Private Aliases As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private Counter As Integer

    Public Sub New(schema As Schema)
        Me.Schema = schema
    End Sub

    Public Shared Function Classify(toks As List(Of Tok)) As String
        Dim f = toks(0)
        If f.IsWord("SELECT") OrElse f.IsOp("(") Then Return "SELECT"
        If f.IsWord("INSERT", "UPDATE", "DELETE", "SET", "COMMIT", "ROLLBACK") Then Return f.Text.ToUpperInvariant()
        If f.IsWord("BEGIN") AndAlso toks.Count > 1 AndAlso toks(1).IsWord("TRAN", "TRANSACTION") Then Return "BEGIN"
        If f.IsWord("IF") AndAlso toks.Count > 1 AndAlso toks(1).Text.ToUpperInvariant() = "@@TRANCOUNT" Then Return "IFTRAN"
        If f.IsWord("CREATE") Then Return "CREATE"
        Return "OTHER"
    End Function

    Public Function Rewrite(toks As List(Of Tok)) As Stmt
        Dim st As New Stmt With {.Toks = toks, .Kind = Classify(toks)}
        toks = StripSchemaNames(toks)
        Tables.Clear() : Aliases.Clear()
        For i = 0 To toks.Count - 2
            If toks(i).IsWord("FROM", "JOIN", "UPDATE", "INTO") AndAlso toks(i + 1).Kind = "i"c Then
                Dim j = i + 1
                While j + 2 < toks.Count AndAlso toks(j + 1).IsOp(".") : j += 2 : End While
                Dim name = toks(j).Text
                Tables.Add(name)
                Dim k = j + 1
                If k < toks.Count AndAlso toks(k).IsWord("AS") Then k += 1
                If k < toks.Count AndAlso toks(k).Kind = "i"c AndAlso Not Keywords.Contains(toks(k).Text) Then Aliases(toks(k).Text) = name
            ElseIf toks(i).IsOp(")") AndAlso toks(i + 1).IsWord("AS") AndAlso i + 2 < toks.Count Then
                Aliases(toks(i + 2).Text) = ""
            End If
        Next
        ' SELECT TOP n / TOP (n) [PERCENT]
        Dim limit As String = Nothing
        If st.Kind = "SELECT" Then
            Dim p = If(toks.Count > 1 AndAlso toks(1).IsWord("DISTINCT"), 2, 1)
            If p < toks.Count AndAlso toks(p).IsWord("TOP") Then
                Dim cnt As Integer
                If toks(p + 1).IsOp("(") Then cnt = 3 : limit = toks(p + 2).Text Else cnt = 1 : limit = toks(p + 1).Text
                ' With PERCENT, limit is cleared and TOP is still removed, so the statement
                ' returns every row, while SQL Server returns that share of them.
                If p + cnt + 1 < toks.Count AndAlso toks(p + cnt + 1).IsWord("PERCENT") Then cnt += 1 : limit = Nothing
                toks = New List(Of Tok)(toks) : toks.RemoveRange(p, cnt + 1)
            End If
        End If
        Dim nodes = Tree(toks)
        Dim sb As New StringBuilder
        If st.Kind = "SELECT" AndAlso nodes(0).T IsNot Nothing Then
            sb.Append(SelectText(nodes, st))
        ElseIf st.Kind = "INSERT" Then
            sb.Append(InsertText(nodes))
        ElseIf st.Kind = "UPDATE" Then
            sb.Append(UpdateText(nodes))
        Else
            sb.Append(Render(nodes))
        End If
        If limit IsNot Nothing Then sb.Append(" LIMIT " & limit)
        st.Sql = sb.ToString()
        Return st
    End Function

    ''' <summary>dbo.x, [dbo].[x] and db.dbo.x become x.</summary>
    Private Shared Function StripSchemaNames(toks As List(Of Tok)) As List(Of Tok)
        Dim r As New List(Of Tok)
        For i = 0 To toks.Count - 1
            Dim t = toks(i)
            ' Only a schema named dbo is removed, along with any database name before it; other
            ' schema prefixes are left in the SQL, while SQL Server resolves any schema.
            If t.Kind = "i"c AndAlso String.Equals(t.Text, "dbo", StringComparison.OrdinalIgnoreCase) AndAlso i + 1 < toks.Count AndAlso toks(i + 1).IsOp(".") Then
                If r.Count >= 2 AndAlso r(r.Count - 1).IsOp(".") AndAlso r(r.Count - 2).Kind = "i"c Then r.RemoveRange(r.Count - 2, 2)
                toks(i + 1) = New Tok("o"c, "") ' the dot after dbo
                Continue For
            End If
            If t.Kind = "o"c AndAlso t.Text = "" Then Continue For
            If t.Kind = "p"c Then t = New Tok("p"c, t.Text.ToLowerInvariant())
            r.Add(t)
        Next
        Return r
    End Function

    Public Shared Function Tree(toks As List(Of Tok)) As List(Of Node)
        Dim stack As New Stack(Of List(Of Node))
        Dim cur As New List(Of Node)
        For Each t In toks
            If t.IsOp("(") Then
                stack.Push(cur) : cur = New List(Of Node)
            ElseIf t.IsOp(")") AndAlso stack.Count > 0 Then
                Dim g As New Node With {.Kids = cur}
                cur = stack.Pop() : cur.Add(g)
            Else
                cur.Add(New Node With {.T = t})
            End If
        Next
        While stack.Count > 0
            Dim g As New Node With {.Kids = cur}
            cur = stack.Pop() : cur.Add(g)
        End While
        Return cur
    End Function

    Friend Shared Function SplitCommas(nodes As List(Of Node)) As List(Of List(Of Node))
        Dim r As New List(Of List(Of Node)) From {New List(Of Node)}
        For Each nd In nodes
            If nd.T IsNot Nothing AndAlso nd.T.IsOp(",") Then r.Add(New List(Of Node)) Else r(r.Count - 1).Add(nd)
        Next
        Return r
    End Function

    ' SELECT list: each item is rewritten, unnamed expressions get an empty name, and expressions get a type hint.
    Private Function SelectText(nodes As List(Of Node), st As Stmt) As String
        Dim p = 1
        Dim head = "SELECT "
        If nodes.Count > 1 AndAlso nodes(1).T IsNot Nothing AndAlso nodes(1).T.IsWord("DISTINCT") Then head &= "DISTINCT " : p = 2
        Dim e = p
        While e < nodes.Count AndAlso Not (nodes(e).T IsNot Nothing AndAlso nodes(e).T.IsWord("FROM", "INTO", "UNION", "WHERE", "ORDER", "GROUP"))
            e += 1
        End While
        Dim items = SplitCommas(nodes.GetRange(p, e - p))
        Dim parts As New List(Of String)
        For Each item In items
            If item.Count = 0 Then Continue For
            Dim aliasName As String = Nothing
            Dim expr = item
            Dim last = item(item.Count - 1)
            If item.Count >= 2 AndAlso last.T IsNot Nothing AndAlso (last.T.Kind = "i"c OrElse last.T.Kind = "s"c) AndAlso Not Keywords.Contains(last.T.Text) OrElse
               item.Count >= 2 AndAlso last.T IsNot Nothing AndAlso last.T.Quoted Then
                Dim before = item(item.Count - 2)
                If before.T IsNot Nothing AndAlso before.T.IsWord("AS") Then
                    aliasName = last.T.Text : expr = item.GetRange(0, item.Count - 2)
                ElseIf before.T Is Nothing OrElse before.T.Kind <> "o"c Then
                    aliasName = last.T.Text : expr = item.GetRange(0, item.Count - 1)
                End If
                If aliasName IsNot Nothing AndAlso last.T.Kind = "s"c Then aliasName = aliasName.Trim("'"c)
            End If
            Dim col = ColumnRef(expr)
            Dim isStar = expr.Count >= 1 AndAlso expr(expr.Count - 1).T IsNot Nothing AndAlso expr(expr.Count - 1).T.IsOp("*")
            Dim text = Render(expr)
            ' SQL Server names a column as the query writes it, an expression without alias not at all
            If aliasName Is Nothing AndAlso col IsNot Nothing Then aliasName = col(col.Count - 1)
            If aliasName Is Nothing AndAlso Not isStar Then Counter += 1 : aliasName = "~" & Counter
            If aliasName IsNot Nothing Then
                Dim hint = TypeHint(expr)
                If hint IsNot Nothing Then st.Hints(aliasName) = hint
                text &= " AS [" & aliasName & "]"
            End If
            parts.Add(text)
        Next
        Return head & String.Join(", ", parts) & " " & Render(nodes.GetRange(e, nodes.Count - e))
    End Function

    ''' <summary>The SQL Server type an expression gives, where the value alone would not tell it.</summary>
    Private Function TypeHint(expr As List(Of Node)) As String
        If expr.Count = 0 Then Return Nothing
        Dim col = ColumnRef(expr)
        If col IsNot Nothing Then Return ColumnType(col)
        Dim f = expr(0).T
        If f Is Nothing Then
            If expr.Count = 1 Then Return TypeHint(expr(0).Kids)
            Return Nothing
        End If
        If f.Kind = "v"c AndAlso f.Text.ToUpperInvariant() = "@@IDENTITY" Then Return "numeric"
        If expr.Count = 2 AndAlso expr(1).IsGroup AndAlso f.Kind = "i"c Then
            Dim args = SplitCommas(expr(1).Kids)
            Select Case f.Text.ToUpperInvariant()
                Case "SCOPE_IDENTITY" : Return "numeric"
                Case "COUNT", "LEN", "CHARINDEX", "DATALENGTH" : Return "int"
                Case "ISNULL", "COALESCE", "MIN", "MAX", "SUM", "AVG" : Return TypeHint(args(0))
                Case "CONVERT", "CAST"
                    If f.Text.ToUpperInvariant() = "CAST" Then
                        Dim k = args(0).FindIndex(Function(x) x.T IsNot Nothing AndAlso x.T.IsWord("AS"))
                        If k >= 0 AndAlso k + 1 < args(0).Count Then Return Schema.Normalize(args(0)(k + 1).T.Text)
                        Return Nothing
                    End If
                    If args(0).Count > 0 AndAlso args(0)(0).T IsNot Nothing Then Return Schema.Normalize(args(0)(0).T.Text)
            End Select
        End If
        Return Nothing
    End Function

    ''' <summary>The identifier parts when the nodes are one column reference (maybe in parentheses).</summary>
    Private Shared Function ColumnRef(nodes As List(Of Node)) As List(Of String)
        If nodes.Count = 1 AndAlso nodes(0).IsGroup Then Return ColumnRef(nodes(0).Kids)
        If nodes.Count = 0 OrElse nodes.Count Mod 2 = 0 Then Return Nothing
        Dim parts As New List(Of String)
        For i = 0 To nodes.Count - 1
            Dim t = nodes(i).T
            If t Is Nothing Then Return Nothing
            If i Mod 2 = 0 Then
                If t.Kind <> "i"c OrElse (Not t.Quoted AndAlso Keywords.Contains(t.Text)) Then Return Nothing
                parts.Add(t.Text)
            ElseIf Not t.IsOp(".") Then
                Return Nothing
            End If
        Next
        If parts.Count = 1 AndAlso parts(0).ToUpperInvariant() = "NULL" Then Return Nothing
        Return parts
    End Function

    Private Function ColumnType(parts As List(Of String)) As String
        Dim col = parts(parts.Count - 1)
        If parts.Count >= 2 Then
            Dim q = parts(parts.Count - 2)
            Dim tbl As String = Nothing
            If Not Aliases.TryGetValue(q, tbl) Then tbl = q
            If tbl = "" Then Return Nothing
            Return Schema.TypeOf(tbl, col)
        End If
        For Each tbl In Tables
            Dim ty = Schema.TypeOf(tbl, col)
            If ty IsNot Nothing Then Return ty
        Next
        Return Nothing
    End Function

    ' INSERT INTO t (cols) VALUES (...): each value is converted to its column's type as SQL Server would.
    Private Function InsertText(nodes As List(Of Node)) As String
        Dim v = nodes.FindIndex(Function(x) x.T IsNot Nothing AndAlso x.T.IsWord("VALUES"))
        If v < 2 OrElse Not nodes(v - 1).IsGroup OrElse v + 1 >= nodes.Count OrElse Not nodes(v + 1).IsGroup Then Return Render(nodes)
        Dim tbl = nodes(v - 2).T.Text
        Dim cols = SplitCommas(nodes(v - 1).Kids)
        Dim vals = SplitCommas(nodes(v + 1).Kids)
        Dim parts As New List(Of String)
        For i = 0 To vals.Count - 1
            Dim ty = If(i < cols.Count AndAlso cols(i).Count = 1, Schema.TypeOf(tbl, cols(i)(0).T.Text), Nothing)
            parts.Add(Coerce(ty, Render(vals(i))))
        Next
        Return Render(nodes.GetRange(0, v + 1)) & " (" & String.Join(", ", parts) & ") " & Render(nodes.GetRange(v + 2, nodes.Count - v - 2))
    End Function

    Private Function UpdateText(nodes As List(Of Node)) As String
        Dim s = nodes.FindIndex(Function(x) x.T IsNot Nothing AndAlso x.T.IsWord("SET"))
        If s < 2 Then Return Render(nodes)
        Dim tbl = nodes(s - 1).T.Text
        Dim e = s + 1
        While e < nodes.Count AndAlso Not (nodes(e).T IsNot Nothing AndAlso nodes(e).T.IsWord("WHERE", "FROM"))
            e += 1
        End While
        Dim parts As New List(Of String)
        For Each a In SplitCommas(nodes.GetRange(s + 1, e - s - 1))
            Dim eq = a.FindIndex(Function(x) x.T IsNot Nothing AndAlso x.T.IsOp("="))
            Dim col = ColumnRef(a.GetRange(0, eq))
            Dim ty = If(col Is Nothing, Nothing, Schema.TypeOf(tbl, col(col.Count - 1)))
            parts.Add(Render(a.GetRange(0, eq)) & " = " & Coerce(ty, Render(a.GetRange(eq + 1, a.Count - eq - 1))))
        Next
        Return Render(nodes.GetRange(0, s + 1)) & " " & String.Join(", ", parts) & " " & Render(nodes.GetRange(e, nodes.Count - e))
    End Function

    Private Shared Function Coerce(ty As String, expr As String) As String
        If ty Is Nothing OrElse ty = "rowversion" Then Return expr
        Return "tsql_to('" & ty & "', " & expr & ")"
    End Function

    ' ---------------------------------------------------------------- expressions
    Private Class Item
        Public Text As String
        Public Primary As Boolean
        Public Tok As Tok          ' operators and keywords
        Public DType As String     ' type of a column reference
    End Class

    ''' <summary>Renders nodes of one level: functions mapped, "+" chains made explicit, datetimes compared as SQL Server does.</summary>
    Public Function Render(nodes As List(Of Node)) As String
        Dim items As New List(Of Item)
        Dim i = 0
        While i < nodes.Count
            Dim nd = nodes(i)
            If nd.IsGroup Then
                Dim col = ColumnRef(nd.Kids)
                items.Add(New Item With {.Text = "(" & Render(nd.Kids) & ")", .Primary = True, .DType = If(col Is Nothing, Nothing, ColumnType(col))})
                i += 1 : Continue While
            End If
            Dim t = nd.T
            If t.IsWord("CASE") Then
                Dim depth = 0, j = i
                Do
                    If nodes(j).T IsNot Nothing AndAlso nodes(j).T.IsWord("CASE") Then depth += 1
                    If nodes(j).T IsNot Nothing AndAlso nodes(j).T.IsWord("END") Then depth -= 1
                    If depth = 0 OrElse j = nodes.Count - 1 Then Exit Do
                    j += 1
                Loop
                items.Add(New Item With {.Text = "CASE " & Render(nodes.GetRange(i + 1, j - i - 1)) & " END", .Primary = True})
                i = j + 1 : Continue While
            End If
            If t.Kind = "i"c AndAlso i + 1 < nodes.Count AndAlso nodes(i + 1).IsGroup AndAlso Not Keywords.Contains(t.Text) Then
                items.Add(New Item With {.Text = CallText(t, nodes(i + 1).Kids), .Primary = True})
                i += 2 : Continue While
            End If
            If t.Kind = "i"c AndAlso (t.Quoted OrElse Not Keywords.Contains(t.Text)) Then
                Dim j = i
                While j + 2 < nodes.Count AndAlso nodes(j + 1).T IsNot Nothing AndAlso nodes(j + 1).T.IsOp(".") AndAlso nodes(j + 2).T IsNot Nothing
                    j += 2
                End While
                Dim chain = nodes.GetRange(i, j - i + 1)
                Dim col = ColumnRef(chain)
                Dim text = String.Join("", chain.Select(Function(x) x.T.Render()))
                items.Add(New Item With {.Text = text, .Primary = True, .DType = If(col Is Nothing, Nothing, ColumnType(col))})
                i = j + 1 : Continue While
            End If
            Select Case t.Kind
                Case "s"c, "n"c, "p"c
                    items.Add(New Item With {.Text = t.Text, .Primary = True})
                Case "v"c
                    Dim v = t.Text.ToUpperInvariant()
                    ' @@ROWCOUNT maps to changes(), which counts only rows changed by INSERT,
                    ' UPDATE or DELETE, while SQL Server also counts the rows a SELECT returns.
                    ' Every @@ variable not named here renders as NULL, while SQL Server gives
                    ' values for others such as @@ERROR.
                    items.Add(New Item With {.Text = If(v = "@@IDENTITY", "nullif(last_insert_rowid(), 0)", If(v = "@@ROWCOUNT", "changes()", If(v = "@@TRANCOUNT", "tsql_trancount()", "NULL"))), .Primary = True})
                Case Else
                    items.Add(New Item With {.Text = t.Render(), .Tok = t, .Primary = t.Kind = "i"c AndAlso t.IsWord("NULL")})
            End Select
            i += 1
        End While
        WrapDatetimes(items)
        Return JoinChains(items)
    End Function

    ''' <summary>A datetime column compared with text: the text is read as a datetime first.</summary>
    Private Shared Sub WrapDatetimes(items As List(Of Item))
        For i = 0 To items.Count - 3
            Dim op = items(i + 1).Tok
            If op Is Nothing Then Continue For
            If Comparisons.Contains(op.Text) AndAlso items(i).Primary AndAlso items(i + 2).Primary Then
                If items(i).DType = "datetime" AndAlso items(i + 2).DType Is Nothing Then items(i + 2).Text = "tsql_dt(" & items(i + 2).Text & ")"
                If items(i + 2).DType = "datetime" AndAlso items(i).DType Is Nothing Then items(i).Text = "tsql_dt(" & items(i).Text & ")"
            ElseIf op.IsWord("BETWEEN") AndAlso items(i).DType = "datetime" AndAlso i + 4 < items.Count Then
                items(i + 2).Text = "tsql_dt(" & items(i + 2).Text & ")"
                items(i + 4).Text = "tsql_dt(" & items(i + 4).Text & ")"
            End If
        Next
    End Sub

    Private Shared Function IsOpItem(it As Item, ParamArray ops() As String) As Boolean
        Return it.Tok IsNot Nothing AndAlso it.Tok.Kind = "o"c AndAlso ops.Contains(it.Tok.Text)
    End Function

    ''' <summary>a + b + c becomes tsql_add(tsql_add(a, b), c): text joins, numbers add, at run time.</summary>
    Private Shared Function JoinChains(items As List(Of Item)) As String
        Dim out As New List(Of String)
        Dim i = 0
        While i < items.Count
            If Not items(i).Primary AndAlso Not IsOpItem(items(i), "-") Then out.Add(items(i).Text) : i += 1 : Continue While
            If IsOpItem(items(i), "-") AndAlso i > 0 AndAlso items(i - 1).Primary Then out.Add("-") : i += 1 : Continue While
            ' read: term ((+|-) term)*, term = [-] primary ((*|/|%) [-] primary)*
            Dim terms As New List(Of String), ops As New List(Of String)
            Dim j = ReadTerm(items, i, terms)
            If j < 0 Then out.Add(items(i).Text) : i += 1 : Continue While
            While j + 1 < items.Count AndAlso IsOpItem(items(j), "+", "-")
                Dim k = ReadTerm(items, j + 1, terms)
                If k < 0 Then Exit While
                ops.Add(items(j).Tok.Text) : j = k
            End While
            If terms.Count > ops.Count + 1 Then terms.RemoveAt(terms.Count - 1)
            Dim acc = terms(0)
            If ops.Contains("+") Then
                For k = 0 To ops.Count - 1
                    acc = If(ops(k) = "+", "tsql_add(" & acc & ", " & terms(k + 1) & ")", "(" & acc & " - " & terms(k + 1) & ")")
                Next
            Else
                For k = 0 To ops.Count - 1 : acc &= " " & ops(k) & " " & terms(k + 1) : Next
            End If
            out.Add(acc) : i = j
        End While
        Return String.Join(" ", out)
    End Function

    Private Shared Function ReadTerm(items As List(Of Item), start As Integer, terms As List(Of String)) As Integer
        Dim sb As New StringBuilder
        Dim j = start
        Do
            If j < items.Count AndAlso IsOpItem(items(j), "-", "+") Then sb.Append(items(j).Text) : j += 1
            If j >= items.Count OrElse Not items(j).Primary Then Return -1
            sb.Append(items(j).Text) : j += 1
            If j + 1 < items.Count AndAlso IsOpItem(items(j), "*", "/", "%") Then sb.Append(" " & items(j).Text & " ") : j += 1 Else Exit Do
        Loop
        terms.Add(sb.ToString())
        Return j
    End Function

    ''' <summary>T-SQL functions become their SQLite stand-ins.</summary>
    Private Function CallText(name As Tok, args As List(Of Node)) As String
        Dim a = SplitCommas(args)
        Dim r = Function(k As Integer) Render(a(k))
        Select Case name.Text.ToUpperInvariant()
            Case "ISNULL" : Return "ifnull(" & r(0) & ", " & r(1) & ")"
            Case "LEN" : Return "tsql_len(" & r(0) & ")"
            Case "DATALENGTH" : Return "tsql_datalength(" & r(0) & ")"
            Case "CHARINDEX" : Return "tsql_charindex(" & r(0) & ", " & r(1) & ", " & If(a.Count > 2, r(2), "0") & ")"
            Case "SUBSTRING" : Return "tsql_substring(" & r(0) & ", " & r(1) & ", " & r(2) & ")"
            Case "GETDATE", "CURRENT_TIMESTAMP" : Return "tsql_getdate()"
            ' This gives the same value as @@IDENTITY, while SQL Server keeps the two apart, for
            ' example when a trigger inserts into another table.
            Case "SCOPE_IDENTITY" : Return "nullif(last_insert_rowid(), 0)"
            Case "NEWID" : Return "tsql_newid()"
            Case "CONVERT"
                Dim ty = a(0)(0).T.Text
                Dim size = If(a(0).Count > 1 AndAlso a(0)(1).IsGroup, Render(a(0)(1).Kids), "30")
                Dim col = ColumnRef(a(1))
                Dim src = If(col Is Nothing, "", ColumnType(col))
                Return "tsql_convert('" & ty.ToLowerInvariant() & "', " & size & ", " & r(1) & ", " & If(a.Count > 2, r(2), "0") & ", '" & src & "')"
        End Select
        Return name.Render() & "(" & Render(args) & ")"
    End Function
End Class
