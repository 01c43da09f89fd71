Imports System
Imports System.Web
Imports System.Data.Odbc
Imports System.Windows.Forms

''' <summary>
''' テーブル操作に関する共通クラス
''' DB用の共通クラス(社内デフォルトDBとの接続などが書かれているクラス)
''' </summary>
Public Class clsDB

    ''' <summary>
    ''' Statement texts that derived classes can send to begin, roll back or commit a transaction.
    ''' </summary>
    Protected Const start_transaction As String = "START TRANSACTION;"
    Protected Const rollback As String = "ROLLBACK;"
    Protected Const commit As String = "COMMIT;"

    Public Function connectODBC(ByRef Driver As String, ByRef Database As String) As OdbcConnection
        Dim mysqlConn As New System.Data.SqlClient.SqlConnection
        ' For example, Driver "SQL Server" and Database "X" give Driver={SQL
        ' Server};SERVER=<server name>\SQLEXPRESS;DATABASE=X; followed by the user and password
        ' taken from mdl_Constant.
        Dim connStr As String = "Driver={" + Driver + "};" + _
                                        "SERVER=" + mdl_Common.SERVER_NAME + "\SQLEXPRESS;" + _
                                        "DATABASE=" + Database + ";" + _
                                        "UID=" + mdl_Constant.DBUSER + ";" + _
                                        "PWD=" + mdl_Constant.PASSWORD + ";"
        Dim odbcConn As New OdbcConnection(connStr)

        Try
            odbcConn.Open()

            ' The caller receives an open connection and owns closing it, for example with
            ' disConnectODBC.
            connectODBC = odbcConn
        Catch ex As Data.Odbc.OdbcException
            Dim log As New clsLog
            log.outErrLog("[DBオープンエラー] [" & ex.ErrorCode & "] " & ex.Message)
            connectODBC = Nothing
        End Try
    End Function

    Public Function connectODBC(ByRef Driver As String, ByRef Database As String, ByRef errMsg As String) As OdbcConnection
        Dim mysqlConn As New System.Data.SqlClient.SqlConnection
        Dim connStr As String = "Driver={" + Driver + "};" + _
                                        "SERVER=" + mdl_Common.SERVER_NAME + "\SQLEXPRESS;" + _
                                        "DATABASE=" + Database + ";" + _
                                        "UID=" + mdl_Constant.DBUSER + ";" + _
                                        "PWD=" + mdl_Constant.PASSWORD + ";"
        Dim odbcConn As New OdbcConnection(connStr)

        Try
            ' errMsg is reset before opening, so it holds text only when this call failed.
            errMsg = ""
            odbcConn.Open()

            connectODBC = odbcConn
        Catch ex As Data.Odbc.OdbcException
            Dim log As New clsLog
            log.outErrLog("[DBオープンエラー] [" & ex.ErrorCode & "] " & ex.Message)
            errMsg = ex.Message
            connectODBC = Nothing
        End Try
    End Function


    Public Sub disConnectODBC(ByRef MysqlConnect As OdbcConnection)
        ' Close is called directly, so the argument must be a connection that connectODBC returned
        ' as non-Nothing.
        MysqlConnect.Close()
    End Sub
End Class
