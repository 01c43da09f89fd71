' Stand-in for SQL Server: reads the body of a client message (LOGIN7 fields, ALL_HEADERS, RPC parameters with
' their TYPE_INFO and values).

Friend Class TdsReader

    Public ReadOnly Data As Byte()
    Public Pos As Integer

    Sub New(data As Byte())
        Me.Data = data
    End Sub

    ReadOnly Property AtEnd As Boolean
        Get
            Return Pos >= Data.Length
        End Get
    End Property
    Function B() As Integer
        Pos += 1 : Return Data(Pos - 1)
    End Function
    Function U16() As Integer
        Pos += 2 : Return Data(Pos - 2) Or (CInt(Data(Pos - 1)) << 8)
    End Function
    Function I32() As Integer
        Pos += 4 : Return BitConverter.ToInt32(Data, Pos - 4)
    End Function
    Function I64() As Long
        Pos += 8 : Return BitConverter.ToInt64(Data, Pos - 8)
    End Function
    Function Bytes(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(Data, Pos, r, 0, n) : Pos += n
        Return r
    End Function
    Function UStr(chars As Integer) As String
        Pos += chars * 2 : Return Encoding.Unicode.GetString(Data, Pos - chars * 2, chars * 2)
    End Function
    Function BVarChar() As String
        Return UStr(B())
    End Function
    ''' <summary>The rest of the message as UCS-2 text.</summary>
    Function RestText() As String
        Return UStr((Data.Length - Pos) \ 2)
    End Function

    ''' <summary>ALL_HEADERS (TDS 7.2+): total length, then the headers (transaction descriptor...), skipped.</summary>
    Sub SkipAllHeaders()
        Dim total = I32() : Pos += total - 4
    End Sub

    ''' <summary>A string of LOGIN7: offset and length (characters) at the given place of the fixed part.</summary>
    Function LoginString(at As Integer) As String
        Dim off = Data(at) Or (CInt(Data(at + 1)) << 8), len = Data(at + 2) Or (CInt(Data(at + 3)) << 8)
        Return Encoding.Unicode.GetString(Data, off, len * 2)
    End Function

    ''' <summary>LOGIN7 password: each byte XOR 0xA5, then its nibbles swapped.</summary>
    Function LoginPassword(at As Integer) As String
        Dim off = Data(at) Or (CInt(Data(at + 1)) << 8), len = Data(at + 2) Or (CInt(Data(at + 3)) << 8)
        Dim p(len * 2 - 1) As Byte
        For i = 0 To p.Length - 1
            Dim x = Data(off + i) Xor &HA5
            p(i) = CByte(((x >> 4) Or (x << 4)) And &HFF)
        Next
        Return Encoding.Unicode.GetString(p)
    End Function

    ''' <summary>One RPC parameter: name, status flags, TYPE_INFO, value.</summary>
    Function Param() As SqlParam
        Dim p As New SqlParam With {.Name = BVarChar()}
        ' The flags are dropped, so output parameters are never sent back as RETURNVALUE tokens,
        ' which SQL Server does for by-reference parameters.
        B() ' status flags (by-ref, default)
        Dim t = B(), v As Object = DBNull.Value, n As Integer
        Select Case t
            Case &H26, &H30, &H34, &H38, &H7F ' INTN, INT1, INT2, INT4, INT8
                n = If(t = &H26, B(), If(t = &H30, 1, If(t = &H34, 2, If(t = &H38, 4, 8))))
                p.Type = If(n = 1, SqlType.TinyInt, If(n = 2, SqlType.SmallInt, If(n = 4, SqlType.Int, SqlType.BigInt)))
                If t = &H26 Then n = B()
                Select Case n
                    Case 1 : v = CByte(B())
                    Case 2 : v = BitConverter.ToInt16(Bytes(2), 0)
                    Case 4 : v = I32()
                    Case 8 : v = I64()
                End Select
            Case &H68, &H32 ' BITN, BIT
                p.Type = SqlType.Bit
                n = If(t = &H68, B(), 1)
                If t = &H68 Then n = B()
                If n > 0 Then v = B() <> 0
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                p.Type = SqlType.Decimal : B() : B() : Dim scale = B()
                n = B()
                If n > 0 Then
                    Dim sign = B(), mag = Bytes(n - 1)
                    Dim bi As New Numerics.BigInteger(mag.Concat({CByte(0)}).ToArray())
                    ' Values beyond the range of Decimal, such as a numeric(38) with 30 digits,
                    ' overflow here and end in an error reply, though SQL Server accepts them.
                    Dim d = CDec(bi) / CDec(Numerics.BigInteger.Pow(10, scale))
                    v = If(sign = 0, -d, d)
                End If
            Case &H6E, &H3C, &H7A ' MONEYN, MONEY, MONEY4
                p.Type = SqlType.Money
                n = If(t = &H6E, B(), If(t = &H3C, 8, 4))
                If t = &H6E Then n = B()
                If n = 8 Then
                    Dim hi = CLng(I32()), lo = CLng(I32()) And &HFFFFFFFFL
                    v = CDec((hi << 32) Or lo) / 10000D
                ElseIf n = 4 Then
                    v = CDec(I32()) / 10000D
                End If
            Case &H6D, &H3B, &H3E ' FLTN, FLT4, FLT8
                n = If(t = &H6D, B(), If(t = &H3B, 4, 8))
                p.Type = If(n = 4, SqlType.Real, SqlType.Float)
                If t = &H6D Then n = B()
                If n = 4 Then v = BitConverter.ToSingle(Bytes(4), 0)
                If n = 8 Then v = BitConverter.ToDouble(Bytes(8), 0)
            Case &H6F, &H3D, &H3A ' DATETIMN, DATETIME, DATETIM4
                p.Type = SqlType.DateTime
                n = If(t = &H6F, B(), If(t = &H3D, 8, 4))
                If t = &H6F Then n = B()
                If n = 8 Then
                    Dim days = I32(), ticks = I32()
                    v = New Date(1900, 1, 1).AddDays(days).AddTicks(CLng(Math.Round(ticks * (TimeSpan.TicksPerSecond / 300.0))))
                ElseIf n = 4 Then
                    Dim days = U16(), mins = U16()
                    v = New Date(1900, 1, 1).AddDays(days).AddMinutes(mins)
                End If
            Case &H28, &H29, &H2A, &H2B ' DATEN, TIMEN, DATETIME2N, DATETIMEOFFSETN
                p.Type = SqlType.DateTime
                Dim scale = If(t = &H28, 0, B())
                n = B()
                If n > 0 Then
                    Dim tlen = n - If(t = &H28, 3, If(t = &H29, 0, If(t = &H2A, 3, 5)))
                    Dim ticks As Long = 0
                    For i = tlen - 1 To 0 Step -1
                        ticks = (ticks << 8) Or Data(Pos + i)
                    Next
                    Pos += tlen
                    ticks *= CLng(10 ^ (7 - scale))
                    Dim day = New Date(1900, 1, 1)
                    If t <> &H29 Then
                        day = New Date(1, 1, 1).AddDays(Data(Pos) Or (CInt(Data(Pos + 1)) << 8) Or (CInt(Data(Pos + 2)) << 16)) : Pos += 3
                    End If
                    Dim d = day.AddTicks(ticks)
                    ' The offset minutes are added to the UTC time, which gives local wall time as
                    ' a plain DateTime without the offset, whereas SQL Server keeps both the UTC
                    ' instant and the offset.
                    If t = &H2B Then d = d.AddMinutes(BitConverter.ToInt16(Bytes(2), 0))
                    v = d
                End If
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD, &H23, &H63, &H22 ' (n)varchar, (n)char, varbinary, binary, text, ntext, image
                Dim isText = t = &H23 OrElse t = &H63 OrElse t = &H22
                Dim maxLen = If(isText, I32(), U16())
                Dim coll As Byte() = If(t = &HA5 OrElse t = &HAD OrElse t = &H22, Nothing, Bytes(5))
                Dim raw As Byte() = Nothing
                If isText Then
                    n = I32()
                    If n >= 0 Then raw = Bytes(n)
                ElseIf maxLen = &HFFFF Then
                    Dim total = I64()
                    If total <> -1 Then
                        Dim ms As New MemoryStream()
                        Do
                            Dim chunk = I32()
                            If chunk = 0 Then Exit Do
                            ms.Write(Data, Pos, chunk) : Pos += chunk
                        Loop
                        raw = ms.ToArray()
                    End If
                Else
                    n = U16()
                    If n <> &HFFFF Then raw = Bytes(n)
                End If
                Select Case t
                    Case &HA5, &HAD, &H22 : p.Type = SqlType.VarBinary : If raw IsNot Nothing Then v = raw
                    Case &HE7, &HEF, &H63
                        p.Type = If(t = &H63, SqlType.NText, SqlType.NVarChar)
                        If raw IsNot Nothing Then v = Encoding.Unicode.GetString(raw)
                    Case Else
                        p.Type = If(t = &H23, SqlType.Text, SqlType.VarChar)
                        If raw IsNot Nothing Then v = CodePage(coll).GetString(raw)
                End Select
            Case &H24 ' GUID
                p.Type = SqlType.NVarChar : B() : n = B()
                ' A uniqueidentifier becomes an upper-case string typed NVarChar here, not a GUID
                ' value as on SQL Server.
                If n = 16 Then v = New Guid(Bytes(16)).ToString().ToUpperInvariant()
            Case &H1F ' NULL
                p.Type = SqlType.NVarChar
            Case Else
                ' Other types, such as xml (0xF1) or table-valued parameters (0xF3), throw here
                ' and the client gets an error reply, whereas SQL Server accepts them.
                Throw New NotSupportedException("parameter type 0x" & Hex(t))
        End Select
        p.Value = v
        Return p
    End Function

    ''' <summary>The code page of a varchar collation: Japanese (0x0411) is 932, the rest here 1252.</summary>
    Private Shared Function CodePage(coll As Byte()) As Encoding
        If coll(4) = 0 AndAlso (coll(0) Or (CInt(coll(1)) << 8)) = &H411 Then Return Program.Cp932
        Return Encoding.GetEncoding(1252)
    End Function

End Class
