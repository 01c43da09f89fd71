Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Text

Partial Public Class ObberexDBAccess

    ''' <summary>
    ''' 受注情報データをデータベースに登録する
    ''' </summary>
    ''' <param name="sqlCn">DBコネクション</param>
    ''' <param name="csvRecords">CSVデータの内容</param>
    Public Sub SalesOrderInsert(ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)
        ' u supplies CheckTextEscape and ToRoundDown. Every CSV value and every looked-up code
        ' passes through CheckTextEscape before it is concatenated into SQL text. ToRoundDown is
        ' used for the three gross margin rate calculations.
        Dim u As New Util
        Dim errCheck As New ErrCheck
        Dim dataSet As DataSet
        Dim customerCd As String
        Dim houseCd As String
        ' Log entries go to the directory that contains the imported CSV file. filePath is used
        ' for nothing else in this method.
        Dim fileDirectory As String = System.IO.Path.GetDirectoryName(filePath)
        Dim log As New Log
        ' checkPersonAndGroupExist receives these codes for each row, and the UPDATE and INSERT
        ' statements write them into RECEPTIONIST_CD, RECEPTIONIST_GROUP_CD, SALESMAN_CD and
        ' SALESMAN_GROUP_CD. They are declared at method scope and reused for every row.
        Dim receptionistCd As String = ""
        Dim receptionistGroupCd As String = ""
        Dim salesmanCd As String = ""
        Dim salesmanGroupCd As String = ""
        Dim personCd As String = ""
        Dim personGroupCd As String = ""

        Dim strCus As String
        Dim strHouse As String
        Dim strSales As String
        Dim sql As String

        Dim maxCodeBusiness As String

        Dim strBusinessCd As String
        Dim strCustomerName As String
        Dim strCustomerPhone As String
        Dim strHousePhone As String
        Dim strReceptionistDate As String
        Dim strReceptionistName As String
        Dim strReceptionistGroupName As String
        Dim strSalesmanName As String
        Dim strSalesmanGroupName As String
        Dim strInquiryDiv As String
        Dim strConstructionForm As String
        Dim strConstructionName As String
        Dim strEstimateDate As String
        Dim strOrderDate As String
        Dim strConstructionDate As String
        Dim strExpectedCompletionDate As String
        Dim strEstimateMoney As String
        Dim strCost As String
        Dim strOrderCost As String
        Dim strLastOrderMoney As String
        Dim strGrossMargin As String
        Dim strGrossMarginRate As String
        Dim strExpectedReceiptDate1 As String
        Dim strExpectedReceiptDate2 As String
        Dim strExpectedReceiptDate3 As String
        Dim strExpectedReceiptDate4 As String
        Dim strExpectedReceiptDate5 As String
        Dim strReceiptMoney1 As String
        Dim strReceiptMoney2 As String
        Dim strReceiptMoney3 As String
        Dim strReceiptMoney4 As String
        Dim strReceiptMoney5 As String

        ' The names do not follow the source indices. column23 holds index 8 (inquiry division),
        ' column10 index 22 (estimate money), column24 index 23 (cost), column27 index 16
        ' (construction name), column40 index 40 (last order money), column41 index 41 (order
        ' cost) and column28 index 10 (construction form). They are passed only to OverlapOrder.
        Dim column23 As String
        Dim column24 As String
        Dim column27 As String
        Dim column28 As String
        Dim column40 As String
        Dim column41 As String
        Dim column10 As String

        ' exceptionFlg records that the update loop met a matched business whose status field is
        ' not "2", which withholds the procCount increment for that row. insertGrossMargin is True
        ' only when both last order money and order cost were given, and it decides whether
        ' TBL_ORDER gets margin values or NULLs.
        Dim exceptionFlg As Boolean
        Dim insertGrossMargin As Boolean

        Dim i As Integer

        ' This duplicate-detection map is filled only when import_proc_type is "2". Each key is a
        ' pipe-joined field string with one of four prefixes: CSV|, DB_CUS|, DB_HOUSE| or
        ' DB_SALES|. Each value is the pipe-joined list of 1-based row numbers that produced the
        ' key; for example, rows 3 and 7 with identical fields give "3|7".
        Dim bussCsvDic As New Hashtable
        Dim strKey As String
        Dim tmpDic As DictionaryEntry

        Dim valueArray As String()
        Dim csvValue As String
        Dim valueKey As String
        Dim i_det As Integer

        ' Holds the 1-based row numbers, as strings, of the records the second pass must skip. A
        ' row can be added more than once when several checks reject it.
        Dim existsBusiness As New ArrayList

        Dim errFlg As Boolean
        ' The builder is replaced by a new one before each statement, so no earlier SQL text
        ' carries into the next command.
        Dim sb As New StringBuilder


        ' Switches the ANSI default session options off on this connection before any other
        ' statement runs, so every SELECT, UPDATE and INSERT below executes under those settings.
        sb.Append("SET ANSI_DEFAULTS OFF")

        sqlCn.ExecSql(sb.ToString())


        'STEP1 CSVファイルに"受注"の重複キーのデータが２件以上存在しているかチェックする
        For i = 0 To csvRecords.Count - 1

            ' Each record is an array of fields. A row whose field count differs from
            ' DefForImportCsv.eColumns.TBL_BUSINESS2 is rejected before any field is read, so the
            ' fixed indices used below are applied only to rows of that width.
            If csvRecords(i).Length <> DefForImportCsv.eColumns.TBL_BUSINESS2 Then
                ' Row numbers are stored 1-based via CStr(i + 1). They match the numbers shown in
                ' log messages and the strings the second pass looks up.
                existsBusiness.Add(CStr(i + 1))
                log.writeLog(fileDirectory, "●受注情報：CSVファイルは正しくありません。登録をスキップしました。[" & (i + 1).ToString & "](" & TimeString & ")")
                Continue For
            End If

            'チェックルーチン処理
            errFlg = True
            ' errFlg starts True and is handed to all three checks together with the record, its
            ' index, the log and the directory. Each check runs even after an earlier one has
            ' failed. A row counts as valid only if errFlg is still True after all three.
            errCheck.CheckMstSalesOrder(csvRecords(i), log, fileDirectory, i, errFlg) '受注
            errCheck.CheckLengthSalesOrder(csvRecords(i), log, fileDirectory, i, errFlg)
            errCheck.CheckFormatSalesOrder(csvRecords(i), log, fileDirectory, i, errFlg)


            ' Invalid rows are marked for skipping and take no part in duplicate detection. Two
            ' identical invalid rows are therefore never reported as duplicates of each other.
            If errFlg = False Then
                existsBusiness.Add(CStr(i + 1))
                Continue For
            End If


            ' Duplicate detection runs only in this import mode. In any other mode, only the
            ' field-count test and the three checks decide which rows are skipped.
            If import_proc_type = "2" Then
                ' Trim(""""c) removes only surrounding double quotes; whitespace is left in place
                ' by this call.
                strCustomerPhone = u.CheckTextEscape(csvRecords(i)(1).ToString.Trim(""""c))
                strCustomerName = u.CheckTextEscape(csvRecords(i)(0).ToString.Trim(""""c))
                strHousePhone = u.CheckTextEscape(csvRecords(i)(2).ToString.Trim(""""c))
                strReceptionistName = u.CheckTextEscape(csvRecords(i)(4)).Trim(""""c)
                strReceptionistGroupName = u.CheckTextEscape(csvRecords(i)(5)).Trim(""""c)
                strSalesmanName = u.CheckTextEscape(csvRecords(i)(6)).Trim(""""c)
                strSalesmanGroupName = u.CheckTextEscape(csvRecords(i)(7)).Trim(""""c)
                strReceptionistDate = u.CheckTextEscape(csvRecords(i)(3).ToString.Trim(""""c)) '受付日
                ' CDate parses the text and it is rewritten as yyyy/MM/dd, so the key and the SQL
                ' comparisons below use one date layout. Text that CDate cannot parse throws here,
                ' and nothing in this method catches it.
                strReceptionistDate = CDate(strReceptionistDate).ToString("yyyy/MM/dd")
                strEstimateDate = u.CheckTextEscape(csvRecords(i)(17).ToString.Trim(""""c))
                strEstimateDate = CDate(strEstimateDate).ToString("yyyy/MM/dd")
                strOrderDate = u.CheckTextEscape(csvRecords(i)(27).ToString.Trim(""""c))
                strOrderDate = CDate(strOrderDate).ToString("yyyy/MM/dd")
                strInquiryDiv = u.CheckTextEscape(csvRecords(i)(8)).Trim(""""c)
                strEstimateMoney = u.CheckTextEscape(csvRecords(i)(22)).Trim(""""c)
                strCost = u.CheckTextEscape(csvRecords(i)(23)).Trim(""""c)
                strConstructionForm = u.CheckTextEscape(csvRecords(i)(10)).Trim(""""c)
                strConstructionName = u.CheckTextEscape(csvRecords(i)(16)).Trim(""""c)
                strLastOrderMoney = u.CheckTextEscape(csvRecords(i)(40)).Trim(""""c)
                strOrderCost = u.CheckTextEscape(csvRecords(i)(41)).Trim(""""c)

                ' The key lists the fields that identify one order, in this order: customer name,
                ' customer phone, house phone, reception group, receptionist, salesman group,
                ' salesman, reception date, inquiry division, construction form, estimate money,
                ' cost, estimate date, order date, construction name, last order money and order
                ' cost.
                strSales = "CSV"
                strSales = strSales & "|" & strCustomerName
                strSales = strSales & "|" & strCustomerPhone
                strSales = strSales & "|" & strHousePhone
                strSales = strSales & "|" & strReceptionistGroupName
                strSales = strSales & "|" & strReceptionistName
                strSales = strSales & "|" & strSalesmanGroupName
                strSales = strSales & "|" & strSalesmanName
                strSales = strSales & "|" & strReceptionistDate
                strSales = strSales & "|" & strInquiryDiv
                strSales = strSales & "|" & strConstructionForm
                strSales = strSales & "|" & strEstimateMoney
                strSales = strSales & "|" & strCost
                strSales = strSales & "|" & strEstimateDate
                strSales = strSales & "|" & strOrderDate
                strSales = strSales & "|" & strConstructionName
                strSales = strSales & "|" & strLastOrderMoney
                strSales = strSales & "|" & strOrderCost

                ' The first occurrence stores its row number and later occurrences append theirs.
                ' The number of pipe-separated parts in the value therefore equals the number of
                ' rows that share the key.
                If Not bussCsvDic.ContainsKey(strSales) Then
                    bussCsvDic.Add(strSales, CStr(i + 1))
                Else
                    ' Hashtable.Item returns Object; the & operator converts it to a string before
                    ' appending the next row number.
                    bussCsvDic.Item(strSales) = bussCsvDic.Item(strSales) & "|" & CStr(i + 1)
                End If

                ' The database-ambiguity keys use the same fields as the CSV| key but different
                ' prefixes, so they never collide with the CSV| entry of the same row.
                strCus = "DB_CUS|" & strCustomerName & "|" & strCustomerPhone
                strHouse = "DB_HOUSE|" & strCustomerName & "|" & strCustomerPhone & "|" & strHousePhone
                ' strSales is reused from here on for the DB_SALES key. That key is stored only if
                ' the database holds more than one matching order.
                strSales = "DB_SALES"
                strSales = strSales & "|" & strCustomerName
                strSales = strSales & "|" & strCustomerPhone
                strSales = strSales & "|" & strHousePhone
                strSales = strSales & "|" & strReceptionistGroupName
                strSales = strSales & "|" & strReceptionistName
                strSales = strSales & "|" & strSalesmanGroupName
                strSales = strSales & "|" & strSalesmanName
                strSales = strSales & "|" & strReceptionistDate
                strSales = strSales & "|" & strInquiryDiv
                strSales = strSales & "|" & strConstructionForm
                strSales = strSales & "|" & strEstimateMoney
                strSales = strSales & "|" & strCost
                strSales = strSales & "|" & strEstimateDate
                strSales = strSales & "|" & strOrderDate
                strSales = strSales & "|" & strConstructionName
                strSales = strSales & "|" & strLastOrderMoney
                strSales = strSales & "|" & strOrderCost

                'データベースに顧客情報が存在しているかチェックする
                ' データベースに顧客情報が存在していた場合は、顧客CDを取得する
                sql = " SELECT CUSTOMER_CD FROM TBL_CUSTOMER WHERE PHONE='" & strCustomerPhone & "' AND NAME = '" & strCustomerName & "'"
                ' A new DataSet is created before every query, so Tables(0) always holds the
                ' result of the most recent SELECT.
                dataSet = New DataSet
                sqlCn.SelectSql(sql, dataSet)
                ' Two or more customers with the same phone and name make the row ambiguous: it is
                ' recorded under its DB_CUS key, and the house and order lookups are not
                ' attempted. With zero matches nothing is recorded, and the row goes on to the
                ' second pass.
                If dataSet.Tables(0).Rows.Count > 1 Then
                    If Not bussCsvDic.ContainsKey(strCus) Then
                        bussCsvDic.Add(strCus, (i + 1).ToString)
                    Else
                        bussCsvDic.Item(strCus) = bussCsvDic.Item(strCus) & "|" & (i + 1).ToString
                    End If
                ElseIf dataSet.Tables(0).Rows.Count = 1 Then
                    ' Only a unique customer leads on to the house lookup, which is scoped to that
                    ' customer's code.
                    customerCd = dataSet.Tables(0).Rows(0)("CUSTOMER_CD")

                    'データベースに物件情報が存在しているかチェックする
                    ' データベースに物件情報が存在していた場合は、物件CDを取得する
                    sql = " SELECT "
                    sql = sql & " HOUSE_CD " ' 物件CD
                    sql = sql & " FROM "
                    sql = sql & " TBL_HOUSE "
                    sql = sql & " WHERE "
                    sql = sql & " CUSTOMER_CD ='" & customerCd & "'"
                    sql = sql & " AND PHONE = '" & strHousePhone & "' "
                    dataSet = New DataSet
                    sqlCn.SelectSql(sql, dataSet)
                    ' The same rule applies one level down. More than one house for this customer
                    ' and phone flags the row, exactly one leads on to the order lookup, and none
                    ' leaves the row unflagged.
                    If dataSet.Tables(0).Rows.Count > 1 Then
                        If Not bussCsvDic.ContainsKey(strHouse) Then
                            bussCsvDic.Add(strHouse, (i + 1).ToString)
                        Else
                            bussCsvDic.Item(strHouse) = bussCsvDic.Item(strHouse) & "|" & (i + 1).ToString
                        End If
                    ElseIf dataSet.Tables(0).Rows.Count = 1 Then
                        houseCd = dataSet.Tables(0).Rows(0)("HOUSE_CD")

                        ' STEP4 CSVファイルの各キーに該当する受注情報がデータベースに存在しているかチェックする
                        sql = "  SELECT A.BUSINESS_CD "
                        ' Business, estimate and order rows are joined on BUSINESS_CD, which the
                        ' insert branch below writes identically into all three tables. Dates are
                        ' compared as the normalised date followed by midnight, and money values
                        ' are compared as quoted text.
                        sql = sql & " FROM TBL_BUSINESS A,TBL_ESTIMATE B,TBL_ORDER C "
                        sql = sql & " WHERE A.BUSINESS_CD = B.BUSINESS_CD "
                        sql = sql & " AND A.BUSINESS_CD = C.BUSINESS_CD "
                        sql = sql & " AND A.CUSTOMER_CD = '" & customerCd & "' "
                        sql = sql & " AND A.HOUSE_CD = '" & houseCd & "' "
                        sql = sql & " AND A.RECEPTIONIST_DATE = '" & strReceptionistDate & " 00:00:00' "
                        sql = sql & " AND A.RECEPTIONIST_GROUP_NAME = '" & strReceptionistGroupName & "' "
                        sql = sql & " AND A.RECEPTIONIST_NAME = '" & strReceptionistName & "' "
                        sql = sql & " AND A.SALESMAN_GROUP_NAME = '" & strSalesmanGroupName & "' "
                        sql = sql & " AND A.SALESMAN_NAME = '" & strSalesmanName & "' "
                        sql = sql & " AND A.INQUIRY_DIV = '" & strInquiryDiv & "' "
                        sql = sql & " AND A.CONSTRUCTION_FORM = '" & strConstructionForm & "' "
                        sql = sql & " AND B.ESTIMATE_MONEY = '" & strEstimateMoney & "' "
                        sql = sql & " AND B.COST = '" & strCost & "' "
                        sql = sql & " AND B.CONSTRUCTION_NAME = '" & strConstructionName & "' "
                        sql = sql & " AND B.ESTIMATE_DATE = '" & strEstimateDate & " 00:00:00' "
                        sql = sql & " AND C.ORDER_DATE = '" & strOrderDate & " 00:00:00' "
                        sql = sql & " AND C.LAST_ORDER_MONEY = '" & strLastOrderMoney & "' "
                        sql = sql & " AND C.COST = '" & strOrderCost & "' "

                        dataSet = New DataSet
                        sqlCn.SelectSql(sql, dataSet)
                        ' Only more than one existing order counts as an error here. A single
                        ' match is left to OverlapOrder in the second pass.
                        If dataSet.Tables(0).Rows.Count > 1 Then
                            If Not bussCsvDic.ContainsKey(strSales) Then
                                bussCsvDic.Add(strSales, (i + 1).ToString)
                            Else
                                bussCsvDic.Item(strSales) = bussCsvDic.Item(strSales) & "|" & (i + 1).ToString
                            End If
                        End If
                    End If
                End If

            End If

        Next

        '-----------------------------------------------------

        If import_proc_type = "2" Then
            ' Hashtable enumeration does not follow row order, so skip messages are not sorted by
            ' row. A row is logged once for each key that lists it.
            For Each tmpDic In bussCsvDic
                strKey = tmpDic.Key
                csvValue = tmpDic.Value
                ' The prefix decides which reason is logged. Only these four prefixes are ever
                ' added to bussCsvDic.
                If strKey.StartsWith("CSV|") Then
                    valueArray = csvValue.Split("|"c)
                    ' A CSV| key marks a duplicate only when it lists more than one row. In that
                    ' case every listed row is skipped, including the first occurrence.
                    If valueArray.Length > 1 Then
                        For Each valueKey In valueArray
                            existsBusiness.Add(valueKey)
                            log.writeLog(fileDirectory, "●受注情報：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" & valueKey & "](" & TimeString() & ")")
                        Next
                    End If
                ElseIf strKey.StartsWith("DB_CUS|") Then
                    ' DB_CUS|, DB_HOUSE| and DB_SALES| keys exist only because the database
                    ' matched more than once. Every row they list is therefore skipped, even when
                    ' only one row is listed.
                    valueArray = csvValue.Split("|"c)
                    For Each valueKey In valueArray
                        existsBusiness.Add(valueKey)
                        log.writeLog(fileDirectory, "●受注情報：顧客情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & valueKey & "](" & TimeString() & ")")
                    Next

                ElseIf strKey.StartsWith("DB_HOUSE|") Then
                    valueArray = csvValue.Split("|"c)
                    For Each valueKey In valueArray
                        existsBusiness.Add(valueKey)
                        log.writeLog(fileDirectory, "●受注情報：物件情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & valueKey & "](" & TimeString() & ")")
                    Next
                ElseIf strKey.StartsWith("DB_SALES|") Then
                    valueArray = csvValue.Split("|"c)
                    For Each valueKey In valueArray
                        existsBusiness.Add(valueKey)
                        log.writeLog(fileDirectory, "●受注情報：受注情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & valueKey & "](" & TimeString() & ")")
                    Next
                End If
            Next
        End If

        ' The second pass handles each remaining row in file order. It either updates the existing
        ' orders that OverlapOrder reports or inserts a new business, estimate and order.
        For i = 0 To csvRecords.Count - 1 Step 1

            ' Contains compares strings. This works because both passes store row numbers as
            ' CStr(i + 1) or as parts split from such pipe-joined strings.
            If existsBusiness.Contains(CStr(i + 1)) Then
                Continue For
            End If
            ' Name and phones are read again here because the first pass parses them only in mode
            ' "2".
            strCustomerPhone = u.CheckTextEscape(csvRecords(i)(1).ToString.Trim(""""c))
            strCustomerName = u.CheckTextEscape(csvRecords(i)(0).ToString.Trim(""""c))
            strHousePhone = u.CheckTextEscape(csvRecords(i)(2).ToString.Trim(""""c))


            ' The codes are looked up again because the first pass sets customerCd and houseCd
            ' only in mode "2" and only for unique matches. The values returned here choose
            ' between the insert branch and the missing-customer log message.
            customerCd = GetCustomerCd(sqlCn, strCustomerPhone, strCustomerName)
            houseCd = GetHouseCd(sqlCn, strHousePhone, customerCd)


            'csv内の担当者、対応者、チーム名取得
            checkPersonAndGroupExist(sqlCn, u.CheckTextEscape(csvRecords(i)(4)).Trim(""""c), u.CheckTextEscape(csvRecords(i)(5)).Trim(""""c), receptionistCd, receptionistGroupCd)

            ' This second call passes salesman name (index 6) and group (index 7) with salesmanCd
            ' and salesmanGroupCd. The first call did the same for the receptionist from indices 4
            ' and 5.
            checkPersonAndGroupExist(sqlCn, u.CheckTextEscape(csvRecords(i)(6)).Trim(""""c), u.CheckTextEscape(csvRecords(i)(7)).Trim(""""c), salesmanCd, salesmanGroupCd)


            ' Unlike the first pass, these dates are the CSV text as given, not reformatted
            ' through CDate. " 00:00:00" is appended before they are passed to OverlapOrder.
            strReceptionistDate = u.CheckTextEscape(csvRecords(i)(3).ToString.Trim(""""c))
            strReceptionistDate = strReceptionistDate & " 00:00:00"
            strEstimateDate = u.CheckTextEscape(csvRecords(i)(17).ToString.Trim(""""c))
            strEstimateDate = strEstimateDate & " 00:00:00"
            strOrderDate = u.CheckTextEscape(csvRecords(i)(27).ToString.Trim(""""c))
            strOrderDate = strOrderDate & " 00:00:00"

            ' 受注の重複キーによるデータベースから受注情報の取得
            Dim strSqlBusiness As New ArrayList

            column23 = u.CheckTextEscape(csvRecords(i)(8).ToString.Trim(""""c))
            column10 = u.CheckTextEscape(csvRecords(i)(22).ToString.Trim(""""c))
            column24 = u.CheckTextEscape(csvRecords(i)(23).ToString.Trim(""""c))
            column27 = u.CheckTextEscape(csvRecords(i)(16).ToString.Trim(""""c))
            column40 = u.CheckTextEscape(csvRecords(i)(40).ToString.Trim(""""c))
            column41 = u.CheckTextEscape(csvRecords(i)(41).ToString.Trim(""""c))
            column28 = u.CheckTextEscape(csvRecords(i)(10).ToString.Trim(""""c))

            ' OverlapOrder receives the row's codes and key fields and fills the fresh
            ' strSqlBusiness list with "code|status" strings that the update loop splits. A False
            ' result routes the row to the update branch and True routes it to the insert branch.
            If (Not OverlapOrder(sqlCn, customerCd, houseCd, strReceptionistDate, receptionistCd, salesmanCd, column23, column10, column24, column27, strEstimateDate, strOrderDate, column40, column41, column28, log, fileDirectory, i, strSqlBusiness)) Then
                ' Outside mode "2", a row routed to this branch is not written, not logged and not
                ' counted.
                If import_proc_type = "2" Then

                    ' The rank (index 9), inquiry division (index 8) and construction form (index
                    ' 10) are passed to these helpers before any table is updated.
                    checkBusinessRankExists(sqlCn, u.CheckTextEscape(csvRecords(i)(9).ToString.Trim(""""c)))
                    checkInquiryDivExists(sqlCn, u.CheckTextEscape(csvRecords(i)(8).ToString.Trim(""""c)))
                    'マスタの追加処理
                    InsertMstNameForKJT(sqlCn, u.CheckTextEscape(csvRecords(i)(10)).Trim(""""c))

                    ' The investigation person and group are passed on only when an investigation
                    ' date is present. The raw column is tested here without CheckTextEscape.
                    If csvRecords(i)(12).ToString.Trim(""""c) <> "" Then
                        checkPersonAndGroupExist(sqlCn, u.CheckTextEscape(csvRecords(i)(13)).Trim(""""c), u.CheckTextEscape(csvRecords(i)(14)).Trim(""""c), personCd, personGroupCd)
                    End If

                    ' exceptionFlg is reset for each row. A status mismatch exits the loop, but
                    ' updates already executed for earlier entries in strSqlBusiness remain in the
                    ' database.
                    exceptionFlg = False
                    ' Each entry stands for one existing business matching this row, and all of
                    ' them receive the same CSV values.
                    For i_det = 0 To strSqlBusiness.Count - 1

                        ' Each entry must hold at least two pipe-separated fields: the business
                        ' code, then a status. The status is compared with "2", the STATUS value
                        ' the insert branch writes.
                        Dim splitArray As String() = CStr(strSqlBusiness(i_det)).Split("|"c)
                        strBusinessCd = splitArray(0)
                        valueKey = splitArray(1)

                        ' Any status other than "2" logs the row number and stops processing this
                        ' row, so no later entries are updated.
                        If valueKey <> "2" Then
                            log.writeLog(fileDirectory, "●受注情報：受注情報のステータスが異なります。登録をスキップしました。[" & CStr(i + 1) & "](" & TimeString() & ")")
                            exceptionFlg = True
                            Exit For
                        End If

                        sb = New StringBuilder()

                        ' CUSTOMER_CD, HOUSE_CD, RECEPTIONIST_DATE, INQUIRY_DIV, CONSTRUCTION_FORM
                        ' and STATUS are absent from this SET list and keep their stored values.
                        sb.Append(" UPDATE TBL_BUSINESS ")
                        sb.Append(" SET ")
                        'UPDATE
                        sb.Append(" RECEPTIONIST_CD")
                        sb.Append(" = '" & u.CheckTextEscape(receptionistCd) & "'")
                        sb.Append(",RECEPTIONIST_NAME")
                        sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(4).ToString.Trim(""""c)) & "'")
                        sb.Append(",RECEPTIONIST_GROUP_CD")
                        sb.Append(" = '" & u.CheckTextEscape(receptionistGroupCd) & "'")
                        sb.Append(",RECEPTIONIST_GROUP_NAME")
                        sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(5).ToString.Trim(""""c)) & "'")
                        sb.Append(",SALESMAN_CD")
                        sb.Append(" = '" & u.CheckTextEscape(salesmanCd) & "'")
                        sb.Append(",SALESMAN_NAME")
                        sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(6).ToString.Trim(""""c)) & "'")
                        sb.Append(",SALESMAN_GROUP_CD")
                        sb.Append(" = '" & u.CheckTextEscape(salesmanGroupCd) & "'")
                        sb.Append(",SALESMAN_GROUP_NAME")
                        sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(7).ToString.Trim(""""c)) & "'")
                        sb.Append(",RANK")
                        sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(9).ToString.Trim(""""c)) & "'")
                        sb.Append(",MEMO")
                        sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(11).ToString.Trim(""""c)) & "'")
                        sb.Append(",INVESTIGATION_DATE")
                        ' An empty investigation date is written as SQL NULL. The text columns are
                        ' written as quoted strings even when they are empty.
                        If u.CheckTextEscape(csvRecords(i)(12).ToString.Trim(""""c)) = "" Then
                            sb.Append(" = NULL ")
                        Else
                            sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(12).ToString.Trim(""""c)) & "'")
                        End If
                        sb.Append(",INVESTIGATION_PERSON")
                        sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(13).ToString.Trim(""""c)) & "'")
                        sb.Append(",INVESTIGATION_GROUP_NAME")
                        sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(14).ToString.Trim(""""c)) & "'")
                        sb.Append(",INVESTIGATION_MEMO")
                        sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(15).ToString.Trim(""""c)) & "'")

                        'テーブルは
                        'TBL_BUSINESS
                        sb.Append(" WHERE ")
                        ' The BUSINESS_CD from strSqlBusiness limits this update to one business.
                        ' The estimate and order updates below use the same code.
                        sb.Append(" BUSINESS_CD = '" & strBusinessCd & "'")

                        sqlCn.ExecSql(sb.ToString())

                        ' The estimator (index 18) and estimator group (index 19) are passed to
                        ' this helper before the estimate update is built.
                        checkPersonAndGroupExist(sqlCn, u.CheckTextEscape(csvRecords(i)(18)).Trim(""""c), u.CheckTextEscape(csvRecords(i)(19)).Trim(""""c), personCd, personGroupCd)
                        sb = New StringBuilder()
                        sb.Append(" UPDATE TBL_ESTIMATE ")
                        sb.Append(" SET ")
                        sb.Append(" CONSTRUCTION_NAME")
                        sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(16).ToString.Trim(""""c)) & "'")
                        sb.Append(",ESTIMATE_DATE")
                        If u.CheckTextEscape(csvRecords(i)(17).ToString.Trim(""""c)) = "" Then
                            sb.Append(" = NULL ")
                        Else
                            sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(17).ToString.Trim(""""c)) & "'")
                        End If
                        sb.Append(",ESTIMATOR")
                        sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(18).ToString.Trim(""""c)) & "'")
                        sb.Append(",ESTIMATOR_GROUP_NAME")
                        sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(19).ToString.Trim(""""c)) & "'")
                        sb.Append(",ORDER_EXPECTED_DATE")
                        If u.CheckTextEscape(csvRecords(i)(20).ToString.Trim(""""c)) = "" Then
                            sb.Append(" = NULL ")
                        Else
                            sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(20).ToString.Trim(""""c)) & "'")
                        End If
                        sb.Append(",COMPLETION_EXPECTED_DATE")
                        If u.CheckTextEscape(csvRecords(i)(21).ToString.Trim(""""c)) = "" Then
                            sb.Append(" = NULL ")
                        Else
                            sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(21).ToString.Trim(""""c)) & "'")
                        End If

                        ' Estimate money and cost come from indices 22 and 23. strCost is reused
                        ' further down for the order cost in index 41.
                        strEstimateMoney = u.CheckTextEscape(csvRecords(i)(22).ToString.Trim(""""c))
                        strCost = u.CheckTextEscape(csvRecords(i)(23).ToString.Trim(""""c))

                        ' Empty amounts become "0" before both the margin arithmetic and the SET
                        ' clause, so an empty amount is stored as 0 in this update.
                        If strEstimateMoney = "" Then
                            strEstimateMoney = "0"
                        End If
                        If strCost = "" Then
                            strCost = "0"
                        End If

                        strGrossMargin = ""
                        strGrossMarginRate = "0"
                        ' CInt needs integral text within Int32 range. Non-numeric or oversized
                        ' amounts throw, and the exception propagates out of this method after
                        ' earlier statements have already executed.
                        Dim intGrossMargin = CInt(strEstimateMoney) - CInt(strCost)
                        strGrossMargin = intGrossMargin.ToString

                        ' The rate stays "0" when either the margin or the estimate is zero, so no
                        ' division by zero occurs. Example: estimate 100000 and cost 70000 give
                        ' margin 30000; 30000 / 100000 = 0.3 is passed to ToRoundDown with 3
                        ' digits, and a result of 0.3 times 100 gives 30.
                        If (strGrossMargin <> "0") And (strEstimateMoney <> "0") Then
                            ' The / operator converts both string operands to Double before
                            ' dividing.
                            Dim calc As Double = u.ToRoundDown((strGrossMargin / strEstimateMoney), 3) * 100
                            strGrossMarginRate = calc.ToString
                        End If

                        sb.Append(",ESTIMATE_MONEY")
                        sb.Append(" = '" & strEstimateMoney & "'")
                        sb.Append(",COST")
                        sb.Append(" = '" & strCost & "'")
                        sb.Append(",GROSS_MARGIN")
                        sb.Append(" = '" & strGrossMargin & "'")
                        sb.Append(",GROSS_MARGIN_RATE")
                        sb.Append(" = '" & strGrossMarginRate & "'")

                        sb.Append(",MEMO")
                        sb.Append(" = '" & u.CheckTextEscape(csvRecords(i)(26)).Trim(""""c) & "'")
                        'テーブルは
                        'TBL_ESTIMATE
                        sb.Append(" WHERE ")
                        sb.Append(" BUSINESS_CD = '" & strBusinessCd & "'")

                        sqlCn.ExecSql(sb.ToString())

                        ' The order update reads indices 27 to 44. Every optional date and amount
                        ' is written as NULL when its CSV field is empty, replacing any stored
                        ' value.
                        sb = New StringBuilder()
                        'ORDER
                        sb.Append(" UPDATE TBL_ORDER ")
                        sb.Append(" SET ")
                        If u.CheckTextEscape(csvRecords(i)(27).ToString.Trim(""""c)) = "" Then
                            sb.Append(" ORDER_DATE = NULL ")
                        Else
                            sb.Append(" ORDER_DATE = '" & u.CheckTextEscape(csvRecords(i)(27).ToString.Trim(""""c)) & "'")
                        End If

                        strConstructionDate = u.CheckTextEscape(csvRecords(i)(28).ToString.Trim(""""c))

                        If strConstructionDate <> "" Then
                            sb.Append(", CONSTRUCTION_DATE = '" & strConstructionDate & "' ")
                        Else
                            sb.Append(", CONSTRUCTION_DATE = NULL ")
                        End If

                        strExpectedCompletionDate = u.CheckTextEscape(csvRecords(i)(29).ToString.Trim(""""c))

                        If strExpectedCompletionDate <> "" Then
                            sb.Append(", EXPECTED_COMPLETION_DATE = '" & strExpectedCompletionDate & "'")
                        Else
                            sb.Append(", EXPECTED_COMPLETION_DATE = NULL ")
                        End If

                        strExpectedReceiptDate1 = u.CheckTextEscape(csvRecords(i)(30).ToString.Trim(""""c))

                        If strExpectedReceiptDate1 <> "" Then
                            sb.Append(", EXPECTED_RECEIPT_DATE_1 = '" & strExpectedReceiptDate1 & "'")
                        Else
                            sb.Append(", EXPECTED_RECEIPT_DATE_1 = NULL ")
                        End If

                        strExpectedReceiptDate2 = u.CheckTextEscape(csvRecords(i)(32).ToString.Trim(""""c))

                        If strExpectedReceiptDate2 <> "" Then
                            sb.Append(", EXPECTED_RECEIPT_DATE_2 = '" & strExpectedReceiptDate2 & "'")
                        Else
                            sb.Append(", EXPECTED_RECEIPT_DATE_2 = NULL ")
                        End If

                        strExpectedReceiptDate3 = u.CheckTextEscape(csvRecords(i)(34).ToString.Trim(""""c))

                        If strExpectedReceiptDate3 <> "" Then
                            sb.Append(", EXPECTED_RECEIPT_DATE_3 = '" & strExpectedReceiptDate3 & "'")
                        Else
                            sb.Append(", EXPECTED_RECEIPT_DATE_3 = NULL ")
                        End If

                        strExpectedReceiptDate4 = u.CheckTextEscape(csvRecords(i)(36).ToString.Trim(""""c))

                        If strExpectedReceiptDate4 <> "" Then
                            sb.Append(", EXPECTED_RECEIPT_DATE_4 = '" & strExpectedReceiptDate4 & "'")
                        Else
                            sb.Append(", EXPECTED_RECEIPT_DATE_4 = NULL ")
                        End If

                        strExpectedReceiptDate5 = u.CheckTextEscape(csvRecords(i)(38).ToString.Trim(""""c))

                        If strExpectedReceiptDate5 <> "" Then
                            sb.Append(", EXPECTED_RECEIPT_DATE_5 = '" & strExpectedReceiptDate5 & "'")
                        Else
                            sb.Append(", EXPECTED_RECEIPT_DATE_5 = NULL ")
                        End If

                        ' Receipt amounts sit in the odd indices 31 to 39 and their dates in the
                        ' even indices 30 to 38, so index n pairs with index n + 1.
                        strReceiptMoney1 = u.CheckTextEscape(csvRecords(i)(31).ToString.Trim(""""c))

                        If strReceiptMoney1 <> "" Then
                            sb.Append(", RECEIPT_MONEY_1 = '" & strReceiptMoney1 & "'")
                        Else
                            sb.Append(", RECEIPT_MONEY_1 = NULL ")
                        End If

                        strReceiptMoney2 = u.CheckTextEscape(csvRecords(i)(33).ToString.Trim(""""c))

                        If strReceiptMoney2 <> "" Then
                            sb.Append(", RECEIPT_MONEY_2 = '" & strReceiptMoney2 & "'")
                        Else
                            sb.Append(", RECEIPT_MONEY_2 = NULL ")
                        End If

                        strReceiptMoney3 = u.CheckTextEscape(csvRecords(i)(35).ToString.Trim(""""c))

                        If strReceiptMoney3 <> "" Then
                            sb.Append(", RECEIPT_MONEY_3 = '" & strReceiptMoney3 & "'")
                        Else
                            sb.Append(", RECEIPT_MONEY_3 = NULL ")
                        End If

                        strReceiptMoney4 = u.CheckTextEscape(csvRecords(i)(37).ToString.Trim(""""c))

                        If strReceiptMoney4 <> "" Then
                            sb.Append(", RECEIPT_MONEY_4 = '" & strReceiptMoney4 & "'")
                        Else
                            sb.Append(", RECEIPT_MONEY_4 = NULL ")
                        End If

                        strReceiptMoney5 = u.CheckTextEscape(csvRecords(i)(39).ToString.Trim(""""c))

                        If strReceiptMoney5 <> "" Then
                            sb.Append(", RECEIPT_MONEY_5 = '" & strReceiptMoney5 & "'")
                        Else
                            sb.Append(", RECEIPT_MONEY_5 = NULL ")
                        End If

                        strLastOrderMoney = u.CheckTextEscape(csvRecords(i)(40).ToString.Trim(""""c))
                        ' insertGrossMargin starts as "last order money given" and is ANDed with
                        ' "order cost given" below.
                        insertGrossMargin = (strLastOrderMoney <> "")

                        If strLastOrderMoney <> "" Then
                            sb.Append(", LAST_ORDER_MONEY = '" & strLastOrderMoney & "'")
                        Else
                            sb.Append(", LAST_ORDER_MONEY = NULL ")
                            ' Assigning 0 to a String stores "0". The SET clause has already
                            ' received NULL, so the substitute serves only the arithmetic.
                            strLastOrderMoney = 0
                        End If

                        strCost = u.CheckTextEscape(csvRecords(i)(41).ToString.Trim(""""c))
                        insertGrossMargin = insertGrossMargin And (strCost <> "")

                        If strCost <> "" Then
                            sb.Append(", COST = '" & strCost & "'")
                        Else
                            sb.Append(", COST = NULL ")
                            strCost = 0
                        End If

                        strGrossMargin = ""
                        strGrossMarginRate = "0"
                        ' Example: last order money 80000 with an empty order cost gives margin
                        ' 80000 and a computed rate, but insertGrossMargin is False, so both
                        ' margin columns are set to NULL.
                        Dim intGrossMargin2 = CInt(strLastOrderMoney) - CInt(strCost)
                        strGrossMargin = intGrossMargin2.ToString

                        If (strGrossMargin <> "0") And (strLastOrderMoney <> "0") Then
                            Dim calc As Double = u.ToRoundDown((strGrossMargin / strLastOrderMoney), 3) * 100
                            strGrossMarginRate = calc.ToString
                        End If

                        ' The margin columns receive values only when both amounts came from the
                        ' CSV; otherwise both are set to NULL.
                        If insertGrossMargin Then
                            sb.Append(", GROSS_MARGIN_MONEY = '" & strGrossMargin & "' ")
                            sb.Append(", GROSS_MARGIN_RATE = '" & strGrossMarginRate & "'")
                        Else
                            sb.Append(", GROSS_MARGIN_MONEY = NULL ")
                            sb.Append(", GROSS_MARGIN_RATE = NULL ")

                        End If

                        ' Index 44 is the order memo. Indices 24, 25, 42 and 43 are not read
                        ' anywhere in this method.
                        sb.Append(",MEMO = '" & u.CheckTextEscape(csvRecords(i)(44).ToString.Trim(""""c)) & "'")

                        'テーブルは
                        'TBL_ORDER
                        sb.Append(" WHERE ")
                        sb.Append(" BUSINESS_CD = '" & strBusinessCd & "'")

                        ' Each matching business produces three statements in the order business,
                        ' estimate, order. This method opens no transaction around them.
                        sqlCn.ExecSql(sb.ToString())
                    Next

                    ' An empty strSqlBusiness leaves exceptionFlg False, so the row is counted
                    ' even though nothing was updated.
                    If exceptionFlg = False Then
                        procCount = procCount + 1
                    End If

                End If
            Else
                ' customerCd and houseCd are strings compared with the number 0, so VB converts
                ' them to numbers. Codes numerically equal to zero send the row to the log message
                ' below, and non-numeric text throws.
                If customerCd <> 0 And houseCd <> 0 Then
                    checkBusinessRankExists(sqlCn, u.CheckTextEscape(csvRecords(i)(9).ToString.Trim(""""c)))
                    checkInquiryDivExists(sqlCn, u.CheckTextEscape(csvRecords(i)(8).ToString.Trim(""""c)))
                    'マスタの追加処理
                    InsertMstNameForKJT(sqlCn, u.CheckTextEscape(csvRecords(i)(10)).Trim(""""c))
                    If csvRecords(i)(12).ToString.Trim(""""c) <> "" Then
                        checkPersonAndGroupExist(sqlCn, u.CheckTextEscape(csvRecords(i)(13)).Trim(""""c), u.CheckTextEscape(csvRecords(i)(14)).Trim(""""c), personCd, personGroupCd)
                    End If

                    '受注情報のBUSINESS_CDの採番
                    maxCodeBusiness = GetMaxCodeBusiness(sqlCn)

                    'TBL_BUSINESS
                    sb = New StringBuilder()
                    ' The maxCodeBusiness value from GetMaxCodeBusiness is written as BUSINESS_CD
                    ' into all three inserts. That shared code is what joins TBL_BUSINESS,
                    ' TBL_ESTIMATE and TBL_ORDER in the first-pass query.
                    sb.Append("INSERT INTO TBL_BUSINESS ")
                    sb.Append("(")
                    sb.Append(" BUSINESS_CD")
                    sb.Append(",CUSTOMER_CD")
                    sb.Append(",HOUSE_CD")
                    sb.Append(",RECEPTIONIST_DATE")
                    sb.Append(",RECEPTIONIST_CD")
                    sb.Append(",RECEPTIONIST_NAME")
                    sb.Append(",RECEPTIONIST_GROUP_CD")
                    sb.Append(",RECEPTIONIST_GROUP_NAME")
                    sb.Append(",INQUIRY_DIV")
                    sb.Append(",CONSTRUCTION_FORM")
                    sb.Append(",STATUS")
                    sb.Append(",SALESMAN_CD")
                    sb.Append(",SALESMAN_NAME")
                    sb.Append(",SALESMAN_GROUP_CD")
                    sb.Append(",SALESMAN_GROUP_NAME")
                    sb.Append(",RANK")
                    sb.Append(",MEMO")
                    sb.Append(",INVESTIGATION_DATE")
                    sb.Append(",INVESTIGATION_PERSON")
                    sb.Append(",INVESTIGATION_GROUP_NAME")
                    sb.Append(",INVESTIGATION_MEMO")
                    sb.Append(") values (")
                    ' Values are appended in the same order as the column list above. Adding a
                    ' column means adding its value at the matching position.
                    sb.Append(" '" & maxCodeBusiness & "'")
                    sb.Append(",'" & customerCd & "'")
                    sb.Append(",'" & houseCd & "'")
                    ' An empty reception date is inserted as NULL. The space before the comma does
                    ' not change the SQL.
                    If u.CheckTextEscape(csvRecords(i)(3).ToString.Trim(""""c)) = "" Then
                        sb.Append(" ,NULL ")
                    Else
                        sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(3).ToString.Trim(""""c)) & "'")
                    End If
                    sb.Append(",'" & u.CheckTextEscape(receptionistCd) & "'")
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(4).ToString.Trim(""""c)) & "'")
                    sb.Append(",'" & u.CheckTextEscape(receptionistGroupCd) & "'")
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(5).ToString.Trim(""""c)) & "'")
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(8).ToString.Trim(""""c)) & "'")
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(10).ToString.Trim(""""c)) & "'")
                    ' New businesses are always created with STATUS '2', the only status the
                    ' update branch accepts.
                    sb.Append(",'2'")
                    sb.Append(",'" & u.CheckTextEscape(salesmanCd) & "'")
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(6).ToString.Trim(""""c)) & "'")
                    sb.Append(",'" & u.CheckTextEscape(salesmanGroupCd) & "'")
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(7).ToString.Trim(""""c)) & "'")
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(9).ToString.Trim(""""c)) & "'")
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(11).ToString.Trim(""""c)) & "'")
                    If u.CheckTextEscape(csvRecords(i)(12).ToString.Trim(""""c)) = "" Then
                        sb.Append(" ,NULL ")
                    Else
                        sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(12).ToString.Trim(""""c)) & "'")
                    End If
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(13).ToString.Trim(""""c)) & "'")
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(14).ToString.Trim(""""c)) & "'")
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(15).ToString.Trim(""""c)) & "'")
                    sb.Append(")")
                    ' The business row is inserted before the estimate and order rows that carry
                    ' its code.
                    sqlCn.ExecSql(sb.ToString())

                    ' The estimator (index 18) and estimator group (index 19) are passed on before
                    ' the estimate insert, as in the update branch.
                    checkPersonAndGroupExist(sqlCn, u.CheckTextEscape(csvRecords(i)(18)).Trim(""""c), u.CheckTextEscape(csvRecords(i)(19)).Trim(""""c), personCd, personGroupCd)

                    'TBL_ESTIMATE
                    sb = New StringBuilder()
                    sb.Append("INSERT INTO TBL_ESTIMATE ")
                    sb.Append("(")
                    sb.Append(" BUSINESS_CD")
                    sb.Append(",CONSTRUCTION_NAME")
                    sb.Append(",ESTIMATE_DATE")
                    sb.Append(",ESTIMATOR")
                    sb.Append(",ESTIMATOR_GROUP_NAME")
                    sb.Append(",ORDER_EXPECTED_DATE")
                    sb.Append(",COMPLETION_EXPECTED_DATE")
                    sb.Append(",ESTIMATE_MONEY")
                    sb.Append(",COST")
                    sb.Append(",GROSS_MARGIN")
                    sb.Append(",GROSS_MARGIN_RATE")
                    sb.Append(",MEMO")
                    sb.Append(") values (")
                    sb.Append(" '" & maxCodeBusiness & "'")

                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(16).ToString.Trim(""""c)) & "'")
                    If u.CheckTextEscape(csvRecords(i)(17).ToString.Trim(""""c)) = "" Then
                        sb.Append(" ,NULL ")
                    Else
                        sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(17).ToString.Trim(""""c)) & "'")
                    End If
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(18).ToString.Trim(""""c)) & "'")
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(19).ToString.Trim(""""c)) & "'")
                    If u.CheckTextEscape(csvRecords(i)(20).ToString.Trim(""""c)) = "" Then
                        sb.Append(" ,NULL ")
                    Else
                        sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(20).ToString.Trim(""""c)) & "'")
                    End If
                    If u.CheckTextEscape(csvRecords(i)(21).ToString.Trim(""""c)) = "" Then
                        sb.Append(" ,NULL ")
                    Else
                        sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(21).ToString.Trim(""""c)) & "'")
                    End If
                    strEstimateMoney = u.CheckTextEscape(csvRecords(i)(22).ToString.Trim(""""c))
                    strCost = u.CheckTextEscape(csvRecords(i)(23).ToString.Trim(""""c))

                    ' These amounts are appended before the empty-to-"0" defaulting below. An
                    ' empty amount is therefore inserted as an empty string while the margin is
                    ' computed with 0, whereas the update branch writes "0".
                    sb.Append(",'" & strEstimateMoney & "'")
                    sb.Append(",'" & strCost & "'")


                    If strEstimateMoney = "" Then
                        strEstimateMoney = "0"
                    End If
                    If strCost = "" Then
                        strCost = "0"
                    End If

                    strGrossMargin = ""
                    strGrossMarginRate = "0"
                    ' The margin rule is the same as in the update. For example, estimate 50000
                    ' and cost 50000 give margin "0", so the rate stays "0".
                    Dim intGrossMargin = CInt(strEstimateMoney) - CInt(strCost)
                    strGrossMargin = intGrossMargin.ToString

                    If (strGrossMargin <> "0") And (strEstimateMoney <> "0") Then
                        Dim calc As Double = u.ToRoundDown((strGrossMargin / strEstimateMoney), 3) * 100
                        strGrossMarginRate = calc.ToString
                    End If

                    sb.Append(",'" & strGrossMargin & "'")
                    sb.Append(",'" & strGrossMarginRate & "'")
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(26).ToString.Trim(""""c)) & "'")
                    sb.Append(")")
                    sqlCn.ExecSql(sb.ToString())

                    'TBL_ORDER
                    sb = New StringBuilder()
                    ' The column list and value list of this insert are built in two passes with
                    ' identical conditions and order. Each optional column appears only when its
                    ' CSV field is non-empty, and omitted columns are left to the database. Any
                    ' change must be made in both halves.
                    sb.Append("INSERT INTO TBL_ORDER ")
                    sb.Append("(")
                    sb.Append(" BUSINESS_CD")
                    sb.Append(",ORDER_DATE")
                    ' Each optional field is read once here and reused when the value list is
                    ' built below.
                    strConstructionDate = u.CheckTextEscape(csvRecords(i)(28).ToString.Trim(""""c))

                    If strConstructionDate <> "" Then
                        sb.Append(",CONSTRUCTION_DATE")
                    End If

                    strExpectedCompletionDate = u.CheckTextEscape(csvRecords(i)(29).ToString.Trim(""""c))

                    If strExpectedCompletionDate <> "" Then
                        sb.Append(",EXPECTED_COMPLETION_DATE")
                    End If

                    strExpectedReceiptDate1 = u.CheckTextEscape(csvRecords(i)(30).ToString.Trim(""""c))

                    If strExpectedReceiptDate1 <> "" Then
                        sb.Append(",EXPECTED_RECEIPT_DATE_1")
                    End If

                    strExpectedReceiptDate2 = u.CheckTextEscape(csvRecords(i)(32).ToString.Trim(""""c))

                    If strExpectedReceiptDate2 <> "" Then
                        sb.Append(",EXPECTED_RECEIPT_DATE_2")
                    End If

                    strExpectedReceiptDate3 = u.CheckTextEscape(csvRecords(i)(34).ToString.Trim(""""c))

                    If strExpectedReceiptDate3 <> "" Then
                        sb.Append(",EXPECTED_RECEIPT_DATE_3")
                    End If

                    strExpectedReceiptDate4 = u.CheckTextEscape(csvRecords(i)(36).ToString.Trim(""""c))

                    If strExpectedReceiptDate4 <> "" Then
                        sb.Append(",EXPECTED_RECEIPT_DATE_4")
                    End If

                    strExpectedReceiptDate5 = u.CheckTextEscape(csvRecords(i)(38).ToString.Trim(""""c))

                    If strExpectedReceiptDate5 <> "" Then
                        sb.Append(",EXPECTED_RECEIPT_DATE_5")
                    End If

                    strReceiptMoney1 = u.CheckTextEscape(csvRecords(i)(31).ToString.Trim(""""c))

                    If strReceiptMoney1 <> "" Then
                        sb.Append(",RECEIPT_MONEY_1")
                    End If

                    strReceiptMoney2 = u.CheckTextEscape(csvRecords(i)(33).ToString.Trim(""""c))

                    If strReceiptMoney2 <> "" Then
                        sb.Append(",RECEIPT_MONEY_2")
                    End If

                    strReceiptMoney3 = u.CheckTextEscape(csvRecords(i)(35).ToString.Trim(""""c))

                    If strReceiptMoney3 <> "" Then
                        sb.Append(",RECEIPT_MONEY_3")
                    End If

                    strReceiptMoney4 = u.CheckTextEscape(csvRecords(i)(37).ToString.Trim(""""c))

                    If strReceiptMoney4 <> "" Then
                        sb.Append(",RECEIPT_MONEY_4")
                    End If

                    strReceiptMoney5 = u.CheckTextEscape(csvRecords(i)(39).ToString.Trim(""""c))

                    If strReceiptMoney5 <> "" Then
                        sb.Append(",RECEIPT_MONEY_5")
                    End If

                    strLastOrderMoney = u.CheckTextEscape(csvRecords(i)(40).ToString.Trim(""""c))

                    If strLastOrderMoney <> "" Then
                        sb.Append(",LAST_ORDER_MONEY")
                    End If
                    strCost = u.CheckTextEscape(csvRecords(i)(41).ToString.Trim(""""c))

                    If strCost <> "" Then
                        sb.Append(",COST")
                    End If

                    ' The margin columns are listed only when both last order money and order cost
                    ' are given, the same condition used when their values are appended.
                    insertGrossMargin = (strLastOrderMoney <> "") And (strCost <> "")
                    If insertGrossMargin Then
                        sb.Append(",GROSS_MARGIN_MONEY")
                        sb.Append(",GROSS_MARGIN_RATE")
                    End If
                    sb.Append(",MEMO")
                    sb.Append(") values (")
                    ' ORDER_DATE is always present in both lists, as NULL when empty, unlike the
                    ' optional columns after it.
                    sb.Append(" '" & maxCodeBusiness & "'")
                    If u.CheckTextEscape(csvRecords(i)(27).ToString.Trim(""""c)) = "" Then
                        sb.Append(" ,NULL ")
                    Else
                        sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(27).ToString.Trim(""""c)) & "'")
                    End If
                    If strConstructionDate <> "" Then
                        sb.Append(",'" & strConstructionDate & "'")
                    End If
                    If strExpectedCompletionDate <> "" Then
                        sb.Append(",'" & strExpectedCompletionDate & "'")
                    End If
                    If strExpectedReceiptDate1 <> "" Then
                        sb.Append(",'" & strExpectedReceiptDate1 & "'")
                    End If
                    If strExpectedReceiptDate2 <> "" Then
                        sb.Append(",'" & strExpectedReceiptDate2 & "'")
                    End If
                    If strExpectedReceiptDate3 <> "" Then
                        sb.Append(",'" & strExpectedReceiptDate3 & "'")
                    End If
                    If strExpectedReceiptDate4 <> "" Then
                        sb.Append(",'" & strExpectedReceiptDate4 & "'")
                    End If
                    If strExpectedReceiptDate5 <> "" Then
                        sb.Append(",'" & strExpectedReceiptDate5 & "'")
                    End If
                    If strReceiptMoney1 <> "" Then
                        sb.Append(",'" & strReceiptMoney1 & "'")
                    End If
                    If strReceiptMoney2 <> "" Then
                        sb.Append(",'" & strReceiptMoney2 & "'")
                    End If
                    If strReceiptMoney3 <> "" Then
                        sb.Append(",'" & strReceiptMoney3 & "'")
                    End If
                    If strReceiptMoney4 <> "" Then
                        sb.Append(",'" & strReceiptMoney4 & "'")
                    End If
                    If strReceiptMoney5 <> "" Then
                        sb.Append(",'" & strReceiptMoney5 & "'")
                    End If

                    ' Missing amounts are replaced by "0" only after the value list has skipped
                    ' them, so the substitute affects just the margin calculation.
                    If strLastOrderMoney <> "" Then
                        sb.Append(",'" & strLastOrderMoney & "'")
                    Else
                        strLastOrderMoney = "0"
                    End If
                    If strCost <> "" Then
                        sb.Append(",'" & strCost & "'")
                    Else
                        strCost = "0"
                    End If


                    strGrossMargin = ""
                    strGrossMarginRate = "0"
                    ' This is the same calculation as the estimate margin, but based on last order
                    ' money. Its result is appended only when insertGrossMargin is True.
                    Dim intGrossMargin2 = CInt(strLastOrderMoney) - CInt(strCost)
                    strGrossMargin = intGrossMargin2.ToString

                    If (strGrossMargin <> "0") And (strLastOrderMoney <> "0") Then
                        Dim calc As Double = u.ToRoundDown((strGrossMargin / strLastOrderMoney), 3) * 100
                        strGrossMarginRate = calc.ToString
                    End If

                    If insertGrossMargin Then
                        sb.Append(",'" & strGrossMargin & "'")
                        sb.Append(",'" & strGrossMarginRate & "'")
                    End If

                    ' MEMO is always the last column and value, so the two lists end in step.
                    sb.Append(",'" & u.CheckTextEscape(csvRecords(i)(44).ToString.Trim(""""c)) & "'")

                    sb.Append(")")
                    sqlCn.ExecSql(sb.ToString())
                    ' Each inserted row is counted once. procCount is passed by reference, so the
                    ' caller sees the total for both branches.
                    procCount = procCount + 1
                Else
                    ' The message is logged with the 1-based row number when the customer or house
                    ' code is zero, and nothing is written for the row.
                    log.writeLog(fileDirectory, "●受注情報：顧客情報、または物件情報が登録されていません。営業関連情報は、顧客情報、物件情報を登録した後に登録してください。登録をスキップしました。[" & (i + 1).ToString & "](" & TimeString & ")")
                End If
            End If

        Next
    End Sub

End Class
