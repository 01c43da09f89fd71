Partial Module mdl_CunstomerSQL
#Region " 一覧検索関連クエリー "
    ''' <summary>
    ''' Loads the condition saved under user_id and search_no and runs it as a customer search.
    ''' Saved text that starts with SELECT runs unchanged. Any other text is treated as a WHERE
    ''' fragment and appended to the fixed customer query below. Zero or several matching rows skip
    ''' the search entirely.
    ''' </summary>
    Public Function select_search_condition(ByVal user_id As String, ByVal search_no As String) As DataSet

        Dim StrSQL As String
        Dim sqlclass As New clsSQL
        ' Returned unchanged when no single saved row matches, so the caller then gets a DataSet
        ' with no tables and must check Tables.Count before reading Tables(0).
        Dim dtresultCount As New DataSet
        Dim dtresult As DataSet

        StrSQL = "SELECT CONDITION FROM TBL_SEARCH_CONDITION "
        StrSQL = StrSQL & "WHERE "
        ' Single quotes in both keys are doubled so the values stay inside their SQL literals; a
        ' user id O'Neil becomes 'O''Neil'.
        StrSQL = StrSQL & " USER_ID='" & Replace(user_id, "'", "''") & "'"
        StrSQL = StrSQL & " AND SEARCH_NO='" & Replace(search_no, "'", "''") & "'"
        dtresult = sqlclass.SQLQuerys(StrSQL)

        ' Only exactly one saved row is accepted. An empty match or duplicate rows for the same
        ' user and number fall through to the final return of the empty DataSet.
        If dtresult.Tables(0).Rows.Count = 1 Then
            ' CONDITION is the first and only selected column; StrSQL is reused to hold the saved
            ' text instead of the lookup query.
            StrSQL = dtresult.Tables(0).Rows(0).Item(0)
            ' 条件検索から保存した条件は検索SQL全体（frm_customer_search.lbl_searchSQL）なので、そのまま実行する
            If StrSQL.TrimStart().StartsWith("SELECT", StringComparison.OrdinalIgnoreCase) Then Return sqlclass.SQLQuerys(StrSQL)
            ' Reached only when the saved text is not a full SELECT, so it is a fragment for the
            ' WHERE clause built below.
            Dim strSqlMain As String

            strSqlMain = "SELECT "
            ' The LEFT JOINs below yield one row per combination of family, house, introducer,
            ' business, order and so on; DISTINCT folds them back so each customer appears once
            ' for these selected columns.
            strSqlMain = strSqlMain & " distinct "
            strSqlMain = strSqlMain & "cus.CUSTOMER_CD,"
            strSqlMain = strSqlMain & "cus.RECOGNITION_NUMBER,"
            strSqlMain = strSqlMain & "cus.NAME,"
            strSqlMain = strSqlMain & "cus.NAME_KANA,"
            strSqlMain = strSqlMain & "cus.SEX,"
            ' Style 111 turns BIRTHDAY into a yyyy/mm/dd string here, while the ID-list searches
            ' return the raw date column, so BIRTHDAY is typed differently depending on which
            ' query produced it.
            strSqlMain = strSqlMain & "CONVERT(varchar, cus.BIRTHDAY,111) as BIRTHDAY,"
            strSqlMain = strSqlMain & "cus.ZIP_CODE,"
            strSqlMain = strSqlMain & "cus.ADDRESS1,"
            strSqlMain = strSqlMain & "cus.ADDRESS2,"
            ' Stored placeholders are blanked in the output: '--' for phone, fax and mobile, and
            ' '@' for mail, become empty strings.
            strSqlMain = strSqlMain & "case WHEN cus.PHONE='--' THEN '' ELSE cus.PHONE END as PHONE,"
            strSqlMain = strSqlMain & "case WHEN cus.FAX='--' THEN '' ELSE cus.FAX END as FAX,"
            strSqlMain = strSqlMain & "case WHEN cus.MOBILE='--' THEN '' ELSE cus.MOBILE END as MOBILE,"
            strSqlMain = strSqlMain & "case WHEN cus.MAIL='@' THEN '' ELSE cus.MAIL END as MAIL,"
            strSqlMain = strSqlMain & "cus.CORPORATION_KIND,"
            strSqlMain = strSqlMain & "cus.MEMO,"
            strSqlMain = strSqlMain & "cus.RANK,"
            strSqlMain = strSqlMain & "cus.Attribute, "
            strSqlMain = strSqlMain & "cus.Attribute1,"
            strSqlMain = strSqlMain & "cus.Attribute2 "

            strSqlMain = strSqlMain & " FROM "
            strSqlMain = strSqlMain & "TBL_CUSTOMER cus "
            ' These joins exist so that a saved fragment can filter on fami, house, rintr, intr,
            ' his, bus, status, est, ord, app, subcon and dia; a fragment naming any other alias
            ' fails when the query runs.
            strSqlMain = strSqlMain & "LEFT JOIN TBL_CUSTOMER_FAMILY fami ON cus.CUSTOMER_CD = fami.CUSTOMER_CD "
            strSqlMain = strSqlMain & "LEFT JOIN TBL_HOUSE house ON cus.CUSTOMER_CD = house.CUSTOMER_CD "
            strSqlMain = strSqlMain & "LEFT JOIN TBL_REL_INTRODUCER rintr ON cus.CUSTOMER_CD = rintr.CUSTOMER_CD "
            strSqlMain = strSqlMain & "LEFT JOIN TBL_INTRODUCER intr ON rintr.INTRODUCER_CD = intr.INTRODUCER_CD "
            strSqlMain = strSqlMain & "LEFT JOIN TBL_CUSTOMER_HISTORY his ON cus.CUSTOMER_CD = his.CUSTOMER_CD "
            strSqlMain = strSqlMain & "LEFT JOIN TBL_BUSINESS bus ON cus.CUSTOMER_CD = bus.CUSTOMER_CD "
            strSqlMain = strSqlMain & "LEFT JOIN TBL_MST_STATUS status ON bus.STATUS = status.STATUS_CD "
            strSqlMain = strSqlMain & "LEFT JOIN TBL_ESTIMATE est ON bus.BUSINESS_CD = est.BUSINESS_CD "
            strSqlMain = strSqlMain & "LEFT JOIN TBL_ORDER ord ON bus.BUSINESS_CD = ord.BUSINESS_CD "
            strSqlMain = strSqlMain & "LEFT JOIN TBL_APPLIANCE app ON bus.BUSINESS_CD = app.BUSINESS_CD "
            strSqlMain = strSqlMain & "LEFT JOIN TBL_SUBCONTRACTOR subcon ON bus.BUSINESS_CD = subcon.BUSINESS_CD "
            strSqlMain = strSqlMain & "LEFT JOIN TBL_DIAGNOSIS dia ON cus.CUSTOMER_CD = dia.CUSTOMER_CD AND house.HOUSE_CD = dia.HOUSE_CD "
            ' The always-true base condition lets any fragment be appended directly; the fragment
            ' therefore has to begin with a connective such as " AND ", e.g. " AND cus.NAME LIKE
            ' '%x%'".
            strSqlMain = strSqlMain & "WHERE cus.CUSTOMER_CD is not null "
            strSqlMain = strSqlMain & StrSQL
            ' Newest customer codes come first; CUSTOMER_CD is in the DISTINCT select list, which
            ' SQL Server requires for ORDER BY.
            strSqlMain = strSqlMain & " ORDER BY cus.CUSTOMER_CD DESC"

            dtresultCount = sqlclass.SQLQuerys(strSqlMain)
            Return dtresultCount
        End If

        ' Reached when the lookup found zero or several rows; nothing is searched.
        Return dtresultCount

    End Function

    ''' <summary>
    ''' 获取所有客户ID
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetAllCustomerIdList() As ArrayList
        ' Returns every TBL_CUSTOMER code as a string, with no filter and no ORDER BY, so the
        ' order is whatever the database yields.
        Dim StrSQL As String
        Dim sqlclass As New clsSQL
        Dim dsResult As New DataSet
        Dim alCustomerIdList As ArrayList
        StrSQL = " SELECT "
        StrSQL &= " CUSTOMER_CD "
        StrSQL &= " FROM "
        StrSQL &= " TBL_CUSTOMER "
        dsResult = sqlclass.SQLQuerys(StrSQL)
        alCustomerIdList = New ArrayList
        For Each drResult As DataRow In dsResult.Tables(0).Rows
            ' CStr makes each item a String, which the ID-list searches need because they iterate
            ' the list As String and quote each value.
            alCustomerIdList.Add(CStr(drResult("CUSTOMER_CD")))
        Next
        Return alCustomerIdList
    End Function

    ''' <summary>
    ''' 客户検索
    ''' </summary>
    ''' <param name="search_condition">検索SQL条件</param>
    ''' <param name="customer_id_list">ID配列</param>
    ''' <param name="IsReSearch">二度目の検索かどうか</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function select_search_condition(ByVal search_condition As String, _
        Optional ByVal customer_id_list As ArrayList = Nothing, _
        Optional ByVal IsReSearch As Boolean = False _
    ) As DataSet

        ' Two modes. With a non-empty search_condition and IsReSearch False, the full customer
        ' query is built and search_condition is appended as extra WHERE text. Otherwise
        ' search_condition itself is executed as a complete statement and customer_id_list is
        ' ignored.
        Dim StrSQL As String
        Dim StrCustomerSQL As String = ""
        Dim sqlclass As New clsSQL
        Dim dtresult As New DataSet
        ' Builds a quoted, comma-separated IN list, e.g. ids 12 and O'Neil give '12','O''Neil'.
        ' Nothing or an empty list leaves StrCustomerSQL empty.
        If Not IsNothing(customer_id_list) Then
            If customer_id_list.Count > 0 Then
                Dim strWhere As String = ""
                Dim strRE As String = ""
                For Each id As String In customer_id_list
                    strRE = "'" & Replace(id, "'", "''") & "'"
                    If strWhere = "" Then
                        strWhere = strRE
                    Else
                        strWhere &= "," & strRE
                    End If
                Next
                StrCustomerSQL = strWhere
            End If
        End If
        ' VB's And evaluates both sides without short-circuiting; that has no effect here because
        ' neither side has a side effect.
        If search_condition <> "" And IsReSearch = False Then
            StrSQL = "SELECT "
            StrSQL &= " distinct "
            StrSQL &= "cus.CUSTOMER_CD,"
            StrSQL &= "cus.RECOGNITION_NUMBER,"
            StrSQL &= "cus.NAME,"
            StrSQL &= "cus.NAME_KANA,"
            StrSQL &= "cus.SEX,"
            StrSQL &= "cus.BIRTHDAY,"
            StrSQL &= "cus.ZIP_CODE,"
            StrSQL &= "cus.ADDRESS1,"
            StrSQL &= "cus.ADDRESS2,"

            StrSQL &= "case WHEN cus.PHONE='--' THEN '' ELSE cus.PHONE END as PHONE,"
            StrSQL &= "case WHEN cus.FAX='--' THEN '' ELSE cus.FAX END as FAX,"
            StrSQL &= "case WHEN cus.MOBILE='--' THEN '' ELSE cus.MOBILE END as MOBILE,"
            StrSQL &= "case WHEN cus.MAIL='@' THEN '' ELSE cus.MAIL END as MAIL,"

            StrSQL &= "cus.CORPORATION_KIND,"
            StrSQL &= "cus.MEMO, "
            StrSQL &= "cus.RANK, "
            StrSQL &= "cus.ATTRIBUTE, "
            StrSQL &= "cus.ATTRIBUTE1, "
            StrSQL &= "cus.ATTRIBUTE2 "
            StrSQL &= " FROM "
            StrSQL &= "TBL_CUSTOMER cus "
            StrSQL &= "LEFT JOIN TBL_CUSTOMER_FAMILY fami ON cus.CUSTOMER_CD = fami.CUSTOMER_CD "
            StrSQL &= "LEFT JOIN TBL_HOUSE house ON cus.CUSTOMER_CD = house.CUSTOMER_CD "
            StrSQL &= "LEFT JOIN TBL_REL_INTRODUCER rintr ON cus.CUSTOMER_CD = rintr.CUSTOMER_CD "
            ' Derived table intr unions three kinds of introducer: those with
            ' INTRODUCER_CUSTOMER_CD 0, which use their own details; those pointing at an existing
            ' customer, whose name, address and job come from TBL_CUSTOMER and TBL_JOB; and those
            ' pointing at a code missing from TBL_CUSTOMER, which fall back to their own details.
            ' All three branches must keep the same column count and order.
            StrSQL &= " LEFT JOIN ( SELECT "
            StrSQL &= " INTR.INTRODUCER_CD, "
            ' Code 0 is shown as '' and any other code is converted to varchar, so every branch
            ' returns this column as a string.
            StrSQL &= " CASE WHEN INTR.INTRODUCER_CUSTOMER_CD = 0 THEN '' ELSE CONVERT(VARCHAR,INTR.INTRODUCER_CUSTOMER_CD) END AS INTRODUCER_CUSTOMER_CD, "
            StrSQL &= " INTR.NAME, "
            StrSQL &= " INTR.NAME_KANA, "
            StrSQL &= " CASE WHEN INTR.ZIP_CODE='-' THEN '' ELSE INTR.ZIP_CODE END AS ZIP_CODE,"
            StrSQL &= " INTR.ADDRESS1, "
            StrSQL &= " INTR.ADDRESS2, "
            StrSQL &= " CASE WHEN INTR.PHONE='--' THEN '' ELSE INTR.PHONE END AS PHONE,"
            StrSQL &= " CASE WHEN INTR.MOBILE='--' THEN '' ELSE INTR.MOBILE END AS MOBILE,"
            StrSQL &= " CASE WHEN INTR.FAX='--' THEN '' ELSE INTR.FAX END AS FAX,"
            StrSQL &= " INTR.MEMO, "
            StrSQL &= " INTR.JOB_OCCUPATION, "
            StrSQL &= " INTR.JOB_COMPANY_NAME, "
            StrSQL &= " INTR.JOB_SECTION, "
            StrSQL &= " INTR.JOB_POST, "
            StrSQL &= " INTR.JOB_ZIP_CODE, "
            StrSQL &= " INTR.JOB_ADDRESS1, "
            StrSQL &= " INTR.JOB_ADDRESS2, "
            StrSQL &= " INTR.JOB_PHONE, "
            StrSQL &= " INTR.JOB_DIRECT_TEL, "
            StrSQL &= " INTR.JOB_FAX, "
            StrSQL &= " INTR.JOB_MAIL, "
            StrSQL &= " INTR.JOB_MEMO "
            StrSQL &= " FROM TBL_REL_INTRODUCER  RINTR "
            StrSQL &= " INNER JOIN TBL_INTRODUCER INTR  ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD AND INTR.INTRODUCER_CUSTOMER_CD = 0 "
            ' UNION ALL keeps duplicates. The three branch filters (= 0, <> 0 with an existing
            ' customer, <> 0 without one) do not overlap, so each introducer falls into only one
            ' of them.
            StrSQL &= " UNION ALL "
            StrSQL &= " SELECT "
            StrSQL &= " INTR.INTRODUCER_CD, "
            StrSQL &= " CASE WHEN INTR.INTRODUCER_CUSTOMER_CD = 0 THEN '' ELSE CONVERT(VARCHAR,INTR.INTRODUCER_CUSTOMER_CD) END AS INTRODUCER_CUSTOMER_CD, "
            StrSQL &= " CUS.NAME,"
            StrSQL &= " CUS.NAME_KANA,"
            StrSQL &= " CASE WHEN CUS.ZIP_CODE='-' THEN '' ELSE CUS.ZIP_CODE END AS ZIP_CODE,"
            StrSQL &= " CUS.ADDRESS1,"
            StrSQL &= " CUS.ADDRESS2,"
            StrSQL &= " CASE WHEN CUS.PHONE='--' THEN '' ELSE CUS.PHONE END AS PHONE,"
            StrSQL &= " CASE WHEN CUS.MOBILE='--' THEN '' ELSE CUS.MOBILE END AS MOBILE,"
            StrSQL &= " CASE WHEN CUS.FAX='--' THEN '' ELSE CUS.FAX END AS FAX,"
            StrSQL &= " CUS.MEMO,"
            StrSQL &= " JOB.OCCUPATION AS JOB_OCCUPATION, "
            StrSQL &= " JOB.COMPANY_NAME AS JOB_COMPANY_NAME, "
            StrSQL &= " JOB.SECTION AS JOB_SECTION, "
            StrSQL &= " JOB.POST AS JOB_POST, "
            StrSQL &= " JOB.ZIP_CODE AS JOB_ZIP_CODE, "
            StrSQL &= " JOB.ADDRESS1 AS JOB_ADDRESS1, "
            StrSQL &= " JOB.ADDRESS2 AS JOB_ADDRESS2, "
            StrSQL &= " JOB.PHONE AS JOB_PHONE, "
            StrSQL &= " JOB.DIRECT_TEL AS JOB_DIRECT_TEL, "
            StrSQL &= " JOB.FAX AS JOB_FAX, "
            StrSQL &= " JOB.MAIL AS JOB_MAIL, "
            StrSQL &= " JOB.MEMO AS JOB_MEMO "
            StrSQL &= " FROM "
            StrSQL &= " TBL_REL_INTRODUCER  RINTR "
            StrSQL &= " INNER JOIN TBL_INTRODUCER INTR  ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD AND INTR.INTRODUCER_CUSTOMER_CD <> 0 "
            StrSQL &= " INNER JOIN TBL_CUSTOMER CUS ON CUS.CUSTOMER_CD = INTR.INTRODUCER_CUSTOMER_CD "
            ' Only TBL_JOB rows with FAMILY_CD '0' are joined. The LEFT JOIN keeps introducers
            ' that have no such row, with NULL job columns.
            StrSQL &= " LEFT JOIN TBL_JOB JOB ON JOB.CUSTOMER_CD = CUS.CUSTOMER_CD AND JOB.FAMILY_CD = '0' "
            StrSQL &= " UNION ALL "
            StrSQL &= "  SELECT "
            StrSQL &= " INTR.INTRODUCER_CD, "
            StrSQL &= " CASE WHEN INTR.INTRODUCER_CUSTOMER_CD = 0 THEN '' ELSE CONVERT(VARCHAR,INTR.INTRODUCER_CUSTOMER_CD) END AS INTRODUCER_CUSTOMER_CD, "
            StrSQL &= " INTR.NAME, "
            StrSQL &= " INTR.NAME_KANA, "
            StrSQL &= " CASE WHEN INTR.ZIP_CODE='-' THEN '' ELSE INTR.ZIP_CODE END AS ZIP_CODE,"
            StrSQL &= " INTR.ADDRESS1, "
            StrSQL &= " INTR.ADDRESS2, "
            StrSQL &= " CASE WHEN INTR.PHONE='--' THEN '' ELSE INTR.PHONE END AS PHONE,"
            StrSQL &= " CASE WHEN INTR.MOBILE='--' THEN '' ELSE INTR.MOBILE END AS MOBILE,"
            StrSQL &= " CASE WHEN INTR.FAX='--' THEN '' ELSE INTR.FAX END AS FAX,"
            StrSQL &= " INTR.MEMO, "
            StrSQL &= " INTR.JOB_OCCUPATION, "
            StrSQL &= " INTR.JOB_COMPANY_NAME, "
            StrSQL &= " INTR.JOB_SECTION, "
            StrSQL &= " INTR.JOB_POST, "
            StrSQL &= " INTR.JOB_ZIP_CODE, "
            StrSQL &= " INTR.JOB_ADDRESS1, "
            StrSQL &= " INTR.JOB_ADDRESS2, "
            StrSQL &= " INTR.JOB_PHONE, "
            StrSQL &= " INTR.JOB_DIRECT_TEL, "
            StrSQL &= " INTR.JOB_FAX, "
            StrSQL &= " INTR.JOB_MAIL, "
            StrSQL &= " INTR.JOB_MEMO "
            StrSQL &= " FROM TBL_REL_INTRODUCER  RINTR "
            StrSQL &= " INNER JOIN TBL_INTRODUCER INTR  ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD AND INTR.INTRODUCER_CUSTOMER_CD <> 0 "
            ' The third branch covers introducer codes that do not match any customer, so an
            ' introducer whose customer record is gone still shows its stored name and job.
            StrSQL &= " AND INTR.INTRODUCER_CUSTOMER_CD NOT IN ( SELECT CUSTOMER_CD FROM TBL_CUSTOMER )) intr ON rintr.INTRODUCER_CD = intr.INTRODUCER_CD "
            StrSQL &= "LEFT JOIN TBL_CUSTOMER_HISTORY his ON cus.CUSTOMER_CD = his.CUSTOMER_CD "
            StrSQL &= "LEFT JOIN TBL_BUSINESS bus ON cus.CUSTOMER_CD = bus.CUSTOMER_CD "
            StrSQL &= "LEFT JOIN TBL_MST_STATUS status ON bus.STATUS = status.STATUS_CD "
            StrSQL &= "LEFT JOIN TBL_ESTIMATE est ON bus.BUSINESS_CD = est.BUSINESS_CD "
            StrSQL &= "LEFT JOIN TBL_ORDER ord ON bus.BUSINESS_CD = ord.BUSINESS_CD "
            StrSQL &= "LEFT JOIN TBL_APPLIANCE app ON bus.BUSINESS_CD = app.BUSINESS_CD "
            StrSQL &= "LEFT JOIN TBL_SUBCONTRACTOR subcon ON bus.BUSINESS_CD = subcon.BUSINESS_CD "
            StrSQL &= "LEFT JOIN TBL_DIAGNOSIS dia ON cus.CUSTOMER_CD = dia.CUSTOMER_CD AND house.HOUSE_CD = dia.HOUSE_CD "
            ' The pet join, absent from the saved-search query, lets search_condition filter on
            ' pet columns; its extra rows are folded away by DISTINCT.
            StrSQL &= "LEFT JOIN TBL_CUSTOMER_PET pet on cus.CUSTOMER_CD = pet.CUSTOMER_CD "
            StrSQL &= "WHERE cus.CUSTOMER_CD is not null "

            ' A non-empty list limits the result to those codes.
            If StrCustomerSQL <> "" Then
                StrSQL &= " AND cus.CUSTOMER_CD IN (" & StrCustomerSQL & ")  "
            Else
                ' A list that is passed but empty still restricts the query, to the single code
                ' '999999999', instead of searching every customer; a list of Nothing adds no
                ' restriction.
                If Not IsNothing(customer_id_list) Then
                    StrSQL &= " AND cus.CUSTOMER_CD IN ('999999999')  "
                End If
            End If
            ' Appended after the ID restriction, so search_condition must start with a connective
            ' such as " AND ".
            StrSQL &= search_condition
            StrSQL &= " ORDER BY cus.CUSTOMER_CD DESC"
            dtresult = sqlclass.SQLQuerys(StrSQL)
        Else
            ' Re-search mode runs the caller's text as a complete statement, for example the
            ' search_sql produced by SearchCustomerByCustomerIdList.
            dtresult = sqlclass.SQLQuerys(search_condition)
        End If
        Return dtresult
    End Function

    ''' <summary>
    ''' 顧客IDを元に顧客を検索
    ''' </summary>
    ''' <param name="customer_id_list"></param>
    ''' <param name="search_sql">検索SQL文（条件なし）</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SearchCustomerByCustomerIdList(ByVal customer_id_list As ArrayList, _
        ByRef search_sql As String _
    ) As DataSet
        ' Runs the full customer query limited to the given codes and hands the executed SQL back
        ' through search_sql. customer_id_list must not be Nothing, because Count is read
        ' directly. An empty list runs nothing, sets search_sql to "" and returns a DataSet with
        ' no tables.
        Dim StrSQL As String = ""
        Dim Sqlclass As New clsSQL
        Dim dsResult As New DataSet
        Dim StrCustomerSQL As String = ""
        If customer_id_list.Count > 0 Then
            Dim strWhere As String = ""
            Dim strRE As String = ""
            For Each id As String In customer_id_list
                ' Each code is quoted with its single quotes doubled, matching the list building
                ' in select_search_condition.
                strRE = "'" & Replace(id, "'", "''") & "'"


                If strWhere = "" Then
                    strWhere = strRE
                Else
                    strWhere &= "," & strRE
                End If
            Next
            StrCustomerSQL = strWhere
        End If

        ' Empty only when the list had no items, since every item adds at least a pair of quotes.
        If StrCustomerSQL <> "" Then
            StrSQL = "SELECT "
            StrSQL &= " distinct "
            StrSQL &= "cus.CUSTOMER_CD,"
            StrSQL &= "cus.RECOGNITION_NUMBER,"
            StrSQL &= "cus.NAME,"
            StrSQL &= "cus.NAME_KANA,"
            StrSQL &= "cus.SEX,"
            StrSQL &= "cus.BIRTHDAY,"
            StrSQL &= "cus.ZIP_CODE,"
            StrSQL &= "cus.ADDRESS1,"
            StrSQL &= "cus.ADDRESS2,"

            StrSQL &= "case WHEN cus.PHONE='--' THEN '' ELSE cus.PHONE END as PHONE,"
            StrSQL &= "case WHEN cus.FAX='--' THEN '' ELSE cus.FAX END as FAX,"
            StrSQL &= "case WHEN cus.MOBILE='--' THEN '' ELSE cus.MOBILE END as MOBILE,"
            StrSQL &= "case WHEN cus.MAIL='@' THEN '' ELSE cus.MAIL END as MAIL,"

            StrSQL &= "cus.CORPORATION_KIND,"
            StrSQL &= "cus.MEMO, "
            StrSQL &= "cus.RANK, "
            StrSQL &= "cus.ATTRIBUTE, "
            StrSQL &= "cus.ATTRIBUTE1, "
            StrSQL &= "cus.ATTRIBUTE2 "
            StrSQL &= " FROM "
            StrSQL &= "TBL_CUSTOMER cus "
            StrSQL &= "LEFT JOIN TBL_CUSTOMER_FAMILY fami ON cus.CUSTOMER_CD = fami.CUSTOMER_CD "
            StrSQL &= "LEFT JOIN TBL_HOUSE house ON cus.CUSTOMER_CD = house.CUSTOMER_CD "
            StrSQL &= "LEFT JOIN TBL_REL_INTRODUCER rintr ON cus.CUSTOMER_CD = rintr.CUSTOMER_CD "
            StrSQL &= " LEFT JOIN ( SELECT "
            StrSQL &= " INTR.INTRODUCER_CD, "
            StrSQL &= " CASE WHEN INTR.INTRODUCER_CUSTOMER_CD = 0 THEN '' ELSE CONVERT(VARCHAR,INTR.INTRODUCER_CUSTOMER_CD) END AS INTRODUCER_CUSTOMER_CD, "
            StrSQL &= " INTR.NAME, "
            StrSQL &= " INTR.NAME_KANA, "
            StrSQL &= " CASE WHEN INTR.ZIP_CODE='-' THEN '' ELSE INTR.ZIP_CODE END AS ZIP_CODE,"
            StrSQL &= " INTR.ADDRESS1, "
            StrSQL &= " INTR.ADDRESS2, "
            StrSQL &= " CASE WHEN INTR.PHONE='--' THEN '' ELSE INTR.PHONE END AS PHONE,"
            StrSQL &= " CASE WHEN INTR.MOBILE='--' THEN '' ELSE INTR.MOBILE END AS MOBILE,"
            StrSQL &= " CASE WHEN INTR.FAX='--' THEN '' ELSE INTR.FAX END AS FAX,"
            StrSQL &= " INTR.MEMO, "
            StrSQL &= " INTR.JOB_OCCUPATION, "
            StrSQL &= " INTR.JOB_COMPANY_NAME, "
            StrSQL &= " INTR.JOB_SECTION, "
            StrSQL &= " INTR.JOB_POST, "
            StrSQL &= " INTR.JOB_ZIP_CODE, "
            StrSQL &= " INTR.JOB_ADDRESS1, "
            StrSQL &= " INTR.JOB_ADDRESS2, "
            StrSQL &= " INTR.JOB_PHONE, "
            StrSQL &= " INTR.JOB_DIRECT_TEL, "
            StrSQL &= " INTR.JOB_FAX, "
            StrSQL &= " INTR.JOB_MAIL, "
            StrSQL &= " INTR.JOB_MEMO "
            StrSQL &= " FROM TBL_REL_INTRODUCER  RINTR "
            StrSQL &= " INNER JOIN TBL_INTRODUCER INTR  ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD AND INTR.INTRODUCER_CUSTOMER_CD = 0 "
            StrSQL &= " UNION ALL "
            StrSQL &= " SELECT "
            StrSQL &= " INTR.INTRODUCER_CD, "
            StrSQL &= " CASE WHEN INTR.INTRODUCER_CUSTOMER_CD = 0 THEN '' ELSE CONVERT(VARCHAR,INTR.INTRODUCER_CUSTOMER_CD) END AS INTRODUCER_CUSTOMER_CD, "
            StrSQL &= " CUS.NAME,"
            StrSQL &= " CUS.NAME_KANA,"
            StrSQL &= " CASE WHEN CUS.ZIP_CODE='-' THEN '' ELSE CUS.ZIP_CODE END AS ZIP_CODE,"
            StrSQL &= " CUS.ADDRESS1,"
            StrSQL &= " CUS.ADDRESS2,"
            StrSQL &= " CASE WHEN CUS.PHONE='--' THEN '' ELSE CUS.PHONE END AS PHONE,"
            StrSQL &= " CASE WHEN CUS.MOBILE='--' THEN '' ELSE CUS.MOBILE END AS MOBILE,"
            StrSQL &= " CASE WHEN CUS.FAX='--' THEN '' ELSE CUS.FAX END AS FAX,"
            StrSQL &= " CUS.MEMO,"
            StrSQL &= " JOB.OCCUPATION AS JOB_OCCUPATION, "
            StrSQL &= " JOB.COMPANY_NAME AS JOB_COMPANY_NAME, "
            StrSQL &= " JOB.SECTION AS JOB_SECTION, "
            StrSQL &= " JOB.POST AS JOB_POST, "
            StrSQL &= " JOB.ZIP_CODE AS JOB_ZIP_CODE, "
            StrSQL &= " JOB.ADDRESS1 AS JOB_ADDRESS1, "
            StrSQL &= " JOB.ADDRESS2 AS JOB_ADDRESS2, "
            StrSQL &= " JOB.PHONE AS JOB_PHONE, "
            StrSQL &= " JOB.DIRECT_TEL AS JOB_DIRECT_TEL, "
            StrSQL &= " JOB.FAX AS JOB_FAX, "
            StrSQL &= " JOB.MAIL AS JOB_MAIL, "
            StrSQL &= " JOB.MEMO AS JOB_MEMO "
            StrSQL &= " FROM "
            StrSQL &= " TBL_REL_INTRODUCER  RINTR "
            StrSQL &= " INNER JOIN TBL_INTRODUCER INTR  ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD AND INTR.INTRODUCER_CUSTOMER_CD <> 0 "
            StrSQL &= " INNER JOIN TBL_CUSTOMER CUS ON CUS.CUSTOMER_CD = INTR.INTRODUCER_CUSTOMER_CD "
            StrSQL &= " LEFT JOIN TBL_JOB JOB ON JOB.CUSTOMER_CD = CUS.CUSTOMER_CD AND JOB.FAMILY_CD = '0' "
            StrSQL &= " UNION ALL "
            StrSQL &= "  SELECT "
            StrSQL &= " INTR.INTRODUCER_CD, "
            StrSQL &= " CASE WHEN INTR.INTRODUCER_CUSTOMER_CD = 0 THEN '' ELSE CONVERT(VARCHAR,INTR.INTRODUCER_CUSTOMER_CD) END AS INTRODUCER_CUSTOMER_CD, "
            StrSQL &= " INTR.NAME, "
            StrSQL &= " INTR.NAME_KANA, "
            StrSQL &= " CASE WHEN INTR.ZIP_CODE='-' THEN '' ELSE INTR.ZIP_CODE END AS ZIP_CODE,"
            StrSQL &= " INTR.ADDRESS1, "
            StrSQL &= " INTR.ADDRESS2, "
            StrSQL &= " CASE WHEN INTR.PHONE='--' THEN '' ELSE INTR.PHONE END AS PHONE,"
            StrSQL &= " CASE WHEN INTR.MOBILE='--' THEN '' ELSE INTR.MOBILE END AS MOBILE,"
            StrSQL &= " CASE WHEN INTR.FAX='--' THEN '' ELSE INTR.FAX END AS FAX,"
            StrSQL &= " INTR.MEMO, "
            StrSQL &= " INTR.JOB_OCCUPATION, "
            StrSQL &= " INTR.JOB_COMPANY_NAME, "
            StrSQL &= " INTR.JOB_SECTION, "
            StrSQL &= " INTR.JOB_POST, "
            StrSQL &= " INTR.JOB_ZIP_CODE, "
            StrSQL &= " INTR.JOB_ADDRESS1, "
            StrSQL &= " INTR.JOB_ADDRESS2, "
            StrSQL &= " INTR.JOB_PHONE, "
            StrSQL &= " INTR.JOB_DIRECT_TEL, "
            StrSQL &= " INTR.JOB_FAX, "
            StrSQL &= " INTR.JOB_MAIL, "
            StrSQL &= " INTR.JOB_MEMO "
            StrSQL &= " FROM TBL_REL_INTRODUCER  RINTR "
            StrSQL &= " INNER JOIN TBL_INTRODUCER INTR  ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD AND INTR.INTRODUCER_CUSTOMER_CD <> 0 "
            StrSQL &= " AND INTR.INTRODUCER_CUSTOMER_CD NOT IN ( SELECT CUSTOMER_CD FROM TBL_CUSTOMER )) intr ON rintr.INTRODUCER_CD = intr.INTRODUCER_CD "
            StrSQL &= "LEFT JOIN TBL_CUSTOMER_HISTORY his ON cus.CUSTOMER_CD = his.CUSTOMER_CD "
            StrSQL &= "LEFT JOIN TBL_BUSINESS bus ON cus.CUSTOMER_CD = bus.CUSTOMER_CD "
            StrSQL &= "LEFT JOIN TBL_MST_STATUS status ON bus.STATUS = status.STATUS_CD "
            StrSQL &= "LEFT JOIN TBL_ESTIMATE est ON bus.BUSINESS_CD = est.BUSINESS_CD "
            StrSQL &= "LEFT JOIN TBL_ORDER ord ON bus.BUSINESS_CD = ord.BUSINESS_CD "
            StrSQL &= "LEFT JOIN TBL_APPLIANCE app ON bus.BUSINESS_CD = app.BUSINESS_CD "
            StrSQL &= "LEFT JOIN TBL_SUBCONTRACTOR subcon ON bus.BUSINESS_CD = subcon.BUSINESS_CD "
            StrSQL &= "LEFT JOIN TBL_DIAGNOSIS dia ON cus.CUSTOMER_CD = dia.CUSTOMER_CD AND house.HOUSE_CD = dia.HOUSE_CD "
            StrSQL &= "LEFT JOIN TBL_CUSTOMER_PET pet on cus.CUSTOMER_CD = pet.CUSTOMER_CD "
            ' The ID list is the only filter, with no appended condition, so the resulting text is
            ' a complete statement that the re-search branch of select_search_condition can
            ' execute as it stands.
            StrSQL &= "WHERE cus.CUSTOMER_CD IN (" & StrCustomerSQL & ") "
            StrSQL &= " ORDER BY cus.CUSTOMER_CD DESC"
            dsResult = Sqlclass.SQLQuerys(StrSQL)
        End If
        ' Assigned even when no query ran, in which case the caller receives "".
        search_sql = StrSQL
        Return dsResult
    End Function
    ''' <summary>
    ''' Counts the conditions saved for one user.
    ''' </summary>
    Public Function getSearchConditionNum(ByVal user_id As String) As Integer

        Dim StrSQL As String
        Dim sqlclass As New clsSQL
        Dim dtresultCount As New DataSet

        ' COUNT(*) with no GROUP BY returns exactly one row even when nothing matches, so Rows(0)
        ' exists; the value is converted to Integer on return.
        StrSQL = "SELECT COUNT(*) FROM TBL_SEARCH_CONDITION "
        StrSQL = StrSQL & " WHERE USER_ID='" & Replace(user_id, "'", "''") & "'"

        dtresultCount = sqlclass.SQLQuerys(StrSQL)

        Return (dtresultCount.Tables(0).Rows(0).Item(0))

    End Function
    ''' <summary>
    ''' 顧客ごとのオーダーを取得
    ''' </summary>
    ''' <param name="condition">order by 最後の以合計を求める</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function selectCustomerOrderTotal(ByVal condition As String) As String

        ' Sums LAST_ORDER_MONEY across businesses joined to their orders. condition is raw WHERE
        ' text without the WHERE keyword and may use the aliases bus and ord; an empty condition
        ' sums every row. The Long total is returned as a String: values 1200, NULL and 300 give
        ' "1500".
        Dim strsql As String
        Dim dbCount As Long
        Dim orderTotal As Long

        Dim Sqlclass As New clsSQL
        Dim dsResult As New DataSet

        strsql = "SELECT "
        strsql = strsql & "ord.LAST_ORDER_MONEY "
        strsql = strsql & "FROM  "
        strsql = strsql & " TBL_BUSINESS bus "
        ' The LEFT JOIN keeps businesses with no order, giving NULL money, and a business with two
        ' orders adds both.
        strsql = strsql & "LEFT JOIN TBL_ORDER ord ON bus.BUSINESS_CD = ord.BUSINESS_CD "

        If condition <> "" Then
            strsql = strsql & "WHERE " & condition
        End If
        dsResult = Sqlclass.SQLQuerys(strsql)
        ' With no rows the loop runs 0 To -1, so it does not execute and "0" is returned.
        For dbCount = 0 To dsResult.Tables(0).Rows.Count - 1
            ' NULL amounts are skipped; adding DBNull to a Long would throw.
            If Not IsDBNull(dsResult.Tables(0).Rows(dbCount).Item("LAST_ORDER_MONEY")) Then
                orderTotal = orderTotal + dsResult.Tables(0).Rows(dbCount).Item("LAST_ORDER_MONEY")
            End If
        Next
        Return orderTotal

    End Function
    ''' <summary>
    ''' Returns NAME for one code. The code must exist, because Rows(0) is read with no check on the
    ''' row count.
    ''' </summary>
    Public Function getCustomerName(ByVal CUSTOMER_CD As String) As String

        Dim strPageSql As String
        Dim Sqlclass As New clsSQL
        Dim dtresult As DataSet

        strPageSql = "SELECT NAME FROM TBL_CUSTOMER WHERE CUSTOMER_CD = '" & Replace(CUSTOMER_CD, "'", "''") & "'"
        dtresult = Sqlclass.SQLQuerys(strPageSql)


        Return (dtresult.Tables(0).Rows(0).Item("NAME"))

    End Function

    ''' <summary>
    ''' お客様名の重複をチェックする
    ''' </summary>
    ''' <param name="customer_name">投入のお客様名</param>
    ''' <param name="customer_cd">自分のお客様CD</param>
    ''' <param name="phone">電話番号（複数の場合も</param>
    ''' <returns>Trueは重複なし</returns>
    ''' <remarks></remarks>
    Public Function checkCustomerName(ByVal customer_name As String, _
                                      ByVal customer_cd As String, _
                                      ByRef phone As String _
    ) As Boolean
        ' Decides whether customer_name is free to use. customer_cd "" means a new customer, and
        ' any match returns False. Otherwise the name is accepted only when no row matches, or
        ' when the single matching row is that customer itself. On a rejected new entry the
        ' matching phone is written back to the caller.
        Dim strSql As String
        Dim objSQL As New clsSQL
        Dim dsResult As DataSet
        strSql = " SELECT CUSTOMER_CD, NAME, PHONE FROM TBL_CUSTOMER WHERE NAME = '" & Replace(customer_name, "'", "''") & "'"
        ' A non-empty phone narrows the match. If name X exists with phone A, checking X with
        ' phone B finds 0 rows and returns True.
        If phone <> "" Then
            strSql &= " AND PHONE = '" & Replace(phone, "'", "''") & "'"
        End If
        dsResult = objSQL.SQLQuerys(strSql)
        Dim intCount As Integer
        intCount = dsResult.Tables(0).Rows.Count
        ''まだお客様を選択していません（客資登録）
        If customer_cd = "" Then
            ''パス１：重複検査
            If intCount > 0 Then
                ''重複がある
                phone = dsResult.Tables(0).Rows(0).Item("PHONE")
                ' Before returning, the PHONE of the first matching row is copied into the ByRef
                ' phone; without ORDER BY, which of several matches comes first is left to the
                ' database.
                Return False
            Else
                ''重複がない
                Return True
            End If
        Else
            ''すでにお客様を選択しました（お客様データーの修正）
            ''パス１：検査開始：重複あるかどうか
            If intCount = 1 Then

                ' CStr turns the stored code into a string, so it is compared with customer_cd as
                ' text: "12" equals 12, but "012" does not.
                If customer_cd = CStr(dsResult.Tables(0).Rows(0).Item("CUSTOMER_CD")) Then
                    ''重複がない場合（自己との）
                    Return True
                Else
                    ''重複がある（0以上、あなたとは別な人間）
                    Return False
                End If
            ElseIf intCount > 1 Then
                ' Two or more matches mean at least one other customer has this name, so the
                ' result is False even if one match is the customer itself.
                Return False
            ElseIf intCount = 0 Then
                ' No customer has this name, so renaming to it is accepted.
                Return True
            Else
            End If

        End If

    End Function
#End Region

End Module
