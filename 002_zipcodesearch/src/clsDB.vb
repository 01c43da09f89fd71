' Opens ODBC connections from a built-in, a host-built or a caller-supplied connection string, and
' wraps reader creation and closing on them. Each connect overload opens the connection before
' returning it. The caller then owns it and must close it through disConnectODBC or Dispose.
' Readers from ODBCReader need an open connection and are closed with ODBCReaderClose.
Imports System.Data.SqlClient
Imports System.Data.Odbc

<System.Runtime.InteropServices.ComVisible(False)> _
Public Class clsDB
    ''' <summary>
    ''' Connection string used only by the parameterless connectODBC overload.
    ''' </summary>
    Protected Const myConnString As String = _
    "Driver={SQL Server};UID=sa;PWD=<password>;DATABASE=OBBEREX;" '開発用 DB

    Protected Const start_transaction As String = "START TRANSACTION;"
    Protected Const rollback As String = "ROLLBACK;"
    Protected Const commit As String = "COMMIT;"

    ''DataBase Connection
    Public Function connectODBC() As Odbc.OdbcConnection
        Dim sqlc As Odbc.OdbcConnection
        sqlc = New Odbc.OdbcConnection(myConnString)
        sqlc.Open()
        Return sqlc
    End Function

    Public Function connectODBC(ByRef Driver As String, ByRef Server As String, ByRef Database As String) As Odbc.OdbcConnection
        Dim sqlc As SqlConnection
        Dim sqlc_MYSQL As Odbc.OdbcConnection
        sqlc = New SqlConnection
        ' The server part comes from the local host name plus the SQLEXPRESS instance, e.g. host
        ' PC01 gives SERVER=PC01\SQLEXPRESS.
        Dim myConnStringmysql As String = "Driver={" _
        & Driver & "};" & "SERVER=" & System.Net.Dns.GetHostName() & "\SQLEXPRESS;" & _
        "DATABASE=" & Database & ";UID=sa;PWD=<password>;"
        sqlc_MYSQL = New _
        Odbc.OdbcConnection(myConnStringmysql)
        sqlc_MYSQL.Open()
        Return sqlc_MYSQL
    End Function

    Public Function connectODBC(ByRef ConnString As String) As Odbc.OdbcConnection
        Dim sqlc As SqlConnection
        Dim sqlc_MYSQL As Odbc.OdbcConnection
        sqlc = New SqlConnection
        sqlc_MYSQL = New _
        Odbc.OdbcConnection(ConnString)
        ' Open throws if the string is malformed or the server cannot be reached; nothing here
        ' catches it, so the exception reaches the caller.
        sqlc_MYSQL.Open()
        Return sqlc_MYSQL
    End Function

    Public Function ODBCReader(ByRef Query As String, ByRef myConnection As Odbc.OdbcConnection) As Odbc.OdbcDataReader
        Dim odbccmd As Odbc.OdbcCommand
        Dim odbccmdresult As Odbc.OdbcDataReader
        odbccmd = New OdbcCommand(Query, myConnection)
        ' The returned reader keeps the connection in use until it is closed through
        ' ODBCReaderClose.
        odbccmdresult = odbccmd.ExecuteReader
        Return odbccmdresult
    End Function

    Public Sub ODBCWriter(ByRef Query As String, ByRef myConnection As Odbc.OdbcConnection)
        Dim odbccmd As Odbc.OdbcCommand
        odbccmd = New OdbcCommand(Query, myConnection)
    End Sub

    Public Sub ODBCReaderClose(ByRef MyReader As Odbc.OdbcDataReader)
        MyReader.Close()
    End Sub

    Public Sub disConnectODBC(ByRef MysqlConnect As Odbc.OdbcConnection)
        MysqlConnect.Close()
    End Sub


End Class
