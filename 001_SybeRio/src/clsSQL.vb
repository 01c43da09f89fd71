''' <summary>
''' Runs single SQL statements over ODBC, opening a fresh connection through clsDB with DRIVER and
''' DATABASE on each call and closing it afterwards. SQLQuerys returns a filled DataSet, or Nothing
''' when the connection fails or the query throws (logged). SQLExec runs one statement inside its
''' own transaction, commits, and returns the affected row count. SQLExec throws when no connection
''' opens, and on error it rolls back, logs and rethrows. checkConnection only opens and closes a
''' connection to report connectODBC's message.
''' </summary>
Public Class clsSQL
    Dim start_transaction As String = "START TRANSACTION;"
    Dim rollback As String = "ROLLBACK;"
    Dim commit As String = "COMMIT;"

    Public Function SQLQuerys(ByVal sql As String) As DataSet

        Dim MySQL As New clsDB
        Dim dataSet As New DataSet
        Dim connection As System.Data.Odbc.OdbcConnection

        connection = MySQL.connectODBC(DRIVER, DATABASE)

        If connection Is Nothing = False Then
            Try

                ' DataSetの作成
                Dim dataAdapter As System.Data.Odbc.OdbcDataAdapter = New System.Data.Odbc.OdbcDataAdapter(sql, connection)
                dataAdapter.Fill(dataSet)
                SQLQuerys = dataSet

            Catch ex As Exception

                Dim log As clsLog = New clsLog

                log.outErrLog(ex.Message)

                dataSet = Nothing
            Finally

                MySQL.disConnectODBC(connection)

                ' The Finally assignment runs last, so the result is Nothing whenever the Catch
                ' cleared dataSet.
                SQLQuerys = dataSet
            End Try
        Else
            SQLQuerys = Nothing
        End If
    End Function

    Public Function SQLExec(ByVal sql As String) As Integer

        Dim command As System.Data.Odbc.OdbcCommand
        Dim connection As System.Data.Odbc.OdbcConnection = Nothing
        Dim Return_cnt As Integer
        Dim MySQL As New clsDB

        Dim odbcTran As System.Data.Odbc.OdbcTransaction

        connection = MySQL.connectODBC(DRIVER, DATABASE)

        ' 接続エラーは connectODBC がログに出力済み
        If connection Is Nothing Then
            Throw New InvalidOperationException("データベースに接続できません。")
        End If

        ' Connection オブジェクトの作成
        command = New System.Data.Odbc.OdbcCommand(sql, connection)
        ' The transaction starts only after the null check, so each call commits or rolls back
        ' exactly one statement.
        odbcTran = connection.BeginTransaction()

        Try
            command.Connection = connection
            command.Transaction = odbcTran
            command.CommandText = sql
            Return_cnt = command.ExecuteNonQuery()

            ' コミットする
            odbcTran.Commit()

        Catch ex As Exception

            'ロールバック
            odbcTran.Rollback()

            Dim log As clsLog = New clsLog

            log.outErrLog(ex.Message)
            Throw ex

        Finally

            MySQL.disConnectODBC(connection)

        End Try
        ' Reached only on success, because the Catch rethrows.
        SQLExec = Return_cnt

    End Function

    Public Function checkConnection() As String

        Dim msg As String
        Dim connection As System.Data.Odbc.OdbcConnection
        Dim MySQL As New clsDB

        msg = ""

        ' The result is whatever connectODBC leaves in msg, which starts empty.
        connection = MySQL.connectODBC(DRIVER, DATABASE, msg)

        If connection Is Nothing = False Then
            MySQL.disConnectODBC(connection)
        End If

        checkConnection = msg

    End Function

End Class
