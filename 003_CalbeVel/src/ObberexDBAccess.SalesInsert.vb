Imports System.Text
Imports CalbeVel.DefForImportCsv

Partial Public Class ObberexDBAccess

#Region "営業関連情報"


    ''' <summary>
    ''' 営業関連情報データ登録
    ''' </summary>
    ''' <param name="sqlCn"></param>
    ''' <param name="csvRecords"></param>
    ''' <param name="filePath"></param>
    ''' <param name="procCount"></param>
    ''' <remarks></remarks>
    Public Sub SalesInsert(ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)

        ' Shared by both passes over csvRecords. Every row number that is logged or stored for
        ' skipping is i + 1, so the first CSV record is reported as row 1.
        Dim i As Integer            'forカウンター
        ' Indexes arrListOverlap in the update branch. One CSV row can update several existing
        ' business records, one per entry.
        Dim k As Integer            'forカウンター2
        Dim sql As StringBuilder
        ' Filled only just before an INSERT. The same value becomes BUSINESS_CD in both
        ' TBL_BUSINESS and TBL_ESTIMATE, which links the two new rows.
        Dim maxBusinessCd As String 'Max業務コード
        Dim objUtil As Util = New Util
        Dim objErrCheck As New ErrCheck()                               'エラーチェククラス
        ' Looked up again in the second pass by phone and customer name. The insert branch
        ' requires both this and mstHouseCd to be nonzero before it writes anything.
        Dim mstCustomerCd As String                                     '顧客コード
        Dim mstHouseCd As String                                        '物件コード
        ' Logs are written to the folder of the imported CSV, not to the CSV path itself.
        Dim sPath As String = System.IO.Path.GetDirectoryName(filePath) 'ログ出力用ファイルパス
        Dim objLog As New Log                                           'ログ出力クラス
        ' These code variables are declared outside the row loop, so they are not reset between
        ' rows. The SQL uses whatever they hold after that row's checkPersonAndGroupExist calls.
        Dim receptionistCd As String = ""                               '受付者コード
        Dim receptionistGrpCd As String = ""                            '受付者グループコード
        Dim salesmanCd As String = ""                                   '営業者コード
        Dim salesmanGrpCd As String = ""                                '営業者グループコード
        Dim businessCd As String                                        '業務コード
        ' Filled by checkPersonAndGroupExist only when column 12 of the row is non-empty. The same
        ' variable is also passed in the last-updater checks further down.
        Dim investigationDivCd As String = ""                           '調査者コード
        Dim investigationGroupDivCd As String = ""                      '調査者グループコード
        '重複チェック用ハッシュテーブル作成
        Dim hashInsKey As New Hashtable()

        'スキップ対象行格納用配列
        Dim arrListErrBusiness As New ArrayList
        ' Second pipe-separated field of an arrListOverlap entry. The update only continues while
        ' it equals "1".
        Dim businessRotateCd As String
        ' Set to True before each row's update loop and cleared on the first entry whose status is
        ' not "1". It alone decides whether an updated row adds to procCount.
        Dim enableFlg As Boolean

        '初期設定(ANSI_DEFAULTS OFF設定)
        sql = New System.Text.StringBuilder
        ' Runs once, before any row is read, so the setting is issued ahead of every SELECT,
        ' UPDATE and INSERT that follows on sqlCn.
        sql.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sql.ToString())

        'CSVファイルデータの数分ループ
        For i = 0 To csvRecords.Count - 1

            '列数チェック（営業テーブル）
            If csvRecords(i).Length <> eColumns.TBL_MST_PERSONS_TARGET Then
                ' Row numbers are stored as strings from CStr(i + 1). The second pass looks them
                ' up with Contains on the same text, so the two formats must stay identical.
                arrListErrBusiness.Add(CStr(i + 1))
                ' TimeString adds the current time of day to each log line, after the 1-based row
                ' number in brackets.
                objLog.writeLog(sPath, "●引合・折衝中情報：CSVファイルは正しくありません。登録をスキップしました。[" & (i + 1).ToString & "](" & TimeString & ")")
                ' A row with the wrong column count never reaches validation or duplicate
                ' detection, so it adds no key to hashInsKey.
                Continue For
            End If

            'データチェック処理
            Dim enableData As Boolean = True '正常データフラグ
            'マスタ存在チェック
            objErrCheck.CheckMstSales(csvRecords(i), objLog, sPath, i, enableData)
            '桁数チェック
            objErrCheck.CheckLengthSales(csvRecords(i), objLog, sPath, i, enableData)
            'フォーマットチェック
            objErrCheck.CheckFormatSales(csvRecords(i), objLog, sPath, i, enableData)

            ' All three checks run before the flag is read, so a row is passed through each check
            ' even when an earlier one has already failed it.
            If enableData = False Then
                '戻り値がfalseの時は次のループへ
                arrListErrBusiness.Add(CStr(i + 1))
                ' Invalid rows are excluded before duplicate detection. An invalid row therefore
                ' cannot mark a valid row as a CSV duplicate.
                Continue For
            End If

            '重複チェック処理
            If import_proc_type = "2" Then

                ' Duplicate detection happens only for import type "2". For any other type, the
                ' first pass only collects structurally or data-invalid rows.
                Dim customerName As String
                Dim tel As String
                Dim houseName As String
                Dim receptionistDate As String
                Dim receptionistGrpName As String
                Dim receptionistName As String
                Dim salesmanGrpName As String
                Dim salesmanName As String
                Dim inquiryDiv As String
                Dim estimateMoney As String
                Dim construction_form As String
                Dim cost As String

                ' Keys from all checks share hashInsKey. The prefixes "CSV|", "DB_CUS|",
                ' "DB_HOUSE|" and "DB_SALES|" let the pass after the loop tell the kinds apart.
                Dim customerKey As String
                Dim sqlSelect As String

                '顧客情報取得
                tel = objUtil.CheckTextEscape(csvRecords(i)(1).ToString.Trim(Chr(34)))
                ' Column map used by the key: 0 customer name, 1 phone, 2 house name, 3 reception
                ' date, 4/5 receptionist and group, 6/7 salesman and group, 8 inquiry type, 10
                ' construction form, 22 estimate money, 23 cost.
                customerName = objUtil.CheckTextEscape(csvRecords(i)(0).ToString.Trim(Chr(34)))
                houseName = objUtil.CheckTextEscape(csvRecords(i)(2).ToString.Trim(Chr(34)))
                receptionistName = objUtil.CheckTextEscape(csvRecords(i)(4)).Trim(Chr(34))
                receptionistGrpName = objUtil.CheckTextEscape(csvRecords(i)(5)).Trim(Chr(34))
                salesmanName = objUtil.CheckTextEscape(csvRecords(i)(6)).Trim(Chr(34))
                salesmanGrpName = objUtil.CheckTextEscape(csvRecords(i)(7)).Trim(Chr(34))
                receptionistDate = objUtil.CheckTextEscape(csvRecords(i)(3).ToString.Trim(Chr(34)))
                ' Rewrites the date as yyyy/MM/dd, so different spellings of the same day give one
                ' key and fit the " 00:00:00" suffix added in the business query. CDate throws on
                ' text it cannot read as a date; nothing here catches it.
                receptionistDate = CDate(receptionistDate).ToString("yyyy/MM/dd")
                inquiryDiv = objUtil.CheckTextEscape(csvRecords(i)(8)).Trim(Chr(34))
                estimateMoney = objUtil.CheckTextEscape(csvRecords(i)(22)).Trim(Chr(34))
                cost = objUtil.CheckTextEscape(csvRecords(i)(23)).Trim(Chr(34))
                construction_form = objUtil.CheckTextEscape(csvRecords(i)(10)).Trim(Chr(34))

                'Key作成
                customerKey = "CSV"
                ' Concatenates the twelve fields with "|" in a fixed order. Two rows equal in all
                ' twelve fields produce the same key, while a difference in any one field, such as
                ' cost, keeps them apart.
                customerKey = customerKey & "|" & customerName
                customerKey = customerKey & "|" & tel
                customerKey = customerKey & "|" & houseName
                customerKey = customerKey & "|" & receptionistGrpName
                customerKey = customerKey & "|" & receptionistName
                customerKey = customerKey & "|" & salesmanGrpName
                customerKey = customerKey & "|" & salesmanName
                customerKey = customerKey & "|" & receptionistDate
                customerKey = customerKey & "|" & inquiryDiv
                customerKey = customerKey & "|" & construction_form
                customerKey = customerKey & "|" & estimateMoney
                customerKey = customerKey & "|" & cost
                'CSVファイル内重複チェック
                If hashInsKey.ContainsKey(customerKey) = False Then
                    ' The first occurrence stores its row number and later ones append "|n". For
                    ' example, identical rows 3 and 7 leave the value "3|7", which the pass after
                    ' the loop splits into two rows to skip.
                    hashInsKey.Add(customerKey, CStr(i + 1))
                Else
                    ' The Hashtable value is an Object, so & concatenates it as text with the new
                    ' row number.
                    hashInsKey(customerKey) = hashInsKey(customerKey) & "|" & CStr(i + 1)
                End If

                'データベース重複チェック
                Dim businessDataKey As String = "DB_CUS" _
                                      & "|" & customerName _
                                      & "|" & tel
                ' The house key extends the customer key with the house name, so an ambiguous
                ' house is reported separately from an ambiguous customer.
                Dim houseDataKey As String = "DB_HOUSE|" & customerName _
                                      & "|" & tel _
                                      & "|" & houseName

                ' Holds a hashtable key, not SQL text. It has the same twelve fields as
                ' customerKey but the "DB_SALES" prefix, so it marks ambiguity in the database
                ' rather than in the file.
                sqlSelect = "DB_SALES"
                sqlSelect = sqlSelect & "|" & customerName
                sqlSelect = sqlSelect & "|" & tel
                sqlSelect = sqlSelect & "|" & houseName
                sqlSelect = sqlSelect & "|" & receptionistGrpName
                sqlSelect = sqlSelect & "|" & receptionistName
                sqlSelect = sqlSelect & "|" & salesmanGrpName
                sqlSelect = sqlSelect & "|" & salesmanName
                sqlSelect = sqlSelect & "|" & receptionistDate
                sqlSelect = sqlSelect & "|" & inquiryDiv
                sqlSelect = sqlSelect & "|" & construction_form
                sqlSelect = sqlSelect & "|" & estimateMoney
                sqlSelect = sqlSelect & "|" & cost


                ' The number of matching customers chooses the case. More than one records an
                ' ambiguity, exactly one goes on to the house lookup, and zero records nothing,
                ' leaving the decision to the second pass.
                Dim sql2 As String = " SELECT CUSTOMER_CD FROM TBL_CUSTOMER WHERE PHONE='" & tel & "' AND NAME = '" & customerName & "'"
                Dim dsData As New DataSet
                ' Only Tables(0) of the filled DataSet is read afterwards.
                sqlCn.SelectSql(sql2, dsData)

                '複数行数の場合
                If dsData.Tables(0).Rows.Count > 1 Then

                    '初めて重複する場合
                    If hashInsKey.ContainsKey(businessDataKey) = False Then
                        ' Unlike CSV keys, a DB_CUS key needs only one row number to cause
                        ' skipping. Any row whose customer matches several database records is
                        ' dropped.
                        hashInsKey.Add(businessDataKey, (i + 1).ToString)
                    Else
                        hashInsKey(businessDataKey) = hashInsKey(businessDataKey) & "|" & (i + 1).ToString
                    End If

                    '一意に特定可能な場合
                ElseIf dsData.Tables(0).Rows.Count = 1 Then
                    ' A single match gives the customer code that limits the house and business
                    ' lookups below.
                    Dim customerCd As String = dsData.Tables(0).Rows(0)("CUSTOMER_CD")
                    sql2 = " SELECT "
                    sql2 = sql2 & " HOUSE_CD "
                    sql2 = sql2 & " FROM "
                    sql2 = sql2 & " TBL_HOUSE "
                    sql2 = sql2 & " WHERE "
                    sql2 = sql2 & " CUSTOMER_CD ='" & customerCd & "'"
                    sql2 = sql2 & " AND PHONE = '" & houseName & "' "
                    dsData = New DataSet
                    ' A fresh DataSet for each query means Tables(0) always holds the latest
                    ' result, not rows left over from the previous lookup.
                    sqlCn.SelectSql(sql2, dsData)

                    '複数行数の場合
                    If dsData.Tables(0).Rows.Count > 1 Then

                        '初めて重複する場合
                        If hashInsKey.ContainsKey(houseDataKey) = False Then
                            ' Same pattern as the customer key: the first row number is stored,
                            ' and repeats are appended after "|".
                            hashInsKey.Add(houseDataKey, (i + 1).ToString)
                        Else
                            hashInsKey(houseDataKey) = hashInsKey(houseDataKey) & "|" & (i + 1).ToString
                        End If

                        '一意に特定可能な場合
                    ElseIf dsData.Tables(0).Rows.Count = 1 Then
                        ' The one matching house code narrows the business lookup to this customer
                        ' and house.
                        Dim houseCd As String = dsData.Tables(0).Rows(0)("HOUSE_CD")
                        sql2 = " SELECT A.BUSINESS_CD "
                        ' Joins each business record to its estimate by BUSINESS_CD, so money and
                        ' cost can be compared in the same query as the business fields.
                        sql2 = sql2 & " FROM TBL_BUSINESS A,TBL_ESTIMATE B "
                        sql2 = sql2 & " WHERE A.BUSINESS_CD = B.BUSINESS_CD "
                        sql2 = sql2 & " AND A.CUSTOMER_CD = '" & customerCd & "' "
                        sql2 = sql2 & " AND A.HOUSE_CD = '" & houseCd & "' "
                        ' Uses the normalized yyyy/MM/dd date plus midnight, so it matches a
                        ' RECEPTIONIST_DATE stored for that day at 00:00:00.
                        sql2 = sql2 & " AND A.RECEPTIONIST_DATE = '" & receptionistDate & " 00:00:00' "
                        sql2 = sql2 & " AND A.RECEPTIONIST_GROUP_NAME = '" & receptionistGrpName & "' "
                        sql2 = sql2 & " AND A.RECEPTIONIST_NAME = '" & receptionistName & "' "
                        sql2 = sql2 & " AND A.SALESMAN_GROUP_NAME = '" & salesmanGrpName & "' "
                        sql2 = sql2 & " AND A.SALESMAN_NAME = '" & salesmanName & "' "
                        sql2 = sql2 & " AND A.INQUIRY_DIV = '" & inquiryDiv & "' "
                        sql2 = sql2 & " AND A.CONSTRUCTION_FORM = '" & construction_form & "' "
                        sql2 = sql2 & " AND B.ESTIMATE_MONEY = '" & estimateMoney & "' "
                        sql2 = sql2 & " AND B.COST = '" & cost & "' "
                        dsData = New DataSet
                        ' Only a result of more than one row is recorded. Zero or one match passes
                        ' through, and OverlapBusiness decides in the second pass whether to
                        ' update or insert.
                        sqlCn.SelectSql(sql2, dsData)

                        '複数行数の場合
                        If dsData.Tables(0).Rows.Count > 1 Then

                            '初めて重複する場合
                            If hashInsKey.ContainsKey(sqlSelect) = False Then
                                ' Rows recorded under a DB_SALES key are skipped entirely in the
                                ' second pass.
                                hashInsKey.Add(sqlSelect, (i + 1).ToString)
                            Else
                                hashInsKey(sqlSelect) = hashInsKey(sqlSelect) & "|" & (i + 1).ToString
                            End If
                        End If
                    End If
                End If
            End If

        Next

        '重複データのチェック
        If import_proc_type = "2" Then

            ' Runs after all rows are keyed, so a CSV duplicate is known in full before anything
            ' is written. Hashtable enumeration order is unspecified, so skip messages need not
            ' appear in row order.
            For Each ch As DictionaryEntry In hashInsKey
                Dim keyTxt As String = CType(ch.Key, String)
                Dim valueTxt As String = CType(ch.Value, String)

                ' The prefix test decides which rule and message apply. Keys from the same family
                ' share a prefix because each was built starting with it.
                If keyTxt.StartsWith("CSV|") Then
                    Dim arrRows As String() = valueTxt.Split(CChar("|"))
                    ' A CSV key is a duplicate only when it collected at least two row numbers.
                    ' Then every one of those rows is skipped, including the first.
                    If arrRows.Length > 1 Then
                        For Each txt As String In arrRows
                            arrListErrBusiness.Add(txt)
                            objLog.writeLog(sPath, "●引合・折衝中情報：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" & txt & "](" & TimeString & ")")
                        Next
                    End If
                ElseIf keyTxt.StartsWith("DB_CUS|") Then
                    ' A database-ambiguity key is skipped even with a single row number, since the
                    ' key exists only when a lookup returned more than one record.
                    Dim arrRows As String() = valueTxt.Split(CChar("|"))
                    For Each txt As String In arrRows
                        arrListErrBusiness.Add(txt)
                        objLog.writeLog(sPath, "●引合・折衝中情報：顧客情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & txt & "](" & TimeString & ")")
                    Next
                ElseIf keyTxt.StartsWith("DB_HOUSE|") Then
                    ' Rows whose house matched several records for the resolved customer are
                    ' skipped.
                    Dim arrRows As String() = valueTxt.Split(CChar("|"))
                    For Each txt As String In arrRows
                        arrListErrBusiness.Add(txt)
                        objLog.writeLog(sPath, "●引合・折衝中情報：物件情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & txt & "](" & TimeString & ")")
                    Next
                ElseIf keyTxt.StartsWith("DB_SALES|") Then
                    ' Rows whose full twelve-field business match found several existing records
                    ' are skipped.
                    Dim arrRows As String() = valueTxt.Split(CChar("|"))
                    For Each txt As String In arrRows
                        arrListErrBusiness.Add(txt)
                        objLog.writeLog(sPath, "●引合・折衝中情報：引合・折衝中情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & txt & "](" & TimeString & ")")
                    Next
                End If
            Next
        End If

        'CSVファイルデータの数分ループ
        For i = 0 To csvRecords.Count - 1

            ' A row can appear several times in arrListErrBusiness, for example as a CSV duplicate
            ' and as a database ambiguity. Contains still finds it, and the row is skipped once.
            If arrListErrBusiness.Contains(CStr(i + 1)) Then
                'スキップ対象行は登録しない
            Else
                ' Only the fields needed for the customer and house lookups are read here.
                ' Everything else is read straight from csvRecords where it is used.
                Dim customerName As String
                Dim tel As String
                Dim houseName As String
                Dim receptionistDate As String

                '顧客情報取得
                tel = objUtil.CheckTextEscape(csvRecords(i)(1).ToString.Trim(Chr(34)))
                customerName = objUtil.CheckTextEscape(csvRecords(i)(0).ToString.Trim(Chr(34)))
                houseName = objUtil.CheckTextEscape(csvRecords(i)(2).ToString.Trim(Chr(34)))

                ' The house lookup depends on the customer code just found, so the two calls must
                ' stay in this order.
                mstCustomerCd = GetCustomerCd(sqlCn, tel, customerName)
                mstHouseCd = GetHouseCd(sqlCn, houseName, mstCustomerCd)

                '受付者グループ、受付者が営業者マスタに登録されているかチェック
                checkPersonAndGroupExist(sqlCn, _
                                         objUtil.CheckTextEscape(csvRecords(i)(4)).Trim(Chr(34)), _
                                         objUtil.CheckTextEscape(csvRecords(i)(5)).Trim(Chr(34)), _
                                         receptionistCd, receptionistGrpCd)

                '営業者グループ、営業者が営業者マスタに登録されているかチェック
                checkPersonAndGroupExist(sqlCn, _
                                         objUtil.CheckTextEscape(csvRecords(i)(6)).Trim(Chr(34)), _
                                         objUtil.CheckTextEscape(csvRecords(i)(7)).Trim(Chr(34)), _
                                         salesmanCd, salesmanGrpCd)

                ' Unlike the first pass, the raw CSV date text is not normalized through CDate
                ' here. Only the midnight time suffix is appended before it is passed to
                ' OverlapBusiness.
                receptionistDate = objUtil.CheckTextEscape(csvRecords(i)(3).ToString.Trim(Chr(34)))
                receptionistDate = receptionistDate + " 00:00:00"

                'データベース業務コードの重複チェック
                Dim arrListOverlap As New ArrayList
                ' A result of False takes the update branch, which works through the
                ' "businessCd|status" entries this call leaves in arrListOverlap. Any other result
                ' takes the insert branch. Columns 8, 22, 23 and 10 are the same fields the
                ' first-pass duplicate query compares.
                If OverlapBusiness(sqlCn, _
                                   mstCustomerCd, _
                                   mstHouseCd, _
                                   receptionistDate, _
                                   receptionistCd, _
                                   salesmanCd, _
                                   objUtil.CheckTextEscape(csvRecords(i)(8).ToString.Trim(Chr(34))), _
                                   objUtil.CheckTextEscape(csvRecords(i)(22).ToString.Trim(Chr(34))), _
                                   objUtil.CheckTextEscape(csvRecords(i)(23).ToString.Trim(Chr(34))), _
                                   objUtil.CheckTextEscape(csvRecords(i)(10).ToString.Trim(Chr(34))), _
                                   objLog, sPath, i, arrListOverlap) = False Then

                    ' When import_proc_type is not "2" and OverlapBusiness returned False, the row
                    ' is neither updated nor counted, and no message is written here.
                    If import_proc_type = "2" Then
                        '参照方式が集計ツールの場合

                        'ランク、問合せ区分マスタ存在チェック
                        checkBusinessRankExists(sqlCn, _
                                       objUtil.CheckTextEscape(csvRecords(i)(9).ToString.Trim(Chr(34))))
                        ' Column 9 is checked as the rank and column 8 as the inquiry type. The
                        ' same two columns are written to RANK and INQUIRY_DIV.
                        checkInquiryDivExists(sqlCn, _
                                       objUtil.CheckTextEscape(csvRecords(i)(8).ToString.Trim(Chr(34))))

                        'ダイヤルなし対応　仮名マスタに設定されていない場合、追加する
                        InsertMstNameForKJT(sqlCn, CType(csvRecords(i)(10), String))

                        '調査者、調査者グループが営業者マスタに登録されているかチェック
                        If csvRecords(i)(12).ToString.Trim(Chr(34)) <> "" Then
                            ' Investigator name (13) and group (14) are resolved only when an
                            ' investigation date (12) is present. Otherwise the codes keep the
                            ' values they held before.
                            checkPersonAndGroupExist(sqlCn, _
                                                     objUtil.CheckTextEscape(csvRecords(i)(13)).Trim(Chr(34)), _
                                                     objUtil.CheckTextEscape(csvRecords(i)(14)).Trim(Chr(34)), _
                                                     investigationDivCd, investigationGroupDivCd)
                        End If

                        'フラグ
                        enableFlg = True
                        'arrListOverlapとDBに一致するデータがある場合、更新
                        For k = 0 To arrListOverlap.Count - 1
                            ' Each entry is split on "|". Field 0 is the business code to update
                            ' and field 1 is its status, so an entry without a "|" would fail at
                            ' index 1.
                            Dim strBusiness As String = arrListOverlap(k)
                            Dim arrBusiness As String() = strBusiness.Split(CChar("|"))
                            businessCd = arrBusiness(0)
                            businessRotateCd = arrBusiness(1)
                            '業務テーブルのステータスが'1'以外の場合、スキップ
                            If businessRotateCd <> "1" Then
                                objLog.writeLog(sPath, "●引合・折衝中情報：引合・折衝中情報のステータスが異なります。登録をスキップしました。[" & CStr(i + 1) & "](" & TimeString & ")")
                                enableFlg = False
                                Exit For
                            End If

                            ' Rewrites only the people, rank, memo and investigation columns.
                            ' Customer, house, date, inquiry type and construction form are left
                            ' as they are, since they were part of the match.
                            sql = New System.Text.StringBuilder
                            sql.Append(" UPDATE TBL_BUSINESS ")
                            sql.Append(" SET ")
                            sql.Append(" RECEPTIONIST_CD")
                            sql.Append(" = '" & objUtil.CheckTextEscape(receptionistCd) & "'")
                            sql.Append(",RECEPTIONIST_NAME")
                            sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(4).ToString.Trim(Chr(34))) & "'")
                            sql.Append(",RECEPTIONIST_GROUP_CD")
                            sql.Append(" = '" & objUtil.CheckTextEscape(receptionistGrpCd) & "'")
                            sql.Append(",RECEPTIONIST_GROUP_NAME")
                            sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(5).ToString.Trim(Chr(34))) & "'")
                            sql.Append(",SALESMAN_CD")
                            sql.Append(" = '" & objUtil.CheckTextEscape(salesmanCd) & "'")
                            sql.Append(",SALESMAN_NAME")
                            sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(6).ToString.Trim(Chr(34))) & "'")
                            sql.Append(",SALESMAN_GROUP_CD")
                            sql.Append(" = '" & objUtil.CheckTextEscape(salesmanGrpCd) & "'")
                            sql.Append(",SALESMAN_GROUP_NAME")
                            sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(7).ToString.Trim(Chr(34))) & "'")
                            sql.Append(",RANK")
                            sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(9).ToString.Trim(Chr(34))) & "'")
                            sql.Append(",MEMO")
                            '20140710 メモが空欄の場合空欄で更新する
                            sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(11).ToString.Trim(Chr(34))) & "'")
                            sql.Append(",INVESTIGATION_DATE")
                            '調査日が空欄の場合
                            If objUtil.CheckTextEscape(csvRecords(i)(12).ToString.Trim(Chr(34))) = "" Then
                                sql.Append(" = NULL ")
                            Else
                                sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(12).ToString.Trim(Chr(34))) & "'")
                            End If

                            sql.Append(",INVESTIGATION_PERSON")
                            sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(13).ToString.Trim(Chr(34))) & "'")
                            sql.Append(",INVESTIGATION_GROUP_NAME")
                            sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(14).ToString.Trim(Chr(34))) & "'")
                            sql.Append(",INVESTIGATION_MEMO")
                            sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(15).ToString.Trim(Chr(34))) & "'")
                            sql.Append(" WHERE ")
                            ' Updates only the record named by this arrListOverlap entry, so
                            ' several entries lead to several separate UPDATE statements.
                            sql.Append(" BUSINESS_CD = '" & businessCd & "'")

                            sqlCn.ExecSql(sql.ToString())

                            '業務テーブル以外の更新
                            '最終更新者、最終更新者グループ
                            checkPersonAndGroupExist(sqlCn, _
                                                     objUtil.CheckTextEscape(csvRecords(i)(18)).Trim(Chr(34)), _
                                                     objUtil.CheckTextEscape(csvRecords(i)(19)).Trim(Chr(34)), _
                                                     investigationDivCd, investigationDivCd)

                            '見積テーブル更新
                            sql = New System.Text.StringBuilder
                            ' The estimate row is updated under the same BUSINESS_CD as the
                            ' business row just changed. Columns 16 to 23 and 26 of the CSV supply
                            ' its values.
                            sql.Append(" UPDATE TBL_ESTIMATE ")
                            sql.Append(" SET ")
                            sql.Append(" CONSTRUCTION_NAME")
                            sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(16).ToString.Trim(Chr(34))) & "'")

                            sql.Append(",ESTIMATE_DATE")
                            ' Each optional date column (17, 20, 21) becomes NULL when empty and a
                            ' quoted literal otherwise.
                            If objUtil.CheckTextEscape(csvRecords(i)(17).ToString.Trim(Chr(34))) = "" Then
                                sql.Append(" = NULL ")
                            Else
                                sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(17).ToString.Trim(Chr(34))) & "'")
                            End If

                            '20140805 見積者を登録
                            sql.Append(",ESTIMATOR")
                            sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(18).ToString.Trim(Chr(34))) & "'")

                            '20140805 見積者グループ名を登録
                            sql.Append(",ESTIMATOR_GROUP_NAME")
                            sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(19).ToString.Trim(Chr(34))) & "'")

                            sql.Append(",ORDER_EXPECTED_DATE")
                            If objUtil.CheckTextEscape(csvRecords(i)(20).ToString.Trim(Chr(34))) = "" Then
                                sql.Append(" = NULL ")
                            Else
                                sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(20).ToString.Trim(Chr(34))) & "'")
                            End If

                            sql.Append(",COMPLETION_EXPECTED_DATE")
                            If objUtil.CheckTextEscape(csvRecords(i)(21).ToString.Trim(Chr(34))) = "" Then
                                sql.Append(" = NULL ")
                            Else
                                sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(21).ToString.Trim(Chr(34))) & "'")
                            End If


                            ' Money and cost are read again here rather than reused from the first
                            ' pass. Empty values become "0" so that CInt below gets a number.
                            Dim est_money As String = objUtil.CheckTextEscape(csvRecords(i)(22).ToString.Trim(Chr(34)))
                            Dim cost_money As String = objUtil.CheckTextEscape(csvRecords(i)(23).ToString.Trim(Chr(34)))

                            If est_money = "" Then
                                est_money = "0"
                            End If

                            If cost_money = "" Then
                                cost_money = "0"
                            End If


                            Dim margin As String = ""                       '粗利額
                            Dim marginRate As String = "0"                  '粗利率
                            ' Gross margin is an integer difference, for example money 150000 and
                            ' cost 120000 give "30000". CInt overflows for values outside the
                            ' Integer range.
                            margin = (CInt(est_money) - CInt(cost_money)).ToString

                            ' The rate stays "0" when margin is "0" or money is 0. For example, an
                            ' empty money field and cost 5000 give margin "-5000" and rate "0",
                            ' because dividing by zero would yield Infinity.
                            If margin <> "0" AndAlso CDbl(est_money) <> 0 Then
                                ' The ratio is passed to ToRoundDown with 3 and then multiplied by
                                ' 100. A ratio of 0.2, from the example above, is written as 20.
                                marginRate = (objUtil.ToRoundDown(CDbl(margin) / CDbl(est_money), 3) * 100).ToString
                            End If

                            sql.Append(",ESTIMATE_MONEY")
                            sql.Append(" = '" & est_money & "'")
                            sql.Append(",COST")
                            sql.Append(" = '" & cost_money & "'")
                            sql.Append(",GROSS_MARGIN")
                            sql.Append(" = '" & margin & "'")
                            sql.Append(",GROSS_MARGIN_RATE")
                            sql.Append(" = '" & marginRate & "'")

                            sql.Append(",MEMO")
                            ' Column 26 holds the estimate memo, separate from the business memo
                            ' taken from column 11.
                            sql.Append(" = '" & objUtil.CheckTextEscape(csvRecords(i)(26).ToString.Trim(Chr(34))) & "'")

                            sql.Append(" WHERE ")
                            sql.Append(" BUSINESS_CD = '" & businessCd & "'")

                            ' Executed once for each matching business code, right after that
                            ' code's TBL_BUSINESS update.
                            sqlCn.ExecSql(sql.ToString())
                        Next
                        ' A CSV row counts once however many records it updated. An empty
                        ' arrListOverlap leaves the flag True, so the row is counted even though
                        ' nothing was written.
                        If enableFlg = True Then
                            '正常終了した場合
                            procCount = procCount + 1
                        End If
                    End If
                Else
                    ' A new business record needs both a customer and a house already in the
                    ' database. Otherwise the row is only logged.
                    If mstCustomerCd <> 0 And mstHouseCd <> 0 Then

                        'ランク、問合せ区分マスタ存在チェック
                        checkBusinessRankExists(sqlCn, _
                                       objUtil.CheckTextEscape(csvRecords(i)(9).ToString.Trim(Chr(34))))
                        ' Same master checks as in the update branch, run before anything is
                        ' inserted for the row.
                        checkInquiryDivExists(sqlCn, _
                                       objUtil.CheckTextEscape(csvRecords(i)(8).ToString.Trim(Chr(34))))

                        'ダイヤルなし対応　仮名マスタに設定されていない場合、追加する
                        InsertMstNameForKJT(sqlCn, CType(csvRecords(i)(10), String))

                        '調査者、調査者グループが営業者マスタに登録されているかチェック
                        If csvRecords(i)(12).ToString.Trim(Chr(34)) <> "" Then
                            ' Investigator codes are resolved only when an investigation date is
                            ' present, as in the update branch.
                            checkPersonAndGroupExist(sqlCn, _
                                                     objUtil.CheckTextEscape(csvRecords(i)(13)).Trim(Chr(34)), _
                                                     objUtil.CheckTextEscape(csvRecords(i)(14)).Trim(Chr(34)), _
                                                     investigationDivCd, investigationGroupDivCd)
                        End If

                        '営業用業務コード新規採番
                        maxBusinessCd = GetMaxCodeBusiness(sqlCn)

                        '業務テーブル登録
                        sql = New System.Text.StringBuilder
                        ' The values list below must follow this column order exactly. BUSINESS_CD
                        ' comes from GetMaxCodeBusiness, called just before this statement.
                        sql.Append("INSERT INTO TBL_BUSINESS ")
                        sql.Append("(")
                        sql.Append(" BUSINESS_CD")
                        sql.Append(",CUSTOMER_CD")
                        sql.Append(",HOUSE_CD")
                        sql.Append(",RECEPTIONIST_DATE")
                        sql.Append(",RECEPTIONIST_CD")
                        sql.Append(",RECEPTIONIST_NAME")
                        sql.Append(",RECEPTIONIST_GROUP_CD")
                        sql.Append(",RECEPTIONIST_GROUP_NAME")
                        sql.Append(",INQUIRY_DIV")
                        sql.Append(",CONSTRUCTION_FORM")
                        sql.Append(",STATUS")
                        sql.Append(",SALESMAN_CD")
                        sql.Append(",SALESMAN_NAME")
                        sql.Append(",SALESMAN_GROUP_CD")
                        sql.Append(",SALESMAN_GROUP_NAME")
                        sql.Append(",RANK")
                        sql.Append(",MEMO")

                        sql.Append(",INVESTIGATION_DATE")
                        sql.Append(",INVESTIGATION_PERSON")
                        sql.Append(",INVESTIGATION_GROUP_NAME")
                        sql.Append(",INVESTIGATION_MEMO")

                        sql.Append(") values (")
                        sql.Append(" '" & maxBusinessCd & "'")
                        sql.Append(",'" & mstCustomerCd & "'")
                        sql.Append(",'" & mstHouseCd & "'")
                        ' An empty reception date becomes NULL. The comma is inside the literal,
                        ' so the values list keeps one entry per column either way.
                        If objUtil.CheckTextEscape(csvRecords(i)(3).ToString.Trim(Chr(34))) = "" Then
                            sql.Append(" ,NULL ")
                        Else
                            sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(3).ToString.Trim(Chr(34))) & "'")
                        End If
                        sql.Append(",'" & objUtil.CheckTextEscape(receptionistCd) & "'")
                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(4).ToString.Trim(Chr(34))) & "'")
                        sql.Append(",'" & objUtil.CheckTextEscape(receptionistGrpCd) & "'")
                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(5).ToString.Trim(Chr(34))) & "'")
                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(8).ToString.Trim(Chr(34))) & "'")
                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(10).ToString.Trim(Chr(34))) & "'")
                        ' New records start at STATUS '1', the only status the update branch
                        ' accepts. A later import can therefore update a record created by this
                        ' one while it keeps that status.
                        sql.Append(",'1'")
                        sql.Append(",'" & objUtil.CheckTextEscape(salesmanCd) & "'")
                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(6).ToString.Trim(Chr(34))) & "'")
                        sql.Append(",'" & objUtil.CheckTextEscape(salesmanGrpCd) & "'")
                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(7).ToString.Trim(Chr(34))) & "'")
                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(9).ToString.Trim(Chr(34))) & "'")
                        ' Column 11 becomes the business memo, and columns 12 to 15 the
                        ' investigation fields that follow.
                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(11).ToString.Trim(Chr(34))) & "'")


                        If objUtil.CheckTextEscape(csvRecords(i)(12).ToString.Trim(Chr(34))) = "" Then
                            sql.Append(" ,NULL ")
                        Else
                            sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(12).ToString.Trim(Chr(34))) & "'")
                        End If

                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(13).ToString.Trim(Chr(34))) & "'")
                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(14).ToString.Trim(Chr(34))) & "'")
                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(15).ToString.Trim(Chr(34))) & "'")

                        sql.Append(")")

                        ' The business row is written before the estimate row that reuses
                        ' maxBusinessCd.
                        sqlCn.ExecSql(sql.ToString())

                        '業務テーブル以外の登録
                        '最終更新者、最終更新者グループ
                        checkPersonAndGroupExist(sqlCn, _
                                                 objUtil.CheckTextEscape(csvRecords(i)(18)).Trim(Chr(34)), _
                                                 objUtil.CheckTextEscape(csvRecords(i)(19)).Trim(Chr(34)), _
                                                 investigationDivCd, investigationDivCd)

                        '見積テーブル登録
                        sql = New System.Text.StringBuilder
                        ' The estimate row is keyed by the same maxBusinessCd as the business row
                        ' just inserted. This pairing is what the duplicate query's join on
                        ' BUSINESS_CD relies on.
                        sql.Append("INSERT INTO TBL_ESTIMATE ")
                        sql.Append("(")
                        sql.Append(" BUSINESS_CD")
                        sql.Append(",CONSTRUCTION_NAME")
                        sql.Append(",ESTIMATE_DATE")

                        '20140805 見積者を登録
                        sql.Append(",ESTIMATOR")

                        '20140805 見積者グループ名を登録
                        sql.Append(",ESTIMATOR_GROUP_NAME")

                        sql.Append(",ORDER_EXPECTED_DATE")
                        sql.Append(",COMPLETION_EXPECTED_DATE")

                        sql.Append(",ESTIMATE_MONEY")
                        sql.Append(",COST")
                        sql.Append(",GROSS_MARGIN")
                        sql.Append(",GROSS_MARGIN_RATE")

                        sql.Append(",MEMO")
                        sql.Append(") values (")
                        sql.Append(" '" & maxBusinessCd & "'")
                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(16).ToString.Trim(Chr(34))) & "'")

                        ' Estimate date (17), order-expected date (20) and completion-expected
                        ' date (21) each become NULL when empty.
                        If objUtil.CheckTextEscape(csvRecords(i)(17).ToString.Trim(Chr(34))) = "" Then
                            sql.Append(" ,NULL ")
                        Else
                            sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(17).ToString.Trim(Chr(34))) & "'")
                        End If

                        '20140805 見積者を登録
                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(18).ToString.Trim(Chr(34))) & "'")

                        '20140805 見積者グループ名を登録
                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(19).ToString.Trim(Chr(34))) & "'")


                        If objUtil.CheckTextEscape(csvRecords(i)(20).ToString.Trim(Chr(34))) = "" Then
                            sql.Append(" ,NULL ")
                        Else
                            sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(20).ToString.Trim(Chr(34))) & "'")
                        End If

                        If objUtil.CheckTextEscape(csvRecords(i)(21).ToString.Trim(Chr(34))) = "" Then
                            sql.Append(" ,NULL ")
                        Else
                            sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(21).ToString.Trim(Chr(34))) & "'")
                        End If

                        ' Empty money or cost becomes "0" before the margin calculation, the same
                        ' as in the update branch.
                        Dim est_money As String = objUtil.CheckTextEscape(csvRecords(i)(22).ToString.Trim(Chr(34)))
                        Dim cost_money As String = objUtil.CheckTextEscape(csvRecords(i)(23).ToString.Trim(Chr(34)))

                        If est_money = "" Then
                            est_money = "0"
                        End If

                        If cost_money = "" Then
                            cost_money = "0"
                        End If


                        sql.Append(",'" & est_money & "'")

                        sql.Append(",'" & cost_money & "'")

                        Dim margin As String = ""                       '粗利額
                        Dim marginRate As String = "0"                  '粗利率
                        ' The margin and rate rules match the update branch. Money 150000 and cost
                        ' 120000 give margin "30000", and a ratio of 0.2 is stored as rate 20.
                        margin = (CInt(est_money) - CInt(cost_money)).ToString

                        If margin <> "0" AndAlso CDbl(est_money) <> 0 Then
                            marginRate = (objUtil.ToRoundDown(CDbl(margin) / CDbl(est_money), 3) * 100).ToString
                        End If

                        sql.Append(",'" & margin & "'")
                        sql.Append(",'" & marginRate & "'")

                        ' Column 26 is the estimate memo, the last value, matching MEMO at the end
                        ' of the column list.
                        sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(i)(26).ToString.Trim(Chr(34))) & "'")

                        sql.Append(")")

                        sqlCn.ExecSql(sql.ToString())
                        ' Counted only after both the business and estimate inserts have run for
                        ' this row.
                        procCount = procCount + 1
                    Else
                        ' Raised when the customer or house lookup returned 0. Those masters have
                        ' to be imported before business rows can be inserted.
                        objLog.writeLog(sPath, "●引合・折衝中情報：顧客情報、または物件情報が登録されていません。営業関連情報は、顧客情報、物件情報を登録した後に登録してください。登録をスキップしました。[" & (i + 1).ToString & "](" & TimeString & ")")
                    End If
                End If
            End If

        Next

    End Sub

#End Region

End Class
