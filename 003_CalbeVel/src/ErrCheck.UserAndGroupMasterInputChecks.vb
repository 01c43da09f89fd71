Option Explicit On

Imports System.Text


Partial Public Class ErrCheck
#Region "■インポート CSVチェック関連 ---------------------------------------------"
#Region "ユーザマスタ情報入力情報チェック"
    ''' <summary>
    ''' ユーザマスタ情報入力情報チェック
    ''' </summary>
    ''' <param name="sqlCn">DB接続</param>
    ''' <param name="csvRecord">CSVファイルから読み込んだレコード情報配列</param>
    ''' <param name="myLog">ログエラー保持変数</param>
    ''' <param name="logDir">ログファイル出力先</param>
    ''' <param name="rowNumber">行</param>
    ''' <param name="import_proc_type">2:上書き　それ以外:登録済みはスキップ</param>
    ''' <param name="IsCheck">インポートチェックフラグ(1:する 0:しない)</param>
    ''' <returns>ArrayList</returns>
    Public Function InputCheckForMstUser(ByRef sqlCn As BaseQuery, ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByVal import_proc_type As String, ByVal IsCheck As Boolean) As ArrayList
        ' err starts True and any failed check below sets it False. No check returns early, so
        ' every problem in a row is logged before the outcome is decided.
        Dim err As Boolean = True
        ' ls_arylist is the only result. In check mode it holds one "1"/"0" flag. In import mode
        ' it holds at most one SQL statement, or nothing when the row is rejected or skipped.
        Dim util As New Util
        Dim ls_arylist As New ArrayList

        Dim userid As String
        Dim username As String
        Dim password As String

        Dim msgCSVerror As String
        Dim msgIdNull As String
        Dim msgUserNameNull As String
        Dim msgPasswordNull As String
        Dim msgIdErrorLong As String
        Dim msgUserNameErrorLong As String
        Dim msgPasswordErrorLong As String
        Dim msgIdError As String
        Dim msgPassword As String

        Dim sqlCheck As String
        Dim ds As DataSet
        Dim sqlInsert As System.Text.StringBuilder
        Dim sqlInsertUser As System.Text.StringBuilder
        Dim msgExist As String

        ' A user row must have exactly three fields: user name, user ID, password. In check mode a
        ' wrong field count returns "1". Otherwise the list holds "0" and no SQL statement.
        If csvRecord.Length <> 3 Then
            ' rowNumber + 1 is the number shown in the log, so a rowNumber of 0 appears as [1].
            ' TimeString adds the current time of day.
            msgCSVerror = "●ユーザマスタ情報：CSVファイルは正しくありません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, msgCSVerror)
            If IsCheck Then
                ls_arylist.Add("1")
            Else
                ls_arylist.Add("0")
            End If
            Return ls_arylist
        End If
        ' The user ID is read from the second field. Trim(Chr(&H22)) strips double quotes only at
        ' the ends, so "abc" becomes abc while a quote inside the value stays.
        userid = util.CheckTextEscape(csvRecord(1)).Trim(Chr(&H22)) '「"」を消す
        If userid = "" Then
            msgIdNull = "ユーザマスタ情報：ユーザIDが入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, msgIdNull)
            err = False
        End If

        ' The user name comes from the first field, even though it is read after the ID.
        username = util.CheckTextEscape(csvRecord(0)).Trim(Chr(&H22)) '「"」を消す
        If username = "" Then
            msgUserNameNull = "ユーザマスタ情報：ユーザ名が入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, msgUserNameNull)
            err = False
        End If

        ' The password is the third field and gets the same quote stripping.
        password = util.CheckTextEscape(csvRecord(2)).Trim(Chr(&H22)) '「"」を消す
        If password = "" Then
            msgPasswordNull = "ユーザマスタ情報：パスワードが入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, msgPasswordNull)
            err = False
        End If


        ' These checks run even when a value already failed the empty check. The user ID and
        ' password are checked against 10 and the user name against 25.
        If Not util.CheckLength(userid, 10) Then
            msgIdErrorLong = "ユーザマスタ情報：ログインIDの文字数が制限(10)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, msgIdErrorLong)
            err = False
        End If
        If Not util.CheckLength(username, 25) Then
            msgUserNameErrorLong = "ユーザマスタ情報：ユーザ名の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, msgUserNameErrorLong)
            err = False
        End If
        If Not util.CheckLength(password, 10) Then
            msgPasswordErrorLong = "ユーザマスタ情報：パスワードの文字数が制限(10)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, msgPasswordErrorLong)
            err = False
        End If

        ' checkEisuu is applied only to the user ID and password, not to the user name.
        If Not util.checkEisuu(userid) Then
            msgIdError = "ユーザマスタ情報：ユーザIDが正しくありません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, msgIdError)
            err = False
        End If
        If Not util.checkEisuu(password) Then
            msgPassword = "ユーザマスタ情報：パスワードが正しくありません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, msgPassword)
            err = False
        End If

        ' In check mode the method stops here with a single flag ("1" = some check failed, "0" =
        ' all passed). It never queries the database, so an existing user ID is not reported at
        ' this stage.
        If IsCheck Then  '(チェックの場合)

            If err = False Then  'エラーが発見された場合
                ls_arylist.Add("1")
            Else
                ls_arylist.Add("0")
            End If

            Return ls_arylist
        End If

        ' In import mode a row that failed any check falls through to return an empty list. Its
        ' problems were already logged above.
        If err Then

            'DB登録処理が適正ならユーザマスタへの登録を行う。
            'SQLへの挿入
            '検索用SQL文作成
            sqlCheck = " SELECT USER_ID FROM TBL_MST_USER WHERE USER_ID = '" + util.CheckTextEscape(userid).ToString.Trim(Chr(&H22)) + "'" '「"」を消す


            'SELECT実行
            ds = New DataSet
            ' SelectSql fills ds, and the code below reads the first table. Zero rows means the
            ' user ID is not yet in TBL_MST_USER.
            sqlCn.SelectSql(sqlCheck, ds)

            ' There are three outcomes. A new ID gives an INSERT. An existing ID with
            ' import_proc_type "2" gives an UPDATE. Any other type logs a skip and adds nothing.
            If ds.Tables(0).Rows.Count = 0 Then
                ' New users always get ADMIN_FLAG '0'. The column list and VALUES list must stay
                ' in the same order: ID, password, name, flag.
                sqlInsert = New System.Text.StringBuilder(" INSERT INTO TBL_MST_USER ")
                sqlInsert.Append(" (")
                sqlInsert.Append(" USER_ID,")
                sqlInsert.Append(" PASSWORD,")
                sqlInsert.Append(" NAME,")
                sqlInsert.Append(" ADMIN_FLAG")
                sqlInsert.Append(" )")
                sqlInsert.Append(" VALUES ")
                sqlInsert.Append(" (")
                sqlInsert.Append(" '" + util.CheckTextEscape(userid).ToString.Trim(Chr(&H22)) + "',") '「"」を消す
                sqlInsert.Append(" '" + util.CheckTextEscape(password).ToString.Trim(Chr(&H22)) + "',") '「"」を消す
                sqlInsert.Append(" '" + util.CheckTextEscape(username).ToString.Trim(Chr(&H22)) + "',") '「"」を消す
                sqlInsert.Append(" '0'")
                sqlInsert.Append(" )")
                ls_arylist.Add(sqlInsert.ToString)
            ElseIf import_proc_type = "2" Then
                ' Overwrite replaces the password and name and also resets ADMIN_FLAG to '0'. The
                ' user ID is only used to match the row.
                sqlInsertUser = New System.Text.StringBuilder("")
                sqlInsertUser.Append(" UPDATE TBL_MST_USER ")
                sqlInsertUser.Append(" SET ")
                sqlInsertUser.Append(" PASSWORD = '" + util.CheckTextEscape(password).ToString.Trim(Chr(&H22)) + "'") '「"」を消す
                sqlInsertUser.Append(" ,NAME = '" + util.CheckTextEscape(username).ToString.Trim(Chr(&H22)) + "'") '「"」を消す
                sqlInsertUser.Append(" ,ADMIN_FLAG = '0'")
                sqlInsertUser.Append(" WHERE ")
                sqlInsertUser.Append(" USER_ID = '" + util.CheckTextEscape(userid).ToString.Trim(Chr(&H22)) + "'") '「"」を消す

                ls_arylist.Add(sqlInsertUser.ToString)
            Else
                ' A duplicate that is not being overwritten is only logged. The list stays empty,
                ' so the row produces no statement.
                msgExist = "ユーザマスタ情報：ユーザ情報が既に登録されています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
                myLog.writeLog(logDir, msgExist)
            End If
        End If
        ' The statement is not executed here; it is only handed back in the list.
        Return ls_arylist
    End Function
#End Region

#Region "グループマスタ情報入力情報チェック"
    ''' <summary>
    ''' グループマスタ情報入力情報チェック
    ''' </summary>
    ''' <param name="sqlCn">DB接続</param>
    ''' <param name="csvRecord">CSVファイルから読み込んだレコード情報配列</param>
    ''' <param name="myLog">ログエラー保持変数</param>
    ''' <param name="logDir">ログファイル出力先</param>
    ''' <param name="rowNumber">行</param>
    ''' <param name="import_proc_type">2:上書き　それ以外:登録済みはスキップ</param>
    ''' <param name="IsCheck">インポートチェックフラグ(1:する 0:しない)</param>
    Public Function InputCheckForMstGroup(ByRef sqlCn As BaseQuery, ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByVal import_proc_type As String, ByVal IsCheck As Boolean) As ArrayList

        ' The flow mirrors InputCheckForMstUser: collect errors in err, return a flag in check
        ' mode, and return at most one statement in import mode.
        Dim err As Boolean = True
        Dim util As New Util
        Dim ls_arylist As New ArrayList

        Dim groupname As String

        Dim msgCSVerror As String
        Dim msgGroupNameNull As String
        Dim msgGroupNameErroyLong As String

        Dim sqlCheck As String
        Dim ds As DataSet
        Dim sqlUpdate As System.Text.StringBuilder
        Dim msgExist As String
        Dim sqlInsert As System.Text.StringBuilder
        Dim groupcode As Integer

        ' A group row must contain exactly one field, the group name. The flag behaves the same as
        ' for the user row.
        If csvRecord.Length <> 1 Then
            msgCSVerror = "●グループマスタ情報：CSVファイルは正しくありません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, msgCSVerror)
            If IsCheck Then
                ls_arylist.Add("1")
            Else
                ls_arylist.Add("0")
            End If
            Return ls_arylist
        End If
        ' The group name is quote-stripped the same way as the user fields.
        groupname = util.CheckTextEscape(csvRecord(0)).Trim(Chr(&H22)) '「"」を消す
        If groupname = "" Then
            msgGroupNameNull = "グループマスタ情報：グループ名が入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, msgGroupNameNull)
            err = False
        End If

        ' An empty name still reaches the length check, which uses a limit of 25.
        If Not util.CheckLength(groupname, 25) Then
            msgGroupNameErroyLong = "グループマスタ情報：グループ名の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, msgGroupNameErroyLong)
            err = False
        End If

        ' Check mode returns only the flag and never touches TBL_MST_GROUP.
        If IsCheck Then  '(チェックの場合)

            If err = False Then  'エラーが発見された場合
                ls_arylist.Add("1")
            Else
                ls_arylist.Add("0")
            End If

            Return ls_arylist
        End If

        If err Then
            'DB登録処理が適正ならグループマスタへの登録を行う。
            'SQLへの挿入
            '検索用SQL文作成
            sqlCheck = ""
            ' Existing groups are matched by GROUP_NAME, since the CSV carries no code. The name
            ' is placed into the query exactly as it was after trimming.
            sqlCheck = " SELECT GROUP_CD FROM TBL_MST_GROUP WHERE GROUP_NAME = '" + groupname + "'"


            'SELECT実行
            ds = New DataSet
            sqlCn.SelectSql(sqlCheck, ds)

            ' If a group with this name exists, import_proc_type "2" produces an UPDATE. Any other
            ' value logs a skip.
            If ds.Tables(0).Rows.Count > 0 Then
                If import_proc_type = "2" Then
                    sqlUpdate = New System.Text.StringBuilder()
                    sqlUpdate.Append(" UPDATE TBL_MST_GROUP ")
                    sqlUpdate.Append(" SET ")
                    ' The update writes back the same name that was used to find the row, keyed by
                    ' that row's code.
                    sqlUpdate.Append(" GROUP_NAME = '" + groupname + "'")
                    sqlUpdate.Append(" WHERE ")
                    ' Only the first matching row's GROUP_CD is used, even if several rows share
                    ' the name. & is used because the value is an Object from the DataRow.
                    sqlUpdate.Append(" GROUP_CD = '" & ds.Tables(0).Rows(0).Item("GROUP_CD") & "'")

                    ls_arylist.Add(sqlUpdate.ToString)
                Else
                    msgExist = "グループマスタ情報：グループ情報が既に登録されています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
                    myLog.writeLog(logDir, msgExist)
                End If
            Else
                ' A new group's code is one more than the current maximum. For example, a MAX of 7
                ' gives 8.
                sqlCheck = " SELECT MAX(GROUP_CD) AS MAX FROM TBL_MST_GROUP "

                ds = New DataSet
                sqlCn.SelectSql(sqlCheck, ds)
                ' On an empty table MAX returns DBNull, so the first group gets code 1.
                If Not IsDBNull(ds.Tables(0).Rows(0).Item("MAX")) Then
                    ' The inner CInt turns the Object into an Integer before adding 1.
                    groupcode = CInt(CInt(ds.Tables(0).Rows(0).Item("MAX")) + 1)
                Else
                    groupcode = 1
                End If

                ' GROUP_CD and GROUP_NAME must appear in the same order in the VALUES list below.
                sqlInsert = New System.Text.StringBuilder(" INSERT INTO TBL_MST_GROUP ")
                sqlInsert.Append(" (")
                sqlInsert.Append(" GROUP_CD,")
                sqlInsert.Append(" GROUP_NAME ")
                sqlInsert.Append(" )")
                sqlInsert.Append(" VALUES ")
                sqlInsert.Append(" (")
                ' groupcode is an Integer. It is converted to text for CheckTextEscape and written
                ' as a quoted literal.
                sqlInsert.Append(" '" + util.CheckTextEscape(groupcode).ToString.Trim(Chr(&H22)) + "',") '「"」を消す
                sqlInsert.Append(" '" + util.CheckTextEscape(groupname).ToString.Trim(Chr(&H22)) + "'") '「"」を消す
                sqlInsert.Append(" )")

                ls_arylist.Add(sqlInsert.ToString)
            End If
        End If
        ' The list is empty when the row failed a check or was skipped as an existing group.
        ' Otherwise it holds exactly one INSERT or UPDATE statement.
        Return ls_arylist
    End Function
#End Region
#End Region '----------------------------------------------------------------
End Class
