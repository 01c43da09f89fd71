Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports System.Text
Imports System.Collections
Partial Public Class ObberexDBAccess

    ''' <summary>
    ''' 売上伝票を登録する
    ''' </summary>
    ''' <param name="sqlCn">BaseQueryクラス型のオブジェクト（参照渡し）</param>
    ''' <remarks></remarks>
    Public Sub SalesSlipInsert(ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)

        Const CSV_KEY_SEPERATE As String = "|"
        Dim oUtil As New Util()
        Dim oErrCheck As New ErrCheck()
        ' Log lines go into the folder that holds the imported CSV file, so each import's messages
        ' sit next to the file that caused them.
        Dim dirPath As String = System.IO.Path.GetDirectoryName(filePath)
        Dim oLog As New Log()

        ' Employee and group codes for the reception person and the sales person. They are
        ' declared once for the whole import rather than per row, are handed by reference to
        ' checkPersonAndGroupExist for each row, and are then written into TBL_BUSINESS on both
        ' the update and the insert path.
        Dim receptionist_cd As String = ""
        Dim receptionist_group_cd As String = ""
        Dim salesman_cd As String = ""
        Dim salesman_grouop_cd As String = ""

        'SQL文組み立て用
        Dim sqlSb As StringBuilder

        '工事担当者コード、工事所属コード
        Dim construction_cd As String = ""
        ' Filled by checkPersonAndGroupExist from columns 13 and 14 when column 12 holds a value,
        ' and again from columns 18 and 19 before the estimate write.
        Dim construction_group_cd As String = ""

        ' ANSI_DEFAULTS is switched off once, before any other statement of this method runs on
        ' sqlCn, so every later SELECT, UPDATE and INSERT below runs under those session settings.
        sqlSb = New StringBuilder
        sqlSb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sqlSb.ToString)

        '重複チェック
        Dim keytable As New Hashtable
        'チェック用
        Dim dbKeyCus As String
        ' Database-side duplicate keys. Each starts with its own prefix so the report pass can
        ' tell which check raised it: DB_CUS covers customer name and phone, DB_HOUSE adds the
        ' house phone, and DB_SALES carries the same 14 fields as the CSV key.
        Dim dbKeyHouse As String
        Dim dbKeySalesSlip As String
        ' Reused for each of the up to three lookups per row. A new DataSet is created before
        ' every SelectSql call so Tables(0) holds only the result of the query just run.
        Dim obberexCustomers As System.Data.DataSet
        ' Query text for the duplicate lookups. Values are spliced in as quoted literals after
        ' CheckTextEscape, so they must go through the same escaping used for the keys.
        Dim strSql As String
        ' Holds the 1-based row numbers, as strings, of rows the second pass must not write.
        ' Entries come from shape errors, failed checks and the duplicate report. The second pass
        ' tests membership with CStr(i + 1), so every entry must use the same text form; (i +
        ' 1).ToString gives the same text.
        Dim duplicateID As ArrayList = New ArrayList

        ' First pass. Every row is validated here, and duplicate keys are collected only in mode
        ' "2". No business, estimate or cancel table is written in this pass.
        For i As Integer = 0 To csvRecords.Count - 1

            ' A row whose field count differs from the TBL_BUSINESS4 column count is skipped
            ' before any column is read. This keeps the fixed column positions used below in step
            ' with the row layout.
            If csvRecords(i).Length <> DefForImportCsv.eColumns.TBL_BUSINESS4 Then
                duplicateID.Add(CStr(i + 1))
                ' Log lines carry the 1-based CSV row number and the current time, which lets a
                ' skipped row be traced back to the file.
                oLog.writeLog(dirPath, "●逸注情報：CSVファイルは正しくありません。登録をスキップしました。[" & CStr(i + 1) & "](" & DateAndTime.TimeString & ")")
                Continue For
            End If

            ' cont starts True and is passed to all three checks. Each check is called even after
            ' an earlier one has failed, and the row is dropped only if cont comes back False.
            Dim cont As Boolean = True

            'CSVファイルの内容チェック
            '必須入力チェック
            oErrCheck.CheckMstSalesSlip(csvRecords(i), oLog, dirPath, i, cont)
            '最大長チェック
            oErrCheck.CheckLengthSalesSlip(csvRecords(i), oLog, dirPath, i, cont)
            '属性チェック
            oErrCheck.CheckFormatSalesSlip(csvRecords(i), oLog, dirPath, i, cont)
            ' Rows that fail validation go into the same skip list as duplicates, so the second
            ' pass never writes them.
            If cont = False Then
                duplicateID.Add(CStr(i + 1))
                Continue For
            End If

            ' Only mode "2" can overwrite existing business records in the second pass. For that
            ' reason, duplicates inside the CSV and ambiguous matches in the database are
            ' collected only in that mode. In other modes this pass does validation only.
            If import_proc_type = "2" Then

                'CSVにおける重複チェック用キー取得
                Dim customerPhone As String = oUtil.CheckTextEscape((csvRecords(i)(1)).ToString.Trim(CChar("""")))
                ' Each field is stripped of surrounding double quotes and passed through
                ' CheckTextEscape. The same text then serves as part of the in-memory key and as a
                ' quoted literal in the lookup queries below.
                Dim customerName As String = oUtil.CheckTextEscape((csvRecords(i)(0)).ToString.Trim(CChar("""")))
                Dim housePhone As String = oUtil.CheckTextEscape((csvRecords(i)(2)).ToString.Trim(CChar("""")))
                Dim receptionistName As String = oUtil.CheckTextEscape(csvRecords(i)(4)).Trim(CChar(""""))
                Dim receptionistGroupName As String = oUtil.CheckTextEscape(csvRecords(i)(5)).Trim(CChar(""""))
                Dim salesmanName As String = oUtil.CheckTextEscape(csvRecords(i)(6)).Trim(CChar(""""))
                Dim salesmanGroupName As String = oUtil.CheckTextEscape(csvRecords(i)(7)).Trim(CChar(""""))
                Dim receptionistDate As String = oUtil.CheckTextEscape((csvRecords(i)(3)).ToString.Trim(CChar("""")))
                ' CDate throws on text it cannot read as a date, and nothing here catches it. By
                ' this point the row has passed the three checks. Reformatting to yyyy/MM/dd makes
                ' different spellings of the same day produce one key and one query literal.
                Dim parsedReceptionistDate As Date = CDate(receptionistDate)
                receptionistDate = parsedReceptionistDate.ToString("yyyy/MM/dd")
                Dim inquiryDiv As String = oUtil.CheckTextEscape(csvRecords(i)(8)).Trim(CChar(""""))
                Dim estimateMoney As String = oUtil.CheckTextEscape(csvRecords(i)(22)).Trim(CChar(""""))
                Dim estimateCost As String = oUtil.CheckTextEscape(csvRecords(i)(23)).Trim(CChar(""""))
                Dim constructionForm As String = oUtil.CheckTextEscape(csvRecords(i)(10)).Trim(CChar(""""))
                Dim cancelKind As String = oUtil.CheckTextEscape(csvRecords(i)(27)).Trim(CChar(""""))
                Dim cancelDate As String = oUtil.CheckTextEscape(csvRecords(i)(28)).Trim(CChar(""""))

                Dim dbKey As String

                ' The CSV key joins 14 fields in fixed order behind a "CSV" prefix. Two rows
                ' produce the same key only when all 14 trimmed and escaped fields match exactly.
                dbKey = "CSV"
                dbKey = dbKey & CSV_KEY_SEPERATE & customerName
                dbKey = dbKey & CSV_KEY_SEPERATE & customerPhone
                dbKey = dbKey & CSV_KEY_SEPERATE & housePhone
                dbKey = dbKey & CSV_KEY_SEPERATE & receptionistGroupName
                dbKey = dbKey & CSV_KEY_SEPERATE & receptionistName
                dbKey = dbKey & CSV_KEY_SEPERATE & salesmanGroupName
                dbKey = dbKey & CSV_KEY_SEPERATE & salesmanName
                dbKey = dbKey & CSV_KEY_SEPERATE & receptionistDate
                dbKey = dbKey & CSV_KEY_SEPERATE & inquiryDiv
                dbKey = dbKey & CSV_KEY_SEPERATE & constructionForm
                dbKey = dbKey & CSV_KEY_SEPERATE & estimateMoney
                dbKey = dbKey & CSV_KEY_SEPERATE & estimateCost
                dbKey = dbKey & CSV_KEY_SEPERATE & cancelKind
                dbKey = dbKey & CSV_KEY_SEPERATE & cancelDate

                ' The value collects row numbers. If rows 3 and 7 share a key, the first visit
                ' stores "3" and the second turns it into "3|7". The report pass later splits this
                ' into two numbers and skips both rows.
                If Not (keytable.ContainsKey(dbKey)) Then
                    keytable.Add(dbKey, CStr(i + 1))
                Else
                    keytable(dbKey) = keytable(dbKey) & CSV_KEY_SEPERATE & CStr(i + 1)
                End If

                'DATABASEにおける重複チェック用キー取得(顧客)

                dbKeyCus = "DB_CUS"
                ' The customer key holds only name and phone. Every CSV row for the same ambiguous
                ' customer therefore lands under one entry, whatever its other fields are.
                dbKeyCus = dbKeyCus & CSV_KEY_SEPERATE & customerName
                dbKeyCus = dbKeyCus & CSV_KEY_SEPERATE & customerPhone

                'DATABASEにおける重複チェック用キー取得(物件)

                dbKeyHouse = "DB_HOUSE"
                ' The house key extends the customer key with the house phone, so rows for
                ' different houses of one customer are kept apart.
                dbKeyHouse = dbKeyHouse & CSV_KEY_SEPERATE & customerName
                dbKeyHouse = dbKeyHouse & CSV_KEY_SEPERATE & customerPhone
                dbKeyHouse = dbKeyHouse & CSV_KEY_SEPERATE & housePhone

                'DATABASEにおける重複チェック用キー取得(逸注)

                dbKeySalesSlip = "DB_SALES"
                ' The sales key mirrors the 14-field CSV key under its own prefix. This lets the
                ' report pass word its log line differently for records already present in the
                ' database.
                dbKeySalesSlip = dbKeySalesSlip & CSV_KEY_SEPERATE & customerName
                dbKeySalesSlip = dbKeySalesSlip & CSV_KEY_SEPERATE & customerPhone
                dbKeySalesSlip = dbKeySalesSlip & CSV_KEY_SEPERATE & housePhone
                dbKeySalesSlip = dbKeySalesSlip & CSV_KEY_SEPERATE & receptionistGroupName
                dbKeySalesSlip = dbKeySalesSlip & CSV_KEY_SEPERATE & receptionistName
                dbKeySalesSlip = dbKeySalesSlip & CSV_KEY_SEPERATE & salesmanGroupName
                dbKeySalesSlip = dbKeySalesSlip & CSV_KEY_SEPERATE & salesmanName
                dbKeySalesSlip = dbKeySalesSlip & CSV_KEY_SEPERATE & receptionistDate
                dbKeySalesSlip = dbKeySalesSlip & CSV_KEY_SEPERATE & inquiryDiv
                dbKeySalesSlip = dbKeySalesSlip & CSV_KEY_SEPERATE & constructionForm
                dbKeySalesSlip = dbKeySalesSlip & CSV_KEY_SEPERATE & estimateMoney
                dbKeySalesSlip = dbKeySalesSlip & CSV_KEY_SEPERATE & estimateCost
                dbKeySalesSlip = dbKeySalesSlip & CSV_KEY_SEPERATE & cancelKind
                dbKeySalesSlip = dbKeySalesSlip & CSV_KEY_SEPERATE & cancelDate

                '顧客情報が同じなら
                strSql = " SELECT CUSTOMER_CD FROM TBL_CUSTOMER WHERE PHONE='" & customerPhone & "' AND NAME = '" & customerName & "'"
                ' Looks up the customer by exact phone and name. The row count decides the next
                ' step: more than one row means the customer is ambiguous and the row is flagged;
                ' exactly one means the house is checked next; none means nothing is flagged here
                ' and the row goes on to the second pass.
                obberexCustomers = New System.Data.DataSet
                sqlCn.SelectSql(strSql, obberexCustomers)

                ' Unlike the CSV key, a DB_ key needs only one row number to cause a skip. A
                ' single CSV row is enough when the database itself already holds two or more
                ' matching customers.
                If obberexCustomers.Tables(0).Rows.Count > 1 Then
                    '顧客情報が同じキーのデータが２件以上登録されている場合

                    '登録済みデータの重複チェックリストに追加する
                    If Not keytable.ContainsKey(dbKeyCus) Then
                        keytable.Add(dbKeyCus, (i + 1).ToString)
                    Else
                        keytable(dbKeyCus) = keytable(dbKeyCus) & CSV_KEY_SEPERATE & (i + 1).ToString
                    End If

                ElseIf obberexCustomers.Tables(0).Rows.Count = 1 Then

                    '顧客コード取得
                    Dim strCustomerCd As String = CStr(obberexCustomers.Tables(0).Rows(0).Item("CUSTOMER_CD"))

                    '物件情報が同じならば

                    strSql = " SELECT "
                    ' The house lookup is limited to the one customer code just found and matches
                    ' on the house phone. More than one hit is flagged under DB_HOUSE, and exactly
                    ' one leads on to the business lookup.
                    strSql += " HOUSE_CD "
                    strSql += " FROM "
                    strSql += " TBL_HOUSE "
                    strSql += " WHERE "
                    strSql += " CUSTOMER_CD ='" & strCustomerCd & "'"
                    strSql += " AND PHONE = '" & housePhone & "' "
                    obberexCustomers = New System.Data.DataSet
                    sqlCn.SelectSql(strSql, obberexCustomers)

                    If obberexCustomers.Tables(0).Rows.Count > 1 Then
                        '物件情報が同じキーのデータが２件以上登録されている場合

                        '登録済みデータの重複チェックリストに追加する
                        If Not keytable.ContainsKey(dbKeyHouse) Then
                            keytable.Add(dbKeyHouse, (i + 1).ToString)
                        Else
                            keytable(dbKeyHouse) = keytable(dbKeyHouse) & CSV_KEY_SEPERATE & (i + 1).ToString
                        End If

                    ElseIf obberexCustomers.Tables(0).Rows.Count = 1 Then

                        '物件コード取得
                        Dim strHouseCd As String = CStr(obberexCustomers.Tables(0).Rows(0).Item("HOUSE_CD"))

                        '逸注情報が同じならば
                        strSql = "SELECT A.BUSINESS_CD, A.STATUS "
                        ' TBL_BUSINESS is inner-joined to TBL_ESTIMATE and TBL_CANCEL on
                        ' BUSINESS_CD, so only business records that have both an estimate row and
                        ' a cancel row can match. All remaining fields are compared as quoted
                        ' text, including money, cost and the two dates.
                        strSql += " FROM TBL_BUSINESS A,TBL_ESTIMATE B,TBL_CANCEL C "
                        strSql += " WHERE A.BUSINESS_CD=B.BUSINESS_CD "
                        strSql += " AND A.BUSINESS_CD=C.BUSINESS_CD "
                        strSql += " AND A.CUSTOMER_CD='" & strCustomerCd & "' "
                        strSql += " AND A.HOUSE_CD='" & strHouseCd & "' "
                        strSql += " AND A.RECEPTIONIST_DATE='" & receptionistDate & "' "
                        strSql += " AND A.RECEPTIONIST_GROUP_NAME = '" & receptionistGroupName & "' "
                        strSql += " AND A.RECEPTIONIST_NAME = '" & receptionistName & "' "
                        strSql += " AND A.SALESMAN_GROUP_NAME = '" & salesmanGroupName & "' "
                        strSql += " AND A.SALESMAN_NAME = '" & salesmanName & "' "
                        strSql += " AND A.INQUIRY_DIV='" & inquiryDiv & "' "
                        strSql += " AND A.CONSTRUCTION_FORM='" & constructionForm & "' "
                        strSql += " AND B.ESTIMATE_MONEY='" & estimateMoney & "' "
                        strSql += " AND B.COST='" & estimateCost & "' "
                        strSql += " AND C.CANCEL_KIND='" & cancelKind & "' "
                        strSql += " AND C.CANCEL_DATE='" & cancelDate & "' "

                        obberexCustomers = New System.Data.DataSet
                        sqlCn.SelectSql(strSql, obberexCustomers)

                        ' Only two or more matching business records are flagged. Exactly one
                        ' match is not flagged here; OverlapCancel in the second pass decides
                        ' whether such a record is updated.
                        If obberexCustomers.Tables(0).Rows.Count > 1 Then
                            '逸注情報が同じキーのデータが２件以上登録されている場合

                            '登録済みデータの重複チェックリストに追加する
                            If Not keytable.ContainsKey(dbKeySalesSlip) Then
                                keytable.Add(dbKeySalesSlip, (i + 1).ToString)
                            Else
                                keytable(dbKeySalesSlip) = keytable(dbKeySalesSlip) & CSV_KEY_SEPERATE & (i + 1).ToString
                            End If

                        End If
                    End If
                End If
            End If

        Next

        ' The report pass runs in mode "2" only. It turns each keytable entry into skip-list
        ' entries plus one log line per row. Hashtable enumeration order is not defined, so the
        ' log lines need not follow CSV row order.
        If import_proc_type = "2" Then

            'エラーCSVログ登録(CSV重複)
            For Each itemCsv As DictionaryEntry In keytable

                ' Keys are the prefixed field strings, and values are the "|"-joined row numbers
                ' built in the first pass.
                Dim key As String = CStr(itemCsv.Key)
                Dim value As String = CStr(itemCsv.Value)
                Dim csvVal As String

                ' The prefix is tested together with the separator. This makes each branch pick up
                ' only the keys built under that exact prefix.
                If key.StartsWith("CSV" & CSV_KEY_SEPERATE) Then

                    ' Splitting on the separator restores the individual row numbers. For example,
                    ' "3|7" gives two entries.
                    Dim sCsvDuplicate As String() = value.Split(CChar(CSV_KEY_SEPERATE))
                    'CSVの重複データが存在する
                    If sCsvDuplicate.Length > 1 Then
                        For Each Str As String In sCsvDuplicate
                            csvVal = Str
                            duplicateID.Add(csvVal)
                            oLog.writeLog(dirPath, "●逸注情報：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" & csvVal & "](" & DateAndTime.TimeString & ")")
                        Next
                    End If
                ElseIf key.StartsWith("DB_CUS" & CSV_KEY_SEPERATE) Then
                    '顧客がDBに重複して登録されている
                    Dim db_cus As String() = value.Split(CChar(CSV_KEY_SEPERATE))
                    ' Every listed row is skipped, even when only one CSV row hit the ambiguous
                    ' customer.
                    For Each Str As String In db_cus
                        csvVal = Str
                        duplicateID.Add(csvVal)
                        oLog.writeLog(dirPath, "●逸注情報：顧客情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & csvVal & "](" & DateAndTime.TimeString & ")")
                    Next
                ElseIf key.StartsWith("DB_HOUSE" & CSV_KEY_SEPERATE) Then
                    '物件がDBに重複して登録されている
                    Dim db_House As String() = value.Split(CChar(CSV_KEY_SEPERATE))
                    ' As with customers, every row that reached an ambiguous house match is
                    ' skipped.
                    For Each Str As String In db_House
                        csvVal = Str
                        duplicateID.Add(csvVal)
                        oLog.writeLog(dirPath, "●逸注情報：物件情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & csvVal & "](" & DateAndTime.TimeString & ")")
                    Next
                ElseIf key.StartsWith("DB_SALES" & CSV_KEY_SEPERATE) Then
                    '逸注がDBに重複して登録されている
                    Dim db_sales As String() = value.Split(CChar(CSV_KEY_SEPERATE))
                    ' Rows that matched two or more existing business records are skipped, because
                    ' the update path could not tell which record to overwrite.
                    For Each Str As String In db_sales
                        csvVal = Str

                        duplicateID.Add(csvVal)
                        oLog.writeLog(dirPath, "●逸注情報：逸注情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & csvVal & "](" & DateAndTime.TimeString & ")")

                    Next
                End If
            Next

        End If

        ' Second pass. It writes every row that is not in duplicateID. A row number may appear in
        ' the list more than once, which does not change the Contains result.
        For i As Integer = 0 To csvRecords.Count - 1

            ' The skip test uses the same 1-based string form under which the first pass and the
            ' report pass stored the numbers.
            If duplicateID.Contains(CStr(i + 1)) Then
                Continue For
            End If

            ' The fields are read again here because the first-pass variables exist only inside
            ' that loop's mode "2" block. Customer and house codes are then looked up for every
            ' remaining row, in any mode, before the update-or-insert choice.
            Dim customerPhone As String = oUtil.CheckTextEscape((csvRecords(i)(1)).ToString.Trim(CChar("""")))
            Dim customerName As String = oUtil.CheckTextEscape((csvRecords(i)(0)).ToString.Trim(CChar("""")))
            Dim housePhone As String = oUtil.CheckTextEscape((csvRecords(i)(2)).ToString.Trim(CChar("""")))

            '顧客コード取得 
            Dim customerCd As String = GetCustomerCd(sqlCn, customerPhone, customerName)
            '物件コード取得 
            Dim houseCd As String = GetHouseCd(sqlCn, housePhone, customerCd)

            ' tantousha and tantouGroup are reused: first columns 4 and 5 fill the reception
            ' codes, then columns 6 and 7 fill the salesman codes through the same lookup.
            Dim tantousha As String = oUtil.CheckTextEscape(csvRecords(i)(4)).Trim(CChar(""""))
            Dim tantouGroup As String = oUtil.CheckTextEscape(csvRecords(i)(5)).Trim(CChar(""""))

            '受付営担を取得
            Call checkPersonAndGroupExist(sqlCn, tantousha, tantouGroup, receptionist_cd, receptionist_group_cd)

            tantousha = oUtil.CheckTextEscape(csvRecords(i)(6)).Trim(CChar(""""))
            tantouGroup = oUtil.CheckTextEscape(csvRecords(i)(7)).Trim(CChar(""""))

            '作成営担を取得
            Call checkPersonAndGroupExist(sqlCn, tantousha, tantouGroup, salesman_cd, salesman_grouop_cd)

            ' The " 00:00:00" suffix is added only to the values passed to OverlapCancel. The SQL
            ' statements below read columns 3 and 28 again without it.
            Dim receptionistDate As String = oUtil.CheckTextEscape((csvRecords(i)(3)).ToString.Trim(CChar("""")))
            receptionistDate = receptionistDate & " 00:00:00"

            '失注日を取得
            Dim cancelDate As String = oUtil.CheckTextEscape((csvRecords(i)(28)).ToString.Trim(CChar("""")))
            cancelDate = cancelDate & " 00:00:00"

            ' Passed to OverlapCancel to fill. The update loop below reads each entry as
            ' "code|status".
            Dim existsBusinessCdList As New ArrayList

            '商談テーブル重複確認のパラメータを取得
            Dim inquiryDiv As String = oUtil.CheckTextEscape((csvRecords(i)(8)).ToString.Trim(CChar("""")))
            ' Columns 22, 23, 27 and 10 are passed to OverlapCancel under these names, in the
            ' order its parameter list takes them.
            Dim estimator As String = oUtil.CheckTextEscape((csvRecords(i)(22)).ToString.Trim(CChar("""")))
            Dim estimatorGroup As String = oUtil.CheckTextEscape((csvRecords(i)(23)).ToString.Trim(CChar("""")))
            Dim constructionForm As String = oUtil.CheckTextEscape((csvRecords(i)(27)).ToString.Trim(CChar("""")))
            Dim rank As String = oUtil.CheckTextEscape((csvRecords(i)(10)).ToString.Trim(CChar("""")))

            '既存データ重複チェック 一致条件を満たすレコードが存在した場合は、上書き対象とする
            If (Not OverlapCancel(sqlCn, customerCd, houseCd, receptionistDate, receptionist_cd, salesman_cd, _
                                  inquiryDiv, estimator, estimatorGroup, constructionForm, cancelDate, rank, _
                                  oLog, dirPath, i, existsBusinessCdList)) Then
                ' When OverlapCancel returns False, the row follows the update path. That path
                ' runs only in mode "2"; in any other mode such a row is neither written, counted
                ' nor logged.
                If (import_proc_type = "2") Then
                    '顧客・物件が登録済みの場合は対応する区分・種類・名称を他のマスタよりチェックする

                    '企画?を取得(企画の存在チェック)
                    checkBusinessRankExists(sqlCn, oUtil.CheckTextEscape((csvRecords(i)(9)).ToString.Trim(CChar(""""))))
                    '商談区分を取得(商談区分の存在チェック)
                    checkInquiryDivExists(sqlCn, oUtil.CheckTextEscape((csvRecords(i)(8)).ToString.Trim(CChar(""""))))

                    '工事形態(坪単価)のマスタ名称存在チェック
                    InsertMstNameForKJT(sqlCn, oUtil.CheckTextEscape(csvRecords(i)(10)).Trim(CChar("""")))

                    ' The construction person and group from columns 13 and 14 are looked up only
                    ' when column 12 is not empty.
                    If ((csvRecords(i)(12)).ToString.Trim(CChar("""")) <> "") Then
                        '社員コード,所属コードの取得(工事担当者の存在チェック)
                        checkPersonAndGroupExist(sqlCn, oUtil.CheckTextEscape(csvRecords(i)(13)).Trim(CChar("""")), _
                                                 oUtil.CheckTextEscape(csvRecords(i)(14)).Trim(CChar("""")), _
                                                 construction_cd, construction_group_cd)
                    End If
                    ' haifuFlg stays True only if every matched record had the accepted status.
                    ' The row is then counted once in procCount, however many records it updated.
                    ' An empty match list also leaves the flag True, so that row is counted as
                    ' well.
                    Dim haifuFlg As Boolean = True
                    For j As Integer = 0 To existsBusinessCdList.Count - 1
                        Dim strBusinessCd As String = CType(existsBusinessCdList(j), String)
                        ' Each entry is split at "|" into the business code (part 0) and its
                        ' status (part 1).
                        Dim sBusinessCd As String() = strBusinessCd.Split(CChar("|"))
                        '逸注情報を更新するパラメータを取得
                        Dim businessCd As String = sBusinessCd(0)
                        Dim businessStatus As String = sBusinessCd(1)
                        ' Only records with status "4" may be overwritten, and that is the status
                        ' the insert path gives new records. A mismatch ends the loop: records
                        ' earlier in the list are already updated, later ones are left untouched,
                        ' and the row is not counted.
                        If (businessStatus <> "4") Then
                            oLog.writeLog(dirPath, "●逸注情報：逸注情報のステータスが異なります。登録をスキップしました。[" & CStr(i + 1) & "](" & DateAndTime.TimeString & ")")
                            haifuFlg = False
                            Exit For
                        End If
                        '商談テーブル更新
                        sqlSb = New StringBuilder
                        ' The business update rewrites the people codes from this row's lookups,
                        ' along with names, rank, memo and investigation fields taken straight
                        ' from the CSV. Customer, house, reception date, inquiry division,
                        ' construction form and status are left as they were.
                        sqlSb.Append(" UPDATE TBL_BUSINESS ")
                        sqlSb.Append(" SET ")
                        sqlSb.Append(" RECEPTIONIST_CD")
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape(receptionist_cd) & "'")                                     '受付社員コード
                        sqlSb.Append(",RECEPTIONIST_NAME") '(Ver2.0)連携項目追加 20120408
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(4)).ToString.Trim(CChar(""""))) & "'")          '受付社員名
                        sqlSb.Append(",RECEPTIONIST_GROUP_CD")
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape(receptionist_group_cd) & "'")                               '受付所属コード
                        sqlSb.Append(",RECEPTIONIST_GROUP_NAME") '(Ver2.0)連携項目追加 20120408
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(5)).ToString.Trim(CChar(""""))) & "'")          '受付所属名
                        sqlSb.Append(",SALESMAN_CD")
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape(salesman_cd) & "'")                                         '作成社員コード
                        sqlSb.Append(",SALESMAN_NAME") '(Ver2.0)連携項目追加 20120408
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(6)).ToString.Trim(CChar(""""))) & "'")          '作成社員名
                        sqlSb.Append(",SALESMAN_GROUP_CD")
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape(salesman_grouop_cd) & "'")                                  '作成所属コード
                        sqlSb.Append(",SALESMAN_GROUP_NAME") '(Ver2.0)連携項目追加 20120408
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(7)).ToString.Trim(CChar(""""))) & "'")          '作成所属名
                        sqlSb.Append(",RANK")
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(9)).ToString.Trim(CChar(""""))) & "'")          '企画
                        sqlSb.Append(",MEMO")
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(11)).ToString.Trim(CChar(""""))) & "'")         'メモ
                        '(Ver2.0)調査日、調査担当者、調査所属名、調査MEMOの追加 20120409
                        sqlSb.Append(",INVESTIGATION_DATE")
                        ' An empty investigation date is written as SQL NULL instead of an empty
                        ' string literal. The other optional dates below use the same pattern.
                        If oUtil.CheckTextEscape((csvRecords(i)(12)).ToString.Trim(CChar(""""))) = "" Then
                            sqlSb.Append(" = NULL ")
                        Else
                            sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(12)).ToString.Trim(CChar(""""))) & "'")         '調査日
                        End If
                        '(Ver2.0)調査日、調査担当者、調査所属名、調査MEMOの追加 20120409
                        sqlSb.Append(",INVESTIGATION_PERSON")
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(13)).ToString.Trim(CChar(""""))) & "'")         '調査担当者
                        '(Ver2.0)調査日、調査担当者、調査所属名、調査MEMOの追加 20120409
                        sqlSb.Append(",INVESTIGATION_GROUP_NAME")
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(14)).ToString.Trim(CChar(""""))) & "'")          '調査所属名
                        '(Ver2.0)調査日、調査担当者、調査所属名、調査MEMOの追加 20120409
                        sqlSb.Append(",INVESTIGATION_MEMO")
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(15)).ToString.Trim(CChar(""""))) & "'")         '調査MEMO
                        sqlSb.Append(" WHERE ")
                        sqlSb.Append(" BUSINESS_CD = '" & businessCd & "'")
                        sqlCn.ExecSql(sqlSb.ToString)

                        '(Ver2.0)工事担当者コード、工事所属コード、工事担当者名、工事所属名の項目追加 20120408
                        Call checkPersonAndGroupExist(sqlCn, oUtil.CheckTextEscape((csvRecords(i)(18)).ToString.Trim(CChar(""""))), _
                                                      oUtil.CheckTextEscape((csvRecords(i)(19)).ToString.Trim(CChar(""""))), _
                                                      construction_cd, construction_cd)

                        '見積テーブル更新
                        sqlSb = New StringBuilder
                        ' The estimate row with the same business code receives the construction
                        ' name, the three optional dates, the estimator fields, the amounts, the
                        ' recomputed margin and the memo from column 26.
                        sqlSb.Append(" UPDATE TBL_ESTIMATE ")
                        sqlSb.Append(" SET ")
                        '(Ver2.0)工事担当者コード、工事所属コードの項目追加 20120408
                        '(Ver2.0)工事担当者名、工事所属名を連携項目として追加 20120408
                        sqlSb.Append(" CONSTRUCTION_NAME")
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(16)).ToString.Trim(CChar(""""))) & "'")         '工事名
                        sqlSb.Append(",ESTIMATE_DATE")
                        If oUtil.CheckTextEscape((csvRecords(i)(17)).ToString.Trim(CChar(""""))) = "" Then
                            sqlSb.Append(" = NULL ")
                        Else
                            sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(17)).ToString.Trim(CChar(""""))) & "'")         '見積日
                        End If
                        sqlSb.Append(",ESTIMATOR")
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(18)).ToString.Trim(CChar(""""))) & "'")         '積担当者
                        sqlSb.Append(",ESTIMATOR_GROUP_NAME")
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(19)).ToString.Trim(CChar(""""))) & "'")         '積担当所属
                        sqlSb.Append(",ORDER_EXPECTED_DATE")
                        If oUtil.CheckTextEscape((csvRecords(i)(20)).ToString.Trim(CChar(""""))) = "" Then
                            sqlSb.Append(" = NULL ")
                        Else
                            sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(20)).ToString.Trim(CChar(""""))) & "'")         '(Ver2.0)業者発注予定日
                        End If
                        sqlSb.Append(",COMPLETION_EXPECTED_DATE")
                        If oUtil.CheckTextEscape((csvRecords(i)(21)).ToString.Trim(CChar(""""))) = "" Then
                            sqlSb.Append(" = NULL ")
                        Else
                            sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(21)).ToString.Trim(CChar(""""))) & "'")         '工事完了予定日
                        End If

                        ' Empty money or cost is treated as zero so that CInt below gets a number.
                        ' CInt throws for text that is not numeric or is outside the Integer
                        ' range, and nothing in this method catches that.
                        Dim estimateMoney As String = oUtil.CheckTextEscape((csvRecords(i)(22)).ToString.Trim(CChar(""""))) '見積金額
                        Dim cost As String = oUtil.CheckTextEscape((csvRecords(i)(23)).ToString.Trim(CChar(""""))) '原価
                        If estimateMoney = "" Then
                            estimateMoney = "0"
                        End If
                        If cost = "" Then
                            cost = "0"
                        End If
                        Dim grossMargin As String = ""
                        Dim grossMarginRate As String = "0"
                        ' Worked example: estimate 1200 and cost 900 give grossMargin "300". A
                        ' negative margin is kept as is, for example "-300".
                        grossMargin = CStr(CInt(estimateMoney) - CInt(cost))
                        ' The rate stays "0" when the margin or the money is zero, which also
                        ' avoids dividing by zero. Otherwise the two strings are divided as
                        ' numbers under Option Strict Off: 300 / 1200 = 0.25, this passes through
                        ' ToRoundDown with 3, and multiplying by 100 gives 25.
                        If grossMargin <> "0" AndAlso CInt(estimateMoney) <> 0 Then
                            grossMarginRate = (oUtil.ToRoundDown((grossMargin / estimateMoney), 3) * 100).ToString
                        End If

                        sqlSb.Append(",ESTIMATE_MONEY")
                        sqlSb.Append(" = '" & estimateMoney & "'")  '見積金額
                        sqlSb.Append(",COST")
                        sqlSb.Append(" = '" & cost & "'")           '原価
                        sqlSb.Append(",GROSS_MARGIN")
                        sqlSb.Append(" = '" & grossMargin & "'")    '粗利額
                        sqlSb.Append(",GROSS_MARGIN_RATE")
                        sqlSb.Append(" = '" & grossMarginRate & "'") '粗利率
                        sqlSb.Append(",MEMO")
                        sqlSb.Append(" = '" & oUtil.CheckTextEscape(csvRecords(i)(26)).Trim(CChar("""")) & "'")         'メモ
                        sqlSb.Append(" WHERE ")
                        sqlSb.Append(" BUSINESS_CD = '" & businessCd & "'")
                        sqlCn.ExecSql(sqlSb.ToString)

                        '失注テーブル更新
                        sqlSb = New StringBuilder
                        ' The cancel row with the same business code gets the date from column 28
                        ' (NULL when empty) and the kind, competition and reason from columns 27,
                        ' 29 and 30.
                        sqlSb.Append(" UPDATE TBL_CANCEL ")
                        sqlSb.Append(" SET ")
                        sqlSb.Append(" CANCEL_DATE")
                        If oUtil.CheckTextEscape((csvRecords(i)(28)).ToString.Trim(CChar(""""))) = "" Then
                            sqlSb.Append(" = NULL ")
                        Else
                            sqlSb.Append(" = '" & oUtil.CheckTextEscape((csvRecords(i)(28)).ToString.Trim(CChar(""""))) & "'")        '失注日
                        End If
                        sqlSb.Append(",CANCEL_KIND = '" & oUtil.CheckTextEscape((csvRecords(i)(27)).ToString.Trim(CChar(""""))) & "'")         '失注種別
                        sqlSb.Append(",COMPETITION = '" & oUtil.CheckTextEscape((csvRecords(i)(29)).ToString.Trim(CChar(""""))) & "'")         '競合
                        sqlSb.Append(",CANCEL_REASON = '" & oUtil.CheckTextEscape((csvRecords(i)(30)).ToString.Trim(CChar(""""))) & "'")         '失注理由
                        sqlSb.Append(" WHERE ")
                        sqlSb.Append(" BUSINESS_CD = '" & businessCd & "'")
                        sqlCn.ExecSql(sqlSb.ToString)

                    Next
                    ' The row is counted only if no status mismatch ended the loop.
                    If haifuFlg Then
                        procCount += 1
                    End If

                End If


            Else

                ' The insert path needs both a customer code and a house code. With Option Strict
                ' Off, the string codes are compared numerically with 0, and And (not AndAlso)
                ' evaluates both sides. Rows that fail the test are logged and get no master
                ' checks and no writes.
                If (customerCd <> 0) And (houseCd <> 0) Then

                    '顧客・物件が登録済みの場合は対応する区分・種類・名称を他のマスタよりチェックする
                    '企画?を取得(企画の存在チェック)
                    checkBusinessRankExists(sqlCn, oUtil.CheckTextEscape((csvRecords(i)(9)).ToString.Trim(CChar(""""))))
                    '商談区分を取得(商談区分の存在チェック)
                    checkInquiryDivExists(sqlCn, oUtil.CheckTextEscape((csvRecords(i)(8)).ToString.Trim(CChar(""""))))

                    '工事形態(坪単価)のマスタ名称存在チェック
                    InsertMstNameForKJT(sqlCn, oUtil.CheckTextEscape(csvRecords(i)(10)).Trim(CChar("""")))

                    ' As on the update path, column 12 decides whether the construction person and
                    ' group from columns 13 and 14 are looked up.
                    If ((csvRecords(i)(12)).ToString.Trim(CChar("""")) <> "") Then
                        '社員コード,所属コードの取得(工事担当者の存在チェック)
                        checkPersonAndGroupExist(sqlCn, oUtil.CheckTextEscape(csvRecords(i)(13)).Trim(CChar("""")), _
                                                 oUtil.CheckTextEscape(csvRecords(i)(14)).Trim(CChar("""")), _
                                                 construction_cd, construction_group_cd)
                    End If

                    ' A new business code from GetMaxCodeBusiness keys all three inserts, which
                    ' links the business, estimate and cancel rows. The business row is inserted
                    ' first, and the other two follow under the same code.
                    Dim businessCd As String = GetMaxCodeBusiness(sqlCn)

                    '商談テーブル登録
                    sqlSb = New StringBuilder
                    sqlSb.Append("INSERT INTO TBL_BUSINESS ")
                    sqlSb.Append("(")
                    sqlSb.Append(" BUSINESS_CD")
                    sqlSb.Append(",CUSTOMER_CD")
                    sqlSb.Append(",HOUSE_CD")
                    sqlSb.Append(",RECEPTIONIST_DATE")
                    sqlSb.Append(",RECEPTIONIST_CD")
                    sqlSb.Append(",RECEPTIONIST_NAME") '(Ver2.0)連携項目追加 20120408
                    sqlSb.Append(",RECEPTIONIST_GROUP_CD")
                    sqlSb.Append(",RECEPTIONIST_GROUP_NAME") '(Ver2.0)連携項目追加 20120408
                    sqlSb.Append(",INQUIRY_DIV")
                    sqlSb.Append(",CONSTRUCTION_FORM")
                    sqlSb.Append(",STATUS")
                    sqlSb.Append(",SALESMAN_CD")
                    sqlSb.Append(",SALESMAN_NAME") '(Ver2.0)連携項目追加 20120408
                    sqlSb.Append(",SALESMAN_GROUP_CD")
                    sqlSb.Append(",SALESMAN_GROUP_NAME") '(Ver2.0)連携項目追加 20120408
                    sqlSb.Append(",RANK")
                    sqlSb.Append(",MEMO")
                    sqlSb.Append(",INVESTIGATION_DATE") '(Ver2.0)調査日、調査担当者、調査所属名、調査MEMOの追加 20120409
                    sqlSb.Append(",INVESTIGATION_PERSON") '(Ver2.0)調査日、調査担当者、調査所属名、調査MEMOの追加 20120409
                    sqlSb.Append(",INVESTIGATION_GROUP_NAME") '(Ver2.0)調査日、調査担当者、調査所属名、調査MEMOの追加 20120409
                    sqlSb.Append(",INVESTIGATION_MEMO") '(Ver2.0)調査日、調査担当者、調査所属名、調査MEMOの追加 20120409
                    sqlSb.Append(",DELIVERY_DATE") '(Ver2.0)引渡し日、引渡しMEMOの登録追加 20120409
                    sqlSb.Append(",DELIVERY_MEMO") '(Ver2.0)引渡し日、引渡しMEMOの登録追加 20120409
                    sqlSb.Append(",CONSTRUCTION_MEMO") '(Ver2.0)引渡し日、引渡しMEMOの登録追加 20120409
                    sqlSb.Append(") values (")
                    ' Values are appended in the same order as the column list above. Optional
                    ' dates emit NULL in place of a quoted literal, so the value count stays equal
                    ' to the column count.
                    sqlSb.Append(" '" & businessCd & "'")                                                                           '商談コード
                    sqlSb.Append(",'" & customerCd & "'")                                                                           '顧客コード
                    sqlSb.Append(",'" & houseCd & "'")                                                                             '物件コード
                    ' An empty reception date is written as NULL.
                    If oUtil.CheckTextEscape((csvRecords(i)(3)).ToString.Trim(CChar(""""))) = "" Then
                        sqlSb.Append(" ,NULL ")
                    Else
                        sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(3)).ToString.Trim(CChar(""""))) & "'")         '受付日
                    End If
                    sqlSb.Append(",'" & oUtil.CheckTextEscape(receptionist_cd) & "'")                                               '受付社員コード
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(4)).ToString.Trim(CChar(""""))) & "'")              '(Ver2.0)連携項目追加 20120408

                    sqlSb.Append(",'" & oUtil.CheckTextEscape(receptionist_group_cd) & "'")                                         '受付所属コード
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(5)).ToString.Trim(CChar(""""))) & "'")         '(Ver2.0)連携項目追加 20120408
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(8)).ToString.Trim(CChar(""""))) & "'")         '商談区分
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(10)).ToString.Trim(CChar(""""))) & "'")        '工事形態
                    ' New records start with status '4', the only status the update path accepts
                    ' when a later import overwrites them.
                    sqlSb.Append(",'4'")                                                                                            'ステータス設定
                    sqlSb.Append(",'" & oUtil.CheckTextEscape(salesman_cd) & "'")                                                 '作成社員コード
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(6)).ToString.Trim(CChar(""""))) & "'")             '(Ver2.0)連携項目追加 20120408

                    sqlSb.Append(",'" & oUtil.CheckTextEscape(salesman_grouop_cd) & "'")                                           '作成所属コード
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(7)).ToString.Trim(CChar(""""))) & "'")            '(Ver2.0)連携項目追加 20120408
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(9)).ToString.Trim(CChar(""""))) & "'")            ' 企画

                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(11)).ToString.Trim(CChar(""""))) & "'")           'メモ

                    '商談テーブルへの登録項目を追加 20120409
                    If oUtil.CheckTextEscape((csvRecords(i)(12)).ToString.Trim(CChar(""""))) = "" Then
                        sqlSb.Append(" ,NULL ")
                    Else
                        sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(12)).ToString.Trim(CChar(""""))) & "'")          '調査日
                    End If
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(13)).ToString.Trim(CChar(""""))) & "'")           '調査担当者
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(14)).ToString.Trim(CChar(""""))) & "'")           '調査所属名
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(15)).ToString.Trim(CChar(""""))) & "'")           '調査MEMO
                    ' Delivery date is written as NULL, and the delivery and construction memos as
                    ' empty strings. None of the three is taken from the CSV.
                    sqlSb.Append(" ,NULL ")                                                                                       ' 商談テーブル 引渡日   '(Ver2.0)引渡し日、引渡しMEMOの登録追加 20120409
                    sqlSb.Append(",''")                                                                                            ' 商談テーブル 引渡MEMO '(Ver2.0)引渡し日、引渡しMEMOの登録追加 20120409
                    sqlSb.Append(",''")                                                                                            ' 商談テーブル 工事MEMO '(Ver2.0)引渡し日、引渡しMEMOの登録追加 20120409
                    sqlSb.Append(")")
                    sqlCn.ExecSql(sqlSb.ToString)

                    '(Ver2.0)工事担当者コード、工事所属コード、工事担当者名、工事所属名の項目追加 20120408
                    Call checkPersonAndGroupExist(sqlCn, oUtil.CheckTextEscape((csvRecords(i)(18)).ToString.Trim(CChar(""""))) _
                                            , oUtil.CheckTextEscape((csvRecords(i)(19)).ToString.Trim(CChar(""""))) _
                                            , construction_cd, construction_group_cd)

                    '見積テーブル登録 
                    sqlSb = New StringBuilder
                    ' The estimate insert follows the same column order as the estimate update
                    ' above.
                    sqlSb.Append("INSERT INTO TBL_ESTIMATE ")
                    sqlSb.Append("(")
                    sqlSb.Append(" BUSINESS_CD")
                    '(Ver2.0)工事担当者コード、工事所属コードの項目追加 20120408
                    '(Ver2.0)工事担当者名、工事所属名を連携項目として追加 20120408
                    sqlSb.Append(",CONSTRUCTION_NAME")
                    sqlSb.Append(",ESTIMATE_DATE")
                    sqlSb.Append(",ESTIMATOR")
                    sqlSb.Append(",ESTIMATOR_GROUP_NAME")
                    sqlSb.Append(",ORDER_EXPECTED_DATE")
                    sqlSb.Append(",COMPLETION_EXPECTED_DATE")
                    sqlSb.Append(",ESTIMATE_MONEY")
                    sqlSb.Append(",COST")
                    sqlSb.Append(",GROSS_MARGIN")
                    sqlSb.Append(",GROSS_MARGIN_RATE")
                    sqlSb.Append(",MEMO")
                    sqlSb.Append(") values (")
                    sqlSb.Append(" '" & businessCd & "'")                                                                                   '商談コード
                    '(Ver2.0)工事担当者コード、工事所属コードの項目追加 20120408
                    '(Ver2.0)工事担当者名、工事所属名を連携項目として追加 20120408
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(16)).ToString.Trim(CChar(""""))) & "'")                   '工事名
                    ' The empty-to-NULL rule applies to the estimate, order-expected and
                    ' completion-expected dates (columns 17, 20 and 21).
                    If oUtil.CheckTextEscape((csvRecords(i)(17)).ToString.Trim(CChar(""""))) = "" Then
                        sqlSb.Append(" ,NULL ")
                    Else
                        sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(17)).ToString.Trim(CChar(""""))) & "'")                 '見積日
                    End If
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(18)).ToString.Trim(CChar(""""))) & "'")                   '積担当者
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(19)).ToString.Trim(CChar(""""))) & "'")                   '積担当所属
                    If oUtil.CheckTextEscape((csvRecords(i)(20)).ToString.Trim(CChar(""""))) = "" Then
                        sqlSb.Append(" ,NULL ")
                    Else
                        sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(20)).ToString.Trim(CChar(""""))) & "'")                 '(Ver2.0)業者発注予定日
                    End If
                    If oUtil.CheckTextEscape((csvRecords(i)(21)).ToString.Trim(CChar(""""))) = "" Then
                        sqlSb.Append(" ,NULL ")
                    Else
                        sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(21)).ToString.Trim(CChar(""""))) & "'")                 '見積完了予定日
                    End If
                    '見積金額
                    Dim estimateMoney As String = oUtil.CheckTextEscape((csvRecords(i)(22)).ToString.Trim(CChar(""""))) '見積金額
                    Dim cost As String = oUtil.CheckTextEscape((csvRecords(i)(23)).ToString.Trim(CChar(""""))) '原価

                    ' Worked example for the zero defaults: money empty and cost 500 give money
                    ' "0" and grossMargin "-500". The rate stays "0" because the money is zero.
                    If estimateMoney = "" Then
                        estimateMoney = "0"
                    End If
                    If cost = "" Then
                        cost = "0"
                    End If
                    ' The defaulted zero values are written here, not the empty CSV text.
                    sqlSb.Append(",'" & estimateMoney & "'")                                                                               '見積金額
                    sqlSb.Append(",'" & cost & "'")                                                                                        '原価

                    Dim grossMargin As String = ""
                    Dim grossMarginRate As String = "0"
                    grossMargin = CStr(CInt(estimateMoney) - CInt(cost))
                    ' The rate uses the same rule and calculation as the update path, so inserted
                    ' and updated records agree. For example, 1000 and 750 give a margin of 250, a
                    ' ratio of 0.25 and a rate of 25.
                    If grossMargin <> "0" AndAlso CInt(estimateMoney) <> 0 Then
                        grossMarginRate = (oUtil.ToRoundDown((grossMargin / estimateMoney), 3) * 100).ToString
                    End If

                    sqlSb.Append(",'" & grossMargin & "'")                                                                                 '粗利額
                    sqlSb.Append(",'" & grossMarginRate & "'")                                                                             '粗利率
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(26)).ToString.Trim(CChar(""""))) & "'")                    'メモ
                    sqlSb.Append(")")
                    sqlCn.ExecSql(sqlSb.ToString)

                    '失注テーブル登録
                    sqlSb = New StringBuilder
                    ' The cancel insert reuses the business code, so this row and the estimate row
                    ' both point to the business record inserted above.
                    sqlSb.Append("INSERT INTO TBL_CANCEL ")
                    sqlSb.Append("(")
                    sqlSb.Append(" BUSINESS_CD")
                    sqlSb.Append(",CANCEL_DATE")
                    sqlSb.Append(",CANCEL_KIND")
                    sqlSb.Append(",COMPETITION")
                    sqlSb.Append(",CANCEL_REASON")
                    sqlSb.Append(") values (")
                    sqlSb.Append(" '" & businessCd & "'")                                                                              '商談コード
                    ' An empty cancel date becomes NULL. Kind, competition and reason are always
                    ' written as quoted text, even when empty.
                    If oUtil.CheckTextEscape((csvRecords(i)(28)).ToString.Trim(CChar(""""))) = "" Then
                        sqlSb.Append(",NULL ")
                    Else
                        sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(28)).ToString.Trim(CChar(""""))) & "'")          '失注日
                    End If
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(27)).ToString.Trim(CChar(""""))) & "'")          '失注種別
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(29)).ToString.Trim(CChar(""""))) & "'")          '競合
                    sqlSb.Append(",'" & oUtil.CheckTextEscape((csvRecords(i)(30)).ToString.Trim(CChar(""""))) & "'")          '失注理由
                    sqlSb.Append(")")
                    sqlCn.ExecSql(sqlSb.ToString)

                    ' Every row that completes the three inserts is counted, and the caller sees
                    ' the total through the by-reference procCount.
                    procCount += 1

                Else
                    '顧客・物件が登録されていない場合は対応する区分・種類・名称の登録は行わない
                    oLog.writeLog(dirPath, "●逸注情報：顧客情報、または物件情報が登録されていません。営業関連情報は、顧客情報、物件情報を登録した後に登録してください。登録をスキップしました。[" _
                                                            & CStr(i + 1) & "](" & DateAndTime.TimeString & ")")
                    Continue For
                End If

            End If
        Next

    End Sub

End Class
