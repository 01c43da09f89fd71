Option Strict Off
Option Explicit On

Imports System.Text
Imports Microsoft.VisualBasic
Partial Public Class ErrCheck

    ''' <summary>
    ''' [入力チェック]
    ''' 商談メモ情報のチェックを行う
    ''' </summary>
    ''' <param name="sqlCn">[IN]DBの接続情報</param>
    ''' <param name="csvRecord">[IN]登録情報のレコード</param>
    ''' <param name="logDir">[IN]ログのディレクトリパス</param>
    ''' <param name="myLog">[IN:OUT]ログオブジェクト</param>
    ''' <param name="rowNumber">[IN:OUT]CSVの行数</param>
    ''' <param name="import_proc_type">[IN]フォーム上で選択された処理形態</param>
    ''' <param name="IsCheck">[IN]validate：True</param>
    ''' <returns>msg : エラーメッセージ</returns>
    Public Function InputCheckForMemo(ByRef sqlCn As BaseQuery, ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByVal import_proc_type As String, ByVal IsCheck As Boolean) As ArrayList

        ' エラーフラグの初期化
        Dim iniFlg As Boolean = True

        ' Supplies the escaping, length and format helpers; each field below goes through
        ' CheckTextEscape and then has surrounding double quotes trimmed before it is checked.
        Dim objUtil As New Util

        'AddDataList
        Dim AddDataList As New ArrayList

        '[csvRecord(0)]顧客氏名の格納
        Dim customer_name As String
        '[csvRecord(1)]顧客電話番号1の格納
        Dim customer_tel1 As String
        '[csvRecord(2)]物件電話番号の格納
        Dim house_tel As String
        '[csvRecord(3)]工事名の格納
        Dim main_proc_name As String
        '[csvRecord(4)]商談日付の格納
        Dim meeting_date As String
        '[csvRecord(5)]商談メモの格納
        Dim memo As String
        '[csvRecord(6)]次のアクションの格納
        Dim next_action As String

        ' One message variable per check; each message carries the CSV row as rowNumber + 1 and
        ' the current time, so rowNumber 0 is logged as [1].
        Dim LogInputCheck1 As String
        Dim LogInputCheck2 As String
        Dim LogInputCheck3 As String
        Dim LogInputCheck4 As String
        Dim LogInputCheck5 As String
        Dim LogInputCheck6 As String
        Dim LogInputCheck7 As String
        Dim LogInputCheck8 As String
        Dim LogInputCheck9 As String
        Dim LogInputCheck10 As String
        Dim LogInputCheck11 As String
        Dim LogInputCheck12 As String
        Dim LogInputCheck13 As String
        Dim LogInputCheck14 As String
        Dim LogInputCheck15 As String
        Dim LogInputCheck16 As String
        Dim LogInputCheck17 As String
        Dim LogInputCheck18 As String
        Dim LogInputCheck19 As String
        Dim LogInputCheck20 As String
        Dim LogInputCheck21 As String
        Dim LogInputCheck22 As String

        ' A memo row must have exactly seven columns: customer name, customer phone 1, property
        ' phone, construction name, meeting date, memo and next action. Any other count stops the
        ' row before the fields are indexed.
        If csvRecord.Length <> 7 Then
            LogInputCheck1 = "商談メモ情報：CSVファイルは正しくありません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck1)

            ' On a column-count error the list holds one flag entry, "1" in check mode and "0"
            ' otherwise, and no SQL.
            If IsCheck = True Then
                AddDataList.Add("1")
            Else
                AddDataList.Add("0")
            End If

            Return AddDataList
        End If

        '顧客氏名の取得
        customer_name = objUtil.CheckTextEscape(csvRecord(0)).Trim(Chr(&H22)) '&H22 = "
        '空文字チェック
        If customer_name = "" Then
            ' Required-field checks cover the name, both phones, the construction name and the
            ' meeting date, each tested after quote trimming. A failure is logged and clears
            ' iniFlg, but checking goes on, so every problem in the row is reported in one pass.
            LogInputCheck2 = "商談メモ情報：顧客氏名が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck2)
            iniFlg = False
        End If

        '顧客電話番号1の取得
        customer_tel1 = objUtil.CheckTextEscape(csvRecord(1)).Trim(Chr(&H22))
        '空文字チェック
        If customer_tel1 = "" Then
            LogInputCheck3 = "商談メモ情報：顧客電話番号1が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck3)
            iniFlg = False
        End If

        '物件電話番号の取得
        house_tel = objUtil.CheckTextEscape(csvRecord(2)).Trim(Chr(&H22))
        '空文字チェック
        If house_tel = "" Then
            LogInputCheck4 = "商談メモ情報：物件電話番号が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck4)
            iniFlg = False
        End If

        '工事名の取得
        main_proc_name = objUtil.CheckTextEscape(csvRecord(3)).Trim(Chr(&H22))
        '空文字チェック
        If main_proc_name = "" Then
            LogInputCheck5 = "商談メモ情報：工事名が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck5)
            iniFlg = False
        End If

        '商談日付の取得
        meeting_date = objUtil.CheckTextEscape(csvRecord(4)).Trim(Chr(&H22))
        '空文字チェック
        If meeting_date = "" Then
            LogInputCheck6 = "商談メモ情報：商談日付が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck6)
            iniFlg = False
        End If

        '文字数チェック
        '顧客氏名の文字数が40以上の場合はログを残す
        If objUtil.CheckLength(customer_name, 40) = False Then
            ' Length limits are 40 for the name, 15 for each phone, 50 for the construction name,
            ' 10 for the date and 250 for memo and next action; the limit test itself belongs to
            ' CheckLength.
            LogInputCheck7 = "商談メモ情報：顧客氏名の文字数が制限(40)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck7)
            iniFlg = False
        End If

        '顧客電話番号1の文字数が15以上の場合はログを残す
        If objUtil.CheckLength(customer_tel1, 15) = False Then
            LogInputCheck8 = "商談メモ情報：顧客電話番号1の文字数が制限(15)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck8)
            iniFlg = False
        End If

        '物件電話番号の文字数が15以上の場合はログを残す
        If objUtil.CheckLength(house_tel, 15) = False Then
            LogInputCheck9 = "商談メモ情報：物件電話番号の文字数が制限(15)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck9)
            iniFlg = False
        End If

        ' [工事名] チェック
        '前後の""を削除した後で文字列長が50以下であることを
        ' チェックする。
        '工事名の文字数が50以上の場合はログを残す
        If objUtil.CheckLength(main_proc_name, 50) = False Then
            LogInputCheck10 = "商談メモ情報：工事名の文字数が制限(50)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck10)
            iniFlg = False
        End If

        '商談日付の文字数が10以上の場合はログを残す
        If objUtil.CheckLength(meeting_date, 10) = False Then
            LogInputCheck11 = "商談メモ情報：商談日付の文字数が制限(10)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck11)
            iniFlg = False
        End If

        '商談メモの取得
        memo = objUtil.CheckTextEscape(csvRecord(5)).Trim(Chr(&H22))

        '商談メモ文字数が250以上の場合はログを残す
        If objUtil.CheckLength(memo, 250) = False Then
            ' Memo and next action have no empty check, so blank values pass and only their
            ' lengths are limited.
            LogInputCheck12 = "商談メモ情報：商談メモの文字数が制限(250)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck12)
            iniFlg = False
        End If

        '次のアクションの取得
        next_action = objUtil.CheckTextEscape(csvRecord(6)).Trim(Chr(&H22))

        '次のアクションの文字数が250以上の場合はログを残す
        If objUtil.CheckLength(next_action, 250) = False Then
            LogInputCheck13 = "商談メモ情報：次のアクションの文字数が制限(250)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck13)
            iniFlg = False
        End If

        '形式チェック

        '顧客電話番号が形式を満たしていない場合ログを残す
        If objUtil.CheckPhoneFormat(customer_tel1) = False Then
            ' Format checks run even on fields that already failed the empty or length checks, so
            ' one bad field can produce several log lines.
            LogInputCheck14 = "商談メモ情報：顧客電話番号1のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck14)
            iniFlg = False
        End If

        '物件電話番号が形式を満たしていない場合ログを残す
        If objUtil.CheckPhoneFormat(house_tel) = False Then
            LogInputCheck15 = "商談メモ情報：物件電話番号のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck15)
            iniFlg = False
        End If

        '商談日付が形式を満たしていない場合ログを残す
        If objUtil.CheckDateFormat(meeting_date) = False Then
            LogInputCheck16 = "商談メモ情報：商談日付のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, LogInputCheck16)
            iniFlg = False
        End If

        ' The lookups feed each other. The customer code comes from phone 1 and the name, the
        ' property code needs that customer code, and the business lookup needs both, so the three
        ' calls must stay in this order.
        Dim cus_cd As String
        Dim house_cd As String
        Dim main_proc_cd As String
        Dim ListMainProcCd As ArrayList

        ' Validation-only mode returns a one-entry list before any database lookup or SQL
        ' building. The entry is "1" when any check failed and "0" when all checks passed.
        If IsCheck = True Then

            If iniFlg = False Then
                '入力チェック処理
                AddDataList.Add("1")

            Else
                '入力チェック処理
                AddDataList.Add("0")
            End If

            Return AddDataList
        End If

        '入力チェックでエラーがない場合
        If iniFlg = True Then

            '営業情報テーブルに登録されているかをチェック
            '商談を一意に特定する取得項目を定義
            'TBL_MEMO.業者コード    = TBL_BUSINESS.業者コード (機能として入ってくるコードと同内容コード)
            'TBL_MEMO.枝番          = 枝番を取得するSQLの結果値
            '顧客CD、物件CDを取得する。

            Dim err_msg As String = ""
            Dim SearchSql As String
            Dim dsSearch As New DataSet
            Dim skipFlg As Boolean = False

            '商談メモ情報.顧客CD取得
            cus_cd = GetCustomerCd(sqlCn, customer_tel1, customer_name)

            '商談メモ情報.物件CD取得
            house_cd = GetHouseCd(sqlCn, house_tel, cus_cd)

            ' GetCodeBusiness fills this list with the matching business codes. Each code gets its
            ' own statement below, so one CSV row can yield several.
            ListMainProcCd = New ArrayList

            '商談メモ情報.業者コード取得
            main_proc_cd = GetCodeBusiness(sqlCn, cus_cd, house_cd, main_proc_name, ListMainProcCd)

            'レコードが存在しない場合ログを残す
            If main_proc_cd = "0" Then

                ' Result "0" means no sales record matched, so the row is skipped with an empty
                ' list.
                LogInputCheck17 = "●商談メモ情報：営業情報が登録されていません。商談メモ情報は、営業情報を登録した後に登録してください。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"

                myLog.writeLog(logDir, LogInputCheck17)

                Return AddDataList

                '入力された工事名がTBL_MAIN_PROCに登録されていない場合、ログに残す
            ElseIf main_proc_cd = "-1" Then
                ' Result "-1" means the construction name did not match a registered one; again an
                ' empty list is returned.
                LogInputCheck20 = "●商談メモ情報：工事名が登録されていません。商談メモ情報は、営業情報登録の工事名と同一の工事名を記述してください。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
                myLog.writeLog(logDir, LogInputCheck20)
                Return AddDataList
            Else

                Dim skipOverlapFlg As Boolean

                skipOverlapFlg = False

                Dim listSeqNum As ArrayList

                Dim upd_sequential_num As Integer

                upd_sequential_num = 0

                '登録をスキップしたCSVファイル内の行数を表示するための変数
                Dim skipRow As Integer

                ' Statements are only collected here as strings for the caller to run; this method
                ' writes nothing to TBL_MEMO itself.
                For Each tmpCd As String In ListMainProcCd


                    ' Recreated for each business code so that sequence numbers found for one code
                    ' never carry over to the next. OverlapMemo fills it with the SEQUENTIAL_NUM
                    ' values of the matching records.
                    listSeqNum = New ArrayList
                    '入力された商談日付、商談メモ、次のアクションの値が、既にTBL_MEMOテーブルに登録されていないかを調査
                    If Not OverlapMemo(sqlCn, tmpCd, meeting_date, memo, next_action, listSeqNum) Then

                        ' SQL文の組み立て

                        If import_proc_type = "2" Then

                            ' The branch taken when OverlapMemo returns False is handled as a
                            ' duplicate. With processing type "2", each matching record gets an
                            ' UPDATE of MEMO only, keyed by business code and sequence number.
                            ' Other types just log the duplicate and emit nothing.
                            For Each stmp As String In listSeqNum
                                Dim sqlUpdate As New Text.StringBuilder
                                sqlUpdate.Append(" UPDATE TBL_MEMO ")
                                sqlUpdate.Append(" SET ")
                                ' 商談メモは全ての重複レコードの内容を更新する
                                sqlUpdate.Append(" MEMO = '" & memo & "'")
                                sqlUpdate.Append(" WHERE ")
                                sqlUpdate.Append(" BUSINESS_CD = '" & tmpCd & "'")
                                sqlUpdate.Append(" AND SEQUENTIAL_NUM = '" & stmp & "'")
                                ' Each UPDATE is added separately, so the number of statements
                                ' equals the number of sequence numbers OverlapMemo returned for
                                ' this code.
                                AddDataList.Add(sqlUpdate.ToString)
                            Next
                        Else
                            '商談メモ情報が重複していたい場合ログを残す
                            LogInputCheck18 = "●商談メモ情報：商談メモ情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
                            ' Logged once per business code that already holds the same memo, so a
                            ' row matching several codes can log this more than once.
                            myLog.writeLog(logDir, LogInputCheck18)
                        End If

                    Else
                        ' For a new record the sequence number comes from GetMaxNumTblMemo for
                        ' this business code, so it is fetched inside the loop, once per code.
                        Dim seq_num As String = GetMaxNumTblMemo(sqlCn, tmpCd)
                        ' The INSERT column list and the VALUES below follow the same order:
                        ' business code, sequence number, input date taken from the meeting date,
                        ' memo and next action.
                        Dim sqlInsert As New StringBuilder("")
                        sqlInsert.Append(" INSERT INTO TBL_MEMO ")
                        sqlInsert.Append("(")
                        sqlInsert.Append(" BUSINESS_CD")
                        sqlInsert.Append(",SEQUENTIAL_NUM")
                        sqlInsert.Append(",INPUT_DATE")
                        sqlInsert.Append(",MEMO")
                        sqlInsert.Append(",NEXT_ACTION")
                        sqlInsert.Append(") VALUES (")
                        sqlInsert.Append(" '" & tmpCd & "'")
                        sqlInsert.Append(",'" & seq_num & "'")
                        '商談日付が未入力の場合
                        If objUtil.CheckTextEscape(meeting_date) = "" Then
                            sqlInsert.Append(",NULL ")
                        Else
                            ' The date is stored as a date-time string by appending midnight, so a
                            ' ten-character date D becomes "D 00:00:00".
                            sqlInsert.Append(",'" & objUtil.CheckTextEscape(meeting_date) & " 00:00:00'")
                        End If
                        sqlInsert.Append(",'" & objUtil.CheckTextEscape(memo) & "'")
                        sqlInsert.Append(",'" & objUtil.CheckTextEscape(next_action) & "'")
                        sqlInsert.Append(")")
                        AddDataList.Add(sqlInsert.ToString)
                    End If

                Next

            End If

            ' Holds zero or more INSERT or UPDATE strings. It is empty when every matching code
            ' was a duplicate and the processing type was not "2".
            Return AddDataList

        Else
            ' In import mode any failed check returns an empty list, so the caller gets no SQL for
            ' this row.
            Return AddDataList

        End If

    End Function

End Class
