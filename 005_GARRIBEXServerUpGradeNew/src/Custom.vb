' Upgrades an existing SQL Server Express database and manages files and products when run as an
' installer custom action. Install writes a server mode into conf.ini and takes the application
' login's password from the last line of the tcmsdata file. It makes sure the SQLEXPRESS service
' is running, then walks a chain of version-gated steps: each step reads TBL_VERSION, runs its
' schema and data scripts, and writes the next version string. After Commit, the Committed handler
' looks up a related MSI product, writes a hidden VBScript that removes it, and starts that
' script. Uninstall deletes known files and a directory and runs two embedded scripts on master.
' All database helpers share two connection objects, and the connection string field must be set
' by Install before any helper that reads it.
Imports System.ComponentModel
Imports System.Configuration.Install
Imports Microsoft.Win32
Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports System.Text
Imports Microsoft.SqlServer.Management.Smo.Wmi
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient


''' <summary>
''' RunInstaller(True) lets installer tooling find and run this class as a custom action, which then
''' calls the Install, Commit and Uninstall overrides below.
''' </summary>
<System.ComponentModel.RunInstaller(True)> _
Public Class Custom
    Inherits System.Configuration.Install.Installer

    '個別インストール時のモード
    Public Declare Ansi Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" ( _
        ByVal lpApplicationName As String, _
        ByVal lpKeyName As String, _
        ByVal lpString As String, _
        ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' This is the ANSI entry point. It fills the buffer with the product code found at the given
    ''' index for an upgrade code, and returns 0 only when a product exists at that index. The
    ''' buffer must hold a 38-character braced GUID plus its terminator.
    ''' </summary>
    Public Declare Ansi Function MsiEnumRelatedProducts Lib "msi.dll" Alias "MsiEnumRelatedProductsA" ( _
        ByVal lpUpgradeCode As String, _
        ByVal dwReserved As Integer, _
        ByVal lProductIndex As Integer, _
        ByVal lpProductBuf As StringBuilder) As Integer

    'Installer はコンポーネント登録用のクラスです。 Visual Studio コンポーネント デザイナを
    '使用する場合は、InitializeComponent をオーバーライドし、このクラス内に
    'インストーラのコードを追加します。
    Private components As System.ComponentModel.IContainer

    'コンポーネントのオーバーライドには Dispose が使用されます。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not components Is Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose sits in Finally, so it still runs if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' Windows コンポーネント デザイナで必要です。
    'Windows コンポーネントデザイナを使用して変更できます。
    'エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    'Custom クラスの新しいインスタンスやサービスを生成します。
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Component デザイナで必要です。
        Me.masterConnection = New System.Data.SqlClient.SqlConnection()
        ' These two connection objects are created once and reused by every database helper. Each
        ' helper assigns ConnectionString, opens, and closes again, so a connection is never left
        ' open between calls.
        Me.sqlConnection1 = New System.Data.SqlClient.SqlConnection()
        InitializeComponent()

        ' The base Commit raises Committed after nested installers commit, so Custom_Committed
        ' runs inside the call at MyBase.Commit.
        AddHandler Committed, AddressOf Custom_Committed
    End Sub

    Public Overrides Sub Commit(ByVal stateSaver As IDictionary)
        Try
            ' Commit adds nothing of its own; the registry write and script launch happen in the
            ' Committed handler.
            MyBase.Commit(stateSaver)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' Only Install assigns this field. The uninstall path never reads it and connects through
    ''' MASTER_CONN_STRING instead.
    ''' </summary>
    Protected OBBEREX_CONN_STRING As String

    ''' <summary>
    ''' The value is in minutes and is compared with the Minutes component of the elapsed TimeSpan
    ''' in ServiceReboot.
    ''' </summary>
    Protected Const TIME_OUT As Integer = 5

    ''' <summary>
    ''' Windows authentication on the master database of the local SQLEXPRESS instance; only
    ''' ExecuteSql uses it.
    ''' </summary>
    Protected Const MASTER_CONN_STRING As String = _
    "Data Source=localhost\SQLEXPRESS;Initial Catalog=master;Integrated Security=True"

    ''' <summary>
    ''' Runs before anything touches the database: conf.ini is written, the password is read, the
    ''' service is checked, and then each upgrade block runs in ascending version order. Any
    ''' exception propagates and fails the installation.
    ''' </summary>
    Public Overrides Sub Install(ByVal stateSaver As IDictionary)
        Dim oldGarribexExeConf As String
        Dim oldVersion As String
        Dim i As Integer
        oldGarribexExeConf = ""
        oldVersion = ""
        Dim installDir As String
        Dim installTcmsdataPath As String
        Dim installConfPath As String
        Dim tcmsdata As String
        tcmsdata = ""
        ' installDir comes from the custom action data. If the parameter is missing, Path.Combine
        ' receives Nothing and throws before any work is done.
        installDir = Me.Context.Parameters("installDir")
        oldGarribexExeConf = ""
        installTcmsdataPath = System.IO.Path.Combine(installDir, "tcmsdata")
        installConfPath = System.IO.Path.Combine(installDir, "conf.ini")
        ' Writes mode=server under the ENV section of conf.ini in the install folder. The API
        ' creates the file if it does not exist, and its return value is ignored.
        Dim l As String = "ENV"
        Dim m As String = "mode"
        Dim p As String = "server"
        'モード選択を追記
        WritePrivateProfileString(l, m, p, installConfPath)

        ' The tcmsdata file is optional. When it is absent, tcmsdata keeps its initial value and
        ' the connection string is built from that.
        If (System.IO.File.Exists(installTcmsdataPath)) Then
            Dim sReader As New System.IO.StreamReader(installTcmsdataPath, System.Text.Encoding.GetEncoding("UTF-8"))
            ' Every line is read but each overwrites the previous one, so only the last line is
            ' kept. For a two-line file, the second line becomes the password.
            While sReader.Peek <> -1
                oldGarribexExeConf = sReader.ReadLine()
            End While
            ' The reader is closed before any database work, which releases the file handle.
            sReader.Close()
            Try
                tcmsdata = ""
                tcmsdata = oldGarribexExeConf
            Catch ex As Exception
                MsgBox("garribex_data")
            End Try
        End If


        ' Every helper except ExecuteSql connects with this SQL login. It must be set before the
        ' first database step. Scripts switch to garribex_db through ChangeDatabase and their own USE
        ' line.
        OBBEREX_CONN_STRING = "Data Source=localhost\SQLEXPRESS;Initial Catalog=master;Integrated Security=False;User ID=garribex;Password=" & tcmsdata

        Try
            ' The base installation runs first, so its files and nested installers are in place
            ' before the database is changed.
            MyBase.Install(stateSaver)

            'ここからはデータベーススキーマのアップデート処理
            '------------------------------------------------------------------------------
            'SQLServerサービスの再起動
            i = ServiceReboot()
            ' Any nonzero result from ServiceReboot aborts the install: 1 means the service is
            ' missing, 2 means it is disabled, and 3 means it did not reach Running in time.
            If i > 0 Then
                Throw New ApplicationException("SQLServerから応答がありません。")
            End If

            '--------------------------------------------------------
            '★ かならずここ（最初）に書くこと
            '--------------------------------------------------------
            ' Ver2。。。以降のアップグレードではなくVer1.O.1000の対応のため
            '（過去のVer1で作成されたDBをver2にアップデートしたほうがいい）
            If ExecuteSql_check() = False Then
                ' A missing ORD column marks a database that predates the version table. The three
                ' scripts run as separate batches in this order. The table script adds ORD and
                ' creates TBL_VERSION. The data script refers to ORD, which SQL Server cannot
                ' compile in the batch that adds it. The version helper counts rows in the
                ' TBL_VERSION table that the first script created.
                ExecuteSql2("garribex_db", GetExecSql_table())
                ExecuteSql2("garribex_db", GetExecSql_data())
                ExecuteSql2("garribex_db", GetExecSql_version())
            End If
            '------------------------------------------------------------------------------
            'ver3.1.0100のどうかを確認
            '相当する場合は　ver3.2.0000の処理が必要
            If VerCheckFor3_1_0100() Then
                ' Each check re-reads TBL_VERSION after the previous block wrote its value, so one
                ' run cascades. Ver3.1.0000 becomes Ver3.1.0100 here, which the next check
                ' matches; that block writes Ver3.2.0000, and so on up to Ver3.5.0000. Reordering
                ' the blocks would break the cascade.
                ExecuteSql2("garribex_db", GetExecSqlUpdVerFor3_1_0100())
            End If
            '------------------------------------------------------------------------------
            'ver3.2.0000のどうかを確認
            '相当する場合は　ver3.3.0000のDB処理が必要
            If VerCheckFor3_2_0000() Then
                ' The table script must run before the data script, whose UPDATEs set the
                ' RETIREMENT_FLG and ATTRIBUTE_KEY columns it adds. The version is written last,
                ' only after both scripts succeed, because an exception leaves Install before that
                ' line.
                ExecuteSql2("garribex_db", GetExecSqlTableFor3_2_0000())
                ExecuteSql2("garribex_db", GetExecSql_dataFor3_2_0000())
                ExecuteSql2("garribex_db", GetExecSqlUpdVerFor3_2_0000())
            End If
            '------------------------------------------------------------------------------
            'ver3.3.0000のどうかを確認
            '相当する場合は　ver3.3.0101のDB処理が必要
            If VerCheckFor3_3_0000() Then
                ' The data script multiplies stored values, so it must run only once. This block
                ' is entered only when the stored version is Ver3.2.0000, and it leaves
                ' Ver3.3.0000 behind.
                ExecuteSql2("garribex_db", GetExecSqlTableFor3_3_0000())
                ExecuteSql2("garribex_db", GetExecSql_dataFor3_3_0000())
                ExecuteSql2("garribex_db", GetExecSqlUpdVerFor3_3_0000())
            End If
            '------------------------------------------------------------------------------
            'ver3.3.0101のどうかを確認
            '相当する場合は　ver3.4.0000のDB処理が必要
            If VerCheckFor3_3_0101() Then
                ' This step only changes the version string: Ver3.3.0000 becomes Ver3.3.0101.
                ExecuteSql2("garribex_db", GetExecSqlUpdVerFor3_3_0101())
            End If
            '------------------------------------------------------------------------------
            'ver3.4.0000のどうかを確認
            '相当する場合は　ver3.5.0000のDB処理が必要
            If VerCheckFor3_4_0000() Then
                ' The 3.4 step creates one table, then records Ver3.4.0000.
                ExecuteSql2("garribex_db", GetExecSqlTableFor3_4_0000())
                ExecuteSql2("garribex_db", GetExecSqlUpdVerFor3_4_0000())
            End If

            '------------------------------------------------------------------------------
            'ver3.5.0000のどうかを確認
            '相当する場合は　ver3.4.0000のDB処理が必要
            'oldVersionを使えってver3.4.0000のDB処理が必要
            If VerCheckFor3_5_0000(oldVersion) Then
                ' oldVersion holds the VERSION text that VerCheckFor3_5_0000 read. The extra 3.4
                ' table script runs only when that text equals one of these two literals exactly.
                If oldVersion = "3.3.0000" Or oldVersion = "3.3.0101" Then
                    ExecuteSql2("garribex_db", GetExecSqlTableFor3_4_0000())
                End If
                ' The 3.5 table script also seeds rows, so it runs only when the check succeeds,
                ' which is followed by writing Ver3.5.0000.
                ExecuteSql2("garribex_db", GetExecSqlTableFor3_5_0000())
                ExecuteSql2("garribex_db", GetExecSqlUpdVerFor3_5_0000())
            End If

            'SQLServerサービスの再起動
            i = ServiceReboot()
            ' The service is checked again after all scripts, with the same failure rule as the
            ' first check.
            If i > 0 Then
                Throw New ApplicationException("SQLServerから応答がありません。")
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Returns 0 when the SQLEXPRESS service is running or was started, 1 when it is missing, 2
    ''' when it is disabled, and 3 on timeout. A running service is left as it is; nothing is
    ''' stopped or restarted. The timer starts before the WMI lookup, so the lookup time counts
    ''' toward the timeout.
    ''' </summary>
    Private Function ServiceReboot() As Integer
        Dim sw As Long
        Dim elapsedTime As TimeSpan
        Dim mc As New ManagedComputer                                                                               'WMI オブジェクト作成
        sw = Now.Ticks
        Dim svc As Service = mc.Services("MSSQL$SQLEXPRESS")                                                ' WMI 経由でマイクロソフトSQLサーバ(SQLEXPRESS)インスタンス サービス取得
        ' A lookup that yields Nothing is treated as a missing service.
        If (IsNothing(svc)) Then
            Return 1                                                                                                ' サービスが存在しない場合
        ElseIf (svc.StartMode = ServiceStartMode.Disabled) Then                                                     ' スタートアップの種類が[無効]の場合
            Return 2
        Else
            ' A running service returns 0 without any start request.
            If svc.ServiceState = ServiceState.Running Then                                                         ' 稼働中の場合
            Else                                                                                                    ' 上記以外の場合
                svc.Start()                                                                                         ' (Request)開始要求
                ' The enum is formatted to its name and compared with "Running". Refresh re-reads
                ' the state on each pass, and there is no pause between polls.
                While (String.Format("{0}", svc.ServiceState) <> "Running")                                         ' サービス状態はRunning以外
                    elapsedTime = New TimeSpan(DateTime.Now.Ticks - sw)                                          ' 経過時間取得
                    ' Minutes is the component, not the total. At 5 min 59 s it is 5, which is not
                    ' greater than 5; at 6 min 0 s it is 6 and the method returns 3.
                    If elapsedTime.Minutes > TIME_OUT Then                                                          ' 経過時間がタイムアウトを経過した場合
                        Return 3
                    End If
                    svc.Refresh()
                End While
            End If
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Returns True when TBL_MST_RANK already has an ORD column. Fill builds the result columns
    ''' from the query schema even when no row matches RANK_CD=1, so an empty match still reports
    ''' the column correctly. There is no catch, so a missing table or a failed login throws out of
    ''' Install.
    ''' </summary>
    Private Function ExecuteSql_check() As Boolean
        Dim Sql As String
        Sql = ""
        Sql = "select * from [garribex_db].[dbo].[TBL_MST_RANK] where [RANK_CD]=1;"
        sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
        sqlConnection1.Open()

        Dim Adapter As New SqlClient.SqlDataAdapter(Sql, sqlConnection1)
        ' The select runs inside a new local transaction on the shared connection. Close ends it
        ' without a commit, and nothing here writes data.
        Adapter.SelectCommand.Transaction = sqlConnection1.BeginTransaction()

        Dim ds As New DataSet()
        Adapter.Fill(ds)
        If ds.Tables(0).Columns.Contains("ORD") Then
            sqlConnection1.Close()
            Return True
        Else
            sqlConnection1.Close()
            Return False
        End If

    End Function
    ''' <summary>
    ''' Returns True only when the first TBL_VERSION row equals Ver3.1.0100 exactly. With no rows,
    ''' or any exception such as a missing table, it returns False and the step is skipped rather
    ''' than failing the install.
    ''' </summary>
    Private Function VerCheckFor3_2_0000() As Boolean
        Dim sql As String = ""
        Dim verStrCheck As String = "Ver3.1.0100"
        Try
            sql = "SELECT VERSION FROM [GARRIBEX_DB].[DBO].[TBL_VERSION]"
            sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
            sqlConnection1.Open()
            Dim adpter As New SqlClient.SqlDataAdapter(sql, sqlConnection1)
            adpter.SelectCommand.Transaction = sqlConnection1.BeginTransaction()
            Dim ds As New DataSet
            adpter.Fill(ds)
            If Not IsNothing(ds) Then
                If ds.Tables(0).Rows.Count > 0 Then
                    ' Only the first row is compared; any later rows are ignored.
                    If ds.Tables(0).Rows(0).Item("VERSION") = verStrCheck Then
                        sqlConnection1.Close()
                        Return True
                    Else
                        sqlConnection1.Close()
                        Return False
                    End If
                Else
                    sqlConnection1.Close()
                    Return False
                End If
            Else
                sqlConnection1.Close()
                Return False
            End If
        Catch ex As Exception
            sqlConnection1.Close()
            Return False
        End Try

    End Function
    ''' <summary>
    ''' The pattern is the same as VerCheckFor3_2_0000; it matches Ver3.2.0000 to gate the 3.3.0000
    ''' block.
    ''' </summary>
    Private Function VerCheckFor3_3_0000() As Boolean
        Dim sql As String = ""
        Dim verStrCheck As String = "Ver3.2.0000"
        Try
            sql = "SELECT VERSION FROM [GARRIBEX_DB].[DBO].[TBL_VERSION]"
            sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
            sqlConnection1.Open()
            Dim adpter As New SqlClient.SqlDataAdapter(sql, sqlConnection1)
            adpter.SelectCommand.Transaction = sqlConnection1.BeginTransaction()
            Dim ds As New DataSet
            adpter.Fill(ds)
            If Not IsNothing(ds) Then
                If ds.Tables(0).Rows.Count > 0 Then
                    If ds.Tables(0).Rows(0).Item("VERSION") = verStrCheck Then
                        sqlConnection1.Close()
                        Return True
                    Else
                        sqlConnection1.Close()
                        Return False
                    End If
                Else
                    sqlConnection1.Close()
                    Return False
                End If
            Else
                sqlConnection1.Close()
                Return False
            End If
        Catch ex As Exception
            sqlConnection1.Close()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Matches Ver3.3.0000 to gate the step that only rewrites the version to Ver3.3.0101.
    ''' </summary>
    Private Function VerCheckFor3_3_0101() As Boolean
        Dim sql As String = ""
        Dim verStrCheck As String = "Ver3.3.0000"
        Try
            sql = "SELECT VERSION FROM [GARRIBEX_DB].[DBO].[TBL_VERSION]"
            sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
            sqlConnection1.Open()
            Dim adpter As New SqlClient.SqlDataAdapter(sql, sqlConnection1)
            adpter.SelectCommand.Transaction = sqlConnection1.BeginTransaction()
            Dim ds As New DataSet
            adpter.Fill(ds)
            If Not IsNothing(ds) Then
                If ds.Tables(0).Rows.Count > 0 Then
                    If ds.Tables(0).Rows(0).Item("VERSION") = verStrCheck Then
                        sqlConnection1.Close()
                        Return True
                    Else
                        sqlConnection1.Close()
                        Return False
                    End If
                Else
                    sqlConnection1.Close()
                    Return False
                End If
            Else
                sqlConnection1.Close()
                Return False
            End If
        Catch ex As Exception
            sqlConnection1.Close()
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Matches Ver3.3.0101 to gate the 3.4.0000 table creation.
    ''' </summary>
    Private Function VerCheckFor3_4_0000() As Boolean
        Dim sql As String = ""
        Dim verStrCheck As String = "Ver3.3.0101"
        Try
            sql = "SELECT VERSION FROM [GARRIBEX_DB].[DBO].[TBL_VERSION]"
            sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
            sqlConnection1.Open()
            Dim adpter As New SqlClient.SqlDataAdapter(sql, sqlConnection1)
            adpter.SelectCommand.Transaction = sqlConnection1.BeginTransaction()
            Dim ds As New DataSet
            adpter.Fill(ds)
            If Not IsNothing(ds) Then
                If ds.Tables(0).Rows.Count > 0 Then
                    If ds.Tables(0).Rows(0).Item("VERSION") = verStrCheck Then
                        sqlConnection1.Close()
                        Return True
                    Else
                        sqlConnection1.Close()
                        Return False
                    End If
                Else
                    sqlConnection1.Close()
                    Return False
                End If
            Else
                sqlConnection1.Close()
                Return False
            End If
        Catch ex As Exception
            sqlConnection1.Close()
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Accepts any of three stored versions: Ver3.3.0000, Ver3.3.0101 or Ver3.4.0000. On a match it
    ''' hands the stored text back through the ByRef oldVersion. On a mismatch or an exception,
    ''' oldVersion is left untouched and the method returns False.
    ''' </summary>
    Private Function VerCheckFor3_5_0000(ByRef oldVersion As String) As Boolean
        Dim sql As String = ""
        Dim verStrCheck3_3_0000 As String = "Ver3.3.0000"
        Dim verStrCheck3_3_0101 As String = "Ver3.3.0101"
        Dim verStrCheck As String = "Ver3.4.0000"
        Try
            sql = "SELECT VERSION FROM [GARRIBEX_DB].[DBO].[TBL_VERSION]"
            sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
            sqlConnection1.Open()
            Dim adpter As New SqlClient.SqlDataAdapter(sql, sqlConnection1)
            adpter.SelectCommand.Transaction = sqlConnection1.BeginTransaction()
            Dim ds As New DataSet
            adpter.Fill(ds)
            If Not IsNothing(ds) Then
                If ds.Tables(0).Rows.Count > 0 Then
                    If ds.Tables(0).Rows(0).Item("VERSION") = verStrCheck3_3_0000 Or ds.Tables(0).Rows(0).Item("VERSION") = verStrCheck3_3_0101 Or ds.Tables(0).Rows(0).Item("VERSION") = verStrCheck Then
                        ' The stored value is copied out before the connection is closed so
                        ' Install can choose whether to add the 3.4 table script.
                        oldVersion = ds.Tables(0).Rows(0).Item("VERSION")
                        sqlConnection1.Close()
                        Return True
                    Else
                        sqlConnection1.Close()
                        Return False
                    End If
                Else
                    sqlConnection1.Close()
                    Return False
                End If
            Else
                sqlConnection1.Close()
                Return False
            End If
        Catch ex As Exception
            sqlConnection1.Close()
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Matches Ver3.1.0000, the value that GetExecSql_version writes, so a database upgraded from
    ''' the oldest layout continues straight into this step.
    ''' </summary>
    Private Function VerCheckFor3_1_0100() As Boolean
        Dim sql As String = ""
        Dim verStrCheck As String = "Ver3.1.0000"
        Try
            sql = "SELECT VERSION FROM [GARRIBEX_DB].[DBO].[TBL_VERSION]"
            sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
            sqlConnection1.Open()
            Dim adpter As New SqlClient.SqlDataAdapter(sql, sqlConnection1)
            adpter.SelectCommand.Transaction = sqlConnection1.BeginTransaction()
            Dim ds As New DataSet
            adpter.Fill(ds)
            If Not IsNothing(ds) Then
                If ds.Tables(0).Rows.Count > 0 Then
                    If ds.Tables(0).Rows(0).Item("VERSION") = verStrCheck Then
                        sqlConnection1.Close()
                        Return True
                    Else
                        sqlConnection1.Close()
                        Return False
                    End If
                Else
                    sqlConnection1.Close()
                    Return False
                End If
            Else
                sqlConnection1.Close()
                Return False
            End If
        Catch ex As Exception
            sqlConnection1.Close()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Builds one batch that adds four columns and creates TBL_VERSION. The USE line ends with CRLF
    ''' and the other statements are joined by semicolons. The ORD columns it adds are what
    ''' ExecuteSql_check looks for on later runs.
    ''' </summary>
    Private Function GetExecSql_table() As String
        Dim sql As New StringBuilder()
        sql.Append("USE [garribex_db]" & vbCrLf)
        sql.Append("ALTER TABLE [garribex_db].[dbo].[TBL_MST_PRODUCT] ADD [KIG_NAME] [varchar](100);")
        sql.Append("ALTER TABLE [garribex_db].[dbo].[TBL_APPLIANCE] ADD [ARTICLE_NAME] [varchar](100);")
        sql.Append("ALTER TABLE [garribex_db].[dbo].[TBL_MST_CUSTOMER_RANK] ADD [ORD] [int];")
        sql.Append("ALTER TABLE [garribex_db].[dbo].[TBL_MST_RANK] ADD [ORD] [int];")

        ' CREATE TABLE names only the schema, so it depends on the USE line and ChangeDatabase
        ' pointing at the application database.
        sql.Append("CREATE TABLE [dbo].[TBL_VERSION](")
        sql.Append("[VERSION] [varchar](100) NULL")
        sql.Append(") ON [PRIMARY];")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' Adds columns to several tables, widens three mail columns to varchar(101), and creates three
    ''' tables. The later data script fills the new RETIREMENT_FLG and ATTRIBUTE_KEY columns, so it
    ''' must be sent as a separate batch.
    ''' </summary>
    Private Function GetExecSqlTableFor3_2_0000() As String
        Dim sql As New StringBuilder()
        sql.Append("USE [garribex_db]" & vbCrLf)
        sql.Append("ALTER TABLE [GARRIBEX_DB].[DBO].[TBL_MST_PERSON] ADD [NAME_KANA] [VARCHAR](50), [RETIREMENT_FLG] [INT];")
        sql.Append("ALTER TABLE [GARRIBEX_DB].[DBO].[TBL_CUSTOMER] ADD [SALESMAN_CD] [INT], [SALESMAN_NAME] [VARCHAR](50), [SALESMAN_GROUP_CD] [INT],[SALESMAN_GROUP_NAME] [VARCHAR](50),[ATTRIBUTE1] [VARCHAR] (10),[ATTRIBUTE2] [VARCHAR] (10);")
        sql.Append("ALTER TABLE [GARRIBEX_DB].[DBO].[TBL_CUSTOMER_HISTORY] ADD [SALESMAN_GROUP_NAME] [VARCHAR](50);")
        sql.Append("ALTER TABLE [GARRIBEX_DB].[DBO].[TBL_DIAGNOSIS] ADD [DIAGNOSIS_GROUP_NAME] [VARCHAR](50);")
        sql.Append("ALTER TABLE [GARRIBEX_DB].[DBO].[TBL_BUSINESS] ADD [CONSTRUCTION_FORM] [VARCHAR](50),[INVESTIGATION_GROUP_NAME] [VARCHAR](50);")
        sql.Append("ALTER TABLE [GARRIBEX_DB].[DBO].[TBL_ESTIMATE] ADD [ESTIMATOR_GROUP_NAME] [VARCHAR](50);")
        sql.Append("ALTER TABLE [GARRIBEX_DB].[DBO].[TBL_SUBCONTRACTOR] ADD [ORDER_MONEY] [INT];")
        sql.Append("ALTER TABLE [GARRIBEX_DB].[DBO].[TBL_MST_ATTRIBUTE] ADD [ATTRIBUTE_KEY] [INT];")
        sql.Append("ALTER TABLE [GARRIBEX_DB].[DBO].[TBL_INTRODUCER] ALTER COLUMN [JOB_MAIL] [VARCHAR](101);")
        sql.Append("ALTER TABLE [GARRIBEX_DB].[DBO].[TBL_MST_COMPANY] ALTER COLUMN [MAIL] [VARCHAR](101);")
        sql.Append("ALTER TABLE [GARRIBEX_DB].[DBO].[TBL_MST_SUBCONTRACTOR] ALTER COLUMN [MAIL] [VARCHAR](101);")
        sql.Append(" CREATE TABLE [dbo].[TBL_ANALYSIS_CONDITION]( ")
        sql.Append(" [CONDITION_TYPE] [varchar](10) NOT NULL, ")
        sql.Append(" [CONDITION_ID] [int] NOT NULL, ")
        sql.Append(" [CONDITION_VALUE] [varchar](50) NULL, ")
        sql.Append(" [ISENABLE] [int] NOT NULL, ")
        sql.Append(" CONSTRAINT [PK_TBL_ANALYSIS_CONDITION] PRIMARY KEY CLUSTERED ")
        sql.Append(" ( ")
        sql.Append(" [CONDITION_TYPE] , ")
        sql.Append(" [CONDITION_ID] ")
        sql.Append(" ) ")
        sql.Append(" ) ON [PRIMARY]; ")
        sql.Append(" CREATE TABLE [dbo].[TBL_ANALYSIS_CPO]( ")
        ' IDENTITY(1,1) numbers CPO_ID from 1 in steps of 1, so inserts leave that column out.
        sql.Append(" [CPO_ID] [int] IDENTITY(1,1) NOT NULL, ")
        sql.Append(" [CPO_YEAR] [int] NOT NULL, ")
        sql.Append(" [MEMO] [varchar](200) NOT NULL, ")
        sql.Append(" [NEW_MONEY] [decimal](18, 0) NOT NULL, ")
        sql.Append(" [OB_MONEY] [decimal](18, 0) NOT NULL, ")
        sql.Append(" [TOTAL_MONEY] [decimal](18, 0) NOT NULL, ")
        sql.Append(" CONSTRAINT [PK_TBL_ANALYSIS_CPO] PRIMARY KEY CLUSTERED  ")
        sql.Append(" ( ")
        sql.Append(" [CPO_ID] ")
        sql.Append(" ) ")
        sql.Append(" ) ON [PRIMARY]; ")

        sql.Append("CREATE TABLE [dbo].[TBL_LINK_EXE](")
        sql.Append("[PROC_FLG] [int] NULL,")
        sql.Append("[PROC_DATE] [datetime] NULL")
        sql.Append(") ON [PRIMARY];")

        Return sql.ToString
    End Function

    ''' <summary>
    ''' Adds only the COMMON_ID column to TBL_HOUSE.
    ''' </summary>
    Private Function GetExecSqlTableFor3_3_0000() As String
        Dim sql As New StringBuilder()
        sql.Append("USE [garribex_db]" & vbCrLf)
        sql.Append("ALTER TABLE [GARRIBEX_DB].[DBO].[TBL_HOUSE] ADD [COMMON_ID] [VARCHAR](100);")
        Return sql.ToString
    End Function

    ''' <summary>
    ''' The key is USER_ID, SEARCH_NO and SEARCH_SUB_NO together, so one user can have many rows per
    ''' search number. NOT_FLG defaults to 0 when an insert omits it. Install can call this from two
    ''' places.
    ''' </summary>
    Private Function GetExecSqlTableFor3_4_0000() As String
        Dim sql As New StringBuilder()
        sql.Append("USE [garribex_db]" & vbCrLf)
        sql.Append(" CREATE TABLE [dbo].[TBL_NEW_SEARCH_CONDITION]( ")
        sql.Append(" [USER_ID] [varchar](50) COLLATE Japanese_CI_AS NOT NULL, ")
        sql.Append(" [SEARCH_NO] [int] NOT NULL, ")
        sql.Append(" [SEARCH_SUB_NO] [int] NOT NULL, ")
        sql.Append(" [CONDITION_EN] [varchar](1000) COLLATE Japanese_CI_AS NULL, ")
        sql.Append(" [CONDITION_JP] [varchar](1000) COLLATE Japanese_CI_AS NULL, ")
        sql.Append(" [SEARCH_DATE_TIME] [datetime] NULL, ")
        sql.Append(" [NOT_FLG] [int] NOT NULL CONSTRAINT [DF_TBL_NEW_SEARCH_CONDITION_NOT_FLG]  DEFAULT ((0)), ")
        sql.Append(" CONSTRAINT [PK_TBL_NEW_SEARCH_CONDITION] PRIMARY KEY CLUSTERED ")
        sql.Append(" ( ")
        sql.Append(" [USER_ID] ASC, ")
        sql.Append(" [SEARCH_NO] ASC, ")
        sql.Append(" [SEARCH_SUB_NO] ASC ")
        sql.Append(" )WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY] ")
        sql.Append(" ) ON [PRIMARY] ")
        Return sql.ToString
    End Function

    ''' <summary>
    ''' Creates three tables and seeds two of them in the same batch. The INSERTs can appear after
    ''' the CREATEs because their table names are resolved when each statement runs.
    ''' </summary>
    Private Function GetExecSqlTableFor3_5_0000() As String
        Dim sql As New StringBuilder()
        sql.Append("USE [garribex_db]" & vbCrLf)
        sql.Append(" CREATE TABLE [dbo].[TBL_PROVISIONAL_DATA]( ")
        sql.Append(" [ID] [int] IDENTITY(1,1) NOT NULL, ")
        sql.Append(" [DISP_NO] [int] NULL, ")
        sql.Append(" [NAME] [varchar](80) COLLATE Japanese_CI_AS NULL, ")
        sql.Append(" [NAME_KANA] [varchar](80) COLLATE Japanese_CI_AS NULL, ")
        sql.Append(" [ZIP_CODE] [varchar](10) COLLATE Japanese_CI_AS NULL, ")
        sql.Append(" [ADDRESS1] [varchar](600) COLLATE Japanese_CI_AS NULL, ")
        sql.Append(" [ADDRESS2] [varchar](300) COLLATE Japanese_CI_AS NULL, ")
        sql.Append(" [PHONE] [varchar](20) COLLATE Japanese_CI_AS NULL, ")
        sql.Append(" [RECEPTIONIST_DATE] [datetime] NULL, ")
        sql.Append(" [RECEPTIONIST_NAME] [varchar](50) COLLATE Japanese_CI_AS NULL, ")
        sql.Append(" [JNK_SEQ] [int] NULL, ")
        sql.Append(" [JNK_NAME] [varchar](50) COLLATE Japanese_CI_AS NULL, ")
        sql.Append(" [KJT_SEQ] [int] NULL, ")
        sql.Append(" [KJT_NAME] [varchar](50) COLLATE Japanese_CI_AS NULL, ")
        sql.Append(" [CONSTRUCTION_NAME] [varchar](100) COLLATE Japanese_CI_AS NULL, ")
        sql.Append(" [LAST_ORDER_MONEY] [int] NULL, ")
        sql.Append(" [COST] [int] NULL, ")
        sql.Append(" [DELIVERY_DATE] [datetime] NULL, ")
        sql.Append(" [BUI_SEQ] [int] NULL, ")
        sql.Append(" [BUI_NAME] [varchar](50) COLLATE Japanese_CI_AS NULL, ")
        sql.Append(" CONSTRAINT [PK_TBL_PROVISIONAL_DATA] PRIMARY KEY CLUSTERED( ")
        sql.Append(" [ID] ASC ")
        sql.Append(" )WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY] ")
        sql.Append(" ) ON [PRIMARY]; ")

        sql.Append(" CREATE TABLE [dbo].[TBL_LAYER_SAMPLE_CUSTOMER_NAME]( ")
        sql.Append(" [id] [int] NOT NULL, ")
        sql.Append(" [customer_name] [varchar](100) NOT NULL ")
        sql.Append(" ) ON [PRIMARY]; ")

        sql.Append(" CREATE TABLE [dbo].[TBL_LAYER_SAMPLE_CONDITION]( ")
        sql.Append(" [id] [int] NOT NULL, ")
        sql.Append(" [R_YEAR] [int] NOT NULL, ")
        sql.Append(" [R_MONTH] [int] NOT NULL, ")
        sql.Append(" [F_54] [int] NOT NULL, ")
        sql.Append(" [F_3] [int] NOT NULL, ")
        sql.Append(" [F_2] [int] NOT NULL, ")
        sql.Append(" [F_1] [int] NOT NULL, ")
        sql.Append(" [M] [int] NOT NULL, ")
        sql.Append(" CONSTRAINT [PK_TBL_LAYER_SAMPLE_CONDITION] PRIMARY KEY CLUSTERED( ")
        sql.Append(" [id] ASC ")
        sql.Append(" )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] ")
        sql.Append(" ) ON [PRIMARY]; ")

        ' Seeds one condition row with id 1 and ten name rows with ids 1 to 10.
        ' TBL_LAYER_SAMPLE_CUSTOMER_NAME has no key, so running this again would add duplicate
        ' names.
        sql.Append("INSERT INTO [garribex_db].[dbo].[TBL_LAYER_SAMPLE_CONDITION] ([id],[R_YEAR],[R_MONTH],[F_54],[F_3],[F_2],[F_1],[M]) VALUES (1,3,0,4,3,2,1,30);")
        sql.Append("INSERT INTO [garribex_db].[dbo].[TBL_LAYER_SAMPLE_CUSTOMER_NAME] ([id],[customer_name]) VALUES (1,'優良現役客');")
        sql.Append("INSERT INTO [garribex_db].[dbo].[TBL_LAYER_SAMPLE_CUSTOMER_NAME] ([id],[customer_name]) VALUES (2,'こつこつ現役客');")
        sql.Append("INSERT INTO [garribex_db].[dbo].[TBL_LAYER_SAMPLE_CUSTOMER_NAME] ([id],[customer_name]) VALUES (3,'よちよち現役客');")
        sql.Append("INSERT INTO [garribex_db].[dbo].[TBL_LAYER_SAMPLE_CUSTOMER_NAME] ([id],[customer_name]) VALUES (4,'初回現役客');")
        sql.Append("INSERT INTO [garribex_db].[dbo].[TBL_LAYER_SAMPLE_CUSTOMER_NAME] ([id],[customer_name]) VALUES (5,'修理現役客');")
        sql.Append("INSERT INTO [garribex_db].[dbo].[TBL_LAYER_SAMPLE_CUSTOMER_NAME] ([id],[customer_name]) VALUES (6,'優良離脱客');")
        sql.Append("INSERT INTO [garribex_db].[dbo].[TBL_LAYER_SAMPLE_CUSTOMER_NAME] ([id],[customer_name]) VALUES (7,'こつこつ離脱客');")
        sql.Append("INSERT INTO [garribex_db].[dbo].[TBL_LAYER_SAMPLE_CUSTOMER_NAME] ([id],[customer_name]) VALUES (8,'よちよち離脱客');")
        sql.Append("INSERT INTO [garribex_db].[dbo].[TBL_LAYER_SAMPLE_CUSTOMER_NAME] ([id],[customer_name]) VALUES (9,'初回離脱客');")
        sql.Append("INSERT INTO [garribex_db].[dbo].[TBL_LAYER_SAMPLE_CUSTOMER_NAME] ([id],[customer_name]) VALUES (10,'修理離脱客');")

        Return sql.ToString

    End Function

    ''' <summary>
    ''' Must run after GetExecSqlTableFor3_2_0000 has added RETIREMENT_FLG and ATTRIBUTE_KEY. It
    ''' then sets every person to 0 and every existing attribute to key 1.
    ''' </summary>
    Private Function GetExecSql_dataFor3_2_0000() As String
        Dim sql As New StringBuilder()
        sql.Append("USE [garribex_db]" & vbCrLf)
        sql.Append("UPDATE TBL_MST_PERSON ")
        sql.Append("SET RETIREMENT_FLG = 0;")
        sql.Append("UPDATE TBL_MST_ATTRIBUTE ")
        sql.Append("SET ATTRIBUTE_KEY = 1;")
        ' The inserts come after the blanket UPDATE, so the new rows keep keys 2 and 3 instead of
        ' being reset to 1.
        sql.Append("INSERT INTO TBL_MST_ATTRIBUTE (ATTRIBUTE_KEY, ATTRIBUTE_NAME) VALUES (2, N'判定基準１');")
        sql.Append("INSERT INTO TBL_MST_ATTRIBUTE (ATTRIBUTE_KEY, ATTRIBUTE_NAME) VALUES (3, N'判定基準２');")
        Return sql.ToString
    End Function

    ''' <summary>
    ''' Scales the enabled type-M conditions in TBL_ANALYSIS_CONDITION, which the 3.2 step created.
    ''' </summary>
    Private Function GetExecSql_dataFor3_3_0000() As String
        Dim sql As New StringBuilder()
        sql.Append("USE [garribex_db]" & vbCrLf)
        sql.Append(" UPDATE [garribex_db].[dbo].[TBL_ANALYSIS_CONDITION] ")
        ' The varchar value is cast to BIGINT, multiplied, and stored back as text: '50' becomes
        ' '500000'. A value that cannot be cast makes the statement fail and aborts Install.
        sql.Append(" SET [CONDITION_VALUE] = CAST([CONDITION_VALUE] AS BIGINT) * 10000 ")
        sql.Append(" WHERE ([CONDITION_TYPE] = 'M') AND ([ISENABLE] = 1)")
        Return sql.ToString
    End Function

    ''' <summary>
    ''' Returns SQL text and does not run it. The ORD updates are fixed text. The maker-name INSERTs
    ''' are added only for names that are absent, based on reads made now, and ExecuteSql2 applies
    ''' them later.
    ''' </summary>
    Private Function GetExecSql_data() As String
        'Ver3.1.0000更新データ
        '2011/05/30更新データ追加
        Dim Sql As String
        Dim sql_table As New StringBuilder()
        sql_table.Append("USE [garribex_db]" & vbCrLf)
        sql_table.Append("UPDATE TBL_MST_CUSTOMER_RANK ")
        ' Joins each table to itself on RANK_CD so that each row's ORD takes its own RANK_CD
        ' value; a row with RANK_CD 3 gets ORD 3.
        sql_table.Append("SET TBL_MST_CUSTOMER_RANK.ORD=A.RANK_CD ")
        sql_table.Append("FROM TBL_MST_CUSTOMER_RANK A ")
        sql_table.Append("WHERE RANK_CD=A.RANK_CD;")

        sql_table.Append("UPDATE TBL_MST_RANK ")
        sql_table.Append("SET TBL_MST_RANK.ORD=A.RANK_CD ")
        sql_table.Append("FROM TBL_MST_RANK A ")
        sql_table.Append("WHERE RANK_CD=A.RANK_CD;")

        '2011/05/30更新データ追加
        sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
        ' Reading from TBL_NAME with three-part names works while the connection sits on master.
        sqlConnection1.Open()
        Dim transaction As SqlClient.SqlTransaction = sqlConnection1.BeginTransaction()
        Sql = ""
        ' MAX(SEQ) over the MKA rows is used as the base for new sequence numbers.
        Sql = "select max(SEQ) as MAX_SEQ from [garribex_db].[dbo].[TBL_NAME] where [NAME_DIV]='MKA';"
        Dim Adapter As New SqlClient.SqlDataAdapter(Sql, sqlConnection1)
        Adapter.SelectCommand.Transaction = transaction
        Dim dsMaxSeq As New DataSet()
        Dim cMaxSeq As Integer
        Adapter.Fill(dsMaxSeq)
        ' Expects at least one MKA row. With none, MAX returns DBNull, which cannot be stored in
        ' the Integer.
        cMaxSeq = dsMaxSeq.Tables(0).Rows(0).Item("MAX_SEQ")

        Sql = "select count(*) as CNT from [garribex_db].[dbo].[TBL_NAME] where [NAME_DIV]='MKA' and [NAME]='ＤＡＩＫＥＮ';"
        Dim Adapter2 As New SqlClient.SqlDataAdapter(Sql, sqlConnection1)
        Adapter2.SelectCommand.Transaction = transaction
        Dim ds As New DataSet()
        Dim c As Integer
        Adapter2.Fill(ds)
        c = ds.Tables(0).Rows(0).Item("CNT")
        ' Each missing name takes the next number after the running maximum. With max SEQ 12 and
        ' both names missing, they get 13 and 14; if only the second is missing, it gets 13.
        If c = 0 Then
            cMaxSeq = cMaxSeq + 1
            sql_table.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA'," & cMaxSeq & ",'メーカー','ＤＡＩＫＥＮ');")
        End If
        Sql = "select count(*) as CNT from [garribex_db].[dbo].[TBL_NAME] where [NAME_DIV]='MKA' and [NAME]='ＹＫＫ　ＡＰ';"
        Dim Adapter3 As New SqlClient.SqlDataAdapter(Sql, sqlConnection1)
        Adapter3.SelectCommand.Transaction = transaction
        Dim ds3 As New DataSet()
        Dim c3 As Integer
        Adapter3.Fill(ds3)
        c3 = ds3.Tables(0).Rows(0).Item("CNT")
        If c3 = 0 Then
            cMaxSeq = cMaxSeq + 1
            sql_table.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA'," & cMaxSeq & ",'メーカー','ＹＫＫ　ＡＰ');")
        End If

        ' Only selects ran on this connection, so closing it without a commit loses nothing.
        sqlConnection1.Close()
        Return sql_table.ToString
    End Function

    ''' <summary>
    ''' Produces SQL that writes Ver3.1.0000 into TBL_VERSION, choosing UPDATE or INSERT from a row
    ''' count taken now. The count query fails if TBL_VERSION does not exist yet, so Install calls
    ''' this only after the script that creates it.
    ''' </summary>
    Private Function GetExecSql_version() As String
        '3.1.0000以前の場合
        'version:3.1.0000 に書き換える

        Dim Sql As String
        Dim tmp_VERSION = "Ver3.1.0000"

        '3.1.0000 と５パターンとSQLがあるのでUPDATEではうまくいかない場合がある
        '確実なものとプレーンなSQLとする（VER1などVERSION表ない場合もあるので・・）
        '構文チェック的な意味もあるかも・・そう考えるのがいいかも。。

        Dim sql_table As New StringBuilder()
        sql_table.Append("USE [garribex_db]" & vbCrLf)
        Sql = ""

        Sql = "select count(*) as CNT from [garribex_db].[dbo].[TBL_VERSION];"
        sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
        sqlConnection1.Open()
        Dim Adapter As New SqlClient.SqlDataAdapter(Sql, sqlConnection1)
        Adapter.SelectCommand.Transaction = sqlConnection1.BeginTransaction()
        Dim ds As New DataSet()
        Dim c As Integer
        Adapter.Fill(ds)
        c = ds.Tables(0).Rows(0).Item("CNT")
        ' The UPDATE has no WHERE clause, so every row takes the version. Three rows all become
        ' Ver3.1.0000, and an empty table gets one inserted row.
        If c <> 0 Then
            sql_table.Append("UPDATE [garribex_db].[dbo].[TBL_VERSION] SET [VERSION]='" & tmp_VERSION & "';")
        Else
            sql_table.Append("INSERT INTO [garribex_db].[dbo].[TBL_VERSION] ([VERSION]) VALUES ('" & tmp_VERSION & "');")
        End If
        sqlConnection1.Close()

        Return sql_table.ToString
    End Function
    ''' <summary>
    ''' Same UPDATE-or-INSERT pattern as GetExecSql_version, writing Ver3.2.0000. Install calls it
    ''' after the 3.2 scripts because it is evaluated at the moment it is passed to ExecuteSql2.
    ''' </summary>
    Private Function GetExecSqlUpdVerFor3_2_0000() As String
        '3.2.0000更新の場合
        'version:3.2.0000 に書き換える

        Dim Sql As String
        Dim tmp_VERSION = "Ver3.2.0000"

        '3.2.0000 と５パターンとSQLがあるのでUPDATEではうまくいかない場合がある
        '確実なものとプレーンなSQLとする（VER1などVERSION表ない場合もあるので・・）
        '構文チェック的な意味もあるかも・・そう考えるのがいいかも。。

        Dim sql_table As New StringBuilder()
        sql_table.Append("USE [garribex_db]" & vbCrLf)
        Sql = ""

        Sql = "select count(*) as CNT from [garribex_db].[dbo].[TBL_VERSION];"
        sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
        sqlConnection1.Open()
        Dim Adapter As New SqlClient.SqlDataAdapter(Sql, sqlConnection1)
        Adapter.SelectCommand.Transaction = sqlConnection1.BeginTransaction()
        Dim ds As New DataSet()
        Dim c As Integer
        Adapter.Fill(ds)
        c = ds.Tables(0).Rows(0).Item("CNT")
        If c <> 0 Then
            sql_table.Append("UPDATE [garribex_db].[dbo].[TBL_VERSION] SET [VERSION]='" & tmp_VERSION & "';")
        Else
            sql_table.Append("INSERT INTO [garribex_db].[dbo].[TBL_VERSION] ([VERSION]) VALUES ('" & tmp_VERSION & "');")
        End If
        sqlConnection1.Close()

        Return sql_table.ToString
    End Function
    ''' <summary>
    ''' Writes Ver3.3.0000 the same way, which VerCheckFor3_3_0101 then matches in the same run.
    ''' </summary>
    Private Function GetExecSqlUpdVerFor3_3_0000() As String
        '3.3.0000更新の場合
        'version:3.3.0000 に書き換える

        Dim Sql As String
        Dim tmp_VERSION = "Ver3.3.0000"

        '3.3.0000 と５パターンとSQLがあるのでUPDATEではうまくいかない場合がある
        '確実なものとプレーンなSQLとする（VER1などVERSION表ない場合もあるので・・）
        '構文チェック的な意味もあるかも・・そう考えるのがいいかも。。

        Dim sql_table As New StringBuilder()
        sql_table.Append("USE [garribex_db]" & vbCrLf)
        Sql = ""

        Sql = "select count(*) as CNT from [garribex_db].[dbo].[TBL_VERSION];"
        sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
        sqlConnection1.Open()
        Dim Adapter As New SqlClient.SqlDataAdapter(Sql, sqlConnection1)
        Adapter.SelectCommand.Transaction = sqlConnection1.BeginTransaction()
        Dim ds As New DataSet()
        Dim c As Integer
        Adapter.Fill(ds)
        c = ds.Tables(0).Rows(0).Item("CNT")
        If c <> 0 Then
            sql_table.Append("UPDATE [garribex_db].[dbo].[TBL_VERSION] SET [VERSION]='" & tmp_VERSION & "';")
        Else
            sql_table.Append("INSERT INTO [garribex_db].[dbo].[TBL_VERSION] ([VERSION]) VALUES ('" & tmp_VERSION & "');")
        End If
        sqlConnection1.Close()

        Return sql_table.ToString
    End Function
    ''' <summary>
    ''' Writes Ver3.3.0101 the same way, which VerCheckFor3_4_0000 then matches.
    ''' </summary>
    Private Function GetExecSqlUpdVerFor3_3_0101() As String
        '3.3.0101更新の場合
        'version:3.3.0101 に書き換える

        Dim Sql As String
        Dim tmp_VERSION = "Ver3.3.0101"

        '3.3.0101 と５パターンとSQLがあるのでUPDATEではうまくいかない場合がある
        '確実なものとプレーンなSQLとする（VER1などVERSION表ない場合もあるので・・）
        '構文チェック的な意味もあるかも・・そう考えるのがいいかも。。

        Dim sql_table As New StringBuilder()
        sql_table.Append("USE [garribex_db]" & vbCrLf)
        Sql = ""

        Sql = "select count(*) as CNT from [garribex_db].[dbo].[TBL_VERSION];"
        sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
        sqlConnection1.Open()
        Dim Adapter As New SqlClient.SqlDataAdapter(Sql, sqlConnection1)
        Adapter.SelectCommand.Transaction = sqlConnection1.BeginTransaction()
        Dim ds As New DataSet()
        Dim c As Integer
        Adapter.Fill(ds)
        c = ds.Tables(0).Rows(0).Item("CNT")
        If c <> 0 Then
            sql_table.Append("UPDATE [garribex_db].[dbo].[TBL_VERSION] SET [VERSION]='" & tmp_VERSION & "';")
        Else
            sql_table.Append("INSERT INTO [garribex_db].[dbo].[TBL_VERSION] ([VERSION]) VALUES ('" & tmp_VERSION & "');")
        End If
        sqlConnection1.Close()

        Return sql_table.ToString
    End Function
    ''' <summary>
    ''' Writes Ver3.4.0000 the same way, which VerCheckFor3_5_0000 accepts.
    ''' </summary>
    Private Function GetExecSqlUpdVerFor3_4_0000() As String
        '3.4.0000更新の場合
        'version:3.4.0000 に書き換える

        Dim Sql As String
        Dim tmp_VERSION = "Ver3.4.0000"

        '3.4.0000 と５パターンとSQLがあるのでUPDATEではうまくいかない場合がある
        '確実なものとプレーンなSQLとする（VER1などVERSION表ない場合もあるので・・）
        '構文チェック的な意味もあるかも・・そう考えるのがいいかも。。

        Dim sql_table As New StringBuilder()
        sql_table.Append("USE [garribex_db]" & vbCrLf)
        Sql = ""

        Sql = "select count(*) as CNT from [garribex_db].[dbo].[TBL_VERSION];"
        sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
        sqlConnection1.Open()
        Dim Adapter As New SqlClient.SqlDataAdapter(Sql, sqlConnection1)
        Adapter.SelectCommand.Transaction = sqlConnection1.BeginTransaction()
        Dim ds As New DataSet()
        Dim c As Integer
        Adapter.Fill(ds)
        c = ds.Tables(0).Rows(0).Item("CNT")
        If c <> 0 Then
            sql_table.Append("UPDATE [garribex_db].[dbo].[TBL_VERSION] SET [VERSION]='" & tmp_VERSION & "';")
        Else
            sql_table.Append("INSERT INTO [garribex_db].[dbo].[TBL_VERSION] ([VERSION]) VALUES ('" & tmp_VERSION & "');")
        End If
        sqlConnection1.Close()

        Return sql_table.ToString
    End Function
    ''' <summary>
    ''' Writes Ver3.5.0000, the end of the chain; no check in Install matches it.
    ''' </summary>
    Private Function GetExecSqlUpdVerFor3_5_0000() As String
        '3.5.0000更新の場合
        'version:3.5.0000 に書き換える

        Dim Sql As String
        Dim tmp_VERSION = "Ver3.5.0000"

        '3.5.0000 と５パターンとSQLがあるのでUPDATEではうまくいかない場合がある
        '確実なものとプレーンなSQLとする（VER1などVERSION表ない場合もあるので・・）
        '構文チェック的な意味もあるかも・・そう考えるのがいいかも。。

        Dim sql_table As New StringBuilder()
        sql_table.Append("USE [garribex_db]" & vbCrLf)
        Sql = ""

        Sql = "select count(*) as CNT from [garribex_db].[dbo].[TBL_VERSION];"
        sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
        sqlConnection1.Open()
        Dim Adapter As New SqlClient.SqlDataAdapter(Sql, sqlConnection1)
        Adapter.SelectCommand.Transaction = sqlConnection1.BeginTransaction()
        Dim ds As New DataSet()
        Dim c As Integer
        Adapter.Fill(ds)
        c = ds.Tables(0).Rows(0).Item("CNT")
        If c <> 0 Then
            sql_table.Append("UPDATE [garribex_db].[dbo].[TBL_VERSION] SET [VERSION]='" & tmp_VERSION & "';")
        Else
            sql_table.Append("INSERT INTO [garribex_db].[dbo].[TBL_VERSION] ([VERSION]) VALUES ('" & tmp_VERSION & "');")
        End If
        sqlConnection1.Close()

        Return sql_table.ToString
    End Function

    ''' <summary>
    ''' Writes Ver3.1.0100, which VerCheckFor3_2_0000 matches so the 3.2 block runs in the same
    ''' install.
    ''' </summary>
    Private Function GetExecSqlUpdVerFor3_1_0100() As String
        '3.1.0100更新の場合
        'version:3.1.0100 に書き換える

        Dim Sql As String
        Dim tmp_VERSION = "Ver3.1.0100"

        '3.1.0000 と５パターンとSQLがあるのでUPDATEではうまくいかない場合がある
        '確実なものとプレーンなSQLとする（VER1などVERSION表ない場合もあるので・・）
        '構文チェック的な意味もあるかも・・そう考えるのがいいかも。。

        Dim sql_table As New StringBuilder()
        sql_table.Append("USE [garribex_db]" & vbCrLf)
        Sql = ""

        Sql = "select count(*) as CNT from [garribex_db].[dbo].[TBL_VERSION];"
        sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
        sqlConnection1.Open()
        Dim Adapter As New SqlClient.SqlDataAdapter(Sql, sqlConnection1)
        Adapter.SelectCommand.Transaction = sqlConnection1.BeginTransaction()
        Dim ds As New DataSet()
        Dim c As Integer
        Adapter.Fill(ds)
        c = ds.Tables(0).Rows(0).Item("CNT")
        If c <> 0 Then
            sql_table.Append("UPDATE [garribex_db].[dbo].[TBL_VERSION] SET [VERSION]='" & tmp_VERSION & "';")
        Else
            sql_table.Append("INSERT INTO [garribex_db].[dbo].[TBL_VERSION] ([VERSION]) VALUES ('" & tmp_VERSION & "');")
        End If
        sqlConnection1.Close()

        Return sql_table.ToString
    End Function

    ''' <summary>
    ''' SQL実行処理
    ''' 
    ''' </summary>
    ''' <param name="DatabaseName">実行するデータベース</param>
    ''' <param name="Sql">実行するSQL</param>
    ''' <remarks></remarks>
    Private Sub ExecuteSql2(ByVal DatabaseName As String, ByVal Sql As String)
        ' The command is created before the connection string is set. This works because the
        ' command holds the shared connection object, and ConnectionString may be changed only
        ' while the connection is closed, which every helper ensures on exit.
        Dim command = New SqlClient.SqlCommand(Sql, sqlConnection1)
        sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
        command.Connection.Open()
        Try
            ' Switches to the named database before the batch runs. The script's own USE line
            ' points to the same place.
            command.Connection.ChangeDatabase(DatabaseName)
            command.ExecuteNonQuery()
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed whether the batch succeeds or throws, so the next helper
            ' can assign ConnectionString again.
            command.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Every exception is swallowed, so this cleanup never makes the uninstall fail. It works only
    ''' from Context parameters and does not read savedState.
    ''' </summary>
    Public Overrides Sub Uninstall(ByVal savedState As IDictionary)
        Try
            '個別アンインストールの場合
            Dim UpProCode As String = Context.Parameters("pUpgradingProductcode")
            Dim pVersion As String = Context.Parameters("pVersion")

            ' For these three version values, uninstall stops here and leaves files, directories
            ' and the database as they are.
            If pVersion = "3.3.0000" Or pVersion = "3.3.0101" Or pVersion = "3.4.0000" Then
                Exit Sub
            End If

            ' In VB, a Nothing string compares equal to "", so a missing parameter also counts as
            ' a standalone uninstall.
            If UpProCode = "" Then
                Dim installDir As String
                installDir = Me.Context.Parameters("installDir")
                If IO.Directory.Exists(installDir) Then
                    Dim GetFilesDatas() As String
                    GetFilesDatas = IO.Directory.GetFiles(installDir)
                    Dim i As Integer
                    For i = 0 To GetFilesDatas.Length - 1
                        ' IndexOf searches the full path, so a name matches anywhere in the path
                        ' string, not only at the end.
                        If GetFilesDatas(i).IndexOf("顧客と物件情報.csv") > -1 Or _
                        GetFilesDatas(i).IndexOf("紹介者情報.csv") > -1 Or _
                        GetFilesDatas(i).IndexOf("tcmsdata") > -1 Or _
                        GetFilesDatas(i).IndexOf("conf.ini") > -1 Or _
                        GetFilesDatas(i).IndexOf("err.log") > -1 Or _
                        GetFilesDatas(i).IndexOf("GARRIBEX_Server.InstallState") > -1 Or _
                        GetFilesDatas(i).IndexOf("GARRIBEX_ServerUpGrade_New.InstallState") > -1 Or _
                        GetFilesDatas(i).IndexOf("_LINK.txt") > -1 Or _
                        GetFilesDatas(i).IndexOf("send_data.htm") > -1 Or _
                        GetFilesDatas(i).IndexOf("Uninstall.vbs") > -1 Then
                            ' Setting only Archive replaces every other attribute and clears
                            ' ReadOnly and Hidden, including the Hidden flag set on Uninstall.vbs,
                            ' so File.Delete can succeed.
                            IO.File.SetAttributes(GetFilesDatas(i), IO.FileAttributes.Archive)
                            IO.File.Delete(GetFilesDatas(i))
                        End If
                    Next
                    Dim GetDirectoriesDatas() As String
                    GetDirectoriesDatas = IO.Directory.GetDirectories(installDir)
                    Dim j As Integer
                    For j = 0 To GetDirectoriesDatas.Length - 1
                        ' Only a directory whose path contains SybeRio is removed, and only after
                        ' RemoveReadonlyAttribute reports success for its whole tree.
                        If GetDirectoriesDatas(j).IndexOf("SybeRio") > -1 Then
                            If RemoveReadonlyAttribute(New IO.DirectoryInfo(GetDirectoriesDatas(j))) Then
                                IO.Directory.Delete(GetDirectoriesDatas(j), True)
                                ' Stops after the first such directory is deleted. One whose
                                ' attribute reset fails is skipped, and the search goes on.
                                Exit For
                            End If
                        End If
                    Next
                    'DB"garribex_db"とERP"TBL_TANTO_USER"にアクセスして
                    'データ削除
                    'ユーザー"garribex"削除
                    DeleteDBAndLogin()
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' This connection is shared by all helpers that use the connection string field. Each helper
    ''' opens and closes it, so these calls must not overlap.
    ''' </summary>
    Private sqlConnection1 As SqlClient.SqlConnection

    ''' <summary>
    ''' Used only by ExecuteSql with Windows authentication, kept apart from the application login's
    ''' connection.
    ''' </summary>
    Private masterConnection As SqlClient.SqlConnection

    ''' <summary>
    ''' Any failure is swallowed, so uninstall goes on. The result of ServiceReboot is ignored, and
    ''' the scripts are still attempted if the service is not running.
    ''' </summary>
    Private Sub DeleteDBAndLogin()
        Try
            '過去暗号化していたので。。きれいに消しておく
            ServiceReboot()
            ' These use Windows authentication on master rather than the garribex login. sql5 must run
            ' before sql4, and a failure in sql5 means sql4 never runs.
            ExecuteSql("master", GetSql("sql5.txt"))
            '必ずマスター削除
            ExecuteSql("master", GetSql("sql4.txt"))
        Catch ex As Exception
            '何かあってもログに残さないことにした
        End Try
    End Sub

    ' 読み取り専用属性を解除し削除可能にするメソッド
    Private Function RemoveReadonlyAttribute(ByVal dirInfo As System.IO.DirectoryInfo) As Boolean
        ' Clears ReadOnly on the directory, its files and all subdirectories, depth first. Setting
        ' Normal also drops any other attributes. Returns False on the first exception or failed
        ' subdirectory; otherwise returns True.
        Try
            '対象ディレクトリの属性をチェックする
            If (dirInfo.Attributes And System.IO.FileAttributes.ReadOnly) > 0 Then
                '読み取り専用の場合、読み取り専用属性を外す
                dirInfo.Attributes = System.IO.FileAttributes.Normal
            End If
            'ファイルの属性もチェックする
            Dim fileInfo As System.IO.FileInfo
            For Each fileInfo In dirInfo.GetFiles()
                If (fileInfo.Attributes And System.IO.FileAttributes.ReadOnly) > 0 Then
                    fileInfo.Attributes = System.IO.FileAttributes.Normal
                End If
            Next
            'サブディレクトリに対しても再帰的に解除する
            Dim subDirInfo As System.IO.DirectoryInfo
            For Each subDirInfo In dirInfo.GetDirectories()
                ' One failed subtree makes the whole call fail, and the caller then skips deleting
                ' that directory.
                If Not RemoveReadonlyAttribute(subDirInfo) Then
                    Return False
                End If
            Next
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' SQL実行処理
    ''' </summary>
    ''' <param name="DatabaseName">実行するデータベース</param>
    ''' <param name="Sql">実行するSQL</param>
    ''' <remarks></remarks>
    Private Sub ExecuteSql(ByVal DatabaseName As String, ByVal Sql As String)
        ' Same open, ChangeDatabase, execute and close sequence as ExecuteSql2, but on the master
        ' connection, and any exception goes straight to the caller.
        Dim command = New SqlClient.SqlCommand(Sql, masterConnection)
        ' Uses Windows authentication, not the garribex login.
        masterConnection.ConnectionString = Custom.MASTER_CONN_STRING
        command.Connection.Open()
        Try
            command.Connection.ChangeDatabase(DatabaseName)
            command.ExecuteNonQuery()
        Finally
            command.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' SQLScript取得処理
    ''' </summary>
    ''' <param name="Name">SQLScriptファイル名</param>
    ''' <returns>SQL文字列</returns>
    ''' <remarks>SQLScriptは「埋め込みリソース」に設定すること</remarks>
    Private Function GetSql(ByVal Name As String) As String
        ' Reads an embedded resource named as the assembly name, a dot, and the file name; in an
        ' assembly named Setup, sql4.txt resolves to Setup.sql4.txt. An unmatched name gives a
        ' Nothing stream, and the StreamReader constructor then throws.
        Try
            Dim assembly As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly() '自身のセンブリを取得
            Dim stream As IO.Stream = assembly.GetManifestResourceStream(assembly.GetName().Name + "." + Name)
            Using reader As New IO.StreamReader(stream)
                Return reader.ReadToEnd()
            End Using
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Finds the product code to remove, writes a VBScript that uninstalls it, sets the registry
    ''' flag the script waits for, and starts the script. If no related product is found, it returns
    ''' before writing anything. Exceptions are rethrown, so a failure here fails Commit.
    ''' </summary>
    Private Sub Custom_Committed(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs)
        Try
            '2012/03/05 個別アンインストール
            Dim sb As New StringBuilder(39)                                                                             ' {***-****-****-****-************} 文字列入れ物
            ' The upgrade code is passed to MSI as it stands; every product that shares it is a
            ' candidate.
            Dim code As String = "{BAE45893-B1F4-442C-B346-2A78AE6FD3B0}"
            Dim ret As Integer = MsiEnumRelatedProducts(code, 0, 0, sb)
            If ret = 0 Then
                ' When the first related product is this specific code, the one at index 1 is used
                ' instead. If there is none, nothing else happens.
                If sb.ToString = "{9A929CF8-592E-4149-98A6-D7275ECF5123}" Then
                    ret = MsiEnumRelatedProducts(code, 0, 1, sb)                                                        ' 成りすましプロダクトIDの取得
                    If ret <> 0 Then
                        Return
                    End If
                End If
            Else
                Return
            End If
            'Powershellだとランタイム構築されているPCしか実行できない。
            Dim CommandText As String
            Dim filePath As String
            Dim installDir As String
            Dim fileName As String
            installDir = Me.Context.Parameters("installDir")
            fileName = "Uninstall.vbs"
            ' The script goes into the install folder under a fixed name. Uninstall later deletes
            ' this same name.
            filePath = Path.Combine(installDir, fileName)
            '一旦消しとく
            If System.IO.File.Exists(filePath) Then
                ' OpenWrite does not truncate, so deleting first keeps bytes from an older, longer
                ' script out of the new file.
                System.IO.File.Delete(filePath)
            End If
            Dim oFs As FileStream = System.IO.File.OpenWrite(filePath)
            ' Encoding.Unicode writes UTF-16 with a byte-order mark, which Windows Script Host
            ' reads as a Unicode script.
            Dim sw As New StreamWriter(oFs, System.Text.Encoding.Unicode)
            sw.BaseStream.Seek(0, SeekOrigin.End)
            sw.WriteLine("Option Explicit")
            ' With On Error Resume Next, a failed RegRead leaves the value empty and the loop
            ' simply waits another cycle instead of stopping.
            sw.WriteLine("On Error Resume Next")
            sw.WriteLine("dim IsOk ")
            sw.WriteLine("dim ws ")
            sw.WriteLine("set ws = CreateObject(""wscript.shell"")")
            sw.WriteLine("Do")
            sw.WriteLine("IsOk = False")
            ' Every pass sleeps 3 seconds before reading the flag, so the earliest exit is after
            ' about 3 seconds.
            sw.WriteLine("Wscript.Sleep 3000")
            sw.WriteLine("Dim Read_Data1")
            sw.WriteLine("Read_Data1 = ws.RegRead(""HKLM\SOFTWARE\OBBEREX\GARRIBEX\Upgrade"")")
            sw.WriteLine("If Read_Data1 = ""1"" Then")
            sw.WriteLine("IsOk = True")
            sw.WriteLine("End If")
            ' Once the flag reads "1", the script runs msiexec quietly with /X and the product
            ' code from sb, then writes "0" back so another copy of the script would wait again.
            sw.WriteLine("Loop Until IsOk = True ")
            'Uninstall
            sw.WriteLine("ws.run ""msiexec.exe /quiet /X" + sb.ToString + """") '実行するプログラムのパス指定
            'レジストリを更新
            sw.WriteLine("ws.RegWrite ""HKLM\SOFTWARE\OBBEREX\GARRIBEX\Upgrade"",""0""")
            sw.Flush()
            sw.Close()
            ' The writer and the stream are both closed before the attributes change and before
            ' the script is started, so the file is complete.
            oFs.Close()
            'テストの際に削除できない可能性を考慮し人やすく属性を非表示にしておく
            System.IO.File.SetAttributes(filePath, System.IO.FileAttributes.Hidden)

            ' Writing under HKLM needs administrative rights. The subkey under SOFTWARE must
            ' already exist: OpenSubKey returns Nothing for a missing key, and the following
            ' CreateSubKey call then throws.
            Dim regkey As RegistryKey = Microsoft.Win32.Registry.LocalMachine
            Dim sarSW As RegistryKey = regkey.OpenSubKey("SOFTWARE", True)
            Dim sarOBBEREX As RegistryKey = sarSW.OpenSubKey("OBBEREX", True)
            Dim sarGARRIBEX As RegistryKey = sarOBBEREX.CreateSubKey("GARRIBEX")
            ' The flag is set to "1" before the script starts, so the script's first check after
            ' its sleep already passes.
            sarGARRIBEX.SetValue("Upgrade", "1")
            sarGARRIBEX.Close()
            sarOBBEREX.Close()
            sarSW.Close()
            Dim psi As New ProcessStartInfo(filePath)
            ' A .vbs path launched through ProcessStartInfo runs under its associated script host.
            ' The call does not wait, so Commit returns while the script is still running.
            Process.Start(psi)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

End Class
