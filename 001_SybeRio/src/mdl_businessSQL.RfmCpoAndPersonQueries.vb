' Builds SQL Server query text for several reports and runs it through clsSQL.SQLQuerys, returning
' the resulting DataSet, or a single Long for the order total. The reports are RFM customer
' ranking, CPO yearly figures, the analysis-condition lookups, and per-person and
' per-inquiry-route sales. No function depends on another or shares state: each one creates its
' own clsSQL, concatenates one statement and executes it once. The period filters join year and
' month strings into a YYYYMM key, doubling single quotes, and compare it as text against the
' first six characters of dates formatted with CONVERT style 112.
Partial Module mdl_businessSQL

	''' <summary>
	''' 「RFM分析データ選択」SQL
	''' </summary>
	''' <returns>選択データセット</returns>
	''' <remarks>主にRFMレポートを出力する時利用</remarks>
	Public Function selectRFMData() As DataSet


		' Two halves are joined by UNION, and each is cross-joined with one row of thresholds
		' pivoted out of TBL_ANALYSIS_CONDITION. The first half covers customers aggregated from
		' STATUS 3 business rows. The second covers provisional rows from TBL_PROVISIONAL_DATA
		' grouped by DISP_NO.
		Dim lSQLClass As New clsSQL
		Dim lSQLString As String
		Dim lDefaultData As DataSet

		' The outer SELECT * wrapper exists so that the WHERE clause below can refer to the
		' RANK_R, RANK_F and RANK_M aliases.
		lSQLString = "  SELECT * FROM "

		lSQLString &= " (SELECT "

		' 順位属性１
		lSQLString &= " A.ATTRIBUTE, "
		' 順位属性２
		lSQLString &= " A.ATTRIBUTE1, "
		' 順位属性３
		lSQLString &= " A.ATTRIBUTE2, "
		' プロジェクト順位
		lSQLString &= " A.RANK, "

		' R順位
		lSQLString &= " CASE "
		' ORDER_DATE_DIFF counts months since the last delivery, so smaller is better, R5 is the
		' tightest bound, and the first matching WHEN wins. With R1..R5 = 12,9,6,3,1, a diff of 4
		' fails ≤1 and ≤3 but meets ≤6, giving 3, while a diff of 13 gives 0. A disabled R level
		' arrives as 0.
		lSQLString &= " WHEN A.ORDER_DATE_DIFF <= B.R5 THEN 5 "
		lSQLString &= " WHEN A.ORDER_DATE_DIFF <= B.R4 AND A.ORDER_DATE_DIFF > B.R5 THEN 4 "
		lSQLString &= " WHEN A.ORDER_DATE_DIFF <= B.R3 AND A.ORDER_DATE_DIFF > B.R4 THEN 3 "
		lSQLString &= " WHEN A.ORDER_DATE_DIFF <= B.R2 AND A.ORDER_DATE_DIFF > B.R3 THEN 2 "
		lSQLString &= " WHEN A.ORDER_DATE_DIFF <= B.R1 AND A.ORDER_DATE_DIFF > B.R2 THEN 1 "
		lSQLString &= " ELSE 0 END AS RANK_R ,"
		' F順位
		lSQLString &= " CASE "
		' Larger counts are better, so the highest bound F5 is tested first. With F1..F5 =
		' 1,2,4,8,12, a count of 5 fails ≥12 and ≥8 but meets ≥4, giving 3. A disabled level
		' carries the 99999999999999 filler, so no count reaches it.
		lSQLString &= " WHEN A.RC_COUNT >= B.F5 THEN 5 "
		lSQLString &= " WHEN A.RC_COUNT < B.F5 AND A.RC_COUNT >= B.F4 THEN 4 "
		lSQLString &= " WHEN A.RC_COUNT < B.F4 AND A.RC_COUNT >= B.F3 THEN 3 "
		lSQLString &= " WHEN A.RC_COUNT < B.F3 AND A.RC_COUNT >= B.F2 THEN 2 "
		lSQLString &= " WHEN A.RC_COUNT < B.F2 AND A.RC_COUNT >= B.F1 THEN 1 "
		lSQLString &= " ELSE 0 END AS RANK_F, "
		' M順位
		lSQLString &= " CASE "
		' Scores the summed order money the same way as F. With M1..M5 =
		' 100000,300000,500000,1000000,2000000, a total of 600000 meets ≥500000 but not ≥1000000,
		' giving 3.
		lSQLString &= " WHEN A.ORDER_MONEY >= B.M5 THEN 5 "
		lSQLString &= " WHEN A.ORDER_MONEY < B.M5 AND A.ORDER_MONEY >= B.M4 THEN 4 "
		lSQLString &= " WHEN A.ORDER_MONEY < B.M4 AND A.ORDER_MONEY >= B.M3 THEN 3 "
		lSQLString &= " WHEN A.ORDER_MONEY < B.M3 AND A.ORDER_MONEY >= B.M2 THEN 2 "
		lSQLString &= " WHEN A.ORDER_MONEY < B.M2 AND A.ORDER_MONEY >= B.M1 THEN 1 "
		lSQLString &= " ELSE 0 END AS RANK_M, "

		' The provisional half puts placeholders at these positions, because UNION pairs columns
		' by position, so both halves must keep the same column count and order.
		lSQLString &= " A.CUSTOMER_CD, "
		lSQLString &= " A.RECOGNITION_NUMBER, "
		lSQLString &= " A.NAME, "

		lSQLString &= " A.ORDER_DATE, "

		lSQLString &= " A.RC_COUNT, "
		lSQLString &= " A.ORDER_MONEY "
		lSQLString &= " FROM "

		' Aggregates per customer first, then attaches customer attributes. The INNER JOIN with
		' TBL_CUSTOMER drops any customer code that has no customer row.
		lSQLString &= " (SELECT "
		lSQLString &= " B.ATTRIBUTE, "
		lSQLString &= " B.ATTRIBUTE1, "
		lSQLString &= " B.ATTRIBUTE2, "
		lSQLString &= " B.RANK, "
		lSQLString &= " B.RECOGNITION_NUMBER, "
		lSQLString &= " B.NAME, "
		lSQLString &= " A.* "
		lSQLString &= " FROM "
		lSQLString &= " (SELECT "
		lSQLString &= " A.CUSTOMER_CD, "
		' 受領明細
		lSQLString &= " MAX(A.DELIVERY_DATE) AS ORDER_DATE, "
		' The join runs per order row, so RC_COUNT counts joined business-order rows, not distinct
		' businesses. NULL order amounts add 0.
		lSQLString &= " SUM(ISNULL(B.LAST_ORDER_MONEY,0)) AS ORDER_MONEY, "
		lSQLString &= " COUNT(*) AS RC_COUNT, "
		' Whole-month difference plus one when the last delivery's day of month is earlier than
		' today's, which rounds a part month up. Delivered on day 10 three months back, today day
		' 20: 3 + 1 = 4. Delivered on day 25 instead: 3.
		lSQLString &= " DATEDIFF(M,MAX(A.DELIVERY_DATE),GETDATE()) + CASE WHEN DAY(MAX(A.DELIVERY_DATE)) < DAY(GETDATE()) THEN 1 ELSE 0 END AS ORDER_DATE_DIFF "
		lSQLString &= " FROM "
		lSQLString &= " TBL_BUSINESS AS A "
		lSQLString &= " INNER JOIN TBL_ORDER AS B ON A.BUSINESS_CD = B.BUSINESS_CD "
		' Only business rows with STATUS 3 are aggregated; the number is concatenated into a
		' quoted literal.
		lSQLString &= " WHERE ( A.STATUS = '" & 3 & "') "
		lSQLString &= " GROUP BY A.CUSTOMER_CD) A "
		lSQLString &= " INNER JOIN TBL_CUSTOMER B ON A.CUSTOMER_CD = B.CUSTOMER_CD) A "
		' An aggregate with no GROUP BY always yields exactly one row, so every customer row gets
		' the same thresholds. If the condition table is empty, that row holds NULLs, every CASE
		' falls to 0, and the WHERE clause drops all rows.
		lSQLString &= " CROSS JOIN "
		lSQLString &= " (SELECT "
		' R群
		lSQLString &= " MAX(R1) AS R1, "
		lSQLString &= " MAX(R2) AS R2, "
		lSQLString &= " MAX(R3) AS R3, "
		lSQLString &= " MAX(R4) AS R4, "
		lSQLString &= " MAX(R5) AS R5, "
		' F群
		lSQLString &= " MIN(F1) AS F1, "
		lSQLString &= " MIN(F2) AS F2, "
		lSQLString &= " MIN(F3) AS F3, "
		lSQLString &= " MIN(F4) AS F4, "
		lSQLString &= " MIN(F5) AS F5, "
		' M群
		lSQLString &= " MIN(M1) AS M1, "
		lSQLString &= " MIN(M2) AS M2, "
		lSQLString &= " MIN(M3) AS M3, "
		lSQLString &= " MIN(M4) AS M4,"
		lSQLString &= " MIN(M5) AS M5 "
		lSQLString &= " FROM "
		lSQLString &= " ( "
		lSQLString &= " SELECT "
		' R群
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'R' AND CONDITION_ID = 1 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 0 END AS R1, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'R' AND CONDITION_ID = 2 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 0 END AS R2, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'R' AND CONDITION_ID = 3 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 0 END AS R3, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'R' AND CONDITION_ID = 4 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 0 END AS R4, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'R' AND CONDITION_ID = 5 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 0 END AS R5, "
		' F群
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'F' AND CONDITION_ID = 1 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 99999999999999 END AS F1, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'F' AND CONDITION_ID = 2 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 99999999999999 END AS F2, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'F' AND CONDITION_ID = 3 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 99999999999999 END AS F3, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'F' AND CONDITION_ID = 4 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 99999999999999 END AS F4, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'F' AND CONDITION_ID = 5 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 99999999999999 END AS F5, "
		' M群
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'M' AND CONDITION_ID = 1 AND ISENABLE = 1 THEN CAST(CONDITION_VALUE AS BIGINT) ELSE 99999999999999 END AS M1, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'M' AND CONDITION_ID = 2 AND ISENABLE = 1 THEN CAST(CONDITION_VALUE AS BIGINT) ELSE 99999999999999 END AS M2, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'M' AND CONDITION_ID = 3 AND ISENABLE = 1 THEN CAST(CONDITION_VALUE AS BIGINT) ELSE 99999999999999 END AS M3, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'M' AND CONDITION_ID = 4 AND ISENABLE = 1 THEN CAST(CONDITION_VALUE AS BIGINT) ELSE 99999999999999 END AS M4, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'M' AND CONDITION_ID = 5 AND ISENABLE = 1 THEN CAST(CONDITION_VALUE AS BIGINT) ELSE 99999999999999 END AS M5 "
		lSQLString &= " FROM "
		lSQLString &= " TBL_ANALYSIS_CONDITION) TBL) B) TBL "
		' Keeps a row only when at least two of the three ranks are nonzero: R=3, F=0, M=2 passes;
		' R=0, F=4, M=0 is dropped.
		lSQLString &= " WHERE ((RANK_R > 0 AND RANK_F > 0 ) OR (RANK_R > 0 AND RANK_M > 0 ) OR (RANK_F > 0 AND RANK_M > 0))"

		' UNION, not UNION ALL, also removes identical rows within and across the two halves.
		lSQLString &= " UNION"

		' 仮データ
		lSQLString &= " SELECT * FROM "

		' Provisional rows get empty strings for the attribute and rank columns, and 0 for
		' CUSTOMER_CD, below.
		lSQLString &= " (SELECT "
		lSQLString &= " '' AS ATTRIBUTE,"
		lSQLString &= " '' AS ATTRIBUTE1,"
		lSQLString &= " '' AS ATTRIBUTE2,"
		lSQLString &= " '' AS RANK,"


		' R順位
		lSQLString &= " CASE "
		lSQLString &= " WHEN A.ORDER_DATE_DIFF <= B.R5 THEN 5 "
		lSQLString &= " WHEN A.ORDER_DATE_DIFF <= B.R4 AND A.ORDER_DATE_DIFF > B.R5 THEN 4 "
		lSQLString &= " WHEN A.ORDER_DATE_DIFF <= B.R3 AND A.ORDER_DATE_DIFF > B.R4 THEN 3 "
		lSQLString &= " WHEN A.ORDER_DATE_DIFF <= B.R2 AND A.ORDER_DATE_DIFF > B.R3 THEN 2 "
		lSQLString &= " WHEN A.ORDER_DATE_DIFF <= B.R1 AND A.ORDER_DATE_DIFF > B.R2 THEN 1 "
		lSQLString &= " ELSE 0 END AS RANK_R,"
		' F順位
		lSQLString &= " CASE "
		lSQLString &= " WHEN A.RC_COUNT >= B.F5 THEN 5 "
		lSQLString &= " WHEN A.RC_COUNT < B.F5 AND A.RC_COUNT >= B.F4 THEN 4 "
		lSQLString &= " WHEN A.RC_COUNT < B.F4 AND A.RC_COUNT >= B.F3 THEN 3 "
		lSQLString &= " WHEN A.RC_COUNT < B.F3 AND A.RC_COUNT >= B.F2 THEN 2 "
		lSQLString &= " WHEN A.RC_COUNT < B.F2 AND A.RC_COUNT >= B.F1 THEN 1 "
		lSQLString &= " ELSE 0 END AS RANK_F,"
		' M順位
		lSQLString &= " CASE "
		lSQLString &= " WHEN A.ORDER_MONEY >= B.M5 THEN 5 "
		lSQLString &= " WHEN A.ORDER_MONEY < B.M5 AND A.ORDER_MONEY >= B.M4 THEN 4 "
		lSQLString &= " WHEN A.ORDER_MONEY < B.M4 AND A.ORDER_MONEY >= B.M3 THEN 3 "
		lSQLString &= " WHEN A.ORDER_MONEY < B.M3 AND A.ORDER_MONEY >= B.M2 THEN 2 "
		lSQLString &= " WHEN A.ORDER_MONEY < B.M2 AND A.ORDER_MONEY >= B.M1 THEN 1 "
		lSQLString &= " ELSE 0 END AS RANK_M,"
		lSQLString &= " 0 AS CUSTOMER_CD,"
		lSQLString &= " '' AS RECOGNITION_NUMBER,"
		lSQLString &= " A.NAME,"
		lSQLString &= " A.ORDER_DATE,"
		lSQLString &= " A.RC_COUNT,"
		lSQLString &= " A.ORDER_MONEY"
		lSQLString &= " FROM "

		lSQLString &= " (SELECT "
		lSQLString &= " A.* "
		lSQLString &= " FROM "
		' Groups provisional data by DISP_NO with no status filter. MIN(NAME) picks one name per
		' group.
		lSQLString &= " (SELECT "
		lSQLString &= " DISP_NO, "
		lSQLString &= " MIN(NAME) AS NAME, "
		' 受領明細
		lSQLString &= " MAX(DELIVERY_DATE) AS ORDER_DATE, "
		lSQLString &= " SUM(ISNULL(LAST_ORDER_MONEY,0)) AS ORDER_MONEY, "
		lSQLString &= " COUNT(*) AS RC_COUNT, "
		lSQLString &= " DATEDIFF(M,MAX(DELIVERY_DATE),GETDATE()) + CASE WHEN DAY(MAX(DELIVERY_DATE)) < DAY(GETDATE()) THEN 1 ELSE 0 END AS ORDER_DATE_DIFF "
		lSQLString &= " FROM "
		lSQLString &= " TBL_PROVISIONAL_DATA "
		lSQLString &= " GROUP BY DISP_NO) A "
		' This extra derived layer passes the grouped rows through unchanged.
		lSQLString &= " ) A "
		lSQLString &= " CROSS JOIN "
		lSQLString &= " (SELECT "
		' R群
		lSQLString &= " MAX(R1) AS R1, "
		lSQLString &= " MAX(R2) AS R2, "
		lSQLString &= " MAX(R3) AS R3, "
		lSQLString &= " MAX(R4) AS R4, "
		lSQLString &= " MAX(R5) AS R5, "
		' F群
		lSQLString &= " MIN(F1) AS F1, "
		lSQLString &= " MIN(F2) AS F2, "
		lSQLString &= " MIN(F3) AS F3, "
		lSQLString &= " MIN(F4) AS F4, "
		lSQLString &= " MIN(F5) AS F5, "
		' M群
		lSQLString &= " MIN(M1) AS M1, "
		lSQLString &= " MIN(M2) AS M2, "
		lSQLString &= " MIN(M3) AS M3, "
		lSQLString &= " MIN(M4) AS M4,"
		lSQLString &= " MIN(M5) AS M5 "
		lSQLString &= " FROM "
		lSQLString &= " ( "
		lSQLString &= " SELECT "
		' R群
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'R' AND CONDITION_ID = 1 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 0 END AS R1, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'R' AND CONDITION_ID = 2 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 0 END AS R2, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'R' AND CONDITION_ID = 3 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 0 END AS R3, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'R' AND CONDITION_ID = 4 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 0 END AS R4, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'R' AND CONDITION_ID = 5 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 0 END AS R5, "
		' F群
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'F' AND CONDITION_ID = 1 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 99999999999999 END AS F1, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'F' AND CONDITION_ID = 2 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 99999999999999 END AS F2, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'F' AND CONDITION_ID = 3 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 99999999999999 END AS F3, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'F' AND CONDITION_ID = 4 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 99999999999999 END AS F4, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'F' AND CONDITION_ID = 5 AND ISENABLE = 1 THEN CONDITION_VALUE ELSE 99999999999999 END AS F5, "
		' M群
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'M' AND CONDITION_ID = 1 AND ISENABLE = 1 THEN CAST(CONDITION_VALUE AS BIGINT) ELSE 99999999999999 END AS M1, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'M' AND CONDITION_ID = 2 AND ISENABLE = 1 THEN CAST(CONDITION_VALUE AS BIGINT) ELSE 99999999999999 END AS M2, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'M' AND CONDITION_ID = 3 AND ISENABLE = 1 THEN CAST(CONDITION_VALUE AS BIGINT) ELSE 99999999999999 END AS M3, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'M' AND CONDITION_ID = 4 AND ISENABLE = 1 THEN CAST(CONDITION_VALUE AS BIGINT) ELSE 99999999999999 END AS M4, "
		lSQLString &= " CASE WHEN CONDITION_TYPE = 'M' AND CONDITION_ID = 5 AND ISENABLE = 1 THEN CAST(CONDITION_VALUE AS BIGINT) ELSE 99999999999999 END AS M5 "
		lSQLString &= " FROM "
		lSQLString &= " TBL_ANALYSIS_CONDITION) TBL) B) TBL "
		lSQLString &= " WHERE ((RANK_R > 0 AND RANK_F > 0 ) OR (RANK_R > 0 AND RANK_M > 0 ) OR (RANK_F > 0 AND RANK_M > 0))"

		' The ORDER BY sorts the whole union result, not just the second half.
		lSQLString &= " ORDER BY CUSTOMER_CD, NAME"

		' SQL分発行
		lDefaultData = lSQLClass.SQLQuerys(lSQLString)

		' SQL分返す
		Return lDefaultData

	End Function

	''' <summary>
	''' 「CPOデータ選択」SQL(レコードを動く時に一つレコードに対応する)
	''' </summary>
	''' <returns>選択データセット</returns>
	Public Function selectCpoDataByYear(ByVal year As String) As DataSet

		' An argument of "すべて" or an empty string returns every TBL_ANALYSIS_CPO row; any other
		' value filters on that year. WHERE 1 = 1 lets the optional AND clause be appended without
		' checking whether it is the first condition.
		Dim lSQLClass As New clsSQL
		Dim lSQLString As String
		Dim lDefaultData As DataSet

		' 累計データ取得SQL
		lSQLString = "  SELECT "
		lSQLString &= " * "
		lSQLString &= " FROM "
		lSQLString &= " TBL_ANALYSIS_CPO "
		lSQLString &= " WHERE 1 = 1 "
		If year <> "すべて" And year <> "" Then
			' Single quotes are doubled, and the year is compared as a string literal.
			lSQLString &= " AND CPO_YEAR = '" & year.Replace("'", "''") & "'"
		End If
		lSQLString &= " ORDER BY CPO_YEAR, CPO_ID "


		' SQL分発行
		lDefaultData = lSQLClass.SQLQuerys(lSQLString)

		' SQL分返す
		Return lDefaultData

	End Function

	''' <summary>
	''' 「CPOデータ集計して選択」SQL(レポート形式の取得)
	''' </summary>
	''' <returns>選択データセット</returns>
	''' <remarks>主にレポート出力する時利用</remarks>
	Public Function selectCpoDataByReport() As DataSet

		' Produces, for each CPO_YEAR, a subtotal row with CPO_ID 9999999999 and MEMO '計', plus
		' all detail rows. Sorting by year then ID places each subtotal after that year's details
		' when their IDs are smaller. UNION ALL pairs columns by position, so the table's SELECT *
		' columns must line up with the six columns listed in the first half.
		Dim lSQLClass As New clsSQL
		Dim lSQLString As String
		Dim lDefaultData As DataSet

		' データ取得SQL
		lSQLString = "  SELECT * FROM "
		lSQLString &= " (SELECT "
		lSQLString &= " 9999999999 AS CPO_ID, "
		lSQLString &= " CPO_YEAR, "
		lSQLString &= " '計' AS MEMO, "
		lSQLString &= " SUM(NEW_MONEY) AS NEW_MONEY, "
		lSQLString &= " SUM(OB_MONEY) AS OB_MONEY, "
		lSQLString &= " SUM(TOTAL_MONEY) AS TOTAL_MONEY "
		lSQLString &= " FROM "
		lSQLString &= " TBL_ANALYSIS_CPO "
		lSQLString &= " GROUP BY CPO_YEAR "
		lSQLString &= " UNION ALL "
		lSQLString &= " SELECT "
		lSQLString &= " * "
		lSQLString &= " FROM "
		lSQLString &= " TBL_ANALYSIS_CPO ) A"
		lSQLString &= " ORDER BY A.CPO_YEAR, A.CPO_ID "

		' SQL分発行
		lDefaultData = lSQLClass.SQLQuerys(lSQLString)

		' SQL分返す
		Return lDefaultData

	End Function

	''' <summary>
	''' 「RFM分析条件」を取得するSQL
	''' </summary>
	Public Function getRFMAnalysisCondition() As DataSet

		' Returns every condition row, enabled or not, sorted by type then id.
		Dim lSQLClass As New clsSQL
		Dim lSQLString As String
		Dim lDefaultData As DataSet

		lSQLString = " SELECT * FROM TBL_ANALYSIS_CONDITION ORDER BY CONDITION_TYPE, CONDITION_ID "

		' SQL分発行
		lDefaultData = lSQLClass.SQLQuerys(lSQLString)

		' SQL分返す
		Return lDefaultData

	End Function

	''' <summary>
	''' 「RFM分析条件レポート」のためのデータを取得するSQL
	''' </summary>
	Public Function getRFMAnalysisConditionForReport() As DataSet

		' Yields one row per condition type holding its smallest enabled CONDITION_ID. If F rows
		' are enabled only at ids 2 to 5, START_INDEX is 2. A type with no enabled rows does not
		' appear.
		Dim lSQLClass As New clsSQL
		Dim lSQLString As String
		Dim lDefaultData As DataSet

		lSQLString = "  SELECT "
		lSQLString &= " CONDITION_TYPE, "
		lSQLString &= " MIN(CONDITION_ID) AS START_INDEX "
		lSQLString &= " FROM "
		lSQLString &= " TBL_ANALYSIS_CONDITION "
		lSQLString &= " WHERE ISENABLE = 1 "
		lSQLString &= " GROUP BY CONDITION_TYPE "

		lDefaultData = lSQLClass.SQLQuerys(lSQLString)

		' SQL分返す
		Return lDefaultData

	End Function

	''' <summary>
	''' 「個人粗利の額と受注額のデータ選択」SQL
	''' </summary>
	''' <returns>選択データセット</returns>
	Public Function selectPersonMarginMoney(ByVal startYear As String, _
											ByVal startMonth As String, _
											ByVal endYear As String, _
											ByVal endMonth As String) As DataSet
		' LEFT JOINs from TBL_MST_PERSON, so every person appears even without data. The columns
		' are the name, the target margin and the actual margin, the last two as unnamed
		' VARCHAR(20) text.
		Dim lSQLClass As New clsSQL
		Dim lSQLMargin As String
		Dim lSQL As String
		Dim lDefaultData As DataSet
		' The key is compared as text with BETWEEN, so months must be two-digit (e.g. "04") for
		' the string order to match calendar order.
		Dim lStartYearMonth As String = (startYear & startMonth).Replace("'", "''")
		Dim lEndYearMonth As String = (endYear & endMonth).Replace("'", "''")

		' Unpivots the twelve monthly target columns into rows. GROSS_MARGIN_4 to _12 get
		' TARGET_YEAR, while _1 to _3 get TARGET_YEAR + 1, so target year Y covers Y04 through
		' (Y+1)03.
		lSQLMargin = " ( SELECT PERSON_CD AS PERSON_CD, SUM(GROSS_MARGIN_1) AS SALES "
		lSQLMargin &= " FROM                     "
		lSQLMargin &= " (SELECT GROUP_CD, PERSON_CD, GROSS_MARGIN_1, CAST(TARGET_YEAR + 1 AS VARCHAR(4)) + '01' AS YEAR_MONTH"
		lSQLMargin &= " FROM TBL_MST_PERSONS_TARGET "
		lSQLMargin &= " UNION ALL "
		lSQLMargin &= " SELECT GROUP_CD, PERSON_CD, GROSS_MARGIN_2, CAST(TARGET_YEAR + 1 AS VARCHAR(4)) + '02' AS YEAR_MONTH "
		lSQLMargin &= " FROM TBL_MST_PERSONS_TARGET "
		lSQLMargin &= " UNION ALL"
		lSQLMargin &= " SELECT GROUP_CD, PERSON_CD, GROSS_MARGIN_3, CAST(TARGET_YEAR + 1 AS VARCHAR(4)) + '03' AS YEAR_MONTH"
		lSQLMargin &= " FROM TBL_MST_PERSONS_TARGET "
		lSQLMargin &= " UNION ALL "
		lSQLMargin &= " SELECT GROUP_CD, PERSON_CD, GROSS_MARGIN_4, CAST(TARGET_YEAR AS VARCHAR(4)) + '04' AS YEAR_MONTH"
		lSQLMargin &= " FROM TBL_MST_PERSONS_TARGET "
		lSQLMargin &= " UNION ALL "
		lSQLMargin &= " SELECT GROUP_CD, PERSON_CD, GROSS_MARGIN_5, CAST(TARGET_YEAR AS VARCHAR(4)) + '05' AS YEAR_MONTH"
		lSQLMargin &= " FROM TBL_MST_PERSONS_TARGET "
		lSQLMargin &= " UNION ALL "
		lSQLMargin &= " SELECT GROUP_CD, PERSON_CD, GROSS_MARGIN_6, CAST(TARGET_YEAR AS VARCHAR(4)) + '06' AS YEAR_MONTH"
		lSQLMargin &= " FROM TBL_MST_PERSONS_TARGET "
		lSQLMargin &= " UNION ALL "
		lSQLMargin &= " SELECT GROUP_CD, PERSON_CD, GROSS_MARGIN_7, CAST(TARGET_YEAR AS VARCHAR(4)) + '07' AS YEAR_MONTH"
		lSQLMargin &= " FROM TBL_MST_PERSONS_TARGET "
		lSQLMargin &= " UNION ALL"
		lSQLMargin &= " SELECT GROUP_CD, PERSON_CD, GROSS_MARGIN_8, CAST(TARGET_YEAR AS VARCHAR(4)) + '08' AS YEAR_MONTH"
		lSQLMargin &= " FROM TBL_MST_PERSONS_TARGET "
		lSQLMargin &= " UNION ALL "
		lSQLMargin &= " SELECT GROUP_CD, PERSON_CD, GROSS_MARGIN_9, CAST(TARGET_YEAR AS VARCHAR(4)) + '09' AS YEAR_MONTH"
		lSQLMargin &= " FROM TBL_MST_PERSONS_TARGET "
		lSQLMargin &= " UNION ALL "
		lSQLMargin &= " SELECT GROUP_CD, PERSON_CD, GROSS_MARGIN_10, CAST(TARGET_YEAR AS VARCHAR(4)) + '10' AS YEAR_MONTH"
		lSQLMargin &= " FROM TBL_MST_PERSONS_TARGET "
		lSQLMargin &= " UNION ALL "
		lSQLMargin &= " SELECT GROUP_CD, PERSON_CD, GROSS_MARGIN_11, CAST(TARGET_YEAR AS VARCHAR(4)) + '11' AS YEAR_MONTH"
		lSQLMargin &= " FROM TBL_MST_PERSONS_TARGET "
		lSQLMargin &= " UNION ALL "
		lSQLMargin &= " SELECT GROUP_CD, PERSON_CD, GROSS_MARGIN_12, CAST(TARGET_YEAR AS VARCHAR(4)) + '12' AS YEAR_MONTH"
		lSQLMargin &= " FROM TBL_MST_PERSONS_TARGET ) AS A "
		lSQLMargin &= " WHERE "
		lSQLMargin &= " A.YEAR_MONTH BETWEEN '" & lStartYearMonth & "' AND '" & lEndYearMonth & "'"
		' Grouped by both GROUP_CD and PERSON_CD. A person with targets under two groups yields
		' two t3 rows, and so two result rows.
		lSQLMargin &= " GROUP BY GROUP_CD, PERSON_CD ) t3 "

		lSQL = "SELECT "
		lSQL &= " t1.NAME, "
		' Sum of monthly targets within the period, or 0 when the person has none.
		lSQL &= " CAST(ISNULL(T3.SALES, 0) AS VARCHAR(20)), "
		' The actual margin is order GROSS_MARGIN_MONEY for the person's STATUS 2 or 3 business,
		' plus provisional LAST_ORDER_MONEY minus COST.
		lSQL &= " CAST(ISNULL(t2.total, 0) + ISNULL(T4.TOTAL, 0) AS VARCHAR(20))"
		lSQL &= "FROM "
		lSQL &= "TBL_MST_PERSON t1 LEFT JOIN "
		lSQL &= "(SELECT "
		lSQL &= "bu.SALESMAN_CD, "
		lSQL &= "sum(cast(ord.GROSS_MARGIN_MONEY as NUMERIC)) as total "
		lSQL &= "FROM "
		lSQL &= "TBL_BUSINESS bu "
		lSQL &= "INNER JOIN TBL_ORDER ord ON ord.BUSINESS_CD = bu.BUSINESS_CD "
		' Style 112 renders yyyymmdd, so the first six characters are yyyymm, matching the key
		' format.
		lSQL &= "WHERE substring(CONVERT(char,ord.ORDER_DATE,112),1,6) between '" & lStartYearMonth & "' and '" & lEndYearMonth & "'"
		lSQL &= "   AND (bu.STATUS = 2 OR bu.STATUS = 3) "	' マチュアか決定
		lSQL &= "GROUP BY "
		lSQL &= "bu.SALESMAN_CD " & ")  t2 ON t2.SALESMAN_CD = t1.PERSON_CD "
		lSQL &= " LEFT JOIN " & lSQLMargin & " ON t1.PERSON_CD = t3.PERSON_CD "
		lSQL &= " LEFT JOIN"
		lSQL &= " (SELECT RECEPTIONIST_NAME, SUM(CAST(LAST_ORDER_MONEY AS NUMERIC) - CAST(COST AS NUMERIC)) AS TOTAL"
		lSQL &= " FROM TBL_PROVISIONAL_DATA"
		lSQL &= " WHERE substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) between '" & lStartYearMonth & "' and '" & lEndYearMonth & "'"
		lSQL &= " GROUP BY RECEPTIONIST_NAME) t4"
		' Provisional data is matched on the person's name, not a code, so identically named
		' persons share those amounts.
		lSQL &= " ON t4.RECEPTIONIST_NAME = t1.NAME "
		lSQL &= "order by t1.GROUP_CD,t1.PERSON_CD"

		lDefaultData = lSQLClass.SQLQuerys(lSQL)

		Return lDefaultData

	End Function

	''' <summary>
	''' 「受注実績を取得する」SQL
	''' </summary>
	''' <returns>受注実績</returns>
	Public Function selectTotalOrderMoney(ByVal startYear As String, _
										  ByVal startMonth As String, _
										  ByVal endYear As String, _
										  ByVal endMonth As String) As Long
		' Sums LAST_ORDER_MONEY where both the business reception month and the order month fall
		' in the period, with no status filter. The estimate join repeats each order row once per
		' matching estimate row.
		Dim lDefault As DataSet
		Dim lSQLClass As New clsSQL
		Dim lSQL As String
		Dim lStartYearMonth As String = (startYear & startMonth).Replace("'", "''")
		Dim lEndYearMonth As String = (endYear & endMonth).Replace("'", "''")

		lSQL = "SELECT "
		lSQL &= "isnull(sum(cast(ord.LAST_ORDER_MONEY as NUMERIC)),0) as total "
		lSQL &= "FROM "
		lSQL &= " TBL_BUSINESS bu "
		lSQL &= " INNER JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = bu.BUSINESS_CD "
		lSQL &= " INNER JOIN TBL_ORDER ord ON ord.BUSINESS_CD = bu.BUSINESS_CD "
		lSQL &= "WHERE substring(CONVERT(char,bu.RECEPTIONIST_DATE,112),1,6) between '" & lStartYearMonth & "' and '" & lEndYearMonth & "'"
		lSQL &= " AND substring(CONVERT(char,ord.ORDER_DATE,112),1,6) between '" & lStartYearMonth & "' and '" & lEndYearMonth & "'"

		lDefault = lSQLClass.SQLQuerys(lSQL)

		' An ungrouped aggregate always returns one row, and ISNULL makes its value 0 when nothing
		' matches, so Rows(0) exists and CLng receives a number.
		Return CLng(lDefault.Tables(0).Rows(0).Item(0))

	End Function

	''' <summary>
	''' 「個人あたり受注額の購入率」SQL
	''' </summary>
	''' <returns>選択データセット</returns>
	Public Function selectPersonOrderRatio(ByVal startYear As String, _
										   ByVal startMonth As String, _
										   ByVal endYear As String, _
										   ByVal endMonth As String, _
										   ByVal total As String) As DataSet
		' Divides each person's total by the total argument. The person's total is estimate money
		' on STATUS 2 or 3 business, plus provisional LAST_ORDER_MONEY matched by name.
		Dim lSQLClass As New clsSQL
		Dim lSQL As String
		Dim lDefaultData As DataSet
		Dim lStartYearMonth As String = (startYear & startMonth).Replace("'", "''")
		Dim lEndYearMonth As String = (endYear & endMonth).Replace("'", "''")
		Dim lTotal As Decimal = 0
		' When total does not parse, TryParse leaves lTotal at 0, and that 0 becomes the divisor
		' below.
		Decimal.TryParse(total, lTotal)

		lSQL = "SELECT "
		lSQL &= " t1.NAME, "
		' Invariant culture keeps '.' as the decimal separator, so the literal is valid SQL: total
		' "1500000" yields "/ 1500000".
		lSQL &= " CAST((ISNULL(t2.total,0) + ISNULL(t3.total,0)) / " & lTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & " AS VARCHAR(20)), "
		' An empty third column, returned as TEMP.
		lSQL &= " '' AS TEMP "
		lSQL &= "FROM "
		lSQL &= "TBL_MST_PERSON t1 LEFT JOIN "
		lSQL &= "(SELECT "
		lSQL &= "bu.SALESMAN_CD, "
		' The numerator sums ESTIMATE_MONEY, counted once per joined order row of the business.
		lSQL &= "sum(cast(est.ESTIMATE_MONEY as NUMERIC)) as total "
		lSQL &= "FROM "
		lSQL &= "TBL_BUSINESS bu "
		lSQL &= "INNER JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = bu.BUSINESS_CD "
		lSQL &= "INNER JOIN TBL_ORDER ord ON ord.BUSINESS_CD = bu.BUSINESS_CD "
		lSQL &= "  WHERE substring(CONVERT(char,bu.RECEPTIONIST_DATE,112),1,6) between '" & lStartYearMonth & "' and '" & lEndYearMonth & "'"
		lSQL &= "   AND substring(CONVERT(char,ord.ORDER_DATE,112),1,6) between '" & lStartYearMonth & "' and '" & lEndYearMonth & "'"
		lSQL &= "   AND (bu.STATUS = 2 OR bu.STATUS = 3) "	' マチュアか決定
		lSQL &= "GROUP BY "
		lSQL &= "bu.SALESMAN_CD " & ")  t2 ON t2.SALESMAN_CD = t1.PERSON_CD "
		lSQL &= " LEFT JOIN"
		lSQL &= " (SELECT RECEPTIONIST_NAME, SUM(CAST(LAST_ORDER_MONEY AS NUMERIC)) AS TOTAL"
		lSQL &= " FROM TBL_PROVISIONAL_DATA"
		lSQL &= " WHERE substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) between '" & lStartYearMonth & "' and '" & lEndYearMonth & "'"
		lSQL &= " GROUP BY RECEPTIONIST_NAME) t3"
		' Provisional amounts are matched on the person's name, as in selectPersonMarginMoney.
		lSQL &= " ON t3.RECEPTIONIST_NAME = t1.NAME "
		lSQL &= "order by t1.GROUP_CD,t1.PERSON_CD"

		lDefaultData = lSQLClass.SQLQuerys(lSQL)

		Return lDefaultData

	End Function

	''' <summary>
	''' 「問合せ経路別の売上高」SQL
	''' </summary>
	''' <returns>選択データセット</returns>
	Public Function selectInquiryOrderMoney(ByVal startYear As String, _
											ByVal startMonth As String, _
											ByVal endYear As String, _
											ByVal endMonth As String) As DataSet
		' Lists each TBL_NAME entry with NAME_DIV 'JNK' with one sum. The sum adds order money
		' from STATUS 2 or 3 business whose INQUIRY_DIV equals that name, to provisional money
		' whose JNK_NAME equals it.
		Dim lSQLClass As New clsSQL
		Dim lSQL As String
		Dim lDefaultData As DataSet
		Dim lStartYearMonth As String = (startYear & startMonth).Replace("'", "''")
		Dim lEndYearMonth As String = (endYear & endMonth).Replace("'", "''")

		lSQL = "SELECT "
		lSQL &= " NAME,"
		lSQL &= " SUM(total)"
		lSQL &= " FROM ("
		lSQL &= "SELECT "
		lSQL &= "t1.NAME,"
		' The LEFT JOIN plus ISNULL keeps routes that have no orders, with a total of 0.
		lSQL &= "ISNULL(t2.total,0) as total "
		lSQL &= "FROM "
		lSQL &= "TBL_NAME t1 "
		lSQL &= "LEFT JOIN "
		lSQL &= "(SELECT "
		lSQL &= " bu.INQUIRY_DIV,"
		lSQL &= " sum(cast(ord.LAST_ORDER_MONEY as NUMERIC)) as total "
		lSQL &= " FROM "
		lSQL &= "  TBL_BUSINESS bu "
		lSQL &= "  INNER JOIN TBL_ORDER ord ON ord.BUSINESS_CD = bu.BUSINESS_CD "
		lSQL &= "   WHERE substring(CONVERT(char,ord.ORDER_DATE,112),1,6) between '" & lStartYearMonth & "' and '" & lEndYearMonth & "'"
		lSQL &= "   AND (bu.STATUS = 2 OR bu.STATUS = 3) "	' マチュアか決定
		lSQL &= "  group by bu.INQUIRY_DIV)  t2 ON t2.INQUIRY_DIV = t1.NAME "
		lSQL &= " WHERE NAME_DIV = 'JNK'"
		' UNION ALL is needed because UNION would merge a route's two halves whenever their totals
		' were equal, losing half the amount. For example, 50000 and 50000 would collapse into
		' 50000 instead of summing to 100000.
		lSQL &= " UNION ALL"
		lSQL &= " SELECT"
		lSQL &= " t1.NAME,"
		lSQL &= " ISNULL(t3.total,0) as total"
		lSQL &= " FROM"
		lSQL &= " TBL_NAME t1"
		lSQL &= " LEFT JOIN"
		lSQL &= " (SELECT"
		lSQL &= " JNK_NAME,"
		lSQL &= " sum(cast(LAST_ORDER_MONEY as NUMERIC)) as total"
		lSQL &= " FROM"
		lSQL &= " TBL_PROVISIONAL_DATA"
		lSQL &= " WHERE substring(CONVERT(char,RECEPTIONIST_DATE,112),1,6) between '" & lStartYearMonth & "' and '" & lEndYearMonth & "'"
		lSQL &= " GROUP BY JNK_NAME) t3 ON t3.JNK_NAME = t1.NAME"
		lSQL &= " WHERE NAME_DIV = 'JNK'"
		lSQL &= ") as t_union"
		' Grouping by NAME adds the two halves together, and also merges any duplicate names in
		' TBL_NAME. The sum column is unnamed.
		lSQL &= " GROUP BY NAME"

		lDefaultData = lSQLClass.SQLQuerys(lSQL)

		Return lDefaultData

	End Function


End Module
