' Builds SQL Server query text that totals order counts, order money and gross margin per fiscal
' year, runs it through a fresh clsSQL instance and returns the resulting DataSet. Every function
' has the same shape. One branch aggregates joined TBL_BUSINESS and TBL_ORDER rows, a second
' aggregates TBL_PROVISIONAL_DATA, and the two are stacked with UNION or UNION ALL. In all but the
' first function, the stacked rows are summed again per year. The fiscal year is the calendar year
' shifted back by one for any month before start_month. The functions share no state and can be
' called in any order.
Partial Module mdl_businessSQL
    ''' <summary>
    ''' Counts order rows per customer and fiscal year for businesses in status 2 or 3, then appends
    ''' provisional rows counted per DISP_NO and fiscal year. The placeholder zeros tell the two
    ''' kinds of row apart: business rows carry DISP_NO 0 and provisional rows carry CUSTOMER_CD 0.
    ''' </summary>
    Public Function selectAllRepetDataDetailForCpo(ByVal start_month As Integer) As DataSet
        Dim clsSQL As New clsSQL()
        Dim sqlStr As String = "  SELECT "
        sqlStr &= " CUSTOMER_CD, "
        sqlStr &= " 0 AS DISP_NO, "
        sqlStr &= " ORDER_YEAR, "
        sqlStr &= " COUNT(*) AS RC_COUNT "
        sqlStr &= " FROM "
        sqlStr &= " ("
        sqlStr &= " SELECT "
        sqlStr &= " A.CUSTOMER_CD, "
        ' Fiscal year comes from the order date. With start_month 4, an order on 15 March 2021
        ' falls in 2020 while one on 1 April 2021 falls in 2021. A start_month of 1 leaves every
        ' date in its calendar year, since no month is below 1.
        sqlStr &= " CASE WHEN MONTH(B.ORDER_DATE) < " & CStr(start_month) & " THEN YEAR(B.ORDER_DATE) - 1 ELSE YEAR(B.ORDER_DATE) END AS ORDER_YEAR "
        sqlStr &= " FROM "
        sqlStr &= " TBL_BUSINESS AS A "
        ' Because of the inner join, a business with no order rows contributes nothing, and a
        ' business with several orders is counted once per order row.
        sqlStr &= " INNER JOIN TBL_ORDER AS B ON A.BUSINESS_CD = B.BUSINESS_CD"
        sqlStr = sqlStr & " WHERE (A.STATUS = '" & CStr(2) & "' Or A.STATUS = '" & CStr(3) & "')"
        ' Wrapping the rows in the derived table TBL lets the outer GROUP BY refer to the
        ' ORDER_YEAR alias.
        sqlStr &= " ) TBL "
        sqlStr &= " GROUP BY CUSTOMER_CD, ORDER_YEAR "
        ' Plain UNION drops rows that are identical in all four columns, unlike the UNION ALL used
        ' by the other functions.
        sqlStr &= " UNION"
        sqlStr &= " SELECT"
        sqlStr &= " 0 AS CUSTOMER_CD,"
        sqlStr &= " DISP_NO,"
        sqlStr &= " CASE WHEN MONTH(RECEPTIONIST_DATE) < " & CStr(start_month) & " THEN YEAR(RECEPTIONIST_DATE) - 1 ELSE YEAR(RECEPTIONIST_DATE) END AS ORDER_YEAR,"
        sqlStr &= " COUNT(*) AS RC_COUNT"
        sqlStr &= " FROM"
        sqlStr &= " TBL_PROVISIONAL_DATA"
        ' The CASE expression is repeated because SQL Server does not accept a select-list alias
        ' in a GROUP BY at the same level.
        sqlStr &= " GROUP BY DISP_NO, CASE WHEN MONTH(RECEPTIONIST_DATE) < " & CStr(start_month) & " THEN YEAR(RECEPTIONIST_DATE) - 1 ELSE YEAR(RECEPTIONIST_DATE) END"
        Return clsSQL.SQLQuerys(sqlStr)
    End Function
    ''' <summary>
    ''' Sums order money per fiscal year counting only each customer's first delivery. The business
    ''' picked on the customer's earliest delivery date supplies its order rows, and provisional
    ''' rows are added only for DISP_NO values that occur exactly once. Result rows carry no ORDER
    ''' BY, so their order is not fixed.
    ''' </summary>
    Public Function selectNewOBData(ByVal start_month As Integer) As DataSet
        Dim clsSQL As New clsSQL()
        Dim sqlStr As String = " SELECT"
        sqlStr &= " ORDER_YEAR, "
        sqlStr &= " SUM(SUM_ORDER_MONEY) AS SUM_ORDER_MONEY "
        sqlStr &= " FROM"
        sqlStr &= " (SELECT "
        sqlStr &= " Z.MIN_ORDER_YEAR AS ORDER_YEAR, "
        sqlStr &= " SUM(ISNULL(LAST_ORDER_MONEY,0)) AS SUM_ORDER_MONEY "
        sqlStr &= " FROM "
        sqlStr &= " ( "
        sqlStr &= " SELECT "
        ' The year comes from the customer's earliest delivery date, which B shares with A through
        ' the join.
        sqlStr &= " CASE WHEN MONTH(B.DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(B.DELIVERY_DATE) - 1 ELSE YEAR(B.DELIVERY_DATE) END AS MIN_ORDER_YEAR, "
        sqlStr &= " C.LAST_ORDER_MONEY, "
        sqlStr &= " C.BUSINESS_CD "
        sqlStr &= " FROM "
        sqlStr &= " (SELECT"
        sqlStr &= " A.CUSTOMER_CD, "
        ' Earliest delivery date per customer among status-3 businesses that have at least one
        ' order row and a delivery date.
        sqlStr &= " MIN(DELIVERY_DATE) AS DELIVERY_DATE "
        sqlStr &= " FROM "
        sqlStr &= " (SELECT "
        sqlStr &= " A.CUSTOMER_CD, "
        sqlStr &= " A.DELIVERY_DATE, "
        sqlStr &= " COUNT(*) AS RC_COUNT, "
        ' For a single row MIN and MAX agree, so both branches yield the lowest business code for
        ' that customer and date. COUNT counts joined order rows, not distinct businesses.
        sqlStr &= " CASE WHEN COUNT(*) > 1 THEN MIN(A.BUSINESS_CD) ELSE MAX(A.BUSINESS_CD) END AS MIN_BUSINESS_CD "
        sqlStr &= " FROM "
        sqlStr &= " TBL_BUSINESS A "
        sqlStr &= " INNER JOIN TBL_ORDER B ON A.BUSINESS_CD = B.BUSINESS_CD "
        sqlStr &= " WHERE(A.STATUS = '" & CStr(3) & "' AND A.DELIVERY_DATE IS NOT NULL ) "
        sqlStr &= " GROUP BY A.CUSTOMER_CD, A.DELIVERY_DATE) A "
        sqlStr &= " GROUP BY A.CUSTOMER_CD) A "
        ' Joining back on customer and earliest date keeps one pick per customer. For example,
        ' deliveries on 2020-05-01 (businesses 12 and 15) and 2021-02-01 (business 20) yield only
        ' business 12, placed in fiscal 2020 when start_month is 4.
        sqlStr &= " INNER JOIN "
        sqlStr &= " (SELECT"
        sqlStr &= " A.CUSTOMER_CD, "
        sqlStr &= " A.DELIVERY_DATE, "
        sqlStr &= " COUNT(*) AS RC_COUNT, "
        sqlStr &= " CASE WHEN COUNT(*) > 1 THEN MIN(A.BUSINESS_CD) ELSE MAX(A.BUSINESS_CD) END AS MIN_BUSINESS_CD "
        sqlStr &= " FROM "
        sqlStr &= " TBL_BUSINESS A "
        sqlStr &= " INNER JOIN TBL_ORDER B ON A.BUSINESS_CD = B.BUSINESS_CD "
        sqlStr &= " WHERE(A.STATUS = '" & CStr(3) & "' AND A.DELIVERY_DATE IS NOT NULL ) "
        sqlStr &= " GROUP BY A.CUSTOMER_CD, A.DELIVERY_DATE) B ON A.CUSTOMER_CD = B.CUSTOMER_CD AND A.DELIVERY_DATE = B.DELIVERY_DATE "
        ' Every TBL_ORDER row of the picked business is summed, not just one order.
        sqlStr &= " INNER JOIN TBL_ORDER C ON B.MIN_BUSINESS_CD = C.BUSINESS_CD) Z "
        sqlStr &= " GROUP BY Z.MIN_ORDER_YEAR "
        ' UNION ALL keeps both branches even when their year and total coincide, so the outer
        ' GROUP BY adds business and provisional totals of the same year together.
        sqlStr &= " UNION ALL"
        sqlStr &= " SELECT"
        sqlStr &= " CASE WHEN MONTH(DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(DELIVERY_DATE) - 1 ELSE YEAR(DELIVERY_DATE) END AS ORDER_YEAR,"
        ' SUM skips NULL amounts here rather than treating them as 0; a year whose amounts are all
        ' NULL yields NULL.
        sqlStr &= " SUM(LAST_ORDER_MONEY) AS SUM_ORDER_MONEY"
        sqlStr &= " FROM"
        sqlStr &= " TBL_PROVISIONAL_DATA"
        ' Keeps only DISP_NO values that occur once in the table; a number seen twice drops all of
        ' its rows.
        sqlStr &= " WHERE DISP_NO IN"
        sqlStr &= " (SELECT"
        sqlStr &= " DISP_NO"
        sqlStr &= " FROM"
        sqlStr &= " (SELECT"
        sqlStr &= " DISP_NO,"
        sqlStr &= " COUNT(*) AS DATA_COUNT"
        sqlStr &= " FROM"
        sqlStr &= " TBL_PROVISIONAL_DATA"
        sqlStr &= " GROUP BY DISP_NO) AS t1"
        sqlStr &= " WHERE DATA_COUNT <= 1)"
        sqlStr &= " GROUP BY CASE WHEN MONTH(DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(DELIVERY_DATE) - 1 ELSE YEAR(DELIVERY_DATE) END"
        sqlStr &= " ) AS t_union"
        sqlStr &= " GROUP BY ORDER_YEAR"
        Return clsSQL.SQLQuerys(sqlStr)
    End Function
    ''' <summary>
    ''' Sums order money for every status-3 business order with a delivery date plus every
    ''' provisional row, per fiscal year, sorted ascending by year.
    ''' </summary>
    Public Function selectAllOBData(ByVal start_month As Integer) As DataSet
        Dim clsSQL As New clsSQL()
        Dim sqlStr As String = "SELECT "
        sqlStr &= " ORDER_YEAR,"
        sqlStr &= " SUM(SUM_ORDER_MONEY) as SUM_ORDER_MONEY"
        sqlStr &= " FROM ("
        sqlStr &= " SELECT "
        sqlStr &= " ORDER_YEAR,"
        ' ISNULL turns missing amounts into 0, so a year whose amounts are all NULL totals 0
        ' rather than NULL.
        sqlStr &= " SUM(ISNULL(LAST_ORDER_MONEY,0)) AS SUM_ORDER_MONEY "
        sqlStr &= " FROM "
        sqlStr &= " (SELECT "
        sqlStr &= " LAST_ORDER_MONEY,"
        sqlStr &= " CASE WHEN MONTH(A.DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(A.DELIVERY_DATE) - 1 ELSE YEAR(A.DELIVERY_DATE) END AS ORDER_YEAR "
        sqlStr &= " FROM "
        sqlStr &= " TBL_BUSINESS A "
        sqlStr &= " INNER JOIN TBL_ORDER B ON A.BUSINESS_CD = B.BUSINESS_CD"
        sqlStr &= " WHERE(A.STATUS = '" & CStr(3) & "' AND A.DELIVERY_DATE IS NOT NULL)"
        sqlStr &= " )"
        sqlStr &= " t1 "
        sqlStr &= " GROUP BY ORDER_YEAR"
        sqlStr &= " UNION ALL"
        sqlStr &= " SELECT"
        sqlStr &= " CASE WHEN MONTH(DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(DELIVERY_DATE) - 1 ELSE YEAR(DELIVERY_DATE) END AS ORDER_YEAR,"
        sqlStr &= " SUM(ISNULL(LAST_ORDER_MONEY,0)) AS SUM_ORDER_MONEY"
        sqlStr &= " FROM"
        sqlStr &= " TBL_PROVISIONAL_DATA"
        ' Unlike the first-delivery query, no DISP_NO filter applies here, so a repeated number
        ' contributes every one of its rows.
        sqlStr &= " GROUP BY CASE WHEN MONTH(DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(DELIVERY_DATE) - 1 ELSE YEAR(DELIVERY_DATE) END"
        sqlStr &= " ) t_union"
        sqlStr &= " GROUP BY ORDER_YEAR"
        sqlStr &= " ORDER BY ORDER_YEAR"
        Return clsSQL.SQLQuerys(sqlStr)
    End Function
    ''' <summary>
    ''' Uses the same first-delivery selection as selectNewOBData but sums the picked business's
    ''' GROSS_MARGIN_MONEY, while provisional rows contribute order money minus cost.
    ''' </summary>
    Public Function selectNewGrossMarginOBData(ByVal start_month As Integer) As DataSet
        Dim clsSQL As New clsSQL()
        Dim sqlStr As String = " SELECT"
        sqlStr &= " ORDER_YEAR, "
        sqlStr &= " SUM(SUM_GROSS_MARGIN_MONEY) AS SUM_GROSS_MARGIN_MONEY "
        sqlStr &= " FROM"
        sqlStr &= " (SELECT "
        sqlStr &= " Z.MIN_ORDER_YEAR AS ORDER_YEAR, "
        sqlStr &= " SUM(ISNULL(GROSS_MARGIN_MONEY,0)) AS SUM_GROSS_MARGIN_MONEY "
        sqlStr &= " FROM "
        sqlStr &= " ( "
        sqlStr &= " SELECT "
        ' A.DELIVERY_DATE here is the customer's earliest date, equal to B's through the join
        ' condition.
        sqlStr &= " CASE WHEN MONTH(A.DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(A.DELIVERY_DATE) - 1 ELSE YEAR(A.DELIVERY_DATE) END AS MIN_ORDER_YEAR, "
        sqlStr &= " C.GROSS_MARGIN_MONEY, "
        sqlStr &= " C.BUSINESS_CD "
        sqlStr &= " FROM "
        sqlStr &= " (SELECT"
        sqlStr &= " A.CUSTOMER_CD, "
        sqlStr &= " MIN(A.DELIVERY_DATE) AS DELIVERY_DATE "
        sqlStr &= " FROM "
        sqlStr &= " (SELECT "
        sqlStr &= " A.CUSTOMER_CD, "
        sqlStr &= " A.DELIVERY_DATE, "
        sqlStr &= " COUNT(*) AS RC_COUNT, "
        sqlStr &= " CASE WHEN COUNT(*) > 1 THEN MIN(A.BUSINESS_CD) ELSE MAX(A.BUSINESS_CD) END AS MIN_BUSINESS_CD "
        sqlStr &= " FROM "
        sqlStr &= " TBL_BUSINESS A "
        sqlStr &= " INNER JOIN TBL_ORDER B ON A.BUSINESS_CD = B.BUSINESS_CD "
        sqlStr &= " WHERE(A.STATUS = '" & CStr(3) & "' AND A.DELIVERY_DATE IS NOT NULL ) "
        sqlStr &= " GROUP BY A.CUSTOMER_CD, A.DELIVERY_DATE) A "
        sqlStr &= " GROUP BY A.CUSTOMER_CD) A "
        sqlStr &= " INNER JOIN "
        sqlStr &= " (SELECT"
        sqlStr &= " A.CUSTOMER_CD, "
        sqlStr &= " A.DELIVERY_DATE, "
        sqlStr &= " COUNT(*) AS RC_COUNT, "
        sqlStr &= " CASE WHEN COUNT(*) > 1 THEN MIN(A.BUSINESS_CD) ELSE MAX(A.BUSINESS_CD) END AS MIN_BUSINESS_CD "
        sqlStr &= " FROM "
        sqlStr &= " TBL_BUSINESS A "
        sqlStr &= " INNER JOIN TBL_ORDER B ON A.BUSINESS_CD = B.BUSINESS_CD "
        sqlStr &= " WHERE(A.STATUS = '" & CStr(3) & "' AND A.DELIVERY_DATE IS NOT NULL ) "
        sqlStr &= " GROUP BY A.CUSTOMER_CD, A.DELIVERY_DATE) B ON A.CUSTOMER_CD = B.CUSTOMER_CD AND A.DELIVERY_DATE = B.DELIVERY_DATE "
        sqlStr &= " INNER JOIN TBL_ORDER C ON B.MIN_BUSINESS_CD = C.BUSINESS_CD) Z "
        sqlStr &= " GROUP BY Z.MIN_ORDER_YEAR "
        sqlStr &= " UNION ALL"
        sqlStr &= " SELECT"
        sqlStr &= " CASE WHEN MONTH(DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(DELIVERY_DATE) - 1 ELSE YEAR(DELIVERY_DATE) END AS ORDER_YEAR,"
        ' Subtraction with a NULL side gives NULL, so a provisional row lacking either money or
        ' cost adds nothing to the sum.
        sqlStr &= " SUM(LAST_ORDER_MONEY - COST) AS SUM_GROSS_MARGIN_MONEY"
        sqlStr &= " FROM"
        sqlStr &= " TBL_PROVISIONAL_DATA"
        sqlStr &= " WHERE DISP_NO IN"
        sqlStr &= " (SELECT"
        sqlStr &= " DISP_NO"
        sqlStr &= " FROM"
        sqlStr &= " (SELECT"
        sqlStr &= " DISP_NO,"
        sqlStr &= " COUNT(*) AS DATA_COUNT"
        sqlStr &= " FROM"
        sqlStr &= " TBL_PROVISIONAL_DATA"
        sqlStr &= " GROUP BY DISP_NO) AS t1"
        sqlStr &= " WHERE DATA_COUNT <= 1)"
        sqlStr &= " GROUP BY CASE WHEN MONTH(DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(DELIVERY_DATE) - 1 ELSE YEAR(DELIVERY_DATE) END"
        sqlStr &= " ) AS t_union"
        sqlStr &= " GROUP BY ORDER_YEAR"
        Return clsSQL.SQLQuerys(sqlStr)
    End Function
    ''' <summary>
    ''' Gross margin counterpart of selectAllOBData, covering all status-3 business orders with a
    ''' delivery date and all provisional rows, sorted by year.
    ''' </summary>
    Public Function selectAllGrossMarginOBData(ByVal start_month As Integer) As DataSet
        Dim clsSQL As New clsSQL()
        Dim sqlStr As String = "SELECT "
        sqlStr &= " ORDER_YEAR,"
        sqlStr &= " SUM(SUM_GROSS_MARGIN_MONEY) as SUM_GROSS_MARGIN_MONEY"
        sqlStr &= " FROM ("
        sqlStr &= "  SELECT "
        sqlStr &= " ORDER_YEAR,"
        sqlStr &= " SUM(ISNULL(GROSS_MARGIN_MONEY,0)) AS SUM_GROSS_MARGIN_MONEY "
        sqlStr &= " FROM "
        sqlStr &= " (SELECT "
        sqlStr &= " GROSS_MARGIN_MONEY,"
        sqlStr &= " CASE WHEN MONTH(A.DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(A.DELIVERY_DATE) - 1 ELSE YEAR(A.DELIVERY_DATE) END AS ORDER_YEAR"
        sqlStr &= " FROM "
        sqlStr &= " TBL_BUSINESS A "
        sqlStr &= " INNER JOIN TBL_ORDER B ON A.BUSINESS_CD = B.BUSINESS_CD"
        sqlStr &= " WHERE(A.STATUS = '" & CStr(3) & "' AND A.DELIVERY_DATE IS NOT NULL)"
        sqlStr &= " )"
        sqlStr &= " t1 "
        sqlStr &= " GROUP BY ORDER_YEAR"
        sqlStr &= " UNION ALL"
        sqlStr &= " SELECT"
        sqlStr &= " CASE WHEN MONTH(DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(DELIVERY_DATE) - 1 ELSE YEAR(DELIVERY_DATE) END AS ORDER_YEAR,"
        ' Each side defaults to 0. A row with money 1000 and no cost counts 1000 as margin, while
        ' a row with no money and cost 300 counts -300.
        sqlStr &= " SUM(ISNULL(LAST_ORDER_MONEY,0) - ISNULL(COST,0)) AS SUM_GROSS_MARGIN_MONEY"
        sqlStr &= " FROM"
        sqlStr &= " TBL_PROVISIONAL_DATA"
        sqlStr &= " GROUP BY CASE WHEN MONTH(DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(DELIVERY_DATE) - 1 ELSE YEAR(DELIVERY_DATE) END"
        sqlStr &= " ) t_union"
        sqlStr &= " GROUP BY ORDER_YEAR"
        sqlStr &= " ORDER BY ORDER_YEAR"
        Return clsSQL.SQLQuerys(sqlStr)
    End Function
    ''' <summary>
    ''' Returns order money and gross margin totals side by side per fiscal year, sorted by year; no
    ''' ratio is computed in the SQL.
    ''' </summary>
    Public Function selectGrossMarginRateData(ByVal start_month As Integer) As DataSet
        Dim clsSQL As New clsSQL()
        Dim sqlStr As String = "SELECT "
        sqlStr &= " ORDER_YEAR,"
        sqlStr &= " SUM(SUM_ORDER_MONEY) as SUM_ORDER_MONEY,"
        sqlStr &= " SUM(SUM_GROSS_MARGIN_MONEY) as SUM_GROSS_MARGIN_MONEY"
        sqlStr &= " FROM ("
        sqlStr &= "  SELECT "
        sqlStr &= " A.ORDER_YEAR, "
        sqlStr &= " SUM(ISNULL(LAST_ORDER_MONEY,0)) AS SUM_ORDER_MONEY, "
        sqlStr &= " SUM(ISNULL(GROSS_MARGIN_MONEY,0)) AS SUM_GROSS_MARGIN_MONEY "
        sqlStr &= " FROM "
        sqlStr &= " (SELECT "
        sqlStr &= " B.LAST_ORDER_MONEY, "
        sqlStr &= " B.GROSS_MARGIN_MONEY, "
        sqlStr &= " CASE WHEN MONTH(A.DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(A.DELIVERY_DATE) - 1 ELSE YEAR(A.DELIVERY_DATE) END AS ORDER_YEAR"
        sqlStr &= " FROM "
        sqlStr &= " TBL_BUSINESS A "
        sqlStr &= " INNER JOIN TBL_ORDER B ON A.BUSINESS_CD = B.BUSINESS_CD "
        sqlStr &= " WHERE A. STATUS = '" & CStr(3) & "' AND A.DELIVERY_DATE IS NOT NULL ) A "
        sqlStr &= " GROUP BY A.ORDER_YEAR "
        sqlStr &= " UNION ALL"
        sqlStr &= " SELECT"
        sqlStr &= " CASE WHEN MONTH(DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(DELIVERY_DATE) - 1 ELSE YEAR(DELIVERY_DATE) END AS ORDER_YEAR,"
        ' The provisional branch here uses neither ISNULL nor a DISP_NO filter, so every
        ' provisional row is included and SUM skips NULL amounts. A NULL cost makes that row's
        ' margin NULL while its money still counts.
        sqlStr &= " SUM(LAST_ORDER_MONEY) AS SUM_ORDER_MONEY,"
        sqlStr &= " SUM(LAST_ORDER_MONEY - COST) AS SUM_GROSS_MARGIN_MONEY"
        sqlStr &= " FROM"
        sqlStr &= " TBL_PROVISIONAL_DATA"
        sqlStr &= " GROUP BY CASE WHEN MONTH(DELIVERY_DATE) < '" & CStr(start_month) & "' THEN YEAR(DELIVERY_DATE) - 1 ELSE YEAR(DELIVERY_DATE) END"
        sqlStr &= " ) t_union"
        sqlStr &= " GROUP BY ORDER_YEAR"
        sqlStr &= " ORDER BY ORDER_YEAR "
        Return clsSQL.SQLQuerys(sqlStr)
    End Function
End Module
