' Stand-in for SQL Server: writes the TDS token stream of one reply (ENVCHANGE, INFO/ERROR, LOGINACK,
' COLMETADATA, ROW, DONE...) with the SQL Server types of the columns.

Friend Class TdsWriter

    Public ReadOnly Buf As New MemoryStream()
    ' Japanese_CI_AS: LCID 0x0411, ignore case, width and kana; sort id 0 (code page 932)
    Public Shared ReadOnly Collation As Byte() = {&H11, &H4, &HD0, &H0, &H0}

    Public Const DONE_MORE = &H1, DONE_ERROR = &H2, DONE_COUNT = &H10, DONE_ATTN = &H20

    Sub B(v As Integer)
        Buf.WriteByte(CByte(v And &HFF))
    End Sub
    Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub
    Sub Bytes(b As Byte())
        Buf.Write(b, 0, b.Length)
    End Sub
    Sub I32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Sub I64(v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Sub BVarChar(s As String)
        B(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Sub UsVarChar(s As String)
        U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Function ToArray() As Byte()
        Return Buf.ToArray()
    End Function

    ''' <summary>A token with a USHORT length before its body.</summary>
    Sub Token(type As Integer, body As TdsWriter)
        B(type) : U16(CInt(body.Buf.Length)) : Bytes(body.ToArray())
    End Sub

    Sub EnvString(kind As Integer, newValue As String, oldValue As String)
        Dim t As New TdsWriter : t.B(kind) : t.BVarChar(newValue) : t.BVarChar(oldValue)
        Token(&HE3, t)
    End Sub

    Sub EnvBytes(kind As Integer, newValue As Byte(), oldValue As Byte())
        Dim t As New TdsWriter : t.B(kind)
        t.B(newValue.Length) : t.Bytes(newValue) : t.B(oldValue.Length) : t.Bytes(oldValue)
        Token(&HE3, t)
    End Sub

    ''' <summary>ERROR (0xAA) or INFO (0xAB).</summary>
    Sub Message(kind As Integer, number As Integer, state As Integer, severity As Integer, text As String, Optional line As Integer = 1)
        Dim t As New TdsWriter
        t.I32(number) : t.B(state) : t.B(severity) : t.UsVarChar(text) : t.BVarChar(Program.ServerName) : t.BVarChar("") : t.I32(line)
        Token(kind, t)
    End Sub

    Sub [Error](e As SqlError)
        Message(&HAA, e.Number, e.State, e.Severity, e.Message, e.LineNumber)
    End Sub

    ''' <summary>An error as an EED token (0xE5), which carries its SQLSTATE: FreeTDS reads it, and without it
    ''' gives a sign-in refused before LOGINACK the state 42000 instead of SQL Server's 28000.</summary>
    Sub Eed(e As SqlError, sqlState As String)
        Dim t As New TdsWriter
        t.I32(e.Number) : t.B(e.State) : t.B(e.Severity) : t.B(sqlState.Length) : t.Bytes(Encoding.ASCII.GetBytes(sqlState))
        t.B(0) : t.U16(0) ' status, transaction state
        t.UsVarChar(e.Message) : t.BVarChar(Program.ServerName) : t.BVarChar("") : t.I32(e.LineNumber)
        Token(&HE5, t)
    End Sub

    Sub LoginAck(tdsVersion As Integer)
        Dim t As New TdsWriter
        t.B(1) : t.Bytes(BitConverter.GetBytes(tdsVersion).Reverse().ToArray()) : t.BVarChar("Microsoft SQL Server")
        t.B(15) : t.B(0) : t.B(&H7) : t.B(&HD0)
        Token(&HAD, t)
    End Sub

    ''' <summary>DONE (0xFD), DONEPROC (0xFE) or DONEINPROC (0xFF).</summary>
    Sub Done(kind As Integer, status As Integer, curCmd As Integer, count As Long)
        B(kind) : U16(status) : U16(curCmd) : I64(count)
    End Sub

    Sub ColMetadata(cols As List(Of ColumnInfo))
        B(&H81) : U16(cols.Count)
        For Each c In cols
            ' Every column gets the nullable type codes here (INTN 0x26, BITN 0x68, MONEYN 0x6E,
            ' FLTN 0x6D, DATETIMN 0x6F), whatever its Nullable flag says. SQL Server instead sends
            ' the fixed-length types for NOT NULL columns, for example INT4 0x38.
            I32(0) : U16(If(c.Nullable, &H9, &H8))
            Select Case c.Type
                Case SqlType.Int : B(&H26) : B(4)
                Case SqlType.BigInt : B(&H26) : B(8)
                Case SqlType.SmallInt : B(&H26) : B(2)
                Case SqlType.TinyInt : B(&H26) : B(1)
                Case SqlType.Bit : B(&H68) : B(1)
                Case SqlType.Decimal : B(&H6A) : B(DecimalLength(c.Precision)) : B(c.Precision) : B(c.Scale)
                Case SqlType.Money : B(&H6E) : B(8)
                Case SqlType.Float : B(&H6D) : B(8)
                Case SqlType.Real : B(&H6D) : B(4)
                Case SqlType.DateTime : B(&H6F) : B(8)
                Case SqlType.VarBinary : B(&HA5) : U16(If(IsMax(c), &HFFFF, c.Length))
                ' Text and NText columns are described here as max-length VARCHAR/NVARCHAR, with
                ' 0xFFFF, and their values are sent as PLP chunks. SQL Server describes them with
                ' the TEXT (0x23) and NTEXT (0x63) types and a text pointer.
                Case SqlType.NVarChar, SqlType.NChar, SqlType.NText
                    ' All character columns carry the one fixed Collation. SQL Server sends each
                    ' column's own collation.
                    B(If(c.Type = SqlType.NChar AndAlso Not IsMax(c), &HEF, &HE7)) : U16(If(IsMax(c), &HFFFF, c.Length * 2)) : Bytes(Collation)
                Case Else ' VarChar, Char, Text
                    ' lengths are in bytes: a Japanese character takes two in code page 932
                    B(If(c.Type = SqlType.Char AndAlso Not IsMax(c), &HAF, &HA7)) : U16(If(IsMax(c), &HFFFF, Math.Min(8000, c.Length * 2))) : Bytes(Collation)
            End Select
            BVarChar(If(c.Name, ""))
        Next
    End Sub

    Private Shared Function IsMax(c As ColumnInfo) As Boolean
        Return c.Length <= 0 OrElse c.Type = SqlType.Text OrElse c.Type = SqlType.NText OrElse
               (c.Length > If(c.Type = SqlType.NVarChar OrElse c.Type = SqlType.NChar, 4000, 8000))
    End Function

    Private Shared Function DecimalLength(precision As Integer) As Integer
        Return If(precision <= 9, 5, If(precision <= 19, 9, If(precision <= 28, 13, 17)))
    End Function

    Sub Row(cols As List(Of ColumnInfo), values As Object())
        B(&HD1)
        For i = 0 To cols.Count - 1
            Value(cols(i), values(i))
        Next
    End Sub

    Private Sub Value(c As ColumnInfo, v As Object)
        Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case c.Type
            Case SqlType.Int, SqlType.BigInt, SqlType.SmallInt, SqlType.TinyInt
                Dim size = If(c.Type = SqlType.Int, 4, If(c.Type = SqlType.BigInt, 8, If(c.Type = SqlType.SmallInt, 2, 1)))
                If isNull Then B(0) : Return
                B(size) : Buf.Write(BitConverter.GetBytes(CLng(v)), 0, size)
            Case SqlType.Bit
                If isNull Then B(0) Else B(1) : B(If(CBool(v), 1, 0))
            Case SqlType.Decimal
                If isNull Then B(0) : Return
                Dim d = Decimal.Round(CDec(v), c.Scale, MidpointRounding.AwayFromZero)
                Dim bits = Decimal.GetBits(d)
                Dim mant = (New BigInteger(bits(2) And &HFFFFFFFFL) << 64) + (New BigInteger(bits(1) And &HFFFFFFFFL) << 32) + New BigInteger(bits(0) And &HFFFFFFFFL)
                mant *= BigInteger.Pow(10, c.Scale - ((bits(3) >> 16) And &HFF))
                Dim len = DecimalLength(c.Precision)
                Dim mb = mant.ToByteArray()
                B(len) : B(If(bits(3) < 0, 0, 1))
                For i = 0 To len - 2
                    B(If(i < mb.Length, mb(i), 0))
                Next
            Case SqlType.Money
                If isNull Then B(0) : Return
                Dim m = CLng(Decimal.Round(CDec(v) * 10000D, MidpointRounding.AwayFromZero))
                B(8) : I32(CInt(m >> 32)) : Bytes(BitConverter.GetBytes(CUInt(m And &HFFFFFFFFL)))
            Case SqlType.Float
                If isNull Then B(0) Else B(8) : Bytes(BitConverter.GetBytes(CDbl(v)))
            Case SqlType.Real
                If isNull Then B(0) Else B(4) : Bytes(BitConverter.GetBytes(CSng(v)))
            Case SqlType.DateTime
                If isNull Then B(0) : Return
                Dim d = CDate(v)
                Dim days = (d.Date - New Date(1900, 1, 1)).Days
                Dim t = CLng(Math.Round(d.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond))
                If t >= 25920000 Then days += 1 : t = 0
                B(8) : I32(days) : I32(CInt(t))
            Case Else
                Dim data As Byte() = Nothing
                If Not isNull Then
                    If c.Type = SqlType.VarBinary Then
                        data = If(TypeOf v Is Byte(), DirectCast(v, Byte()), Encoding.UTF8.GetBytes(CStr(v)))
                    ElseIf c.Type = SqlType.NVarChar OrElse c.Type = SqlType.NChar OrElse c.Type = SqlType.NText Then
                        data = Encoding.Unicode.GetBytes(CStr(v))
                    Else
                        data = Program.Cp932.GetBytes(CStr(v))
                    End If
                End If
                If IsMax(c) Then
                    If isNull Then I64(-1) : Return
                    I64(data.Length)
                    If data.Length > 0 Then I32(data.Length) : Bytes(data)
                    I32(0)
                Else
                    If isNull Then U16(&HFFFF) Else U16(data.Length) : Bytes(data)
                End If
        End Select
    End Sub

End Class
