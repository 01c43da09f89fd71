' Wraps one ODBC connection, opened in the constructor through clsDB, for running queries and
' update statements. SQLQuerys returns results as a DataSet. SQLExec runs non-query statements
' inside whatever transaction BeginTransaction last started. Errors from SQLExec are logged
' through clsLog and reported as False rather than thrown.
Imports System
Imports System.Data
Imports System.Data.Odbc

<System.Runtime.InteropServices.ComVisible(False)> _
Public Class clsSQLEX
    Implements IDisposable
    Dim start_transaction As String = "START TRANSACTION;"
    Dim rollback As String = "ROLLBACK;"
    Dim commit As String = "COMMIT;"

    Public Sub New(ByVal ConnString As String)
        MySQL = New clsDB
        Connection = MySQL.connectODBC(ConnString)
    End Sub

    Dim MySQL As clsDB
    Dim Connection As OdbcConnection

    '外部からSQLを投げるので
    Public Function SQLQuerys(ByVal sql As String) As DataSet
        Dim adpt As OdbcDataAdapter
        Dim ds As DataSet

        adpt = New OdbcDataAdapter(sql, Connection)
        ds = New DataSet
        ' Fill adds one table per result set, so a single SELECT lands in Tables(0).
        adpt.Fill(ds)
        Return ds

    End Function

    ''' <summary>
    ''' Current transaction; it stays Nothing until BeginTransaction runs, so calling Commit or
    ''' Rollback before that throws.
    ''' </summary>
    Private instance As OdbcTransaction

    Public Sub BeginTransaction()
        instance = Connection.BeginTransaction()
    End Sub

    Public Sub CommitTransaction()
        instance.Commit()
    End Sub

    Public Sub RollbackTransaction()
        instance.Rollback()
    End Sub

    '更新系のSQL実行IUD
    Public Function SQLExec(ByVal sql As String) As Boolean
        Dim cmd As OdbcCommand

        cmd = New OdbcCommand(sql, Connection)
        Try
            cmd.Connection = Connection
            cmd.Transaction = instance
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Dim clog As New clsLog
            clog.outErrLog(ex.Message)
            Return False

        End Try

    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Connection IsNot Nothing Then
            Connection.Dispose()
        End If
    End Sub

End Class
