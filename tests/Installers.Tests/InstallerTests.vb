Imports System.Configuration.Install
Imports System.Data.SqlClient
Imports Server = GARRIBEX_Server.Custom
Imports UpGrade = GARRIBEX_ServerUpGrade_New.Custom

' The installers as Windows Installer (stubs/InstallerHost) calls them, against the SQL Server stand-in
' (stubs/start-sqlserver.sh must be running; MONO_IOMAP=all for the backslash paths). Each test starts
' with no garribex_db and no garribex login, and has its own installDir.
Public Class InstallerTests
    Implements IDisposable

    ''' <summary>
    ''' Passed to the installers as keyWord and also used as the garribex login's password in Query,
    ''' so the two must stay equal. It must also meet the rule that KeywordRuleTests checks, or
    ''' Install refuses it.
    ''' </summary>
    Private Const KeyWord As String = "GarriBex"
    ''' <summary>
    ''' Each test class instance gets its own uniquely named folder under the temp path, and that
    ''' folder is the installDir of every Run in the test. Dispose deletes the folder with all its
    ''' contents.
    ''' </summary>
    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "inst-" & Guid.NewGuid().ToString("N"))).FullName

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this Uninstall runs before every test. It
    ''' clears the database, the login and the files that a failed earlier test may have left
    ''' behind.
    ''' </summary>
    Public Sub New()
        Run(New Server(), "Uninstall")
    End Sub

    ''' <summary>
    ''' Uninstall runs first so the database and login go away while the folder still exists; the
    ''' recursive delete then removes whatever is left in the folder.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Run(New Server(), "Uninstall")
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Sets up the same context for every call, so all installer steps in one test see the same
    ''' installDir. keyWord is added only when given, which matches calls such as Uninstall and the
    ''' 005 Install that take no keyword.
    ''' </summary>
    Private Sub Run(ByVal inst As Installer, ByVal method As String, Optional ByVal keyWord As String = Nothing)
        inst.Context = New InstallContext()
        inst.Context.Parameters("installDir") = dir
        If keyWord IsNot Nothing Then inst.Context.Parameters("keyWord") = keyWord
        ' each host run is a process of its own: no pooled connection of an earlier run is left (004 restarts the
        ' service, which ends them), and the server has seen them close when Uninstall drops garribex_db
        SqlConnection.ClearAllPools()
        ' Short pause so the connection closes from ClearAllPools have reached the server before
        ' Uninstall tries to drop the database.
        If method = "Uninstall" Then Threading.Thread.Sleep(200)
        ' The same Hashtable is passed to the installer method and, for Commit, to OnCommitted, so
        ' state saved in one is seen by the other.
        Dim state As New Hashtable()
        CallByName(inst, method, CallType.Method, state)
        ' as stubs/InstallerHost does: Mono's Installer.Commit does not raise Committed itself
        If method = "Commit" Then GetType(Installer).GetMethod("OnCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(inst, New Object() {state})
    End Sub

    Private Shared Function Query(ByVal sql As String, Optional ByVal db As String = "garribex_db", Optional ByVal v As String = Nothing) As Object
        Using cn As New SqlConnection("Data Source=localhost\SQLEXPRESS;Initial Catalog=" & db & ";User ID=garribex;Password=" & KeyWord & ";Pooling=false")
            cn.Open()
            Dim cmd As New SqlCommand(sql, cn)
            If v IsNot Nothing Then cmd.Parameters.AddWithValue("@v", v)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Uses integrated security against master because the garribex login may be missing here, as
    ''' it is after Uninstall or a refused Install.
    ''' </summary>
    Private Shared Function DatabaseExists() As Boolean
        Using cn As New SqlConnection("Data Source=localhost\SQLEXPRESS;Initial Catalog=master;Integrated Security=True;Pooling=false")
            cn.Open()
            Dim cmd As New SqlCommand("SELECT COUNT(*) FROM sys.databases WHERE name = @name", cn)
            cmd.Parameters.AddWithValue("@name", "garribex_db")
            Return CInt(cmd.ExecuteScalar()) > 0
        End Using
    End Function

    <Fact>
    Public Sub Install004_CreatesLoginDatabaseMasterDataAndFiles()
        Run(New Server(), "Install", KeyWord)
        Assert.Equal("Ver3.4.0000", Query("SELECT VERSION FROM TBL_VERSION"))
        Assert.Equal(1, Query("SELECT COUNT(*) FROM TBL_MST_USER WHERE USER_ID='kokyaku' AND PASSWORD='kokyaku'"))
        Assert.Equal(205, Query("SELECT COUNT(*) FROM TBL_NAME"))
        ' The keyword is expected on the last line of tcmsdata.
        Assert.Equal(KeyWord, File.ReadAllLines(Path.Combine(dir, "tcmsdata")).Last())
        Assert.True(Directory.Exists(Path.Combine(dir, "SybeRio", "DOC_FILES")))
        Assert.Contains("mode=server", File.ReadAllText(Path.Combine(dir, "conf.ini")))
    End Sub

    <Fact>
    Public Sub Install004_RefusesAKeywordOutsideTheRule()
        ' "abc1" has a digit, so the rule refuses it.
        Dim ex = Assert.Throws(Of ApplicationException)(Sub() Run(New Server(), "Install", "abc1"))
        Assert.StartsWith("キーワードが不正です。", ex.Message)
        ' Nothing may be written and no database may be created, so the keyword check must come
        ' before any install step.
        Assert.Empty(Directory.GetFileSystemEntries(dir))
        Assert.False(DatabaseExists())
    End Sub

    <Fact>
    Public Sub Install005_CarriesThe004DatabaseToVer3_5()
        Run(New Server(), "Install", KeyWord)
        ' conf.ini is deleted first, so the exact content asserted below can only come from the
        ' upgrade, with LF line endings.
        File.Delete(Path.Combine(dir, "conf.ini"))
        Run(New UpGrade(), "Install")
        Assert.Equal("[ENV]" & vbLf & "mode=server" & vbLf, File.ReadAllText(Path.Combine(dir, "conf.ini")))
        Assert.Equal("Ver3.5.0000", Query("SELECT VERSION FROM TBL_VERSION"))
        Assert.Equal(10, Query("SELECT COUNT(*) FROM TBL_LAYER_SAMPLE_CUSTOMER_NAME"))
        Assert.Equal(0, Query("SELECT COUNT(*) FROM TBL_PROVISIONAL_DATA"))
    End Sub

    <Fact>
    Public Sub Commit005_FindsNoOlderProductToRemove()
        ' Commit runs on an empty folder with nothing older installed, so no Uninstall.vbs may
        ' appear.
        Run(New UpGrade(), "Commit")
        Assert.False(File.Exists(Path.Combine(dir, "Uninstall.vbs")))
    End Sub

    ' 004 restarts the service first, which ends a session still open (SybeRio signed in); 005 does not
    <Theory>
    <InlineData(GetType(Server), True)>
    <InlineData(GetType(UpGrade), False)>
    Public Sub Uninstall_RemovesFilesDatabaseAndLogin(ByVal installer As Type, ByVal signedIn As Boolean)
        Run(New Server(), "Install", KeyWord)
        ' This connection is pooled, unlike Query. It is opened only in the signed-in case, and it
        ' is disposed after Uninstall so the uninstaller meets a live session.
        Dim session As New SqlConnection("Data Source=localhost\SQLEXPRESS;Initial Catalog=garribex_db;User ID=garribex;Password=" & KeyWord)
        If signedIn Then session.Open()
        Run(Activator.CreateInstance(installer), "Uninstall")
        session.Dispose()
        Assert.Empty(Directory.GetFileSystemEntries(dir))
        Assert.False(DatabaseExists())
        ' Connecting to master as garribex must now fail, which shows that the login itself was
        ' removed and not just the database.
        Assert.Throws(Of SqlException)(Function() Query("SELECT 1", "master"))
    End Sub

    ' What each older version lacks compared with the next one up: undoing 005's steps on a 004 database.
    Private Shared ReadOnly Older As String()() = {
        New String() {"Ver3.3.0101", "DROP TABLE TBL_NEW_SEARCH_CONDITION"},
        New String() {"Ver3.3.0000", ""},
        New String() {"Ver3.2.0000", "ALTER TABLE TBL_HOUSE DROP COLUMN COMMON_ID;" &
            "INSERT INTO TBL_ANALYSIS_CONDITION (CONDITION_TYPE,CONDITION_ID,CONDITION_VALUE,ISENABLE) VALUES ('M',1,'15',1)"},
        New String() {"Ver3.1.0100", "DROP TABLE TBL_ANALYSIS_CONDITION;DROP TABLE TBL_ANALYSIS_CPO;DROP TABLE TBL_LINK_EXE;" &
            DropColumns("TBL_MST_PERSON", "NAME_KANA", "RETIREMENT_FLG") &
            DropColumns("TBL_CUSTOMER", "SALESMAN_CD", "SALESMAN_NAME", "SALESMAN_GROUP_CD", "SALESMAN_GROUP_NAME", "ATTRIBUTE1", "ATTRIBUTE2") &
            DropColumns("TBL_CUSTOMER_HISTORY", "SALESMAN_GROUP_NAME") & DropColumns("TBL_DIAGNOSIS", "DIAGNOSIS_GROUP_NAME") &
            DropColumns("TBL_BUSINESS", "CONSTRUCTION_FORM", "INVESTIGATION_GROUP_NAME") & DropColumns("TBL_ESTIMATE", "ESTIMATOR_GROUP_NAME") &
            DropColumns("TBL_SUBCONTRACTOR", "ORDER_MONEY") & "DELETE FROM TBL_MST_ATTRIBUTE WHERE ATTRIBUTE_KEY > 1;" &
            DropColumns("TBL_MST_ATTRIBUTE", "ATTRIBUTE_KEY")},
        New String() {"Ver3.1.0000", ""},
        New String() {"Ver1", "DROP TABLE TBL_VERSION;" & DropColumns("TBL_MST_PRODUCT", "KIG_NAME") & DropColumns("TBL_APPLIANCE", "ARTICLE_NAME") &
            DropColumns("TBL_MST_RANK", "ORD") & DropColumns("TBL_MST_CUSTOMER_RANK", "ORD") & "DELETE FROM TBL_NAME WHERE NAME_DIV='MKA' AND SEQ IN (2,3)"}}

    ''' <summary>
    ''' Builds one ALTER TABLE … DROP COLUMN statement for each column, each ending in a semicolon,
    ''' so the results can be joined into the single batch that Query sends. For example,
    ''' DropColumns("T", "A", "B") gives "ALTER TABLE T DROP COLUMN A;ALTER TABLE T DROP COLUMN B;".
    ''' </summary>
    Private Shared Function DropColumns(ByVal table As String, ByVal ParamArray columns As String()) As String
        Return String.Concat(columns.Select(Function(c) "ALTER TABLE " & table & " DROP COLUMN " & c & ";"))
    End Function

    <Theory>
    <InlineData("Ver3.3.0101", "SELECT COUNT(*) FROM TBL_NEW_SEARCH_CONDITION", "0")>
    <InlineData("Ver3.3.0000", "SELECT COUNT(*) FROM TBL_NEW_SEARCH_CONDITION", "0")>
    <InlineData("Ver3.2.0000", "SELECT CONDITION_VALUE FROM TBL_ANALYSIS_CONDITION WHERE CONDITION_TYPE='M'", "150000")>
    <InlineData("Ver3.1.0100", "SELECT (SELECT SUM(ATTRIBUTE_KEY) FROM TBL_MST_ATTRIBUTE) * 10 + (SELECT COUNT(*) FROM TBL_MST_PERSON WHERE RETIREMENT_FLG = 0)", "61")>
    <InlineData("Ver3.1.0000", "SELECT COUNT(COMMON_ID) FROM TBL_HOUSE", "0")>
    <InlineData("Ver1", "SELECT (SELECT SUM(ORD) FROM TBL_MST_RANK) * 100 + (SELECT MAX(SEQ) FROM TBL_NAME WHERE NAME_DIV='MKA')", "1031")>
    Public Sub VersionChain_CarriesAnOlderDatabaseStepByStep(ByVal version As String, ByVal check As String, ByVal expected As String)
        Run(New Server(), "Install", KeyWord)
        ' Older is ordered from newest to oldest, so Take(index + 1) undoes every step from the
        ' top down to the requested version. For "Ver3.2.0000" (index 2), the undos of entries 0,
        ' 1 and 2 run. An unknown version gives index -1, which means Take(0) and nothing is
        ' undone.
        For Each undo In Older.Take(Array.FindIndex(Older, Function(o) o(0) = version) + 1)
            ' An empty undo means that version differs from the next one up only in its version
            ' number.
            If undo(1) <> "" Then Query(undo(1))
        Next
        ' The Ver1 undo drops TBL_VERSION, so there is no row left to set. The upgrade has to
        ' recognise that database by the missing table.
        If version <> "Ver1" Then Query("UPDATE TBL_VERSION SET VERSION = @v", v:=version)
        ' The upgrade must then walk every step from the requested version up to Ver3.5.
        Run(New UpGrade(), "Install")
        Assert.Equal("Ver3.5.0000", Query("SELECT VERSION FROM TBL_VERSION"))
        ' The scalar goes through CStr so numeric and text checks can share one InlineData shape.
        Assert.Equal(expected, CStr(Query(check)))
    End Sub

End Class

Public Class KeywordRuleTests

    <Theory>
    <InlineData("abcd", True)>
    <InlineData("abcdefghijKLMNOPQRST", True)>
    <InlineData("abc", False)>
    <InlineData("abcdefghijKLMNOPQRSTU", False)>
    <InlineData("abcd1", False)>
    <InlineData("ａｂｃｄ", False)>
    Public Sub KeywordRule_FourToTwentyAsciiLetters(ByVal keyWord As String, ByVal ok As Boolean)
        ' The cases sit on both sides of the 4- and 20-letter limits, plus one with a digit and
        ' one in full-width letters.
        Assert.Equal(ok, New GARRIBEX_Server.Util().CheckInputData(keyWord))
    End Sub

End Class
