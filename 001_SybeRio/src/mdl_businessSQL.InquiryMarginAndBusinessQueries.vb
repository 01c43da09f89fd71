Partial Module mdl_businessSQL

    ''' <summary>
    ''' Returns one row per TBL_NAME entry whose NAME_DIV is 'JNK', with the margin from two sources
    ''' added together. The first source is the gross margin of orders, grouped by INQUIRY_DIV. The
    ''' second is LAST_ORDER_MONEY minus COST from TBL_PROVISIONAL_DATA, grouped by JNK_NAME. For
    ''' example, 1000 from orders plus 300 from provisional data gives 1300 for that name.
    ''' </summary>
    Public Function selectInquiryMarginMoney(ByVal startYear As String, ByVal startMonth As String, ByVal endYear As String, ByVal endMonth As String) As DataSet
        Dim cSql As clsSQL = New clsSQL
        Dim SQL_SELECT As String
        ' Year and month are joined as text, so "2023"+"04" gives "202304". The month must be two
        ' digits so this string compares correctly with the yyyymm prefix. Single quotes are
        ' doubled so the value can sit inside a SQL literal.
        Dim startYM As String = Replace(startYear + startMonth, "'", "''")
        Dim endYM As String = Replace(endYear + endMonth, "'", "''")

        'マスタの全項目に対して検索結果を表示
        SQL_SELECT = "SELECT "
        SQL_SELECT += " NAME,"
        ' The outer SUM is not aliased, so callers have to read the total by column position, not
        ' by name.
        SQL_SELECT += " SUM(total)"
        SQL_SELECT += " FROM ("

        SQL_SELECT += "SELECT "
        SQL_SELECT += "t1.NAME,"
        SQL_SELECT += "ISNULL(t2.total,0) as total "
        SQL_SELECT += "FROM "
        SQL_SELECT += "TBL_NAME t1 "
        SQL_SELECT += "LEFT JOIN "
        SQL_SELECT += "(SELECT "
        SQL_SELECT += " bu.INQUIRY_DIV,"
        SQL_SELECT += " sum(cast(ord.GROSS_MARGIN_MONEY as NUMERIC)) as total "
        SQL_SELECT += " FROM "
        SQL_SELECT += "  TBL_BUSINESS bu "
        SQL_SELECT += "  INNER JOIN TBL_ORDER ord ON ord.BUSINESS_CD = bu.BUSINESS_CD "
        ' CONVERT style 112 gives yyyymmdd, and its first six characters give yyyymm. BETWEEN
        ' includes both the start and the end month.
        SQL_SELECT += "   WHERE substring(CONVERT(char,ord.ORDER_DATE,112),1,6) between '" + startYM + "' and '" + endYM + "'"
        ' Only businesses whose STATUS is 2 or 3 add to the order margin.
        SQL_SELECT += "   AND (bu.STATUS = 2 OR bu.STATUS = 3) "
        ' The LEFT JOIN from the name master keeps every JNK name even when it has no orders.
        ' ISNULL then turns the missing total into 0.
        SQL_SELECT += "  group by bu.INQUIRY_DIV)  t2 ON t2.INQUIRY_DIV = t1.NAME "
        SQL_SELECT += " WHERE NAME_DIV = 'JNK'"
        ' UNION ALL keeps identical rows from both halves. With plain UNION, a name with 500 from
        ' each source would collapse to one row and total 500 instead of 1000.
        SQL_SELECT += " UNION ALL"
        SQL_SELECT += " SELECT"
        SQL_SELECT += " t1.NAME,"
        SQL_SELECT += " ISNULL(t3.total,0) as total"
        SQL_SELECT += " FROM"
        SQL_SELECT += " TBL_NAME t1"
        SQL_SELECT += " LEFT JOIN"
        SQL_SELECT += " (SELECT"
        SQL_SELECT += " JNK_NAME,"
        SQL_SELECT += " sum(cast(LAST_ORDER_MONEY as NUMERIC) - cast(COST as NUMERIC)) as total"
        SQL_SELECT += " FROM"
        SQL_SELECT += " TBL_PROVISIONAL_DATA"
        ' Provisional data is filtered by RECEPTIONIST_DATE, not by an order date.
        SQL_SELECT += " WHERE substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) between '" + startYM + "' and '" + endYM + "'"
        SQL_SELECT += " GROUP BY JNK_NAME) t3 ON t3.JNK_NAME = t1.NAME"
        SQL_SELECT += " WHERE NAME_DIV = 'JNK'"
        SQL_SELECT += ") as t_union"
        SQL_SELECT += " GROUP BY NAME"

        Return cSql.SQLQuerys(SQL_SELECT)
    End Function

    ''' <summary>
    ''' Has the same shape as selectInquiryMarginMoney, but sums ESTIMATE_MONEY of ordered
    ''' businesses plus provisional LAST_ORDER_MONEY. Each name's combined sum is then divided by
    ''' the caller's total.
    ''' </summary>
    Public Function selectInquiryMarginRatio(ByVal startYear As String, ByVal startMonth As String, ByVal endYear As String, ByVal endMonth As String, ByVal total As String) As DataSet
        Dim cSql As clsSQL = New clsSQL
        Dim SQL_SELECT As String
        Dim startYM As String = Replace(startYear + startMonth, "'", "''")
        Dim endYM As String = Replace(endYear + endMonth, "'", "''")

        'マスタの全項目に対して検索結果を表示
        SQL_SELECT = "SELECT "
        SQL_SELECT += " NAME,"
        ' total is parsed with the current culture, so group separators such as "1,234,567" are
        ' accepted. It is then written with the invariant culture, so the SQL text always uses '.'
        ' as the decimal point. Decimal.Parse throws on empty or non-numeric text, and the divisor
        ' must not be zero.
        SQL_SELECT += " SUM(total) / " + Decimal.Parse(total, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.CurrentCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
        SQL_SELECT += " FROM ("

        SQL_SELECT += "SELECT "
        SQL_SELECT += "t1.NAME,"
        SQL_SELECT += "ISNULL(t2.total,0) as total "
        SQL_SELECT += "FROM "
        SQL_SELECT += "TBL_NAME t1 "
        SQL_SELECT += "LEFT JOIN "
        SQL_SELECT += "(SELECT "
        SQL_SELECT += " bu.INQUIRY_DIV,"
        SQL_SELECT += " sum(cast(est.ESTIMATE_MONEY as NUMERIC)) as total "
        SQL_SELECT += " FROM "
        SQL_SELECT += "  TBL_BUSINESS bu "
        SQL_SELECT += "  INNER JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = bu.BUSINESS_CD "
        ' The inner join to TBL_ORDER limits the estimate sum to businesses that have an order.
        ' Both the reception date and the order date must fall in the range.
        SQL_SELECT += "  INNER JOIN TBL_ORDER ord ON ord.BUSINESS_CD = bu.BUSINESS_CD "
        SQL_SELECT += "  WHERE substring(CONVERT(char,bu.RECEPTIONIST_DATE,112),1,6) between '" + startYM + "' and '" + endYM + "'"
        SQL_SELECT += "   AND substring(CONVERT(char,ord.ORDER_DATE,112),1,6) between '" + startYM + "' and '" + endYM + "'"
        SQL_SELECT += "   AND (bu.STATUS = 2 OR bu.STATUS = 3) "
        SQL_SELECT += "  group by bu.INQUIRY_DIV)  t2 ON t2.INQUIRY_DIV = t1.NAME "
        SQL_SELECT += " WHERE NAME_DIV = 'JNK'"
        SQL_SELECT += " UNION ALL"
        SQL_SELECT += " SELECT"
        SQL_SELECT += " t1.NAME,"
        SQL_SELECT += " ISNULL(t3.total,0) as total "
        SQL_SELECT += " FROM"
        SQL_SELECT += " TBL_NAME t1"
        SQL_SELECT += " LEFT JOIN"
        SQL_SELECT += " (SELECT"
        SQL_SELECT += " JNK_NAME,"
        SQL_SELECT += " sum(cast(LAST_ORDER_MONEY as NUMERIC)) as total"
        SQL_SELECT += " FROM"
        SQL_SELECT += " TBL_PROVISIONAL_DATA"
        SQL_SELECT += " WHERE substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) between '" + startYM + "' and '" + endYM + "'"
        SQL_SELECT += " GROUP BY JNK_NAME) t3 ON t3.JNK_NAME = t1.NAME"
        SQL_SELECT += " WHERE NAME_DIV = 'JNK'"
        SQL_SELECT += ") as t_union"
        SQL_SELECT += " GROUP BY NAME"

        Return cSql.SQLQuerys(SQL_SELECT)
    End Function


#Region "業務（問合せ）関連"

    ''' <summary>
    ''' 業務（問合せ）を全て削除する
    ''' </summary>
    Public Function deleteAll_Inquiry(ByVal BUSINESS_CD As String) As Integer
        ' Business, estimate, order, cancel, stop, postponement and attached-file rows are deleted
        ' through this one transaction object. The appliance, trader and memo deletes are not
        ' passed it.
        Dim sql As clsSQLEX = New clsSQLEX()

        sql.BeginTransaction()

        Dim intRet As Integer
        Dim rtn As DataSet
        Dim execNum As Integer

        ' Each lookup is a separate select call. A delete runs only when the lookup for this
        ' business code finds at least one row.
        rtn = mdl_CunstomerSQL.selectBusiness(BUSINESS_CD)
        If rtn.Tables(0).Rows.Count > 0 Then
            execNum = CInt(deleteBusiness(sql, BUSINESS_CD))
        End If

        '見積もり情報を削除
        rtn = selectEstimate(BUSINESS_CD)
        If rtn.Tables(0).Rows.Count > 0 Then
            execNum = deleteEstimate(sql, BUSINESS_CD)
        End If

        '受注情報を削除
        rtn = selectOrderFromCd(BUSINESS_CD)
        If rtn.Tables(0).Rows.Count > 0 Then
            execNum = deleteOrder(sql, BUSINESS_CD)
        End If

        'キャンセル復活情報を削除
        rtn = selectCancelFromCd(BUSINESS_CD)
        If rtn.Tables(0).Rows.Count > 0 Then
            execNum = deleteCancel(sql, BUSINESS_CD)
        End If

        '中止情報を削除
        rtn = selectStopInfo(BUSINESS_CD)
        If rtn.Tables(0).Rows.Count > 0 Then
            execNum = deleteStop(sql, BUSINESS_CD)
        End If

        '延期情報を削除
        rtn = selectPostponement(BUSINESS_CD)
        If rtn.Tables(0).Rows.Count > 0 Then
            execNum = deletePostponement(sql, BUSINESS_CD)
        End If

        '家電情報を削除
        mdl_CunstomerSQL.deleteAppliance(BUSINESS_CD, "")
        '業者情報を削除
        mdl_CunstomerSQL.deleteTrader(BUSINESS_CD, "")
        deleteMemo(BUSINESS_CD, "")

        Call mdl_CunstomerSQL.deleteAttachedFile(sql, BUSINESS_CD, "")
        ' Removes the business's document folder on the file server before the commit. A
        ' file-system delete is not rolled back with the database.
        removeAllAttachedFile(BUSINESS_CD)

        sql.CommitTransaction()

        Return intRet

    End Function

    ''' <summary>
    ''' ビジネステーブルから、指定テーブルのデータを削除する.
    ''' </summary>
    ''' <param name="TABLE_NAME">対象テーブル</param>
    ''' <param name="CUSTOMER_CD">画面で指定された顧客コード</param>
    Public Function deleteBusinessFromCustomerCd(ByVal TABLE_NAME As String, ByVal CUSTOMER_CD As String, ByVal HOUSE_CD As String) As Integer
        Dim cSql As clsSQL = New clsSQL
        Dim sql_delete As String

        sql_delete = "DELETE "
        sql_delete += TABLE_NAME
        sql_delete += " WHERE BUSINESS_CD in (SELECT BUSINESS_CD FROM TBL_BUSINESS WHERE CUSTOMER_CD='" + Replace(CUSTOMER_CD, "'", "''") + "'"
        ' Both branches close the parenthesis of the IN subquery, so the statement is complete
        ' either way.
        If Not HOUSE_CD = "" Then
            sql_delete += " AND HOUSE_CD='" + Replace(HOUSE_CD, "'", "''") + "')"
        Else
            sql_delete += ")"
        End If

        Return cSql.SQLExec(sql_delete)
    End Function
    ''' <summary>
    ''' CUSTOMER_CDをキーに削除する
    ''' </summary>
    Public Function deleteAllFile(ByVal CUSTOMER_CD As String, house_cd As String) As Integer
        Dim intRet As Integer
        Dim rtn As DataSet
        Dim i As Integer
        Dim cSql As clsSQL = New clsSQL
        Dim sql_delete As String
        sql_delete = "SELECT BUSINESS_CD FROM TBL_BUSINESS WHERE CUSTOMER_CD ='" & Replace(CUSTOMER_CD, "'", "''") & "'"
        If house_cd <> "" Then
            sql_delete = sql_delete & " AND HOUSE_CD='" & Replace(house_cd, "'", "''") & "'"
        End If
        rtn = cSql.SQLQuerys(sql_delete)


        If rtn.Tables.Count > 0 Then
            For i = 0 To rtn.Tables(0).Rows.Count - 1

                Call mdl_businessSQL.removeAllAttachedFile(rtn.Tables(0).Rows(i)("BUSINESS_CD"))

            Next
        End If

        Return intRet
    End Function

    ''' <summary>
    ''' 指定されたビジネスコードのフォルダーを削除する
    ''' </summary>
    Public Function removeAllAttachedFile(ByVal business_cd As String) As Integer
        Dim IniName As String
        Dim intRet As Integer = 0

        '検索するパスを設定
        IniName = "\\" & SERVER_NAME & "\SybeRio\DOC_FILES\" & business_cd

        Call DeleteDirectory(IniName)

        Return intRet

    End Function
#End Region

    ''' <summary>
    ''' Sums LAST_ORDER_MONEY over businesses that match the caller's filter. whereSentence is
    ''' appended after the base WHERE, so it must begin with AND. It may refer to any of the aliases
    ''' joined here.
    ''' </summary>
    Public Function selectOrderTotalmoney(ByVal whereSentence As String) As DataSet
        Dim cSql As clsSQL = New clsSQL
        Dim SQL_SELECT As String

        SQL_SELECT = "SELECT sum(cast(subq.LAST_ORDER_MONEY as NUMERIC)) FROM"
        SQL_SELECT += " (SELECT "
        ' The one-to-many LEFT JOINs (memos, introducers, estimates and so on) repeat each
        ' business row. DISTINCT collapses those repeats so each order amount is counted once. For
        ' example, one 500 order with two memos yields two joined rows, one distinct row, and a
        ' sum of 500. Two orders of equal amount in the same business also collapse into one.
        SQL_SELECT += " DISTINCT ord.LAST_ORDER_MONEY,busi.BUSINESS_CD,busi.CUSTOMER_CD,busi.HOUSE_CD"
        SQL_SELECT += " FROM TBL_BUSINESS busi "
        SQL_SELECT += " INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        SQL_SELECT += " INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD  AND house.HOUSE_CD = busi.HOUSE_CD "
        SQL_SELECT += " INNER JOIN TBL_MST_STATUS st ON st.STATUS_CD = busi.STATUS"
        SQL_SELECT += " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        SQL_SELECT += " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        SQL_SELECT += " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        SQL_SELECT += " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        SQL_SELECT += " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        SQL_SELECT += " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        SQL_SELECT += " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        SQL_SELECT += " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "

        SQL_SELECT += " WHERE busi.BUSINESS_CD <> '' "

        SQL_SELECT += whereSentence

        ' The result is a single unnamed column. SUM over no rows gives NULL rather than 0.
        SQL_SELECT += ") as subq"

        Return cSql.SQLQuerys(SQL_SELECT)
    End Function

    ''' <summary>
    ''' Works the same way as selectOrderTotalmoney, but deduplicates and sums ESTIMATE_MONEY.
    ''' whereSentence must also begin with AND.
    ''' </summary>
    Public Function selectEstimateTotalmoney(ByVal whereSentence As String) As DataSet
        Dim cSql As clsSQL = New clsSQL
        Dim SQL_SELECT As String

        SQL_SELECT = "SELECT sum(cast(subq.ESTIMATE_MONEY as NUMERIC)) FROM"
        SQL_SELECT += "(SELECT "
        SQL_SELECT += " DISTINCT est.ESTIMATE_MONEY,busi.BUSINESS_CD,busi.CUSTOMER_CD,busi.HOUSE_CD "
        SQL_SELECT += " FROM TBL_BUSINESS busi "
        SQL_SELECT += " INNER JOIN TBL_CUSTOMER cust ON cust.CUSTOMER_CD = busi.CUSTOMER_CD "
        SQL_SELECT += " INNER JOIN TBL_HOUSE house ON house.CUSTOMER_CD = busi.CUSTOMER_CD  AND house.HOUSE_CD = busi.HOUSE_CD "
        SQL_SELECT += " INNER JOIN TBL_MST_STATUS st ON st.STATUS_CD = busi.STATUS"
        SQL_SELECT += " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        SQL_SELECT += " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
        SQL_SELECT += " LEFT JOIN TBL_CANCEL can ON can.BUSINESS_CD = busi.BUSINESS_CD "
        SQL_SELECT += " LEFT JOIN TBL_STOP stop ON stop.BUSINESS_CD = busi.BUSINESS_CD "
        SQL_SELECT += " LEFT JOIN TBL_POSTPONEMENT postp ON postp.BUSINESS_CD = busi.BUSINESS_CD "
        SQL_SELECT += " LEFT JOIN TBL_REL_INTRODUCER rintr  ON rintr.CUSTOMER_CD = busi.CUSTOMER_CD "
        SQL_SELECT += " LEFT JOIN TBL_INTRODUCER intr ON intr.INTRODUCER_CD = rintr.INTRODUCER_CD "
        SQL_SELECT += " LEFT JOIN TBL_MEMO tbl_memo ON tbl_memo.BUSINESS_CD = busi.BUSINESS_CD "

        SQL_SELECT += "WHERE busi.BUSINESS_CD <> '' "

        SQL_SELECT += whereSentence

        SQL_SELECT += ") as subq"

        Return cSql.SQLQuerys(SQL_SELECT)
    End Function

    ''' <summary>
    ''' Returns the year of the earliest non-null RECEPTIONIST_DATE. With no such row, it falls back
    ''' to the year before the current one.
    ''' </summary>
    Public Function GetBusinessStartYear() As Integer
        Dim rtn As DataSet
        Dim cSql As clsSQL = New clsSQL
        Dim SQL_SELECT As String

        SQL_SELECT = "  SELECT "
        SQL_SELECT += " TOP 1 "
        SQL_SELECT += " RECEPTIONIST_DATE "
        SQL_SELECT += " FROM "
        SQL_SELECT += " TBL_BUSINESS "
        SQL_SELECT += " WHERE RECEPTIONIST_DATE IS NOT NULL "
        SQL_SELECT += " ORDER BY "
        SQL_SELECT += " RECEPTIONIST_DATE "

        rtn = cSql.SQLQuerys(SQL_SELECT)

        If rtn.Tables(0).Rows.Count > 0 Then

            Return CDate(rtn.Tables(0).Rows(0)("RECEPTIONIST_DATE")).Year()
        Else
            Return Now.Year - 1
        End If
    End Function

    ''' <summary>
    ''' 業務ランクを更新する
    ''' </summary>
    Public Function updateBusinessRankByCusCd(ByRef cSql As clsSQLEX, ByVal business_cd As String, ByVal rank As String) As Integer

        'UPDATE 実行

        Dim rowcount As Integer
        Dim sql_update As String
        Dim Log As clsLog

        sql_update = " UPDATE TBL_BUSINESS SET "
        sql_update += " RANK = '" & escapeStr(rank) & "' "
        sql_update += " WHERE BUSINESS_CD = '" & Replace(business_cd, "'", "''") & "' "
        rowcount = cSql.SQLExec(sql_update)

        Select Case rowcount
            Case 1
            Case Else
                Log = New clsLog
                Call Log.outErrLog("[業務ランク更新エラー] " & sql_update)
        End Select

        Return rowcount

    End Function

    ''' <summary>
    ''' 集客分析用の一覧を取得する
    ''' TBL_PROVISIONAL_DATAを参照している
    ''' </summary>
    ''' <returns>
    ''' 取得したデータセット
    ''' </returns>
    Public Function selectAnalysisList() As DataSet
        Dim cSql As clsSQL = New clsSQL
        Dim SQL_SELECT As String = ""

        SQL_SELECT += "SELECT "
        SQL_SELECT += "      ID "
        SQL_SELECT += "    , 0 AS CHK "
        SQL_SELECT += "    , DISP_NO "
        SQL_SELECT += "    , NAME "
        ' ADDRESS1 and ADDRESS2 are joined with a full-width space. A missing part becomes an
        ' empty string instead of making the whole address NULL.
        SQL_SELECT += "    , ISNULL(ADDRESS1,'') + '　' + ISNULL(ADDRESS2,'') AS ADDRESS "
        SQL_SELECT += "    , PHONE "
        SQL_SELECT += "    , CONSTRUCTION_NAME "
        SQL_SELECT += "FROM TBL_PROVISIONAL_DATA "
        SQL_SELECT += "ORDER BY NAME, DISP_NO "

        Dim ds As DataSet = cSql.SQLQuerys(SQL_SELECT)
        Return cSql.SQLQuerys(SQL_SELECT)

    End Function

    ''' <summary>
    ''' Reads only the condition row whose id is 1.
    ''' </summary>
    Public Function getLayerSampleCondition() As DataSet
        Dim cSql As clsSQL = New clsSQL
        Dim SQL_SELECT As String

        SQL_SELECT = " SELECT * FROM TBL_LAYER_SAMPLE_CONDITION WHERE id = 1"

        Return cSql.SQLQuerys(SQL_SELECT)

    End Function

    ''' <summary>
    ''' Returns every customer-name row of the layer sample, ordered by id.
    ''' </summary>
    Public Function getLayerSampleCustomerName() As DataSet
        Dim cSql As clsSQL = New clsSQL
        Dim SQL_SELECT As String

        SQL_SELECT = " SELECT * FROM TBL_LAYER_SAMPLE_CUSTOMER_NAME ORDER BY id"

        Return cSql.SQLQuerys(SQL_SELECT)

    End Function

End Module
