' Stand-in for SQL Server: the engine (sign-in, master's logins and databases, one SQLite file a database, row locks).
Public Class Engine
    Implements ISqlEngine

    Public ReadOnly DataFolder As String
    Public ReadOnly WindowsUser As String
    Friend ReadOnly Sync As New Object              ' master data, open sessions, row locks
    Friend ReadOnly RowLocks As New Dictionary(Of String, Session)
    Friend ReadOnly Sessions As New List(Of Session)
    Friend ReadOnly WriteGate As New Object         ' one write at a time over all sessions (row-lock check, undo record and write together)
    Private ReadOnly Master As SqliteConnection

    Public Sub New(dataFolder As String, windowsUser As String)
        Me.DataFolder = Path.GetFullPath(dataFolder) : Me.WindowsUser = windowsUser
        Directory.CreateDirectory(Me.DataFolder)
        Master = OpenFile(DbFile("master"))
        Run(Master, "CREATE TABLE IF NOT EXISTS sys_databases (name nvarchar(128) COLLATE JP PRIMARY KEY, database_id int, create_date datetime, state_desc nvarchar(60), collation_name nvarchar(128));" &
            "CREATE TABLE IF NOT EXISTS sys_sql_logins (name nvarchar(128) COLLATE JP PRIMARY KEY, principal_id int, type char(1), type_desc nvarchar(60), is_disabled bit, default_database_name nvarchar(128), is_policy_checked bit, is_expiration_checked bit, password_text nvarchar(128), create_date datetime);" &
            "CREATE VIEW IF NOT EXISTS sys_server_principals AS SELECT name, principal_id, type, type_desc, is_disabled, default_database_name, create_date FROM sys_sql_logins;" &
            "CREATE VIEW IF NOT EXISTS sysdatabases AS SELECT name, database_id AS dbid, create_date AS crdate FROM sys_databases;" &
            "CREATE VIEW IF NOT EXISTS syslogins AS SELECT name, create_date AS createdate, default_database_name AS dbname, password_text AS password FROM sys_sql_logins;")
        Dim i = 1
        For Each n In {"master", "tempdb", "model", "msdb"}
            Run(Master, "INSERT OR IGNORE INTO sys_databases VALUES ('" & n & "', " & i & ", '" & DateText(Date.Now) & "', 'ONLINE', 'Japanese_CI_AS')")
            i += 1
        Next
    End Sub

    Friend Function DbFile(name As String) As String
        Return Path.Combine(DataFolder, name.ToLowerInvariant() & ".sqlite")
    End Function

    Friend Shared Function OpenFile(file As String) As SqliteConnection
        Dim c As New SqliteConnection("Data Source=" & file & ";Pooling=False")
        c.Open()
        Register(c)
        Run(c, "PRAGMA journal_mode=WAL; PRAGMA busy_timeout=30000;")
        Return c
    End Function

    Friend Shared Sub Run(c As SqliteConnection, sql As String)
        Using cmd = c.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Friend Function MasterScalar(sql As String, ParamArray args() As Object) As Object
        SyncLock Sync
            Using cmd = Master.CreateCommand()
                cmd.CommandText = sql
                For k = 0 To args.Length - 1
                    cmd.Parameters.AddWithValue("$" & k, If(args(k), DBNull.Value))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End SyncLock
    End Function

    ''' <summary>The database's name as master holds it, or Nothing.</summary>
    Friend Function DatabaseName(name As String) As String
        Dim r = MasterScalar("SELECT name FROM sys_databases WHERE name = $0", name)
        Return If(IsNull(r), Nothing, CStr(r))
    End Function

    ''' <summary>Maps a Windows path of a backup device to this machine: backslashes become slashes, C:\x goes to drive_c/x under the data folder, relative paths go under the data folder.</summary>
    Public Function MapPath(p As String) As String
        p = p.Replace("\"c, "/"c)
        Dim m = Regex.Match(p, "^([A-Za-z]):/?(.*)$")
        If m.Success Then Return Path.Combine(DataFolder, "drive_" & m.Groups(1).Value.ToLowerInvariant(), m.Groups(2).Value)
        If p.StartsWith("//") Then Return Path.Combine(DataFolder, "unc", p.TrimStart("/"c))
        If p.StartsWith("/") Then Return p
        Return Path.Combine(DataFolder, p)
    End Function

    Public Function Login(user As String, password As String, integrated As Boolean, database As String, ByRef session As ISqlSession) As SqlError Implements ISqlEngine.Login
        session = Nothing
        Dim name = user, defaultDb = "master"
        If integrated Then
            ' Integrated sign-in takes the engine's WindowsUser without looking it up in
            ' sys_sql_logins, unlike SQL Server, which refuses a Windows account that has no login
            ' on the server.
            name = WindowsUser
        Else
            Dim row As Object()
            SyncLock Sync
                Using cmd = Master.CreateCommand()
                    cmd.CommandText = "SELECT name, password_text, is_disabled, default_database_name FROM sys_sql_logins WHERE name = $0"
                    cmd.Parameters.AddWithValue("$0", If(user, ""))
                    Using r = cmd.ExecuteReader()
                        row = If(r.Read(), {r.GetValue(0), r.GetValue(1), r.GetValue(2), r.GetValue(3)}, Nothing)
                    End Using
                End Using
            End SyncLock
            If row Is Nothing OrElse Not String.Equals(CStr(row(1)), If(password, ""), StringComparison.Ordinal) OrElse CLng(row(2)) <> 0 Then
                Return New SqlError(18456, 14, "Login failed for user '" & user & "'.")
            End If
            name = CStr(row(0))
            If Not IsNull(row(3)) Then defaultDb = CStr(row(3))
        End If
        Dim db = If(String.IsNullOrEmpty(database), defaultDb, database)
        Dim real = DatabaseName(db)
        ' If the login's default database no longer exists and no database was requested, sign-in
        ' falls back to master here, whereas SQL Server fails the sign-in with error 4064.
        If real Is Nothing Then
            If String.IsNullOrEmpty(database) Then
                real = "master"
            Else
                Return New SqlError(4060, 11, "Cannot open database """ & db & """ requested by the login. The login failed.")
            End If
        End If
        Dim s As New Session(Me, name, real)
        SyncLock Sync
            Sessions.Add(s)
        End SyncLock
        session = s
        Return Nothing
    End Function

    Friend Function InUseByOthers(db As String, me_ As Session) As Boolean
        SyncLock Sync
            Return Sessions.Any(Function(s) s IsNot me_ AndAlso String.Equals(s.Database, db, StringComparison.OrdinalIgnoreCase))
        End SyncLock
    End Function

    ' ---- master statements ----
    Friend Sub CreateLogin(st As Stmt)
        If Not IsNull(MasterScalar("SELECT 1 FROM sys_sql_logins WHERE name = $0", st.Name)) Then
            Throw New TsqlException(15025, "The server principal '" & st.Name & "' already exists.")
        End If
        Dim pw As String = Nothing
        st.Opts.TryGetValue("PASSWORD", pw)
        Dim ddb As String = Nothing
        st.Opts.TryGetValue("DEFAULT_DATABASE", ddb)
        Dim pol = If(st.Opts.ContainsKey("CHECK_POLICY") AndAlso st.Opts("CHECK_POLICY").ToUpperInvariant() = "OFF", 0, 1)
        Dim exp = If(st.Opts.ContainsKey("CHECK_EXPIRATION") AndAlso st.Opts("CHECK_EXPIRATION").ToUpperInvariant() = "ON", 1, 0)
        Dim win = st.Opts.ContainsKey("WINDOWS")
        MasterScalar("INSERT INTO sys_sql_logins VALUES ($0, (SELECT ifnull(max(principal_id), 256) + 1 FROM sys_sql_logins), $1, $2, 0, $3, $4, $5, $6, $7)",
                     st.Name, If(win, "U", "S"), If(win, "WINDOWS_LOGIN", "SQL_LOGIN"), If(ddb, "master"), pol, exp, pw, DateText(Date.Now))
    End Sub

    Friend Sub AlterLogin(st As Stmt)
        If IsNull(MasterScalar("SELECT 1 FROM sys_sql_logins WHERE name = $0", st.Name)) Then
            Throw New TsqlException(15151, "Cannot alter the login '" & st.Name & "', because it does not exist or you do not have permission.")
        End If
        For Each kv In st.Opts
            Select Case kv.Key.ToUpperInvariant()
                Case "PASSWORD" : MasterScalar("UPDATE sys_sql_logins SET password_text = $1 WHERE name = $0", st.Name, kv.Value)
                Case "CHECK_POLICY" : MasterScalar("UPDATE sys_sql_logins SET is_policy_checked = $1 WHERE name = $0", st.Name, If(kv.Value.ToUpperInvariant() = "ON", 1, 0))
                Case "CHECK_EXPIRATION" : MasterScalar("UPDATE sys_sql_logins SET is_expiration_checked = $1 WHERE name = $0", st.Name, If(kv.Value.ToUpperInvariant() = "ON", 1, 0))
                Case "DEFAULT_DATABASE" : MasterScalar("UPDATE sys_sql_logins SET default_database_name = $1 WHERE name = $0", st.Name, kv.Value)
            End Select
        Next
    End Sub

    Friend Sub DropLogin(name As String)
        If IsNull(MasterScalar("SELECT 1 FROM sys_sql_logins WHERE name = $0", name)) Then
            Throw New TsqlException(15151, "Cannot drop the login '" & name & "', because it does not exist or you do not have permission.")
        End If
        MasterScalar("DELETE FROM sys_sql_logins WHERE name = $0", name)
    End Sub

    Friend Sub CreateDatabase(name As String)
        If DatabaseName(name) IsNot Nothing Then Throw New TsqlException(1801, "Database '" & name & "' already exists. Choose a different database name.")
        DeleteFiles(DbFile(name))
        ' The new database starts as an empty SQLite file, whereas SQL Server builds each new
        ' database as a copy of model, so objects added to model do not appear in it here.
        OpenFile(DbFile(name)).Dispose()
        MasterScalar("INSERT INTO sys_databases VALUES ($0, (SELECT max(database_id) + 1 FROM sys_databases), $1, 'ONLINE', 'Japanese_CI_AS')", name, DateText(Date.Now))
    End Sub

    Friend Sub DropDatabase(name As String, me_ As Session)
        Dim real = DatabaseName(name)
        If real Is Nothing Then Throw New TsqlException(3701, "Cannot drop the database '" & name & "', because it does not exist or you do not have permission.", 11)
        If {"master", "tempdb", "model", "msdb"}.Contains(real.ToLowerInvariant()) Then Throw New TsqlException(3708, "Cannot drop the database '" & real & "' because it is a system database.")
        If InUseByOthers(real, Nothing) Then Throw New TsqlException(3702, "Cannot drop database """ & real & """ because it is currently in use.")
        MasterScalar("DELETE FROM sys_databases WHERE name = $0", real)
        DeleteFiles(DbFile(real))
    End Sub

    Private Shared Sub DeleteFiles(dbPath As String)
        SqliteConnection.ClearAllPools()
        For Each f In {dbPath, dbPath & "-wal", dbPath & "-shm"}
            If File.Exists(f) Then File.Delete(f)
        Next
    End Sub

    Friend Sub Backup(st As Stmt)
        Dim real = DatabaseName(st.Name)
        If real Is Nothing Then Throw New TsqlException(911, "Database '" & st.Name & "' does not exist. Make sure that the name is entered correctly.", 16)
        Dim dest = MapPath(st.Value)
        Try
            Directory.CreateDirectory(Path.GetDirectoryName(dest))
            DeleteFiles(dest)
            ' The backup written here is a SQLite copy of the database plus a __backup_label
            ' table, not SQL Server backup media. A real SQL Server backup file therefore fails in
            ' ReadLabel with 3241, and SQL Server cannot restore these files.
            Using src = OpenFile(DbFile(real)), dst As New SqliteConnection("Data Source=" & dest & ";Pooling=False")
                dst.Open()
                src.BackupDatabase(dst)
                Register(dst)
                Run(dst, "PRAGMA journal_mode=DELETE")
                Using cmd = dst.CreateCommand()
                    cmd.CommandText = "CREATE TABLE __backup_label (DatabaseName text, MediaDescription text, BackupName text, MediaDate text)"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "INSERT INTO __backup_label VALUES ($0, $1, $2, $3)"
                    cmd.Parameters.AddWithValue("$0", real)
                    cmd.Parameters.AddWithValue("$1", If(st.Opts.ContainsKey("MEDIADESCRIPTION"), CObj(st.Opts("MEDIADESCRIPTION")), DBNull.Value))
                    cmd.Parameters.AddWithValue("$2", If(st.Opts.ContainsKey("NAME"), CObj(st.Opts("NAME")), DBNull.Value))
                    cmd.Parameters.AddWithValue("$3", DateText(Date.Now))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            SqliteConnection.ClearAllPools()
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is SqliteException
            Throw New TsqlException(3201, "Cannot open backup device '" & st.Value & "'. Operating system error 5(Access is denied.).")
        End Try
    End Sub

    ''' <summary>Reads the label a backup file carries: DatabaseName, MediaDescription, BackupName, MediaDate.</summary>
    Friend Function ReadLabel(disk As String, what As String) As Object()
        Dim bak = MapPath(disk)
        If Not File.Exists(bak) Then Throw New TsqlException(3201, "Cannot open backup device '" & disk & "'. Operating system error 2(The system cannot find the file specified.).")
        Try
            Using c As New SqliteConnection("Data Source=" & bak & ";Mode=ReadOnly;Pooling=False")
                c.Open()
                Using cmd = c.CreateCommand()
                    cmd.CommandText = "SELECT DatabaseName, MediaDescription, BackupName, MediaDate FROM __backup_label"
                    Using r = cmd.ExecuteReader()
                        If r.Read() Then Return {r.GetValue(0), r.GetValue(1), r.GetValue(2), r.GetValue(3)}
                    End Using
                End Using
            End Using
        Catch ex As SqliteException
        End Try
        Throw New TsqlException(3241, "The media family on device '" & disk & "' is incorrectly formed. SQL Server cannot process this media family.")
    End Function

    Friend Sub Restore(st As Stmt, me_ As Session)
        Dim label = ReadLabel(st.Value, "DATABASE")
        Dim real = If(DatabaseName(st.Name), st.Name)
        If InUseByOthers(real, me_) OrElse String.Equals(me_.Database, real, StringComparison.OrdinalIgnoreCase) Then
            Throw New TsqlException(3101, "Exclusive access could not be obtained because the database is in use.")
        End If
        Dim dbPath = DbFile(real)
        DeleteFiles(dbPath)
        Using src As New SqliteConnection("Data Source=" & MapPath(st.Value) & ";Mode=ReadOnly;Pooling=False"), dst As New SqliteConnection("Data Source=" & dbPath & ";Pooling=False")
            src.Open() : dst.Open()
            src.BackupDatabase(dst)
            Register(dst)
            Run(dst, "DROP TABLE IF EXISTS __backup_label; PRAGMA journal_mode=WAL;")
        End Using
        SqliteConnection.ClearAllPools()
        If DatabaseName(real) Is Nothing Then
            MasterScalar("INSERT INTO sys_databases VALUES ($0, (SELECT max(database_id) + 1 FROM sys_databases), $1, 'ONLINE', 'Japanese_CI_AS')", real, DateText(Date.Now))
        End If
    End Sub

    ' ---- row locks (UPDLOCK reads and writes inside transactions) ----
    ''' <summary>Waits until no other session holds any of the rows keys() names, read anew each try (1222 after the session's LOCK_TIMEOUT);
    ''' takes them when take. With work: runs it under WriteGate right after the check, so that no other write comes between
    ''' (gated = False: the session's own SQLite transaction keeps the others out already).</summary>
    Friend Sub LockRows(s As Session, keys As Func(Of List(Of String)), take As Boolean, Optional work As Action = Nothing, Optional gated As Boolean = True)
        ' A negative LOCK_TIMEOUT gives up after 30 seconds here, whereas in SQL Server -1 means
        ' wait without limit.
        Dim deadline = Date.UtcNow.AddMilliseconds(If(s.LockTimeout < 0, 30000, s.LockTimeout))
        Do
            SyncLock If(work IsNot Nothing AndAlso gated, WriteGate, New Object)
                Dim ks = keys()
                Dim free As Boolean
                SyncLock Sync
                    free = Not ks.Any(Function(k)
                                          Dim o As Session = Nothing
                                          Return RowLocks.TryGetValue(k, o) AndAlso o IsNot s
                                      End Function)
                    If free AndAlso take Then
                        For Each k In ks
                            RowLocks(k) = s
                        Next
                    End If
                End SyncLock
                If free Then
                    If work IsNot Nothing Then work()
                    Return
                End If
            End SyncLock
            ' There is no deadlock detection: two sessions waiting on each other's rows both wait
            ' until their timeouts and both get 1222, where SQL Server picks one of them as the
            ' victim with error 1205.
            If Date.UtcNow >= deadline Then Throw New TsqlException(1222, "Lock request time out period exceeded.")
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Rows a transaction inserted: locked for it (no other session holds them yet).</summary>
    Friend Sub AddLocks(s As Session, keys As IEnumerable(Of String))
        SyncLock Sync
            For Each k In keys
                If Not RowLocks.ContainsKey(k) Then RowLocks(k) = s
            Next
        End SyncLock
    End Sub

    Friend Function AnyLocksOn(prefix As String) As Boolean
        SyncLock Sync
            Return RowLocks.Keys.Any(Function(k) k.StartsWith(prefix))
        End SyncLock
    End Function

    Friend Sub ReleaseLocks(s As Session)
        SyncLock Sync
            For Each k In RowLocks.Where(Function(kv) kv.Value Is s).Select(Function(kv) kv.Key).ToList()
                RowLocks.Remove(k)
            Next
        End SyncLock
    End Sub

    Friend Sub Closed(s As Session)
        ReleaseLocks(s)
        SyncLock Sync
            Sessions.Remove(s)
        End SyncLock
    End Sub
End Class
