Partial Public Class ObberexDBAccess

#Region "営業関連（引渡し済・中止延期）共通：業務・見積・受注テーブルの値"
    ''' <summary>
    ''' Column names for TBL_BUSINESS, paired by position with the array BusinessValues returns.
    ''' Both hold 18 entries, so reordering one without the other writes values into the wrong
    ''' columns. The delivery import appends DELIVERY_DATE and DELIVERY_MEMO to a copy of this list,
    ''' and the array itself stays unchanged.
    ''' </summary>
    Private ReadOnly mBusinessCols() As String = {"RECEPTIONIST_DATE", "RECEPTIONIST_CD", "RECEPTIONIST_NAME", "RECEPTIONIST_GROUP_CD", "RECEPTIONIST_GROUP_NAME", _
                                                  "INQUIRY_DIV", "CONSTRUCTION_FORM", "STATUS", "SALESMAN_CD", "SALESMAN_NAME", "SALESMAN_GROUP_CD", _
                                                  "SALESMAN_GROUP_NAME", "RANK", "MEMO", "INVESTIGATION_DATE", "INVESTIGATION_PERSON", _
                                                  "INVESTIGATION_GROUP_NAME", "INVESTIGATION_MEMO"}
    ''' <summary>
    ''' TBL_ESTIMATE column names, paired by position with the 11 values EstimateValues returns.
    ''' </summary>
    Private ReadOnly mEstimateCols() As String = {"CONSTRUCTION_NAME", "ESTIMATE_DATE", "ESTIMATOR", "ESTIMATOR_GROUP_NAME", "ORDER_EXPECTED_DATE", _
                                                  "COMPLETION_EXPECTED_DATE", "ESTIMATE_MONEY", "COST", "GROSS_MARGIN", "GROSS_MARGIN_RATE", "MEMO"}
    ''' <summary>
    ''' TBL_ORDER column names, paired by position with the 18 values from OrderValues: three dates,
    ''' five receipt date/amount pairs, then amount, cost, margin money, margin rate and memo.
    ''' </summary>
    Private ReadOnly mOrderCols() As String = {"ORDER_DATE", "CONSTRUCTION_DATE", "EXPECTED_COMPLETION_DATE", "EXPECTED_RECEIPT_DATE_1", "RECEIPT_MONEY_1", _
                                               "EXPECTED_RECEIPT_DATE_2", "RECEIPT_MONEY_2", "EXPECTED_RECEIPT_DATE_3", "RECEIPT_MONEY_3", _
                                               "EXPECTED_RECEIPT_DATE_4", "RECEIPT_MONEY_4", "EXPECTED_RECEIPT_DATE_5", "RECEIPT_MONEY_5", _
                                               "LAST_ORDER_MONEY", "COST", "GROSS_MARGIN_MONEY", "GROSS_MARGIN_RATE", "MEMO"}

    '粗利率（粗利額÷金額、小数第3位切捨て×100）
    Private Function GrossMarginRate(ByVal margin As Integer, ByVal money As Integer) As Double
        ' If either value is zero the function returns 0, which also keeps the division from
        ' running with a zero divisor. Example: margin 300000 and money 1000000 give 0.3, and 30
        ' after the multiply. A negative margin gives a negative rate.
        If margin = 0 Or money = 0 Then Return 0
        ' In VB, / on two Integers is Double division, so the fraction is kept until ToRoundDown
        ' trims it.
        Return New Util().ToRoundDown(margin / money, 3) * 100
    End Function

    ''' <summary>
    ''' Empty text becomes DBNull, so the column is stored as NULL. Other text goes through CInt,
    ''' which rounds a decimal string and raises an exception on text it cannot convert.
    ''' </summary>
    Private Function IntOrNull(ByVal value As String) As Object
        If value = "" Then Return DBNull.Value
        Return CInt(value)
    End Function

    ''' <summary>
    ''' 業務テーブル（CSVの先頭16項目）の値
    ''' </summary>
    Private Function BusinessValues(ByVal r() As String, ByVal status As String, ByVal receptionistCd As String, ByVal receptionistGrpCd As String, _
                                    ByVal salesmanCd As String, ByVal salesmanGrpCd As String) As Object()
        ' f returns CSV field k with the surrounding double quotes stripped. These values are
        ' passed as parameters, so no text escaping is applied here.
        Dim f As Func(Of Integer, String) = Function(k) r(k).Trim(""""c)
        ' The values follow mBusinessCols order. Fields 0–2 (customer and house keys) are not used
        ' here. The status comes from the caller, and the four codes come from CheckSalesMasters
        ' rather than from the CSV.
        Return New Object() {DateOrNull(f(3)), IntOrNull(receptionistCd), f(4), IntOrNull(receptionistGrpCd), f(5), f(8), f(10), status, _
                             IntOrNull(salesmanCd), f(6), IntOrNull(salesmanGrpCd), f(7), f(9), f(11), DateOrNull(f(12)), f(13), f(14), f(15)}
    End Function

    ''' <summary>
    ''' 見積テーブル（CSV項目16～26）の値
    ''' </summary>
    Private Function EstimateValues(ByVal r() As String) As Object()
        Dim f As Func(Of Integer, String) = Function(k) r(k).Trim(""""c)
        ' Val reads only the leading numeric part of the text, so an empty estimate or cost
        ' becomes 0 rather than NULL, unlike the date fields. Fields 24 and 25 are not read.
        Dim est As Integer = CInt(Val(f(22)))
        Dim cost As Integer = CInt(Val(f(23)))
        ' Margin is estimate minus cost. For example, 500000 and 400000 give a margin of 100000
        ' and a rate of 20.
        Return New Object() {f(16), DateOrNull(f(17)), f(18), f(19), DateOrNull(f(20)), DateOrNull(f(21)), est, cost, est - cost, _
                             GrossMarginRate(est - cost, est), f(26)}
    End Function

    ''' <summary>
    ''' 受注テーブル（CSV項目27～44）の値
    ''' </summary>
    Private Function OrderValues(ByVal r() As String) As Object()
        Dim f As Func(Of Integer, String) = Function(k) r(k).Trim(""""c)
        ' Fields 27–29 fill ORDER_DATE, CONSTRUCTION_DATE and EXPECTED_COMPLETION_DATE.
        Dim vals As New List(Of Object) From {DateOrNull(f(27)), DateOrNull(f(28)), DateOrNull(f(29))}
        ' k takes 30, 32, 34, 36 and 38, so field pairs (30,31) through (38,39) become the five
        ' receipt date/amount pairs in column order.
        For k As Integer = 30 To 38 Step 2
            vals.Add(DateOrNull(f(k)))
            vals.Add(IntOrNull(f(k + 1)))
        Next
        vals.Add(IntOrNull(f(40)))
        vals.Add(IntOrNull(f(41)))
        ' Margin money and rate are computed only when both the amount (40) and the cost (41) are
        ' given; otherwise both stay NULL. Example: 1000000 and 700000 give 300000 and 30. Fields
        ' 42 and 43 are not read, and the memo comes from field 44.
        If f(40) <> "" And f(41) <> "" Then
            vals.Add(CInt(f(40)) - CInt(f(41)))
            vals.Add(GrossMarginRate(CInt(f(40)) - CInt(f(41)), CInt(f(40))))
        Else
            vals.Add(DBNull.Value)
            vals.Add(DBNull.Value)
        End If
        vals.Add(f(44))
        Return vals.ToArray
    End Function

    ''' <summary>
    ''' 担当者・マスタ（ランク・引合区分・工事形態）の確認と追加、受付者・営業者コードの取得
    ''' </summary>
    Private Sub CheckSalesMasters(ByRef sqlCn As BaseQuery, ByVal r() As String, ByRef receptionistCd As String, ByRef receptionistGrpCd As String, _
                                  ByRef salesmanCd As String, ByRef salesmanGrpCd As String)
        Dim f As Func(Of Integer, String) = Function(k) r(k).Trim(""""c)
        Dim personCd As String = ""
        Dim personGrpCd As String = ""
        ' This call handles the receptionist name (4) and group (5). Whatever
        ' checkPersonAndGroupExist leaves in receptionistCd and receptionistGrpCd reaches the
        ' caller through ByRef; salesman name (6) and group (7) follow the same way.
        checkPersonAndGroupExist(sqlCn, f(4), f(5), receptionistCd, receptionistGrpCd)
        checkPersonAndGroupExist(sqlCn, f(6), f(7), salesmanCd, salesmanGrpCd)
        ' The investigator (13, 14) is checked only when an investigation date (12) is present.
        ' personCd and personGrpCd are scratch variables shared with the estimator call, and their
        ' contents are not returned.
        If f(12) <> "" Then
            checkPersonAndGroupExist(sqlCn, f(13), f(14), personCd, personGrpCd)
        End If
        ' This call handles the estimator (18) and the estimator's group (19) from the estimate
        ' part of the row.
        checkPersonAndGroupExist(sqlCn, f(18), f(19), personCd, personGrpCd)
        ' Rank (9), inquiry division (8) and construction form (10) are checked against their
        ' masters before the business row refers to them.
        checkBusinessRankExists(sqlCn, f(9))
        checkInquiryDivExists(sqlCn, f(8))
        InsertMstNameForKJT(sqlCn, f(10))
    End Sub
#End Region

#Region "引渡し済情報登録"
    ''' <summary>
    ''' 引渡し済情報登録（受注情報＋引渡日・引渡メモ、ステータス3）
    ''' </summary>
    Public Sub SalesDeliveryInsert(ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)
        Dim u As New Util
        Dim errCheck As New ErrCheck
        Dim log As New Log
        Dim dirpath As String = System.IO.Path.GetDirectoryName(filePath)
        Dim remv_dic As New Hashtable
        Dim err_line As New ArrayList

        ' This runs once, before both loops, so the SQL Server ANSI settings it switches off apply
        ' to every later statement the helpers issue on this connection.
        sqlCn.ExecSql("SET ANSI_DEFAULTS OFF")

        ' The first pass validates every row and records rejected rows in err_line as 1-based row
        ' numbers held as strings. Nothing is written to the database until the second pass.
        For i As Integer = 0 To csvRecords.Count - 1
            Dim r() As String = csvRecords(i)
            ' The column count must equal the TBL_BUSINESS3 value. A wrong count skips the row
            ' before any field is indexed, which keeps the reads of fields 45 and 46 in range.
            If r.Length <> DefForImportCsv.eColumns.TBL_BUSINESS3 Then
                err_line.Add(CStr(i + 1))
                log.writeLog(dirpath, "●引渡し済情報：CSVファイルは正しくありません。登録をスキップしました。[" & (i + 1).ToString & "](" & TimeString & ")")
                Continue For
            End If
            Dim enableData As Boolean = True
            ' Each check can clear enableData, but all of them run regardless, followed by the
            ' delivery date (45) and delivery memo (46) checks.
            errCheck.CheckMstSalesOrder(r, log, dirpath, i, enableData)
            errCheck.CheckLengthSalesOrder(r, log, dirpath, i, enableData)
            errCheck.CheckFormatSalesOrder(r, log, dirpath, i, enableData)
            If u.CheckDateFormat(r(45).Trim(""""c)) = False Then
                log.writeLog(dirpath, "引渡し済情報：引渡日のフォーマットに不備があります。登録をスキップしました。[" & (i + 1).ToString & "](" & TimeString & ")")
                enableData = False
            End If
            If u.CheckLength(r(46).Trim(""""c), 200) = False Then
                log.writeLog(dirpath, "引渡し済情報：引渡メモの文字数が制限(200)を超えています。登録をスキップしました。[" & (i + 1).ToString & "](" & TimeString & ")")
                enableData = False
            End If
            If enableData = False Then
                err_line.Add(CStr(i + 1))
                Continue For
            End If
            ' In overwrite mode (import_proc_type "2") the key is built from the first 24 raw,
            ' still quoted, fields plus the order date (27), amount (40), cost (41) and delivery
            ' date (45). Rows whose phone (1) and name (0) match more than one DB customer are
            ' also recorded.
            If import_proc_type = "2" Then
                AddCheckKey(remv_dic, "CSV|" & String.Join("|", r, 0, 24) & "|" & r(27) & "|" & r(40) & "|" & r(41) & "|" & r(45), i)
                AddCustomerDupKey(sqlCn, remv_dic, r(1).Trim(""""c), r(0).Trim(""""c), i)
            End If
        Next
        ' Every row listed under a repeated CSV key or a DB duplicate key goes into err_line, so
        ' all copies are skipped, not only the later ones.
        If import_proc_type = "2" Then
            SkipDuplicateRows(remv_dic, "引渡し済情報", log, dirpath, err_line)
        End If

        For i As Integer = 0 To csvRecords.Count - 1
            If err_line.Contains(CStr(i + 1)) Then
                Continue For
            End If
            Dim r() As String = csvRecords(i)
            ' e trims and also applies CheckTextEscape. It feeds the lookup helpers, while the
            ' values written through parameters are built from r by the value builders.
            Dim e As Func(Of Integer, String) = Function(k) u.CheckTextEscape(r(k).Trim(""""c))
            Dim customerCd As String = GetCustomerCd(sqlCn, e(1), e(0))
            Dim houseCd As String = GetHouseCd(sqlCn, e(2), customerCd)
            ' The customer and house must already exist. A "0" from either lookup skips the row,
            ' so the customer/house import has to run first.
            If customerCd = "0" Or houseCd = "0" Then
                log.writeLog(dirpath, "●引渡し済情報：顧客情報、または物件情報が登録されていません。営業関連情報は、顧客情報、物件情報を登録した後に登録してください。登録をスキップしました。[" & (i + 1).ToString & "](" & TimeString & ")")
                Continue For
            End If
            Dim receptionistCd As String = "", receptionistGrpCd As String = "", salesmanCd As String = "", salesmanGrpCd As String = ""
            ' This must run before the values are built, because BusinessValues uses the codes it
            ' fills.
            CheckSalesMasters(sqlCn, r, receptionistCd, receptionistGrpCd, salesmanCd, salesmanGrpCd)

            ' Status "3" is passed in, and the delivery date (45) and memo (46) are appended in
            ' the same order as busCols below.
            Dim busVals() As Object = BusinessValues(r, "3", receptionistCd, receptionistGrpCd, salesmanCd, salesmanGrpCd).Concat( _
                                      New Object() {DateOrNull(r(45).Trim(""""c)), r(46).Trim(""""c)}).ToArray
            Dim busCols() As String = mBusinessCols.Concat(New String() {"DELIVERY_DATE", "DELIVERY_MEMO"}).ToArray
            Dim existList As New ArrayList

            ' Dates get " 00:00:00" appended for the comparison. A False result with existList
            ' filled (entries "businessCd|status") is treated as existing data; a True result
            ' creates a new business.
            If Not OverlapDelivery(sqlCn, customerCd, houseCd, e(3) & " 00:00:00", receptionistCd, salesmanCd, e(8), e(22), e(23), e(16), _
                                   e(17) & " 00:00:00", e(27) & " 00:00:00", e(40), e(41), e(45) & " 00:00:00", e(10), log, dirpath, i, existList) Then
                ' Outside overwrite mode, an existing match skips the row here without any further
                ' logging in this method.
                If import_proc_type <> "2" Then
                    Continue For
                End If
                Dim enableFlg As Boolean = True
                For Each item As String In existList
                    Dim businessCd As String = item.Split("|"c)(0)
                    ' A match whose status is not 3 stops the loop and the row is not counted.
                    ' Matches that came earlier in existList have already been updated.
                    If item.Split("|"c)(1) <> "3" Then
                        log.writeLog(dirpath, "●引渡し済情報：引渡し済情報のステータスが異なります。登録をスキップしました。[" & CStr(i + 1) & "](" & TimeString & ")")
                        enableFlg = False
                        Exit For
                    End If
                    ' Each matching business has its TBL_BUSINESS, TBL_ESTIMATE and TBL_ORDER rows
                    ' updated by BUSINESS_CD.
                    ExecUpdateParam(sqlCn, "TBL_BUSINESS", busCols, busVals, {"BUSINESS_CD"}, {CInt(businessCd)})
                    ExecUpdateParam(sqlCn, "TBL_ESTIMATE", mEstimateCols, EstimateValues(r), {"BUSINESS_CD"}, {CInt(businessCd)})
                    ExecUpdateParam(sqlCn, "TBL_ORDER", mOrderCols, OrderValues(r), {"BUSINESS_CD"}, {CInt(businessCd)})
                Next
                If enableFlg Then
                    ' The count goes up once per CSV row, however many businesses were updated.
                    procCount = procCount + 1
                End If
            Else
                ' The code from GetMaxCodeBusiness becomes the BUSINESS_CD of all three inserted
                ' rows, which links them. The business row is inserted first.
                Dim newCd As Integer = CInt(GetMaxCodeBusiness(sqlCn))
                ExecInsertParam(sqlCn, "TBL_BUSINESS", New String() {"BUSINESS_CD", "CUSTOMER_CD", "HOUSE_CD"}.Concat(busCols).ToArray, _
                                New Object() {newCd, CInt(customerCd), CInt(houseCd)}.Concat(busVals).ToArray)
                ExecInsertParam(sqlCn, "TBL_ESTIMATE", New String() {"BUSINESS_CD"}.Concat(mEstimateCols).ToArray, New Object() {newCd}.Concat(EstimateValues(r)).ToArray)
                ExecInsertParam(sqlCn, "TBL_ORDER", New String() {"BUSINESS_CD"}.Concat(mOrderCols).ToArray, New Object() {newCd}.Concat(OrderValues(r)).ToArray)
                procCount = procCount + 1
            End If
        Next
    End Sub
#End Region

#Region "中止・延期情報登録"
    ''' <summary>
    ''' 中止・延期情報登録（引合・折衝中情報＋種別・日付・理由、中止はステータス5／TBL_STOP、延期は6／TBL_POSTPONEMENT）
    ''' </summary>
    Public Sub SalesStopPostponeInsert(ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)
        Dim u As New Util
        Dim errCheck As New ErrCheck
        Dim log As New Log
        Dim dirpath As String = System.IO.Path.GetDirectoryName(filePath)
        Dim remv_dic As New Hashtable
        Dim err_line As New ArrayList

        ' This runs once, before the loops, for the same reason as in the delivery import.
        sqlCn.ExecSql("SET ANSI_DEFAULTS OFF")

        For i As Integer = 0 To csvRecords.Count - 1
            Dim r() As String = csvRecords(i)
            ' The TBL_BUSINESS5 column count guards the reads of kind (27), date (28) and reason
            ' (29).
            If r.Length <> DefForImportCsv.eColumns.TBL_BUSINESS5 Then
                err_line.Add(CStr(i + 1))
                log.writeLog(dirpath, "●中止・延期情報：CSVファイルは正しくありません。登録をスキップしました。[" & (i + 1).ToString & "](" & TimeString & ")")
                Continue For
            End If
            Dim enableData As Boolean = True
            errCheck.CheckMstSales(r, log, dirpath, i, enableData)
            errCheck.CheckLengthSalesStopPostpone(r, log, dirpath, i, enableData)
            errCheck.CheckFormatSalesStopPostpone(r, log, dirpath, i, enableData)
            If enableData = False Then
                err_line.Add(CStr(i + 1))
                Continue For
            End If
            If import_proc_type = "2" Then
                ' The key is the first 24 raw fields plus kind (27) and date (28), so the same
                ' business listed once as 中止 and once as 延期 yields two different keys.
                AddCheckKey(remv_dic, "CSV|" & String.Join("|", r, 0, 24) & "|" & r(27) & "|" & r(28), i)
                AddCustomerDupKey(sqlCn, remv_dic, r(1).Trim(""""c), r(0).Trim(""""c), i)
            End If
        Next
        If import_proc_type = "2" Then
            SkipDuplicateRows(remv_dic, "中止・延期情報", log, dirpath, err_line)
        End If

        For i As Integer = 0 To csvRecords.Count - 1
            If err_line.Contains(CStr(i + 1)) Then
                Continue For
            End If
            Dim r() As String = csvRecords(i)
            Dim e As Func(Of Integer, String) = Function(k) u.CheckTextEscape(r(k).Trim(""""c))
            Dim customerCd As String = GetCustomerCd(sqlCn, e(1), e(0))
            Dim houseCd As String = GetHouseCd(sqlCn, e(2), customerCd)
            If customerCd = "0" Or houseCd = "0" Then
                log.writeLog(dirpath, "●中止・延期情報：顧客情報、または物件情報が登録されていません。営業関連情報は、顧客情報、物件情報を登録した後に登録してください。登録をスキップしました。[" & (i + 1).ToString & "](" & TimeString & ")")
                Continue For
            End If
            Dim receptionistCd As String = "", receptionistGrpCd As String = "", salesmanCd As String = "", salesmanGrpCd As String = ""
            CheckSalesMasters(sqlCn, r, receptionistCd, receptionistGrpCd, salesmanCd, salesmanGrpCd)

            ' Only the exact text 中止 gives status 5. Any other kind, including an empty one, gives
            ' 6 and goes to TBL_POSTPONEMENT.
            Dim status As String = IIf(r(27).Trim(""""c) = "中止", "5", "6")
            Dim busVals() As Object = BusinessValues(r, status, receptionistCd, receptionistGrpCd, salesmanCd, salesmanGrpCd)
            Dim stopTable As String = IIf(status = "5", "TBL_STOP", "TBL_POSTPONEMENT")
            Dim stopCols() As String = IIf(status = "5", New String() {"STOP_DATE", "STOP_REASON"}, New String() {"POSTPONEMENT_DATE", "POSTPONEMENT_REASON"})
            ' Date (28) and reason (29) are stored in the same order as stopCols.
            Dim stopVals() As Object = {DateOrNull(r(28).Trim(""""c)), r(29).Trim(""""c)}
            Dim existList As New ArrayList

            '同じ顧客・物件・工事名の中止・延期（ステータス5・6）の営業を既存データとする
            Dim codes As New ArrayList
            ' Existing data is matched by customer, house and construction name (16). Each code's
            ' status is then read, and only 5 or 6 qualifies, so a delivered business with the
            ' same name is left alone.
            If GetCodeBusiness(sqlCn, customerCd, houseCd, e(16), codes) = "1" Then
                For Each code As Object In codes
                    Dim ds As New DataSet
                    sqlCn.SelectSqlParam("SELECT STATUS FROM TBL_BUSINESS WHERE BUSINESS_CD = @BUSINESS_CD", ds, Prm("@BUSINESS_CD", CInt(code)))
                    If CStr(ds.Tables(0).Rows(0)(0)) = "5" Or CStr(ds.Tables(0).Rows(0)(0)) = "6" Then
                        existList.Add(CStr(code))
                    End If
                Next
            End If

            If existList.Count > 0 Then
                ' Outside overwrite mode, any existing stop/postponement logs a message and skips
                ' the row.
                If import_proc_type <> "2" Then
                    log.writeLog(dirpath, "●中止・延期情報：中止・延期情報が既に登録されています。登録をスキップしました。[" & (i + 1).ToString & "](" & TimeString & ")")
                    Continue For
                End If
                For Each item As String In existList
                    Dim businessCd As Integer = CInt(item)
                    ' Only mBusinessCols is written, without the delivery columns. Stop and
                    ' postponement rows never touch TBL_ORDER.
                    ExecUpdateParam(sqlCn, "TBL_BUSINESS", mBusinessCols, busVals, {"BUSINESS_CD"}, {businessCd})
                    ExecUpdateParam(sqlCn, "TBL_ESTIMATE", mEstimateCols, EstimateValues(r), {"BUSINESS_CD"}, {businessCd})
                    '中止⇔延期の切替に備えて両方消してから登録
                    sqlCn.ExecSqlParam("DELETE FROM TBL_STOP WHERE BUSINESS_CD = @BUSINESS_CD", Prm("@BUSINESS_CD", businessCd))
                    sqlCn.ExecSqlParam("DELETE FROM TBL_POSTPONEMENT WHERE BUSINESS_CD = @BUSINESS_CD", Prm("@BUSINESS_CD", businessCd))
                    ' The new row goes into the table chosen from this row's kind, so an existing
                    ' business can switch between stop and postponement.
                    ExecInsertParam(sqlCn, stopTable, New String() {"BUSINESS_CD"}.Concat(stopCols).ToArray, New Object() {businessCd}.Concat(stopVals).ToArray)
                Next
                ' The count goes up once per CSV row, even when several businesses were updated.
                procCount = procCount + 1
            Else
                ' A new business gets business, estimate and stop/postponement rows that all share
                ' newCd.
                Dim newCd As Integer = CInt(GetMaxCodeBusiness(sqlCn))
                ExecInsertParam(sqlCn, "TBL_BUSINESS", New String() {"BUSINESS_CD", "CUSTOMER_CD", "HOUSE_CD"}.Concat(mBusinessCols).ToArray, _
                                New Object() {newCd, CInt(customerCd), CInt(houseCd)}.Concat(busVals).ToArray)
                ExecInsertParam(sqlCn, "TBL_ESTIMATE", New String() {"BUSINESS_CD"}.Concat(mEstimateCols).ToArray, New Object() {newCd}.Concat(EstimateValues(r)).ToArray)
                ExecInsertParam(sqlCn, stopTable, New String() {"BUSINESS_CD"}.Concat(stopCols).ToArray, New Object() {newCd}.Concat(stopVals).ToArray)
                procCount = procCount + 1
            End If
        Next
    End Sub
#End Region

End Class
