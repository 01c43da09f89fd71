' Builds SQL Server query strings for address lookup and customer searches, and runs each one
' through a new clsSQL instance's SQLQuerys, returning its DataSet. Every function takes the same
' two steps, building the text and then executing it, and the functions share no state, so they
' can be called in any order. Search inputs are spliced into the SQL text. Exact-match values have
' their single quotes doubled, while partial matches go through escapeStrForLikeSearch inside a
' '%...%' pattern that declares '#' as the LIKE escape character. The name, kana and code searches
' come in pairs with the same column layout: one returns constant zero introducer columns and the
' other fills them from TBL_INTRODUCER. The date-window functions take their cutoff either from
' the client clock or from the server's GETDATE().
Partial Module mdl_CunstomerSQL
    ''' <summary>
    ''' Looks up a postal code split into two parts. The parts are joined with no separator, so a
    ''' top of "123" and a bottom of "4567" match ZIP_CODE '1234567'. Each part has its single
    ''' quotes doubled before it is placed inside the quoted literal. The three address columns are
    ''' joined with +, which under SQL Server's default null handling makes ADDRESS NULL when any
    ''' one of them is NULL.
    ''' </summary>
    Public Function selectAddress(ByVal zip_code_top As String, ByVal zip_code_bottom As String) As DataSet
        Dim sql As New clsSQL
        Dim str As String

        '******************************************************************************
        '　STEP1　SQL文作成
        '******************************************************************************
        str = "SELECT TODOUFUKEN + SIKUCYOUSON + CHIMEI as ADDRESS " _
            & " FROM TBL_MST_ADDRESS " _
            & " WHERE ZIP_CODE='" + Replace(zip_code_top, "'", "''") + Replace(zip_code_bottom, "'", "''") + "'"

        '******************************************************************************
        '　STEP2　SQL実行
        '******************************************************************************
        Return sql.SQLQuerys(str)

    End Function

    ''' <summary>
    ''' Returns every column of every TBL_CUSTOMER row with no filter and no ORDER BY, so the row
    ''' order is whatever the server produces. Unlike the search functions, it does not blank the
    ''' '--' and '@' placeholder values and does not reformat BIRTHDAY.
    ''' </summary>
    Public Function selectCustomer() As DataSet
        Dim sql As New clsSQL
        Dim str As String

        '******************************************************************************
        '　STEP1　SQL文作成
        '******************************************************************************
        str = "SELECT * FROM TBL_CUSTOMER "

        '******************************************************************************
        '　STEP2　SQL実行
        '******************************************************************************
        Return sql.SQLQuerys(str)

    End Function

    ''' <summary>
    ''' Partial name search: the input is wrapped as '%value%', so it matches the text anywhere in
    ''' NAME. Results come back with the highest CUSTOMER_CD first because of ORDER BY CUSTOMER_CD
    ''' DESC.
    ''' </summary>
    Public Function selectCustomer_from_name(ByVal customer_name As String) As DataSet
        Dim sql As New clsSQL
        Dim str As String

        '******************************************************************************
        '　STEP1　SQL文作成
        '******************************************************************************
        str = "  SELECT "
        str = str + " CUSTOMER_CD,"
        str = str + " RECOGNITION_NUMBER,"
        str = str + " NAME,"
        str = str + " NAME_KANA,"
        str = str + " SEX,"
        ' Style 111 formats BIRTHDAY as yyyy/mm/dd text, so the column comes back as a string
        ' rather than a date. A NULL BIRTHDAY stays NULL.
        str = str + " CONVERT(varchar, BIRTHDAY,111) as BIRTHDAY,"
        str = str + " ZIP_CODE,"
        str = str + " ADDRESS1,"
        str = str + " ADDRESS2,"
        str = str + " PHONE,"
        '2012.04.05 ｅメール項目に　モバイル用を表示するよう追加 
        str = str + " case WHEN FAX='--' THEN '' ELSE FAX END as FAX,"
        ' Together with the FAX case above, a FAX or MOBILE stored as '--' and a MAIL stored as
        ' '@' come back as empty strings. Any other value, including NULL, passes through
        ' unchanged, because NULL = '--' is not true and falls to the ELSE branch.
        str = str + " case WHEN MOBILE='--' THEN '' ELSE MOBILE END as MOBILE,"
        str = str + " case WHEN MAIL='@' THEN '' ELSE MAIL END as MAIL,"
        str = str + " CORPORATION_KIND,"
        str = str + " MEMO,"
        str = str + " RANK,"
        str = str + " ATTRIBUTE, "
        str = str + " ATTRIBUTE1, "
        str = str + " ATTRIBUTE2, "
        str = str + " SALESMAN_CD, "
        str = str + " SALESMAN_NAME, "
        str = str + " SALESMAN_GROUP_CD, "
        str = str + " SALESMAN_GROUP_NAME, "
        ' The introducer columns are constant zeros, so this result has the same columns, in the
        ' same order, as selectCustomerFromIntroducerName, which fills them from TBL_INTRODUCER. A
        ' caller can therefore handle both results with the same column names.
        str = str + " 0 AS INTRODUCER_CD, "
        str = str + " 0 AS INTRODUCER_CUSTOMER_CD "
        ' The ESCAPE '#' clause makes a '#' in the pattern mark the next character as literal. A
        ' '%' or '_' in the input loses its wildcard meaning only when escapeStrForLikeSearch has
        ' put a '#' before it.
        str = str + " FROM TBL_CUSTOMER WHERE NAME like '%" & escapeStrForLikeSearch(customer_name) & "%' ESCAPE '#'"
        str = str + " ORDER BY CUSTOMER_CD DESC"

        '******************************************************************************
        '　STEP2　SQL実行
        '******************************************************************************
        Return sql.SQLQuerys(str)

    End Function

    'Add Start 2023/05/30 顧客名、紹介者名検索時に合体して表示する機能追加 --------------->
    ''' <summary>
    ''' 2012/11/06 追加 紹介者名より、顧客を取得するSQLの生成
    ''' </summary>
    Public Function selectCustomerByIntroducerName(ByVal introducer_name As String) As DataSet
        ' Finds customers who were introduced by someone whose resolved name contains the input.
        ' The outer query keeps the TBL_CUSTOMER rows whose CUSTOMER_CD is linked in
        ' TBL_REL_INTRODUCER to an INTRODUCER_CD that passes the name filter. The columns
        ' therefore describe the introduced customers, and the introducer columns are constant
        ' zeros as in selectCustomer_from_name.
        Dim sql As New clsSQL
        Dim str As String

        '******************************************************************************
        '　STEP1　SQL文作成
        '******************************************************************************
        str = "  SELECT "
        str = str + " A.CUSTOMER_CD,"
        str = str + " A.RECOGNITION_NUMBER,"
        str = str + " A.NAME,"
        str = str + " A.NAME_KANA,"
        str = str + " A.SEX,"
        str = str + " CONVERT(varchar, A.BIRTHDAY,111) as BIRTHDAY,"
        str = str + " A.ZIP_CODE,"
        str = str + " A.ADDRESS1,"
        str = str + " A.ADDRESS2,"
        str = str + " A.PHONE,"
        '2012.04.05 ｅメール項目に　モバイル用を表示するよう追加 
        str = str + " case WHEN A.FAX='--' THEN '' ELSE A.FAX END as FAX,"
        str = str + " case WHEN A.MOBILE='--' THEN '' ELSE A.MOBILE END as MOBILE,"
        str = str + " case WHEN A.MAIL='@' THEN '' ELSE A.MAIL END as MAIL,"
        str = str + " A.CORPORATION_KIND,"
        str = str + " A.MEMO,"
        str = str + " A.RANK,"
        str = str + " A.ATTRIBUTE, "
        str = str + " A.ATTRIBUTE1, "
        str = str + " A.ATTRIBUTE2, "
        str = str + " A.SALESMAN_CD, "
        str = str + " A.SALESMAN_NAME, "
        str = str + " A.SALESMAN_GROUP_CD, "
        str = str + " A.SALESMAN_GROUP_NAME, "
        str = str + " 0 AS INTRODUCER_CD, "
        str = str + " 0 AS INTRODUCER_CUSTOMER_CD "
        str = str + " FROM TBL_CUSTOMER A "
        str = str + " WHERE "
        ' Matching uses IN rather than a join, so a customer linked to several matching
        ' introducers is not repeated once per match.
        str = str + " A.CUSTOMER_CD IN ( "
        str = str + " SELECT CUSTOMER_CD "
        str = str + " FROM TBL_REL_INTRODUCER "
        str = str + " WHERE INTRODUCER_CD IN "
        str = str + " (SELECT SUB_TBL.INTRODUCER_CD "
        str = str + " FROM "
        ' SUB_TBL collects one name source per kind of introducer and filters them all together.
        ' This first branch takes the rows with INTRODUCER_CUSTOMER_CD = 0 and uses the name
        ' stored on TBL_INTRODUCER.
        str = str + " ( SELECT "
        str = str + " INTR.INTRODUCER_CD, "
        str = str + " INTR.NAME, "
        str = str + " INTR.NAME_KANA "
        ' Each branch starts from TBL_REL_INTRODUCER, so only introducers linked to at least one
        ' customer are considered. UNION ALL keeps duplicate rows, which does not change the
        ' result, because SUB_TBL only feeds an IN list.
        str = str + " FROM TBL_REL_INTRODUCER  RINTR "
        str = str + " INNER JOIN TBL_INTRODUCER INTR  ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD AND INTR.INTRODUCER_CUSTOMER_CD = 0 "
        str = str + " UNION ALL "
        ' The second branch covers introducers whose INTRODUCER_CUSTOMER_CD points at an existing
        ' customer, and uses that customer's NAME and NAME_KANA instead. Renaming that customer
        ' therefore changes which searches reach the customers it introduced. Extra rows from the
        ' LEFT JOIN to TBL_JOB only repeat INTRODUCER_CD values, which the IN test treats as one.
        str = str + " SELECT "
        str = str + " INTR.INTRODUCER_CD, "
        str = str + " CUS.NAME,"
        str = str + " CUS.NAME_KANA "
        str = str + " FROM "
        str = str + " TBL_REL_INTRODUCER  RINTR "
        str = str + " INNER JOIN TBL_INTRODUCER INTR  ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD AND INTR.INTRODUCER_CUSTOMER_CD <> 0 "
        str = str + " INNER JOIN TBL_CUSTOMER CUS ON CUS.CUSTOMER_CD = INTR.INTRODUCER_CUSTOMER_CD "
        str = str + " LEFT JOIN TBL_JOB JOB ON JOB.CUSTOMER_CD = CUS.CUSTOMER_CD AND JOB.FAMILY_CD = '0' "
        str = str + " UNION ALL "
        ' The third branch covers a nonzero INTRODUCER_CUSTOMER_CD that matches no TBL_CUSTOMER
        ' row, and falls back to the introducer's own NAME and NAME_KANA. Example: introducer 5
        ' with customer code 12 is matched on customer 12's name while customer 12 exists, and on
        ' its own stored name once it does not.
        str = str + "  SELECT "
        str = str + " INTR.INTRODUCER_CD, "
        str = str + " INTR.NAME, "
        str = str + " INTR.NAME_KANA "
        str = str + " FROM TBL_REL_INTRODUCER  RINTR "
        str = str + " INNER JOIN TBL_INTRODUCER INTR  ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD AND INTR.INTRODUCER_CUSTOMER_CD <> 0 "
        str = str + " AND INTR.INTRODUCER_CUSTOMER_CD NOT IN ( SELECT CUSTOMER_CD FROM TBL_CUSTOMER )) SUB_TBL "
        ' Only the NAME column of SUB_TBL is searched here. The closing parentheses that follow
        ' end the INTRODUCER_CD subquery and then the CUSTOMER_CD subquery.
        str = str + " WHERE SUB_TBL.NAME LIKE '%" & escapeStrForLikeSearch(introducer_name) & "%' ESCAPE '#')"
        str = str + " ) "
        str = str + " ORDER BY A.CUSTOMER_CD DESC"

        '******************************************************************************
        '　STEP2　SQL実行
        '******************************************************************************
        Return sql.SQLQuerys(str)

    End Function

    ''' <summary>
    ''' 2012/11/06 追加 紹介者フリガナより、顧客を取得するSQLの生成
    ''' </summary>
    Public Function selectCustomerByIntroducerNameKana(ByVal introducer_name_kana As String) As DataSet
        ' Same query as selectCustomerByIntroducerName, with identical branches and columns. The
        ' only difference is the final filter on SUB_TBL, which uses NAME_KANA; the second branch
        ' takes that value from the linked customer's NAME_KANA. A change to the union has to be
        ' made in both functions for the two searches to return matching sets.
        Dim sql As New clsSQL
        Dim str As String

        '******************************************************************************
        '　STEP1　SQL文作成
        '******************************************************************************
        str = "  SELECT "
        str = str + " A.CUSTOMER_CD,"
        str = str + " A.RECOGNITION_NUMBER,"
        str = str + " A.NAME,"
        str = str + " A.NAME_KANA,"
        str = str + " A.SEX,"
        str = str + " CONVERT(varchar, A.BIRTHDAY,111) as BIRTHDAY,"
        str = str + " A.ZIP_CODE,"
        str = str + " A.ADDRESS1,"
        str = str + " A.ADDRESS2,"
        str = str + " A.PHONE,"
        '2012.04.05 ｅメール項目に　モバイル用を表示するよう追加 
        str = str + " case WHEN A.FAX='--' THEN '' ELSE A.FAX END as FAX,"
        str = str + " case WHEN A.MOBILE='--' THEN '' ELSE A.MOBILE END as MOBILE,"
        str = str + " case WHEN A.MAIL='@' THEN '' ELSE A.MAIL END as MAIL,"
        str = str + " A.CORPORATION_KIND,"
        str = str + " A.MEMO,"
        str = str + " A.RANK,"
        str = str + " A.ATTRIBUTE, "
        str = str + " A.ATTRIBUTE1, "
        str = str + " A.ATTRIBUTE2, "
        str = str + " A.SALESMAN_CD, "
        str = str + " A.SALESMAN_NAME, "
        str = str + " A.SALESMAN_GROUP_CD, "
        str = str + " A.SALESMAN_GROUP_NAME, "
        str = str + " 0 AS INTRODUCER_CD, "
        str = str + " 0 AS INTRODUCER_CUSTOMER_CD "
        str = str + " FROM TBL_CUSTOMER A "
        str = str + " WHERE "
        str = str + " A.CUSTOMER_CD IN ( "
        str = str + " SELECT CUSTOMER_CD "
        str = str + " FROM TBL_REL_INTRODUCER "
        str = str + " WHERE INTRODUCER_CD IN "
        str = str + " (SELECT SUB_TBL.INTRODUCER_CD "
        str = str + " FROM "
        str = str + " ( SELECT "
        str = str + " INTR.INTRODUCER_CD, "
        str = str + " INTR.NAME, "
        str = str + " INTR.NAME_KANA "
        str = str + " FROM TBL_REL_INTRODUCER  RINTR "
        str = str + " INNER JOIN TBL_INTRODUCER INTR  ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD AND INTR.INTRODUCER_CUSTOMER_CD = 0 "
        str = str + " UNION ALL "
        str = str + " SELECT "
        str = str + " INTR.INTRODUCER_CD, "
        str = str + " CUS.NAME,"
        str = str + " CUS.NAME_KANA "
        str = str + " FROM "
        str = str + " TBL_REL_INTRODUCER  RINTR "
        str = str + " INNER JOIN TBL_INTRODUCER INTR  ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD AND INTR.INTRODUCER_CUSTOMER_CD <> 0 "
        str = str + " INNER JOIN TBL_CUSTOMER CUS ON CUS.CUSTOMER_CD = INTR.INTRODUCER_CUSTOMER_CD "
        str = str + " LEFT JOIN TBL_JOB JOB ON JOB.CUSTOMER_CD = CUS.CUSTOMER_CD AND JOB.FAMILY_CD = '0' "
        str = str + " UNION ALL "
        str = str + "  SELECT "
        str = str + " INTR.INTRODUCER_CD, "
        str = str + " INTR.NAME, "
        str = str + " INTR.NAME_KANA "
        str = str + " FROM TBL_REL_INTRODUCER  RINTR "
        str = str + " INNER JOIN TBL_INTRODUCER INTR  ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD AND INTR.INTRODUCER_CUSTOMER_CD <> 0 "
        str = str + " AND INTR.INTRODUCER_CUSTOMER_CD NOT IN ( SELECT CUSTOMER_CD FROM TBL_CUSTOMER )) SUB_TBL "
        str = str + " WHERE SUB_TBL.NAME_KANA LIKE '%" & escapeStrForLikeSearch(introducer_name_kana) & "%' ESCAPE '#')"
        str = str + " ) "
        str = str + " ORDER BY A.CUSTOMER_CD DESC"

        '******************************************************************************
        '　STEP2　SQL実行
        '******************************************************************************
        Return sql.SQLQuerys(str)
    End Function
    'Add End 2023/05/30 顧客名、紹介者名検索時に合体して表示する機能追加 <---------------

    '*****　ADD START  2018/06/07　*****
    '*** 内容　顧客・紹介者検索機能追加　　
    Public Function selectCustomerFromIntroducerName(ByVal customer_name As String) As DataSet
        ' Same name filter and ordering as selectCustomer_from_name. Here, though, the LEFT JOIN
        ' fills the introducer columns from any TBL_INTRODUCER row whose INTRODUCER_CUSTOMER_CD
        ' equals this customer's code, that is, where the customer is itself registered as an
        ' introducer.
        Dim sql As New clsSQL
        Dim str As String

        '******************************************************************************
        '　STEP1　SQL文作成
        '******************************************************************************
        str = "  SELECT "
        str = str + " A.CUSTOMER_CD,"
        str = str + " A.RECOGNITION_NUMBER,"
        str = str + " A.NAME,"
        str = str + " A.NAME_KANA,"
        str = str + " A.SEX,"
        str = str + " CONVERT(varchar, A.BIRTHDAY,111) as BIRTHDAY,"
        str = str + " A.ZIP_CODE,"
        str = str + " A.ADDRESS1,"
        str = str + " A.ADDRESS2,"
        str = str + " A.PHONE,"
        '2012.04.05 ｅメール項目に　モバイル用を表示するよう追加 
        str = str + " case WHEN A.FAX='--' THEN '' ELSE A.FAX END as FAX,"
        str = str + " case WHEN A.MOBILE='--' THEN '' ELSE A.MOBILE END as MOBILE,"
        str = str + " case WHEN A.MAIL='@' THEN '' ELSE A.MAIL END as MAIL,"
        str = str + " A.CORPORATION_KIND,"
        str = str + " A.MEMO,"
        str = str + " A.RANK,"
        str = str + " A.ATTRIBUTE, "
        str = str + " A.ATTRIBUTE1, "
        str = str + " A.ATTRIBUTE2, "
        str = str + " A.SALESMAN_CD, "
        str = str + " A.SALESMAN_NAME, "
        str = str + " A.SALESMAN_GROUP_CD, "
        str = str + " A.SALESMAN_GROUP_NAME, "
        ' ISNULL turns the missing side of the LEFT JOIN into 0. A customer with no matching
        ' TBL_INTRODUCER row therefore gets INTRODUCER_CD 0 and INTRODUCER_CUSTOMER_CD 0, the same
        ' values the non-joining search returns.
        str = str + " ISNULL(B.INTRODUCER_CD,0) AS INTRODUCER_CD, "
        str = str + " ISNULL(B.INTRODUCER_CUSTOMER_CD,0) AS INTRODUCER_CUSTOMER_CD "
        str = str + " FROM TBL_CUSTOMER A "
        ' If several TBL_INTRODUCER rows carry the same INTRODUCER_CUSTOMER_CD, the customer is
        ' returned once for each such row, each time with that row's INTRODUCER_CD.
        str = str + " LEFT JOIN TBL_INTRODUCER B ON A.CUSTOMER_CD = B.INTRODUCER_CUSTOMER_CD "
        str = str + " WHERE A.NAME like '%" & escapeStrForLikeSearch(customer_name) & "%' ESCAPE '#'"
        str = str + " ORDER BY A.CUSTOMER_CD DESC"

        '******************************************************************************
        '　STEP2　SQL実行
        '******************************************************************************
        Return sql.SQLQuerys(str)

    End Function

    ''' <summary>
    ''' Kana counterpart of selectCustomer_from_name. It has the same columns, placeholder blanking
    ''' and ordering, with the '%value%' pattern applied to NAME_KANA instead of NAME.
    ''' </summary>
    Public Function selectCustomer_from_kana(ByVal customer_kana As String) As DataSet
        Dim sql As New clsSQL
        Dim str As String

        '******************************************************************************
        '　STEP1　SQL文作成
        '******************************************************************************
        str = "  SELECT "
        str = str + " CUSTOMER_CD,"
        str = str + " RECOGNITION_NUMBER,"
        str = str + " NAME,"
        str = str + " NAME_KANA,"
        str = str + " SEX,"
        str = str + " CONVERT(varchar, BIRTHDAY,111) as BIRTHDAY,"
        str = str + " ZIP_CODE,"
        str = str + " ADDRESS1,"
        str = str + " ADDRESS2,"
        str = str + " PHONE,"
        '2012.04.05 ｅメール項目に　モバイル用を表示するよう追加 
        str = str + " case WHEN FAX='--' THEN '' ELSE FAX END as FAX,"
        str = str + " case WHEN MOBILE='--' THEN '' ELSE MOBILE END as MOBILE,"
        str = str + " case WHEN MAIL='@' THEN '' ELSE MAIL END as MAIL,"
        str = str + " CORPORATION_KIND,"
        str = str + " MEMO,"
        str = str + " RANK,"
        str = str + " ATTRIBUTE, "
        str = str + " ATTRIBUTE1, "
        str = str + " ATTRIBUTE2, "
        str = str + " SALESMAN_CD, "
        str = str + " SALESMAN_NAME, "
        str = str + " SALESMAN_GROUP_CD, "
        str = str + " SALESMAN_GROUP_NAME, "
        str = str + " 0 AS INTRODUCER_CD, "
        str = str + " 0 AS INTRODUCER_CUSTOMER_CD "
        str = str + " FROM TBL_CUSTOMER WHERE NAME_KANA like '%" & escapeStrForLikeSearch(customer_kana) & "%' ESCAPE '#'"
        str = str + " ORDER BY CUSTOMER_CD DESC"

        '******************************************************************************
        '　STEP2　SQL実行
        '******************************************************************************
        Return sql.SQLQuerys(str)

    End Function

    ''' <summary>
    ''' Kana counterpart of selectCustomerFromIntroducerName. The introducer columns are filled
    ''' through the same LEFT JOIN, so a customer appears once for each TBL_INTRODUCER row that
    ''' carries its code, or once with zeros when there is none.
    ''' </summary>
    Public Function selectCustomerFromIntroducerKana(ByVal customer_kana As String) As DataSet
        Dim sql As New clsSQL
        Dim str As String

        '******************************************************************************
        '　STEP1　SQL文作成
        '******************************************************************************
        str = "  SELECT "
        str = str + " A.CUSTOMER_CD,"
        str = str + " A.RECOGNITION_NUMBER,"
        str = str + " A.NAME,"
        str = str + " A.NAME_KANA,"
        str = str + " A.SEX,"
        str = str + " CONVERT(varchar, A.BIRTHDAY,111) as BIRTHDAY,"
        str = str + " A.ZIP_CODE,"
        str = str + " A.ADDRESS1,"
        str = str + " A.ADDRESS2,"
        str = str + " A.PHONE,"
        '2012.04.05 ｅメール項目に　モバイル用を表示するよう追加 
        str = str + " case WHEN A.FAX='--' THEN '' ELSE A.FAX END as FAX,"
        str = str + " case WHEN A.MOBILE='--' THEN '' ELSE A.MOBILE END as MOBILE,"
        str = str + " case WHEN A.MAIL='@' THEN '' ELSE A.MAIL END as MAIL,"
        str = str + " A.CORPORATION_KIND,"
        str = str + " A.MEMO,"
        str = str + " A.RANK,"
        str = str + " A.ATTRIBUTE, "
        str = str + " A.ATTRIBUTE1, "
        str = str + " A.ATTRIBUTE2, "
        str = str + " A.SALESMAN_CD, "
        str = str + " A.SALESMAN_NAME, "
        str = str + " A.SALESMAN_GROUP_CD, "
        str = str + " A.SALESMAN_GROUP_NAME, "
        str = str + " ISNULL(B.INTRODUCER_CD,0) AS INTRODUCER_CD, "
        str = str + " ISNULL(B.INTRODUCER_CUSTOMER_CD,0) AS INTRODUCER_CUSTOMER_CD "
        str = str + " FROM TBL_CUSTOMER A "
        str = str + " LEFT JOIN TBL_INTRODUCER B ON A.CUSTOMER_CD = B.INTRODUCER_CUSTOMER_CD "
        str = str + " WHERE A.NAME_KANA like '%" & escapeStrForLikeSearch(customer_kana) & "%' ESCAPE '#'"
        str = str + " ORDER BY A.CUSTOMER_CD DESC"

        '******************************************************************************
        '　STEP2　SQL実行
        '******************************************************************************
        Return sql.SQLQuerys(str)

    End Function

    ''' <summary>
    ''' Partial match on CUSTOMER_CD, because the code is used as a LIKE pattern. An input of 12
    ''' returns codes such as 12, 112 and 1203, not only the exact code. selectCustomer_from_cd is
    ''' the exact-match lookup.
    ''' </summary>
    Public Function selectCustomer_from_code(ByVal customer_code As String) As DataSet
        Dim sql As New clsSQL
        Dim str As String

        '******************************************************************************
        '　STEP1　SQL文作成
        '******************************************************************************
        str = "  SELECT "
        str = str + " CUSTOMER_CD,"
        str = str + " RECOGNITION_NUMBER,"
        str = str + " NAME,"
        str = str + " NAME_KANA,"
        str = str + " SEX,"
        str = str + " CONVERT(varchar, BIRTHDAY,111) as BIRTHDAY,"
        str = str + " ZIP_CODE,"
        str = str + " ADDRESS1,"
        str = str + " ADDRESS2,"
        str = str + " PHONE,"
        '2012.04.05 ｅメール項目に　モバイル用を表示するよう追加 
        str = str + " case WHEN FAX='--' THEN '' ELSE FAX END as FAX,"
        str = str + " case WHEN MOBILE='--' THEN '' ELSE MOBILE END as MOBILE,"
        str = str + " case WHEN MAIL='@' THEN '' ELSE MAIL END as MAIL,"
        str = str + " CORPORATION_KIND,"
        str = str + " MEMO,"
        str = str + " RANK,"
        str = str + " ATTRIBUTE, "
        str = str + " ATTRIBUTE1, "
        str = str + " ATTRIBUTE2, "
        str = str + " SALESMAN_CD, "
        str = str + " SALESMAN_NAME, "
        str = str + " SALESMAN_GROUP_CD, "
        str = str + " SALESMAN_GROUP_NAME, "
        str = str + " 0 AS INTRODUCER_CD, "
        str = str + " 0 AS INTRODUCER_CUSTOMER_CD "
        str = str + " FROM TBL_CUSTOMER WHERE CUSTOMER_CD like '%" & escapeStrForLikeSearch(customer_code) & "%' ESCAPE '#'"
        str = str + " ORDER BY CUSTOMER_CD DESC"

        '******************************************************************************
        '　STEP2　SQL実行
        '******************************************************************************
        Return sql.SQLQuerys(str)

    End Function

    ''' <summary>
    ''' Code counterpart of selectCustomerFromIntroducerName. It uses the same partial LIKE matching
    ''' on CUSTOMER_CD as selectCustomer_from_code, with the introducer columns taken from the LEFT
    ''' JOIN and set to 0 where no row exists.
    ''' </summary>
    Public Function selectCustomerFromIntroducerCode(ByVal customer_code As String) As DataSet
        Dim sql As New clsSQL
        Dim str As String

        '******************************************************************************
        '　STEP1　SQL文作成
        '******************************************************************************
        str = "  SELECT "
        str = str + " A.CUSTOMER_CD,"
        str = str + " A.RECOGNITION_NUMBER,"
        str = str + " A.NAME,"
        str = str + " A.NAME_KANA,"
        str = str + " A.SEX,"
        str = str + " CONVERT(varchar, A.BIRTHDAY,111) as BIRTHDAY,"
        str = str + " A.ZIP_CODE,"
        str = str + " A.ADDRESS1,"
        str = str + " A.ADDRESS2,"
        str = str + " A.PHONE,"
        '2012.04.05 ｅメール項目に　モバイル用を表示するよう追加 
        str = str + " case WHEN A.FAX='--' THEN '' ELSE A.FAX END as FAX,"
        str = str + " case WHEN A.MOBILE='--' THEN '' ELSE A.MOBILE END as MOBILE,"
        str = str + " case WHEN A.MAIL='@' THEN '' ELSE A.MAIL END as MAIL,"
        str = str + " A.CORPORATION_KIND,"
        str = str + " A.MEMO,"
        str = str + " A.RANK,"
        str = str + " A.ATTRIBUTE, "
        str = str + " A.ATTRIBUTE1, "
        str = str + " A.ATTRIBUTE2, "
        str = str + " A.SALESMAN_CD, "
        str = str + " A.SALESMAN_NAME, "
        str = str + " A.SALESMAN_GROUP_CD, "
        str = str + " A.SALESMAN_GROUP_NAME, "
        str = str + " ISNULL(B.INTRODUCER_CD,0) AS INTRODUCER_CD, "
        str = str + " ISNULL(B.INTRODUCER_CUSTOMER_CD,0) AS INTRODUCER_CUSTOMER_CD "
        str = str + " FROM TBL_CUSTOMER A "
        str = str + " LEFT JOIN TBL_INTRODUCER B ON A.CUSTOMER_CD = B.INTRODUCER_CUSTOMER_CD "
        str = str + " WHERE A.CUSTOMER_CD like '%" & escapeStrForLikeSearch(customer_code) & "%' ESCAPE '#'"
        str = str + " ORDER BY A.CUSTOMER_CD DESC"

        '******************************************************************************
        '　STEP2　SQL実行
        '******************************************************************************
        Return sql.SQLQuerys(str)

    End Function

    '**********  ADD START 2015/08/21 ************
    Public Function selectDeliveryCustomer(ByVal year As Integer, ByVal month As Integer) As DataSet
        ' Returns customers with at least one TBL_BUSINESS row whose DELIVERY_DATE is on or after
        ' a cutoff computed on the client from year and month. DISTINCT collapses the one row per
        ' matching business down to one row per customer, since only customer columns are
        ' selected. Unlike the searches, the result has no salesman or introducer columns.
        Dim sql As New clsSQL
        Dim str As String

        ' Now reads the local clock of the machine running the program, not the database server's,
        ' so the cutoff depends on that machine's date.
        Dim day As DateTime = Now

        '年と月を減算する
        day = day.AddYears(-1 * year)
        ' Years are subtracted before months, so year 1 and month 6 give a cutoff eighteen months
        ' before now. Zero for both keeps today's date, and negative arguments move the cutoff
        ' into the future because of the -1 multiplier.
        day = day.AddMonths(-1 * month)

        str = "SELECT "
        str = str + "distinct "
        str = str + "cus.CUSTOMER_CD,"
        str = str + "cus.RECOGNITION_NUMBER,"
        str = str + "cus.NAME,"
        str = str + "cus.NAME_KANA,"
        str = str + "cus.SEX,"
        str = str + "CONVERT(varchar, cus.BIRTHDAY,111) as BIRTHDAY,"
        str = str + "cus.ZIP_CODE,"
        str = str + "cus.ADDRESS1,"
        str = str + "cus.ADDRESS2,"
        str = str + "cus.PHONE,"
        str = str + "case WHEN cus.FAX='--' THEN '' ELSE cus.FAX END as FAX,"
        str = str + "case WHEN cus.MOBILE='--' THEN '' ELSE cus.MOBILE END as MOBILE,"
        str = str + "case WHEN cus.MAIL='@' THEN '' ELSE cus.MAIL END as MAIL,"
        str = str + "cus.CORPORATION_KIND,"
        str = str + "cus.MEMO,"
        str = str + "cus.RANK,"
        str = str + "cus.Attribute,"
        str = str + "cus.ATTRIBUTE1,"
        str = str + "cus.ATTRIBUTE2 "
        str = str + "FROM TBL_CUSTOMER cus "
        str = str + "INNER JOIN TBL_BUSINESS bus ON cus.CUSTOMER_CD = bus.CUSTOMER_CD "
        ' Only the date part of the cutoff goes into the text literal compared with DELIVERY_DATE.
        ' In a .NET custom format string, '/' stands for the current culture's date separator, so
        ' the literal follows the machine's regional settings. The >= test includes deliveries
        ' dated on the cutoff day itself.
        str = str + " AND bus.DELIVERY_DATE >= '" + day.ToString("yyyy/MM/dd") + "'"
        str = str + " ORDER BY CUSTOMER_CD DESC"

        Return sql.SQLQuerys(str)
    End Function

    ''' <summary>
    ''' Returns customers whose most recent order is older than the cutoff. The subquery joins each
    ''' business to its orders, drops orders with no ORDER_DATE, groups the rest by customer, and
    ''' keeps the customers whose latest ORDER_DATE is before the cutoff. The outer query then reads
    ''' those customers' rows with the same columns as selectDeliveryCustomer.
    ''' </summary>
    Public Function selectNotConstructCustomer(ByVal year As Integer, ByVal month As Integer) As DataSet
        Dim sql As New clsSQL
        Dim str As String

        Dim day As DateTime = Now

        '年と月を減算する
        day = day.AddYears(-1 * year)
        ' Same client-side cutoff as selectDeliveryCustomer: years are subtracted first, then
        ' months, starting from the local clock.
        day = day.AddMonths(-1 * month)

        str = "  SELECT "
        str = str + " DISTINCT "
        str = str + " CUS.CUSTOMER_CD,"
        str = str + " CUS.RECOGNITION_NUMBER,"
        str = str + " CUS.NAME,"
        str = str + " CUS.NAME_KANA,"
        str = str + " CUS.SEX,"
        str = str + " CONVERT(VARCHAR, CUS.BIRTHDAY,111) AS BIRTHDAY,"
        str = str + " CUS.ZIP_CODE,"
        str = str + " CUS.ADDRESS1,"
        str = str + " CUS.ADDRESS2,"
        str = str + " CUS.PHONE,"
        str = str + " CASE WHEN CUS.FAX='--' THEN '' ELSE CUS.FAX END AS FAX,"
        str = str + " CASE WHEN CUS.MOBILE='--' THEN '' ELSE CUS.MOBILE END AS MOBILE,"
        str = str + " CASE WHEN CUS.MAIL='@' THEN '' ELSE CUS.MAIL END AS MAIL,"
        str = str + " CUS.CORPORATION_KIND,"
        str = str + " CUS.MEMO,"
        str = str + " CUS.RANK,"
        str = str + " CUS.ATTRIBUTE,"
        str = str + " CUS.ATTRIBUTE1,"
        str = str + " CUS.ATTRIBUTE2 "
        str = str + " FROM TBL_CUSTOMER CUS "
        str = str + " WHERE "
        str = str + " CUS.CUSTOMER_CD IN "
        str = str + " (SELECT "
        str = str + " A.CUSTOMER_CD "
        str = str + " FROM "
        str = str + " TBL_BUSINESS A "
        str = str + " INNER JOIN TBL_ORDER B ON A.BUSINESS_CD = B.BUSINESS_CD "
        ' Customers with no orders at all, or whose orders all lack an ORDER_DATE, never reach the
        ' GROUP BY, so they are never returned.
        str = str + " WHERE B.ORDER_DATE IS NOT NULL "
        str = str + " GROUP BY A.CUSTOMER_CD "
        ' The strict < means an order dated on the cutoff day keeps the customer out. Example:
        ' with year 0 and month 3, a customer whose last order was four months ago is listed. A
        ' customer with an order two months ago is not listed, even if it also has older orders,
        ' because only the MAX counts.
        str = str + " HAVING MAX(B.ORDER_DATE) < '" + day.ToString("yyyy/MM/dd") + "')"
        str = str + " ORDER BY CUS.CUSTOMER_CD DESC "

        Return sql.SQLQuerys(str)
    End Function
    '**********  ADD END 2015/08/21 ************

    Public Function selectCustomer_from_cd(ByVal customer_cd As String) As DataSet
        ' Exact lookup of one customer by code that also returns the customer's job details.
        ' Single quotes in the code are doubled before it is placed inside the quoted literal, and
        ' no ORDER BY is applied.
        Dim sql As New clsSQL
        Dim str As String

        '******************************************************************************
        '　STEP1　SQL文作成
        '******************************************************************************
        str = " SELECT "
        str = str + " CUS.CUSTOMER_CD,"
        str = str + " CUS.RECOGNITION_NUMBER,"
        str = str + " CUS.NAME,"
        str = str + " CUS.NAME_KANA,"
        str = str + " CUS.SEX,"
        str = str + " CONVERT(VARCHAR, CUS.BIRTHDAY,111) AS BIRTHDAY,"
        str = str + " CUS.ZIP_CODE,"
        str = str + " CUS.ADDRESS1,"
        str = str + " CUS.ADDRESS2,"
        str = str + " CUS.PHONE,"
        '2012.04.09 ｅメール項目に　モバイル用を表示するよう追加 
        str = str + " CASE WHEN CUS.FAX='--' THEN '' ELSE CUS.FAX END AS FAX,"
        str = str + " CASE WHEN CUS.MOBILE='--' THEN '' ELSE CUS.MOBILE END AS MOBILE,"
        str = str + " CASE WHEN CUS.MAIL='@' THEN '' ELSE CUS.MAIL END AS MAIL,"
        str = str + " CUS.CORPORATION_KIND,"
        str = str + " CUS.MEMO,"
        str = str + " CUS.RANK,"
        str = str + " CUS.ATTRIBUTE, "
        str = str + " CUS.ATTRIBUTE1, "
        str = str + " CUS.ATTRIBUTE2, "
        str = str + " CUS.SALESMAN_CD, "
        str = str + " CUS.SALESMAN_NAME, "
        str = str + " CUS.SALESMAN_GROUP_CD, "
        str = str + " CUS.SALESMAN_GROUP_NAME, "
        ' The JOB_ aliases keep the job's ZIP_CODE, ADDRESS1, ADDRESS2, PHONE, FAX, MAIL and MEMO
        ' apart from the customer's columns of the same names in the returned table.
        str = str + " JOB.OCCUPATION AS JOB_OCCUPATION, "
        str = str + " JOB.COMPANY_NAME AS JOB_COMPANY_NAME, "
        str = str + " JOB.SECTION AS JOB_SECTION, "
        str = str + " JOB.POST AS JOB_POST, "
        str = str + " JOB.ZIP_CODE AS JOB_ZIP_CODE, "
        str = str + " JOB.ADDRESS1 AS JOB_ADDRESS1, "
        str = str + " JOB.ADDRESS2 AS JOB_ADDRESS2, "
        str = str + " JOB.PHONE AS JOB_PHONE, "
        str = str + " JOB.DIRECT_TEL AS JOB_DIRECT_TEL, "
        str = str + " JOB.FAX AS JOB_FAX, "
        str = str + " JOB.MAIL AS JOB_MAIL, "
        str = str + " JOB.MEMO AS JOB_MEMO "
        str = str + " FROM "
        str = str + " TBL_CUSTOMER CUS "
        ' The LEFT JOIN keeps a customer with no matching job row and returns NULL in every JOB_
        ' column. Only job rows with FAMILY_CD '0' are joined, and each such row adds one result
        ' row for the customer.
        str = str + " LEFT JOIN TBL_JOB JOB ON JOB.CUSTOMER_CD = CUS.CUSTOMER_CD AND JOB.FAMILY_CD = '0' "
        str = str + " WHERE CUS.CUSTOMER_CD ='" & Replace(customer_cd, "'", "''") & "'"

        '******************************************************************************
        '　STEP2　SQL実行
        '******************************************************************************
        Return sql.SQLQuerys(str)

    End Function

    ''' <summary>
    ''' Returns customers with a TBL_CUSTOMER_HISTORY entry whose BUSINESS_DATE falls between the
    ''' date that is day days before the server's GETDATE() and today's date. Val reads the leading
    ''' number of the text, so "7" gives a seven-day lookback, while text with no leading digits
    ''' gives 0 and leaves only today's date. Both bounds are yyyy/mm/dd strings and are compared
    ''' inclusively.
    ''' </summary>
    Public Function selectCustomer_from_BusinessDate(ByVal day As String) As DataSet
        Dim sql As New clsSQL
        Dim str As String

        '******************************************************************************
        '　STEP1　SQL文作成
        '******************************************************************************
        str = "SELECT distinct cus.* FROM TBL_CUSTOMER cus "
        ' distinct cus.* returns every customer column once per customer, however many history
        ' rows fall inside the window. The placeholder blanking and BIRTHDAY formatting used
        ' elsewhere are not applied here.
        str = str + " INNER JOIN TBL_CUSTOMER_HISTORY his ON  his.CUSTOMER_CD = cus.CUSTOMER_CD "
        str = str + " AND his.BUSINESS_DATE >= CONVERT(varchar(20),DATEADD(d," & "-" & Val(day) & ",GETDATE()),111 ) "
        str = str + " AND his.BUSINESS_DATE <=CONVERT(varchar(20),GETDATE(),111 )"
        str = str + " ORDER BY cus.CUSTOMER_CD DESC"

        '******************************************************************************
        '　STEP2　SQL実行
        '******************************************************************************
        Return sql.SQLQuerys(str)

    End Function

    ''' <summary>
    ''' Lists customers having a business with STATUS 1, received within the last 14 days by server
    ''' time, whose estimate has an ESTIMATE_MONEY of 0 or NULL. The estimate join is INNER, so a
    ''' business with no TBL_ESTIMATE row does not qualify, and DISTINCT reduces several qualifying
    ''' businesses to one row per customer.
    ''' </summary>
    Public Function selectCustomer_from_2Week() As DataSet
        Dim sql As New clsSQL
        Dim str As String

        '******************************************************************************
        '　STEP1　SQL文作成
        '******************************************************************************
        str = "SELECT distinct "
        str = str + "cus.CUSTOMER_CD,"
        str = str + "cus.RECOGNITION_NUMBER,"
        str = str + "cus.NAME,"
        str = str + "cus.NAME_KANA,"
        str = str + "cus.SEX,"
        str = str + "CONVERT(varchar, cus.BIRTHDAY,111) as BIRTHDAY,"
        str = str + "cus.ZIP_CODE,"
        str = str + "cus.ADDRESS1,"
        str = str + "cus.ADDRESS2,"
        str = str + "cus.PHONE,"
        str = str + "case WHEN cus.FAX='--' THEN '' ELSE cus.FAX END as FAX,"
        str = str + "case WHEN cus.MOBILE='--' THEN '' ELSE cus.MOBILE END as MOBILE,"
        str = str + "case WHEN cus.MAIL='@' THEN '' ELSE cus.MAIL END as MAIL,"
        str = str + "cus.CORPORATION_KIND,"
        str = str + "cus.MEMO,"
        str = str + "cus.RANK,"
        str = str + "cus.Attribute,"
        str = str + "cus.ATTRIBUTE1,"
        str = str + "cus.ATTRIBUTE2 "
        str = str + " FROM TBL_CUSTOMER cus "
        str = str + " INNER JOIN TBL_BUSINESS bui ON bui.CUSTOMER_CD=cus.CUSTOMER_CD  "
        str = str + " AND STATUS=1 "
        ' RECEPTIONIST_DATE is bounded by the dates 14 days ago and today, both written as style
        ' 111 text. A business received 15 days ago falls below the lower bound and is excluded.
        str = str + " AND bui.RECEPTIONIST_DATE >=CONVERT(varchar(20),DATEADD(d,-14,GETDATE()),111 ) "
        str = str + " AND bui.RECEPTIONIST_DATE <=CONVERT(varchar(20),GETDATE(),111 ) "
        str = str + " INNER JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = bui.BUSINESS_CD "
        ' The parentheses keep the OR inside the join condition, so either a zero or a missing
        ' amount qualifies without loosening the other join conditions.
        str = str + " AND ( est.ESTIMATE_MONEY = 0 or est.ESTIMATE_MONEY is null)"
        str = str + " ORDER BY cus.CUSTOMER_CD DESC"

        '******************************************************************************
        '　STEP2　SQL実行
        '******************************************************************************
        Return sql.SQLQuerys(str)

    End Function

    ''' <summary>
    ''' Partial match on RECOGNITION_NUMBER, using the same '%value%' pattern and '#' escape as the
    ''' other searches. Its columns stop at SALESMAN_GROUP_NAME, so unlike the name, kana and code
    ''' searches it returns no INTRODUCER_CD or INTRODUCER_CUSTOMER_CD columns.
    ''' </summary>
    Public Function selectCustomer_from_RecognitionNumber(ByVal recognition_number As String) As DataSet
        Dim sql As New clsSQL
        Dim str As String

        '******************************************************************************
        '　STEP1　SQL文作成
        '******************************************************************************
        str = "SELECT "
        str = str + "CUSTOMER_CD,"
        str = str + "RECOGNITION_NUMBER,"
        str = str + "NAME,"
        str = str + "NAME_KANA,"
        str = str + "SEX,"
        str = str + "CONVERT(varchar, BIRTHDAY,111) as BIRTHDAY,"
        str = str + "ZIP_CODE,"
        str = str + "ADDRESS1,"
        str = str + "ADDRESS2,"
        str = str + "PHONE,"
        '2012.04.05 ｅメール項目に　モバイル用を表示するよう追加 
        str = str + "case WHEN FAX='--' THEN '' ELSE FAX END as FAX,"
        str = str + "case WHEN MOBILE='--' THEN '' ELSE MOBILE END as MOBILE,"
        str = str + "case WHEN MAIL='@' THEN '' ELSE MAIL END as MAIL,"
        str = str + "CORPORATION_KIND,"
        str = str + "MEMO,"
        str = str + "RANK,"
        str = str + "ATTRIBUTE, "
        str = str + "ATTRIBUTE1, "
        str = str + "ATTRIBUTE2, "
        str = str + "SALESMAN_CD, "
        str = str + "SALESMAN_NAME, "
        str = str + "SALESMAN_GROUP_CD, "
        str = str + "SALESMAN_GROUP_NAME "
        str = str + " FROM TBL_CUSTOMER WHERE RECOGNITION_NUMBER like '%" & escapeStrForLikeSearch(recognition_number) & "%' ESCAPE '#'"
        str = str + " ORDER BY CUSTOMER_CD DESC"

        '******************************************************************************
        '　STEP2　SQL実行
        '******************************************************************************
        Return sql.SQLQuerys(str)

    End Function

End Module
