Imports System.Data.OleDb

Partial Module mdl_CunstomerSQL
#Region "帳票"

    ''' <summary>
    ''' ボリュームゾーン集計表Excel出力用SQL
    ''' </summary>
    ''' <returns>取得データ</returns>
    ''' <remarks></remarks>
    Public Function SelectLayerSampleCustomerXls() As DataSet
        ' The only use of this object is the SQLQuerys call at the end, whose DataSet is handed
        ' back to the caller as the function result.
        Dim sql As New clsSQL
        ' The statement is built by appending fragments, and each fragment starts with a space so
        ' that tokens from consecutive fragments never run together. Dropping a leading space
        ' would merge words in the final SQL.
        Dim SQL_str As String
        ' Holds the settings returned by getLayerSampleCondition. The code reads R_YEAR, R_MONTH,
        ' F_1, F_2, F_3, F_54 and M from its first row.
        Dim temp_table As DataSet
        '------get system standard parameter------
        temp_table = mdl_businessSQL.getLayerSampleCondition()
        ' Only the first settings row is read. An empty settings table throws here, before any SQL
        ' is built.
        With temp_table.Tables(0).Rows(0)
            Dim key_date As Date
            ' Supplies the ten segment labels written into CUSTOMER_NAME. Rows 0 to 9 are read by
            ' position, so the table needs at least ten rows in the intended order. With fewer
            ' rows, building the string throws.
            Dim other_normal_name_table As DataSet
            ' The cutoff is now, less R_YEAR years and then R_MONTH months. For example, R_YEAR =
            ' 1 and R_MONTH = 6 put it eighteen months back. Only the date part is used in the
            ' SQL.
            key_date = Now()
            ' The settings values arrive as Object and are negated by multiplying by -1, which
            ' relies on late binding with Option Strict Off.
            key_date = key_date.AddYears(.Item("R_YEAR") * (-1))
            ' Months are taken off after the years. AddMonths clamps to the end of a shorter
            ' month, so from the 31st of a month a step into a 30-day month lands on the 30th.
            key_date = key_date.AddMonths(.Item("R_MONTH") * (-1))
            ' The label table is read once here and reused by both halves of the UNION. Each
            ' segment position therefore gets the same label for customers and for provisional
            ' records.
            other_normal_name_table = mdl_businessSQL.getLayerSampleCustomerName()
            ' This is the customer half of the UNION: one row per customer, with its aggregates
            ' and scores.
            SQL_str = "SELECT"
            ' Customer rows keep their real code, while the provisional half writes 0 in this
            ' column. The final ORDER BY sorts on this column first.
            SQL_str = SQL_str & " cus.CUSTOMER_CD,"                                                                                     'お客様CD
            ' Customer rows carry DISP_NO 0, so both halves of the UNION have the same columns in
            ' the same order. Any column added to one half must be added to the other at the same
            ' position.
            SQL_str = SQL_str & " 0 as DISP_NO,"
            ' Name, kana, zip, address and phone pass through as stored. The provisional half
            ' fills the same positions from TBL_PROVISIONAL_DATA.
            SQL_str = SQL_str & " cus.NAME,"                                                                                            'お客様名前
            SQL_str = SQL_str & " cus.NAME_KANA,"                                                                                       'お客様名前カナ
            SQL_str = SQL_str & " cus.ZIP_CODE,"                                                                                        'お客様郵便番号
            SQL_str = SQL_str & " cus.ADDRESS1,"                                                                                        'お客様住所1
            SQL_str = SQL_str & " cus.ADDRESS2,"                                                                                        'お客様住所2
            SQL_str = SQL_str & " cus.PHONE,"                                                                                           'お客様電話番号
            ' A FAX stored as '--' is exported as an empty string.
            SQL_str = SQL_str & " case WHEN cus.FAX='--' THEN '' ELSE cus.FAX END as FAX,"                                              'お客様FAX
            ' The provisional half places an empty string at this position, so this column must be
            ' type-compatible with a string literal for the UNION to run.
            SQL_str = SQL_str & " cus.CORPORATION_KIND,"                                                                                'お客様法人区分
            ' This is the latest STATUS 3 delivery date. It decides R and whether CUSTOMER_NAME
            ' takes a recent or an older label.
            SQL_str = SQL_str & " bus_last.LAST_DELIVERY_DATE,"                                                                         '最新納品日
            ' This is the number of STATUS 3 business rows for the customer. F and the tier part
            ' of CUSTOMER_NAME are graded on it.
            SQL_str = SQL_str & " bus_num.NUM,"                                                                                         '案件数
            ' This sums every order attached to the customer's STATUS 3 business, so a business
            ' with two orders adds both amounts. M and the low-money segments depend on it.
            SQL_str = SQL_str & " ord_money.LAST_ORDER_MONEY_SUM,"                                                                      '受注金額の合計
            ' The earliest STATUS 3 delivery date is exported only, and no score reads it. The R,
            ' F, M and CUSTOMER_NAME expressions that follow use the same thresholds and labels as
            ' the provisional half below.
            SQL_str = SQL_str & " bus_first.FIRST_DELIVERY_DATE,"                                                                       '初回納品日

            ' The cutoff is embedded as a 'yyyy/MM/dd' literal, which the database has to read as
            ' a date. A NULL latest delivery date fails the test and scores '2'.
            SQL_str = SQL_str & " case WHEN bus_last.LAST_DELIVERY_DATE >= '" & key_date.ToString("yyyy/MM/dd") & "' THEN '3' ELSE '2' END as R,"        'R
            '--F
            SQL_str = SQL_str & " case WHEN bus_num.NUM >= " & .Item("F_54") & " THEN 4" & _
                                    " WHEN bus_num.NUM >= " & .Item("F_3") & " AND bus_num.NUM < " & .Item("F_54") & " THEN 3" & _
                                    " WHEN bus_num.NUM >= " & .Item("F_2") & " AND bus_num.NUM < " & .Item("F_3") & " THEN 2" & _
                                    " WHEN bus_num.NUM >= " & .Item("F_1") & " AND bus_num.NUM < " & .Item("F_2") & " THEN 1 END as F,"
            '--M
            SQL_str = SQL_str & " case WHEN ord_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '2' ELSE '1' END as M,"
            '--L
            SQL_str = SQL_str & " case WHEN bus_last.LAST_DELIVERY_DATE >= '" & key_date.ToString("yyyy/MM/dd") & "' AND bus_num.NUM >= " & .Item("F_54") & " AND ord_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(0).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN bus_last.LAST_DELIVERY_DATE >= '" & key_date.ToString("yyyy/MM/dd") & "' AND bus_num.NUM >= " & .Item("F_3") & " AND bus_num.NUM < " & .Item("F_54") & " AND ord_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(1).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN bus_last.LAST_DELIVERY_DATE >= '" & key_date.ToString("yyyy/MM/dd") & "' AND bus_num.NUM >= " & .Item("F_2") & " AND bus_num.NUM < " & .Item("F_3") & " AND ord_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(2).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN bus_last.LAST_DELIVERY_DATE >= '" & key_date.ToString("yyyy/MM/dd") & "' AND bus_num.NUM >= " & .Item("F_1") & " AND bus_num.NUM < " & .Item("F_2") & " AND ord_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(3).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN bus_last.LAST_DELIVERY_DATE >= '" & key_date.ToString("yyyy/MM/dd") & "' AND ord_money.LAST_ORDER_MONEY_SUM < " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(4).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN bus_last.LAST_DELIVERY_DATE < '" & key_date.ToString("yyyy/MM/dd") & "' AND bus_num.NUM >= " & .Item("F_54") & " AND ord_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(5).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN bus_last.LAST_DELIVERY_DATE < '" & key_date.ToString("yyyy/MM/dd") & "' AND bus_num.NUM >= " & .Item("F_3") & " AND bus_num.NUM < " & .Item("F_54") & " AND ord_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(6).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN bus_last.LAST_DELIVERY_DATE < '" & key_date.ToString("yyyy/MM/dd") & "' AND bus_num.NUM >= " & .Item("F_2") & " AND bus_num.NUM < " & .Item("F_3") & " AND ord_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(7).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN bus_last.LAST_DELIVERY_DATE < '" & key_date.ToString("yyyy/MM/dd") & "' AND bus_num.NUM >= " & .Item("F_1") & " AND bus_num.NUM < " & .Item("F_2") & " AND ord_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(8).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN bus_last.LAST_DELIVERY_DATE < '" & key_date.ToString("yyyy/MM/dd") & "' AND ord_money.LAST_ORDER_MONEY_SUM < " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(9).Item("customer_name").ToString().Replace("'", "''") & "'" & " END as CUSTOMER_NAME"

            ' The scoring expressions above refer to the aliases bus_last, bus_num and ord_money,
            ' so those names in the joins below must stay as they are.
            SQL_str = SQL_str & " FROM TBL_CUSTOMER cus"

            ' Every join is INNER. A customer appears only with at least one STATUS 3 business
            ' that also has an order on that business.
            SQL_str = SQL_str & " INNER JOIN"
            ' Each subquery groups by CUSTOMER_CD and yields at most one row per customer, so the
            ' four joins never multiply the customer rows.
            SQL_str = SQL_str & " (SELECT CUSTOMER_CD, MAX(DELIVERY_DATE) AS LAST_DELIVERY_DATE"
            SQL_str = SQL_str & " FROM TBL_BUSINESS"
            ' The same STATUS value must be kept in all four subqueries, or R, F and M would be
            ' scored on different sets of business.
            SQL_str = SQL_str & " WHERE STATUS = " & 3
            SQL_str = SQL_str & " GROUP BY CUSTOMER_CD) AS bus_last"
            SQL_str = SQL_str & " ON cus.CUSTOMER_CD = bus_last.CUSTOMER_CD"

            SQL_str = SQL_str & " INNER JOIN"
            ' COUNT(*) here counts business rows, not orders. NUM and LAST_ORDER_MONEY_SUM
            ' therefore measure different things.
            SQL_str = SQL_str & " (SELECT CUSTOMER_CD, COUNT(*) AS NUM"
            SQL_str = SQL_str & " FROM TBL_BUSINESS"
            SQL_str = SQL_str & " WHERE STATUS = " & 3
            SQL_str = SQL_str & " GROUP BY CUSTOMER_CD) AS bus_num"
            SQL_str = SQL_str & " ON cus.CUSTOMER_CD = bus_num.CUSTOMER_CD"

            SQL_str = SQL_str & " INNER JOIN"
            ' Orders reach a customer through their business: they are joined on BUSINESS_CD and
            ' then grouped by the business's CUSTOMER_CD.
            SQL_str = SQL_str & " (SELECT bus.CUSTOMER_CD, SUM(ord.LAST_ORDER_MONEY) AS LAST_ORDER_MONEY_SUM"
            SQL_str = SQL_str & " FROM TBL_BUSINESS bus"
            ' A STATUS 3 business with no order adds nothing to this sum, but it still counts in
            ' NUM.
            SQL_str = SQL_str & " INNER JOIN TBL_ORDER ord"
            SQL_str = SQL_str & " ON bus.BUSINESS_CD = ord.BUSINESS_CD"
            SQL_str = SQL_str & " WHERE bus.STATUS = " & 3
            SQL_str = SQL_str & " GROUP BY bus.CUSTOMER_CD) AS ord_money"
            SQL_str = SQL_str & " ON cus.CUSTOMER_CD = ord_money.CUSTOMER_CD"

            SQL_str = SQL_str & " INNER JOIN"
            ' This mirrors bus_last with MIN instead of MAX. It feeds only the FIRST_DELIVERY_DATE
            ' column.
            SQL_str = SQL_str & " (SELECT CUSTOMER_CD, MIN(DELIVERY_DATE) AS FIRST_DELIVERY_DATE"
            SQL_str = SQL_str & " FROM TBL_BUSINESS"
            SQL_str = SQL_str & " WHERE STATUS = " & 3
            SQL_str = SQL_str & " GROUP BY CUSTOMER_CD) AS bus_first"
            SQL_str = SQL_str & " ON cus.CUSTOMER_CD = bus_first.CUSTOMER_CD"

            'その他・仮データ
            SQL_str = SQL_str & " UNION SELECT"
            ' CUSTOMER_CD 0 marks provisional records in the combined result.
            SQL_str = SQL_str & " 0 as CUSTOMER_CD,"
            ' Provisional rows keep their own DISP_NO, while customer rows carry 0. Together with
            ' CUSTOMER_CD 0, this keeps the two kinds apart in the combined result.
            SQL_str = SQL_str & " pro.DISP_NO,"
            SQL_str = SQL_str & " pro.NAME,"
            SQL_str = SQL_str & " pro.NAME_KANA,"
            SQL_str = SQL_str & " pro.ZIP_CODE,"
            SQL_str = SQL_str & " pro.ADDRESS1,"
            SQL_str = SQL_str & " pro.ADDRESS2,"
            SQL_str = SQL_str & " pro.PHONE,"
            ' FAX and CORPORATION_KIND have no provisional source and are filled with empty
            ' strings to match the customer half.
            SQL_str = SQL_str & " '' as FAX,"
            SQL_str = SQL_str & " '' as CORPORATION_KIND,"
            ' These aggregates come from the pro_ joins below, which group by DISP_NO instead of
            ' by customer code.
            SQL_str = SQL_str & " pro_last.LAST_DELIVERY_DATE,"
            SQL_str = SQL_str & " pro_num.NUM,"
            SQL_str = SQL_str & " pro_money.LAST_ORDER_MONEY_SUM,"
            SQL_str = SQL_str & " pro_first.FIRST_DELIVERY_DATE,"
            ' This uses the same cutoff literal as the customer half. In a .NET custom format, '/'
            ' is the current culture's date separator, so the literal's separators follow the
            ' culture the program runs under.
            SQL_str = SQL_str & " case WHEN pro_last.LAST_DELIVERY_DATE >= '" & key_date.ToString("yyyy/MM/dd") & "' THEN '3' ELSE '2' END as R,"
            ' The ranges only line up when F_1 <= F_2 <= F_3 <= F_54. With F_1=1, F_2=2, F_3=4 and
            ' F_54=6, a NUM of 5 fails NUM >= 6, passes NUM >= 4 AND NUM < 6, and scores 3. A NUM
            ' below F_1 matches no branch, so F is NULL.
            SQL_str = SQL_str & " case WHEN pro_num.NUM >= " & .Item("F_54") & " THEN 4" & _
                                    " WHEN pro_num.NUM >= " & .Item("F_3") & " AND pro_num.NUM < " & .Item("F_54") & " THEN 3" & _
                                    " WHEN pro_num.NUM >= " & .Item("F_2") & " AND pro_num.NUM < " & .Item("F_3") & " THEN 2" & _
                                    " WHEN pro_num.NUM >= " & .Item("F_1") & " AND pro_num.NUM < " & .Item("F_2") & " THEN 1 END as F,"
            ' M is 2 when the money sum reaches the M setting times 10000. With M = 50 the
            ' threshold is 500000, so a sum of 480000 scores 1 and a sum of 500000 scores 2.
            SQL_str = SQL_str & " case WHEN pro_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '2' ELSE '1' END as M,"

            ' CUSTOMER_NAME picks one of ten labels. Rows 0 to 3 cover recent records with money
            ' at or above the threshold, by F tier from F_54 down to F_1. Row 4 is a recent record
            ' with money below the threshold. Rows 5 to 9 repeat this pattern for older records. A
            ' record with enough money but NUM below F_1, or with a NULL date, matches nothing and
            ' gets NULL. The customer half uses the identical ladder.
            SQL_str = SQL_str & " case WHEN pro_last.LAST_DELIVERY_DATE >= '" & key_date.ToString("yyyy/MM/dd") & "' AND pro_num.NUM >= " & .Item("F_54") & " AND pro_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(0).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN pro_last.LAST_DELIVERY_DATE >= '" & key_date.ToString("yyyy/MM/dd") & "' AND pro_num.NUM >= " & .Item("F_3") & " AND pro_num.NUM < " & .Item("F_54") & " AND pro_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(1).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN pro_last.LAST_DELIVERY_DATE >= '" & key_date.ToString("yyyy/MM/dd") & "' AND pro_num.NUM >= " & .Item("F_2") & " AND pro_num.NUM < " & .Item("F_3") & " AND pro_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(2).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN pro_last.LAST_DELIVERY_DATE >= '" & key_date.ToString("yyyy/MM/dd") & "' AND pro_num.NUM >= " & .Item("F_1") & " AND pro_num.NUM < " & .Item("F_2") & " AND pro_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(3).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN pro_last.LAST_DELIVERY_DATE >= '" & key_date.ToString("yyyy/MM/dd") & "' AND pro_money.LAST_ORDER_MONEY_SUM < " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(4).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN pro_last.LAST_DELIVERY_DATE < '" & key_date.ToString("yyyy/MM/dd") & "' AND pro_num.NUM >= " & .Item("F_54") & " AND pro_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(5).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN pro_last.LAST_DELIVERY_DATE < '" & key_date.ToString("yyyy/MM/dd") & "' AND pro_num.NUM >= " & .Item("F_3") & " AND pro_num.NUM < " & .Item("F_54") & " AND pro_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(6).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN pro_last.LAST_DELIVERY_DATE < '" & key_date.ToString("yyyy/MM/dd") & "' AND pro_num.NUM >= " & .Item("F_2") & " AND pro_num.NUM < " & .Item("F_3") & " AND pro_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(7).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN pro_last.LAST_DELIVERY_DATE < '" & key_date.ToString("yyyy/MM/dd") & "' AND pro_num.NUM >= " & .Item("F_1") & " AND pro_num.NUM < " & .Item("F_2") & " AND pro_money.LAST_ORDER_MONEY_SUM >= " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(8).Item("customer_name").ToString().Replace("'", "''") & "'" & _
                                " WHEN pro_last.LAST_DELIVERY_DATE < '" & key_date.ToString("yyyy/MM/dd") & "' AND pro_money.LAST_ORDER_MONEY_SUM < " & .Item("M") * 10000 & " THEN '" & other_normal_name_table.Tables(0).Rows(9).Item("customer_name").ToString().Replace("'", "''") & "'" & " END as CUSTOMER_NAME"


            ' Provisional rows are grouped by DISP_NO, with no status filter. All rows sharing a
            ' DISP_NO count as one record's orders.
            SQL_str = SQL_str & " FROM TBL_PROVISIONAL_DATA pro "

            ' Each pro_ subquery groups by DISP_NO, so it gives one row per DISP_NO and joins to
            ' every TBL_PROVISIONAL_DATA row of that group.
            SQL_str = SQL_str & " INNER JOIN"
            SQL_str = SQL_str & " (SELECT DISP_NO, MAX(DELIVERY_DATE) AS LAST_DELIVERY_DATE"
            SQL_str = SQL_str & " FROM TBL_PROVISIONAL_DATA"
            SQL_str = SQL_str & " GROUP BY DISP_NO) AS pro_last"
            SQL_str = SQL_str & " ON pro.DISP_NO = pro_last.DISP_NO"

            SQL_str = SQL_str & " INNER JOIN"
            ' Here COUNT(*) counts provisional rows per DISP_NO. NUM for a provisional record is
            ' its number of rows, whereas the customer side counts business rows.
            SQL_str = SQL_str & " (SELECT DISP_NO, COUNT(*) AS NUM"
            SQL_str = SQL_str & " FROM TBL_PROVISIONAL_DATA"
            SQL_str = SQL_str & " GROUP BY DISP_NO) AS pro_num"
            SQL_str = SQL_str & " ON pro.DISP_NO = pro_num.DISP_NO"

            SQL_str = SQL_str & " INNER JOIN"
            ' The amounts of all rows in a DISP_NO group are summed; SUM skips NULL amounts.
            SQL_str = SQL_str & " (SELECT DISP_NO, SUM(LAST_ORDER_MONEY) AS LAST_ORDER_MONEY_SUM"
            SQL_str = SQL_str & " FROM TBL_PROVISIONAL_DATA"
            SQL_str = SQL_str & " GROUP BY DISP_NO) AS pro_money"
            SQL_str = SQL_str & " ON pro.DISP_NO = pro_money.DISP_NO"

            SQL_str = SQL_str & " INNER JOIN"
            SQL_str = SQL_str & " (SELECT DISP_NO, MIN(DELIVERY_DATE) AS FIRST_DELIVERY_DATE"
            SQL_str = SQL_str & " FROM TBL_PROVISIONAL_DATA"
            SQL_str = SQL_str & " GROUP BY DISP_NO) AS pro_first"
            SQL_str = SQL_str & " ON pro.DISP_NO = pro_first.DISP_NO"

            ' This keeps one row per DISP_NO, the lowest ID, for name and address. Without it,
            ' every row in a group would repeat the same group totals.
            SQL_str = SQL_str & " WHERE pro.ID IN"
            ' For example, if rows with IDs 7, 9 and 12 share one DISP_NO, only ID 7 survives. It
            ' carries that group's totals, such as NUM 3.
            SQL_str = SQL_str & " (SELECT"
            SQL_str = SQL_str & " MIN(pro.ID) AS ID"
            SQL_str = SQL_str & " FROM TBL_PROVISIONAL_DATA pro"
            SQL_str = SQL_str & " GROUP BY pro.DISP_NO)"

            ' This ordering applies to the whole combined result, not just the provisional half.
            SQL_str = SQL_str & " ORDER BY CUSTOMER_CD, DISP_NO"

        End With
        ' UNION without ALL removes fully identical rows across both halves before the sort. The
        ' resulting DataSet from SQLQuerys is returned unchanged.
        Return sql.SQLQuerys(SQL_str)

    End Function

#End Region


End Module
