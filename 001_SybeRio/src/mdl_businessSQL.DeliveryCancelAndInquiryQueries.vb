Option Strict Off
Option Explicit On

Partial Module mdl_businessSQL
    '********************************************************************************
    '　機能：引渡完了SQLステートメント取得
    '　引数：(I)業務状況
    '　戻値：引渡完了数
    '　備考：
    '********************************************************************************
    Public Function selectDelivery(ByVal whereSentence As String) As String
        ' Counts the businesses with STATUS 3 that also match whereSentence. It wraps a DISTINCT
        ' BUSINESS_CD subquery in COUNT. The page overload below uses the same joins and filter,
        ' so this total is the number of businesses that overload can step through.
        Dim cSql As clsSQL = New clsSQL
        Dim tmpDs As DataSet
        Dim strSql As String

        ' The DISTINCT inside the derived table is needed because every LEFT JOIN below can return
        ' several rows per business. For example, two memo rows and two estimate rows give four
        ' joined rows, and counting BUSINESS_CD directly would count that business four times.
        strSql = "SELECT count(view1.BUSINESS_CD) as count FROM ( "
        strSql = strSql & "SELECT distinct busi.BUSINESS_CD "
        strSql = strSql & "FROM "
        strSql = strSql & " TBL_BUSINESS busi "
        ' The two INNER JOINs drop any business whose customer or house row is missing, so such a
        ' business is never counted. The house is matched on both CUSTOMER_CD and HOUSE_CD.
        strSql = strSql & "INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & "INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " AND house.HOUSE_CD = busi.HOUSE_CD "
        ' None of the LEFT JOINed tables add columns to the count. Their only effect here is to
        ' make the aliases est, ord, can, stop, postp, rintr, intr and tbl_memo available to
        ' whereSentence.
        strSql = strSql & " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        strSql = strSql & " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        ' The literal 3 is concatenated inside quotes, so the SQL compares STATUS with the text
        ' '3'. STATUS has no alias, so it must resolve to one column among the joined tables.
        ' whereSentence is appended right after this test with nothing in between, so a non-empty
        ' value has to begin with a space and a connector such as " AND ...".
        strSql = strSql & "WHERE STATUS = '" & 3 & "'"
        strSql = strSql & whereSentence
        strSql = strSql & " ) as view1"

        ' COUNT over the derived table always returns exactly one row, even when nothing matches.
        ' So Rows(0) exists and holds 0 in that case.
        tmpDs = cSql.SQLQuerys(strSql)

        ' Item returns an Object, and with Option Strict Off it is converted implicitly to the
        ' declared return type.
        selectDelivery = tmpDs.Tables(0).Rows(0).Item("count")
    End Function

    '********************************************************************************
    '　機能：引渡完了SQLステートメント取得
    '　引数：(I)業務状況
    '　戻値：引渡完了情報
    '　備考：
    '********************************************************************************
    Public Function selectDelivery(ByVal whereSentence As String, ByVal start As Long) As DataSet
        ' Returns the STATUS 3 rows that remain after skipping the first start businesses in the
        ' order RECEPTIONIST_DATE DESC, BUSINESS_CD DESC. start is an offset, not a page size. The
        ' TOP 1000000 on the outer select is the only limit on how many rows come back.
        Dim cSql As clsSQL = New clsSQL
        Dim strSql As String

        ' DISTINCT applies to the whole selected row. It removes copies produced by joins whose
        ' columns are not selected (can, stop, postp, rintr, intr, tbl_memo). A business with two
        ' estimate rows still yields two rows, because est.* differs between them.
        strSql = "SELECT distinct TOP " & 1000000
        strSql = strSql & " cust.NAME as CUSTOMER_NAME,"
        strSql = strSql & " cust.PHONE,"
        strSql = strSql & " house.HOUSE_NAME, "
        strSql = strSql & " house.COMMON_ID, "
        strSql = strSql & " house.ADDRESS + house.ADDRESS2 AS HOUSE_ADDRESS, "
        ' est.* and ord.* come from LEFT JOINs, so their columns are null for a business that has
        ' no estimate or order row.
        strSql = strSql & " busi.*, "
        strSql = strSql & " est.*, "
        strSql = strSql & " ord.* "
        strSql = strSql & "FROM "
        strSql = strSql & " TBL_BUSINESS busi "
        strSql = strSql & "INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & "INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " AND house.HOUSE_CD = busi.HOUSE_CD "
        strSql = strSql & " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        strSql = strSql & " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & "WHERE STATUS = '" & 3 & "'"
        strSql = strSql & whereSentence
        ' The NOT IN subquery implements the offset: it lists the first start business codes under
        ' the same filter and order, and the outer query excludes them. Example: with start = 50
        ' and 120 matching businesses, the subquery yields the 50 newest codes and the outer query
        ' returns businesses 51 to 120. With start = 0, TOP 0 yields an empty list, NOT IN over an
        ' empty list is true, and every match is returned.
        strSql = strSql & "AND  busi.BUSINESS_CD NOT IN"
        strSql = strSql & "(SELECT t1.BUSINESS_CD "
        strSql = strSql & "FROM( "
        ' RECEPTIONIST_DATE is selected next to BUSINESS_CD because SQL Server requires ORDER BY
        ' columns to be in the select list when SELECT DISTINCT is used. Both values come from
        ' busi, so DISTINCT still produces one pair per busi row.
        strSql = strSql & "SELECT distinct top " & start & " busi.BUSINESS_CD, busi.RECEPTIONIST_DATE FROM TBL_BUSINESS busi "
        strSql = strSql & "INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & "INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " AND house.HOUSE_CD = busi.HOUSE_CD "
        strSql = strSql & " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        strSql = strSql & " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        ' This inner filter must stay identical to the outer STATUS test and whereSentence.
        ' Otherwise the skipped codes would not be the first start rows of the outer result, and
        ' successive calls would overlap or leave gaps.
        strSql = strSql & " WHERE STATUS='" & 3 & "'"
        strSql = strSql & whereSentence
        ' SQL Server accepts ORDER BY inside a derived table only because of TOP, and this order
        ' decides which codes are skipped. BUSINESS_CD DESC breaks ties between equal dates, so
        ' the skipped set and the outer order stay consistent.
        strSql = strSql & " ORDER BY busi.RECEPTIONIST_DATE DESC,busi.BUSINESS_CD DESC) t1"
        strSql = strSql & " )"
        ' The outer order repeats the inner one, so the first row returned is the one right after
        ' the last skipped code.
        strSql = strSql & " ORDER BY busi.RECEPTIONIST_DATE DESC,busi.BUSINESS_CD DESC"

        selectDelivery = cSql.SQLQuerys(strSql)
    End Function
    '********************************************************************************
    '　機能：失注SQLステートメント取得
    '　引数：(I)業務状況
    '　戻値：失注数
    '　備考：
    '********************************************************************************
    Public Function selectCancel(ByVal whereSentence As String) As Integer
        ' Uses the same counting scheme as the first selectDelivery, but filters on STATUS 4,
        ' compared as the quoted text '4', and declares an Integer result.
        Dim cSql As clsSQL = New clsSQL
        Dim tmpDs As DataSet
        Dim strSql As String

        strSql = "SELECT count(view1.BUSINESS_CD) as count FROM ( "
        strSql = strSql & "SELECT distinct busi.BUSINESS_CD "
        strSql = strSql & "FROM "
        strSql = strSql & " TBL_BUSINESS busi "
        strSql = strSql & "INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & "INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " AND house.HOUSE_CD = busi.HOUSE_CD "
        strSql = strSql & " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        strSql = strSql & " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        ' Any whereSentence a caller builds for the delivery lists works here too, since the joins
        ' and aliases are identical; only the status literal differs.
        strSql = strSql & "WHERE STATUS = '" & 4 & "'"
        strSql = strSql & whereSentence
        strSql = strSql & " ) as view1"

        tmpDs = cSql.SQLQuerys(strSql)

        ' COUNT guarantees one row, so this read never meets an empty table; Option Strict Off
        ' converts the Object to Integer.
        selectCancel = tmpDs.Tables(0).Rows(0).Item("count")
    End Function
    '********************************************************************************
    '　機能：失注SQLステートメント取得
    '　引数：(I)業務状況
    '　戻値：失注情報
    '　備考：
    '********************************************************************************
    Public Function selectCancel(ByVal whereSentence As String, ByVal start As Long) As DataSet
        ' Paging works as in the selectDelivery page overload: NOT IN over the first start codes,
        ' then everything after them up to TOP 1000000. The columns differ: est.* and
        ' can.CANCEL_DATE are returned, while ord is joined only so whereSentence can use it.
        Dim cSql As clsSQL = New clsSQL
        Dim strSql As String

        strSql = "SELECT distinct TOP " & 1000000
        strSql = strSql & " cust.NAME as CUSTOMER_NAME,"
        strSql = strSql & " cust.PHONE,"
        strSql = strSql & " house.HOUSE_NAME, "
        strSql = strSql & " house.COMMON_ID, "
        strSql = strSql & " house.ADDRESS + house.ADDRESS2 AS HOUSE_ADDRESS, "
        ' CANCEL_DATE comes from a LEFT JOIN, so it is null for a STATUS 4 business without a
        ' TBL_CANCEL row. A business with several cancel rows of different dates appears once per
        ' date under DISTINCT.
        strSql = strSql & " busi.* ,"
        strSql = strSql & " can.CANCEL_DATE, "
        strSql = strSql & " est.* "
        strSql = strSql & "FROM "
        strSql = strSql & " TBL_BUSINESS busi "
        strSql = strSql & "INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & "INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " AND house.HOUSE_CD = busi.HOUSE_CD "
        strSql = strSql & " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        strSql = strSql & " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & "WHERE STATUS = '" & 4 & "'"
        strSql = strSql & whereSentence
        ' Keep this subquery's joins, STATUS value and whereSentence in step with the outer ones.
        ' The codes it skips only line up with the outer list while both filter the same set of
        ' businesses.
        strSql = strSql & "AND  busi.BUSINESS_CD NOT IN "
        strSql = strSql & "(SELECT t1.BUSINESS_CD "
        strSql = strSql & "FROM( "
        strSql = strSql & "SELECT distinct top " & start & " busi.BUSINESS_CD, busi.RECEPTIONIST_DATE FROM TBL_BUSINESS busi "
        strSql = strSql & "INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & "INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " AND house.HOUSE_CD = busi.HOUSE_CD "
        strSql = strSql & " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        strSql = strSql & " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " WHERE STATUS='" & 4 & "'"
        strSql = strSql & whereSentence
        strSql = strSql & " ORDER BY busi.RECEPTIONIST_DATE DESC,busi.BUSINESS_CD DESC) t1 "
        strSql = strSql & " )"
        strSql = strSql & " ORDER BY busi.RECEPTIONIST_DATE DESC,busi.BUSINESS_CD DESC"
        selectCancel = cSql.SQLQuerys(strSql)
    End Function

    '********************************************************************************
    '　機能：失注情報SQLステートメント取得
    '　引数：
    '　戻値：
    '　備考：
    '********************************************************************************
    Public Function selectCancelFromCd(ByVal business_cd As String) As DataSet
        ' Reads every TBL_CANCEL row for one business code. The code goes through escapeStr before
        ' being quoted into the statement, and the DataSet from SQLQuerys is returned unchanged.
        Dim cSql As clsSQL = New clsSQL
        Dim strSql As String

        strSql = "SELECT * "
        strSql = strSql & "FROM "
        strSql = strSql & " TBL_CANCEL  "
        strSql = strSql & "WHERE BUSINESS_CD = '" & escapeStr(business_cd) & "'"

        selectCancelFromCd = cSql.SQLQuerys(strSql)
    End Function
    '********************************************************************************
    '　機能：逸注情報削除SQLステートメント取得
    '　引数：
    '　戻値：True：成功、False：失敗
    '　備考：
    '********************************************************************************
    Public Function deleteCancel(ByRef csql As clsSQLEX, ByVal business_cd As String) As Integer
        ' Deletes every TBL_CANCEL row for the business through the caller's clsSQLEX, so it runs
        ' on the same object as the caller's other writes. The SQLExec result is returned. If that
        ' result is an affected-row count, deleting a business with no cancel row (0) or two rows
        ' (2) is logged as an error, although the statement still ran.
        Dim strSql As String
        Dim ret As Integer

        ' SQL Server accepts DELETE without FROM; "DELETE TBL_CANCEL WHERE ..." is the same as
        ' "DELETE FROM TBL_CANCEL WHERE ...".
        strSql = "DELETE TBL_CANCEL "
        strSql = strSql & "WHERE BUSINESS_CD = '" & escapeStr(business_cd) & "'"

        deleteCancel = csql.SQLExec(strSql)
        ret = deleteCancel
        ' The test reads the function's own return variable, which already holds the SQLExec
        ' result, so logging never changes what the caller receives.
        If deleteCancel <> 1 Then
            Dim clog As clsLog = New clsLog
            clog.outErrLog("[逸中情報削除エラー] " & strSql)
        End If

    End Function
    '********************************************************************************
    '　機能：失注情報インサートSQLステートメント取得
    '　引数：
    '　戻値：True：成功、False：失敗
    '　備考：
    '********************************************************************************
    Public Function insertCancelInfo(ByRef csql As clsSQLEX, ByVal business_cd As String, ByVal CANCEL_DATE As String, ByVal CANCEL_KIND As String, ByVal COMPETITION As String, ByVal CANCEL_REASON As String) As Integer
        ' Inserts one TBL_CANCEL row on the caller's clsSQLEX. Every value, CANCEL_DATE included,
        ' is escaped and sent as a quoted string. Any conversion of the date text to the column
        ' type is left to the database, and an empty argument is stored as an empty string rather
        ' than NULL.
        Dim strSql As String
        Dim ret As Integer

        strSql = "INSERT INTO TBL_CANCEL ("
        strSql = strSql & "BUSINESS_CD,CANCEL_DATE,CANCEL_KIND,"
        strSql = strSql & "COMPETITION,CANCEL_REASON) "
        strSql = strSql & "VALUES("
        strSql = strSql & "'" & escapeStr(business_cd) & "',"
        strSql = strSql & "'" & escapeStr(CANCEL_DATE) & "',"
        strSql = strSql & "'" & escapeStr(CANCEL_KIND) & "',"
        strSql = strSql & "'" & escapeStr(COMPETITION) & "',"
        strSql = strSql & "'" & escapeStr(CANCEL_REASON) & "'"
        strSql = strSql & ")"

        insertCancelInfo = csql.SQLExec(strSql)
        ret = insertCancelInfo

        ' A result other than 1 is written to the error log together with the full statement text.
        ' The result is still returned, so the caller decides what to do next.
        If insertCancelInfo <> 1 Then
            Dim clog As clsLog = New clsLog
            clog.outErrLog("[逸注情報登録エラー] " & strSql)
        End If

    End Function
    '********************************************************************************
    '　機能：逸注情報更新SQLステートメント取得
    '　引数：
    '　戻値：True：成功、False：失敗
    '　備考： 
    '********************************************************************************
    Public Function updateCancelInfo(ByRef csql As clsSQLEX, ByVal business_cd As String, ByVal CANCEL_DATE As String, ByVal CANCEL_KIND As String, ByVal COMPETITION As String, ByVal CANCEL_REASON As String) As Integer
        ' Overwrites all four cancel fields for the business in one UPDATE. Empty arguments are
        ' not skipped, so passing "" replaces the stored value with an empty string. If the
        ' business has no TBL_CANCEL row yet, nothing is updated and the non-1 result is logged;
        ' insertCancelInfo creates that row.
        Dim strSql As String
        Dim ret As Integer

        strSql = "UPDATE TBL_CANCEL SET"
        strSql = strSql & " CANCEL_DATE='" & escapeStr(CANCEL_DATE) & "',"
        strSql = strSql & " CANCEL_KIND='" & escapeStr(CANCEL_KIND) & "',"
        strSql = strSql & " COMPETITION='" & escapeStr(COMPETITION) & "',"
        strSql = strSql & " CANCEL_REASON='" & escapeStr(CANCEL_REASON) & "'"
        strSql = strSql & " WHERE BUSINESS_CD='" & escapeStr(business_cd) & "'"

        updateCancelInfo = csql.SQLExec(strSql)
        ret = updateCancelInfo
        If updateCancelInfo <> 1 Then
            Dim clog As clsLog = New clsLog
            clog.outErrLog("[逸注情報変更エラー] " & strSql)
        End If
    End Function
    '********************************************************************************
    '　機能：ステータス変更SQLステートメント取得
    '　引数：(I)csql
    '       (I)business_cd：業務コード
    '　戻値：True：成功、False：失敗
    '　備考：
    '*******************************************************************************
    Public Function changeStatus(ByRef csql As clsSQLEX, ByVal business_cd As String, ByVal status_cd As String) As Integer
        ' Sets TBL_BUSINESS.STATUS for one business on the caller's clsSQLEX. The status is
        ' written as quoted text, which matches how the list queries compare it (STATUS = '3',
        ' STATUS = '4'). A result other than 1 is logged with the statement.
        Dim strSql As String
        Dim ret As Integer

        strSql = "UPDATE TBL_BUSINESS SET "
        strSql = strSql & "STATUS='" & escapeStr(status_cd) & "'"
        strSql = strSql & " WHERE BUSINESS_CD='" & escapeStr(business_cd) & "'"

        changeStatus = csql.SQLExec(strSql)
        ret = changeStatus
        If changeStatus <> 1 Then
            Dim clog As clsLog = New clsLog
            clog.outErrLog("[ステータス変更エラー] " & strSql)
        End If
    End Function
    '********************************************************************************
    '　機能：引渡完了日変更SQLステートメント取得
    '　引数：(I)csql
    '       (I)business_cd：業務コード
    '　戻値：True：成功、False：失敗
    '　備考：
    '*******************************************************************************
    Public Function changeDeliveryDate(ByRef csql As clsSQLEX, ByVal business_cd As String, ByVal delivery_date As String) As Integer
        ' Sets TBL_BUSINESS.DELIVERY_DATE from the given text on the caller's clsSQLEX. Unlike
        ' updateInquiry's date handling, an empty string is sent as '' and is not turned into
        ' NULL. A result other than 1 is logged.
        Dim strSql As String
        Dim ret As Integer

        strSql = "UPDATE TBL_BUSINESS SET "
        strSql = strSql & "DELIVERY_DATE='" & escapeStr(delivery_date) & "'"
        strSql = strSql & " WHERE BUSINESS_CD='" & escapeStr(business_cd) & "'"

        changeDeliveryDate = csql.SQLExec(strSql)
        ret = changeDeliveryDate
        If changeDeliveryDate <> 1 Then
            Dim clog As clsLog = New clsLog
            clog.outErrLog("[引渡完了日変更エラー] " & strSql)
        End If
    End Function
    '********************************************************************************
    '　機能：全件SQLステートメント取得
    '　引数：(I)業務状況
    '　戻値：全件数
    '　備考：
    '********************************************************************************
    Public Function selectAll(ByVal whereSentence As String) As Integer
        ' Counts distinct businesses under whereSentence alone, with no status filter. BUSINESS_CD
        ' <> '' gives the WHERE clause a first condition, so whereSentence can always be appended
        ' starting with AND. It also leaves out any business whose code is an empty string.
        Dim cSql As clsSQL = New clsSQL
        Dim tmpDs As DataSet
        Dim strSql As String

        strSql = "SELECT count(view1.BUSINESS_CD) as count FROM ( "
        strSql = strSql & "SELECT distinct busi.BUSINESS_CD "
        strSql = strSql & " FROM TBL_BUSINESS busi "
        strSql = strSql & " INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " AND house.HOUSE_CD = busi.HOUSE_CD "
        strSql = strSql & "LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & "LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        strSql = strSql & " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & "WHERE busi.BUSINESS_CD <> '' "
        strSql = strSql & whereSentence
        strSql = strSql & " ) as view1"

        tmpDs = cSql.SQLQuerys(strSql)

        ' The single COUNT row is read and converted to Integer, exactly as in the other count
        ' functions.
        selectAll = tmpDs.Tables(0).Rows(0).Item("count")
    End Function

    '********************************************************************************
    '　機能：全件SQLステートメント取得
    '　引数：(I)業務状況
    '　戻値：全件情報
    '　備考：
    '********************************************************************************
    Public Function selectAll(ByVal whereSentence As String, ByVal start As Long) As DataSet
        ' Lists businesses of every status, skipping the first start businesses as in the other
        ' page queries. Instead of busi.*, it returns named busi columns plus the status name,
        ' estimate, order, cancel, stop and postponement fields.
        Dim cSql As clsSQL = New clsSQL
        Dim strSql As String

        strSql = "SELECT distinct TOP " & 1000000
        strSql = strSql & "  cust.NAME as CUSTOMER_NAME,"
        strSql = strSql & "  cust.PHONE,"
        strSql = strSql & "  house.HOUSE_NAME,"
        strSql = strSql & "  house.COMMON_ID, "
        strSql = strSql & "  house.ADDRESS + house.ADDRESS2 AS HOUSE_ADDRESS, "
        strSql = strSql & "  busi.BUSINESS_CD,"
        strSql = strSql & "  busi.CUSTOMER_CD,"
        strSql = strSql & "  busi.HOUSE_CD,"
        strSql = strSql & "  busi.RECEPTIONIST_NAME,"
        strSql = strSql & "  busi.SALESMAN_NAME,"
        strSql = strSql & "  busi.STATUS,"
        ' STATUS_NAME comes from TBL_MST_STATUS through the INNER JOIN below, so each row carries
        ' the status name next to the STATUS code.
        strSql = strSql & "  st.STATUS_NAME,"
        strSql = strSql & "  busi.RANK,"
        strSql = strSql & "  busi.RECEPTIONIST_DATE,"
        strSql = strSql & "  busi.CONSTRUCTION_FORM,"
        strSql = strSql & "  busi.DELIVERY_DATE,"
        strSql = strSql & "  est.*, "
        strSql = strSql & "  ord.ORDER_DATE,"
        strSql = strSql & "  ord.LAST_ORDER_MONEY,"
        ' The cancel, stop and postponement dates come from LEFT JOINs and are null for businesses
        ' without such a row. A business with several rows in one of these tables appears once per
        ' distinct combination of values.
        strSql = strSql & "  can.CANCEL_DATE,"
        strSql = strSql & "  stop.STOP_DATE,"
        strSql = strSql & "  postp.POSTPONEMENT_DATE"
        strSql = strSql & " FROM TBL_BUSINESS busi "
        strSql = strSql & " INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " AND house.HOUSE_CD = busi.HOUSE_CD "
        ' This INNER JOIN drops any business whose STATUS has no TBL_MST_STATUS row. The count
        ' overload of selectAll does not join this table.
        strSql = strSql & " INNER JOIN TBL_MST_STATUS st ON st.STATUS_CD = busi.STATUS"
        strSql = strSql & " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        strSql = strSql & " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & "WHERE busi.BUSINESS_CD <> '' "

        strSql = strSql & whereSentence
        strSql = strSql & " AND busi.BUSINESS_CD NOT IN"
        strSql = strSql & "(SELECT t1.BUSINESS_CD "
        strSql = strSql & "FROM( "
        strSql = strSql & "SELECT distinct top " & start & " busi.BUSINESS_CD, busi.RECEPTIONIST_DATE FROM TBL_BUSINESS busi "
        strSql = strSql & " INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " AND house.HOUSE_CD = busi.HOUSE_CD "
        ' The status master join is repeated inside the skip subquery, so the skipped codes are
        ' drawn from the same rows as the outer list.
        strSql = strSql & " INNER JOIN TBL_MST_STATUS st ON st.STATUS_CD = busi.STATUS"
        strSql = strSql & " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        strSql = strSql & " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        strSql = strSql & " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        strSql = strSql & " WHERE busi.BUSINESS_CD <> '' "
        strSql = strSql & whereSentence
        ' The same two-key descending order as the outer ORDER BY decides which start codes are
        ' skipped; both must change together.
        strSql = strSql & " ORDER BY busi.RECEPTIONIST_DATE DESC,busi.BUSINESS_CD DESC) t1 "
        strSql = strSql & " ) "
        strSql = strSql & " ORDER BY busi.RECEPTIONIST_DATE DESC,busi.BUSINESS_CD DESC"

        selectAll = cSql.SQLQuerys(strSql)
    End Function
    '********************************************************************************
    '　機能：業務情報削除SQLステートメント取得
    '　引数：
    '　戻値：True：成功、False：失敗
    '　備考：
    '********************************************************************************
    Public Function deleteBusiness(ByVal business_code As String) As Boolean
        ' Deletes the TBL_BUSINESS row through a new clsSQL of its own. The statement names only
        ' TBL_BUSINESS, so rows in TBL_CANCEL, TBL_ESTIMATE and the other joined tables are not
        ' deleted by it.
        Dim cSql As clsSQL = New clsSQL
        Dim strSql As String

        strSql = "DELETE TBL_BUSINESS WHERE BUSINESS_CD ='" & escapeStr(business_code) & "'"

        ' Under Option Strict Off the SQLExec result is converted to Boolean: a numeric 0 becomes
        ' False and any other value True. Nothing is logged here, unlike the Integer-returning
        ' writes.
        deleteBusiness = cSql.SQLExec(strSql)

    End Function
    '********************************************************************************
    '　機能：業務情報削除SQLステートメント取得
    '　引数：
    '　戻値：True：成功、False：失敗
    '　備考：トランザクション有り用
    '********************************************************************************
    Public Function deleteBusiness(ByRef cSql As clsSQLEX, ByVal business_code As String) As Boolean
        ' Runs the same delete on the caller's clsSQLEX, so it can be combined on one object with
        ' the caller's other writes, such as deleteCancel.
        Dim strSql As String

        strSql = "DELETE TBL_BUSINESS WHERE BUSINESS_CD ='" & escapeStr(business_code) & "'"

        deleteBusiness = cSql.SQLExec(strSql)

    End Function
    '********************************************************************************
    '　機能：担当者情報SQLステートメント取得
    '　引数：
    '　戻値：
    '　備考：
    '********************************************************************************
    Public Function getPersonInfo(ByVal person_cd As String) As clsPerson
        ' Always returns a new clsPerson. Its fields are filled from TBL_MST_PERSON only when
        ' exactly one row matches the code. An unknown or duplicated code leaves the fields at
        ' their initial clsPerson values instead of raising an error.
        Dim cSql As clsSQL = New clsSQL
        Dim ds As DataSet

        ' Assigning the function result first means an object is returned even when the lookup
        ' finds nothing.
        getPersonInfo = New clsPerson

        Dim strSql As String
        strSql = "SELECT * FROM TBL_MST_PERSON WHERE PERSON_CD ='" & escapeStr(person_cd) & "'"

        ds = cSql.SQLQuerys(strSql)

        If ds.Tables(0).Rows.Count = 1 Then
            getPersonInfo.person_cd = ds.Tables(0).Rows(0).Item("PERSON_CD")
            getPersonInfo.person_name = ds.Tables(0).Rows(0).Item("NAME")
            getPersonInfo.group_cd = ds.Tables(0).Rows(0).Item("GROUP_CD")
            getPersonInfo.group_name = ds.Tables(0).Rows(0).Item("GROUP_NAME")
            ' Only REGIST_NO goes through convertDBNull; the other four columns are assigned
            ' directly from Item.
            getPersonInfo.regist_no = convertDBNull(ds.Tables(0).Rows(0).Item("REGIST_NO"))
        End If
    End Function

    '********************************************************************************
    '　機能：業務ＣＤ最大数取得
    '　引数：
    '　戻値：
    '　備考：
    '********************************************************************************
    Public Function getBusinessCd() As Integer
        ' Computes the next business code as the largest BUSINESS_CD in TBL_BUSINESS plus one; for
        ' example, 41 gives 42. It reads through its own clsSQL, not through the clsSQLEX that
        ' insertInquiry receives.
        Dim cSql As clsSQL = New clsSQL
        Dim strSql As String
        Dim tmpDs As DataSet

        strSql = "SELECT MAX(BUSINESS_CD) as MAX FROM TBL_BUSINESS "
        tmpDs = cSql.SQLQuerys(strSql)
        ' On an empty table MAX returns NULL, which arrives as DBNull, so numbering starts at 1.
        If Not IsDBNull(tmpDs.Tables(0).Rows(0).Item("MAX")) Then
            ' With Option Strict Off the addition is late bound. The Object from Item is converted
            ' before 1 is added, and the sum is converted to Integer.
            getBusinessCd = tmpDs.Tables(0).Rows(0).Item("MAX") + 1
        Else
            getBusinessCd = 1
        End If

    End Function
    '********************************************************************************
    '　機能：引合情報インサートSQLステートメント取得
    '　引数：
    '　戻値：
    '　備考：
    '********************************************************************************
    Public Function insertInquiry(ByRef cSql As clsSQLEX, ByRef business_cd As String, ByVal CUSTOMER_CODE As String, ByVal HOUSE_CODE As String, ByVal RECEPTIONIST_DATE As String, ByVal RECEPTIONIST_CODE As String, ByVal INQUIRY_DIV As String, ByVal STATUS As String, ByVal SALESMAN_CODE As String, ByVal RANK As String, ByVal MEMO As String, ByVal CONSTRUCTION_FORM As String) As Integer
        ' Creates a business row. The receptionist and salesman codes are resolved through
        ' getPersonInfo, and their code, name, group code and group name are copied into the row.
        ' Later changes to TBL_MST_PERSON therefore leave existing rows as they are until
        ' updateInquiry rewrites them.
        Dim strSql As String
        Dim rctsPerson As clsPerson
        Dim salsPerson As clsPerson
        Dim ret As Integer

        ' An unknown person code is not rejected; the returned clsPerson keeps its initial values,
        ' and those are written into the row.
        rctsPerson = getPersonInfo(RECEPTIONIST_CODE)
        salsPerson = getPersonInfo(SALESMAN_CODE)
        ' business_cd is ByRef and is overwritten here, which is how the caller learns the new
        ' key. For example, with MAX 41 the caller's variable becomes "42" after the Integer is
        ' converted to String.
        business_cd = getBusinessCd()

        strSql = "INSERT INTO TBL_BUSINESS ("
        strSql = strSql & "BUSINESS_CD,CUSTOMER_CD,HOUSE_CD,"
        strSql = strSql & "RECEPTIONIST_DATE,RECEPTIONIST_CD,RECEPTIONIST_NAME,"
        strSql = strSql & "RECEPTIONIST_GROUP_CD,RECEPTIONIST_GROUP_NAME,"
        strSql = strSql & "INQUIRY_DIV,STATUS,"
        strSql = strSql & "SALESMAN_CD,SALESMAN_NAME,"
        strSql = strSql & "SALESMAN_GROUP_CD,SALESMAN_GROUP_NAME,RANK,MEMO,CONSTRUCTION_FORM) "
        strSql = strSql & "VALUES("
        strSql = strSql & "'" & escapeStr(business_cd) & "',"
        strSql = strSql & "'" & escapeStr(CUSTOMER_CODE) & "',"
        strSql = strSql & "'" & escapeStr(HOUSE_CODE) & "',"
        strSql = strSql & "'" & escapeStr(RECEPTIONIST_DATE) & "',"
        ' The person columns use the code read back from TBL_MST_PERSON, not RECEPTIONIST_CODE
        ' itself, so an unmatched code stores the initial person_cd value.
        strSql = strSql & "'" & escapeStr(rctsPerson.person_cd) & "',"
        strSql = strSql & "'" & escapeStr(rctsPerson.person_name) & "',"
        strSql = strSql & "'" & escapeStr(rctsPerson.group_cd) & "',"
        strSql = strSql & "'" & escapeStr(rctsPerson.group_name) & "',"
        strSql = strSql & "'" & escapeStr(INQUIRY_DIV) & "',"
        strSql = strSql & "'" & escapeStr(STATUS) & "',"
        strSql = strSql & "'" & escapeStr(salsPerson.person_cd) & "',"
        strSql = strSql & "'" & escapeStr(salsPerson.person_name) & "',"
        strSql = strSql & "'" & escapeStr(salsPerson.group_cd) & "',"
        strSql = strSql & "'" & escapeStr(salsPerson.group_name) & "',"
        strSql = strSql & "'" & escapeStr(RANK) & "',"
        strSql = strSql & "'" & escapeStr(MEMO) & "',"
        strSql = strSql & "'" & escapeStr(CONSTRUCTION_FORM) & "'"
        strSql = strSql & ") "

        ' A result other than 1 is logged with the full INSERT text and returned. business_cd
        ' keeps the generated code either way.
        insertInquiry = cSql.SQLExec(strSql)
        ret = insertInquiry
        If insertInquiry <> 1 Then
            Dim clog As clsLog = New clsLog
            clog.outErrLog("[引合情報登録エラー] " & strSql)
        End If

    End Function
    '********************************************************************************
    '　機能：引合情報更新SQLステートメント取得
    '　引数：
    '　戻値：True：成功、False：失敗
    '　備考： 
    '********************************************************************************
    Public Function updateInquiry(ByRef cSql As clsSQLEX, ByVal BUSINESS_CD As String, ByVal RECEPTIONIST_CODE As String, ByVal SALESMAN_CODE As String, ByVal INQUIRY_DATE As String, ByVal RANK As String, ByVal INQUIRY_DIV As String, ByVal STATUS As String, ByVal CONSTRUCTION_FORM As String) As Integer
        ' Rewrites the editable business fields for one code: date, receptionist and salesman,
        ' construction form, inquiry division, rank and status. CUSTOMER_CD, HOUSE_CD, MEMO and
        ' DELIVERY_DATE are not part of this UPDATE and keep their stored values.
        Dim strSql As String
        Dim rctsPerson As clsPerson
        Dim salsPerson As clsPerson
        Dim ret As Integer

        ' Person data is re-read on every update, so any change in the master's name or group
        ' since the row was written is carried into it here.
        rctsPerson = getPersonInfo(RECEPTIONIST_CODE)
        salsPerson = getPersonInfo(SALESMAN_CODE)

        strSql = "UPDATE TBL_BUSINESS SET "
        ' INQUIRY_DATE is written to RECEPTIONIST_DATE. An empty string clears the column to NULL
        ' rather than storing ''. SQL Server treats NULL as the lowest value, so such rows come
        ' last under the RECEPTIONIST_DATE DESC order of the list queries.
        If INQUIRY_DATE <> "" Then
            strSql = strSql & "RECEPTIONIST_DATE='" & escapeStr(INQUIRY_DATE) & "',"
        Else
            strSql = strSql & "RECEPTIONIST_DATE=null,"
        End If
        strSql = strSql & "RECEPTIONIST_CD='" & escapeStr(rctsPerson.person_cd) & "',"
        strSql = strSql & "RECEPTIONIST_NAME='" & escapeStr(rctsPerson.person_name) & "',"
        strSql = strSql & "RECEPTIONIST_GROUP_CD='" & escapeStr(rctsPerson.group_cd) & "',"
        strSql = strSql & "RECEPTIONIST_GROUP_NAME='" & escapeStr(rctsPerson.group_name) & "',"
        strSql = strSql & "SALESMAN_CD='" & escapeStr(salsPerson.person_cd) & "',"
        strSql = strSql & "SALESMAN_NAME='" & escapeStr(salsPerson.person_name) & "',"
        strSql = strSql & "SALESMAN_GROUP_CD='" & escapeStr(salsPerson.group_cd) & "',"
        strSql = strSql & "SALESMAN_GROUP_NAME='" & escapeStr(salsPerson.group_name) & "',"
        strSql = strSql & "CONSTRUCTION_FORM='" & escapeStr(CONSTRUCTION_FORM) & "',"
        strSql = strSql & "INQUIRY_DIV='" & escapeStr(INQUIRY_DIV) & "',"
        strSql = strSql & "RANK='" & escapeStr(RANK) & "',"
        strSql = strSql & "STATUS='" & escapeStr(STATUS) & "'"
        strSql = strSql & " WHERE BUSINESS_CD='" & escapeStr(BUSINESS_CD) & "'"

        updateInquiry = cSql.SQLExec(strSql)
        ret = updateInquiry

        ' A result other than 1 is logged and returned unchanged; if SQLExec reports affected
        ' rows, an unknown BUSINESS_CD gives 0 here.
        If updateInquiry <> 1 Then
            Dim clog As clsLog = New clsLog
            clog.outErrLog("[引合情報更新エラー] " & strSql)
        End If

    End Function

End Module
