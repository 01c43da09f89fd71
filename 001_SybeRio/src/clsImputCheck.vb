''' <summary>
''' Checks login credentials and administrator status against TBL_MST_USER through clsSQL.SQLQuerys,
''' doubling single quotes in the inputs before placing them in the SQL text.
''' </summary>
Public Class clsImputCheck
    ''' ----------------------------------------------
    ''' <summary>
    ''' ユーザー存在確認
    ''' </summary>
    ''' <param name="login_Id">ログインID</param>
    ''' <param name="password">ログインパスワード</param>
    ''' <returns>true/false(存在する/しない)</returns>
    '''  ----------------------------------------------
    Public Function checkUser(ByVal login_Id As String, ByVal password As String) As Boolean

        Dim clsSql As New clsSQL
        Dim strSQL As DataSet
        strSQL = New DataSet
        strSQL = clsSql.SQLQuerys("SELECT count(*) as cnt FROM TBL_MST_USER WHERE USER_ID='" & Replace(login_Id, "'", "''") & "' " _
                                  & "AND PASSWORD='" & Replace(password, "'", "''") & "'")
        ' Returns True only when exactly one user matches both ID and password, and False when the
        ' query returns no table.
        If strSQL.Tables.Count > 0 Then
            If strSQL.Tables(0).Rows(0)("cnt") = 1 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' ----------------------------------------------
    ''' <summary>
    ''' 管理者ユーザー確認
    ''' </summary>
    ''' <param name="login_Id">ログインID</param>
    ''' <returns>1/0(管理者/一般)</returns>
    '''  ----------------------------------------------
    Public Function checkAdmin(ByVal login_Id As String) As Integer

        Dim clsSql As New clsSQL
        Dim strSQL As DataSet
        strSQL = New DataSet
        strSQL = clsSql.SQLQuerys("SELECT ADMIN_FLAG " _
                                & " FROM TBL_MST_USER WHERE USER_ID='" & Replace(login_Id, "'", "''") & "'")
        If strSQL.Tables.Count > 0 Then
            ' The ID must exist, because Rows(0) needs a row. A null ADMIN_FLAG goes through
            ' convertDBNull_int, and -1 is returned only when no table came back.
            Return convertDBNull_int(strSQL.Tables(0).Rows(0)("ADMIN_FLAG"))
        Else
            Return -1
        End If

    End Function


End Class
