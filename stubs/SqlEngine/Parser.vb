' Stand-in for SQL Server: T-SQL lexer, syntax tree and parser (batches with or without separators).

Public Class Tok
    Public K As Char      ' i identifier, b [bracketed]/"quoted" identifier, s 'string', n N'string', # number, o operator, p @param, v @@var, e end
    Public S As String
    Public Pos As Integer
    Public Function Is_(word As String) As Boolean
        Return K = "i"c AndAlso String.Equals(S, word, StringComparison.OrdinalIgnoreCase)
    End Function
    Public Function IsOp(op As String) As Boolean
        Return K = "o"c AndAlso S = op
    End Function
End Class

''' <summary>An expression node. Kind: str num null col func bin un case cast conv sub exists in between like isnull param var star.</summary>
Public Class Ex
    Public Kind As String
    Public Op As String          ' operator, function name, literal text, column name, param name
    Public Qual As New List(Of String)  ' column qualifier parts (alias or db.schema.table)
    Public A As New List(Of Ex)  ' operands / arguments / CASE: operand?, when, then, ..., else
    Public Q As SelectQ
    Public Neg As Boolean        ' NOT / DISTINCT
    Public TT As TType           ' CAST/CONVERT target
    Public HasOperand As Boolean ' simple CASE
    Public HasElse As Boolean
End Class

Public Class SelItem
    Public E As Ex
    Public [Alias] As String
    Public StarQual As String    ' for t.*; "" for *
End Class

Public Class Src
    Public Join As String = ","  ' , INNER LEFT RIGHT FULL CROSS
    Public Db As String, Name As String, [Alias] As String
    Public Sub_ As SelectQ
    Public On_ As Ex
    Public Hints As New List(Of String)
End Class

Public Class SelectQ
    Public Distinct As Boolean
    Public Top As Ex
    Public Items As New List(Of SelItem)
    Public From As New List(Of Src)
    Public Where As Ex, Having As Ex
    Public GroupBy As New List(Of Ex)
    Public OrderBy As New List(Of KeyValuePair(Of Ex, Boolean))  ' value = DESC
    Public Union As SelectQ
    Public UnionAll As Boolean
End Class

Public Class ColDef
    Public Name As String
    Public TT As TType
    Public NotNull As Boolean
    Public Identity As Boolean
    Public DefaultSql As Ex
    Public DefaultRaw As String  ' a SQLite default kept through a table rebuild
    Public Pk As Boolean
End Class

Public Class Stmt
    Public Kind As String        ' SELECT INSERT UPDATE DELETE CREATETABLE ALTERTABLE DROPTABLE TRUNCATE CREATEINDEX USE SET NOOP BEGINTRAN COMMIT ROLLBACK IF BLOCK ...
    Public Sel As SelectQ
    Public Target As Src
    Public Cols As New List(Of String)
    Public Rows As New List(Of List(Of Ex))
    Public Sets As New List(Of KeyValuePair(Of String, Ex))
    Public From As New List(Of Src)
    Public Where As Ex
    Public Defs As New List(Of ColDef)
    Public PkName As String
    Public PkCols As New List(Of String)
    Public Action As String      ' ALTER TABLE: ADD / ALTER / DROP
    Public Name As String        ' USE db, SET option, login, database, table
    Public Value As String       ' SET value, password, disk path
    Public Opts As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public Moves As New List(Of String)
    Public Cond As Ex
    Public Body As New List(Of Stmt)
    Public Else_ As List(Of Stmt)
End Class

Public Class Parser
    Private ReadOnly T As New List(Of Tok)
    Private P As Integer
    Private ReadOnly Sql As String

    Private Shared ReadOnly StartWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "USE", "SET", "DBCC", "TRUNCATE", "BACKUP", "RESTORE",
        "EXEC", "EXECUTE", "IF", "BEGIN", "COMMIT", "ROLLBACK", "GO", "PRINT", "GRANT", "DENY", "REVOKE", "DECLARE", "END", "ELSE", "SAVE", "WHILE", "RETURN"}
    Private Shared ReadOnly Reserved As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "USE", "SET", "DBCC", "TRUNCATE", "BACKUP", "RESTORE",
        "EXEC", "EXECUTE", "IF", "BEGIN", "COMMIT", "ROLLBACK", "GO", "PRINT", "FROM", "WHERE", "GROUP", "ORDER", "HAVING", "UNION",
        "JOIN", "INNER", "LEFT", "RIGHT", "FULL", "CROSS", "OUTER", "ON", "AS", "WITH", "AND", "OR", "NOT", "IN", "IS", "LIKE", "BETWEEN",
        "CASE", "WHEN", "THEN", "ELSE", "END", "NULL", "INTO", "VALUES", "ESCAPE", "DISTINCT", "TOP", "ALL", "EXISTS", "OPTION", "COLLATE",
        "GRANT", "DENY", "REVOKE", "DECLARE", "EXCEPT", "INTERSECT", "FOR", "WHILE", "RETURN"}
    Private Shared ReadOnly HintWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "NOLOCK", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "READPAST", "TABLOCK", "TABLOCKX", "XLOCK", "PAGLOCK", "NOWAIT", "READUNCOMMITTED", "READCOMMITTED", "SERIALIZABLE", "REPEATABLEREAD", "INDEX", "FASTFIRSTROW"}

    Public Sub New(sql As String)
        Me.Sql = sql
        Lex(sql)
    End Sub

    Private Shared Function SyntaxErr(near As String) As TsqlException
        If near = "" Then Return New TsqlException(102, "Incorrect syntax near the end of the statement.", 15)
        Return New TsqlException(102, "Incorrect syntax near '" & near & "'.", 15)
    End Function

    Private Sub Lex(s As String)
        Dim i = 0
        While i < s.Length
            Dim c = s(i)
            If Char.IsWhiteSpace(c) Then i += 1 : Continue While
            If c = "-"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "-"c Then
                While i < s.Length AndAlso s(i) <> vbLf : i += 1 : End While
                Continue While
            End If
            If c = "/"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "*"c Then
                Dim j = s.IndexOf("*/", i + 2)
                i = If(j < 0, s.Length, j + 2) : Continue While
            End If
            Dim tk As New Tok With {.Pos = i}
            If c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < s.Length AndAlso s(i + 1) = "'"c) Then
                tk.K = If(c = "'"c, "s"c, "n"c)
                Dim j = If(c = "'"c, i + 1, i + 2)
                Dim sb As New StringBuilder()
                Do
                    If j >= s.Length Then Throw New TsqlException(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.", 15)
                    If s(j) = "'"c Then
                        If j + 1 < s.Length AndAlso s(j + 1) = "'"c Then sb.Append("'"c) : j += 2 : Continue Do
                        Exit Do
                    End If
                    sb.Append(s(j)) : j += 1
                Loop
                tk.S = sb.ToString() : i = j + 1
            ElseIf c = "["c Then
                ' The bracketed name ends at the first "]", so a doubled "]]" is not read as one
                ' literal bracket the way SQL Server reads it.
                Dim j = s.IndexOf("]"c, i + 1)
                If j < 0 Then Throw SyntaxErr(s.Substring(i))
                tk.K = "b"c : tk.S = s.Substring(i + 1, j - i - 1) : i = j + 1
            ElseIf c = """"c Then
                ' Double-quoted text is always an identifier in this stub, and a doubled quote
                ' inside it ends the name; SQL Server reads it as an identifier only while
                ' QUOTED_IDENTIFIER is ON, and there a doubled quote stands for one quote
                ' character.
                Dim j = s.IndexOf(""""c, i + 1)
                If j < 0 Then Throw SyntaxErr(s.Substring(i))
                tk.K = "b"c : tk.S = s.Substring(i + 1, j - i - 1) : i = j + 1
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < s.Length AndAlso Char.IsDigit(s(i + 1))) Then
                Dim j = i
                While j < s.Length AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                If j < s.Length AndAlso (s(j) = "e"c OrElse s(j) = "E"c) AndAlso j + 1 < s.Length AndAlso (Char.IsDigit(s(j + 1)) OrElse s(j + 1) = "-"c OrElse s(j + 1) = "+"c) Then
                    j += 2
                    While j < s.Length AndAlso Char.IsDigit(s(j)) : j += 1 : End While
                End If
                tk.K = "#"c : tk.S = s.Substring(i, j - i) : i = j
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c OrElse c = "@"c Then
                Dim j = i + 1
                While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "#"c OrElse s(j) = "$"c OrElse s(j) = "@"c) : j += 1 : End While
                tk.S = s.Substring(i, j - i)
                tk.K = If(tk.S.StartsWith("@@"), "v"c, If(c = "@"c, "p"c, "i"c))
                i = j
            Else
                Dim two = If(i + 1 < s.Length, s.Substring(i, 2), "")
                If two = "<>" OrElse two = "!=" OrElse two = "<=" OrElse two = ">=" OrElse two = "!<" OrElse two = "!>" Then
                    tk.S = two : i += 2
                Else
                    tk.S = c.ToString() : i += 1
                End If
                tk.K = "o"c
            End If
            T.Add(tk)
        End While
        T.Add(New Tok With {.K = "e"c, .S = "", .Pos = s.Length})
    End Sub

    ' ---- token helpers ----
    Private ReadOnly Property Cur As Tok
        Get
            Return T(P)
        End Get
    End Property
    Private Function Peek(n As Integer) As Tok
        Return T(Math.Min(P + n, T.Count - 1))
    End Function
    Private Function Accept(word As String) As Boolean
        If Cur.Is_(word) Then P += 1 : Return True
        Return False
    End Function
    Private Function AcceptOp(op As String) As Boolean
        If Cur.IsOp(op) Then P += 1 : Return True
        Return False
    End Function
    Private Sub Expect(word As String)
        If Not Accept(word) Then Throw SyntaxErr(Cur.S)
    End Sub
    Private Sub ExpectOp(op As String)
        If Not AcceptOp(op) Then Throw SyntaxErr(Cur.S)
    End Sub
    Private Function IsName(tk As Tok) As Boolean
        Return tk.K = "b"c OrElse (tk.K = "i"c AndAlso Not Reserved.Contains(tk.S))
    End Function
    Private Function Name() As String
        If Cur.K = "b"c OrElse Cur.K = "i"c Then
            Dim s = Cur.S : P += 1 : Return s
        End If
        Throw SyntaxErr(Cur.S)
    End Function
    Private Function AtStmtEnd() As Boolean
        Return Cur.K = "e"c OrElse Cur.IsOp(";") OrElse (Cur.K = "i"c AndAlso StartWords.Contains(Cur.S))
    End Function
    Private Sub SkipToStmtEnd(Optional allowSet As Boolean = False)
        Dim depth = 0
        While Cur.K <> "e"c
            If Cur.IsOp("(") Then depth += 1
            If Cur.IsOp(")") Then depth -= 1
            If depth = 0 AndAlso (Cur.IsOp(";") OrElse (Cur.K = "i"c AndAlso StartWords.Contains(Cur.S) AndAlso Not (allowSet AndAlso Cur.Is_("SET")))) Then Exit While
            P += 1
        End While
    End Sub

    ''' <summary>Dotted name: up to db.schema.name (db..name too). Returns parts.</summary>
    Private Function DottedName() As List(Of String)
        Dim parts As New List(Of String) From {Name()}
        While Cur.IsOp(".")
            P += 1
            If Cur.IsOp(".") Then parts.Add("") : Continue While
            parts.Add(Name())
        End While
        Return parts
    End Function

    Private Function TableRef() As Src
        Dim parts = DottedName()
        Dim s As New Src With {.Name = parts.Last()}
        If parts.Count >= 3 Then s.Db = parts(parts.Count - 3)
        ' Only a "sys" schema is kept in the name; any other schema part is dropped, so dbo.t and
        ' s.t resolve to the same table here, unlike SQL Server, where schemas keep them apart.
        If parts.Count >= 2 AndAlso parts(parts.Count - 2).ToLowerInvariant() = "sys" Then s.Name = "sys." & s.Name
        Return s
    End Function

    ' ---- batch ----
    Public Function Batch() As List(Of Stmt)
        Dim r As New List(Of Stmt)
        While Cur.K <> "e"c
            ' GO is skipped as a separator inside the text, whereas SQL Server itself does not
            ' accept GO; only client tools such as sqlcmd treat it as a batch break.
            If AcceptOp(";") OrElse Accept("GO") Then Continue While
            r.Add(Statement())
        End While
        Return r
    End Function

    Private Function Statement() As Stmt
        Dim st As New Stmt
        Dim w = Cur
        If w.IsOp("(") AndAlso Peek(1).Is_("SELECT") Then
            st.Kind = "SELECT" : st.Sel = Query() : Return st
        End If
        If w.K <> "i"c Then Throw SyntaxErr(w.S)
        Select Case w.S.ToUpperInvariant()
            Case "SELECT"
                st.Kind = "SELECT" : st.Sel = Query()
            Case "INSERT"
                P += 1 : Accept("INTO")
                st.Kind = "INSERT" : st.Target = TableRef()
                If Cur.IsOp("(") AndAlso Not Peek(1).Is_("SELECT") Then
                    P += 1
                    Do : st.Cols.Add(Name()) : Loop While AcceptOp(",")
                    ExpectOp(")")
                End If
                If Accept("VALUES") Then
                    Do
                        ExpectOp("(")
                        Dim row As New List(Of Ex)
                        Do : row.Add(Expr()) : Loop While AcceptOp(",")
                        ExpectOp(")")
                        st.Rows.Add(row)
                    Loop While AcceptOp(",")
                ElseIf Accept("DEFAULT") Then
                    Expect("VALUES") : st.Rows.Add(New List(Of Ex))
                ElseIf Cur.Is_("SELECT") OrElse Cur.IsOp("(") Then
                    st.Sel = Query()
                Else
                    Throw SyntaxErr(Cur.S)
                End If
            Case "UPDATE"
                P += 1 : st.Kind = "UPDATE" : st.Target = TableRef()
                If IsName(Cur) Then st.Target.Alias = Name()
                Hints(st.Target)
                Expect("SET")
                Do
                    Dim parts = DottedName()
                    ExpectOp("=")
                    st.Sets.Add(New KeyValuePair(Of String, Ex)(parts.Last(), Expr()))
                Loop While AcceptOp(",")
                If Accept("FROM") Then st.From = FromList()
                If Accept("WHERE") Then st.Where = Expr()
            Case "DELETE"
                P += 1 : Accept("FROM") : st.Kind = "DELETE" : st.Target = TableRef()
                If IsName(Cur) Then st.Target.Alias = Name()
                Hints(st.Target)
                If Accept("FROM") Then st.From = FromList()
                If Accept("WHERE") Then st.Where = Expr()
            Case "TRUNCATE"
                P += 1 : Expect("TABLE") : st.Kind = "TRUNCATE" : st.Target = TableRef()
            Case "USE"
                P += 1 : st.Kind = "USE" : st.Name = Name()
            Case "SET"
                P += 1 : st.Kind = "SET" : st.Name = Name().ToUpperInvariant()
                If st.Name = "LOCK_TIMEOUT" Then
                    Dim neg = AcceptOp("-")
                    st.Value = If(neg, "-", "") & Cur.S : P += 1
                Else
                    ' Every SET option except LOCK_TIMEOUT is skipped without being stored or
                    ' checked, whereas SQL Server validates and applies the option.
                    SkipToStmtEnd()
                End If
            Case "DBCC", "PRINT", "GRANT", "DENY", "REVOKE"
                ' These statements are skipped up to the next statement word or semicolon without
                ' any syntax check, unlike SQL Server, which parses and runs them.
                P += 1 : st.Kind = "NOOP" : SkipToStmtEnd()
            Case "BEGIN"
                P += 1
                If Accept("TRAN") OrElse Accept("TRANSACTION") Then
                    st.Kind = "BEGINTRAN" : If IsName(Cur) Then P += 1
                Else
                    st.Kind = "BLOCK"
                    While Not Cur.Is_("END")
                        If Cur.K = "e"c Then Throw SyntaxErr("")
                        If AcceptOp(";") Then Continue While
                        st.Body.Add(Statement())
                    End While
                    P += 1
                End If
            Case "COMMIT", "ROLLBACK"
                P += 1 : st.Kind = w.S.ToUpperInvariant()
                If Accept("TRAN") OrElse Accept("TRANSACTION") OrElse Accept("WORK") Then If IsName(Cur) Then P += 1
            Case "IF"
                P += 1 : st.Kind = "IF" : st.Cond = Expr()
                st.Body.Add(Statement())
                While AcceptOp(";") : End While
                If Accept("ELSE") Then st.Else_ = New List(Of Stmt) From {Statement()}
            Case "EXEC", "EXECUTE"
                P += 1 : st.Kind = "EXEC"
                Dim parts = DottedName()
                st.Name = parts.Last()
                While Not AtStmtEnd()
                    P += 1
                End While
            Case "CREATE" : CreateStmt(st)
            Case "ALTER" : AlterStmt(st)
            Case "DROP" : DropStmt(st)
            Case "BACKUP"
                P += 1 : Expect("DATABASE") : st.Kind = "BACKUP" : st.Name = Name()
                Expect("TO") : Expect("DISK") : ExpectOp("=") : st.Value = Cur.S : P += 1
                WithOptions(st)
            Case "RESTORE"
                P += 1
                If Accept("DATABASE") Then
                    st.Kind = "RESTORE" : st.Name = Name()
                Else
                    st.Kind = "RESTORE" & Name().ToUpperInvariant()
                End If
                Expect("FROM") : Expect("DISK") : ExpectOp("=") : st.Value = Cur.S : P += 1
                WithOptions(st)
            ' Other statement words, such as DECLARE, WHILE, RETURN, MERGE or a leading WITH,
            ' raise error 102 here, though SQL Server runs them.
            Case Else
                Throw SyntaxErr(w.S)
        End Select
        If Not AtStmtEnd() AndAlso Not Cur.IsOp(")") Then Throw SyntaxErr(Cur.S)
        Return st
    End Function

    Private Sub WithOptions(st As Stmt)
        If Not Accept("WITH") Then Return
        Do
            If Accept("MOVE") Then
                st.Moves.Add(Cur.S) : P += 1 : Expect("TO") : st.Moves.Add(Cur.S) : P += 1
            Else
                Dim k = Name()
                st.Opts(k) = ""
                If AcceptOp("=") Then st.Opts(k) = Cur.S : P += 1
            End If
        Loop While AcceptOp(",")
    End Sub

    Private Sub CreateStmt(st As Stmt)
        P += 1
        If Accept("TABLE") Then
            st.Kind = "CREATETABLE" : st.Target = TableRef()
            ExpectOp("(")
            Do
                If Cur.Is_("CONSTRAINT") OrElse Cur.Is_("PRIMARY") OrElse Cur.Is_("UNIQUE") OrElse Cur.Is_("FOREIGN") OrElse Cur.Is_("CHECK") Then
                    TableConstraint(st)
                Else
                    st.Defs.Add(ColumnDef(st))
                End If
            Loop While AcceptOp(",") AndAlso Not Cur.IsOp(")")
            ExpectOp(")")
            OnFilegroup()
        ElseIf Cur.Is_("INDEX") OrElse Cur.Is_("UNIQUE") OrElse Cur.Is_("CLUSTERED") OrElse Cur.Is_("NONCLUSTERED") Then
            st.Kind = "CREATEINDEX"
            While Not Accept("INDEX")
                If Cur.Is_("UNIQUE") Then st.Action = "UNIQUE"
                P += 1
            End While
            st.Name = Name() : Expect("ON") : st.Target = TableRef()
            ExpectOp("(")
            Do
                st.Cols.Add(Name()) : If Not Accept("ASC") Then Accept("DESC")
            Loop While AcceptOp(",")
            ExpectOp(")")
            SkipToStmtEnd()
        ElseIf Accept("DATABASE") Then
            st.Kind = "CREATEDATABASE" : st.Name = Name() : SkipToStmtEnd()
        ElseIf Accept("LOGIN") Then
            st.Kind = "CREATELOGIN" : st.Name = Name()
            If Accept("FROM") Then
                st.Opts("WINDOWS") = "" : SkipToStmtEnd()
            Else
                LoginOptions(st)
            End If
        Else
            ' CREATE USER, SCHEMA, ROLE and any other unlisted CREATE kind become no-ops whose
            ' text is skipped unchecked, whereas SQL Server creates the object.
            st.Kind = "NOOP" : SkipToStmtEnd()     ' CREATE USER / SCHEMA / ROLE ...
        End If
    End Sub

    Private Sub LoginOptions(st As Stmt)
        Expect("WITH")
        Do
            Dim k = Name().ToUpperInvariant()
            ExpectOp("=")
            st.Opts(k) = Cur.S : P += 1
            If k = "PASSWORD" Then
                While Cur.Is_("MUST_CHANGE") OrElse Cur.Is_("HASHED") : P += 1 : End While
            End If
        Loop While AcceptOp(",")
    End Sub

    Private Sub AlterStmt(st As Stmt)
        P += 1
        If Accept("TABLE") Then
            st.Kind = "ALTERTABLE" : st.Target = TableRef()
            If Accept("ADD") Then
                st.Action = "ADD"
                Do
                    If Cur.Is_("CONSTRAINT") OrElse Cur.Is_("PRIMARY") OrElse Cur.Is_("UNIQUE") Then
                        TableConstraint(st)
                    Else
                        st.Defs.Add(ColumnDef(st))
                    End If
                Loop While AcceptOp(",")
            ElseIf Accept("ALTER") Then
                Expect("COLUMN") : st.Action = "ALTER" : st.Defs.Add(ColumnDef(st))
            ElseIf Accept("DROP") Then
                If Accept("CONSTRAINT") Then
                    st.Action = "DROPCONSTRAINT" : st.Name = Name()
                Else
                    Accept("COLUMN") : st.Action = "DROP" : st.Name = Name()
                End If
            Else
                Throw SyntaxErr(Cur.S)
            End If
        ElseIf Accept("LOGIN") Then
            st.Kind = "ALTERLOGIN" : st.Name = Name()
            If Accept("ENABLE") OrElse Accept("DISABLE") Then Return
            LoginOptions(st)
        ElseIf Accept("DATABASE") Then
            ' ALTER DATABASE is a no-op in this stub, whereas SQL Server applies it; allowSet
            ' keeps a SET clause inside it from ending the skip early.
            st.Kind = "NOOP" : SkipToStmtEnd(True)
        Else
            st.Kind = "NOOP" : SkipToStmtEnd()     ' ALTER ROLE / USER / AUTHORIZATION ...
        End If
    End Sub

    Private Sub DropStmt(st As Stmt)
        P += 1
        If Accept("TABLE") Then
            st.Kind = "DROPTABLE"
            If Accept("IF") Then Expect("EXISTS") : st.Action = "IFEXISTS"
            st.Target = TableRef()
            ' Only the first table of a DROP TABLE list is recorded in Target; later names are
            ' parsed and discarded, while SQL Server drops every listed table.
            While AcceptOp(",") : TableRef() : End While
        ElseIf Accept("DATABASE") Then
            st.Kind = "DROPDATABASE" : st.Name = Name()
        ElseIf Accept("LOGIN") Then
            st.Kind = "DROPLOGIN" : st.Name = Name()
        ElseIf Accept("INDEX") Then
            st.Kind = "DROPINDEX" : st.Name = DottedName().Last() : If Accept("ON") Then TableRef()
        Else
            st.Kind = "NOOP" : SkipToStmtEnd()
        End If
    End Sub

    Private Sub OnFilegroup()
        While Cur.Is_("ON") OrElse Cur.Is_("TEXTIMAGE_ON")
            P += 1 : Name()
        End While
    End Sub

    Private Function ParenNames() As List(Of String)
        Dim r As New List(Of String)
        ExpectOp("(")
        Do
            r.Add(Name()) : If Not Accept("ASC") Then Accept("DESC")
        Loop While AcceptOp(",")
        ExpectOp(")")
        Return r
    End Function

    Private Sub TableConstraint(st As Stmt)
        Dim cname As String = Nothing
        If Accept("CONSTRAINT") Then cname = Name()
        If Accept("PRIMARY") Then
            Expect("KEY") : If Not Accept("CLUSTERED") Then Accept("NONCLUSTERED")
            st.PkName = cname : st.PkCols = ParenNames()
        ElseIf Accept("UNIQUE") Then
            If Not Accept("CLUSTERED") Then Accept("NONCLUSTERED")
            ParenNames()
        ElseIf Accept("FOREIGN") Then
            Expect("KEY") : ParenNames() : Expect("REFERENCES") : TableRef() : If Cur.IsOp("(") Then ParenNames()
            While Accept("ON") : P += 2 : End While
        ElseIf Accept("CHECK") Then
            ExpectOp("(") : Expr() : ExpectOp(")")
        Else
            Throw SyntaxErr(Cur.S)
        End If
        If Accept("WITH") Then
            ExpectOp("(")
            Dim depth = 1
            While depth > 0
                If Cur.K = "e"c Then Throw SyntaxErr("")
                If Cur.IsOp("(") Then depth += 1
                If Cur.IsOp(")") Then depth -= 1
                P += 1
            End While
        End If
        OnFilegroup()
    End Sub

    Private Function TypeSpec() As TType
        Dim n = Name()
        Dim s = n
        If Cur.IsOp("(") Then
            P += 1 : s &= "(" & Cur.S : P += 1
            If AcceptOp(",") Then s &= "," & Cur.S : P += 1
            ExpectOp(")") : s &= ")"
        End If
        Dim t = TType.Parse(s)
        If t Is Nothing Then Throw New TsqlException(2715, "Column, parameter, or variable #1: Cannot find data type " & n & ".")
        Return t
    End Function

    Private Function ColumnDef(st As Stmt) As ColDef
        Dim d As New ColDef With {.Name = Name(), .TT = TypeSpec()}
        Do
            If Accept("COLLATE") Then
                Name()
            ElseIf Accept("IDENTITY") Then
                d.Identity = True
                If AcceptOp("(") Then
                    ' The IDENTITY seed and increment are skipped and not stored, while SQL Server
                    ' uses them for the first value and the step.
                    While Not AcceptOp(")") : P += 1 : End While
                End If
            ElseIf Accept("NOT") Then
                Expect("NULL") : d.NotNull = True
            ElseIf Accept("NULL") Then
            ElseIf Accept("CONSTRAINT") Then
                Name()
            ElseIf Accept("DEFAULT") Then
                d.DefaultSql = Primary()
            ElseIf Accept("PRIMARY") Then
                Expect("KEY") : If Not Accept("CLUSTERED") Then Accept("NONCLUSTERED")
                d.Pk = True : d.NotNull = True
            ElseIf Accept("UNIQUE") Then
                If Not Accept("CLUSTERED") Then Accept("NONCLUSTERED")
            ElseIf Accept("ROWGUIDCOL") OrElse Accept("SPARSE") Then
            Else
                Exit Do
            End If
        Loop
        Return d
    End Function

    ' ---- queries ----
    Public Function Query() As SelectQ
        Dim q As SelectQ
        If AcceptOp("(") Then
            q = Query() : ExpectOp(")")
        Else
            q = SelectCore()
        End If
        Dim last = q
        While Cur.Is_("UNION")
            P += 1
            last.UnionAll = Accept("ALL")
            If AcceptOp("(") Then
                last.Union = Query() : ExpectOp(")")
            Else
                last.Union = SelectCore()
            End If
            last = last.Union
        End While
        If Accept("ORDER") Then
            Expect("BY")
            Do
                Dim e = Expr()
                Dim desc = Accept("DESC")
                If Not desc Then Accept("ASC")
                q.OrderBy.Add(New KeyValuePair(Of Ex, Boolean)(e, desc))
            Loop While AcceptOp(",")
        End If
        If Accept("OPTION") Then
            ExpectOp("(") : While Not AcceptOp(")") : P += 1 : End While
        End If
        Return q
    End Function

    Private Function SelectCore() As SelectQ
        Expect("SELECT")
        Dim q As New SelectQ
        If Accept("DISTINCT") Then q.Distinct = True Else Accept("ALL")
        If Accept("TOP") Then
            If AcceptOp("(") Then
                q.Top = Expr() : ExpectOp(")")
            Else
                q.Top = Primary()
            End If
            ' DISTINCT is also taken after TOP here, an order SQL Server rejects as a syntax
            ' error.
            If Not q.Distinct Then q.Distinct = Accept("DISTINCT")
        End If
        Do
            Dim it As New SelItem
            If Cur.IsOp("*") Then
                P += 1 : it.StarQual = ""
            ElseIf IsName(Cur) AndAlso Peek(1).IsOp(".") AndAlso Peek(2).IsOp("*") Then
                it.StarQual = Cur.S : P += 3
            ElseIf (IsName(Cur) OrElse Cur.K = "s"c) AndAlso Peek(1).IsOp("=") AndAlso Not Peek(2).IsOp("=") Then
                it.Alias = Cur.S : P += 2 : it.E = Expr()
            Else
                it.E = Expr()
                If Accept("AS") Then
                    it.Alias = Cur.S : P += 1
                ElseIf IsName(Cur) OrElse Cur.K = "s"c Then
                    it.Alias = Cur.S : P += 1
                End If
            End If
            q.Items.Add(it)
        Loop While AcceptOp(",")
        ' SELECT ... INTO is refused with error 156, while SQL Server creates the new table from
        ' the query's result.
        If Accept("INTO") Then Throw New TsqlException(156, "SELECT INTO is not supported by this server.", 15)
        If Accept("FROM") Then q.From = FromList()
        If Accept("WHERE") Then q.Where = Expr()
        If Accept("GROUP") Then
            Expect("BY")
            Do : q.GroupBy.Add(Expr()) : Loop While AcceptOp(",")
        End If
        If Accept("HAVING") Then q.Having = Expr()
        Return q
    End Function

    Private Sub Hints(s As Src)
        If Cur.Is_("WITH") AndAlso Peek(1).IsOp("(") Then P += 1
        If Cur.IsOp("(") AndAlso Peek(1).K = "i"c AndAlso HintWords.Contains(Peek(1).S) Then
            P += 1
            Dim depth = 1
            While depth > 0
                If Cur.K = "e"c Then Throw SyntaxErr("")
                If Cur.IsOp("(") Then depth += 1
                If Cur.IsOp(")") Then depth -= 1
                If Cur.K = "i"c Then s.Hints.Add(Cur.S.ToUpperInvariant())
                P += 1
            End While
        End If
    End Sub

    Private Function OneSource() As Src
        Dim s As Src
        If Cur.IsOp("(") Then
            P += 1
            s = New Src With {.Sub_ = Query()}
            ExpectOp(")")
        Else
            s = TableRef()
        End If
        Hints(s)
        If Accept("AS") Then
            s.Alias = Name()
        ElseIf IsName(Cur) Then
            s.Alias = Name()
        End If
        Hints(s)
        Return s
    End Function

    Private Function FromList() As List(Of Src)
        Dim r As New List(Of Src) From {OneSource()}
        Do
            Dim kind As String = Nothing
            If AcceptOp(",") Then
                kind = ","
            ElseIf Accept("JOIN") Then
                kind = "INNER"
            ElseIf Cur.Is_("INNER") OrElse Cur.Is_("LEFT") OrElse Cur.Is_("RIGHT") OrElse Cur.Is_("FULL") OrElse Cur.Is_("CROSS") Then
                kind = Cur.S.ToUpperInvariant() : P += 1
                Accept("OUTER") : Expect("JOIN")
            End If
            If kind Is Nothing Then Exit Do
            Dim s = OneSource()
            s.Join = kind
            If kind <> "," AndAlso kind <> "CROSS" Then Expect("ON") : s.On_ = Expr()
            r.Add(s)
        Loop
        Return r
    End Function

    ' ---- expressions ----
    Public Function Expr() As Ex
        Dim l = AndExpr()
        While Accept("OR")
            l = Bin("OR", l, AndExpr())
        End While
        Return l
    End Function

    Private Shared Function Bin(op As String, l As Ex, r As Ex) As Ex
        Dim e As New Ex With {.Kind = "bin", .Op = op}
        e.A.Add(l) : e.A.Add(r)
        Return e
    End Function

    Private Function AndExpr() As Ex
        Dim l = NotExpr()
        While Accept("AND")
            l = Bin("AND", l, NotExpr())
        End While
        Return l
    End Function

    Private Function NotExpr() As Ex
        If Accept("NOT") Then
            Dim e As New Ex With {.Kind = "un", .Op = "NOT"}
            e.A.Add(NotExpr())
            Return e
        End If
        Return Predicate()
    End Function

    Private Function Predicate() As Ex
        If Accept("EXISTS") Then
            ExpectOp("(")
            Dim e As New Ex With {.Kind = "exists", .Q = Query()}
            ExpectOp(")")
            Return e
        End If
        Dim l = Additive()
        Do
            If Cur.K = "o"c AndAlso (Cur.S = "=" OrElse Cur.S = "<>" OrElse Cur.S = "!=" OrElse Cur.S = "<" OrElse Cur.S = ">" OrElse Cur.S = "<=" OrElse Cur.S = ">=" OrElse Cur.S = "!<" OrElse Cur.S = "!>") Then
                Dim op = Cur.S : P += 1
                If op = "!=" Then op = "<>"
                If op = "!<" Then op = ">="
                If op = "!>" Then op = "<="
                l = Bin(op, l, Additive())
                Continue Do
            End If
            Dim neg = False
            If Cur.Is_("NOT") AndAlso (Peek(1).Is_("IN") OrElse Peek(1).Is_("LIKE") OrElse Peek(1).Is_("BETWEEN")) Then P += 1 : neg = True
            If Accept("IS") Then
                Dim e As New Ex With {.Kind = "isnull", .Neg = Accept("NOT")}
                Expect("NULL") : e.A.Add(l) : l = e
            ElseIf Accept("IN") Then
                Dim e As New Ex With {.Kind = "in", .Neg = neg}
                e.A.Add(l)
                ExpectOp("(")
                If Cur.Is_("SELECT") Then
                    e.Q = Query()
                Else
                    Do : e.A.Add(Expr()) : Loop While AcceptOp(",")
                End If
                ExpectOp(")") : l = e
            ElseIf Accept("LIKE") Then
                Dim e As New Ex With {.Kind = "like", .Neg = neg}
                e.A.Add(l) : e.A.Add(Additive())
                If Accept("ESCAPE") Then e.A.Add(Primary())
                l = e
            ElseIf Accept("BETWEEN") Then
                Dim e As New Ex With {.Kind = "between", .Neg = neg}
                e.A.Add(l) : e.A.Add(Additive()) : Expect("AND") : e.A.Add(Additive())
                l = e
            Else
                Exit Do
            End If
        Loop
        Return l
    End Function

    Private Function Additive() As Ex
        Dim l = Mult()
        While Cur.K = "o"c AndAlso (Cur.S = "+" OrElse Cur.S = "-" OrElse Cur.S = "&" OrElse Cur.S = "|" OrElse Cur.S = "^")
            Dim op = Cur.S : P += 1
            l = Bin(op, l, Mult())
        End While
        Return l
    End Function

    Private Function Mult() As Ex
        Dim l = Unary()
        While Cur.K = "o"c AndAlso (Cur.S = "*" OrElse Cur.S = "/" OrElse Cur.S = "%")
            Dim op = Cur.S : P += 1
            l = Bin(op, l, Unary())
        End While
        Return l
    End Function

    Private Function Unary() As Ex
        If Cur.IsOp("-") OrElse Cur.IsOp("+") OrElse Cur.IsOp("~") Then
            Dim op = Cur.S : P += 1
            Dim inner = Unary()
            If op = "-" AndAlso inner.Kind = "num" Then inner.Op = "-" & inner.Op : Return inner
            If op = "+" Then Return inner
            Dim e As New Ex With {.Kind = "un", .Op = op}
            e.A.Add(inner)
            Return e
        End If
        Dim pr = Primary()
        If Accept("COLLATE") Then Name()
        Return pr
    End Function

    Private Function Primary() As Ex
        Dim c = Cur
        Select Case c.K
            Case "s"c, "n"c
                P += 1 : Return New Ex With {.Kind = "str", .Op = c.S, .Neg = (c.K = "n"c)}
            Case "#"c
                P += 1 : Return New Ex With {.Kind = "num", .Op = c.S}
            Case "p"c
                P += 1 : Return New Ex With {.Kind = "param", .Op = c.S}
            Case "v"c
                P += 1 : Return New Ex With {.Kind = "var", .Op = c.S.ToUpperInvariant()}
            Case "o"c
                If c.S = "(" Then
                    P += 1
                    If Cur.Is_("SELECT") Then
                        Dim e As New Ex With {.Kind = "sub", .Q = Query()}
                        ExpectOp(")") : Return e
                    End If
                    Dim inner = Expr()
                    ExpectOp(")")
                    Return inner
                End If
                Throw SyntaxErr(c.S)
            Case "e"c
                Throw SyntaxErr("")
        End Select
        If c.Is_("NULL") Then P += 1 : Return New Ex With {.Kind = "null"}
        If c.Is_("CASE") Then Return CaseExpr()
        If c.K = "i"c AndAlso (c.Is_("CAST") OrElse c.Is_("CONVERT") OrElse c.Is_("TRY_CONVERT") OrElse c.Is_("TRY_CAST")) AndAlso Peek(1).IsOp("(") Then
            P += 2
            Dim e As New Ex With {.Kind = "cast"}
            If c.S.ToUpperInvariant().EndsWith("CAST") Then
                e.A.Add(Expr()) : Expect("AS") : e.TT = CastType()
            Else
                e.TT = CastType() : ExpectOp(",") : e.A.Add(Expr())
                If AcceptOp(",") Then e.A.Add(Expr())
            End If
            ExpectOp(")")
            Return e
        End If
        If c.K = "i"c AndAlso Reserved.Contains(c.S) AndAlso Not (Peek(1).IsOp("(") AndAlso (c.Is_("LEFT") OrElse c.Is_("RIGHT"))) Then Throw SyntaxErr(c.S)
        If (c.K = "i"c OrElse c.K = "b"c) AndAlso Peek(1).IsOp("(") Then
            P += 2
            Dim e As New Ex With {.Kind = "func", .Op = c.S.ToUpperInvariant()}
            If AcceptOp("*") Then
                e.A.Add(New Ex With {.Kind = "star"})
            ElseIf Not Cur.IsOp(")") Then
                If Accept("DISTINCT") Then e.Neg = True Else Accept("ALL")
                Do : e.A.Add(Expr()) : Loop While AcceptOp(",")
            End If
            ExpectOp(")")
            Return e
        End If
        Dim parts = DottedName()
        Dim col As New Ex With {.Kind = "col", .Op = parts.Last()}
        col.Qual = parts.Take(parts.Count - 1).ToList()
        Return col
    End Function

    Private Function CastType() As TType
        Dim n = Name()
        Dim s = n
        If Cur.IsOp("(") Then
            P += 1 : s &= "(" & Cur.S : P += 1
            If AcceptOp(",") Then s &= "," & Cur.S : P += 1
            ExpectOp(")") : s &= ")"
        End If
        Dim t = TType.Parse(s, True)
        If t Is Nothing Then Throw New TsqlException(243, "Type " & n & " is not a defined system type.")
        Return t
    End Function

    Private Function CaseExpr() As Ex
        P += 1
        Dim e As New Ex With {.Kind = "case"}
        If Not Cur.Is_("WHEN") Then e.HasOperand = True : e.A.Add(Expr())
        While Accept("WHEN")
            e.A.Add(Expr()) : Expect("THEN") : e.A.Add(Expr())
        End While
        If Accept("ELSE") Then e.HasElse = True : e.A.Add(Expr())
        Expect("END")
        Return e
    End Function
End Class
