' Installs a SQL Server database during setup by running SQL scripts embedded in the assembly.
' GetSql loads each script by name, and two helpers run it against a chosen database. ExecuteSql
' uses the fixed local SQLEXPRESS master connection, while ExecuteSql2 uses the connection string
' held in OBBEREX_CONN_STRING. AddDBTable drives the sequence: it runs the first script and sets
' the login password through master, calls ServiceReboot again, then runs the remaining scripts
' and the generated SQL through the second connection.
Imports System.Reflection
Imports System.ComponentModel
Imports System.Configuration.Install
Imports System.Data.SqlClient

<RunInstaller(True)> _
Partial Public Class Custom
    Inherits Installer
    Private components As System.ComponentModel.IContainer
    'SQL接続用
    Private masterConnection As SqlConnection = New SqlConnection
    ''' <summary>
    ''' Second shared connection, used only by ExecuteSql2. Both connections are fields reused
    ''' across calls, so calls must not overlap.
    ''' </summary>
    Private sqlConnection1 As SqlConnection = New SqlConnection
    Protected Const TIME_OUT As Integer = 5
    Protected Const MASTER_CONN_STRING As String = "Data Source=localhost\SQLEXPRESS;Initial Catalog=master;Integrated Security=True"
    Protected OBBEREX_CONN_STRING As String
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
#Region "Component Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub
#End Region
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' SQLファイルの読み込み
    ''' </summary>
    Private Function GetSql(ByVal Name As String) As String
        Try
            Dim currentAssembly As Assembly = Assembly.GetExecutingAssembly
            ' Resource names are the assembly name, a dot, then Name. For an assembly X and
            ' sql1.txt this is "X.sql1.txt". A missing resource gives a null stream, which the
            ' StreamReader constructor rejects with an exception.
            Using stream As IO.Stream = currentAssembly.GetManifestResourceStream(String.Format("{0}.{1}", currentAssembly.GetName.Name, Name))
                Using streamReader As New IO.StreamReader(stream)
                    Return streamReader.ReadToEnd
                End Using
            End Using
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' SQLの実行
    ''' </summary>
    Private Sub ExecuteSql(ByVal DatabaseName As String, ByVal Sql As String)
        Dim sqlCommand As New SqlCommand(Sql, masterConnection)
        ' The command already refers to this connection object, so setting its string here still
        ' takes effect before Open.
        masterConnection.ConnectionString = MASTER_CONN_STRING
        With sqlCommand
            .Connection.Open()
            Try
                ' Opening starts in the catalog from the connection string, so the target database
                ' is switched to before the command runs.
                .Connection.ChangeDatabase(DatabaseName)
                .ExecuteNonQuery()
            Finally
                .Connection.Close()
            End Try
        End With
    End Sub

    Private Sub ExecuteSql2(ByVal DatabaseName As String, ByVal Sql As String)
        Dim sqlCommand As New SqlCommand(Sql, sqlConnection1)
        sqlConnection1.ConnectionString = OBBEREX_CONN_STRING
        With sqlCommand
            .Connection.Open()
            Try
                .Connection.ChangeDatabase(DatabaseName)
                .ExecuteNonQuery()
            Finally
                .Connection.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' データベースの作成
    ''' </summary>
    Protected Sub AddDBTable(ByVal strDBName As String, ByVal password As String)
        Try
            ' ServiceReboot's result is checked both times: any value above zero aborts the
            ' install, while zero or below continues.
            Dim iState As Integer = ServiceReboot()
            If iState > 0 Then Throw New ApplicationException("SQLServerから応答がありません。")
            ExecuteSql("master", GetSql("sql1.txt"))
            ' Doubling single quotes keeps the password inside the N'...' literal. For example,
            ' ab'c becomes N'ab''c'.
            ExecuteSql("master", "ALTER LOGIN [garribex] WITH PASSWORD=N'" & Replace(password, "'", "''") & "'")
            iState = ServiceReboot()
            If iState > 0 Then Throw New ApplicationException("SQLServerから応答がありません。")
            ' The steps from here connect with OBBEREX_CONN_STRING, so it must be set before
            ' AddDBTable is called.
            ExecuteSql2("master", GetSql("sql2.txt"))
            ' These last two steps run inside strDBName, so that database must already exist by
            ' the time they run.
            ExecuteSql2(strDBName, GetSql("sql3.txt"))
            ExecuteSql2(strDBName, MakeMstSQL())
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
