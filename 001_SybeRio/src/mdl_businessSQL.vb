Partial Module mdl_businessSQL

    '商談リスト情報を返します
    Public Function selectNegotiations(ByVal whereSentence As String) As String

        ' SQL接続用インスタンス
        Dim objSQL As New clsSQL

        ' Counts the negotiation records (STATUS '1') that match the caller's filter. The paged
        ' overload below uses the same joins and the same filter placement. The count comes back
        ' as the single value of the first table's first row.
        Dim retDS As DataSet
        Dim sql As String

        'レコード数を返す
        sql = "SELECT count(view1.BUSINESS_CD) as count FROM ( "
        sql += "SELECT distinct busi.BUSINESS_CD "
        sql += "FROM "
        sql += " TBL_BUSINESS busi "
        ' The INNER JOINs drop any business whose customer is missing, or whose house is missing
        ' (matched on both CUSTOMER_CD and HOUSE_CD). Such a business is neither counted nor
        ' listed.
        sql += "INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += "INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += " AND house.HOUSE_CD = busi.HOUSE_CD "
        ' The LEFT JOINs add no columns to the count. They bring the aliases est, ord, can, stop,
        ' postp, rintr, intr and tbl_memo into scope so that whereSentence can filter on them.
        sql += " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        sql += " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        ' whereSentence is appended straight after this condition, so a non-empty filter has to
        ' begin with a connector such as " AND ...". An empty string leaves only the status
        ' filter.
        sql += "WHERE STATUS = '" & 1 & "'"
        sql += whereSentence
        sql += " ) as view1"
        ' whereSentence goes into the statement unchanged by this method, so any quoting inside it
        ' has to be done by the caller.
        retDS = objSQL.SQLQuerys(sql)


        ' A COUNT query yields exactly one row, so Rows(0) exists whenever the query succeeds. The
        ' numeric value is converted implicitly to the String return type.
        selectNegotiations = retDS.Tables(0).Rows(0).Item("count")
    End Function

    '商談リスト情報を返します
    Public Function selectNegotiations(ByVal whereSentence As String, ByVal start As Long) As DataSet

        ' SQL接続用インスタンス
        Dim objSQL As New clsSQL

        ' Returns the negotiation rows that come after the first start businesses in list order
        ' (RECEPTIONIST_DATE DESC, then BUSINESS_CD DESC). No page size is applied here, so the
        ' caller decides how many of the returned rows to use.
        Dim retDS As DataSet
        Dim sql As String
        'データを返す
        sql = "SELECT distinct TOP " & 1000000
        sql += " cust.NAME as CUSTOMER_NAME,"
        sql += " cust.PHONE,"
        sql += " house.HOUSE_NAME, "
        sql += " house.COMMON_ID, "
        sql += " house.ADDRESS + house.ADDRESS2 AS HOUSE_ADDRESS, "
        ' DISTINCT covers the estimate columns as well. A business with two different estimates
        ' therefore yields two rows, and the row count can exceed the figure from the counting
        ' overload.
        sql += " busi.* ,"
        sql += " est.* "
        sql += "FROM "
        sql += " TBL_BUSINESS busi "
        sql += "INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += "INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += " AND house.HOUSE_CD = busi.HOUSE_CD "
        ' This join list matches the counting query and the subquery below. Keeping all three
        ' identical keeps whereSentence valid in each place and keeps the count in line with the
        ' list.
        sql += " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        sql += " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        sql += "WHERE STATUS ='" & 1 & "'"
        sql += whereSentence
        ' Pages by exclusion: the subquery picks the first start business codes under the same
        ' filter and order, and NOT IN removes them. With start = 40 the subquery yields the 40
        ' newest codes, so the result begins at the 41st. With start = 0, TOP 0 yields nothing and
        ' every matching row is returned.
        sql += " AND  busi.BUSINESS_CD NOT IN"
        sql += "(SELECT t1.BUSINESS_CD "
        sql += "FROM( "

        ' DISTINCT here is on BUSINESS_CD plus RECEPTIONIST_DATE, so extra join rows collapse to
        ' one per business row before TOP counts them. TOP relies on the ORDER BY closing this
        ' subquery to decide which codes come first.
        sql += "SELECT distinct top " & start & " busi.BUSINESS_CD, busi.RECEPTIONIST_DATE FROM TBL_BUSINESS busi "

        sql += " INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += " INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += " AND house.HOUSE_CD = busi.HOUSE_CD "
        sql += " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        sql += " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " WHERE STATUS='" & 1 & "'"
        ' The same whereSentence is applied again here so that the skipped codes come from the
        ' same filtered set the outer query returns. If the two filters differed, the wrong rows
        ' would be skipped.
        sql += whereSentence

        ' This ORDER BY must stay identical to the outer one. Ties on RECEPTIONIST_DATE are broken
        ' by BUSINESS_CD, which fixes the order and so fixes the split between skipped and
        ' returned rows.
        sql += " ORDER BY busi.RECEPTIONIST_DATE DESC,busi.BUSINESS_CD DESC) t1"
        sql += " ) "

        sql += " ORDER BY busi.RECEPTIONIST_DATE DESC,busi.BUSINESS_CD DESC"

        retDS = objSQL.SQLQuerys(sql)


        selectNegotiations = retDS
    End Function

    '受注リスト情報を返します
    Public Function selectOrderList(ByVal whereSentence As String) As String

        ' SQL接続用インスタンス
        Dim objSQL As New clsSQL

        ' Uses the same counting scheme as the negotiation count, for records with STATUS '2'.
        ' Only the status literal differs, so changes to the joins belong in both.
        Dim retDS As DataSet
        Dim sql As String

        'レコード数を返す
        sql = "SELECT count(view1.BUSINESS_CD) as count FROM ( "
        sql += "SELECT distinct busi.BUSINESS_CD "
        sql += "FROM "
        sql += " TBL_BUSINESS busi "
        sql += "INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += "INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += " AND house.HOUSE_CD = busi.HOUSE_CD "
        sql += " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        sql += " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        sql += "WHERE STATUS = '" & 2 & "'"
        sql += whereSentence
        sql += " ) as view1"
        retDS = objSQL.SQLQuerys(sql)


        selectOrderList = retDS.Tables(0).Rows(0).Item("count")
    End Function

    '受注リスト情報を返します
    Public Function selectOrderList(ByVal whereSentence As String, ByVal start As Long) As DataSet

        ' SQL接続用インスタンス
        Dim objSQL As New clsSQL

        ' The order list pages the same way as the negotiation list, filtered on STATUS '2'. It
        ' also returns ord.* so the order columns come back with each business.
        Dim retDS As DataSet
        Dim sql As String
        'データを返す
        sql = "SELECT distinct TOP " & 1000000
        sql += " cust.NAME as CUSTOMER_NAME,"
        sql += " cust.PHONE,"
        sql += " house.HOUSE_NAME, "
        sql += " house.COMMON_ID, "
        sql += " house.ADDRESS + house.ADDRESS2 AS HOUSE_ADDRESS, "
        sql += " busi.*, "
        sql += " est.*, "
        ' With est.* and ord.* both inside the DISTINCT, a business yields one row per distinct
        ' estimate and order pairing. For example, two estimates and one order give two rows.
        sql += " ord.* "
        sql += "FROM "
        sql += " TBL_BUSINESS busi "
        sql += "INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += "INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += " AND house.HOUSE_CD = busi.HOUSE_CD "
        sql += " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        sql += " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        sql += "WHERE STATUS = '" & 2 & "'"
        sql += whereSentence
        ' This fragment has no leading space, so it attaches directly to the end of whereSentence,
        ' or to the closing quote of '2' when the filter is empty.
        sql += "AND  busi.BUSINESS_CD NOT IN"
        sql += "(SELECT t1.BUSINESS_CD "
        sql += "FROM( "

        ' The subquery repeats the outer filter with TOP start to choose the codes to skip. Its
        ' ORDER BY must match the outer ORDER BY for the paging to line up.
        sql += "SELECT distinct top " & start & " busi.BUSINESS_CD, busi.RECEPTIONIST_DATE FROM TBL_BUSINESS busi "

        sql += " INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += " INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += "  AND house.HOUSE_CD = busi.HOUSE_CD "
        sql += " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        sql += " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        sql += " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "
        sql += " WHERE STATUS='" & 2 & "' "
        sql += whereSentence
        sql += " ORDER BY busi.RECEPTIONIST_DATE DESC,busi.BUSINESS_CD DESC) t1 "
        sql += " ) "

        sql += " ORDER BY busi.RECEPTIONIST_DATE DESC,busi.BUSINESS_CD DESC"

        retDS = objSQL.SQLQuerys(sql)


        selectOrderList = retDS
    End Function

    ''' <summary>
    ''' 商談コードを条件に、TBL_ORDERテーブルのレコードセットを返す
    ''' </summary>
    ''' <returns>DataSet</returns>
    Public Function selectOrderFromCd(ByVal business_cd As String) As DataSet

        ' SQL接続用インスタンス
        Dim objSQL As New clsSQL

        ' Reads every TBL_ORDER row for the business code. Replace doubles each single quote so
        ' the value stays inside its literal; for example, A'1 is sent as 'A''1'.
        Dim sql As String
        Dim ds As DataSet

        sql = "SELECT *"
        sql += " FROM "
        sql += " TBL_ORDER  "
        sql += "WHERE "
        sql += "BUSINESS_CD ='" & Replace(business_cd, "'", "''") & "'"

        ds = objSQL.SQLQuerys(sql)

        Return ds

    End Function

    ''' <summary>
    ''' 商談コードを条件に、TBL_ORDERテーブルから1レコードを削除
    ''' </summary>
    Public Function deleteOrder(ByRef csql As clsSQLEX, ByVal business_cd As String) As Integer

        ' Deletes every TBL_ORDER row with the code through the caller's csql, the same object the
        ' caller passes to the other write methods here. The SQLExec result is returned without
        ' the check-and-log step that the insert and update methods perform, so deleting nothing
        ' is not reported.
        Dim sql As String

        sql = "DELETE TBL_ORDER "
        sql += " WHERE "
        sql += " BUSINESS_CD ='" & Replace(business_cd, "'", "''") & "'"

        deleteOrder = csql.SQLExec(sql)

    End Function

    ''' <summary>
    ''' TBL_ORDERテーブルの、商談コードを条件にしたレコードの
    '''  受注年月日をNULLに更新する
    ''' </summary>
    Public Function updateOrder_date(ByRef csql As clsSQLEX, ByVal business_cd As String) As Integer

        Dim resultCount As Integer
        Dim sql As String

        ' Clears only ORDER_DATE on every order row of the business. The schedule and money
        ' columns stay as they are.
        sql = "UPDATE TBL_ORDER SET ORDER_DATE=null"
        sql = sql & " WHERE BUSINESS_CD='" & Replace(business_cd, "'", "''") & "'"
        resultCount = csql.SQLExec(sql)

        Return resultCount
    End Function

    ''' <summary>
    ''' TBL_ORDERテーブルを更新する
    ''' </summary>
    ''' <returns>更新されたレコード件数</returns>
    Public Function updateOrder(ByRef csql As clsSQLEX _
                   , ByVal business_cd As String _
                   , ByVal ORDER_DATE As String _
                   , ByVal CONSTRUCTION_DATE As String _
                   , ByVal EXPECTED_COMPLETION_DATE As String _
                   , ByVal EXPECTED_RECEIPT_DATE_1 As String _
                   , ByVal EXPECTED_RECEIPT_DATE_2 As String _
                   , ByVal EXPECTED_RECEIPT_DATE_3 As String _
                   , ByVal EXPECTED_RECEIPT_DATE_4 As String _
                   , ByVal EXPECTED_RECEIPT_DATE_5 As String _
                   , ByVal RECEIPT_MONEY_1 As String _
                   , ByVal RECEIPT_MONEY_2 As String _
                   , ByVal RECEIPT_MONEY_3 As String _
                   , ByVal RECEIPT_MONEY_4 As String _
                   , ByVal RECEIPT_MONEY_5 As String _
                   , ByVal LAST_ORDER_MONEY As String _
                   , ByVal COST As String _
                   , ByVal GROSS_MARGIN_MONEY As String _
                   , ByVal GROSS_MARGIN_RATE As String _
                   , ByVal MEMO As String _
                   ) As Integer

        Dim resultCount As Integer
        Dim sql As String

        ' Builds one UPDATE that writes every column each time. A non-empty argument becomes a
        ' quoted literal with its quotes doubled, and an empty one becomes null. To keep an
        ' existing value, the caller must pass it again. Dates and amounts are sent as quoted
        ' text, and conversion to the column types is left to the database.
        sql = "UPDATE TBL_ORDER SET "
        ' In VB a Nothing string compares equal to "", so a Nothing argument also takes the null
        ' branch.
        If ORDER_DATE <> "" Then
            sql = sql & "ORDER_DATE='" & Replace(ORDER_DATE, "'", "''") & "',"
        Else
            sql = sql & "ORDER_DATE=null,"
        End If
        If CONSTRUCTION_DATE <> "" Then
            sql = sql & "CONSTRUCTION_DATE ='" & Replace(CONSTRUCTION_DATE, "'", "''") & "',"
        Else
            sql = sql & "CONSTRUCTION_DATE =null,"
        End If
        If EXPECTED_COMPLETION_DATE <> "" Then
            sql = sql & "EXPECTED_COMPLETION_DATE='" & Replace(EXPECTED_COMPLETION_DATE, "'", "''") & "',"
        Else
            sql = sql & "EXPECTED_COMPLETION_DATE=null,"
        End If
        If EXPECTED_RECEIPT_DATE_1 <> "" Then
            sql = sql & "EXPECTED_RECEIPT_DATE_1='" & Replace(EXPECTED_RECEIPT_DATE_1, "'", "''") & "',"
        Else
            sql = sql & "EXPECTED_RECEIPT_DATE_1=null,"
        End If
        If EXPECTED_RECEIPT_DATE_2 <> "" Then
            sql = sql & "EXPECTED_RECEIPT_DATE_2='" & Replace(EXPECTED_RECEIPT_DATE_2, "'", "''") & "',"
        Else
            sql = sql & "EXPECTED_RECEIPT_DATE_2=null,"
        End If
        If EXPECTED_RECEIPT_DATE_3 <> "" Then
            sql = sql & "EXPECTED_RECEIPT_DATE_3='" & Replace(EXPECTED_RECEIPT_DATE_3, "'", "''") & "',"
        Else
            sql = sql & "EXPECTED_RECEIPT_DATE_3=null,"
        End If
        If EXPECTED_RECEIPT_DATE_4 <> "" Then
            sql = sql & "EXPECTED_RECEIPT_DATE_4='" & Replace(EXPECTED_RECEIPT_DATE_4, "'", "''") & "',"
        Else
            sql = sql & "EXPECTED_RECEIPT_DATE_4=null,"
        End If
        If EXPECTED_RECEIPT_DATE_5 <> "" Then
            sql = sql & "EXPECTED_RECEIPT_DATE_5='" & Replace(EXPECTED_RECEIPT_DATE_5, "'", "''") & "',"
        Else
            sql = sql & "EXPECTED_RECEIPT_DATE_5=null,"
        End If
        If RECEIPT_MONEY_1 <> "" Then
            sql = sql & "RECEIPT_MONEY_1='" & Replace(RECEIPT_MONEY_1, "'", "''") & "',"
        Else
            sql = sql & "RECEIPT_MONEY_1=null,"
        End If
        If RECEIPT_MONEY_2 <> "" Then
            sql = sql & "RECEIPT_MONEY_2='" & Replace(RECEIPT_MONEY_2, "'", "''") & "',"
        Else
            sql = sql & "RECEIPT_MONEY_2=null,"
        End If
        If RECEIPT_MONEY_3 <> "" Then
            sql = sql & "RECEIPT_MONEY_3='" & Replace(RECEIPT_MONEY_3, "'", "''") & "',"
        Else
            sql = sql & "RECEIPT_MONEY_3=null,"
        End If
        If RECEIPT_MONEY_4 <> "" Then
            sql = sql & "RECEIPT_MONEY_4='" & Replace(RECEIPT_MONEY_4, "'", "''") & "',"
        Else
            sql = sql & "RECEIPT_MONEY_4=null,"
        End If
        If RECEIPT_MONEY_5 <> "" Then
            sql = sql & "RECEIPT_MONEY_5='" & Replace(RECEIPT_MONEY_5, "'", "''") & "',"
        Else
            sql = sql & "RECEIPT_MONEY_5=null,"
        End If
        If LAST_ORDER_MONEY <> "" Then
            sql = sql & "LAST_ORDER_MONEY='" & Replace(LAST_ORDER_MONEY, "'", "''") & "',"
        Else
            sql = sql & "LAST_ORDER_MONEY=null,"
        End If
        If COST <> "" Then
            sql = sql & "COST='" & Replace(COST, "'", "''") & "',"
        Else
            sql = sql & "COST=null,"
        End If
        If GROSS_MARGIN_MONEY <> "" Then
            sql = sql & " GROSS_MARGIN_MONEY='" & Replace(GROSS_MARGIN_MONEY, "'", "''") & "',"
        Else
            sql = sql & " GROSS_MARGIN_MONEY=null,"
        End If
        If GROSS_MARGIN_RATE <> "" Then
            ' The percent sign is stripped before quoting, so "12.5%" is sent as '12.5'. A value
            ' without % goes through unchanged.
            sql = sql & "GROSS_MARGIN_RATE='" & Replace(GROSS_MARGIN_RATE.Replace("%", ""), "'", "''") & "',"
        Else
            sql = sql & "GROSS_MARGIN_RATE=null,"
        End If
        ' MEMO is last and has no trailing comma, which closes the SET list; any column added
        ' after it needs the comma handling adjusted. MEMO has no null branch: it always goes
        ' through escapeStr into a quoted literal.
        sql = sql & "MEMO='" & escapeStr(MEMO) & "'"
        sql = sql & " WHERE BUSINESS_CD='" & Replace(business_cd, "'", "''") & "'"
        resultCount = csql.SQLExec(sql)


        updateOrder = resultCount
        ' Any count other than 1 is logged with the full statement. That means 0 when the business
        ' has no TBL_ORDER row yet, or more than 1 when several rows share the code, in which case
        ' all of them were updated. The count is still returned for the caller to act on.
        If resultCount <> 1 Then
            Dim objLog As New clsLog
            objLog.outErrLog("[受注情報更新エラー] " & sql)
        End If

    End Function
    ''' <summary>
    ''' Inserts one TBL_ORDER row. The column list and the values list must stay in the same order,
    ''' 19 entries each: the business code, 17 optional fields that become null when empty, and MEMO
    ''' last. GROSS_MARGIN_RATE loses its % sign as in updateOrder.
    ''' </summary>
    Public Function insertOrder(ByRef csql As clsSQLEX _
                   , ByVal business_cd As String _
                   , ByVal ORDER_DATE As String _
                   , ByVal CONSTRUCTION_DATE As String _
                   , ByVal EXPECTED_COMPLETION_DATE As String _
                   , ByVal EXPECTED_RECEIPT_DATE_1 As String _
                   , ByVal EXPECTED_RECEIPT_DATE_2 As String _
                   , ByVal EXPECTED_RECEIPT_DATE_3 As String _
                   , ByVal EXPECTED_RECEIPT_DATE_4 As String _
                   , ByVal EXPECTED_RECEIPT_DATE_5 As String _
                   , ByVal RECEIPT_MONEY_1 As String _
                   , ByVal RECEIPT_MONEY_2 As String _
                   , ByVal RECEIPT_MONEY_3 As String _
                   , ByVal RECEIPT_MONEY_4 As String _
                   , ByVal RECEIPT_MONEY_5 As String _
                   , ByVal LAST_ORDER_MONEY As String _
                   , ByVal COST As String _
                   , ByVal GROSS_MARGIN_MONEY As String _
                   , ByVal GROSS_MARGIN_RATE As String _
                   , ByVal MEMO As String _
                   ) As Integer

        ' resultCount is declared as String here, unlike in updateOrder. VB converts it implicitly
        ' for the comparison with 1 and for the Integer return value.
        Dim resultCount As String
        Dim sql As String

        sql = "INSERT INTO TBL_ORDER( "
        sql = sql & "BUSINESS_CD,ORDER_DATE,CONSTRUCTION_DATE,"
        sql = sql & "EXPECTED_COMPLETION_DATE,EXPECTED_RECEIPT_DATE_1,"
        sql = sql & "EXPECTED_RECEIPT_DATE_2,EXPECTED_RECEIPT_DATE_3,"
        sql = sql & "EXPECTED_RECEIPT_DATE_4,EXPECTED_RECEIPT_DATE_5,"
        sql = sql & "RECEIPT_MONEY_1,RECEIPT_MONEY_2,RECEIPT_MONEY_3,"
        sql = sql & "RECEIPT_MONEY_4,RECEIPT_MONEY_5,"
        sql = sql & "LAST_ORDER_MONEY,COST,GROSS_MARGIN_MONEY,"
        sql = sql & "GROSS_MARGIN_RATE,MEMO)"
        sql = sql & "values("
        ' The business code has no null branch and is always sent as a quoted literal, even when
        ' empty.
        sql = sql & "'" & Replace(business_cd, "'", "''") & "',"

        If ORDER_DATE <> "" Then
            sql = sql & "'" & Replace(ORDER_DATE, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If
        If CONSTRUCTION_DATE <> "" Then
            sql = sql & "'" & Replace(CONSTRUCTION_DATE, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If
        If EXPECTED_COMPLETION_DATE <> "" Then
            sql = sql & "'" & Replace(EXPECTED_COMPLETION_DATE, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If
        If EXPECTED_RECEIPT_DATE_1 <> "" Then
            sql = sql & "'" & Replace(EXPECTED_RECEIPT_DATE_1, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If
        If EXPECTED_RECEIPT_DATE_2 <> "" Then
            sql = sql & "'" & Replace(EXPECTED_RECEIPT_DATE_2, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If
        If EXPECTED_RECEIPT_DATE_3 <> "" Then
            sql = sql & "'" & Replace(EXPECTED_RECEIPT_DATE_3, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If
        If EXPECTED_RECEIPT_DATE_4 <> "" Then
            sql = sql & "'" & Replace(EXPECTED_RECEIPT_DATE_4, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If
        If EXPECTED_RECEIPT_DATE_5 <> "" Then
            sql = sql & "'" & Replace(EXPECTED_RECEIPT_DATE_5, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If
        If RECEIPT_MONEY_1 <> "" Then
            sql = sql & "'" & Replace(RECEIPT_MONEY_1, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If
        If RECEIPT_MONEY_2 <> "" Then
            sql = sql & "'" & Replace(RECEIPT_MONEY_2, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If
        If RECEIPT_MONEY_3 <> "" Then
            sql = sql & "'" & Replace(RECEIPT_MONEY_3, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If
        If RECEIPT_MONEY_4 <> "" Then
            sql = sql & "'" & Replace(RECEIPT_MONEY_4, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If
        If RECEIPT_MONEY_5 <> "" Then
            sql = sql & "'" & Replace(RECEIPT_MONEY_5, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If

        If LAST_ORDER_MONEY <> "" Then
            sql = sql & "'" & Replace(LAST_ORDER_MONEY, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If

        If COST <> "" Then
            sql = sql & "'" & Replace(COST, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If

        If GROSS_MARGIN_MONEY <> "" Then
            sql = sql & "'" & Replace(GROSS_MARGIN_MONEY, "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If

        If GROSS_MARGIN_RATE <> "" Then
            sql = sql & "'" & Replace(GROSS_MARGIN_RATE.Replace("%", ""), "'", "''") & "',"
        Else
            sql = sql & "null,"
        End If
        ' MEMO closes the values list without a trailing comma, followed by the closing
        ' parenthesis.
        sql = sql & "'" & escapeStr(MEMO) & "'"
        sql = sql & ")"
        resultCount = csql.SQLExec(sql)

        insertOrder = resultCount

        ' A result other than 1 is logged together with the statement text and still returned.
        If resultCount <> 1 Then
            Dim objLog As New clsLog
            objLog.outErrLog("[受注情報新規登録エラー] " & sql)
        End If
    End Function
    ''' <summary>
    ''' 中止情報新規登録
    ''' </summary>
    Public Function insertStopInfo(ByRef csql As clsSQLEX _
                                   , ByVal business_cd As String _
                                   , ByVal stop_date As String _
                                   , ByVal stop_reason As String _
                                   ) As Integer

        ' Adds a TBL_STOP row for the business. Unlike the order fields, stop_date has no null
        ' branch, so an empty string is sent as the literal ''. The reason goes through escapeStr,
        ' while the code and date use quote doubling.
        Dim result As Integer
        Dim sql As String

        sql = "INSERT INTO TBL_STOP( "
        sql = sql & "BUSINESS_CD,STOP_DATE,STOP_REASON)"
        sql = sql & "values("

        sql = sql & "'" & Replace(business_cd, "'", "''") & "',"
        sql = sql & "'" & Replace(stop_date, "'", "''") & "',"
        sql = sql & "'" & escapeStr(stop_reason) & "')"

        result = csql.SQLExec(sql)

        insertStopInfo = result
        If result <> 1 Then
            Dim objLog As New clsLog
            objLog.outErrLog("[中止情報登録エラー] " & sql)
        End If
    End Function
    ''' <summary>
    ''' Rewrites the date and reason of every TBL_STOP row with the code. When no stop row exists
    ''' the result is 0 and the statement is logged, because only insertStopInfo creates that row.
    ''' </summary>
    Public Function updateStopInfo(ByRef csql As clsSQLEX _
                                   , ByVal business_cd As String _
                                   , ByVal stop_date As String _
                                   , ByVal stop_reason As String _
                                   ) As Integer

        Dim result As Integer
        Dim sql As String

        sql = "UPDATE TBL_STOP SET "
        sql = sql & " stop_date='" & Replace(stop_date, "'", "''") & "',"
        sql = sql & " stop_reason='" & escapeStr(stop_reason) & "'"
        sql = sql & " WHERE"
        sql = sql & " BUSINESS_CD='" & Replace(business_cd, "'", "''") & "'"
        result = csql.SQLExec(sql)

        updateStopInfo = result
        If result <> 1 Then
            Dim objLog As New clsLog
            objLog.outErrLog("[中止情報更新エラー] " & sql)
        End If
    End Function
    ''' <summary>
    ''' Reads through its own clsSQL instance, not the csql that the write methods receive. Returns
    ''' every TBL_STOP row for the code, or an empty table when none matches.
    ''' </summary>
    Public Function selectStopInfo(ByVal business_cd As String) As DataSet

        ' SQL接続用インスタンス
        Dim objSQL As New clsSQL

        Dim sql As String

        sql = "SELECT * FROM TBL_STOP WHERE BUSINESS_CD='" & Replace(business_cd, "'", "''") & "'"
        selectStopInfo = objSQL.SQLQuerys(sql)

    End Function
    ''' <summary>
    ''' Deletes every stop row for the code through the caller's csql. SQLExec's result is returned
    ''' with no check or log, so deleting nothing passes silently.
    ''' </summary>
    Public Function deleteStop(ByRef csql As clsSQLEX, ByVal business_cd As String) As Integer

        Dim sql As String

        sql = "DELETE TBL_STOP WHERE BUSINESS_CD='" & Replace(business_cd, "'", "''") & "'"
        deleteStop = csql.SQLExec(sql)
    End Function
    ''' <summary>
    ''' Follows the same pattern as insertStopInfo, for TBL_POSTPONEMENT. The code and date are
    ''' quote-doubled, the reason goes through escapeStr, the date has no null branch, and a result
    ''' other than 1 is logged.
    ''' </summary>
    Public Function insertPostponement(ByRef csql As clsSQLEX _
                                   , ByVal BUSINESS_CD As String _
                                   , ByVal POSTPONEMENT_DATE As String _
                                   , ByVal POSTPONEMENT_REASON As String _
                                   ) As Integer

        Dim result As Integer
        Dim sql As String

        sql = "INSERT INTO TBL_POSTPONEMENT( "
        sql = sql & "BUSINESS_CD,POSTPONEMENT_DATE,POSTPONEMENT_REASON)"
        sql = sql & "values("

        sql = sql & "'" & Replace(BUSINESS_CD, "'", "''") & "',"
        sql = sql & "'" & Replace(POSTPONEMENT_DATE, "'", "''") & "',"
        sql = sql & "'" & escapeStr(POSTPONEMENT_REASON) & "')"

        result = csql.SQLExec(sql)

        insertPostponement = result
        If result <> 1 Then
            Dim objLog As New clsLog
            objLog.outErrLog("[延期情報登録エラー] " & sql)
        End If
    End Function
    ''' <summary>
    ''' Updates the date and reason on every postponement row with the code. A result of 0 means no
    ''' row exists yet, and it is logged as an error like any count other than 1.
    ''' </summary>
    Public Function updatePostponement(ByRef csql As clsSQLEX _
                                   , ByVal BUSINESS_CD As String _
                                   , ByVal POSTPONEMENT_DATE As String _
                                   , ByVal POSTPONEMENT_REASON As String _
                                   ) As Integer

        Dim result As Integer
        Dim sql As String

        sql = "UPDATE TBL_POSTPONEMENT SET "

        sql = sql & "POSTPONEMENT_DATE='" & Replace(POSTPONEMENT_DATE, "'", "''") & "',"
        sql = sql & "POSTPONEMENT_REASON='" & escapeStr(POSTPONEMENT_REASON) & "'"
        sql = sql & " WHERE"
        sql = sql & " BUSINESS_CD='" & Replace(BUSINESS_CD, "'", "''") & "'"
        result = csql.SQLExec(sql)

        updatePostponement = result
        If result <> 1 Then
            Dim objLog As New clsLog
            objLog.outErrLog("[延期情報更新エラー] " & sql)
        End If
    End Function
    ''' <summary>
    ''' Reads all postponement rows for the code through a fresh clsSQL instance.
    ''' </summary>
    Public Function selectPostponement(ByVal business_cd As String) As DataSet

        ' SQL接続用インスタンス
        Dim objSQL As New clsSQL

        Dim sql As String

        sql = "SELECT * FROM TBL_POSTPONEMENT WHERE BUSINESS_CD='" & Replace(business_cd, "'", "''") & "'"
        selectPostponement = objSQL.SQLQuerys(sql)

    End Function
    ''' <summary>
    ''' Removes the postponement rows for the code through the caller's csql, with no count check or
    ''' logging.
    ''' </summary>
    Public Function deletePostponement(ByRef csql As clsSQLEX, ByVal business_cd As String) As Integer

        Dim sql As String

        sql = "DELETE TBL_POSTPONEMENT WHERE BUSINESS_CD='" & Replace(business_cd, "'", "''") & "'"
        deletePostponement = csql.SQLExec(sql)
    End Function

    ''' <summary>
    ''' 納品情報を取得する
    ''' </summary>
    ''' <returns>商談に紐付いている納品情報一覧</returns>
    Public Function selectDeliveryInfo(ByVal business_cd As String) As DataSet

        ' SQL接続用インスタンス
        Dim objSQL As New clsSQL

        ' Delivery data is read from TBL_BUSINESS itself (DELIVERY_DATE and DELIVERY_MEMO). The
        ' result has one row per TBL_BUSINESS row with the code, and no rows when the code is not
        ' found.
        Dim sql As String

        sql = "SELECT DELIVERY_DATE,DELIVERY_MEMO FROM TBL_BUSINESS WHERE BUSINESS_CD='" & Replace(business_cd, "'", "''") & "'"
        selectDeliveryInfo = objSQL.SQLQuerys(sql)

    End Function

End Module
