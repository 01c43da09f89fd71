Imports System.Data.SqlClient 'SQLServer 使用時
Imports System.Data.Odbc
''' <summary>
''' Keeps one ODBC connection, opened in the constructor and shared by every call on the instance.
''' Call BeginTransaction first, then SQLExec or SQLQuerysByTransaction, then CommitTransaction or
''' RollbackTransaction.
''' </summary>
Public Class clsSQLEX

    Dim start_transaction As String = "START TRANSACTION;"
    Dim rollback As String = "ROLLBACK;"
    Dim commit As String = "COMMIT;"
    Dim MySQL As New clsDB

    Dim Connection As System.Data.Odbc.OdbcConnection
    Dim instance As OdbcTransaction

    Public Sub New()
        ' If connectODBC returns Nothing, Connection stays Nothing. Queries then fail and return
        ' Nothing, and BeginTransaction throws.
        Connection = MySQL.connectODBC(DRIVER, DATABASE)
    End Sub

    ''' <summary> Queryの実行 </summary>
    ''' <param name="sql"> 実行するSQL文字列 </param>
    ''' <returns> DataSet </returns>
    ''' <remarks> 引数にSQLを与えれば結果をDataSetで返してくれる </remarks>
    Public Function SQLQuerys(ByVal sql As String) As DataSet
        Dim dataset As New DataSet

        Try

            ' DataSetの作成
            Dim dataAdapter As System.Data.Odbc.OdbcDataAdapter = New System.Data.Odbc.OdbcDataAdapter(sql, Connection)
            dataAdapter.Fill(dataset)
            SQLQuerys = dataset

        Catch ex As Exception

            Dim log As clsLog = New clsLog

            log.outErrLog(ex.Message)

            dataset = Nothing
        Finally

            SQLQuerys = dataset
        End Try

    End Function

    ''' <summary> Queryの実行 </summary>
    ''' <param name="sql"> 実行するSQL文字列 </param>
    ''' <returns> DataSet </returns>
    ''' <remarks> 引数にSQLを与えれば結果をDataSetで返してくれる </remarks>
    Public Function SQLQuerysByTransaction(ByVal sql As String) As DataSet
        Dim dataset As New DataSet

        Try

            ' DataSetの作成
            Dim dataAdapter As System.Data.Odbc.OdbcDataAdapter = New System.Data.Odbc.OdbcDataAdapter(sql, Connection)
            ' ADO.NET requires commands on a connection with a pending transaction to carry it, so
            ' use this method rather than SQLQuerys while a transaction is open.
            dataAdapter.SelectCommand.Transaction = instance
            dataAdapter.Fill(dataset)
            SQLQuerysByTransaction = dataset

        Catch ex As Exception

            Dim log As clsLog = New clsLog

            log.outErrLog(ex.Message)

            dataset = Nothing
        Finally

            SQLQuerysByTransaction = dataset
        End Try

    End Function

    ''' <summary> トランザクションの開始 </summary>
    Public Sub BeginTransaction()
        instance = Connection.BeginTransaction
    End Sub

    ''' <summary> トランザクションのコミット </summary>
    Public Sub CommitTransaction()
        ' Commit and rollback throw if BeginTransaction was never called, because instance is
        ' still Nothing.
        instance.Commit()
    End Sub

    ''' <summary> トランザクションのロールバック </summary>
    Public Sub RollbackTransaction()
        instance.Rollback()
    End Sub

    ''' <summary> insert,delete,updateの実行 </summary>
    ''' <param name="sql"> 実行するSQL文字列 </param>
    ''' <returns> 更新された行の数 </returns>
    ''' <remarks> 引数にSQLを与えればDBを更新してくれる </remarks>
    Public Function SQLExec(ByVal sql As String) As Integer
        Dim command As System.Data.Odbc.OdbcCommand = New System.Data.Odbc.OdbcCommand(sql, Connection)
        Dim Return_cnt As Integer

        Try
            command.Connection = Connection
            'commandではなくtrancで発行する
            command.Transaction = instance
            command.CommandText = sql

            Return_cnt = command.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors are logged and reported as 0, the same result as a statement that touches no
            ' rows.
            Return_cnt = 0

            Dim log As clsLog = New clsLog

            log.outErrLog(ex.Message)

        End Try
        SQLExec = Return_cnt

    End Function


End Class
