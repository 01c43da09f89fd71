Partial Module mdl_businessSQL
    ''' <summary>
    ''' 引合区分の更新
    ''' </summary>
    ''' <param name="cSql"></param>
    ''' <param name="BUSINESS_CD"></param>
    ''' <param name="INQUIRY_DIV"></param>
    ''' <param name="CONSTRUCTION_FORM"></param>
    ''' <param name="BUSINESS_RANK"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function updateInquiryDiv( _
    ByRef cSql As clsSQLEX, _
    ByVal BUSINESS_CD As String, _
    ByVal INQUIRY_DIV As String, _
    ByVal CONSTRUCTION_FORM As String, _
    ByVal BUSINESS_RANK As String _
    ) As Integer
        ' Returns the row count that cSql.SQLExec reports for an UPDATE keyed on BUSINESS_CD. A
        ' count of 1 means the business row existed and was changed. Any other count, such as 0
        ' for an unknown code, is logged with the full SQL text and still returned, so callers
        ' must check the value themselves.
        Dim RET As Integer
        Dim SQL As String
        SQL = " UPDATE TBL_BUSINESS SET "
        SQL = SQL & " INQUIRY_DIV = '" & escapeStr(INQUIRY_DIV) & "', "
        SQL = SQL & " CONSTRUCTION_FORM = '" & escapeStr(CONSTRUCTION_FORM) & "', "
        ' The rank argument is written to the column named RANK, which is the same column that
        ' selectRankList sorts by.
        SQL = SQL & " RANK = '" & escapeStr(BUSINESS_RANK) & "' "
        SQL = SQL & " WHERE BUSINESS_CD = '" & escapeStr(BUSINESS_CD) & "'"
        ' The statement runs on the caller's clsSQLEX rather than on a new object, so it shares
        ' that object with the caller's other writes.
        RET = cSql.SQLExec(SQL)
        updateInquiryDiv = RET
        If Not RET = 1 Then
            Dim cLog As New clsLog
            cLog.outErrLog("[引合区分更新エラー] " & SQL)
        End If
    End Function

    ''' <summary>
    ''' 引合区分を取得する
    ''' </summary>
    ''' <param name="BUSINESS_CD"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetInquiryDiv(ByVal BUSINESS_CD As String) As String
        ' Reads like this one create their own clsSQL instead of taking a caller-supplied
        ' clsSQLEX.
        Dim cSql As New clsSQL
        Dim SQL As String
        Dim DS As DataSet
        SQL = " SELECT INQUIRY_DIV FROM TBL_BUSINESS "
        SQL = SQL & " WHERE BUSINESS_CD = '" & escapeStr(BUSINESS_CD) & "'"
        DS = cSql.SQLQuerys(SQL)
        ' When no business matches, the table is empty and the method returns "". A found value is
        ' passed through convertDBNull before it is returned.
        If DS.Tables(0).Rows.Count > 0 Then
            Return convertDBNull(DS.Tables(0).Rows(0).Item("INQUIRY_DIV"))
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' 引合情報の更新
    ''' </summary>
    ''' <param name="cSql"></param>
    ''' <param name="BUSINESS_CD"></param>
    ''' <param name="RECEPTIONIST_CODE"></param>
    ''' <param name="SALESMAN_CODE">人員コード</param>
    ''' <param name="INQUIRY_DATE"></param>
    ''' <param name="STATUS"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function updateInquiry( _
    ByRef cSql As clsSQLEX, _
    ByVal BUSINESS_CD As String, _
    ByVal RECEPTIONIST_CODE As String, _
    ByVal SALESMAN_CODE As String, _
    ByVal INQUIRY_DATE As String, _
    ByVal STATUS As String _
    ) As Integer
        Dim RET As Integer

        ' Both person codes are resolved through getPersonInfo before the UPDATE is built. Their
        ' person_cd, person_name, group_cd and group_name are written into the business row as
        ' literals, so later edits to the person data do not change what is stored here until this
        ' runs again.
        Dim cRecept As clsPerson = getPersonInfo(RECEPTIONIST_CODE)
        Dim cSalesMan As clsPerson = getPersonInfo(SALESMAN_CODE)

        Dim SQL As String
        SQL = "UPDATE TBL_BUSINESS SET "
        ' An empty date string writes SQL NULL, which clears the receptionist date. Any other text
        ' is sent quoted, and the database is left to read it as a date.
        If Not INQUIRY_DATE = "" Then
            SQL = SQL & "RECEPTIONIST_DATE='" & escapeStr(INQUIRY_DATE) & "',"
        Else
            SQL = SQL & "RECEPTIONIST_DATE=null,"
        End If
        ' The code stored is the person_cd returned by getPersonInfo, not the RECEPTIONIST_CODE
        ' argument itself.
        SQL = SQL & "RECEPTIONIST_CD='" & escapeStr(cRecept.person_cd) & "',"
        SQL = SQL & "RECEPTIONIST_NAME='" & escapeStr(cRecept.person_name) & "',"
        SQL = SQL & "RECEPTIONIST_GROUP_CD='" & escapeStr(cRecept.group_cd) & "',"
        SQL = SQL & "RECEPTIONIST_GROUP_NAME='" & escapeStr(cRecept.group_name) & "',"
        SQL = SQL & "SALESMAN_CD='" & escapeStr(cSalesMan.person_cd) & "',"
        SQL = SQL & "SALESMAN_NAME='" & escapeStr(cSalesMan.person_name) & "',"
        SQL = SQL & "SALESMAN_GROUP_CD='" & escapeStr(cSalesMan.group_cd) & "',"
        SQL = SQL & "SALESMAN_GROUP_NAME='" & escapeStr(cSalesMan.group_name) & "',"
        ' STATUS is the last SET item, so it carries no trailing comma. A column added after it
        ' needs the comma moved.
        SQL = SQL & "STATUS='" & escapeStr(STATUS) & "'"
        SQL = SQL & " WHERE BUSINESS_CD='" & escapeStr(BUSINESS_CD) & "'"

        RET = cSql.SQLExec(SQL)

        updateInquiry = RET
        ' A count other than 1 is logged together with the statement, and the count is returned
        ' unchanged either way.
        If Not RET = 1 Then
            Dim cLog As New clsLog
            cLog.outErrLog("[引合情報更新エラー] " & SQL)
        End If

    End Function

    ''' <summary>
    ''' 引合情報の更新
    ''' </summary>
    ''' <param name="cSql"></param>
    ''' <param name="BUSINESS_CD"></param>
    ''' <param name="RECEPTIONIST_CODE"></param>
    ''' <param name="SALESMAN_CODE">人員コード</param>
    ''' <param name="RECEPTIONIST_DATE"></param>
    ''' <param name="DELIVERY_DATE"></param>
    ''' <param name="DELIVERY_MEMO"></param>
    ''' <param name="STATUS"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function updateInquiryDelivery( _
    ByRef cSql As clsSQLEX, _
    ByVal BUSINESS_CD As String, _
    ByVal RECEPTIONIST_CODE As String, _
    ByVal SALESMAN_CODE As String, _
    ByVal RECEPTIONIST_DATE As String, _
    ByVal DELIVERY_DATE As String, _
    ByVal DELIVERY_MEMO As String, _
    ByVal STATUS As String _
    ) As Integer
        Dim RET As Integer

        ' The person lookups are the same as in updateInquiry. This variant additionally writes
        ' the delivery date and delivery memo in the same UPDATE.
        Dim cRecept As clsPerson = getPersonInfo(RECEPTIONIST_CODE)
        Dim cSalesMan As clsPerson = getPersonInfo(SALESMAN_CODE)

        Dim SQL As String
        SQL = "UPDATE TBL_BUSINESS SET "
        If Not RECEPTIONIST_DATE = "" Then
            SQL = SQL & "RECEPTIONIST_DATE='" & escapeStr(RECEPTIONIST_DATE) & "',"
        Else
            SQL = SQL & "RECEPTIONIST_DATE=null,"
        End If
        SQL = SQL & "RECEPTIONIST_CD='" & escapeStr(cRecept.person_cd) & "',"
        SQL = SQL & "RECEPTIONIST_NAME='" & escapeStr(cRecept.person_name) & "',"
        SQL = SQL & "RECEPTIONIST_GROUP_CD='" & escapeStr(cRecept.group_cd) & "',"
        SQL = SQL & "RECEPTIONIST_GROUP_NAME='" & escapeStr(cRecept.group_name) & "',"
        SQL = SQL & "SALESMAN_CD='" & escapeStr(cSalesMan.person_cd) & "',"
        SQL = SQL & "SALESMAN_NAME='" & escapeStr(cSalesMan.person_name) & "',"
        SQL = SQL & "SALESMAN_GROUP_CD='" & escapeStr(cSalesMan.group_cd) & "',"
        SQL = SQL & "SALESMAN_GROUP_NAME='" & escapeStr(cSalesMan.group_name) & "',"
        ' An empty delivery date becomes NULL, just as an empty receptionist date does above.
        If Not DELIVERY_DATE = "" Then
            SQL = SQL & "DELIVERY_DATE='" & escapeStr(DELIVERY_DATE) & "',"
        Else
            SQL = SQL & "DELIVERY_DATE=null,"
        End If
        ' DELIVERY_MEMO has no empty check, so an empty argument writes an empty string rather
        ' than NULL.
        SQL = SQL & "DELIVERY_MEMO='" & escapeStr(DELIVERY_MEMO) & "',"
        SQL = SQL & "STATUS='" & escapeStr(STATUS) & "'"
        SQL = SQL & " WHERE BUSINESS_CD='" & escapeStr(BUSINESS_CD) & "'"

        RET = cSql.SQLExec(SQL)

        updateInquiryDelivery = RET
        If Not RET = 1 Then
            Dim cLog As New clsLog
            cLog.outErrLog("[引合情報更新エラー] " & SQL)
        End If

    End Function

    ''' <summary>
    ''' 見積情報を取得する
    ''' </summary>
    ''' <param name="BUSINESS_CD">取得条件</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function selectEstimate(ByVal BUSINESS_CD As String) As DataSet
        ' Returns every TBL_ESTIMATE row for the business. The table in the DataSet may be empty.
        Dim cSql As New clsSQL
        Dim SQL As String
        SQL = "SELECT * FROM TBL_ESTIMATE "
        SQL = SQL & "WHERE BUSINESS_CD = '" & escapeStr(BUSINESS_CD) & "'"

        Return cSql.SQLQuerys(SQL)

    End Function

    ''' <summary>
    ''' 見積情報の削除
    ''' </summary>
    ''' <param name="csql"></param>
    ''' <param name="BUSINESS_CD">削除条件</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function deleteEstimate(ByVal csql As clsSQLEX, _
                                ByVal BUSINESS_CD As String) As Integer

        Dim SQL As String
        ' Removes every estimate row for the business and returns the affected count without
        ' logging, so 0 is a normal result when no row existed.
        SQL = "DELETE TBL_ESTIMATE "
        SQL = SQL & "WHERE BUSINESS_CD = '" & escapeStr(BUSINESS_CD) & "'"

        Return csql.SQLExec(SQL)

    End Function
    ''' <summary>
    ''' 見積情報の登録
    ''' </summary>
    ''' <param name="csql"></param>
    ''' <param name="BUSINESS_CD">商談コード</param>
    ''' <param name="CONSTRUCTION_NAME">工事名称</param>
    ''' <param name="ESTIMATE_DATE">見積日</param>
    ''' <param name="ESTIMATOR_CD">見積担当者</param>
    ''' <param name="ESTIMATOR">見積担当者</param>
    ''' <param name="ORDER_EXPECTED_DATE">受注予定日</param>
    ''' <param name="COMPLETION_EXPECTED_DATE">完工予定日</param>
    ''' <param name="ESTIMATE_MONEY">見積金額(税抜)</param>
    ''' <param name="COST">コスト</param>
    ''' <param name="GROSS_MARGIN">粗利額</param>
    ''' <param name="GROSS_MARGIN_RATE">粗利率</param>
    ''' <param name="MEMO">備考</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function insertEstimate(ByVal csql As clsSQLEX, _
                                ByVal BUSINESS_CD As String, _
                                ByVal CONSTRUCTION_NAME As String, _
                                ByVal ESTIMATE_DATE As String, _
                                ByVal ESTIMATOR_CD As String, _
                                ByVal ESTIMATOR As String, _
                                ByVal ORDER_EXPECTED_DATE As String, _
                                ByVal COMPLETION_EXPECTED_DATE As String, _
                                ByVal ESTIMATE_MONEY As String, _
                                ByVal COST As String, _
                                ByVal GROSS_MARGIN As String, _
                                ByVal GROSS_MARGIN_RATE As String, _
                                ByVal MEMO As String) As Integer

        Dim RET As Integer
        ' ESTIMATOR_CD is used only to look up the group name stored in ESTIMATOR_GROUP_NAME. The
        ' ESTIMATOR column takes the ESTIMATOR argument as given, and the code itself is not
        ' stored.
        Dim cPerson As clsPerson = getPersonInfo(ESTIMATOR_CD)

        Dim SQL As String
        ' The twelve columns listed here must stay in the same order as the twelve values appended
        ' below. Each If/Else branch appends exactly one value with its trailing comma, and MEMO
        ' closes the list without one.
        SQL = "INSERT INTO TBL_ESTIMATE ("
        SQL = SQL & "BUSINESS_CD,CONSTRUCTION_NAME,ESTIMATE_DATE,ESTIMATOR,ESTIMATOR_GROUP_NAME,"
        SQL = SQL & "ORDER_EXPECTED_DATE,COMPLETION_EXPECTED_DATE,"
        SQL = SQL & "ESTIMATE_MONEY,COST,GROSS_MARGIN,"
        SQL = SQL & "GROSS_MARGIN_RATE,MEMO)"
        SQL = SQL & "VALUES("
        SQL = SQL & "'" & escapeStr(BUSINESS_CD) & "',"
        SQL = SQL & "'" & escapeStr(CONSTRUCTION_NAME) & "',"
        ' Both an empty string and the exact text "//" count as no estimate date, and either one
        ' writes NULL.
        If Not ESTIMATE_DATE = "" And Not ESTIMATE_DATE = "//" Then
            SQL = SQL & "'" & escapeStr(ESTIMATE_DATE) & "',"
        Else
            SQL = SQL & "null,"
        End If
        SQL = SQL & "'" & escapeStr(ESTIMATOR) & "',"
        SQL = SQL & "'" & escapeStr(cPerson.group_name) & "',"
        If Not ORDER_EXPECTED_DATE = "" Then
            SQL = SQL & "'" & escapeStr(ORDER_EXPECTED_DATE) & "',"
        Else
            SQL = SQL & "null,"
        End If
        If Not COMPLETION_EXPECTED_DATE = "" Then
            SQL = SQL & "'" & escapeStr(COMPLETION_EXPECTED_DATE) & "',"
        Else
            SQL = SQL & "null,"
        End If
        ' Amounts are inserted as quoted text. selectEstimateMoney and selectOrderRatio later cast
        ' ESTIMATE_MONEY to NUMERIC, so only text the database can cast belongs here. Empty input
        ' becomes NULL, which those sums skip.
        If Not ESTIMATE_MONEY = "" Then
            SQL = SQL & "'" & escapeStr(ESTIMATE_MONEY) & "',"
        Else
            SQL = SQL & "null,"
        End If
        If Not COST = "" Then
            SQL = SQL & "'" & escapeStr(COST) & "',"
        Else
            SQL = SQL & "null,"
        End If
        If Not GROSS_MARGIN = "" Then
            SQL = SQL & "'" & escapeStr(GROSS_MARGIN) & "',"
        Else
            SQL = SQL & "null,"
        End If
        ' For example, "12.5%" is stored as "12.5", and a value without a percent sign passes
        ' through unchanged.
        If Not GROSS_MARGIN_RATE = "" Then
            '粗利率の%は表示のみでDBは不要
            SQL = SQL & "'" & escapeStr(GROSS_MARGIN_RATE.Replace("%", "")) & "',"
        Else
            SQL = SQL & "null,"
        End If
        SQL = SQL & "'" & escapeStr(MEMO) & "'"
        SQL = SQL & ") "

        ' The INSERT runs on the caller's clsSQLEX, and its count is checked against 1 just as in
        ' the update methods.
        RET = csql.SQLExec(SQL)

        insertEstimate = RET
        If Not RET = 1 Then
            Dim cLog As New clsLog
            cLog.outErrLog("[見積情報登録エラー] " & SQL)
        End If
    End Function

    ''' <summary>
    ''' 見積情報の更新
    ''' </summary>
    ''' <param name="csql"></param>
    ''' <param name="BUSINESS_CD">商談コード</param>
    ''' <param name="CONSTRUCTION_NAME">工事名称</param>
    ''' <param name="ESTIMATE_DATE">見積日</param>
    ''' <param name="ESTIMATOR_CD">見積担当者</param>
    ''' <param name="ESTIMATOR">見積担当者</param>
    ''' <param name="ORDER_EXPECTED_DATE">受注予定日</param>
    ''' <param name="COMPLETION_EXPECTED_DATE">完工予定日</param>
    ''' <param name="ESTIMATE_MONEY">見積金額(税抜)</param>
    ''' <param name="COST">コスト</param>
    ''' <param name="GROSS_MARGIN">粗利額</param>
    ''' <param name="GROSS_MARGIN_RATE">粗利率</param>
    ''' <param name="MEMO">備考</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function updateEstimate(ByRef csql As clsSQLEX, _
                                ByVal BUSINESS_CD As String, _
                                ByVal CONSTRUCTION_NAME As String, _
                                ByVal ESTIMATE_DATE As String, _
                                ByVal ESTIMATOR_CD As String, _
                                ByVal ESTIMATOR As String, _
                                ByVal ORDER_EXPECTED_DATE As String, _
                                ByVal COMPLETION_EXPECTED_DATE As String, _
                                ByVal ESTIMATE_MONEY As String, _
                                ByVal COST As String, _
                                ByVal GROSS_MARGIN As String, _
                                ByVal GROSS_MARGIN_RATE As String, _
                                ByVal MEMO As String) As Integer

        Dim RET As Integer
        ' As in insertEstimate, the estimator code only supplies the group name written to
        ' ESTIMATOR_GROUP_NAME.
        Dim cPerson As clsPerson = getPersonInfo(ESTIMATOR_CD)

        Dim SQL As String
        ' BUSINESS_CD appears only in the WHERE clause. If no estimate row exists yet, the count
        ' is 0 and the statement is logged, but no row is created.
        SQL = "UPDATE TBL_ESTIMATE SET "
        SQL = SQL & "CONSTRUCTION_NAME = '" & escapeStr(CONSTRUCTION_NAME) & "',"
        ' Uses the same empty-or-"//" rule as insertEstimate, so an inserted estimate and an
        ' updated one treat a missing date alike.
        If Not ESTIMATE_DATE = "" And Not ESTIMATE_DATE = "//" Then
            SQL = SQL & "ESTIMATE_DATE = '" & escapeStr(ESTIMATE_DATE) & "',"
        Else
            SQL = SQL & "ESTIMATE_DATE = null,"
        End If
        SQL = SQL & "ESTIMATOR = '" & escapeStr(ESTIMATOR) & "',"
        SQL = SQL & "ESTIMATOR_GROUP_NAME = '" & escapeStr(cPerson.group_name) & "',"
        If Not ORDER_EXPECTED_DATE = "" Then
            SQL = SQL & "ORDER_EXPECTED_DATE='" & escapeStr(ORDER_EXPECTED_DATE) & "',"
        Else
            SQL = SQL & "ORDER_EXPECTED_DATE=null,"
        End If
        If Not COMPLETION_EXPECTED_DATE = "" Then
            SQL = SQL & "COMPLETION_EXPECTED_DATE='" & escapeStr(COMPLETION_EXPECTED_DATE) & "',"
        Else
            SQL = SQL & "COMPLETION_EXPECTED_DATE=null,"
        End If
        If Not ESTIMATE_MONEY = "" Then
            SQL = SQL & "ESTIMATE_MONEY='" & escapeStr(ESTIMATE_MONEY) & "',"
        Else
            SQL = SQL & "ESTIMATE_MONEY=null,"
        End If
        If Not COST = "" Then
            SQL = SQL & "COST='" & escapeStr(COST) & "',"
        Else
            SQL = SQL & "COST=null,"
        End If
        If Not GROSS_MARGIN = "" Then
            SQL = SQL & "GROSS_MARGIN='" & escapeStr(GROSS_MARGIN) & "',"
        Else
            SQL = SQL & "GROSS_MARGIN=null,"
        End If
        ' As on insert, the percent sign is dropped, so "30%" is stored as "30".
        If Not GROSS_MARGIN_RATE = "" Then
            '粗利率の%は表示のみでDBは不要
            SQL = SQL & "GROSS_MARGIN_RATE='" & escapeStr(GROSS_MARGIN_RATE.Replace("%", "")) & "',"
        Else
            SQL = SQL & "GROSS_MARGIN_RATE=null,"
        End If
        ' MEMO is the last SET item, so it has no trailing comma.
        SQL = SQL & "MEMO='" & escapeStr(MEMO) & "'"
        SQL = SQL & "WHERE BUSINESS_CD='" & escapeStr(BUSINESS_CD) & "'"

        RET = csql.SQLExec(SQL)

        updateEstimate = RET
        ' A result of 0, meaning no estimate row for this business, is logged like any other count
        ' that is not 1.
        If Not RET = 1 Then
            Dim cLog As New clsLog
            cLog.outErrLog("[見積情報更新エラー] " & SQL)
        End If
    End Function

    ''' <summary>
    ''' 現調情報の更新
    ''' </summary>
    ''' <param name="csql"></param>
    ''' <param name="BUSINESS_CD"></param>
    ''' <param name="INVESTIGATION_DATE"></param>
    ''' <param name="INVESTIGATION_PERSON_CD"></param>
    ''' <param name="INVESTIGATION_MEMO"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function updateInvestigation( _
                                ByRef csql As clsSQLEX, _
                                ByVal BUSINESS_CD As String, _
                                ByVal INVESTIGATION_DATE As String, _
                                ByVal INVESTIGATION_PERSON_CD As String, _
                                ByVal INVESTIGATION_MEMO As String _
                                ) As Integer
        Dim RET As Integer

        ' Only the person's name and group name are stored. The INVESTIGATION_PERSON_CD argument
        ' itself is not written to the business row.
        Dim cPerson As clsPerson = getPersonInfo(INVESTIGATION_PERSON_CD)


        Dim SQL As String
        SQL = "UPDATE TBL_BUSINESS SET "
        ' Unlike the inquiry and estimate methods, the investigation date has no empty check, so
        ' an empty argument is sent as '' rather than NULL.
        SQL = SQL & " INVESTIGATION_DATE = '" & escapeStr(INVESTIGATION_DATE) & "',"
        SQL = SQL & " INVESTIGATION_PERSON = '" & escapeStr(cPerson.person_name) & "',"
        SQL = SQL & " INVESTIGATION_GROUP_NAME = '" & escapeStr(cPerson.group_name) & "',"
        SQL = SQL & " INVESTIGATION_MEMO = '" & escapeStr(INVESTIGATION_MEMO) & "'"
        SQL = SQL & " WHERE "
        SQL = SQL & " BUSINESS_CD='" & escapeStr(BUSINESS_CD) & "'"

        RET = csql.SQLExec(SQL)

        updateInvestigation = RET
        ' Logging follows the same pattern as the other updates: any count other than 1 writes the
        ' SQL to the error log.
        If Not RET = 1 Then
            Dim cLog As New clsLog
            cLog.outErrLog("[現調情報更新エラー] " & SQL)
        End If
    End Function

    ''' <summary>
    ''' 商談メモ数を取得する
    ''' </summary>
    ''' <param name="BUSINESS_CD">取得条件</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function selectMemoCount(ByVal BUSINESS_CD As String) As Integer
        Dim cSql As New clsSQL
        Dim SQL As String
        Dim DS As DataSet
        Dim RET As Integer
        ' count(*) without GROUP BY always returns exactly one row, so the row check passes
        ' whenever the query succeeds. RET keeps its default of 0 otherwise.
        SQL = "SELECT count(*) FROM TBL_MEMO "
        SQL = SQL & "WHERE BUSINESS_CD = '" & escapeStr(BUSINESS_CD) & "'"
        DS = cSql.SQLQuerys(SQL)
        If DS.Tables(0).Rows.Count > 0 Then
            ' For example, a business with three memo rows returns 3, and a business with none
            ' returns 0.
            RET = CInt(DS.Tables(0).Rows(0).Item(0))
        End If
        selectMemoCount = RET
    End Function

    ''' <summary>
    ''' 商談メモ数を取得する
    ''' </summary>
    ''' <param name="BUSINESS_CD">取得条件</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function selectMemoCount(ByVal BUSINESS_CD As String, ByVal WHERE_STRING As String) As Integer
        Dim cSql As New clsSQL
        Dim SQL As String
        Dim DS As DataSet
        Dim RET As Integer
        SQL = "SELECT count(*) FROM TBL_MEMO "
        SQL = SQL & "WHERE BUSINESS_CD = '" & escapeStr(BUSINESS_CD) & "' "
        ' WHERE_STRING is appended verbatim after the business condition and its trailing space.
        ' It must therefore be a complete SQL fragment that starts with its own connective, such
        ' as "AND NEXT_ACTION <> ''". An empty string gives the same result as the one-argument
        ' overload.
        SQL = SQL & WHERE_STRING
        DS = cSql.SQLQuerys(SQL)
        If DS.Tables(0).Rows.Count > 0 Then
            RET = CInt(DS.Tables(0).Rows(0).Item(0))
        End If
        selectMemoCount = RET
    End Function
    ''' <summary>
    ''' 商談メモ情報を取得する
    ''' </summary>
    ''' <param name="BUSINESS_CD">取得条件</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function selectMemo(ByVal BUSINESS_CD As String) As DataSet
        Dim cSql As New clsSQL
        Dim SQL As String
        SQL = "SELECT * FROM TBL_MEMO "
        SQL = SQL & "WHERE BUSINESS_CD = '" & escapeStr(BUSINESS_CD) & "'"
        ' Sorted by INPUT_DATE descending, so the most recent memo is the first row of Tables(0).
        SQL = SQL & " ORDER BY INPUT_DATE DESC"
        selectMemo = cSql.SQLQuerys(SQL)
    End Function

    ''' <summary>
    ''' 商談メモ情報を取得する
    ''' </summary>
    ''' <param name="BUSINESS_CD">取得条件</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function selectMemo(ByVal BUSINESS_CD As String, ByVal WHERE_STRING As String) As DataSet
        Dim cSql As New clsSQL
        Dim SQL As String
        SQL = "SELECT * FROM TBL_MEMO "
        SQL = SQL & "WHERE BUSINESS_CD = '" & escapeStr(BUSINESS_CD) & "' "
        ' The fragment is inserted before ORDER BY, so it must not carry an ORDER BY of its own.
        ' Otherwise it follows the same rules as in the counting overload.
        SQL = SQL & WHERE_STRING
        SQL = SQL & " ORDER BY INPUT_DATE DESC"
        selectMemo = cSql.SQLQuerys(SQL)
    End Function

    ''' <summary>
    ''' 受注情報
    ''' </summary>
    ''' <param name="BUSINESS_CD"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function selectOrderInfo(ByVal BUSINESS_CD As String) As DataSet
        Dim cSql As New clsSQL
        Dim SQL As String
        SQL = " SELECT * FROM TBL_ORDER "
        ' Returns every TBL_ORDER row for the business. An empty table means no order is recorded.
        SQL = SQL & " WHERE BUSINESS_CD = '" & escapeStr(BUSINESS_CD) & "' "
        Return cSql.SQLQuerys(SQL)
    End Function

    ''' <summary>
    ''' 商談メモ情報を登録する
    ''' </summary>
    ''' <param name="csql">SQLクラス</param>
    ''' <param name="BUSINESS_CD">商談コード</param>
    ''' <param name="INPUT_DATE">入力日</param>
    ''' <param name="MEMO">メモ</param>
    ''' <param name="NEXT_ACTION">ネクストアクション内容</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function insertMemo(ByRef csql As clsSQLEX, _
                                        ByVal BUSINESS_CD As String, _
                                        ByVal INPUT_DATE As String, _
                                        ByVal MEMO As String, _
                                        ByVal NEXT_ACTION As String) As Integer

        Dim RET As Integer
        ' The next sequence number is fetched before the INSERT through getMemoSequenceNo, which
        ' queries on its own clsSQL rather than on csql. The number is then quoted like the other
        ' values.
        Dim SEQUENTIAL_NUM As String = CStr(getMemoSequenceNo(BUSINESS_CD))

        Dim SQL As String
        ' Five columns are listed, and the five values below must follow in the same order.
        SQL = "INSERT INTO TBL_MEMO ("
        SQL = SQL & "BUSINESS_CD,SEQUENTIAL_NUM,INPUT_DATE,"
        SQL = SQL & "MEMO,NEXT_ACTION) "
        SQL = SQL & "VALUES("
        SQL = SQL & "'" & escapeStr(BUSINESS_CD) & "',"
        SQL = SQL & "'" & escapeStr(SEQUENTIAL_NUM) & "',"
        SQL = SQL & "'" & escapeStr(INPUT_DATE) & "',"
        SQL = SQL & "'" & escapeStr(MEMO) & "',"
        SQL = SQL & "'" & escapeStr(NEXT_ACTION) & "'"
        SQL = SQL & ")"

        RET = csql.SQLExec(SQL)

        insertMemo = RET

        ' A count other than 1 is logged with the statement, and the count is returned to the
        ' caller.
        If Not RET = 1 Then
            Dim cLog As New clsLog
            cLog.outErrLog("[商談メモ登録エラー] " & SQL)
        End If
    End Function

    ''' <summary>
    ''' 商談メモ情報を更新する
    ''' </summary>
    ''' <param name="csql">SQLクラス</param>
    ''' <param name="BUSINESS_CD">商談コード</param>
    ''' <param name="SEQUENTIAL_NUM">連番</param>
    ''' <param name="INPUT_DATE">入力日</param>
    ''' <param name="MEMO">メモ</param>
    ''' <param name="NEXT_ACTION">ネクストアクション内容</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function updatememo(ByRef csql As clsSQLEX, _
                                        ByVal BUSINESS_CD As String, _
                                        ByVal SEQUENTIAL_NUM As String, _
                                        ByVal INPUT_DATE As String, _
                                        ByVal MEMO As String, _
                                        ByVal NEXT_ACTION As String) As Integer
        Dim RET As Integer
        Dim SQL As String
        ' A memo is addressed by BUSINESS_CD together with SEQUENTIAL_NUM, and neither key is
        ' changed here. A pair that does not exist gives 0 and is logged.
        SQL = "UPDATE TBL_MEMO SET "
        SQL = SQL & " INPUT_DATE='" & escapeStr(INPUT_DATE) & "',"
        SQL = SQL & " MEMO='" & escapeStr(MEMO) & "',"
        SQL = SQL & " NEXT_ACTION='" & escapeStr(NEXT_ACTION) & "'"
        SQL = SQL & " WHERE "
        SQL = SQL & " BUSINESS_CD='" & escapeStr(BUSINESS_CD) & "' "
        SQL = SQL & " AND SEQUENTIAL_NUM='" & escapeStr(SEQUENTIAL_NUM) & "'"

        RET = csql.SQLExec(SQL)

        updatememo = RET
        If Not RET = 1 Then
            Dim cLog As New clsLog
            cLog.outErrLog("[商談メモ更新エラー] " & SQL)
        End If
    End Function

    ''' <summary>
    ''' 商談メモ情報を削除する
    ''' </summary>
    ''' <param name="BUSINESS_CD">商談コード</param>
    ''' <param name="SEQUENTIAL_NUM">連番</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function deleteMemo(ByVal BUSINESS_CD As String, ByVal SEQUENTIAL_NUM As String) As Integer
        ' Runs on a new clsSQL rather than a caller-supplied clsSQLEX, so it does not share the
        ' caller's write object. Its result is not logged.
        Dim cSql As New clsSQL
        Dim SQL As String
        SQL = "DELETE TBL_MEMO WHERE BUSINESS_CD='" & escapeStr(BUSINESS_CD) & "'"
        ' An empty SEQUENTIAL_NUM leaves only the business condition in the WHERE clause, which
        ' deletes every memo of that business. Otherwise only the one numbered memo is targeted.
        If Not SEQUENTIAL_NUM = "" Then
            SQL = SQL & " AND SEQUENTIAL_NUM='" & escapeStr(SEQUENTIAL_NUM) & "'"
        End If
        deleteMemo = cSql.SQLExec(SQL)
    End Function

    ''' <summary>
    ''' 商談メモの連番を取得する
    ''' </summary>
    ''' <param name="BUSINESS_CD">商談コード</param>
    ''' <returns>連番</returns>
    ''' <remarks></remarks>
    Public Function getMemoSequenceNo(ByVal BUSINESS_CD As String) As Integer
        Dim csql As New clsSQL
        Dim SQL As String
        Dim DS As DataSet
        ' MAX without GROUP BY always yields one row, even when the business has no memos, so
        ' Rows(0) is read without a count check. In that case the value is NULL.
        SQL = "SELECT MAX(SEQUENTIAL_NUM) as MAX FROM TBL_MEMO "
        SQL = SQL & "WHERE BUSINESS_CD = '" & escapeStr(BUSINESS_CD) & "'"
        DS = csql.SQLQuerys(SQL)
        ' Existing numbers 1, 2 and 5 give a MAX of 5 and a result of 6. No memos gives NULL and a
        ' result of 1. Numbers that deleteMemo frees below the maximum are not reused.
        If Not IsDBNull(DS.Tables(0).Rows(0).Item("MAX")) Then
            Return CInt(DS.Tables(0).Rows(0).Item("MAX") + 1)
        Else
            Return 1
        End If

    End Function

    ''' <summary>
    ''' ランク表を取得する
    ''' </summary>
    ''' <param name="SALESMAN_CD"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function selectRankList(ByVal SALESMAN_CD As String) As DataSet
        Dim cSql As New clsSQL
        Dim SQL As String
        SQL = "SELECT "
        ' Each row carries rank, receptionist date, estimate date, status name, customer name,
        ' house name, phone, a combined address and estimate money for one business.
        SQL = SQL & "busi.RANK, busi.RECEPTIONIST_DATE, est.ESTIMATE_DATE, st.STATUS_NAME, cus.NAME, house.HOUSE_NAME,"
        ' ADDRESS joins ADDRESS1 and ADDRESS2 with a space using +. Under SQL Server's default
        ' null handling, a NULL in either part makes the whole ADDRESS NULL.
        SQL = SQL & "cus.PHONE, cus.ADDRESS1 + ' ' + cus.ADDRESS2 as ADDRESS,"
        SQL = SQL & "est.ESTIMATE_MONEY "
        SQL = SQL & " FROM TBL_BUSINESS busi "
        ' The inner joins on customer and house drop any business whose customer or house row is
        ' missing. The left joins keep businesses that have no status master row or no estimate,
        ' and leave those columns NULL.
        SQL = SQL & "INNER JOIN TBL_CUSTOMER cus ON cus.CUSTOMER_CD = busi.CUSTOMER_CD "
        SQL = SQL & "INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD AND house.HOUSE_CD = busi.HOUSE_CD "
        SQL = SQL & "LEFT JOIN TBL_MST_STATUS  st ON st.STATUS_CD = busi.STATUS "
        SQL = SQL & "LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        SQL = SQL & "WHERE "
        SQL = SQL & " busi.SALESMAN_CD='" & escapeStr(SALESMAN_CD) & "'"
        ' Only businesses of the given salesman whose STATUS is '1' are listed, sorted by RANK as
        ' stored.
        SQL = SQL & " AND busi.STATUS='" & CStr(1) & "'"
        SQL = SQL & "ORDER BY busi.RANK "

        selectRankList = cSql.SQLQuerys(SQL)
    End Function

    ''' <summary>
    ''' 見積情報を取得する
    ''' </summary>
    ''' <param name="startYear">年度開始</param>
    ''' <param name="startMonth">月開始</param>
    ''' <param name="endYear">年度終了</param>
    ''' <param name="endMonth">月終了</param>
    ''' <returns>期間内の見積金額(税抜)総額</returns>
    ''' <remarks>受付日が期間内、かつ他テーブルに紐付かない商談情報の見積金額(但し、キャンセル、失注の場合を除く)
    '''           + 過去案件のデータ</remarks>
    Public Function selectEstimateMoney(ByVal startYear As String, ByVal startMonth As String, _
                                        ByVal endYear As String, ByVal endMonth As String) As String
        Dim cSql As New clsSQL
        Dim SQL As String
        Dim DS As DataSet
        Dim estimateMoney As String

        ' Each period bound is the year and month concatenated. Each date is reduced to the first
        ' six characters of CONVERT style 112 (yyyymmdd), which is a yyyymm key. Because the
        ' comparison is textual, the month must have two digits so that keys stay six characters
        ' long and sort in calendar order.
        Dim fromDate As String = escapeStr(startYear & startMonth)
        Dim toDate As String = escapeStr(endYear & endMonth)

        SQL = "SELECT "
        SQL = SQL & " sum(ESTIMATE_MONEY) as ESTIMATE_MONEY"
        ' The outer query adds two inner aggregates joined by UNION ALL, one from business
        ' estimates and one from TBL_PROVISIONAL_DATA. Each inner SELECT aggregates without GROUP
        ' BY, so each yields exactly one row, possibly NULL.
        SQL = SQL & " FROM ("
        SQL = SQL & "SELECT "
        SQL = SQL & " sum(cast(est.ESTIMATE_MONEY as NUMERIC)) as ESTIMATE_MONEY "
        SQL = SQL & " FROM TBL_BUSINESS bu "          ' 取得元は商談　（見積は空の場合などがある為）
        SQL = SQL & " INNER JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = bu.BUSINESS_CD "
        ' Order, cancel, stop and postponement rows are left-joined. The conditions below keep a
        ' business when the joined date is NULL, including when there is no joined row, or when
        ' that date falls inside the same period. A business whose order, cancel, stop or
        ' postponement date lies outside the period is therefore excluded.
        SQL = SQL & " LEFT JOIN TBL_ORDER ord ON  ord.BUSINESS_CD = bu.BUSINESS_CD "
        SQL = SQL & " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = bu.BUSINESS_CD "
        SQL = SQL & " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = bu.BUSINESS_CD "
        SQL = SQL & " LEFT JOIN TBL_POSTPONEMENT pos ON pos.BUSINESS_CD = bu.BUSINESS_CD "

        SQL = SQL & " WHERE substring(CONVERT(char, bu.RECEPTIONIST_DATE,112),1,6) between '" & fromDate & "' and '" & toDate & "' "
        SQL = SQL & " AND (substring(CONVERT(char, ord.ORDER_DATE,112),1,6) between '" & fromDate & "' and '" & toDate & "' OR ord.ORDER_DATE is null)"
        SQL = SQL & " AND (substring(CONVERT(char, can.CANCEL_DATE,112),1,6) between '" & fromDate & "' and '" & toDate & "' OR can.CANCEL_DATE is null)"
        SQL = SQL & " AND (substring(CONVERT(char, stop.STOP_DATE,112),1,6) between '" & fromDate & "' and '" & toDate & "' OR stop.STOP_DATE is null)"
        SQL = SQL & " AND (substring(CONVERT(char, pos.POSTPONEMENT_DATE,112),1,6) between '" & fromDate & "' and '" & toDate & "' OR pos.POSTPONEMENT_DATE is null)"
        ' Businesses with STATUS '1', the status that selectRankList lists, are left out of this
        ' total.
        SQL = SQL & " AND STATUS <> '1' "

        SQL = SQL & " UNION ALL"
        SQL = SQL & " SELECT"
        ' Provisional rows are chosen by receptionist month alone, without the exclusions applied
        ' to businesses, and their LAST_ORDER_MONEY is counted as estimate money.
        SQL = SQL & " sum(cast(LAST_ORDER_MONEY as NUMERIC)) as ESTIMATE_MONEY"
        SQL = SQL & " FROM TBL_PROVISIONAL_DATA"
        SQL = SQL & " WHERE substring(CONVERT(char, RECEPTIONIST_DATE,112),1,6) between '" & fromDate & "' and '" & toDate & "' "
        SQL = SQL & " ) as t_union"

        DS = cSql.SQLQuerys(SQL)

        ' For example, business estimates summing to 500000 with no provisional rows give 500000,
        ' because the outer SUM ignores the NULL from the empty branch. If both branches are NULL
        ' the result is DBNull, and the method returns "0".
        If Not IsDBNull(DS.Tables(0).Rows(0).Item("ESTIMATE_MONEY")) Then
            estimateMoney = CStr(DS.Tables(0).Rows(0).Item("ESTIMATE_MONEY"))
        Else
            estimateMoney = CStr(0)
        End If
        Return estimateMoney
    End Function

    ''' <summary>
    ''' 受注情報
    ''' </summary>
    ''' <param name="startYear">年度開始</param>
    ''' <param name="startMonth">月開始</param>
    ''' <param name="endYear">年度終了</param>
    ''' <param name="endMonth">月終了</param>
    ''' <returns>DataSet</returns>
    ''' <remarks>受注日が期間内、かつ他テーブルに紐付かなっていない商談情報,見積情報の見積金額の合計 
    '''           + 過去案件のデータ</remarks>
    Public Function selectOrderRatio(ByVal startYear As String, ByVal startMonth As String, _
                                        ByVal endYear As String, ByVal endMonth As String) As DataSet
        Dim cSql As New clsSQL
        Dim SQL As String

        Dim fromDate As String = escapeStr(startYear & startMonth)
        ' The period keys are built the same way as in selectEstimateMoney, so the same two-digit
        ' month rule applies.
        Dim toDate As String = escapeStr(endYear & endMonth)


        SQL = "SELECT"
        ' The outer SELECT adds the business row and the provisional row column by column and
        ' names the months in April-to-March order. The DataSet therefore holds one row of twelve
        ' columns.
        SQL = SQL & " sum(m4) as '4月',"
        SQL = SQL & " sum(m5) as '5月',"
        SQL = SQL & " sum(m6) as '6月',"
        SQL = SQL & " sum(m7) as '7月',"
        SQL = SQL & " sum(m8) as '8月',"
        SQL = SQL & " sum(m9) as '9月',"
        SQL = SQL & " sum(m10) as '10月',"
        SQL = SQL & " sum(m11) as '11月',"
        SQL = SQL & " sum(m12) as '12月',"
        SQL = SQL & " sum(m1) as '1月',"
        SQL = SQL & " sum(m2) as '2月',"
        SQL = SQL & " sum(m3) as '3月'"
        SQL = SQL & " FROM ("

        SQL = SQL & "SELECT "
        ' Each CASE takes characters five and six of ORDER_DATE in style 112, which is the month.
        ' For example, an estimate of 300000 with order month '07' adds 300000 to m7 and 0 to
        ' every other column. Buckets use the month of year only, so a period longer than twelve
        ' months merges the same month from different years into one column.
        SQL = SQL & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '04' then cast(est.ESTIMATE_MONEY as NUMERIC) else 0 end) as m4,"
        SQL = SQL & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '05' then cast(est.ESTIMATE_MONEY as NUMERIC) else 0 end) as m5,"
        SQL = SQL & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '06' then cast(est.ESTIMATE_MONEY as NUMERIC) else 0 end) as m6,"
        SQL = SQL & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '07' then cast(est.ESTIMATE_MONEY as NUMERIC) else 0 end) as m7,"
        SQL = SQL & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '08' then cast(est.ESTIMATE_MONEY as NUMERIC) else 0 end) as m8,"
        SQL = SQL & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '09' then cast(est.ESTIMATE_MONEY as NUMERIC) else 0 end) as m9,"
        SQL = SQL & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '10' then cast(est.ESTIMATE_MONEY as NUMERIC) else 0 end) as m10,"
        SQL = SQL & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '11' then cast(est.ESTIMATE_MONEY as NUMERIC) else 0 end) as m11,"
        SQL = SQL & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '12' then cast(est.ESTIMATE_MONEY as NUMERIC) else 0 end) as m12,"
        SQL = SQL & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '01' then cast(est.ESTIMATE_MONEY as NUMERIC) else 0 end) as m1,"
        SQL = SQL & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '02' then cast(est.ESTIMATE_MONEY as NUMERIC) else 0 end) as m2,"
        SQL = SQL & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '03' then cast(est.ESTIMATE_MONEY as NUMERIC) else 0 end) as m3"
        SQL = SQL & " FROM "
        SQL = SQL & " TBL_BUSINESS bu "
        ' Both joins are inner, so only businesses that have both an estimate and an order count.
        ' Each must also pass both the receptionist-month and order-month range conditions below.
        SQL = SQL & " INNER JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = bu.BUSINESS_CD "
        SQL = SQL & " INNER JOIN TBL_ORDER ord ON ord.BUSINESS_CD = bu.BUSINESS_CD "

        SQL = SQL & "WHERE substring(CONVERT(char,bu.RECEPTIONIST_DATE,112),1,6) between '" & fromDate & "' and '" & toDate & "'"

        SQL = SQL & " AND substring(CONVERT(char,ord.ORDER_DATE,112),1,6) between '" & fromDate & "' and '" & toDate & "'"

        ' 過去案件の取得 20141105
        SQL = SQL & " UNION ALL"
        SQL = SQL & " SELECT"
        ' The provisional branch buckets LAST_ORDER_MONEY by the month of RECEPTIONIST_DATE
        ' instead of an order date, and it filters on that same date.
        SQL = SQL & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '04' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m4,"
        SQL = SQL & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '05' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m5,"
        SQL = SQL & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '06' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m6,"
        SQL = SQL & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '07' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m7,"
        SQL = SQL & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '08' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m8,"
        SQL = SQL & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '09' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m9,"
        SQL = SQL & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '10' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m10,"
        SQL = SQL & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '11' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m11,"
        SQL = SQL & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '12' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m12,"
        SQL = SQL & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '01' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m1,"
        SQL = SQL & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '02' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m2,"
        SQL = SQL & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '03' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m3"
        SQL = SQL & " FROM TBL_PROVISIONAL_DATA" '過去案件テーブル
        SQL = SQL & " WHERE substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) between '" & fromDate & "' and '" & toDate & "'"
        ' A month cell is NULL only when neither branch has any rows, because a non-empty branch
        ' yields 0 for months it does not hit. Readers of the DataSet should still allow DBNull in
        ' any of the twelve cells.
        SQL = SQL & ") as t_union"

        selectOrderRatio = cSql.SQLQuerys(SQL)

    End Function

End Module
