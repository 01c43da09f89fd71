''' <summary>
''' Wraps one SqlConnection with one shared command and an optional transaction. Open must run
''' before any Exec method, and StartTransaction before RollBack or Commit, because mCommand and
''' mTrans stay Nothing until then.
''' </summary>
Public Class BaseQuery
    Private mConString As String
    Protected mConnection As SqlClient.SqlConnection
    Protected mTrans As SqlClient.SqlTransaction
    Protected mCommand As SqlClient.SqlCommand
    Protected mLogPath As String = ""

    Sub New(ByRef DbName As String, ByRef instanceName As String, ByRef passWord As String, Optional ByVal log_path As String = "")
        ' Targets a named instance on the local machine. The connection is created here but is not
        ' opened.
        mConString = "Data Source=localhost\" & _
                     instanceName & ";" & _
                     "Initial Catalog=" & DbName & ";" & _
                     "User ID=garribex;Password=" & passWord
        mConnection = New SqlClient.SqlConnection(mConString)
        mLogPath = log_path
    End Sub

    '数据库接続を開く
    Public Function Open() As Boolean
        mConnection.Open()

        ' This one command is reused by ExecSql, ExecSqlParam and ExecDdlSql, so they share its
        ' text, parameters and transaction.
        mCommand = mConnection.CreateCommand
        mCommand.Connection = mConnection

        Return True
    End Function

    '数据库接続を閉じる
    Public Sub Close()
        mConnection.Dispose()
        mConnection.Close()
    End Sub

    '將系統設定為不自動提交資料
    Public Sub StartTransaction()
        mTrans = mConnection.BeginTransaction
        ' Binding the transaction to the shared command makes later Exec calls run inside it. The
        ' Select methods attach mTrans to their own adapters instead.
        mCommand.Transaction = mTrans
    End Sub

    Public Sub RollBack()
        mTrans.Rollback()
    End Sub

    Public Sub Commit()
        mTrans.Commit()
    End Sub

    '参照用SQL実行
    Public Sub SelectSql(ByVal sql As String, ByRef ds As DataSet)
        Try
            Dim adapter As New SqlClient.SqlDataAdapter(sql, mConnection)
            ' If StartTransaction was never called, mTrans is Nothing and the query runs outside
            ' any transaction.
            adapter.SelectCommand.Transaction = mTrans
            adapter.Fill(ds)
        Catch ex As Exception
            '               sqlがプロセス間のデッドロックの被害者として選ばれました。トランザクションを再実行してください。
            ' // プロセス ID 67 とのロック競合が原因です。
            If (InStr(ex.Message,"デッドロックの被害者として選ばれました。")> 0)or _
               (InStr(ex.Message,"a deadlock victim as a result of being in a lock")> 0) Then
                MsgBox("You Got A Deadlock, Please Retransaction!")
            Else
                Throw ex
            End If
        End Try
    End Sub

    '更新系SQL実行
    Public Sub ExecSql(ByVal sql As String)
        Try
            mCommand.CommandText = sql
            mCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are logged only when a log path was given, writing the message, the SQL and
            ' the stack trace in that order before rethrowing.
            If mLogPath <> "" Then
                Dim writeLog As New Log
                writeLog.writeLog(mLogPath, ex.Message)
                writeLog.writeLog(mLogPath, sql)
                writeLog.writeLog(mLogPath, ex.StackTrace)
            End If
            Throw ex
        End Try

    End Sub

    'パラメータ付き参照用SQL実行
    Public Sub SelectSqlParam(ByVal sql As String, ByRef ds As DataSet, ByVal ParamArray params() As SqlClient.SqlParameter)
        ' Unlike SelectSql, this has no deadlock handling, so every exception reaches the caller.
        Dim adapter As New SqlClient.SqlDataAdapter(sql, mConnection)
        adapter.SelectCommand.Transaction = mTrans
        adapter.SelectCommand.Parameters.AddRange(params)
        adapter.Fill(ds)
    End Sub

    'パラメータ付き更新系SQL実行
    Public Sub ExecSqlParam(ByVal sql As String, ByVal ParamArray params() As SqlClient.SqlParameter)
        Try
            ' Clearing before and after the call keeps parameters from leaking into the next use
            ' of the shared command.
            mCommand.Parameters.Clear()
            mCommand.Parameters.AddRange(params)
            mCommand.CommandText = sql
            mCommand.ExecuteNonQuery()
        Catch ex As Exception
            If mLogPath <> "" Then
                Dim writeLog As New Log
                writeLog.writeLog(mLogPath, ex.Message)
                writeLog.writeLog(mLogPath, sql)
            End If
            Throw
        Finally
            mCommand.Parameters.Clear()
        End Try
    End Sub

    '更新系SQL実行
    Public Sub ExecDdlSql(ByVal sql As String)

        ' Runs without logging and without clearing the shared command's parameters.
        mCommand.CommandText = sql
        mCommand.ExecuteNonQuery()

    End Sub
End Class
