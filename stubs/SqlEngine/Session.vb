' Stand-in for SQL Server: one connection's session (current database, transaction, row locks) running batches on SQLite.
' Writes run in SQLite's autocommit, one at a time (Engine.WriteGate), so sessions writing other rows never block each other;
' the engine keeps the transaction: row locks, and an undo record (old rows, inserted rowids) that ROLLBACK puts back.
' Other sessions' plain reads see uncommitted rows (as READ UNCOMMITTED would). DDL in a transaction holds SQLite's own.
Public Class Session
    Implements ISqlSession

    Private ReadOnly Eng As Engine
    Private ReadOnly User As String
    Private Db As String
    Private Conn As SqliteConnection
    Private ReadOnly Attached As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private TranCount As Integer
    Private SqlTx As Boolean                   ' SQLite write transaction open (taken at the first DDL in a transaction)
    Private ReadOnly Undo As New List(Of UndoStep) ' what ROLLBACK puts back, oldest first
    Private UndoMark As Integer                ' Undo's length when SqlTx began: SQLite's ROLLBACK undoes the steps after it
    Friend LockTimeout As Integer = -1
    Private Canceled As Boolean
    Private ReadOnly Gate As New Object

    Friend Sub New(eng As Engine, user As String, db As String)
        Me.Eng = eng : Me.User = user : Me.Db = db
        Conn = Engine.OpenFile(eng.DbFile(db))
    End Sub

    Public ReadOnly Property Database As String Implements ISqlSession.Database
        Get
            Return Db
        End Get
    End Property
    Public ReadOnly Property UserName As String Implements ISqlSession.UserName
        Get
            Return User
        End Get
    End Property
    Public ReadOnly Property InTransaction As Boolean Implements ISqlSession.InTransaction
        Get
            Return TranCount > 0
        End Get
    End Property

    Public Sub BeginTransaction() Implements ISqlSession.BeginTransaction
        SyncLock Gate
            TranCount += 1
        End SyncLock
    End Sub

    Public Sub Commit() Implements ISqlSession.Commit
        SyncLock Gate
            If TranCount = 0 Then Throw New TsqlException(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
            TranCount -= 1
            If TranCount = 0 Then EndTx("COMMIT")
        End SyncLock
    End Sub

    Public Sub Rollback() Implements ISqlSession.Rollback
        SyncLock Gate
            If TranCount = 0 Then Throw New TsqlException(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
            TranCount = 0
            EndTx("ROLLBACK")
        End SyncLock
    End Sub

    Private Sub EndTx(word As String)
        Try
            If SqlTx Then
                SqlTx = False
                Engine.Run(Conn, word)
                If word = "ROLLBACK" Then Undo.RemoveRange(UndoMark, Undo.Count - UndoMark)
            End If
            If word = "ROLLBACK" AndAlso Undo.Count > 0 Then ApplyUndo()
        Finally
            Undo.Clear()
            Eng.ReleaseLocks(Me)
        End Try
    End Sub

    ''' <summary>One write of a transaction: the rowids it inserted (Cols Nothing), or its rows as they were before (rowid first, then Cols).</summary>
    Private Class UndoStep
        Public Db, Table As String
        Public Cols As String()
        Public Rows As New List(Of Object())
    End Class

    ''' <summary>Reads the rows (or rowids) a write is about to change (or has inserted) into u.</summary>
    Private Sub ReadRows(u As UndoStep, sql As String, params As List(Of SqlParam), withCols As Boolean)
        Using c = Cmd(sql, params)
            Using r = c.ExecuteReader()
                If withCols Then u.Cols = Enumerable.Range(1, r.FieldCount - 1).Select(Function(k) r.GetName(k)).ToArray()
                While r.Read()
                    Dim row(r.FieldCount - 1) As Object
                    r.GetValues(row)
                    u.Rows.Add(row)
                End While
            End Using
        End Using
    End Sub

    ''' <summary>ROLLBACK: puts back what the transaction's writes changed, newest first, in one SQLite transaction.</summary>
    Private Sub ApplyUndo()
        Dim metas = Undo.Select(Function(u) Lookup(u.Db, u.Table)).ToList()   ' before BEGIN: Lookup may ATTACH
        SyncLock Eng.WriteGate
            Engine.Run(Conn, "BEGIN IMMEDIATE")
            Try
                For i = Undo.Count - 1 To 0 Step -1
                    Dim u = Undo(i), m = metas(i)
                    If m Is Nothing Then Continue For
                    Using c = Conn.CreateCommand()
                        c.CommandText = If(u.Cols Is Nothing, "DELETE FROM " & m.SqlName & " WHERE rowid = $0",
                            "INSERT OR REPLACE INTO " & m.SqlName & " (rowid, " & String.Join(", ", u.Cols.Select(AddressOf Emitter.Qi)) & ") VALUES (" &
                            String.Join(", ", Enumerable.Range(0, u.Cols.Length + 1).Select(Function(k) "$" & k)) & ")")
                        For Each row In u.Rows
                            c.Parameters.Clear()
                            For k = 0 To row.Length - 1
                                c.Parameters.AddWithValue("$" & k, row(k))
                            Next
                            c.ExecuteNonQuery()
                        Next
                    End Using
                Next
                Engine.Run(Conn, "COMMIT")
            Catch
                Engine.Run(Conn, "ROLLBACK")
                Throw
            End Try
        End SyncLock
    End Sub

    Public Sub Cancel() Implements ISqlSession.Cancel
        Canceled = True
        Try
            SQLitePCL.raw.sqlite3_interrupt(Conn.Handle)
        Catch
        End Try
    End Sub

    Public Sub Close() Implements ISqlSession.Close
        SyncLock Gate
            Try
                If TranCount > 0 Then TranCount = 0 : EndTx("ROLLBACK")
            Catch
            End Try
            Conn.Dispose()
            Eng.Closed(Me)
        End SyncLock
    End Sub

    ' ---- schema ----
    Private Function Lookup(dbName As String, name As String) As TableMeta
        Dim prefix = ""
        Dim file As String = Nothing
        If name.StartsWith("sys.", StringComparison.OrdinalIgnoreCase) Then
            name = "sys_" & name.Substring(4) : dbName = "master"
        End If
        If Not String.IsNullOrEmpty(dbName) AndAlso Not String.Equals(dbName, Db, StringComparison.OrdinalIgnoreCase) Then
            Dim real = Eng.DatabaseName(dbName)
            If real Is Nothing Then Throw New TsqlException(911, "Database '" & dbName & "' does not exist. Make sure that the name is entered correctly.")
            If Not Attached.Contains(real) Then
                Engine.Run(Conn, "ATTACH DATABASE " & Emitter.Ql(Eng.DbFile(real)) & " AS " & Emitter.Qi(real))
                Attached.Add(real)
            End If
            prefix = Emitter.Qi(real) & "."
        End If
        Dim m As New TableMeta With {.Db = If(dbName, Db), .Name = name}
        Using cmd = Conn.CreateCommand()
            cmd.CommandText = "SELECT name FROM " & prefix & "sqlite_master WHERE type IN ('table','view') AND name = $n COLLATE NOCASE"
            cmd.Parameters.AddWithValue("$n", name)
            Dim real = cmd.ExecuteScalar()
            If IsNull(real) OrElse CStr(real).StartsWith("__") Then Return Nothing
            m.Name = CStr(real)
            m.SqlName = prefix & Emitter.Qi(m.Name)
            cmd.CommandText = "PRAGMA " & prefix & "table_info(" & Emitter.Qi(m.Name) & ")"
            Using r = cmd.ExecuteReader()
                While r.Read()
                    Dim decl = If(r.IsDBNull(2), "", r.GetString(2))
                    Dim t = If(TType.Parse(decl), New TType(SqlType.VarChar, 8000))
                    m.Cols.Add(New OutCol With {.Name = r.GetString(1), .T = t, .NotNull = r.GetInt64(3) <> 0,
                               .Identity = decl.ToUpperInvariant() = "INTEGER" AndAlso r.GetInt64(5) = 1})
                End While
            End Using
        End Using
        Return m
    End Function

    Private Function NewEmitter(params As List(Of SqlParam)) As Emitter
        Dim em As New Emitter With {.Lookup = AddressOf Lookup, .Vars = AddressOf VarSql}
        If params IsNot Nothing Then
            For Each p In params
                em.Params(p.Name) = p
            Next
        End If
        Return em
    End Function

    Private Function VarSql(n As String) As String
        Select Case n
            Case "@@IDENTITY" : Return "last_insert_rowid()"
            Case "@@ROWCOUNT" : Return "changes()"
            Case "@@TRANCOUNT" : Return CStr(TranCount)
            ' SQL Server's @@SPID is the session's own id, but here it comes from the object's
            ' hash code. Math.Abs of a value Mod 1000 lies in 0..999, so results run from 51 to
            ' 1050, and two sessions can get the same number.
            Case "@@SPID" : Return CStr(Math.Abs(GetHashCode() Mod 1000) + 51)
            ' @@ERROR always reads 0 in this stub, whereas SQL Server gives the number of the last
            ' statement's error; @@OPTIONS is likewise fixed at 0 instead of the bitmask of the
            ' session's SET options.
            Case "@@ERROR", "@@OPTIONS" : Return "0"
            Case "DB_NAME" : Return Emitter.Ql(Db)
            Case "SUSER_SNAME", "SUSER_NAME", "USER_NAME" : Return Emitter.Ql(User)
            Case "@@VERSION" : Return "'Microsoft SQL Server 2019 (RTM) - 15.0.2000.5 (X64) Express Edition (stand-in on SQLite)'"
            Case Else : Return "'SQLEXPRESS'"
        End Select
    End Function

    ' ---- batches ----
    Public Function Execute(sql As String, params As List(Of SqlParam)) As List(Of StatementResult) Implements ISqlSession.Execute
        Dim results As New List(Of StatementResult)
        SyncLock Gate
            Canceled = False
            Dim stmts As List(Of Stmt)
            Try
                stmts = New Parser(sql).Batch()
            Catch ex As TsqlException
                results.Add(New StatementResult With {.Error = ex.Err})
                Return results
            End Try
            Try
                RunList(stmts, params, results)
            Catch ex As Exception
                ' Any error stops the rest of the batch here, and an open transaction stays open.
                ' In SQL Server many statement-level errors, such as a duplicate key, end only
                ' that statement and the batch goes on unless XACT_ABORT is ON.
                results.Add(New StatementResult With {.Error = ToError(ex)})
            End Try
            ' other databases are attached for one batch only, so that DROP/RESTORE never leaves a stale file attached
            If Not SqlTx Then
                For Each a In Attached.ToList()
                    Try
                        Engine.Run(Conn, "DETACH DATABASE " & Emitter.Qi(a))
                        Attached.Remove(a)
                    Catch ex As SqliteException
                    End Try
                Next
            End If
        End SyncLock
        Return results
    End Function

    Private Sub RunList(stmts As List(Of Stmt), params As List(Of SqlParam), results As List(Of StatementResult))
        For Each st In stmts
            If Canceled Then Return
            RunStmt(st, params, results)
        Next
    End Sub

    Private Function ToError(ex As Exception) As SqlError
        Dim t = TryCast(ex, TsqlException)
        If t IsNot Nothing Then Return t.Err
        Dim e = TsqlException.FromMessage(ex.Message)
        If e IsNot Nothing Then Return e
        Dim sq = TryCast(ex, SqliteException)
        If sq IsNot Nothing Then
            Dim msg = sq.Message
            Dim m = Regex.Match(msg, "NOT NULL constraint failed: (\w+)\.(\w+)")
            If m.Success Then Return New SqlError(515, 16, "Cannot insert the value NULL into column '" & m.Groups(2).Value & "', table '" & Db & ".dbo." & m.Groups(1).Value & "'; column does not allow nulls. " & If(LastKind = "UPDATE", "UPDATE", "INSERT") & " fails.")
            m = Regex.Match(msg, "UNIQUE constraint failed: (\w+)\.")
            If m.Success Then
                ' Every SQLite UNIQUE failure is reported as a PRIMARY KEY violation, 2627. SQL
                ' Server reports a clash on a unique index as 2601 instead.
                Return New SqlError(2627, 14, "Violation of PRIMARY KEY constraint '" & PkName(m.Groups(1).Value) & "'. Cannot insert duplicate key in object 'dbo." & m.Groups(1).Value & "'.")
            End If
            If sq.SqliteErrorCode = 5 OrElse sq.SqliteErrorCode = 6 Then Return New SqlError(1222, 16, "Lock request time out period exceeded.")
            If sq.SqliteErrorCode = 9 Then Return New SqlError(3617, 25, "Query was cancelled by user.")
            Return New SqlError(50000, 16, msg)
        End If
        Return New SqlError(50000, 16, ex.Message)
    End Function

    Private LastKind As String

    Private Function PkName(table As String) As String
        Try
            Using cmd = Conn.CreateCommand()
                cmd.CommandText = "SELECT sql FROM sqlite_master WHERE name = $n COLLATE NOCASE"
                cmd.Parameters.AddWithValue("$n", table)
                Dim m = Regex.Match(CStr(cmd.ExecuteScalar()), "CONSTRAINT ""([^""]+)""")
                If m.Success Then Return m.Groups(1).Value
            End Using
        Catch
        End Try
        Return "PK_" & table
    End Function

    Private Function Cmd(text As String, params As List(Of SqlParam)) As SqliteCommand
        Dim c = Conn.CreateCommand()
        c.CommandText = text
        If params IsNot Nothing Then
            For Each p In params
                If text.IndexOf(p.Name, StringComparison.OrdinalIgnoreCase) >= 0 Then c.Parameters.AddWithValue(p.Name, ToStorage(p.Value))
            Next
        End If
        Return c
    End Function

    ''' <summary>LOCK_TIMEOUT for SQLite's busy handler and for Microsoft.Data.Sqlite's own busy retries (whole seconds, at least 1).</summary>
    Private Sub SetTimeout(ms As Integer)
        ' In SQL Server, LOCK_TIMEOUT -1 waits without limit, while in this stub any negative
        ' value becomes a 30000 ms busy timeout. Command timeouts are whole seconds rounded up, so
        ' 1500 ms gives 2 and 0 ms still gives 1.
        If ms < 0 Then ms = 30000
        Engine.Run(Conn, "PRAGMA busy_timeout=" & ms)
        Conn.DefaultTimeout = Math.Max(1, (ms + 999) \ 1000)
    End Sub

    ''' <summary>Inside a transaction, the first DDL takes SQLite's write lock (1222 when another session holds it past LOCK_TIMEOUT).</summary>
    Private Sub BeforeWrite()
        If TranCount > 0 AndAlso Not SqlTx Then
            SyncLock Eng.WriteGate
                Engine.Run(Conn, "BEGIN IMMEDIATE")
            End SyncLock
            SqlTx = True : UndoMark = Undo.Count
        End If
    End Sub

    Private Function RowKeys(meta As TableMeta, probe As String, params As List(Of SqlParam)) As List(Of String)
        Dim keys As New List(Of String)
        Using c = Cmd(probe, params)
            Using r = c.ExecuteReader()
                While r.Read()
                    keys.Add((meta.Db & "|" & meta.Name & "|").ToLowerInvariant() & r.GetValue(0).ToString())
                End While
            End Using
        End Using
        Return keys
    End Function

    Private Sub RunStmt(st As Stmt, params As List(Of SqlParam), results As List(Of StatementResult))
        Dim res As New StatementResult
        LastKind = st.Kind
        Select Case st.Kind
            Case "SELECT"
                Dim em = NewEmitter(params)
                Dim cols As List(Of OutCol) = Nothing
                Dim text = em.SelectSql(st.Sel, Nothing, cols)
                ' WITH (UPDLOCK): the rows read stay locked until the transaction ends
                For Each s In st.Sel.From.Where(Function(f) f.Sub_ Is Nothing AndAlso f.Hints.Contains("UPDLOCK"))
                    Dim meta = em.Table(s.Db, s.Name)
                    Dim dummy As List(Of OutCol) = Nothing
                    Dim probe = em.SelectSql(st.Sel, Nothing, dummy, s)
                    Eng.LockRows(Me, Function() RowKeys(meta, probe, params), TranCount > 0)
                Next
                res.Columns = cols.Select(Function(c) c.T.ToColumn(c.Name)).ToList()
                Using c = Cmd(text, params)
                    Using r = c.ExecuteReader()
                        While r.Read()
                            Dim row(cols.Count - 1) As Object
                            For i = 0 To cols.Count - 1
                                row(i) = ToClr(r.GetValue(i), cols(i).T)
                            Next
                            res.Rows.Add(row)
                            If Canceled Then Exit While
                        End While
                    End Using
                End Using
                res.RowCount = res.Rows.Count
            Case "INSERT", "UPDATE", "DELETE", "TRUNCATE"
                Dim em = NewEmitter(params)
                Dim meta As TableMeta = Nothing, probe As String = Nothing, text As String
                If st.Kind = "INSERT" Then
                    text = em.InsertSql(st, meta)
                ElseIf st.Kind = "TRUNCATE" Then
                    meta = em.Table(st.Target.Db, st.Target.Name)
                    text = "DELETE FROM " & meta.SqlName
                    probe = "SELECT rowid FROM " & meta.SqlName
                Else
                    text = em.WriteSql(st, meta, probe)
                End If
                Dim pre = (meta.Db & "|" & meta.Name & "|").ToLowerInvariant()
                Dim u = If(TranCount > 0, New UndoStep With {.Db = meta.Db, .Table = meta.Name}, Nothing)
                Dim m = meta
                Eng.LockRows(Me, Function() If(probe IsNot Nothing AndAlso (u IsNot Nothing OrElse Eng.AnyLocksOn(pre)), RowKeys(m, probe, params), New List(Of String)), u IsNot Nothing,
                             Sub()
                                 Dim last As Object = Nothing
                                 If u IsNot Nothing AndAlso probe Is Nothing Then
                                     Using c = Cmd("SELECT ifnull(max(rowid), 0) FROM " & m.SqlName, Nothing)
                                         last = c.ExecuteScalar()
                                     End Using
                                 ElseIf u IsNot Nothing Then
                                     ReadRows(u, "SELECT rowid, * FROM " & m.SqlName & " WHERE rowid IN (" & probe & ")", params, True)
                                 End If
                                 Using c = Cmd(text, params)
                                     res.RowCount = c.ExecuteNonQuery()
                                 End Using
                                 If u IsNot Nothing Then
                                     If last IsNot Nothing Then
                                         ReadRows(u, "SELECT rowid FROM " & m.SqlName & " WHERE rowid > " & CLng(last), Nothing, False)
                                         Eng.AddLocks(Me, u.Rows.Select(Function(r) pre & r(0).ToString()))
                                     End If
                                     Undo.Add(u)
                                 End If
                             End Sub, Not SqlTx)
                If st.Kind = "TRUNCATE" Then
                    res.RowCount = -1
                    Try
                        Engine.Run(Conn, "DELETE FROM " & If(meta.SqlName.Contains("."), meta.SqlName.Substring(0, meta.SqlName.IndexOf("."c) + 1), "") & "sqlite_sequence WHERE name = " & Emitter.Ql(meta.Name))
                    Catch ex As SqliteException
                    End Try
                End If
            Case "USE"
                Dim real = Eng.DatabaseName(st.Name)
                If real Is Nothing Then Throw New TsqlException(911, "Database '" & st.Name & "' does not exist. Make sure that the name is entered correctly.")
                If Not String.Equals(real, Db, StringComparison.OrdinalIgnoreCase) Then
                    If SqlTx Then Throw New TsqlException(226, "USE statement not allowed within multi-statement transaction in this server.")
                    Dim nc = Engine.OpenFile(Eng.DbFile(real))
                    Conn.Dispose()
                    Conn = nc : Attached.Clear()
                    SetTimeout(LockTimeout)
                End If
                Db = real
                res.NewDatabase = real
            Case "SET"
                ' Only LOCK_TIMEOUT has an effect in this stub. Every other SET option, such as
                ' NOCOUNT or XACT_ABORT, is accepted and ignored, unlike in SQL Server.
                If st.Name = "LOCK_TIMEOUT" Then
                    LockTimeout = CInt(Val(st.Value))
                    SetTimeout(LockTimeout)
                End If
            Case "NOOP"
            Case "EXEC"
                Select Case st.Name.ToLowerInvariant()
                    ' Each listed procedure is accepted here and does nothing, whatever its
                    ' arguments. So sp_executesql runs no statement and sp_configure changes no
                    ' setting, whereas SQL Server carries them out.
                    Case "sp_delete_database_backuphistory", "sp_addrolemember", "sp_addsrvrolemember", "sp_adduser", "sp_grantdbaccess", "sp_changedbowner", "sp_defaultdb", "sp_dboption", "sp_configure", "sp_droprolemember", "sp_dropuser", "sp_grantlogin", "sp_executesql", "xp_instance_regwrite"
                    Case Else : Throw New TsqlException(2812, "Could not find stored procedure '" & st.Name & "'.")
                End Select
            Case "BEGINTRAN" : BeginTransaction()
            Case "COMMIT" : Commit()
            Case "ROLLBACK" : Rollback()
            Case "IF"
                Dim em = NewEmitter(params)
                Dim text = "SELECT CASE WHEN " & em.E(st.Cond, Nothing, Nothing) & " THEN 1 ELSE 0 END"
                Dim yes As Boolean
                Using c = Cmd(text, params)
                    yes = CLng(c.ExecuteScalar()) = 1
                End Using
                If yes Then
                    RunList(st.Body, params, results)
                ElseIf st.Else_ IsNot Nothing Then
                    RunList(st.Else_, params, results)
                End If
                Return
            Case "BLOCK"
                RunList(st.Body, params, results) : Return
            Case "CREATETABLE", "ALTERTABLE", "DROPTABLE", "CREATEINDEX", "DROPINDEX"
                BeforeWrite()
                Ddl(st, params)
            Case "CREATEDATABASE" : NoTx() : Eng.CreateDatabase(st.Name)
            Case "DROPDATABASE" : NoTx() : Eng.DropDatabase(st.Name, Me)
            Case "CREATELOGIN" : Eng.CreateLogin(st)
            Case "ALTERLOGIN" : Eng.AlterLogin(st)
            Case "DROPLOGIN" : Eng.DropLogin(st.Name)
            Case "BACKUP" : NoTx() : Eng.Backup(st)
            Case "RESTORE" : NoTx() : Eng.Restore(st, Me)
            Case "RESTORELABELONLY"
                Dim l = Eng.ReadLabel(st.Value, "LABELONLY")
                Dim specs = {"MediaName:nvarchar(128)", "MediaSetId:varchar(36)", "FamilyCount:int", "FamilySequenceNumber:int", "MediaFamilyId:varchar(36)", "MediaSequenceNumber:int",
                             "MediaLabelPresent:tinyint", "MediaDescription:nvarchar(255)", "SoftwareName:nvarchar(128)", "SoftwareVendorId:int", "MediaDate:datetime", "MirrorCount:int", "IsCompressed:bit"}
                res.Columns = specs.Select(Function(sp) TType.Parse(sp.Split(":"c)(1)).ToColumn(sp.Split(":"c)(0))).ToList()
                ' MediaSetId and MediaFamilyId are always the empty GUID, and the family and
                ' sequence numbers are always 1. Only the description and date come from the
                ' label, whereas SQL Server reads all of these from the backup media.
                res.Rows.Add({CObj(DBNull.Value), Guid.Empty.ToString(), 1, 1, Guid.Empty.ToString(), 1, CByte(0), If(IsNull(l(1)), DBNull.Value, l(1)),
                              "Microsoft SQL Server", 4608, ParseDate(CStr(l(3))), 1, False})
                res.RowCount = 1
            Case "RESTOREHEADERONLY", "RESTOREFILELISTONLY", "RESTOREVERIFYONLY"
                Dim l = Eng.ReadLabel(st.Value, st.Kind)
                ' RESTORE HEADERONLY gives just three columns here, while SQL Server returns many
                ' more. FILELISTONLY and VERIFYONLY add a result with no columns or rows, though
                ' SQL Server's FILELISTONLY lists the backup's files.
                If st.Kind = "RESTOREHEADERONLY" Then
                    res.Columns = {"BackupName:nvarchar(128)", "DatabaseName:nvarchar(128)", "BackupFinishDate:datetime"}.Select(Function(sp) TType.Parse(sp.Split(":"c)(1)).ToColumn(sp.Split(":"c)(0))).ToList()
                    res.Rows.Add({l(2), l(0), ParseDate(CStr(l(3)))})
                    res.RowCount = 1
                End If
            Case Else
                Throw New TsqlException(102, "Incorrect syntax near '" & st.Kind & "'.", 15)
        End Select
        results.Add(res)
    End Sub

    Private Sub NoTx()
        If TranCount > 0 Then Throw New TsqlException(226, "This statement is not allowed within multi-statement transaction.")
    End Sub

    Private Sub Ddl(st As Stmt, params As List(Of SqlParam))
        Dim em = NewEmitter(params)
        Select Case st.Kind
            Case "CREATETABLE"
                If Lookup(st.Target.Db, st.Target.Name) IsNot Nothing Then Throw New TsqlException(2714, "There is already an object named '" & st.Target.Name & "' in the database.")
                Dim prefix = If(String.IsNullOrEmpty(st.Target.Db) OrElse String.Equals(st.Target.Db, Db, StringComparison.OrdinalIgnoreCase), "", Emitter.Qi(Eng.DatabaseName(st.Target.Db)) & ".")
                Engine.Run(Conn, Emitter.CreateSql(prefix & Emitter.Qi(st.Target.Name), st.Defs, st.PkName, st.PkCols))
            Case "DROPTABLE"
                Dim m = Lookup(st.Target.Db, st.Target.Name)
                If m Is Nothing Then
                    If st.Action = "IFEXISTS" Then Return
                    Throw New TsqlException(3701, "Cannot drop the table '" & st.Target.Name & "', because it does not exist or you do not have permission.", 11)
                End If
                Engine.Run(Conn, "DROP TABLE " & m.SqlName)
            Case "CREATEINDEX"
                Dim m = em.Table(st.Target.Db, st.Target.Name)
                Engine.Run(Conn, "CREATE " & If(st.Action = "UNIQUE", "UNIQUE ", "") & "INDEX " & Emitter.Qi(st.Name) & " ON " & Emitter.Qi(m.Name) & " (" & String.Join(", ", st.Cols.Select(AddressOf Emitter.Qi)) & ")")
            Case "DROPINDEX"
                ' DROP INDEX always runs with IF EXISTS in this stub, so dropping an index that
                ' does not exist succeeds silently, where SQL Server raises an error. The table
                ' part of the name is not used.
                Engine.Run(Conn, "DROP INDEX IF EXISTS " & Emitter.Qi(st.Name))
            Case "ALTERTABLE"
                Dim m = em.Table(st.Target.Db, st.Target.Name)
                Select Case st.Action
                    Case "ADD"
                        For Each d In st.Defs
                            If m.Col(d.Name) IsNot Nothing Then Throw New TsqlException(2705, "Column names in each table must be unique. Column name '" & d.Name & "' in table '" & m.Name & "' is specified more than once.")
                        Next
                        If st.PkCols.Count > 0 OrElse st.Defs.Any(Function(d) d.Identity OrElse d.Pk OrElse (d.NotNull AndAlso d.DefaultSql Is Nothing)) Then
                            Rebuild(m, Nothing, st.Defs, st.PkName, st.PkCols)
                        Else
                            For Each d In st.Defs
                                Engine.Run(Conn, "ALTER TABLE " & m.SqlName & " ADD COLUMN " & Emitter.ColumnSql(d, False))
                            Next
                        End If
                    Case "ALTER"
                        Dim d = st.Defs(0)
                        If m.Col(d.Name) Is Nothing Then Throw New TsqlException(4924, "ALTER TABLE ALTER COLUMN failed because column '" & d.Name & "' does not exist in table '" & m.Name & "'.")
                        Rebuild(m, d, Nothing, Nothing, Nothing)
                    Case "DROP"
                        If m.Col(st.Name) Is Nothing Then Throw New TsqlException(4924, "ALTER TABLE DROP COLUMN failed because column '" & st.Name & "' does not exist in table '" & m.Name & "'.")
                        Engine.Run(Conn, "ALTER TABLE " & m.SqlName & " DROP COLUMN " & Emitter.Qi(st.Name))
                End Select
        End Select
    End Sub

    ''' <summary>SQLite cannot change a column: the table is made anew with the changed (or added) columns and the rows copied over, converted.</summary>
    Private Sub Rebuild(m As TableMeta, changed As ColDef, added As List(Of ColDef), newPkName As String, newPkCols As List(Of String))
        Dim defs As New List(Of ColDef)
        Dim pkCols As New List(Of String), pkNm As String = PkName(m.Name)
        Using c = Conn.CreateCommand()
            c.CommandText = "PRAGMA table_info(" & Emitter.Qi(m.Name) & ")"
            Using r = c.ExecuteReader()
                While r.Read()
                    Dim d As New ColDef With {.Name = r.GetString(1), .TT = If(TType.Parse(If(r.IsDBNull(2), "", r.GetString(2))), New TType(SqlType.VarChar, 8000)), .NotNull = r.GetInt64(3) <> 0}
                    If Not r.IsDBNull(4) Then d.DefaultRaw = r.GetString(4)
                    d.Identity = If(r.IsDBNull(2), "", r.GetString(2)).ToUpperInvariant() = "INTEGER" AndAlso r.GetInt64(5) = 1
                    If r.GetInt64(5) > 0 Then pkCols.Add(d.Name)
                    defs.Add(d)
                End While
            End Using
        End Using
        If Not Regex.IsMatch(If(PkSql(m.Name), ""), "CONSTRAINT") Then pkNm = Nothing
        Dim oldNames = defs.Select(Function(d) d.Name).ToList()
        If changed IsNot Nothing Then
            Dim i = defs.FindIndex(Function(d) String.Equals(d.Name, changed.Name, StringComparison.OrdinalIgnoreCase))
            changed.Name = defs(i).Name
            If changed.DefaultSql Is Nothing Then changed.DefaultRaw = defs(i).DefaultRaw
            defs(i) = changed
        End If
        If added IsNot Nothing Then defs.AddRange(added)
        If newPkCols IsNot Nothing AndAlso newPkCols.Count > 0 Then pkCols = newPkCols : pkNm = newPkName
        Dim tmp = "__rebuild_" & m.Name
        Engine.Run(Conn, "DROP TABLE IF EXISTS " & Emitter.Qi(tmp))
        Engine.Run(Conn, Emitter.CreateSql(Emitter.Qi(tmp), defs, pkNm, pkCols))
        Dim sel = String.Join(", ", oldNames.Select(Function(n)
                                                        Dim d = defs.First(Function(k) String.Equals(k.Name, n, StringComparison.OrdinalIgnoreCase))
                                                        Return "t_iconv(" & Emitter.Qi(n) & ", '" & d.TT.Decl() & "')"
                                                    End Function))
        Engine.Run(Conn, "INSERT INTO " & Emitter.Qi(tmp) & " (" & String.Join(", ", oldNames.Select(AddressOf Emitter.Qi)) & ") SELECT " & sel & " FROM " & Emitter.Qi(m.Name))
        Engine.Run(Conn, "DROP TABLE " & Emitter.Qi(m.Name))
        Engine.Run(Conn, "ALTER TABLE " & Emitter.Qi(tmp) & " RENAME TO " & Emitter.Qi(m.Name))
    End Sub

    Private Function PkSql(table As String) As String
        Using c = Conn.CreateCommand()
            c.CommandText = "SELECT sql FROM sqlite_master WHERE name = $n COLLATE NOCASE"
            c.Parameters.AddWithValue("$n", table)
            Dim r = c.ExecuteScalar()
            Return If(IsNull(r), Nothing, CStr(r))
        End Using
    End Function
End Class
