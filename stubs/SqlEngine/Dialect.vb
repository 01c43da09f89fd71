' Stand-in for SQL Server: rewrites parsed T-SQL into SQLite SQL, resolving names against the schema and typing every expression as SQL Server would.

Public Class OutCol
    Public Name As String
    Public T As TType
    Public NotNull As Boolean
    Public Identity As Boolean
    Public Sql As String          ' emitted reference (star expansion)
End Class

Public Class TableMeta
    Public Db As String, Name As String
    Public SqlName As String      ' "T" or "db"."T"
    Public Cols As New List(Of OutCol)
    Public Function Col(n As String) As OutCol
        Return Cols.FirstOrDefault(Function(c) String.Equals(c.Name, n, StringComparison.OrdinalIgnoreCase))
    End Function
End Class

Public Class Emitter
    Public Lookup As Func(Of String, String, TableMeta)
    Public Params As New Dictionary(Of String, SqlParam)(StringComparer.OrdinalIgnoreCase)
    Public Vars As Func(Of String, String)   ' @@X -> SQL literal

    Private Class SSrc
        Public [Alias] As String, Table As String, Q As String
        Public Cols As List(Of OutCol)
        Public IsTarget As Boolean
    End Class
    Private Class Scope
        Public Parent As Scope
        Public Srcs As New List(Of SSrc)
    End Class

    Public Shared Function Qi(n As String) As String
        Return """" & n.Replace("""", """""") & """"
    End Function
    Public Shared Function Ql(s As String) As String
        Return "'" & s.Replace("'", "''") & "'"
    End Function

    Public Function Table(db As String, name As String) As TableMeta
        Dim m = Lookup(db, name)
        If m Is Nothing Then Throw New TsqlException(208, "Invalid object name '" & name & "'.")
        Return m
    End Function

    ' ---- SELECT ----
    ''' <summary>Emits a query; cols gets the output columns with their types. rowidOf: emit only that source's rowid (lock probes).</summary>
    Public Function SelectSql(q As SelectQ, parent As Object, ByRef cols As List(Of OutCol), Optional rowidOf As Src = Nothing) As String
        Dim sb As New StringBuilder()
        Dim part = q
        Dim first = True
        While part IsNot Nothing
            Dim pc As List(Of OutCol) = Nothing
            Dim orderBy = If(first AndAlso part.Union Is Nothing, q.OrderBy, Nothing)
            sb.Append(CoreSql(part, TryCast(parent, Scope), pc, orderBy, rowidOf))
            If first Then
                cols = pc
            Else
                If pc.Count <> cols.Count Then Throw New TsqlException(205, "All queries combined using a UNION, INTERSECT or EXCEPT operator must have an equal number of expressions in their target lists.")
                For i = 0 To cols.Count - 1
                    cols(i).T = If(cols(i).T.IsNullLit, pc(i).T, TType.Higher(cols(i).T, pc(i).T))
                Next
            End If
            If part.Union IsNot Nothing Then sb.Append(If(part.UnionAll, " UNION ALL ", " UNION "))
            first = False
            part = part.Union
        End While
        If q.Union IsNot Nothing Then
            If q.OrderBy.Count > 0 Then
                sb.Append(" ORDER BY ")
                Dim oc = cols
                sb.Append(String.Join(", ", q.OrderBy.Select(Function(o) OrdinalOf(o.Key, oc) & If(o.Value, " DESC", ""))))
            End If
            ' TOP on the first SELECT of a UNION becomes a LIMIT on the whole combined result
            ' here. CoreSql leaves it off that first part. SQL Server applies such a TOP to the
            ' first SELECT alone.
            If q.Top IsNot Nothing Then sb.Append(" LIMIT " & E(q.Top, Nothing, Nothing))
        End If
        Return sb.ToString()
    End Function

    Private Function OrdinalOf(e As Ex, cols As List(Of OutCol)) As String
        If e.Kind = "num" Then Return e.Op
        If e.Kind = "col" Then
            For i = 0 To cols.Count - 1
                If String.Equals(cols(i).Name, e.Op, StringComparison.OrdinalIgnoreCase) Then Return CStr(i + 1)
            Next
        End If
        Throw New TsqlException(104, "ORDER BY items must appear in the select list if the statement contains a UNION, INTERSECT or EXCEPT operator.")
    End Function

    Private Function SourcesSql(from As List(Of Src), sc As Scope, Optional skipFirst As Boolean = False) As String
        Dim parts As New List(Of String)
        For Each s In from
            Dim ss As New SSrc
            Dim text As String
            If s.Sub_ IsNot Nothing Then
                If s.Alias Is Nothing Then Throw New TsqlException(102, "Incorrect syntax near ')'.", 15)
                Dim subCols As List(Of OutCol) = Nothing
                text = "(" & SelectSql(s.Sub_, Nothing, subCols) & ") AS " & Qi(s.Alias)
                ss.Alias = s.Alias : ss.Q = Qi(s.Alias) : ss.Cols = subCols
            Else
                Dim m = Table(s.Db, s.Name)
                ss.Table = m.Name : ss.Alias = If(s.Alias, m.Name) : ss.Cols = m.Cols
                ss.Q = If(s.Alias IsNot Nothing, Qi(s.Alias), m.SqlName)
                text = m.SqlName & If(s.Alias IsNot Nothing, " AS " & Qi(s.Alias), "")
            End If
            sc.Srcs.Add(ss)
            parts.Add(text)
        Next
        Dim sb As New StringBuilder()
        For i = 0 To from.Count - 1
            If i = 0 Then
                sb.Append(parts(0))
            ElseIf from(i).Join = "," Then
                sb.Append(", " & parts(i))
            Else
                sb.Append(" " & If(from(i).Join = "FULL", "FULL OUTER", from(i).Join) & " JOIN " & parts(i))
                If from(i).On_ IsNot Nothing Then sb.Append(" ON " & Cond(from(i).On_, sc))
            End If
        Next
        Return sb.ToString()
    End Function

    Private Function CoreSql(q As SelectQ, parent As Scope, ByRef cols As List(Of OutCol), orderBy As List(Of KeyValuePair(Of Ex, Boolean)), rowidOf As Src) As String
        Dim sc As New Scope With {.Parent = parent}
        Dim fromSql = If(q.From.Count > 0, SourcesSql(q.From, sc), Nothing)
        cols = New List(Of OutCol)
        Dim items As New List(Of String)
        For Each it In q.Items
            If it.E Is Nothing Then
                Dim any = False
                For Each ss In sc.Srcs
                    If it.StarQual <> "" AndAlso Not String.Equals(ss.Alias, it.StarQual, StringComparison.OrdinalIgnoreCase) AndAlso Not String.Equals(ss.Table, it.StarQual, StringComparison.OrdinalIgnoreCase) Then Continue For
                    For Each c In ss.Cols
                        items.Add(ss.Q & "." & Qi(c.Name))
                        cols.Add(New OutCol With {.Name = c.Name, .T = c.T})
                        any = True
                    Next
                Next
                If Not any Then Throw New TsqlException(263, "Must specify table to select from.")
            Else
                Dim t As TType = Nothing
                Dim s = E(it.E, sc, t)
                If t.IsStr AndAlso it.E.Kind <> "col" Then s = "(" & s & ") COLLATE JP"
                items.Add(s)
                Dim nm = If(it.Alias, If(it.E.Kind = "col", it.E.Op, ""))
                cols.Add(New OutCol With {.Name = nm, .T = t})
            End If
        Next
        Dim sb As New StringBuilder("SELECT ")
        If rowidOf IsNot Nothing Then
            Dim ss = sc.Srcs(q.From.IndexOf(rowidOf))
            sb.Append(ss.Q & ".rowid")
        Else
            If q.Distinct Then sb.Append("DISTINCT ")
            For i = 0 To items.Count - 1
                If i > 0 Then sb.Append(", ")
                sb.Append(items(i)).Append(" AS ").Append(Qi(If(cols(i).Name = "", "c" & (i + 1), cols(i).Name)))
            Next
        End If
        If fromSql IsNot Nothing Then sb.Append(" FROM ").Append(fromSql)
        If q.Where IsNot Nothing Then sb.Append(" WHERE ").Append(Cond(q.Where, sc))
        If q.GroupBy.Count > 0 Then sb.Append(" GROUP BY ").Append(String.Join(", ", q.GroupBy.Select(Function(g) E(g, sc, Nothing))))
        If q.Having IsNot Nothing Then sb.Append(" HAVING ").Append(Cond(q.Having, sc))
        If orderBy IsNot Nothing AndAlso orderBy.Count > 0 AndAlso rowidOf Is Nothing Then
            Dim obs As New List(Of String)
            For Each o In orderBy
                Dim s As String = Nothing
                If o.Key.Kind = "num" Then
                    s = o.Key.Op
                ElseIf o.Key.Kind = "col" AndAlso o.Key.Qual.Count = 0 Then
                    For i = 0 To cols.Count - 1
                        If String.Equals(cols(i).Name, o.Key.Op, StringComparison.OrdinalIgnoreCase) Then s = CStr(i + 1) : Exit For
                    Next
                End If
                If s Is Nothing Then s = E(o.Key, sc, Nothing)
                obs.Add(s & If(o.Value, " DESC", ""))
            Next
            sb.Append(" ORDER BY ").Append(String.Join(", ", obs))
        End If
        If q.Top IsNot Nothing AndAlso (q.Union Is Nothing) AndAlso rowidOf Is Nothing Then sb.Append(" LIMIT ").Append(E(q.Top, Nothing, Nothing))
        Return sb.ToString()
    End Function

    ' ---- expressions ----
    Private Function Cond(x As Ex, sc As Scope) As String
        Return E(x, sc, Nothing)
    End Function

    Private Shared Function NumType(s As String) As TType
        If s.Contains("e") OrElse s.Contains("E") Then Return New TType(SqlType.Float)
        If s.Contains(".") Then
            Dim digits = s.Replace("-", "").Replace(".", "").TrimStart("0"c).Length
            Dim sc = s.Length - s.IndexOf("."c) - 1
            Return New TType(SqlType.Decimal, 0, Math.Max(digits, sc + 1), sc)
        End If
        Dim v As Long
        ' An integer literal outside the int range is typed bigint here. SQL Server types such a
        ' constant as numeric with scale 0, e.g. 3000000000 is numeric(10,0) there.
        If Long.TryParse(s, v) Then Return If(v >= Integer.MinValue AndAlso v <= Integer.MaxValue, New TType(SqlType.Int), New TType(SqlType.BigInt))
        Return New TType(SqlType.Decimal, 0, 38, 0)
    End Function

    ''' <summary>Wraps sql (of type from) so that it gives type [to] as SQL Server's implicit conversion would.</summary>
    Public Shared Function Coerce(sql As String, from As TType, [to] As TType) As String
        If from Is Nothing OrElse from.IsNullLit OrElse [to] Is Nothing OrElse [to].IsNullLit Then Return sql
        If from.IsStr AndAlso [to].IsStr Then Return sql
        If from.IsNum AndAlso [to].IsNum AndAlso from.IsExact = [to].IsExact AndAlso [to].T <> SqlType.Decimal Then Return sql
        If from.IsDate AndAlso [to].IsDate Then Return sql
        Dim target = If([to].T = SqlType.Decimal AndAlso Not from.IsStr, [to].Decl(), If([to].T = SqlType.Decimal, "float", [to].Decl()))
        If [to].IsExact AndAlso [to].T <> SqlType.Bit Then target = "bigint"
        Return "t_iconv(" & sql & ", '" & target & "')"
    End Function

    Private Function Compare(op As String, l As Ex, r As Ex, sc As Scope) As String
        Dim lt As TType = Nothing, rt As TType = Nothing
        Dim ls = E(l, sc, lt), rs = E(r, sc, rt)
        Return CompareSql(op, ls, lt, rs, rt)
    End Function

    Private Shared Function CompareSql(op As String, ls As String, lt As TType, rs As String, rt As TType) As String
        If lt.IsNullLit OrElse rt.IsNullLit Then Return ls & " " & op & " " & rs
        If lt.IsStr AndAlso rt.IsStr Then Return ls & " " & op & " (" & rs & ") COLLATE JP"
        If lt.Rank >= rt.Rank Then
            ' When one side is decimal or money, the other side is converted to float and the two
            ' are compared as floating point. SQL Server converts the lower-precedence side to
            ' decimal and compares exactly.
            rs = Coerce(rs, rt, If(lt.T = SqlType.Decimal OrElse lt.T = SqlType.Money, New TType(SqlType.Float), lt))
        Else
            ls = Coerce(ls, lt, If(rt.T = SqlType.Decimal OrElse rt.T = SqlType.Money, New TType(SqlType.Float), rt))
        End If
        Return ls & " " & op & " " & rs
    End Function

    Public Function E(x As Ex, sc As Object, ByRef t As TType) As String
        Dim s As Scope = TryCast(sc, Scope)
        Select Case x.Kind
            Case "str"
                t = New TType(If(x.Neg, SqlType.NVarChar, SqlType.VarChar), Math.Max(1, x.Op.Length))
                Return Ql(x.Op)
            Case "num"
                t = NumType(x.Op) : Return x.Op
            Case "null"
                t = TType.NullT : Return "NULL"
            Case "param"
                Dim p As SqlParam = Nothing
                If Not Params.TryGetValue(x.Op, p) Then Throw New TsqlException(137, "Must declare the scalar variable """ & x.Op & """.", 15)
                t = New TType(p.Type, If(TypeOf p.Value Is String, Math.Max(1, CStr(p.Value).Length), 30), 38, If(TypeOf p.Value Is Decimal, Math.Min(38, CInt((Decimal.GetBits(CDec(p.Value))(3) >> 16) And &HFF)), 0))
                Return x.Op
            Case "var"
                t = If(x.Op = "@@VERSION" OrElse x.Op = "@@SERVERNAME" OrElse x.Op = "@@SERVICENAME", New TType(SqlType.NVarChar, 256), If(x.Op = "@@IDENTITY", New TType(SqlType.Decimal, 0, 38, 0), TType.IntT))
                Return Vars(x.Op)
            Case "col"
                Return Column(x, s, t)
            Case "bin"
                Return Binary(x, s, t)
            Case "un"
                Dim it As TType = Nothing
                Dim v = E(x.A(0), s, it)
                If x.Op = "NOT" Then t = TType.IntT : Return "NOT (" & v & ")"
                t = If(it.IsStr, New TType(SqlType.Float), it)
                Return x.Op & "(" & v & ")"
            Case "isnull"
                t = TType.IntT
                Return E(x.A(0), s, Nothing) & If(x.Neg, " IS NOT NULL", " IS NULL")
            Case "exists"
                t = TType.IntT
                Return "EXISTS (" & SelectSql(x.Q, s, Nothing) & ")"
            Case "sub"
                Dim cols As List(Of OutCol) = Nothing
                Dim q = SelectSql(x.Q, s, cols)
                t = cols(0).T
                Return "(" & q & ")"
            Case "in"
                Dim lt As TType = Nothing
                Dim l = E(x.A(0), s, lt)
                t = TType.IntT
                If x.Q IsNot Nothing Then
                    Dim cols As List(Of OutCol) = Nothing
                    Dim q = SelectSql(x.Q, s, cols)
                    If lt.IsStr AndAlso cols(0).T.IsStr Then l = "(" & l & ") COLLATE JP"
                    Return l & If(x.Neg, " NOT IN (", " IN (") & q & ")"
                End If
                Dim items As New List(Of String)
                For i = 1 To x.A.Count - 1
                    Dim it As TType = Nothing
                    Dim v = E(x.A(i), s, it)
                    items.Add(If(lt.IsStr AndAlso it.IsStr, v, If(lt.Rank >= it.Rank, Coerce(v, it, lt), v)))
                Next
                If lt.IsStr Then l = "(" & l & ") COLLATE JP"
                Return l & If(x.Neg, " NOT IN (", " IN (") & String.Join(", ", items) & ")"
            Case "between"
                t = TType.IntT
                Dim r = "(" & Compare(">=", x.A(0), x.A(1), s) & " AND " & Compare("<=", x.A(0), x.A(2), s) & ")"
                Return If(x.Neg, "NOT " & r, r)
            Case "like"
                t = TType.IntT
                Dim r = "t_like(" & E(x.A(0), s, Nothing) & ", " & E(x.A(1), s, Nothing) & ", " & If(x.A.Count > 2, E(x.A(2), s, Nothing), "NULL") & ")"
                Return r & If(x.Neg, " = 0", " = 1")
            Case "case"
                Return CaseSql(x, s, t)
            Case "cast"
                Dim st As TType = Nothing
                Dim v = E(x.A(0), s, st)
                t = x.TT
                Dim style = If(x.A.Count > 1, E(x.A(1), s, Nothing), "NULL")
                Return "t_conv(" & v & ", '" & t.Decl() & "', " & style & ", '" & st.Decl() & "')"
            Case "func"
                Return Func(x, s, t)
            Case Else
                Throw New TsqlException(102, "Incorrect syntax near '" & x.Op & "'.", 15)
        End Select
    End Function

    Private Function Column(x As Ex, s As Scope, ByRef t As TType) As String
        Dim qual = If(x.Qual.Count > 0, x.Qual.Last(), Nothing)
        Dim sc = s
        While sc IsNot Nothing
            Dim found As SSrc = Nothing, fc As OutCol = Nothing
            For Each ss In sc.Srcs
                If qual IsNot Nothing AndAlso Not String.Equals(ss.Alias, qual, StringComparison.OrdinalIgnoreCase) AndAlso Not String.Equals(ss.Table, qual, StringComparison.OrdinalIgnoreCase) Then Continue For
                Dim c = ss.Cols.FirstOrDefault(Function(k) String.Equals(k.Name, x.Op, StringComparison.OrdinalIgnoreCase))
                If c Is Nothing Then
                    If qual IsNot Nothing AndAlso String.Equals(ss.Alias, qual, StringComparison.OrdinalIgnoreCase) Then Throw New TsqlException(207, "Invalid column name '" & x.Op & "'.")
                    Continue For
                End If
                If found IsNot Nothing Then
                    If found.IsTarget Then Continue For
                    If Not ss.IsTarget Then Throw New TsqlException(209, "Ambiguous column name '" & x.Op & "'.")
                End If
                found = ss : fc = c
            Next
            If found IsNot Nothing Then
                t = fc.T
                Return found.Q & "." & Qi(fc.Name)
            End If
            sc = sc.Parent
        End While
        If qual IsNot Nothing Then Throw New TsqlException(4104, "The multi-part identifier """ & String.Join(".", x.Qual) & "." & x.Op & """ could not be bound.")
        Throw New TsqlException(207, "Invalid column name '" & x.Op & "'.")
    End Function

    Private Function Binary(x As Ex, s As Scope, ByRef t As TType) As String
        Select Case x.Op
            Case "AND", "OR"
                t = TType.IntT
                Return "(" & E(x.A(0), s, Nothing) & " " & x.Op & " " & E(x.A(1), s, Nothing) & ")"
            Case "=", "<>", "<", ">", "<=", ">="
                t = TType.IntT
                Return Compare(x.Op, x.A(0), x.A(1), s)
        End Select
        Dim lt As TType = Nothing, rt As TType = Nothing
        Dim l = E(x.A(0), s, lt), r = E(x.A(1), s, rt)
        If x.Op = "+" AndAlso (lt.IsStr OrElse lt.IsNullLit) AndAlso (rt.IsStr OrElse rt.IsNullLit) AndAlso Not (lt.IsNullLit AndAlso rt.IsNullLit) Then
            t = New TType(If(lt.T = SqlType.NVarChar OrElse rt.T = SqlType.NVarChar, SqlType.NVarChar, SqlType.VarChar), Math.Min(8000, lt.Len + rt.Len))
            Return "(" & l & " || " & r & ")"
        End If
        If (x.Op = "+" OrElse x.Op = "-") AndAlso (lt.IsDate OrElse rt.IsDate) AndAlso Not (lt.IsDate AndAlso rt.IsDate) Then
            t = New TType(SqlType.DateTime)
            If lt.IsDate Then Return "t_dateadd('d', " & If(x.Op = "-", "-(" & r & ")", r) & ", " & l & ")"
            Return "t_dateadd('d', " & l & ", " & r & ")"
        End If
        t = TType.Higher(If(lt.IsStr, rt, lt), If(rt.IsStr, lt, rt))
        If t.IsStr Then t = New TType(SqlType.Int)
        If lt.IsNullLit AndAlso rt.IsNullLit Then t = TType.IntT
        l = Coerce(l, lt, t) : r = Coerce(r, rt, t)
        If x.Op = "/" AndAlso Not t.IsExact Then l = "CAST(" & l & " AS REAL)"
        If t.T = SqlType.Decimal Then
            ' The result is always decimal(38, s) here, and a quotient's scale is max(6, larger
            ' operand scale). SQL Server derives precision from both operands and gives a quotient
            ' scale of max(6, s1 + p2 + 1). E.g. decimal(5,2)/decimal(5,2) has scale 8 there and 6
            ' here.
            Dim sc = If(x.Op = "/", Math.Max(6, Math.Max(lt.Scale, rt.Scale)), If(x.Op = "*", lt.Scale + rt.Scale, Math.Max(lt.Scale, rt.Scale)))
            t = New TType(SqlType.Decimal, 0, 38, Math.Min(38, sc))
        End If
        Return "(" & l & " " & x.Op & " " & r & ")"
    End Function

    Private Function CaseSql(x As Ex, s As Scope, ByRef t As TType) As String
        Dim i = 0
        Dim opSql As String = Nothing, opT As TType = Nothing
        If x.HasOperand Then opSql = E(x.A(0), s, opT) : i = 1
        Dim whens As New List(Of String), thens As New List(Of String), thenT As New List(Of TType)
        Dim last = x.A.Count - If(x.HasElse, 1, 0)
        While i < last
            Dim ws As String
            If x.HasOperand Then
                Dim wt As TType = Nothing
                Dim w = E(x.A(i), s, wt)
                ws = CompareSql("=", opSql, opT, w, wt)
            Else
                ws = E(x.A(i), s, Nothing)
            End If
            whens.Add(ws)
            Dim tt As TType = Nothing
            thens.Add(E(x.A(i + 1), s, tt)) : thenT.Add(tt)
            i += 2
        End While
        If x.HasElse Then
            Dim tt As TType = Nothing
            thens.Add(E(x.A(last), s, tt)) : thenT.Add(tt)
        End If
        t = Nothing
        For Each tt In thenT
            If Not tt.IsNullLit Then t = TType.Higher(t, tt)
        Next
        If t Is Nothing Then t = TType.NullT
        Dim sb As New StringBuilder("CASE")
        For k = 0 To whens.Count - 1
            sb.Append(" WHEN ").Append(whens(k)).Append(" THEN ").Append(Coerce(thens(k), thenT(k), t))
        Next
        If x.HasElse Then sb.Append(" ELSE ").Append(Coerce(thens.Last(), thenT.Last(), t))
        sb.Append(" END")
        Return sb.ToString()
    End Function

    Private Function Func(x As Ex, s As Scope, ByRef t As TType) As String
        Dim n = x.Op
        Dim args As New List(Of String), ts As New List(Of TType)
        Dim partArg As String = Nothing
        If n = "DATEPART" OrElse n = "DATEADD" OrElse n = "DATEDIFF" OrElse n = "DATENAME" Then
            If x.A.Count = 0 OrElse x.A(0).Kind <> "col" Then Throw New TsqlException(1023, "Invalid parameter 1 specified for " & n.ToLowerInvariant() & ".", 15)
            partArg = Ql(x.A(0).Op)
        End If
        For k = If(partArg Is Nothing, 0, 1) To x.A.Count - 1
            If x.A(k).Kind = "star" Then args.Add("*") : ts.Add(TType.IntT) : Continue For
            Dim tt As TType = Nothing
            args.Add(E(x.A(k), s, tt)) : ts.Add(tt)
        Next
        Dim dist = If(x.Neg, "DISTINCT ", "")
        Select Case n
            Case "COUNT" : t = TType.IntT : Return "count(" & dist & args(0) & ")"
            Case "COUNT_BIG" : t = New TType(SqlType.BigInt) : Return "count(" & dist & args(0) & ")"
            Case "SUM", "AVG"
                Dim a = ts(0)
                ' The message always names varchar, even for nvarchar or char operands. SQL Server
                ' names the operand's actual type.
                If a.IsStr Then Throw New TsqlException(8117, "Operand data type varchar is invalid for " & n.ToLowerInvariant() & " operator.")
                Select Case a.T
                    ' bit is taken as an int operand here, so SUM or AVG of a bit column returns
                    ' an int. SQL Server rejects a bit operand with error 8117.
                    Case SqlType.Int, SqlType.SmallInt, SqlType.TinyInt, SqlType.Bit : t = TType.IntT
                    Case SqlType.Decimal : t = New TType(SqlType.Decimal, 0, 38, If(n = "AVG", Math.Max(6, a.Scale), a.Scale))
                    Case Else : t = a
                End Select
                If n = "AVG" AndAlso t.IsExact Then Return "CAST(avg(" & dist & args(0) & ") AS INTEGER)"
                Return n.ToLowerInvariant() & "(" & dist & args(0) & ")"
            Case "MAX", "MIN" : t = ts(0) : Return n.ToLowerInvariant() & "(" & dist & args(0) & ")"
            Case "ISNULL"
                t = If(ts(0).IsNullLit, ts(1), ts(0))
                Return "ifnull(" & args(0) & ", " & Coerce(args(1), ts(1), t) & ")"
            Case "COALESCE"
                t = Nothing
                For Each tt In ts
                    If Not tt.IsNullLit Then t = TType.Higher(t, tt)
                Next
                If t Is Nothing Then t = TType.NullT
                Dim tt2 = t
                Return "coalesce(" & String.Join(", ", args.Select(Function(a, k) Coerce(a, ts(k), tt2))) & If(args.Count = 1, ", NULL", "") & ")"
            Case "NULLIF" : t = ts(0) : Return "nullif(" & args(0) & ", " & Coerce(args(1), ts(1), ts(0)) & ")"
            ' GETUTCDATE gives the same t_getdate() value as GETDATE here, where SQL Server
            ' returns UTC time. SYSDATETIME is typed datetime here but datetime2(7) in SQL Server.
            Case "GETDATE", "SYSDATETIME", "CURRENT_TIMESTAMP", "GETUTCDATE" : t = New TType(SqlType.DateTime) : Return "t_getdate()"
            Case "YEAR", "MONTH", "DAY"
                t = TType.IntT : Return "t_datepart('" & n.ToLowerInvariant() & "', " & args(0) & ")"
            Case "DATEPART" : t = TType.IntT : Return "t_datepart(" & partArg & ", " & args(0) & ")"
            Case "DATEADD" : t = New TType(SqlType.DateTime) : Return "t_dateadd(" & partArg & ", " & args(0) & ", " & args(1) & ")"
            Case "DATEDIFF" : t = TType.IntT : Return "t_datediff(" & partArg & ", " & args(0) & ", " & args(1) & ")"
            Case "SUBSTRING"
                t = New TType(If(ts(0).T = SqlType.NVarChar, SqlType.NVarChar, SqlType.VarChar), If(ts(0).IsStr, ts(0).Len, 30))
                Return "t_substr(" & args(0) & ", " & args(1) & ", " & args(2) & ")"
            Case "LEFT"
                ' LEFT, RIGHT, UPPER, LOWER, LTRIM, RTRIM and REPLACE are typed varchar here even
                ' for nvarchar input. SQL Server keeps the nvarchar type of such input.
                t = New TType(SqlType.VarChar, If(ts(0).IsStr, ts(0).Len, 30)) : Return "t_substr(" & args(0) & ", 1, " & args(1) & ")"
            Case "RIGHT"
                t = New TType(SqlType.VarChar, If(ts(0).IsStr, ts(0).Len, 30)) : Return "CASE WHEN " & args(1) & " <= 0 THEN '' ELSE substr(" & args(0) & ", -(" & args(1) & ")) END"
            Case "LEN" : t = TType.IntT : Return "t_len(" & args(0) & ")"
            Case "UPPER", "LOWER" : t = New TType(SqlType.VarChar, If(ts(0).IsStr, ts(0).Len, 30)) : Return "t_" & n.ToLowerInvariant() & "(" & args(0) & ")"
            Case "LTRIM", "RTRIM" : t = New TType(SqlType.VarChar, If(ts(0).IsStr, ts(0).Len, 30)) : Return n.ToLowerInvariant() & "(" & args(0) & ", ' ')"
            Case "REPLACE" : t = New TType(SqlType.VarChar, 8000) : Return "replace(" & String.Join(", ", args) & ")"
            ' A third CHARINDEX argument (start position) is evaluated but not passed on, so the
            ' search always starts at the first character. SQL Server starts at the given
            ' position.
            Case "CHARINDEX" : t = TType.IntT : Return "instr(" & args(1) & ", " & args(0) & ")"
            Case "ABS" : t = ts(0) : Return "abs(" & args(0) & ")"
            ' ROUND's optional third argument is evaluated but dropped here. In SQL Server a
            ' nonzero third argument truncates instead of rounding.
            Case "ROUND" : t = ts(0) : Return "round(" & args(0) & ", " & args(1) & ")"
            ' IDENT_CURRENT's table argument is ignored, and both functions give
            ' last_insert_rowid() of this SQLite connection. SQL Server's IDENT_CURRENT reports
            ' the last identity value for the named table from any session.
            Case "SCOPE_IDENTITY", "IDENT_CURRENT" : t = New TType(SqlType.Decimal, 0, 38, 0) : Return "last_insert_rowid()"
            Case "DB_NAME", "SUSER_SNAME", "SUSER_NAME", "USER_NAME", "SERVERPROPERTY"
                ' Arguments such as DB_NAME's database id or SERVERPROPERTY's property name are
                ' evaluated but never passed to Vars. The result therefore depends only on the
                ' function name, unlike SQL Server.
                t = New TType(SqlType.NVarChar, 128) : Return Vars(n)
            Case Else
                Throw New TsqlException(195, "'" & n & "' is not a recognized built-in function name.", 15)
        End Select
    End Function

    ' ---- DML ----
    Private Function ValueFor(x As Ex, c As OutCol, sc As Scope) As String
        Dim t As TType = Nothing
        Dim v = E(x, sc, t)
        If t.IsNullLit Then Return v
        If c.T.IsStr Then Return If(t.IsStr, v, "t_iconv(" & v & ", '" & c.T.Decl() & "')")
        If t.T = c.T.T AndAlso c.T.T <> SqlType.Decimal Then Return v
        Return "t_iconv(" & v & ", '" & c.T.Decl() & "')"
    End Function

    Public Function InsertSql(st As Stmt, ByRef meta As TableMeta) As String
        meta = Table(st.Target.Db, st.Target.Name)
        Dim m = meta
        Dim cols As List(Of OutCol)
        If st.Cols.Count > 0 Then
            cols = st.Cols.Select(Function(n)
                                      Dim c = m.Col(n)
                                      If c Is Nothing Then Throw New TsqlException(207, "Invalid column name '" & n & "'.")
                                      If c.Identity Then Throw New TsqlException(544, "Cannot insert explicit value for identity column in table '" & m.Name & "' when IDENTITY_INSERT is set to OFF.")
                                      Return c
                                  End Function).ToList()
        Else
            cols = m.Cols.Where(Function(c) Not c.Identity).ToList()
        End If
        Dim head = "INSERT INTO " & m.SqlName
        If st.Sel IsNot Nothing Then
            Dim sc As List(Of OutCol) = Nothing
            Dim q = SelectSql(st.Sel, Nothing, sc)
            If sc.Count <> cols.Count Then Throw New TsqlException(120, "The select list for the INSERT statement contains fewer items than the insert list. The number of SELECT values must match the number of INSERT columns.", 15)
            Dim conv = String.Join(", ", cols.Select(Function(c, k) "t_iconv(" & Qi(If(sc(k).Name = "", "c" & (k + 1), sc(k).Name)) & ", '" & c.T.Decl() & "')"))
            Return head & " (" & String.Join(", ", cols.Select(Function(c) Qi(c.Name))) & ") SELECT " & conv & " FROM (" & q & ")"
        End If
        If st.Rows.Count = 1 AndAlso st.Rows(0).Count = 0 Then Return head & " DEFAULT VALUES"
        Dim rows As New List(Of String)
        For Each r In st.Rows
            If r.Count <> cols.Count Then Throw New TsqlException(If(r.Count > cols.Count, 110, 109), "There are " & If(r.Count > cols.Count, "more", "fewer") & " columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement.", 15)
            rows.Add("(" & String.Join(", ", r.Select(Function(e, k) ValueFor(e, cols(k), Nothing))) & ")")
        Next
        Return head & " (" & String.Join(", ", cols.Select(Function(c) Qi(c.Name))) & ") VALUES " & String.Join(", ", rows)
    End Function

    ''' <summary>UPDATE/DELETE. probe: the matching "SELECT rowid" of the target rows (for row locks).</summary>
    Public Function WriteSql(st As Stmt, ByRef meta As TableMeta, ByRef probe As String) As String
        Dim target = st.Target
        Dim from = New List(Of Src)(st.From)
        Dim tAlias As String = target.Alias
        Dim hit = from.FirstOrDefault(Function(f) f.Sub_ Is Nothing AndAlso (String.Equals(f.Alias, target.Name, StringComparison.OrdinalIgnoreCase) OrElse (f.Alias Is Nothing AndAlso String.Equals(f.Name, target.Name, StringComparison.OrdinalIgnoreCase))))
        If hit IsNot Nothing Then
            target = New Src With {.Db = hit.Db, .Name = hit.Name}
            tAlias = hit.Alias
            If from.Count > 0 AndAlso from(0) IsNot hit AndAlso hit.Join <> "," AndAlso hit.Join <> "INNER" Then Throw New TsqlException(102, "Outer joins to the target of UPDATE/DELETE are not supported by this server.", 15)
            from.Remove(hit)
            If hit.On_ IsNot Nothing Then st.Where = If(st.Where Is Nothing, hit.On_, New Ex With {.Kind = "bin", .Op = "AND", .A = New List(Of Ex) From {hit.On_, st.Where}})
            If from.Count > 0 Then from(0).Join = ","
        End If
        meta = Table(target.Db, target.Name)
        Dim sc As New Scope
        Dim ts As New SSrc With {.Table = meta.Name, .Alias = If(tAlias, meta.Name), .Cols = meta.Cols, .IsTarget = True, .Q = If(tAlias IsNot Nothing, Qi(tAlias), meta.SqlName)}
        sc.Srcs.Add(ts)
        Dim tname = meta.SqlName & If(tAlias IsNot Nothing, " AS " & Qi(tAlias), "")
        Dim fromSql = If(from.Count > 0, SourcesSql(from, sc), Nothing)
        Dim whereSql = If(st.Where IsNot Nothing, E(st.Where, sc, Nothing), Nothing)
        probe = "SELECT " & ts.Q & ".rowid FROM " & tname & If(fromSql IsNot Nothing, ", " & fromSql, "") & If(whereSql IsNot Nothing, " WHERE " & whereSql, "")
        If st.Kind = "DELETE" Then
            If fromSql Is Nothing Then Return "DELETE FROM " & tname & If(whereSql IsNot Nothing, " WHERE " & whereSql, "")
            Return "DELETE FROM " & meta.SqlName & " WHERE rowid IN (" & probe & ")"
        End If
        Dim m = meta
        Dim sets = st.Sets.Select(Function(kv)
                                      Dim c = m.Col(kv.Key)
                                      If c Is Nothing Then Throw New TsqlException(207, "Invalid column name '" & kv.Key & "'.")
                                      If c.Identity Then Throw New TsqlException(8102, "Cannot update identity column '" & c.Name & "'.")
                                      Return Qi(c.Name) & " = " & ValueFor(kv.Value, c, sc)
                                  End Function).ToList()
        Return "UPDATE " & tname & " SET " & String.Join(", ", sets) & If(fromSql IsNot Nothing, " FROM " & fromSql, "") & If(whereSql IsNot Nothing, " WHERE " & whereSql, "")
    End Function

    ' ---- DDL ----
    Public Shared Function ColumnSql(d As ColDef, soleIdentityPk As Boolean) As String
        ' An identity column that is not the table's only primary-key column gets just its
        ' declared type and no auto-numbering clause. SQL Server numbers an identity column
        ' whether or not it is the key.
        If d.Identity AndAlso soleIdentityPk Then Return Qi(d.Name) & " INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL"
        Dim s = Qi(d.Name) & " " & d.TT.Decl()
        If d.TT.IsStr Then s &= " COLLATE JP"
        If d.NotNull Then s &= " NOT NULL"
        If d.DefaultRaw IsNot Nothing Then
            s &= " DEFAULT (" & d.DefaultRaw & ")"
        ElseIf d.DefaultSql IsNot Nothing Then
            s &= " DEFAULT (" & DefaultSql(d.DefaultSql) & ")"
        End If
        Return s
    End Function

    Private Shared Function DefaultSql(e As Ex) As String
        Select Case e.Kind
            Case "str" : Return Ql(e.Op)
            Case "num" : Return e.Op
            Case "null" : Return "NULL"
            Case "func"
                If e.Op = "GETDATE" OrElse e.Op = "SYSDATETIME" Then Return "strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime')"
        End Select
        Throw New TsqlException(1752, "Column defaults of this form are not supported by this server.")
    End Function

    Public Shared Function CreateSql(sqlName As String, defs As List(Of ColDef), pkName As String, pkCols As List(Of String)) As String
        If pkCols.Count = 0 Then
            Dim inl = defs.Where(Function(d) d.Pk).Select(Function(d) d.Name).ToList()
            If inl.Count > 0 Then pkCols = inl : pkName = Nothing
        End If
        Dim ident = defs.FirstOrDefault(Function(d) d.Identity)
        Dim sole = ident IsNot Nothing AndAlso (pkCols.Count = 0 OrElse (pkCols.Count = 1 AndAlso String.Equals(pkCols(0), ident.Name, StringComparison.OrdinalIgnoreCase)))
        Dim parts = defs.Select(Function(d) ColumnSql(d, sole)).ToList()
        If pkCols.Count > 0 AndAlso Not sole Then
            For Each c In pkCols
                Dim d = defs.FirstOrDefault(Function(k) String.Equals(k.Name, c, StringComparison.OrdinalIgnoreCase))
                If d Is Nothing Then Throw New TsqlException(1911, "Column name '" & c & "' does not exist in the target table or view.")
            Next
            parts.Add(If(pkName IsNot Nothing, "CONSTRAINT " & Qi(pkName) & " ", "") & "PRIMARY KEY (" & String.Join(", ", pkCols.Select(AddressOf Qi)) & ")")
        ElseIf sole AndAlso pkName IsNot Nothing Then
            parts.Add("CONSTRAINT " & Qi(pkName) & " CHECK (1)")
        End If
        Return "CREATE TABLE " & sqlName & " (" & String.Join(", ", parts) & ")"
    End Function
End Class
