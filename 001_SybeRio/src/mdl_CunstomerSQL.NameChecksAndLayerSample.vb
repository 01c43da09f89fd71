' Builds SQL text for customer-management lookups, runs it through a new clsSQL instance per call
' with SQLQuerys, and works on the first table of the returned DataSet. The name checks look for
' rows whose name matches exactly, doubling single quotes so the name stays inside its string
' literal, and turn the matches into an accept or reject result. The layer sample query joins
' customer rows and provisional rows into one result, applying the same period, count and amount
' filters to both halves. The methods share no state, so they can be called in any order.
Partial Module mdl_CunstomerSQL

    '==========================================
    'checkIntroducerName
    '機能：紹介者名の重複をチェックする
    '引数：introducer_name...紹介者名
    '      introducer_cd...紹介者コード
    '戻値：True...OK、False...NG
    '==========================================
    Public Function checkIntroducerName(ByVal introducer_name As String, ByVal introducer_cd As String) As Boolean

        Dim ds_data As DataSet
        Dim int_count As Integer
        Dim obj_SQL As New clsSQL
        Dim str_SQL As String = "SELECT INTRODUCER_CD, NAME FROM TBL_INTRODUCER WHERE NAME = '" & Replace(introducer_name, "'", "''") & "'"

        ds_data = obj_SQL.SQLQuerys(str_SQL)
        ' int_count is only used in the new-record branch; the update branch walks the rows
        ' instead.
        int_count = ds_data.Tables(0).Rows.Count

        ' An empty introducer_cd marks a new record, so any existing row with the same name
        ' rejects it.
        If introducer_cd = "" Then  '新規の場合
            If int_count > 0 Then
                Return False
            Else
                Return True
            End If
        Else  '更新の場合
            ' On update the name is accepted unless a row with it belongs to another introducer_cd.
            For Each dr As DataRow In ds_data.Tables(0).Rows
                ' Example: editing code 5 when rows with codes 5 and 8 share the name returns
                ' False at the row for 8. If only code 5's own row matches, or nothing matches,
                ' the loop finishes and True is returned.
                If dr("INTRODUCER_CD").ToString() <> introducer_cd Then
                    Return False
                End If
            Next
            Return True
        End If

    End Function

    '==========================================
    'checkBusinessName
    '機能：顧客名をチェックする
    '引数：customer_name...顧客名
    '      phone...電話番号
    '      construction_name...工事名
    '      delivery_date...納品日
    '戻値：チェック結果
    '==========================================
    Public Function checkBusinessName(ByVal customer_name As String, ByRef phone As String, ByVal construction_name As String, ByVal delivery_date As String) As Boolean

        Dim bln_result As Boolean
        Dim ds_data As DataSet
        Dim int_count As Integer
        Dim obj_SQL As New clsSQL
        Dim str_SQL As String = "SELECT CUSTOMER_CD, NAME FROM TBL_CUSTOMER WHERE NAME = '" & Replace(customer_name, "'", "''") & "'"

        ' Only the first table of the result is read, which gives the number of customers with
        ' exactly this name.
        ds_data = obj_SQL.SQLQuerys(str_SQL)
        int_count = ds_data.Tables(0).Rows.Count

        Return bln_result

    End Function

#Region "レイヤーサンプル作成時に使用するSQL文"
    '==========================================
    'SelectLayerSampleCustomer
    '機能：レイヤーサンプルを取得する
    '引数：r_year...年（来店）
    '      r_month...月（来店）
    '      r_type...来店年月の条件種別
    '      f_num_min...最終購入回数の下限値
    '      f_num_max...最終購入回数の上限値
    '      f_type...最終購入回数の条件種別
    '      m_money...最終購入単価の下限値
    '      m_type...最終購入単価の条件種別
    '戻値：取得データ
    '==========================================
    Public Function SelectLayerSampleCustomer(ByVal r_year As Integer, ByVal r_month As Integer, _
                                              ByVal r_type As Integer, _
                                              ByVal f_num_min As Integer, ByVal f_num_max As Integer, ByVal f_type As Integer, _
                                              ByVal m_money As Integer, ByVal m_type As Integer) As DataSet

        Dim obj_SQL As New clsSQL
        Dim str_SQL As String
        Dim dtr_former_year As Date   '前年計算用

        ' The cutoff is now minus r_year years and then minus r_month months. For example, r_year
        ' 1 and r_month 6 give a date 18 months back; the time part is dropped when it is
        ' formatted below.
        dtr_former_year = Now()
        dtr_former_year = dtr_former_year.AddYears(r_year * -1)
        dtr_former_year = dtr_former_year.AddMonths(r_month * -1)

        str_SQL = "SELECT "
        str_SQL &= "cus.CUSTOMER_CD,"
        ' Customer rows carry DISP_NO 0 and provisional rows carry CUSTOMER_CD 0, so both halves
        ' of the UNION share one column list and can be told apart.
        str_SQL &= "0 as DISP_NO,"
        str_SQL &= "cus.NAME,"
        str_SQL &= "cus.NAME_KANA,"
        str_SQL &= "cus.ZIP_CODE,"
        str_SQL &= "cus.ADDRESS1,"
        str_SQL &= "cus.ADDRESS2,"
        str_SQL &= "cus.PHONE,"
        ' A FAX stored as '--' is returned as an empty string.
        str_SQL &= "case WHEN cus.FAX='--' THEN '' ELSE cus.FAX END as FAX,"
        str_SQL &= "cus.CORPORATION_KIND,"
        str_SQL &= "bus_last.LAST_DELIVERY_DATE,"
        str_SQL &= "bus_num.NUM,"
        str_SQL &= "ord_money.LAST_ORDER_MONEY_SUM,"
        str_SQL &= "bus_first.FIRST_DELIVERY_DATE "
        str_SQL &= "FROM TBL_CUSTOMER cus "

        ' Each derived table aggregates TBL_BUSINESS rows with STATUS 3 per customer. Because all
        ' four are inner joins, a customer appears only if it has such a business and, for
        ' ord_money, at least one matching TBL_ORDER row.
        str_SQL &= " INNER JOIN"
        str_SQL &= " (SELECT CUSTOMER_CD, MAX(DELIVERY_DATE) AS LAST_DELIVERY_DATE"
        str_SQL &= " FROM TBL_BUSINESS"
        str_SQL &= " WHERE STATUS = " & 3
        str_SQL &= " GROUP BY CUSTOMER_CD) AS bus_last"
        str_SQL &= " ON cus.CUSTOMER_CD = bus_last.CUSTOMER_CD"

        str_SQL &= " INNER JOIN"
        str_SQL &= " (SELECT CUSTOMER_CD, COUNT(*) AS NUM"
        str_SQL &= " FROM TBL_BUSINESS"
        str_SQL &= " WHERE STATUS = " & 3
        str_SQL &= " GROUP BY CUSTOMER_CD) AS bus_num"
        str_SQL &= " ON cus.CUSTOMER_CD = bus_num.CUSTOMER_CD"

        str_SQL &= " INNER JOIN"
        str_SQL &= " (SELECT bus.CUSTOMER_CD, SUM(ord.LAST_ORDER_MONEY) AS LAST_ORDER_MONEY_SUM"
        str_SQL &= " FROM TBL_BUSINESS bus"
        str_SQL &= " INNER JOIN TBL_ORDER ord"
        str_SQL &= " ON bus.BUSINESS_CD = ord.BUSINESS_CD"
        str_SQL &= " WHERE bus.STATUS = " & 3
        str_SQL &= " GROUP BY bus.CUSTOMER_CD) AS ord_money"
        str_SQL &= " ON cus.CUSTOMER_CD = ord_money.CUSTOMER_CD"

        str_SQL &= " INNER JOIN"
        str_SQL &= " (SELECT CUSTOMER_CD, MIN(DELIVERY_DATE) AS FIRST_DELIVERY_DATE"
        str_SQL &= " FROM TBL_BUSINESS"
        str_SQL &= " WHERE STATUS = " & 3
        str_SQL &= " GROUP BY CUSTOMER_CD) AS bus_first"
        str_SQL &= " ON cus.CUSTOMER_CD = bus_first.CUSTOMER_CD"

        '------来店年月------
        If r_type = 1 Then  'の場合
            ' r_type 1 keeps customers whose latest STATUS 3 delivery is on or after the cutoff,
            ' and r_type 2 keeps those before it. The later filters are appended with AND onto
            ' this WHERE.
            str_SQL &= " WHERE bus_last.LAST_DELIVERY_DATE >= '" & dtr_former_year.ToString("yyyy/MM/dd") & "'"
        ElseIf r_type = 2 Then  'ではない場合
            str_SQL &= " WHERE bus_last.LAST_DELIVERY_DATE < '" & dtr_former_year.ToString("yyyy/MM/dd") & "'"
        End If

        '------最終購入回数------
        If f_type = 1 Then  '以上
            str_SQL &= " AND bus_num.NUM >= " & f_num_min
        ElseIf f_type = 2 Then  'から未満
            ' f_type 2 is a half-open range: with f_num_min 2 and f_num_max 5, counts 2, 3 and 4
            ' pass. f_type 3 adds no condition.
            str_SQL &= " AND bus_num.NUM >= " & f_num_min & " AND bus_num.NUM < " & f_num_max
        ElseIf f_type = 3 Then  '全て
            '特に追加ない
        End If

        '------最終購入単価------
        If m_type = 1 Then  '以上
            ' m_money is in units of 10,000, so m_money 3 compares the summed order money with
            ' 30000. The product is Integer arithmetic, so m_money must not exceed 214748 for it
            ' to fit.
            str_SQL &= " AND ord_money.LAST_ORDER_MONEY_SUM >= " & m_money * 10000
        ElseIf m_type = 2 Then  '以下
            str_SQL &= " AND ord_money.LAST_ORDER_MONEY_SUM < " & m_money * 10000
        End If

        '======================================= ここからは物件用 =======================================
        str_SQL &= " UNION SELECT"
        str_SQL &= " 0 as CUSTOMER_CD,"
        str_SQL &= " pro.DISP_NO,"
        str_SQL &= " pro.NAME,"
        str_SQL &= " pro.NAME_KANA,"
        str_SQL &= " pro.ZIP_CODE,"
        str_SQL &= " pro.ADDRESS1,"
        str_SQL &= " pro.ADDRESS2,"
        str_SQL &= " pro.PHONE,"
        str_SQL &= " '' as FAX,"
        str_SQL &= " '' as CORPORATION_KIND,"
        str_SQL &= " pro_last.LAST_DELIVERY_DATE,"
        str_SQL &= " pro_num.NUM,"
        str_SQL &= " pro_money.LAST_ORDER_MONEY_SUM,"
        str_SQL &= " pro_first.FIRST_DELIVERY_DATE"
        str_SQL &= " FROM TBL_PROVISIONAL_DATA pro "

        ' The provisional half groups TBL_PROVISIONAL_DATA by DISP_NO. It computes the same latest
        ' date, row count, money sum and earliest date for each DISP_NO, with no STATUS condition.
        str_SQL &= " INNER JOIN"
        str_SQL &= " (SELECT DISP_NO, MAX(DELIVERY_DATE) AS LAST_DELIVERY_DATE"
        str_SQL &= " FROM TBL_PROVISIONAL_DATA"
        str_SQL &= " GROUP BY DISP_NO) AS pro_last"
        str_SQL &= " ON pro.DISP_NO = pro_last.DISP_NO"

        str_SQL &= " INNER JOIN"
        str_SQL &= " (SELECT DISP_NO, COUNT(*) AS NUM"
        str_SQL &= " FROM TBL_PROVISIONAL_DATA"
        str_SQL &= " GROUP BY DISP_NO) AS pro_num"
        str_SQL &= " ON pro.DISP_NO = pro_num.DISP_NO"

        str_SQL &= " INNER JOIN"
        str_SQL &= " (SELECT DISP_NO, SUM(LAST_ORDER_MONEY) AS LAST_ORDER_MONEY_SUM"
        str_SQL &= " FROM TBL_PROVISIONAL_DATA"
        str_SQL &= " GROUP BY DISP_NO) AS pro_money"
        str_SQL &= " ON pro.DISP_NO = pro_money.DISP_NO"

        str_SQL &= " INNER JOIN"
        str_SQL &= " (SELECT DISP_NO, MIN(DELIVERY_DATE) AS FIRST_DELIVERY_DATE"
        str_SQL &= " FROM TBL_PROVISIONAL_DATA"
        str_SQL &= " GROUP BY DISP_NO) AS pro_first"
        str_SQL &= " ON pro.DISP_NO = pro_first.DISP_NO"

        ' Limiting pro.ID to the smallest ID per DISP_NO among rows that pass the filters leaves
        ' one output row per DISP_NO. That row supplies the name, address and phone.
        str_SQL &= " WHERE pro.ID IN"
        str_SQL &= " (SELECT"
        str_SQL &= " MIN(pro.ID) AS ID"
        str_SQL &= " FROM TBL_PROVISIONAL_DATA pro"

        ' The subquery repeats the pro_last, pro_num and pro_money joins so the filters below can
        ' refer to them. The earliest date is not filtered, so it is not joined here.
        str_SQL &= " INNER JOIN"
        str_SQL &= " (SELECT DISP_NO, MAX(DELIVERY_DATE) AS LAST_DELIVERY_DATE"
        str_SQL &= " FROM TBL_PROVISIONAL_DATA"
        str_SQL &= " GROUP BY DISP_NO) AS pro_last"
        str_SQL &= " ON pro.DISP_NO = pro_last.DISP_NO"

        str_SQL &= " INNER JOIN"
        str_SQL &= " (SELECT DISP_NO, COUNT(*) AS NUM"
        str_SQL &= " FROM TBL_PROVISIONAL_DATA"
        str_SQL &= " GROUP BY DISP_NO) AS pro_num"
        str_SQL &= " ON pro.DISP_NO = pro_num.DISP_NO"

        str_SQL &= " INNER JOIN"
        str_SQL &= " (SELECT DISP_NO, SUM(LAST_ORDER_MONEY) AS LAST_ORDER_MONEY_SUM"
        str_SQL &= " FROM TBL_PROVISIONAL_DATA"
        str_SQL &= " GROUP BY DISP_NO) AS pro_money"
        str_SQL &= " ON pro.DISP_NO = pro_money.DISP_NO"

        '------来店年月------
        If r_type = 1 Then  'の場合
            ' These are the same period, count and amount filters as the customer half, applied to
            ' the per-DISP_NO aggregates inside the subquery.
            str_SQL &= " WHERE pro_last.LAST_DELIVERY_DATE >= '" & dtr_former_year.ToString("yyyy/MM/dd") & "'"
        ElseIf r_type = 2 Then  'ではない場合
            str_SQL &= " WHERE pro_last.LAST_DELIVERY_DATE < '" & dtr_former_year.ToString("yyyy/MM/dd") & "'"
        End If

        '------最終購入回数------
        If f_type = 1 Then  '以上
            str_SQL &= " AND pro_num.NUM >= " & f_num_min
        ElseIf f_type = 2 Then  'から未満
            str_SQL &= " AND pro_num.NUM >= " & f_num_min & " AND pro_num.NUM < " & f_num_max
        ElseIf f_type = 3 Then  '全て
            '特に追加ない
        End If

        '------最終購入単価------
        If m_type = 1 Then  '以上
            str_SQL &= " AND pro_money.LAST_ORDER_MONEY_SUM >= " & m_money * 10000
        ElseIf m_type = 2 Then  '以下
            str_SQL &= " AND pro_money.LAST_ORDER_MONEY_SUM < " & m_money * 10000
        End If
        ' Grouping by DISP_NO makes MIN(pro.ID) yield one ID per DISP_NO for the IN list.
        str_SQL &= " GROUP BY pro.DISP_NO)"

        ' This ORDER BY sorts the whole UNION result. Provisional rows, all with CUSTOMER_CD 0,
        ' are ordered among themselves by DISP_NO, and customer rows by CUSTOMER_CD.
        str_SQL &= " ORDER BY CUSTOMER_CD, DISP_NO"

        ' Both halves run as one statement in a single SQLQuerys call, so they come back as one
        ' result set.
        Return obj_SQL.SQLQuerys(str_SQL)

    End Function
#End Region

End Module
