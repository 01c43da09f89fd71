' Validates one ten-field CSV row for the company master table and turns it into a single INSERT
' or UPDATE statement, returning an empty string whenever the row is rejected. Every check runs
' and logs its own message, so one bad row can produce several log lines. Only after all checks
' pass is the table queried: no row leads to an INSERT, and an existing row leads to an UPDATE
' only when the import type is "2". Before either statement is built, the logo file is copied to a
' fixed share, and each candidate path is first confined to its folder by IsPathUnderFolder.
Option Strict On
Option Explicit On

Imports System.IO

Partial Public Class ErrCheck

    ''' <summary>
    ''' 自社マスタＣＳＶ入力チェック
    ''' </summary>
    ''' <param name="sqlCn">DBアクセスは共通クラスを使う(BaseQuery参照)</param>
    ''' <param name="csvRecord">読み込んだCSV一行分のデータ</param>
    ''' <param name="myLog">エラーログを出力時に使用するログクラス</param>
    ''' <param name="logDir">エラーログを出力するディレクトリ</param>
    ''' <param name="rowNumber">エラーが発生した時のCSVの行番号</param>
    ''' <param name="logoFilePath">ロゴファイルコピー元</param>
    ''' <param name="import_proc_type">取り込み方法</param>
    ''' <returns>作成したSQL文(エラーの場合はString.Empty)</returns>
    Public Function InputCheckForMstCompany( _
        ByRef sqlCn As BaseQuery, _
        ByRef csvRecord() As String, _
        ByRef myLog As Log, _
        ByRef logDir As String, _
        ByRef rowNumber As Integer, _
        ByVal logoFilePath As String, _
        ByVal import_proc_type As String) As String

        Dim retSql As String

        ' Cleared by any failed check instead of returning at once, so every problem in the row is
        ' logged before the row is rejected.
        Dim blnExec As Boolean = True

        Dim clsU As New Util

        '自社マスタ
        Dim company_name As String      '会社名
        Dim logo_file_name As String    'ロゴファイル名
        Dim zip_code As String          '郵便番号
        Dim address1 As String          '住所
        Dim address2 As String          'ビル名など
        Dim phone As String             '電話番号
        Dim fax As String               'FAX
        Dim mail As String              'メールアドレス
        Dim toll_free As String         'フリーダイヤル
        Dim remodel_club_no As String   'TOTOリモデルクラブ番号

        '項目数のチェック
        If csvRecord.Length <> 10 Then
            ' Rejects rows without exactly ten fields before any indexing, so csvRecord(0) through
            ' csvRecord(9) below can never go out of range. The logged number is rowNumber + 1, so
            ' rowNumber 4 is written as [5].
            myLog.writeLog(logDir, "自社マスタ情報：CSVファイルは正しくありません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            retSql = String.Empty
            Return retSql
        End If

        '読み込んだCSV情報を変数に格納
        logo_file_name = csvRecord(0)
        '■ファイルパスの格納
        Dim logo_file_path As String = ""
        ' An empty logo name leaves logo_file_path empty, which later skips both the folder check
        ' and the copy step.
        If logo_file_name <> "" Then
            logo_file_path = Path.Combine(logoFilePath, logo_file_name)
        End If
        company_name = csvRecord(1)

        '必須チェック(会社名)
        If company_name = "" Then
            ' Company name is the only field required to be non-empty; the other fields are
            ' limited only by the length and format checks.
            myLog.writeLog(logDir, "自社マスタ情報：会社名が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If

        '文字数チェック
        If Not (clsU.CheckLength(logo_file_name, 50)) Then
            ' The length check runs even on an empty logo name, so it applies whether or not a
            ' logo is given.
            myLog.writeLog(logDir, "自社マスタ情報：ロゴファイル名の文字数が制限(50)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If
        If logo_file_name <> "" Then
            ' The name must stay inside both the source folder and the destination share. For
            ' example, with logoFilePath "C:\in" and name "..\x.png", the combined path resolves
            ' to "C:\x.png", which does not start with "C:\in\", so the row is rejected. A rooted
            ' name fails the same way, because Path.Combine then returns the name alone.
            If Not (IsPathUnderFolder(logoFilePath, logo_file_path)) OrElse _
               Not (IsPathUnderFolder("\\127.0.0.1\SybeRio\MyCompany\", "\\127.0.0.1\SybeRio\MyCompany\" & logo_file_name)) Then
                myLog.writeLog(logDir, "自社マスタ情報：ロゴファイル名に不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                blnExec = False
            End If
        End If
        If Not (clsU.CheckLength(company_name, 100)) Then
            myLog.writeLog(logDir, "自社マスタ情報：会社名の文字数が制限(100)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If

        ' Fields are read by fixed position: 0 logo, 1 company name, 2 zip code, 3 and 4 address,
        ' 5 phone, 6 fax, 7 mail, 8 toll-free number, 9 club number.
        zip_code = csvRecord(2)
        If Not (clsU.CheckLength(zip_code, 8)) Then
            myLog.writeLog(logDir, "自社マスタ情報：郵便番号の文字数が制限(8)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If

        address1 = csvRecord(3)
        If Not (clsU.CheckLength(address1, 300)) Then
            myLog.writeLog(logDir, "自社マスタ情報：住所の文字数が制限(300)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If

        address2 = csvRecord(4)
        If Not (clsU.CheckLength(address2, 150)) Then
            myLog.writeLog(logDir, "自社マスタ情報：ビル名などの文字数が制限(150)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If

        '電話番号
        phone = csvRecord(5)
        If Not (clsU.CheckLength(phone, 15)) Then
            myLog.writeLog(logDir, "自社マスタ情報：電話番号の文字数が制限(15)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If

        'ＦＡＸ
        fax = csvRecord(6)
        If Not (clsU.CheckLength(fax, 15)) Then
            myLog.writeLog(logDir, "自社マスタ情報：ＦＡＸの文字数が制限(15)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If

        'メールアドレス
        mail = csvRecord(7)
        If Not (clsU.CheckLength(mail, 101)) Then
            myLog.writeLog(logDir, "自社マスタ情報：メールアドレスの文字数が制限(101)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If

        'フリーダイヤル
        toll_free = csvRecord(8)
        If Not (clsU.CheckLength(toll_free, 15)) Then
            myLog.writeLog(logDir, "自社マスタ情報：フリーダイヤルの文字数が制限(15)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If

        'TOTOリモデルクラブ番号
        remodel_club_no = csvRecord(9)
        If Not (clsU.CheckLength(remodel_club_no, 100)) Then
            myLog.writeLog(logDir, "自社マスタ情報：TOTOリモデルクラブ番号の文字数が制限(100)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If

        '埋められた値の確認
        '郵便番号フォーマットチェック
        If Not (clsU.CheckZipCodeFormat(zip_code, False)) Then
            ' Format checks run after the length checks, so a single value can log both a length
            ' error and a format error.
            myLog.writeLog(logDir, "自社マスタ情報：郵便番号のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If

        ' 電話番号フォーマットチェック
        If Not (clsU.CheckPhoneFormat(phone)) Then
            myLog.writeLog(logDir, "自社マスタ情報：電話番号のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If

        ' FAX番号フォーマットチェック
        If Not (clsU.CheckSubPhoneFormat(fax)) Then
            myLog.writeLog(logDir, "自社マスタ情報：FAXのフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If


        ' メールアドレスフォーマットチェック
        If Not (clsU.CheckSubMailFormat(mail)) Then
            myLog.writeLog(logDir, "自社マスタ情報：メールアドレスのフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If

        ' フリーダイヤル番号チェック
        If Not (clsU.CheckCompanyPhoneFormat(toll_free)) Then
            myLog.writeLog(logDir, "自社マスタ情報：フリーダイヤルのフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            blnExec = False
        End If

        ' Reached with blnExec still True only when no check above logged an error.
        If blnExec Then

            '存在チェック
            Dim query As String
            ' The query has no filter, so any existing row, whatever its company name, sends the
            ' row to the overwrite branch.
            query = " SELECT COMPANY_NAME FROM TBL_MST_COMPANY "

            Dim myDataSet As New DataSet
            sqlCn.SelectSql(query, myDataSet)
            ' Assumes SelectSql fills at least one table into the DataSet; only the row count
            ' matters here.
            If myDataSet.Tables(0).Rows.Count = 0 Then
                '未登録ならば作成

                'ロゴファイルコピー
                '■　コピー処理
                If logo_file_path <> "" Then
                    ' The destination keeps only the file name under the fixed share; the folder
                    ' check above has already limited logo_file_name for this path.
                    Dim newFileNm As String = "\\127.0.0.1\SybeRio\MyCompany\" & logo_file_name
                    ' The copy happens before the SQL text is built and overwrites any file of the
                    ' same name. A missing source file or a copy exception abandons the row with
                    ' an empty result, and a successful copy is not undone if the returned
                    ' statement later fails.
                    If System.IO.File.Exists(logo_file_path) = True Then
                        Try
                            System.IO.File.Copy(logo_file_path, newFileNm, True)
                        Catch ex As Exception
                            myLog.writeLog(logDir, "自社マスタ情報：ロゴファイルコピーエラー。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                            retSql = String.Empty
                            Return retSql
                        End Try
                    Else
                        myLog.writeLog(logDir, "自社マスタ情報：ロゴファイルコピーエラー。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                        retSql = String.Empty
                        Return retSql
                    End If
                End If

                '存在しなければ新規登録
                Dim sql As New System.Text.StringBuilder(" INSERT INTO TBL_MST_COMPANY ")
                sql.Append(" (")
                sql.Append(" COMPANY_NAME,")
                sql.Append(" ZIP_CODE,")
                sql.Append(" ADDRESS1,")
                sql.Append(" ADDRESS2,")
                sql.Append(" PHONE,")
                sql.Append(" FAX,")
                sql.Append(" MAIL,")
                sql.Append(" ROGO_FILE_NAME,")
                sql.Append(" TOLL_FREE,")
                sql.Append(" REMODEL_CLUB_NO")
                sql.Append(" )")
                sql.Append(" VALUES ")
                sql.Append(" (")
                ' Each value goes through CheckTextEscape, loses any double quotes at both ends,
                ' and is wrapped in single quotes. Every column, including an empty one, is
                ' written as a quoted string literal.
                sql.Append(" '" & clsU.CheckTextEscape(company_name).ToString.Trim(Chr(34)) & "',")
                sql.Append(" '" & clsU.CheckTextEscape(zip_code).ToString.Trim(Chr(34)) & "',")
                sql.Append(" '" & clsU.CheckTextEscape(address1).ToString.Trim(Chr(34)) & "',")
                sql.Append(" '" & clsU.CheckTextEscape(address2).ToString.Trim(Chr(34)) & "',")
                sql.Append(" '" & clsU.CheckTextEscape(phone).ToString.Trim(Chr(34)) & "',")
                sql.Append(" '" & clsU.CheckTextEscape(fax).ToString.Trim(Chr(34)) & "',")
                sql.Append(" '" & clsU.CheckTextEscape(mail).ToString.Trim(Chr(34)) & "',")
                ' Only the bare file name is stored, not the source or destination path.
                sql.Append(" '" & clsU.CheckTextEscape(logo_file_name).ToString.Trim(Chr(34)) & "',")
                sql.Append(" '" & clsU.CheckTextEscape(toll_free).ToString.Trim(Chr(34)) & "',")
                sql.Append(" '" & clsU.CheckTextEscape(remodel_club_no).ToString.Trim(Chr(34)) & "'")
                sql.Append(" )")

                retSql = sql.ToString

            Else
                '存在する場合
                '上書き処理

                If import_proc_type = "2" Then
                    '既存情報をアップデート
                    'ロゴファイルコピー
                    '■　コピー処理
                    If logo_file_path <> "" Then
                        ' Same copy rules as in the insert branch: overwrite on success, and any
                        ' failure or missing source abandons the row.
                        Dim newFileNm As String = "\\127.0.0.1\SybeRio\MyCompany\" & logo_file_name
                        If System.IO.File.Exists(logo_file_path) = True Then
                            Try
                                System.IO.File.Copy(logo_file_path, newFileNm, True)
                            Catch ex As Exception
                                myLog.writeLog(logDir, "自社マスタ情報：ロゴファイルコピーエラー。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                                retSql = String.Empty
                                Return retSql
                            End Try
                        Else
                            myLog.writeLog(logDir, "自社マスタ情報：ロゴファイルコピーエラー。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                            retSql = String.Empty
                            Return retSql
                        End If
                    End If


                    ' The UPDATE has no WHERE clause, so it sets these columns on every row in the
                    ' table. This matches the unfiltered existence query above.
                    Dim sql As New System.Text.StringBuilder("")
                    sql.Append(" UPDATE TBL_MST_COMPANY ")
                    sql.Append(" SET ")
                    sql.Append(" COMPANY_NAME = '" & clsU.CheckTextEscape(company_name).ToString.Trim(Chr(34)) & "'")
                    sql.Append(" ,ZIP_CODE = '" & clsU.CheckTextEscape(zip_code).ToString.Trim(Chr(34)) & "'")
                    sql.Append(" ,ADDRESS1 = '" & clsU.CheckTextEscape(address1).ToString.Trim(Chr(34)) & "'")
                    sql.Append(" ,ADDRESS2 = '" & clsU.CheckTextEscape(address2).ToString.Trim(Chr(34)) & "'")
                    sql.Append(" ,PHONE = '" & clsU.CheckTextEscape(phone).ToString.Trim(Chr(34)) & "'")
                    sql.Append(" ,FAX = '" & clsU.CheckTextEscape(fax).ToString.Trim(Chr(34)) & "'")
                    sql.Append(" ,MAIL = '" & clsU.CheckTextEscape(mail).ToString.Trim(Chr(34)) & "'")
                    sql.Append(" ,ROGO_FILE_NAME = '" & clsU.CheckTextEscape(logo_file_name).ToString.Trim(Chr(34)) & "'")
                    sql.Append(" ,TOLL_FREE = '" & clsU.CheckTextEscape(toll_free).ToString.Trim(Chr(34)) & "'")
                    sql.Append(" ,REMODEL_CLUB_NO = '" & clsU.CheckTextEscape(remodel_club_no).ToString.Trim(Chr(34)) & "'")
                    retSql = sql.ToString

                Else
                    ' An existing record with any import type other than "2" is left untouched,
                    ' and the row is logged as skipped.
                    myLog.writeLog(logDir, "自社マスタ情報：自社マスタ情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                    retSql = String.Empty
                End If


            End If

        Else
            ' Validation failures have already been logged one by one, so nothing more is written
            ' here.
            retSql = String.Empty
        End If

        Return retSql

    End Function

    ''' <summary>
    ''' Returns True only when targetPath, fully resolved, lies inside baseDir. Any exception
    ''' returns False, so unresolvable input counts as outside.
    ''' </summary>
    Private Function IsPathUnderFolder(ByVal baseDir As String, ByVal targetPath As String) As Boolean
        Try
            ' An empty or Nothing base resolves to the current directory. GetFullPath also
            ' collapses ".." segments, so the comparison below sees the real location.
            Dim basePath As String = Path.GetFullPath(If(String.IsNullOrEmpty(baseDir), ".", baseDir))
            ' The trailing separator stops a sibling folder from matching by prefix. For example,
            ' base "C:\in" becomes "C:\in\", so "C:\inbox\a.png" no longer starts with it.
            If Not basePath.EndsWith(Path.DirectorySeparatorChar.ToString) Then
                basePath &= Path.DirectorySeparatorChar
            End If
            Dim fullTarget As String = Path.GetFullPath(targetPath)
            ' The comparison ignores case, so paths that differ only in letter case still count as
            ' inside the folder.
            Return fullTarget.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            ' Invalid path characters or malformed paths raise exceptions from GetFullPath, and
            ' the caller treats them as a bad logo name.
            Return False
        End Try
    End Function

End Class
