' Builds SQL Server query text for the sales, margin, target and repeat-rate reports, runs each
' through a new clsSQL and returns the DataSet that its SQLQuerys gives back. Each function stands
' alone, holds no shared state and needs no call order. The range functions join the year and
' month arguments into yyyymm bounds and compare them with the first six characters of dates
' formatted in style 112. Five of them stack figures from TBL_BUSINESS joined to TBL_ORDER on top
' of figures from TBL_PROVISIONAL_DATA with UNION ALL, then sum across both parts. The repeat-rate
' functions shift delivery dates into fiscal years that begin at a month the caller gives.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient

Partial Module mdl_businessSQL
    '受注率（過年度）
    Public Function selectOrderRatioEx(ByVal startYear As String, _
                                        ByVal startMonth As String, _
                                        ByVal endYear As String, _
                                        ByVal endMonth As String _
                                        ) As DataSet

        ' Returns one row per yyyymm, with that yyyymm in the column named year and the combined
        ' amount in money. Business rows count only when both the receptionist date and the order
        ' date fall in the range; provisional rows need only their receptionist date in it. Months
        ' with no rows are absent, and with no ORDER BY the row order is left to the server.
        Dim objSQL As New clsSQL
        Dim sqlstr As String
        Dim ymStart As String
        Dim ymEnd As String

        ' The bounds are compared as text, so months must be two-digit strings: "2008" and "04"
        ' give "200804", but a month of "4" gives "20084", which sorts after "200812". Doubling
        ' single quotes keeps any apostrophe inside the SQL literal.
        ymStart = Replace(startYear & startMonth, "'", "''")
        ymEnd = Replace(endYear & endMonth, "'", "''")

        sqlstr = "SELECT "
        sqlstr = sqlstr & " year,"
        sqlstr = sqlstr & " sum(money) as money"
        sqlstr = sqlstr & " FROM ("
        sqlstr = sqlstr & "SELECT "
        ' Style 112 formats a date as yyyymmdd, so characters 1 to 6 are yyyymm; for example
        ' 2008-05-20 becomes "20080520" and then "200805".
        sqlstr = sqlstr & "substring(CONVERT(char,ord.ORDER_DATE,112),1,6) as year, "
        ' This sums est.ESTIMATE_MONEY, while the other order queries in this module sum order
        ' amounts. NUMERIC with no precision has scale 0 in SQL Server, so fractional parts are
        ' not kept.
        sqlstr = sqlstr & "sum(cast(est.ESTIMATE_MONEY as NUMERIC))  as money "
        sqlstr = sqlstr & "FROM "
        sqlstr = sqlstr & " TBL_BUSINESS bu "
        sqlstr = sqlstr & " INNER JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = bu.BUSINESS_CD "
        sqlstr = sqlstr & " INNER JOIN TBL_ORDER ord ON ord.BUSINESS_CD = bu.BUSINESS_CD "
        ' The receptionist-date and order-date tests must both hold, so a business received before
        ' the range but ordered inside it is left out.
        sqlstr = sqlstr & "WHERE substring(CONVERT(char,bu.RECEPTIONIST_DATE,112),1,6) between '" & ymStart & "' and '" & ymEnd & "'"
        sqlstr = sqlstr & " AND substring(CONVERT(char,ord.ORDER_DATE,112),1,6) between '" & ymStart & "' and '" & ymEnd & "'"
        sqlstr = sqlstr & " group by substring(CONVERT(char,ord.ORDER_DATE,112),1,6)"
        ' UNION ALL keeps rows from both parts for the same yyyymm, so the outer GROUP BY can add
        ' them: 200805 with 100 from orders and 50 from provisional data becomes one row of 150.
        sqlstr = sqlstr & " UNION ALL"
        sqlstr = sqlstr & " SELECT"
        ' UNION matches columns by position, so this part must keep the same order: yyyymm first,
        ' amount second.
        sqlstr = sqlstr & " substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) as year,"
        sqlstr = sqlstr & " sum(cast(LAST_ORDER_MONEY as NUMERIC)) as money"
        sqlstr = sqlstr & " FROM TBL_PROVISIONAL_DATA"
        sqlstr = sqlstr & " WHERE substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) between '" & ymStart & "' and '" & ymEnd & "'"
        sqlstr = sqlstr & " GROUP BY"
        sqlstr = sqlstr & " substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6)"
        ' SQL Server requires an alias for the derived table.
        sqlstr = sqlstr & " ) as t_union"
        sqlstr = sqlstr & " GROUP BY year"

        Return objSQL.SQLQuerys(sqlstr)

    End Function


    '年度別受注額実績（本年度）
    Public Function selectMonthlyOrderMoney(ByVal startYear As String, _
                                            ByVal startMonth As String, _
                                            ByVal endYear As String, _
                                            ByVal endMonth As String _
                                            ) As DataSet

        ' Returns a single row of twelve month columns for the business orders plus the
        ' provisional data. Business rows count only for status 2 or 3, and each is placed by its
        ' order date. Provisional rows are placed by their receptionist date.
        Dim objSQL As New clsSQL
        Dim sqlstr As String
        Dim ymStart As String
        Dim ymEnd As String

        ymStart = Replace(startYear & startMonth, "'", "''")
        ymEnd = Replace(endYear & endMonth, "'", "''")

        ' The columns run April to March, so a caller reading them by position gets the months in
        ' that order.
        sqlstr = "SELECT"
        sqlstr = sqlstr & " sum(m4) as '4月',"
        sqlstr = sqlstr & " sum(m5) as '5月',"
        sqlstr = sqlstr & " sum(m6) as '6月',"
        sqlstr = sqlstr & " sum(m7) as '7月',"
        sqlstr = sqlstr & " sum(m8) as '8月',"
        sqlstr = sqlstr & " sum(m9) as '9月',"
        sqlstr = sqlstr & " sum(m10) as '10月',"
        sqlstr = sqlstr & " sum(m11) as '11月',"
        sqlstr = sqlstr & " sum(m12) as '12月',"
        sqlstr = sqlstr & " sum(m1) as '1月',"
        sqlstr = sqlstr & " sum(m2) as '2月',"
        sqlstr = sqlstr & " sum(m3) as '3月'"
        sqlstr = sqlstr & " FROM ("
        sqlstr = sqlstr & "SELECT "
        ' The month is picked only from characters 5 and 6 (mm). In a range longer than twelve
        ' months, the same month of different years adds into one column; for example, 200804 to
        ' 200904 puts both Aprils into 4月.
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '04' then cast(ord.LAST_ORDER_MONEY as NUMERIC) else 0 end) as m4,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '05' then cast(ord.LAST_ORDER_MONEY as NUMERIC) else 0 end) as m5,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '06' then cast(ord.LAST_ORDER_MONEY as NUMERIC) else 0 end) as m6,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '07' then cast(ord.LAST_ORDER_MONEY as NUMERIC) else 0 end) as m7,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '08' then cast(ord.LAST_ORDER_MONEY as NUMERIC) else 0 end) as m8,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '09' then cast(ord.LAST_ORDER_MONEY as NUMERIC) else 0 end) as m9,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '10' then cast(ord.LAST_ORDER_MONEY as NUMERIC) else 0 end) as m10,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '11' then cast(ord.LAST_ORDER_MONEY as NUMERIC) else 0 end) as m11,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '12' then cast(ord.LAST_ORDER_MONEY as NUMERIC) else 0 end) as m12,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '01' then cast(ord.LAST_ORDER_MONEY as NUMERIC) else 0 end) as m1,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '02' then cast(ord.LAST_ORDER_MONEY as NUMERIC) else 0 end) as m2,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '03' then cast(ord.LAST_ORDER_MONEY as NUMERIC) else 0 end) as m3"
        ' Neither part has a GROUP BY, so each yields exactly one row. If a part matches no rows,
        ' its sums are NULL, and the outer SUM ignores that NULL. A month comes out NULL only when
        ' both parts matched nothing; a part with rows but none in that month gives 0.
        sqlstr = sqlstr & " FROM "
        sqlstr = sqlstr & " TBL_BUSINESS bu "
        sqlstr = sqlstr & " INNER JOIN TBL_ORDER ord ON ord.BUSINESS_CD = bu.BUSINESS_CD "
        sqlstr = sqlstr & "WHERE substring(CONVERT(char,ord.ORDER_DATE,112),1,6) between '" & ymStart & "' and '" & ymEnd & "'"
        ' The margin queries below have no status test, so their totals can include businesses
        ' that these order totals leave out.
        sqlstr = sqlstr & " AND (bu.STATUS = 2 OR bu.STATUS = 3) "
        sqlstr = sqlstr & " UNION ALL"
        sqlstr = sqlstr & " SELECT"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '04' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m4,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '05' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m5,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '06' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m6,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '07' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m7,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '08' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m8,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '09' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m9,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '10' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m10,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '11' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m11,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '12' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m12,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '01' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m1,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '02' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m2,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '03' then cast(LAST_ORDER_MONEY as NUMERIC) else 0 end) as m3"
        sqlstr = sqlstr & " FROM TBL_PROVISIONAL_DATA"
        sqlstr = sqlstr & " WHERE substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) between '" & ymStart & "' and '" & ymEnd & "'"
        ' The derived table must be aliased. The outer SUMs fold the two single-row parts into one
        ' row.
        sqlstr = sqlstr & ") as t_union"


        Return objSQL.SQLQuerys(sqlstr)

    End Function

    '年度別受注額実績（過年度）
    Public Function selectMonthlyOrderMoneyEx(ByVal startYear As String, _
                                        ByVal startMonth As String, _
                                        ByVal endYear As String, _
                                        ByVal endMonth As String _
                                        ) As DataSet

        ' Same shape as selectOrderRatioEx, but it sums ord.LAST_ORDER_MONEY, needs only the order
        ' date in the range and keeps status 2 or 3. The result is one row per yyyymm, in no set
        ' order.
        Dim objSQL As New clsSQL
        Dim sqlstr As String
        Dim ymStart As String
        Dim ymEnd As String

        ymStart = Replace(startYear & startMonth, "'", "''")
        ymEnd = Replace(endYear & endMonth, "'", "''")

        sqlstr = "SELECT "
        sqlstr = sqlstr & " year,"
        sqlstr = sqlstr & " sum(money) as money"
        sqlstr = sqlstr & " FROM ("
        sqlstr = sqlstr & "SELECT "
        sqlstr = sqlstr & "substring(CONVERT(char,ord.ORDER_DATE,112),1,6) as year, "
        sqlstr = sqlstr & "sum(cast(ord.LAST_ORDER_MONEY as NUMERIC))  as money "
        sqlstr = sqlstr & "FROM "
        sqlstr = sqlstr & " TBL_BUSINESS bu "
        sqlstr = sqlstr & " INNER JOIN TBL_ORDER ord ON ord.BUSINESS_CD = bu.BUSINESS_CD "
        sqlstr = sqlstr & "WHERE substring(CONVERT(char,ord.ORDER_DATE,112),1,6) between '" & ymStart & "' and '" & ymEnd & "'"
        sqlstr = sqlstr & " AND (bu.STATUS = 2 OR bu.STATUS = 3) "
        ' Grouping by the same yyyymm expression as the select list yields one row per month from
        ' this part before the union.
        sqlstr = sqlstr & "group by substring(CONVERT(char,ord.ORDER_DATE,112),1,6)"
        sqlstr = sqlstr & " UNION ALL"
        sqlstr = sqlstr & " SELECT"
        sqlstr = sqlstr & " substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) as year,"
        sqlstr = sqlstr & " sum(cast(LAST_ORDER_MONEY as NUMERIC)) as money"
        sqlstr = sqlstr & " FROM TBL_PROVISIONAL_DATA"
        sqlstr = sqlstr & " WHERE substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) between '" & ymStart & "' and '" & ymEnd & "'"
        sqlstr = sqlstr & " GROUP BY"
        sqlstr = sqlstr & " substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6)"
        ' The outer grouping merges a month that appears in both parts; a month present in only
        ' one part passes through unchanged.
        sqlstr = sqlstr & " ) as t_union"
        sqlstr = sqlstr & " GROUP BY year"

        Return objSQL.SQLQuerys(sqlstr)

    End Function


    '年度別粗利額実績（本年度）
    Public Function selectMonthlyMarginMoney(ByVal startYear As String, _
                                            ByVal startMonth As String, _
                                            ByVal endYear As String, _
                                            ByVal endMonth As String _
                                            ) As DataSet

        ' The same twelve-column pivot as selectMonthlyOrderMoney. Here orders add
        ' ord.GROSS_MARGIN_MONEY for every status, and provisional rows add LAST_ORDER_MONEY minus
        ' COST.
        Dim objSQL As New clsSQL
        Dim sqlstr As String
        Dim ymStart As String
        Dim ymEnd As String

        ymStart = Replace(startYear & startMonth, "'", "''")
        ymEnd = Replace(endYear & endMonth, "'", "''")

        sqlstr = "SELECT"
        sqlstr = sqlstr & " sum(m4) as '4月',"
        sqlstr = sqlstr & " sum(m5) as '5月',"
        sqlstr = sqlstr & " sum(m6) as '6月',"
        sqlstr = sqlstr & " sum(m7) as '7月',"
        sqlstr = sqlstr & " sum(m8) as '8月',"
        sqlstr = sqlstr & " sum(m9) as '9月',"
        sqlstr = sqlstr & " sum(m10) as '10月',"
        sqlstr = sqlstr & " sum(m11) as '11月',"
        sqlstr = sqlstr & " sum(m12) as '12月',"
        sqlstr = sqlstr & " sum(m1) as '1月',"
        sqlstr = sqlstr & " sum(m2) as '2月',"
        sqlstr = sqlstr & " sum(m3) as '3月'"
        sqlstr = sqlstr & " FROM ("
        sqlstr = sqlstr & "SELECT "
        ' Placement by mm alone applies here as well, so ranges longer than twelve months fold
        ' matching months of different years together.
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '04' then cast(ord.GROSS_MARGIN_MONEY as NUMERIC) else 0 end) as m4,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '05' then cast(ord.GROSS_MARGIN_MONEY as NUMERIC) else 0 end) as m5,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '06' then cast(ord.GROSS_MARGIN_MONEY as NUMERIC) else 0 end) as m6,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '07' then cast(ord.GROSS_MARGIN_MONEY as NUMERIC) else 0 end) as m7,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '08' then cast(ord.GROSS_MARGIN_MONEY as NUMERIC) else 0 end) as m8,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '09' then cast(ord.GROSS_MARGIN_MONEY as NUMERIC) else 0 end) as m9,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '10' then cast(ord.GROSS_MARGIN_MONEY as NUMERIC) else 0 end) as m10,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '11' then cast(ord.GROSS_MARGIN_MONEY as NUMERIC) else 0 end) as m11,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '12' then cast(ord.GROSS_MARGIN_MONEY as NUMERIC) else 0 end) as m12,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '01' then cast(ord.GROSS_MARGIN_MONEY as NUMERIC) else 0 end) as m1,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '02' then cast(ord.GROSS_MARGIN_MONEY as NUMERIC) else 0 end) as m2,"
        sqlstr = sqlstr & "sum(case substring(CONVERT(char,ORDER_DATE,112),5,2) when '03' then cast(ord.GROSS_MARGIN_MONEY as NUMERIC) else 0 end) as m3"
        sqlstr = sqlstr & " FROM "
        sqlstr = sqlstr & " TBL_BUSINESS bu "
        sqlstr = sqlstr & " INNER JOIN TBL_ORDER ord ON ord.BUSINESS_CD = bu.BUSINESS_CD "
        sqlstr = sqlstr & "WHERE substring(CONVERT(char,ord.ORDER_DATE,112),1,6) between '" & ymStart & "' and '" & ymEnd & "'"
        sqlstr = sqlstr & " UNION ALL"
        sqlstr = sqlstr & " SELECT"
        ' The margin is worked out per row before summing. If either value is NULL, the difference
        ' is NULL and SUM skips it; for example, 500 and 320 add 180 to that month.
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '04' then cast(LAST_ORDER_MONEY as NUMERIC) - cast(COST as NUMERIC) else 0 end) as m4,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '05' then cast(LAST_ORDER_MONEY as NUMERIC) - cast(COST as NUMERIC) else 0 end) as m5,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '06' then cast(LAST_ORDER_MONEY as NUMERIC) - cast(COST as NUMERIC) else 0 end) as m6,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '07' then cast(LAST_ORDER_MONEY as NUMERIC) - cast(COST as NUMERIC) else 0 end) as m7,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '08' then cast(LAST_ORDER_MONEY as NUMERIC) - cast(COST as NUMERIC) else 0 end) as m8,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '09' then cast(LAST_ORDER_MONEY as NUMERIC) - cast(COST as NUMERIC) else 0 end) as m9,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '10' then cast(LAST_ORDER_MONEY as NUMERIC) - cast(COST as NUMERIC) else 0 end) as m10,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '11' then cast(LAST_ORDER_MONEY as NUMERIC) - cast(COST as NUMERIC) else 0 end) as m11,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '12' then cast(LAST_ORDER_MONEY as NUMERIC) - cast(COST as NUMERIC) else 0 end) as m12,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '01' then cast(LAST_ORDER_MONEY as NUMERIC) - cast(COST as NUMERIC) else 0 end) as m1,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '02' then cast(LAST_ORDER_MONEY as NUMERIC) - cast(COST as NUMERIC) else 0 end) as m2,"
        sqlstr = sqlstr & " sum(case substring(CONVERT(char,RECEPTIONIST_DATE,112),5,2) when '03' then cast(LAST_ORDER_MONEY as NUMERIC) - cast(COST as NUMERIC) else 0 end) as m3"
        sqlstr = sqlstr & " FROM TBL_PROVISIONAL_DATA"
        sqlstr = sqlstr & " WHERE substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) between '" & ymStart & "' and '" & ymEnd & "'"
        sqlstr = sqlstr & ") as t_union"

        Return objSQL.SQLQuerys(sqlstr)

    End Function

    '年度別粗利額実績（過年度）
    Public Function selectMonthlyMarginMoneyEx(ByVal startYear As String, _
                                        ByVal startMonth As String, _
                                        ByVal endYear As String, _
                                        ByVal endMonth As String _
                                        ) As DataSet

        ' Returns one row per yyyymm of gross margin, combining business orders of any status with
        ' provisional LAST_ORDER_MONEY minus COST. Row order is not set.
        Dim objSQL As New clsSQL
        Dim sqlstr As String
        Dim ymStart As String
        Dim ymEnd As String

        ymStart = Replace(startYear & startMonth, "'", "''")
        ymEnd = Replace(endYear & endMonth, "'", "''")

        sqlstr = "SELECT "
        sqlstr = sqlstr & " year,"
        sqlstr = sqlstr & " sum(money) as money"
        sqlstr = sqlstr & " FROM ("
        sqlstr = sqlstr & "SELECT "
        sqlstr = sqlstr & "substring(CONVERT(char,ord.ORDER_DATE,112),1,6) as year, "
        sqlstr = sqlstr & "sum(cast(ord.GROSS_MARGIN_MONEY as NUMERIC))  as money "
        sqlstr = sqlstr & "FROM "
        sqlstr = sqlstr & " TBL_BUSINESS bu "
        sqlstr = sqlstr & " INNER JOIN TBL_ORDER ord ON ord.BUSINESS_CD = bu.BUSINESS_CD "
        sqlstr = sqlstr & "WHERE substring(CONVERT(char,ord.ORDER_DATE,112),1,6) between '" & ymStart & "' and '" & ymEnd & "' "
        sqlstr = sqlstr & "group by substring(CONVERT(char,ord.ORDER_DATE,112),1,6)"
        sqlstr = sqlstr & " UNION ALL"
        sqlstr = sqlstr & " SELECT"
        sqlstr = sqlstr & " substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) as year,"
        ' Subtracting inside the SUM gives the same total as subtracting the two sums, except for
        ' rows where one side is NULL, which are dropped here.
        sqlstr = sqlstr & " sum(cast(LAST_ORDER_MONEY as NUMERIC) - cast(COST as NUMERIC)) as money"
        sqlstr = sqlstr & " FROM TBL_PROVISIONAL_DATA"
        sqlstr = sqlstr & " WHERE substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) between '" & ymStart & "' and '" & ymEnd & "'"
        sqlstr = sqlstr & " GROUP BY"
        sqlstr = sqlstr & " substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6)"
        sqlstr = sqlstr & " ) as t_union"
        sqlstr = sqlstr & " GROUP BY year"

        Return objSQL.SQLQuerys(sqlstr)

    End Function

    '営業スタッフ別受注額実績[20080717]
    '更新(買掛時と同様に変更)
    Public Function selectPersonOrderMoney(ByVal startYear As String, _
                                           ByVal startMonth As String, _
                                           ByVal endYear As String, _
                                           ByVal endMonth As String _
                                           ) As DataSet

        ' Returns one row per person from TBL_MST_PERSON: name, target for the range, and actual
        ' orders plus provisional amounts. Missing figures become 0.
        Dim objSQL As New clsSQL
        Dim sqlstr As String
        Dim sqlTarget As String
        Dim ymStart As String
        Dim ymEnd As String

        ymStart = Replace(startYear & startMonth, "'", "''")
        ymEnd = Replace(endYear & endMonth, "'", "''")

        '予算取得SQL
        sqlTarget = " ( SELECT PERSON_CD AS PERSON_CD, SUM(SALES_1) AS SALES "
        sqlTarget &= " FROM                     "
        ' The twelve SALES_n columns are unpivoted into rows keyed by yyyymm. SALES_1 to SALES_3
        ' fall in TARGET_YEAR+1 and the rest fall in TARGET_YEAR. For TARGET_YEAR 2008, SALES_4
        ' becomes "200804" and SALES_1 becomes "200901".
        sqlTarget &= " (SELECT GROUP_CD, PERSON_CD, SALES_1, CAST(TARGET_YEAR + 1 AS VARCHAR(4)) + '01' AS YEAR_MONTH"
        sqlTarget &= " FROM TBL_MST_PERSONS_TARGET "
        sqlTarget &= " UNION ALL "
        sqlTarget &= " SELECT GROUP_CD, PERSON_CD, SALES_2, CAST(TARGET_YEAR + 1 AS VARCHAR(4)) + '02' AS YEAR_MONTH "
        sqlTarget &= " FROM TBL_MST_PERSONS_TARGET "
        sqlTarget &= " UNION ALL"
        sqlTarget &= " SELECT GROUP_CD, PERSON_CD, SALES_3, CAST(TARGET_YEAR + 1 AS VARCHAR(4)) + '03' AS YEAR_MONTH"
        sqlTarget &= " FROM TBL_MST_PERSONS_TARGET "
        sqlTarget &= " UNION ALL "
        sqlTarget &= " SELECT GROUP_CD, PERSON_CD, SALES_4, CAST(TARGET_YEAR AS VARCHAR(4)) + '04' AS YEAR_MONTH"
        sqlTarget &= " FROM TBL_MST_PERSONS_TARGET "
        sqlTarget &= " UNION ALL "
        sqlTarget &= " SELECT GROUP_CD, PERSON_CD, SALES_5, CAST(TARGET_YEAR AS VARCHAR(4)) + '05' AS YEAR_MONTH"
        sqlTarget &= " FROM TBL_MST_PERSONS_TARGET "
        sqlTarget &= " UNION ALL "
        sqlTarget &= " SELECT GROUP_CD, PERSON_CD, SALES_6, CAST(TARGET_YEAR AS VARCHAR(4)) + '06' AS YEAR_MONTH"
        sqlTarget &= " FROM TBL_MST_PERSONS_TARGET "
        sqlTarget &= " UNION ALL "
        sqlTarget &= " SELECT GROUP_CD, PERSON_CD, SALES_7, CAST(TARGET_YEAR AS VARCHAR(4)) + '07' AS YEAR_MONTH"
        sqlTarget &= " FROM TBL_MST_PERSONS_TARGET "
        sqlTarget &= " UNION ALL"
        sqlTarget &= " SELECT GROUP_CD, PERSON_CD, SALES_8, CAST(TARGET_YEAR AS VARCHAR(4)) + '08' AS YEAR_MONTH"
        sqlTarget &= " FROM TBL_MST_PERSONS_TARGET "
        sqlTarget &= " UNION ALL "
        sqlTarget &= " SELECT GROUP_CD, PERSON_CD, SALES_9, CAST(TARGET_YEAR AS VARCHAR(4)) + '09' AS YEAR_MONTH"
        sqlTarget &= " FROM TBL_MST_PERSONS_TARGET "
        sqlTarget &= " UNION ALL "
        sqlTarget &= " SELECT GROUP_CD, PERSON_CD, SALES_10, CAST(TARGET_YEAR AS VARCHAR(4)) + '10' AS YEAR_MONTH"
        sqlTarget &= " FROM TBL_MST_PERSONS_TARGET "
        sqlTarget &= " UNION ALL "
        sqlTarget &= " SELECT GROUP_CD, PERSON_CD, SALES_11, CAST(TARGET_YEAR AS VARCHAR(4)) + '11' AS YEAR_MONTH"
        sqlTarget &= " FROM TBL_MST_PERSONS_TARGET "
        sqlTarget &= " UNION ALL "
        sqlTarget &= " SELECT GROUP_CD, PERSON_CD, SALES_12, CAST(TARGET_YEAR AS VARCHAR(4)) + '12' AS YEAR_MONTH"
        sqlTarget &= " FROM TBL_MST_PERSONS_TARGET ) AS A "
        sqlTarget &= " WHERE "
        ' Using the same bounds as the actual figures means the target is summed over exactly the
        ' months in the range. For 200804 to 200806, that is SALES_4 through SALES_6.
        sqlTarget &= " A.YEAR_MONTH BETWEEN '" & ymStart & "' AND '" & ymEnd & "'"
        ' t3 is grouped by GROUP_CD as well as PERSON_CD. A person with targets under two group
        ' codes therefore matches two t3 rows and appears twice in the result.
        sqlTarget &= " GROUP BY GROUP_CD, PERSON_CD ) t3 "

        'SQL作成
        sqlstr = "SELECT "
        ' The second and third columns have no names, so callers must read them by position. Both
        ' are cast to VARCHAR(20) and arrive as text.
        sqlstr = sqlstr & " t1.NAME, "
        sqlstr = sqlstr & " CAST(ISNULL(T3.SALES, 0) AS VARCHAR(20)), "
        ' ISNULL turns a missing side into 0 before adding; a person with no orders and 300 in
        ' provisional data gets "300".
        sqlstr = sqlstr & " CAST(ISNULL(T2.TOTAL, 0) + ISNULL(T4.TOTAL, 0) AS VARCHAR(20)) "
        sqlstr = sqlstr & "FROM "
        ' TBL_MST_PERSON drives the query, and every other source is LEFT JOINed. Each person
        ' therefore appears even with no orders, targets or provisional data.
        sqlstr = sqlstr & "TBL_MST_PERSON t1 LEFT JOIN "
        sqlstr = sqlstr & "(SELECT "
        sqlstr = sqlstr & "bu.SALESMAN_CD, "
        sqlstr = sqlstr & "sum(cast(ord.LAST_ORDER_MONEY as NUMERIC)) as total "
        sqlstr = sqlstr & "FROM "
        sqlstr = sqlstr & "TBL_BUSINESS bu "
        sqlstr = sqlstr & "INNER JOIN TBL_ORDER ord ON ord.BUSINESS_CD = bu.BUSINESS_CD "
        sqlstr = sqlstr & "WHERE substring(CONVERT(char,ord.ORDER_DATE,112),1,6) between '" & ymStart & "' and '" & ymEnd & "'"
        ' Only businesses with status 2 or 3 count toward the actual total, as in the monthly
        ' order queries.
        sqlstr = sqlstr & "   AND (bu.STATUS = 2 OR bu.STATUS = 3) "
        sqlstr = sqlstr & "GROUP BY "
        sqlstr = sqlstr & "bu.SALESMAN_CD "
        sqlstr = sqlstr & ")  t2 ON t2.SALESMAN_CD = t1.PERSON_CD "

        'T3(目標)
        sqlstr = sqlstr & " LEFT JOIN " & sqlTarget & " ON t1.PERSON_CD = t3.PERSON_CD "

        sqlstr = sqlstr & " LEFT JOIN"
        sqlstr = sqlstr & " (SELECT RECEPTIONIST_NAME, SUM(CAST(LAST_ORDER_MONEY AS NUMERIC)) AS TOTAL"
        sqlstr = sqlstr & " FROM TBL_PROVISIONAL_DATA"
        sqlstr = sqlstr & " WHERE substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) between '" & ymStart & "' and '" & ymEnd & "'"
        sqlstr = sqlstr & " GROUP BY RECEPTIONIST_NAME) t4"
        ' Provisional totals are matched by name rather than person code. Two persons with the
        ' same NAME both receive the same t4 total, and names matching no person are dropped.
        sqlstr = sqlstr & " ON t4.RECEPTIONIST_NAME = t1.NAME "

        ' Ordering by group, then person code, keeps each group's members together.
        sqlstr = sqlstr & "order by t1.GROUP_CD,t1.PERSON_CD"

        Return objSQL.SQLQuerys(sqlstr)

    End Function

    'リピート率
    Public Function selectRepetitionData() As DataSet
        '顧客別・年別の案件件数を取得する
        Dim objSQL As New clsSQL
        ' Counts businesses per customer per calendar year of RECEPTIONIST_DATE, with no status
        ' filter and no fiscal-year shift. Rows with a NULL date form a NULL year group, which SQL
        ' Server sorts first in ascending order.
        Dim sqlstr As String

        sqlstr = "  SELECT "
        sqlstr = sqlstr & " YEAR(RECEPTIONIST_DATE) AS SYS_YEAR, "
        sqlstr = sqlstr & " CUSTOMER_CD, "
        sqlstr = sqlstr & " COUNT(*) AS COUNT "
        sqlstr = sqlstr & " FROM "
        sqlstr = sqlstr & " TBL_BUSINESS "
        sqlstr = sqlstr & " GROUP BY CUSTOMER_CD, YEAR(RECEPTIONIST_DATE)"
        sqlstr = sqlstr & " ORDER BY YEAR(RECEPTIONIST_DATE) "

        Return objSQL.SQLQuerys(sqlstr)
    End Function

    'すべてのリピート率見出しデータを取得する
    Public Function selectAllRepetDataHead(ByVal start_month As Integer) As DataSet
        ' Returns one row per customer that has closed business with a delivery date and an order.
        ' It also returns one row per provisional DISP_NO, giving the first and last fiscal year
        ' of delivery, a row count and the earliest delivery date.
        Dim objSQL As New clsSQL
        Dim sqlstr As String

        sqlstr = " SELECT "
        sqlstr = sqlstr & " A.CUSTOMER_CD, "
        sqlstr = sqlstr & " 0 AS DISP_NO, "
        ' A delivery month before start_month belongs to the previous fiscal year. With
        ' start_month 4, 2009-02-10 gives 2008 and 2009-05-01 gives 2009. With start_month 1 no
        ' month is smaller, so the fiscal year equals the calendar year.
        sqlstr = sqlstr & " CASE WHEN MONTH(MIN(A.DELIVERY_DATE)) < " & start_month & " THEN YEAR(MIN(A.DELIVERY_DATE)) - 1 ELSE YEAR(MIN(A.DELIVERY_DATE)) END AS MIN_ORDER_YEAR, "
        sqlstr = sqlstr & " CASE WHEN MONTH(MAX(A.DELIVERY_DATE)) < " & start_month & " THEN YEAR(MAX(A.DELIVERY_DATE)) - 1 ELSE YEAR(MAX(A.DELIVERY_DATE)) END AS MAX_ORDER_YEAR, "
        ' COUNT(*) counts joined business-order rows, so a business with two TBL_ORDER rows counts
        ' twice.
        sqlstr = sqlstr & " COUNT(*) AS RC_COUNT,"
        sqlstr = sqlstr & " MIN(DELIVERY_DATE) AS MIN_DELIVERY_DATE"
        sqlstr = sqlstr & " FROM "
        sqlstr = sqlstr & " TBL_BUSINESS AS A "
        sqlstr = sqlstr & " INNER JOIN TBL_ORDER AS B ON A.BUSINESS_CD = B.BUSINESS_CD "
        ' Requiring a delivery date keeps MIN and MAX, and the fiscal years built from them,
        ' non-NULL for business rows.
        sqlstr = sqlstr & " WHERE (A.STATUS = '" & eBSTATUS.CLOSE & "' AND A.DELIVERY_DATE IS NOT NULL)"
        sqlstr = sqlstr & " GROUP BY A.CUSTOMER_CD "
        ' Business rows carry DISP_NO 0 and provisional rows carry CUSTOMER_CD 0, which lets the
        ' caller tell the two kinds apart. UNION also drops fully identical rows.
        sqlstr = sqlstr & " UNION"
        sqlstr = sqlstr & " SELECT"
        sqlstr = sqlstr & " 0 AS CUSTOMER_CD,"
        sqlstr = sqlstr & " DISP_NO,"
        sqlstr = sqlstr & " CASE WHEN MONTH(MIN(DELIVERY_DATE)) < " & start_month & " THEN YEAR(MIN(DELIVERY_DATE)) - 1 ELSE YEAR(MIN(DELIVERY_DATE)) END AS MIN_ORDER_YEAR,"
        sqlstr = sqlstr & " CASE WHEN MONTH(MAX(DELIVERY_DATE)) < " & start_month & " THEN YEAR(MAX(DELIVERY_DATE)) - 1 ELSE YEAR(MAX(DELIVERY_DATE)) END AS MAX_ORDER_YEAR,"
        sqlstr = sqlstr & " COUNT(*) AS RC_COUNT,"
        sqlstr = sqlstr & " MIN(DELIVERY_DATE) AS MIN_DELIVERY_DATE"
        sqlstr = sqlstr & " FROM"
        ' This part has no delivery-date filter. MIN and MAX ignore NULLs, and a DISP_NO whose
        ' dates are all NULL gets NULL years and a NULL earliest date.
        sqlstr = sqlstr & " TBL_PROVISIONAL_DATA"
        sqlstr = sqlstr & " GROUP BY DISP_NO"
        ' The ORDER BY sorts the whole union by earliest delivery, since both parts name the
        ' column MIN_DELIVERY_DATE.
        sqlstr = sqlstr & " ORDER BY MIN_DELIVERY_DATE"

        Return objSQL.SQLQuerys(sqlstr)
    End Function

    'すべてのリピート率詳細データを取得する
    Public Function selectAllRepetDataDetail(ByVal start_month As Integer) As DataSet
        ' Returns one row per customer per fiscal year for closed, delivered business with orders,
        ' and one row per DISP_NO per fiscal year for provisional data, each with a row count.
        ' These rows pair with the head rows from selectAllRepetDataHead through the same codes
        ' and fiscal-year rule.
        Dim objSQL As New clsSQL
        Dim sqlstr As String

        sqlstr = "  SELECT "
        sqlstr = sqlstr & " CUSTOMER_CD, "
        sqlstr = sqlstr & " 0 AS DISP_NO, "
        sqlstr = sqlstr & " ORDER_YEAR, "
        sqlstr = sqlstr & " COUNT(*) AS RC_COUNT "    '##### V2.2 2008.06.27 change start
        sqlstr = sqlstr & " FROM "
        sqlstr = sqlstr & " ("
        sqlstr = sqlstr & " SELECT "
        sqlstr = sqlstr & " A.CUSTOMER_CD, "
        ' The fiscal year is worked out per row in a derived table so the outer query can group by
        ' the alias ORDER_YEAR. Delivery in 2009-03 with start_month 4 counts toward 2008.
        sqlstr = sqlstr & " CASE WHEN MONTH(A.DELIVERY_DATE) < " & start_month & " THEN YEAR(A.DELIVERY_DATE) - 1 ELSE YEAR(A.DELIVERY_DATE) END AS ORDER_YEAR "
        sqlstr = sqlstr & " FROM "
        sqlstr = sqlstr & " TBL_BUSINESS AS A "
        sqlstr = sqlstr & " INNER JOIN TBL_ORDER AS B ON A.BUSINESS_CD = B.BUSINESS_CD"
        ' This is the same closed-and-delivered filter as the head query, so counts here add up to
        ' the head's RC_COUNT for each customer.
        sqlstr = sqlstr & " WHERE ( A.STATUS = '" & eBSTATUS.CLOSE & "' AND A.DELIVERY_DATE IS NOT NULL)"        '##### V2.2 2008.06.27 change end
        sqlstr = sqlstr & " ) TBL "
        sqlstr = sqlstr & " GROUP BY CUSTOMER_CD, ORDER_YEAR "
        ' UNION drops duplicate rows. With no ORDER BY, the rows arrive in whatever order the
        ' server chooses.
        sqlstr = sqlstr & " UNION"
        sqlstr = sqlstr & " SELECT"
        sqlstr = sqlstr & " 0 AS CUSTOMER_CD,"
        sqlstr = sqlstr & " DISP_NO,"
        sqlstr = sqlstr & " CASE WHEN MONTH(DELIVERY_DATE) < " & start_month & " THEN YEAR(DELIVERY_DATE) - 1 ELSE YEAR(DELIVERY_DATE) END AS ORDER_YEAR,"
        sqlstr = sqlstr & " COUNT(*) AS RC_COUNT"
        sqlstr = sqlstr & " FROM "
        sqlstr = sqlstr & " TBL_PROVISIONAL_DATA"
        ' SQL Server cannot group by a select-list alias at the same level, so the CASE is
        ' repeated here. It must stay identical to the one in the select list, or the query fails.
        sqlstr = sqlstr & " GROUP BY DISP_NO, CASE WHEN MONTH(DELIVERY_DATE) < " & start_month & " THEN YEAR(DELIVERY_DATE) - 1 ELSE YEAR(DELIVERY_DATE) END"

        Return objSQL.SQLQuerys(sqlstr)
    End Function

End Module
