' A stand-in for SQL Server, not the real thing: TDS type encodings, reading RPC parameter values
' and writing result columns typed as the SQL Server column type.
Imports System.Globalization
Imports System.IO
Imports System.Text

''' <summary>
''' Converts between TDS wire values and SQLite values. ReadParam decodes one RPC parameter at a
''' position that it advances past the value. It yields a Long, Double, String or Byte(), and it
''' turns dates and GUIDs into text. TdsColumn.Choose picks a SQL Server type for each result column
''' from SQLite's declared type, a hint, or the values themselves. WriteMeta and WriteValue then
''' encode the column metadata and each row value for that type.
''' </summary>
Public Class TdsValues
    Public Const DateFormat As String = "yyyy-MM-dd HH:mm:ss.fff"
    Shared ReadOnly Base1900 As New DateTime(1900, 1, 1)

    ''' <summary>Reads one TYPE_INFO and value of an RPC parameter as a SQLite value.</summary>
    Public Shared Function ReadParam(m As Byte(), ByRef p As Integer) As Object
        Dim type = m(p) : p += 1
        Dim len As Integer
        Select Case type
            Case &H1F : Return Nothing
            Case &H30, &H32 : len = 1
            Case &H34 : len = 2
            Case &H38, &H3A, &H3B, &H7A : len = 4
            Case &H7F, &H3D, &H3E, &H3C : len = 8
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                p += 1 : len = m(p) : p += 1
            Case &H6A, &H6C
                p += 1
                Dim scale = m(p + 1) : p += 2
                len = m(p) : p += 1
                If len = 0 Then Return Nothing
                Dim mag As Decimal = 0
                For i = len - 1 To 1 Step -1 : mag = mag * 256D + m(p + i) : Next
                Dim dv = mag / CDec(Math.Pow(10, scale))
                If m(p) = 0 Then dv = -dv
                p += len
                ' Decimal and numeric parameters come back as Double, so digits beyond Double's
                ' precision are lost, while SQL Server keeps the exact value.
                Return CDbl(dv)
            Case &H28
                len = m(p) : p += 1
                If len = 0 Then Return Nothing
                Dim d = New DateTime(1, 1, 1).AddDays(m(p) + m(p + 1) * 256 + m(p + 2) * 65536)
                p += len
                Return d.ToString(DateFormat, CultureInfo.InvariantCulture)
            Case &H29, &H2A, &H2B
                Dim scale = m(p) : p += 1
                len = m(p) : p += 1
                If len = 0 Then Return Nothing
                Dim tlen = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim t As Long = 0
                For i = tlen - 1 To 0 Step -1 : t = t * 256 + m(p + i) : Next
                Dim ticks = t * CLng(Math.Pow(10, 7 - scale))
                Dim d As DateTime
                If type = &H29 Then
                    d = Base1900.AddTicks(ticks)
                Else
                    d = New DateTime(1, 1, 1).AddDays(m(p + tlen) + m(p + tlen + 1) * 256 + m(p + tlen + 2) * 65536).AddTicks(ticks)
                    If type = &H2B Then d = d.AddMinutes(BitConverter.ToInt16(m, p + tlen + 3))
                End If
                p += len
                Return d.ToString(DateFormat, CultureInfo.InvariantCulture)
            Case &HA5, &HAD, &HA7, &HAF, &HE7, &HEF
                Dim max = BitConverter.ToUInt16(m, p) : p += 2
                If type = &HA7 OrElse type = &HAF OrElse type = &HE7 OrElse type = &HEF Then p += 5
                Dim data As Byte()
                If max = &HFFFF Then
                    Dim total = BitConverter.ToUInt64(m, p) : p += 8
                    If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
                    Dim ms As New MemoryStream
                    Do
                        Dim chunk = BitConverter.ToInt32(m, p) : p += 4
                        If chunk = 0 Then Exit Do
                        ms.Write(m, p, chunk) : p += chunk
                    Loop
                    data = ms.ToArray()
                Else
                    Dim l = BitConverter.ToUInt16(m, p) : p += 2
                    If l = &HFFFF Then Return Nothing
                    data = m.Skip(p).Take(l).ToArray() : p += l
                End If
                If type = &HE7 OrElse type = &HEF Then Return Encoding.Unicode.GetString(data)
                If type = &HA7 OrElse type = &HAF Then Return Encoding.Latin1.GetString(data)
                Return data
            Case &H22, &H23, &H63
                p += 4
                If type <> &H22 Then p += 5
                Dim l = BitConverter.ToInt32(m, p) : p += 4
                If l < 0 Then Return Nothing
                Dim data = m.Skip(p).Take(l).ToArray() : p += l
                If type = &H63 Then Return Encoding.Unicode.GetString(data)
                If type = &H23 Then Return Encoding.Latin1.GetString(data)
                Return data
            Case Else
                Throw New Exception("[8016] Unsupported parameter type 0x" & type.ToString("X2") & ".")
        End Select
        If len = 0 Then Return Nothing
        Dim v As Object
        Select Case type
            Case &H3B : v = CDbl(BitConverter.ToSingle(m, p))
            Case &H3E : v = BitConverter.ToDouble(m, p)
            Case &H6D : v = If(len = 4, CDbl(BitConverter.ToSingle(m, p)), BitConverter.ToDouble(m, p))
            Case &H3C, &H7A, &H6E
                v = If(len = 4, BitConverter.ToInt32(m, p), (CLng(BitConverter.ToInt32(m, p)) << 32) Or BitConverter.ToUInt32(m, p + 4)) / 10000.0
            Case &H3D, &H3A, &H6F
                Dim d = If(len = 4, Base1900.AddDays(BitConverter.ToUInt16(m, p)).AddMinutes(BitConverter.ToUInt16(m, p + 2)),
                                    Base1900.AddDays(BitConverter.ToInt32(m, p)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(m, p + 4) / 0.3)))
                v = d.ToString(DateFormat, CultureInfo.InvariantCulture)
            Case &H24 : v = New Guid(m.Skip(p).Take(16).ToArray()).ToString().ToUpperInvariant()
            Case Else
                Select Case len
                    Case 1 : v = CLng(m(p))
                    Case 2 : v = CLng(BitConverter.ToInt16(m, p))
                    Case 4 : v = CLng(BitConverter.ToInt32(m, p))
                    Case Else : v = BitConverter.ToInt64(m, p)
                End Select
        End Select
        p += len
        Return v
    End Function
End Class

''' <summary>A result column: its SQL Server type decides metadata and value encoding.</summary>
Public Class TdsColumn
    Public Name As String
    Public Kind As String

    Public Shared Function Choose(name As String, decl As String, hint As String, values As IEnumerable(Of Object)) As TdsColumn
        Dim kind As String = Nothing
        If decl IsNot Nothing AndAlso decl <> decl.ToUpperInvariant() Then
            Dim i = decl.IndexOf("("c)
            kind = Schema.Normalize(If(i >= 0, decl.Substring(0, i), decl).Trim())
        ElseIf hint IsNot Nothing Then
            kind = Schema.Normalize(hint)
        End If
        Dim known = {"int", "smallint", "tinyint", "bigint", "bit", "real", "float", "datetime", "nvarchar", "varchar", "ntext", "image", "varbinary", "uniqueidentifier", "rowversion", "numeric", "decimal", "money"}
        If kind IsNot Nothing AndAlso Not known.Contains(kind) Then kind = Nothing
        If kind Is Nothing Then
            Dim vals = values.Where(Function(v) Not Schema.IsNull(v)).ToList()
            If vals.Any(Function(v) TypeOf v Is String) Then
                kind = "nvarchar"
            ElseIf vals.Any(Function(v) TypeOf v Is Double) Then
                kind = "float"
            ElseIf vals.Any(Function(v) TypeOf v Is Byte()) Then
                kind = "varbinary"
            ElseIf vals.Any(Function(v) CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue) Then
                kind = "bigint"
            Else
                kind = "int"
            End If
        End If
        If kind = "decimal" Then kind = "numeric"
        If kind = "nvarchar" AndAlso values.Any(Function(v) TypeOf v Is String AndAlso CStr(v).Length > 4000) Then kind = "ntext"
        If kind = "varchar" AndAlso values.Any(Function(v) TypeOf v Is String AndAlso CStr(v).Length > 8000) Then kind = "ntext"
        If kind = "varbinary" AndAlso values.Any(Function(v) TypeOf v Is Byte() AndAlso CType(v, Byte()).Length > 8000) Then kind = "image"
        Return New TdsColumn With {.Name = name, .Kind = kind}
    End Function

    Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub WriteMeta(w As BinaryWriter)
        w.Write(If(Kind = "rowversion", 80, 0)) ' user type
        ' Every column is reported as nullable, whatever the table declares, unlike SQL Server.
        w.Write(CUShort(1)) ' nullable
        Select Case Kind
            Case "int" : w.Write(New Byte() {&H26, 4})
            Case "smallint" : w.Write(New Byte() {&H26, 2})
            Case "tinyint" : w.Write(New Byte() {&H26, 1})
            Case "bigint" : w.Write(New Byte() {&H26, 8})
            Case "bit" : w.Write(New Byte() {&H68, 1})
            Case "real" : w.Write(New Byte() {&H6D, 4})
            Case "float" : w.Write(New Byte() {&H6D, 8})
            Case "money" : w.Write(New Byte() {&H6E, 8})
            Case "datetime" : w.Write(New Byte() {&H6F, 8})
            Case "uniqueidentifier" : w.Write(New Byte() {&H24, 16})
            Case "numeric" : w.Write(New Byte() {&H6C, 17, 38, 0})
            Case "rowversion" : w.Write(CByte(&HAD)) : w.Write(CUShort(8))
            Case "varbinary" : w.Write(CByte(&HA5)) : w.Write(CUShort(8000))
            Case "varchar" : w.Write(CByte(&HA7)) : w.Write(CUShort(8000)) : w.Write(Collation)
            Case "nvarchar" : w.Write(CByte(&HE7)) : w.Write(CUShort(8000)) : w.Write(Collation)
            Case "ntext", "image"
                w.Write(If(Kind = "ntext", CByte(&H63), CByte(&H22)))
                w.Write(If(Kind = "ntext", &H7FFFFFFE, &H7FFFFFFF))
                If Kind = "ntext" Then w.Write(Collation)
                ' The table name is always sent as t, not the table the column comes from.
                w.Write(CByte(1)) : w.Write(CUShort(1)) : w.Write(Encoding.Unicode.GetBytes("t"))
        End Select
    End Sub

    Public Sub WriteValue(w As BinaryWriter, v As Object)
        Dim isNull = Schema.IsNull(v)
        Select Case Kind
            Case "int", "smallint", "tinyint", "bigint"
                Dim size = If(Kind = "int", 4, If(Kind = "smallint", 2, If(Kind = "tinyint", 1, 8)))
                If isNull Then w.Write(CByte(0)) : Return
                Dim l = ToLong(v)
                w.Write(CByte(size))
                Select Case size
                    Case 1 : w.Write(CByte(l And 255))
                    Case 2 : w.Write(CShort(l))
                    Case 4 : w.Write(CInt(l))
                    Case Else : w.Write(l)
                End Select
            Case "bit"
                If isNull Then w.Write(CByte(0)) : Return
                w.Write(CByte(1)) : w.Write(If(ToLong(Schema.To("bit", v)) <> 0, CByte(1), CByte(0)))
            Case "real"
                If isNull Then w.Write(CByte(0)) : Return
                w.Write(CByte(4)) : w.Write(CSng(ToDouble(v)))
            Case "float"
                If isNull Then w.Write(CByte(0)) : Return
                w.Write(CByte(8)) : w.Write(ToDouble(v))
            Case "money"
                If isNull Then w.Write(CByte(0)) : Return
                Dim l = CLng(Math.Round(ToDouble(v) * 10000))
                w.Write(CByte(8)) : w.Write(CInt(l >> 32)) : w.Write(CUInt(l And &HFFFFFFFFL))
            Case "datetime"
                If isNull Then w.Write(CByte(0)) : Return
                Dim d = Schema.ParseDate(CStr(Schema.To("datetime", v)))
                Dim days = (d.Date - New DateTime(1900, 1, 1)).Days
                Dim ticks = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                w.Write(CByte(8)) : w.Write(days) : w.Write(CUInt(ticks))
            Case "uniqueidentifier"
                If isNull Then w.Write(CByte(0)) : Return
                Dim g = If(TypeOf v Is Byte(), New Guid(CType(v, Byte())), Guid.Parse(CStr(v)))
                w.Write(CByte(16)) : w.Write(g.ToByteArray())
            Case "numeric"
                If isNull Then w.Write(CByte(0)) : Return
                ' A numeric value is always described as precision 38, scale 0, and is rounded to
                ' a whole number: 2.5 goes out as 2, because Math.Round rounds halves to even. SQL
                ' Server keeps the column's own precision and scale.
                Dim d = Math.Round(CDec(ToDouble(v)))
                Dim bits = Decimal.GetBits(Math.Abs(d))
                w.Write(CByte(17)) : w.Write(If(d < 0, CByte(0), CByte(1)))
                w.Write(bits(0)) : w.Write(bits(1)) : w.Write(bits(2)) : w.Write(0)
            Case "rowversion", "varbinary"
                If isNull Then w.Write(CUShort(&HFFFF)) : Return
                Dim b = ToBytes(v)
                w.Write(CUShort(b.Length)) : w.Write(b)
            Case "varchar", "nvarchar"
                If isNull Then w.Write(CUShort(&HFFFF)) : Return
                Dim b = If(Kind = "varchar", Encoding.Latin1.GetBytes(Schema.Str(v)), Encoding.Unicode.GetBytes(Schema.Str(v)))
                w.Write(CUShort(b.Length)) : w.Write(b)
            Case "ntext", "image"
                If isNull Then w.Write(CByte(0)) : Return
                Dim b = If(Kind = "ntext", Encoding.Unicode.GetBytes(Schema.Str(v)), ToBytes(v))
                ' The text pointer and the timestamp are sent as zero bytes, where SQL Server
                ' sends real ones.
                w.Write(CByte(16)) : w.Write(New Byte(15) {}) : w.Write(New Byte(7) {})
                w.Write(b.Length) : w.Write(b)
        End Select
    End Sub

    Private Shared Function ToBytes(v As Object) As Byte()
        If TypeOf v Is Byte() Then Return CType(v, Byte())
        Return Encoding.Unicode.GetBytes(Schema.Str(v))
    End Function

    Private Shared Function ToLong(v As Object) As Long
        If TypeOf v Is Long Then Return CLng(v)
        If TypeOf v Is Double Then Return CLng(Math.Truncate(CDbl(v)))
        Return CLng(Schema.To("bigint", v))
    End Function

    Private Shared Function ToDouble(v As Object) As Double
        If TypeOf v Is Long OrElse TypeOf v Is Double Then Return CDbl(v)
        Return CDbl(Schema.To("float", v))
    End Function
End Class
