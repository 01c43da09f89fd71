' Validates one six-field CSV row of related-file data and, in import mode, copies the named file
' into a per-business folder on a network share and builds the SQL that records it. Every field
' check runs and logs its own message, so one row can report several problems. With IsCheck set,
' the returned list holds a single "1" (some check failed) or "0" (all passed), and no lookups,
' copies or SQL happen. Otherwise, a valid row is resolved to customer, house and business codes,
' and each business code yields either an UPDATE of clashing records or an INSERT of a new one.
' The statements are only collected and returned; running them is left to the caller.
Option Explicit On 
Imports Microsoft.VisualBasic
Imports System.IO

Partial Public Class ErrCheck

    ''' <summary>
    ''' 取込み、チェック処理（関連ファイル情報（FILE））
    ''' </summary>
    ''' <param name="sqlCn">SQL</param>
    ''' <param name="csvRecord">情報</param>
    ''' <param name="myLog">log操作</param>
    ''' <param name="logDir">logフォルダパス</param>
    ''' <param name="rowNumber">行番号</param>
    ''' <returns>整形後SQL文</returns>
    Public Function InputCheckForFile(ByRef sqlCn As BaseQuery _
                                   , ByRef csvRecord() As String _
                                   , ByRef myLog As Log _
                                   , ByRef logDir As String _
                                   , ByRef rowNumber As Integer _
                                   , ByVal linkFilePath As String _
                                   , ByVal import_proc_type As String _
                                   , ByVal IsCheck As Boolean _
                                   ) As ArrayList
        ' Starts True and is set False by any failed check, never back to True.
        Dim errType As Boolean = True
        Dim enterErr As String
        Dim cmnUtil As Util = New Util
        ' Holds the result in both modes: either the single "1"/"0" flag in check mode, or the SQL
        ' statements in import mode.
        Dim sqlString As ArrayList = New ArrayList
        Dim operations_person_family_name As String
        Dim operations_person_first_name As String
        Dim real_estate_ph As String
        Dim business_name As String
        Dim file_name As String
        Dim err_1 As String
        Dim err_2 As String
        Dim err_3 As String
        Dim err_4 As String
        Dim err_5 As String
        Dim err_6 As String
        Dim err_7 As String
        Dim err_8 As String
        Dim err_9 As String
        Dim err_10 As String
        Dim err_11 As String
        Dim err_12 As String
        Dim err_13 As String
        Dim err_14 As String
        Dim customerCd As String
        Dim houseCd As String
        Dim businessCode As ArrayList
        Dim business_cd As String
        Dim ds As DataSet
        Dim fileNo As String
        Dim checkFile As Boolean
        Dim errIntTblFile As String
        Dim errIntExistsFile As String
        Dim errCopyFileFault As String
        Dim perfectFilePath As String
        Dim unitHouseFilePath As String
        Dim tempresult As System.Text.StringBuilder

        Dim fileNameFrom As String
        Dim filepath As String

        Dim udpsql As System.Text.StringBuilder

        Dim errOverlapFileOver As String
        Dim movepath As String

        '項目数チェック
        If csvRecord.Length <> 6 Then
            ' Exactly six fields are required, although only the first five are read below. The
            ' logged row number is rowNumber + 1, so rowNumber 4 appears as [5], followed by the
            ' current time.
            errIntTblFile = "関連ファイル情報：CSVファイルは正しくありません。登録をスキップしました。[" _
                          & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, errIntTblFile)
            ' On a wrong field count, non-check mode also returns a list holding "0", not an empty
            ' list.
            If IsCheck = True Then
                sqlString.Add("1")
            Else
                sqlString.Add("0")
            End If
            Return sqlString
        End If

        '顧客氏名（必須）
        operations_person_family_name = cmnUtil.CheckTextEscape(csvRecord(0)).Trim(Chr(34))
        ' Each value is passed through CheckTextEscape first and then stripped of surrounding
        ' double quotes, so the empty, length and format checks all test the escaped form.
        If operations_person_family_name = "" Then
            err_1 = "関連ファイル情報：顧客氏名が入力されてません。登録をスキップしました。[" _
                  & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, err_1)
            errType = False
        End If

        '顧客電話番号1（必須）
        real_estate_ph = cmnUtil.CheckTextEscape(csvRecord(1)).Trim(Chr(34))
        If real_estate_ph = "" Then
            err_2 = "関連ファイル情報：顧客電話番号1が入力されてません。登録をスキップしました。[" _
                  & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, err_2)
            errType = False
        End If

        '物件電話番号（必須）
        operations_person_first_name = cmnUtil.CheckTextEscape(csvRecord(2)).Trim(Chr(34))
        ' Column 2 is checked and used as the property phone number, despite the variable name. It
        ' is later passed to GetHouseCd.
        If operations_person_first_name = "" Then
            err_3 = "関連ファイル情報：物件電話番号が入力されてません。登録をスキップしました。[" _
                  & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, err_3)
            errType = False
        End If

        '工事名（必須）
        business_name = cmnUtil.CheckTextEscape(csvRecord(3)).Trim(Chr(34))
        If business_name = "" Then
            err_4 = "関連ファイル情報：工事名が入力されてません。登録をスキップしました。[" _
                  & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, err_4)
            errType = False
        End If

        '関連ファイル名（必須）
        file_name = cmnUtil.CheckTextEscape(csvRecord(4)).Trim(Chr(34))
        If file_name = "" Then
            err_5 = "関連ファイル情報：関連ファイル名が入力されてません。登録をスキップしました。[" _
                  & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, err_5)
            errType = False
        End If

        '顧客氏名（40桁以内）
        If cmnUtil.CheckLength(operations_person_family_name, 40) = False Then
            err_6 = "関連ファイル情報：顧客氏名の文字数が制限(40)を超えています。登録をスキップしました。[" _
                  & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, err_6)
            errType = False
        End If

        '顧客電話番号1（15桁以内）
        If cmnUtil.CheckLength(real_estate_ph, 15) = False Then
            err_7 = "関連ファイル情報：顧客電話番号1の文字数が制限(15)を超えています。登録をスキップしました。[" _
                  & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, err_7)
            errType = False
        End If

        '物件電話番号（15桁以内）
        If cmnUtil.CheckLength(operations_person_first_name, 15) = False Then
            err_8 = "関連ファイル情報：物件電話番号の文字数が制限(15)を超えています。登録をスキップしました。[" _
                  & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, err_8)
            errType = False
        End If

        '工事名（50桁以内）
        If cmnUtil.CheckLength(business_name, 50) = False Then
            err_9 = "関連ファイル情報：工事名の文字数が制限(50)を超えています。登録をスキップしました。[" _
                  & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, err_9)
            errType = False
        End If

        '関連ファイル名（50桁以内）
        If cmnUtil.CheckLength(file_name, 50) = False Then
            err_10 = "関連ファイル情報：関連ファイル名の文字数が制限(50)を超えています。登録をスキップしました。[" _
                  & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, err_10)
            errType = False
        End If

        '関連ファイル名（フォルダを含まないファイル名のみ）
        If file_name <> "" AndAlso (file_name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 _
                                    OrElse file_name = "." OrElse file_name = "..") Then
            ' Rejects anything that is not a bare file name. For example, "docs\plan.pdf" contains
            ' a character that Path.GetInvalidFileNameChars reports on Windows, and "." or ".."
            ' would name a folder once combined with linkFilePath. An empty name is skipped here
            ' because err_5 already covers it.
            err_14 = "関連ファイル情報：関連ファイル名のフォーマットに不備があります。登録をスキップしました。[" _
                  & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, err_14)
            errType = False
        End If

        '顧客電話番号検索用1
        '半角0-9,'-'以外の文字ならエラー
        If cmnUtil.CheckPhoneFormat(real_estate_ph) = False Then
            err_11 = "関連ファイル情報：顧客電話番号1のフォーマットに不備があります。登録をスキップしました。[" _
                  & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, err_11)
            errType = False
        End If
        '半角0-9,'-'以外の文字ならエラー
        If cmnUtil.CheckPhoneFormat(operations_person_first_name) = False Then
            err_12 = "関連ファイル情報：物件電話番号のフォーマットに不備があります。登録をスキップしました。[" _
                  & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, err_12)
            errType = False
        End If

        'チェック結果
        If IsCheck = True Then
            ' Check mode stops here, so a dry run never touches the database or the file system.
            If errType = False Then
                sqlString.Add("1")
            Else
                sqlString.Add("0")
            End If
            Return sqlString
        Else
            ' Import mode only proceeds when every check passed; otherwise the empty list at the
            ' end is returned and nothing is registered.
            If errType = True Then
                enterErr = ""

                '顧客CD取得
                ds = New DataSet()
                checkFile = False
                ' The lookups are chained: customer phone and name give customerCd, property phone
                ' plus customerCd give houseCd, and those two plus the work name give business_cd
                ' and fill businessCode.
                customerCd = GetCustomerCd(sqlCn, real_estate_ph, operations_person_family_name)

                '物件CD取得
                houseCd = GetHouseCd(sqlCn, operations_person_first_name, customerCd)

                'ビジネスCdの取得
                businessCode = New ArrayList
                business_cd = GetCodeBusiness(sqlCn, customerCd, houseCd, business_name, businessCode)

                'チェック1
                If business_cd = "0" Then
                    err_13 = "●関連ファイル情報：営業情報が登録されていません。関連ファイル情報は、営業情報を登録した後に登録してください。登録をスキップしました。[" _
                          & (rowNumber + 1).ToString() & "](" & TimeString & ")"
                    myLog.writeLog(logDir, err_13)
                    Return sqlString
                ElseIf business_cd = "-1" Then
                    err_13 = "●関連ファイル情報：工事名が登録されていません。関連ファイル情報は、営業情報登録の工事名と同一の工事名を記述してください。登録をスキップしました。[" _
                          & (rowNumber + 1).ToString() & "](" & TimeString & ")"
                    myLog.writeLog(logDir, err_13)
                    Return sqlString
                End If
                Dim count As Integer = 0
                ' The loop reuses business_cd as its variable, so each pass handles one code from
                ' businessCode, and a single row can produce statements for several businesses.
                For Each business_cd In businessCode
                    ' A new list per business code. A False result from OverlapFile is treated as
                    ' a name clash, and the list is then read as the file numbers of the records
                    ' to overwrite.
                    Dim overlapFileArray As ArrayList = New ArrayList
                    'チェック3
                    If OverlapFile(sqlCn, business_cd, file_name, overlapFileArray) = False Then
                        '２の場合
                        If import_proc_type = "2" Then
                            '同一命名ファイルが複数存在した場合
                            For Each overlapFileNo As String In overlapFileArray
                                '重複ファイルの移行先であるファイルパスを作成する
                                movepath = Path.Combine(linkFilePath, file_name)

                                '移行先のファイルの存在をチェックする
                                If Not File.Exists(movepath) Then
                                    ' When the source file is missing from linkFilePath, only this
                                    ' file number is skipped, so no UPDATE is produced for a file
                                    ' that was never copied.
                                    errIntExistsFile = "●関連ファイル情報：関連ファイルが存在しません。登録をスキップしました。[" _
                                          & (rowNumber + 1).ToString() & "](" & TimeString & ")"
                                    myLog.writeLog(logDir, errIntExistsFile)
                                    Continue For
                                End If

                                '重複ファイルの移行元であるファイルパスを作成する
                                fileNameFrom = "\\127.0.0.1\SybeRio\DOC_FILES\" & business_cd & "\" & overlapFileNo
                                filepath = "SybeRio\DOC_FILES\" & business_cd & "\" & overlapFileNo

                                '上書き処理
                                Try
                                    '既存ディレクトリの存在をチェックする
                                    If Not Directory.Exists(fileNameFrom) Then
                                        'ない場合は作成する
                                        Directory.CreateDirectory(fileNameFrom)
                                    End If

                                    '移行元が存在する場合、移行先に上書きコピー
                                    File.Copy(movepath, Path.Combine(fileNameFrom, file_name), True)

                                Catch ex As Exception
                                    '例外が発生した時の処理
                                    errCopyFileFault = "●関連ファイル情報：関連ファイルのコピー処理に失敗しました。登録をスキップしました。[" _
                                                     & (rowNumber + 1).ToString() & "](" & TimeString & ")"
                                    ' A copy failure is logged and the file number skipped, so the
                                    ' database is never pointed at a file that did not arrive.
                                    myLog.writeLog(logDir, errCopyFileFault)
                                    '例外を飲み込む
                                    Continue For
                                End Try

                                'DB更新
                                udpsql = New System.Text.StringBuilder

                                ' Only FILE_NAME is rewritten, for the record matched by business
                                ' code and file number. The name goes through CheckTextEscape
                                ' before it is placed inside the quoted literal.
                                udpsql.Append(" UPDATE TBL_FILE ")
                                udpsql.Append(" SET ")
                                udpsql.Append(" FILE_NAME = '" & cmnUtil.CheckTextEscape(file_name) & "'")
                                udpsql.Append(" WHERE ")
                                udpsql.Append(" BUSINESS_CD = '" & business_cd & "'")
                                udpsql.Append(" AND FILE_NO = '" & overlapFileNo & "'")

                                sqlString.Add(udpsql.ToString())
                            Next
                        Else
                            ' With any import_proc_type other than "2", an existing file of the
                            ' same name is left alone and the loop moves on to the next business
                            ' code.
                            errOverlapFileOver = "●関連ファイル情報：関連ファイル情報が既に登録されています。登録をスキップしました。[" _
                                                 & (rowNumber + 1).ToString() & "](" & TimeString & ")"
                            myLog.writeLog(logDir, errOverlapFileOver)
                        End If
                    Else
                        '新規
                        perfectFilePath = Path.Combine(linkFilePath, file_name)
                        '移行先のファイルの存在をチェックする
                        If Not File.Exists(perfectFilePath) Then
                            ' The source is checked before a file number is taken, so a missing
                            ' file consumes no number and produces no INSERT.
                            errIntExistsFile = "●関連ファイル情報：関連ファイルが存在しません。登録をスキップしました。[" _
                                  & (rowNumber + 1).ToString() & "](" & TimeString & ")"
                            myLog.writeLog(logDir, errIntExistsFile)
                            Continue For
                        End If

                        '最大NOを取得する
                        fileNo = GetMaxNumTblFile(sqlCn, business_cd)

                        '上書き処理を含め、全てコピ-を行う
                        filepath = "\\127.0.0.1\SybeRio\DOC_FILES\" & business_cd & "\" & fileNo
                        ' filepath is the absolute share path used for copying, while this
                        ' relative form is what SAVE_PATH stores. Both end in the fileNo returned
                        ' by GetMaxNumTblFile for this business code.
                        unitHouseFilePath = "SybeRio\DOC_FILES\" & business_cd & "\" & fileNo

                        '上書き処理
                        Try
                            '既存ディレクトリの存在をチェックする
                            If Not Directory.Exists(filepath) Then
                                'ない場合は作成する
                                Directory.CreateDirectory(filepath)
                            End If

                            ' Overwrite is True, so a file of the same name already in the new
                            ' folder is replaced instead of raising an error.
                            File.Copy(perfectFilePath, Path.Combine(filepath, file_name), True)
                        Catch ex As Exception
                            '例外が発生した時の処理
                            errCopyFileFault = "●関連ファイル情報：関連ファイルのコピー処理に失敗しました。登録をスキップしました。[" _
                                             & (rowNumber + 1).ToString() & "](" & TimeString & ")"
                            myLog.writeLog(logDir, errCopyFileFault)
                            '例外を飲み込む
                            Continue For
                        End Try

                        ' The INSERT is built only after a successful copy, and it stores the
                        ' business code, the new file number, the escaped file name and the
                        ' relative save path.
                        tempresult = New System.Text.StringBuilder("")
                        tempresult.Append(" INSERT INTO TBL_FILE ")
                        tempresult.Append("(")
                        tempresult.Append(" BUSINESS_CD")
                        tempresult.Append(",FILE_NO")
                        tempresult.Append(",FILE_NAME")
                        tempresult.Append(",SAVE_PATH")
                        tempresult.Append(") VALUES (")
                        tempresult.Append(" '" & business_cd & "'")
                        tempresult.Append(",'" & fileNo & "'")
                        tempresult.Append(",'" & cmnUtil.CheckTextEscape(file_name) & "'")
                        tempresult.Append(",'" & cmnUtil.CheckTextEscape(unitHouseFilePath) & "'")
                        tempresult.Append(")")
                        sqlString.Add(tempresult.ToString())
                    End If
                Next
                ' The list can be empty even for a valid row, if every business code was skipped
                ' by a clash, a missing source or a failed copy.
                Return sqlString
            Else
                Return sqlString
            End If
        End If
    End Function

End Class
