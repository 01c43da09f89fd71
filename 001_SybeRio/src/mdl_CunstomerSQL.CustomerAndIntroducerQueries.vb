' Builds SQL Server statements as strings for the customer master and its related introducer,
' house and family records, and runs them through a new clsSQL or a caller-supplied clsSQLEX. Read
' functions return the DataSet from SQLQuerys unchanged. Write functions return the Integer from
' SQLExec, treat only 1 as success, and log the full statement otherwise. Text values are embedded
' as quoted literals after their single quotes are doubled or after passing through escapeStr, and
' LIKE searches pass through escapeStrForLikeSearch with '#' declared as the escape character.
' insertCommon takes its new key from getCustomerCd, and both insertCommon and the longer
' updateCommon overload fill the salesman columns from mdl_businessSQL.getPersonInfo.
Option Strict Off
Option Explicit On
Imports System.Math
Imports System.Data.SqlClient

Partial Module mdl_CunstomerSQL
    ''' <summary>
    ''' Finds customers who own a house whose COMMON_ID contains the given text anywhere. The WHERE
    ''' test on B.COMMON_ID discards the LEFT JOIN's unmatched rows, so customers with no house
    ''' never appear. DISTINCT collapses a customer who matches through several houses into one row.
    ''' An empty argument gives the pattern '%%', which matches every house with a non-NULL
    ''' COMMON_ID.
    ''' </summary>
    Function selectCustomer_from_HouseCommonId(ByVal house_common_id As String) As DataSet
        '共通IDから検索

        Dim cSql As New clsSQL
        Dim strSQL As String

        strSQL = " SELECT DISTINCT "
        strSQL = strSQL & " A.CUSTOMER_CD,"
        strSQL = strSQL & " A.RECOGNITION_NUMBER,"
        strSQL = strSQL & " A.NAME,"
        strSQL = strSQL & " A.NAME_KANA,"
        strSQL = strSQL & " A.SEX,"
        ' Style 111 formats the date as yyyy/mm/dd text; a NULL birthday stays NULL.
        strSQL = strSQL & " CONVERT(varchar, A.BIRTHDAY,111) as BIRTHDAY,"
        strSQL = strSQL & " A.ZIP_CODE,"
        strSQL = strSQL & " A.ADDRESS1,"
        strSQL = strSQL & " A.ADDRESS2,"
        strSQL = strSQL & " A.PHONE,"
        ' These CASE expressions map the exact values '--' and '@' to '', so callers receive a
        ' blank string when a fax, mobile or mail field holds only that text.
        strSQL = strSQL & " CASE WHEN A.FAX='--' THEN '' ELSE A.FAX END AS FAX,"
        strSQL = strSQL & " CASE WHEN A.MOBILE='--' THEN '' ELSE A.MOBILE END AS MOBILE,"
        strSQL = strSQL & " CASE WHEN A.MAIL='@' THEN '' ELSE A.MAIL END AS MAIL,"
        strSQL = strSQL & " A.CORPORATION_KIND,"
        strSQL = strSQL & " A.MEMO,"
        strSQL = strSQL & " A.RANK,"
        strSQL = strSQL & " A.ATTRIBUTE, "
        strSQL = strSQL & " A.ATTRIBUTE1, "
        strSQL = strSQL & " A.ATTRIBUTE2, "
        strSQL = strSQL & " A.SALESMAN_CD, "
        strSQL = strSQL & " A.SALESMAN_NAME, "
        strSQL = strSQL & " A.SALESMAN_GROUP_CD, "
        strSQL = strSQL & " A.SALESMAN_GROUP_NAME "
        strSQL = strSQL & " FROM TBL_CUSTOMER A "
        strSQL = strSQL & " LEFT JOIN TBL_HOUSE B ON A.CUSTOMER_CD = B.CUSTOMER_CD "
        ' ESCAPE '#' makes SQL Server read a '#' in the pattern as marking the next character as
        ' literal, so the output of escapeStrForLikeSearch is interpreted by that rule.
        strSQL = strSQL & " WHERE B.COMMON_ID LIKE '%" & escapeStrForLikeSearch(house_common_id) & "%' ESCAPE '#'"

        ' Highest customer codes come first, which under getCustomerCd's max-plus-one numbering
        ' are the most recently assigned.
        strSQL = strSQL & " ORDER BY A.CUSTOMER_CD DESC"

        Return cSql.SQLQuerys(strSQL)
    End Function
    ''' <summary>
    ''' Returns customers whose summed LAST_ORDER_MONEY, taken over all orders of all their
    ''' businesses, is at least the given amount. Unlike the house search, it does not return the
    ''' salesman columns.
    ''' </summary>
    Function selectOrderMoney(ByVal money As String) As DataSet
        '金額から検索

        Dim cSql As New clsSQL
        Dim strSQL As String

        ' Non-numeric input such as "abc" falls back to "0", so CDbl below cannot throw and the
        ' threshold becomes 0.
        If IsNumeric(money) = False Then
            money = "0"
        End If

        strSQL = "SELECT distinct "
        strSQL = strSQL & "cus.CUSTOMER_CD,"
        strSQL = strSQL & "cus.RECOGNITION_NUMBER,"
        strSQL = strSQL & "cus.NAME,"
        strSQL = strSQL & "cus.NAME_KANA,"
        strSQL = strSQL & "cus.SEX,"
        strSQL = strSQL & "CONVERT(varchar, cus.BIRTHDAY,111) as BIRTHDAY,"
        strSQL = strSQL & "cus.ZIP_CODE,"
        strSQL = strSQL & "cus.ADDRESS1,"
        strSQL = strSQL & "cus.ADDRESS2,"
        strSQL = strSQL & "cus.PHONE,"
        strSQL = strSQL & "case WHEN cus.FAX='--' THEN '' ELSE cus.FAX END as FAX,"
        strSQL = strSQL & "case WHEN cus.MOBILE='--' THEN '' ELSE cus.MOBILE END as MOBILE,"
        strSQL = strSQL & "case WHEN cus.MAIL='@' THEN '' ELSE cus.MAIL END as MAIL,"
        strSQL = strSQL & "cus.CORPORATION_KIND,"
        strSQL = strSQL & "cus.MEMO,"
        strSQL = strSQL & "cus.RANK,"
        strSQL = strSQL & "cus.Attribute,"
        strSQL = strSQL & "cus.ATTRIBUTE1,"
        strSQL = strSQL & "cus.ATTRIBUTE2 "
        strSQL = strSQL & "FROM TBL_CUSTOMER cus "
        strSQL = strSQL & "WHERE CUSTOMER_CD IN "
        strSQL = strSQL & "(SELECT "
        strSQL = strSQL & " bus.CUSTOMER_CD "
        strSQL = strSQL & " FROM TBL_BUSINESS bus "
        ' The LEFT JOIN keeps businesses with no order, and SUM ignores their NULL amounts. A
        ' customer whose businesses have no orders at all sums to NULL, and NULL >= 0 is not true,
        ' so that customer is left out even with a zero threshold.
        strSQL = strSQL & " LEFT JOIN TBL_ORDER ord ON bus.BUSINESS_CD = ord.BUSINESS_CD "
        strSQL = strSQL & " GROUP BY bus.CUSTOMER_CD "
        ' Formatting with the invariant culture always writes '.' as the decimal separator, so
        ' 12000.5 appears as 12000.5 in the SQL whatever the current locale.
        strSQL = strSQL & "HAVING sum(LAST_ORDER_MONEY) >= " & CDbl(money).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"

        strSQL = strSQL & " ORDER BY cus.CUSTOMER_CD DESC"

        Return cSql.SQLQuerys(strSQL)
    End Function
    ''' <summary>
    ''' Returns introducer rows whose NAME contains the text anywhere; empty input matches every
    ''' non-NULL NAME. There is no ORDER BY, so row order is up to the server.
    ''' </summary>
    Function selectIntroducer_name(ByVal introducer_name As String) As DataSet
        '名前から検索

        Dim cSql As New clsSQL
        Dim strSQL As String

        strSQL = "SELECT *"
        strSQL = strSQL & " FROM TBL_INTRODUCER "
        strSQL = strSQL & "WHERE NAME like '%" & escapeStrForLikeSearch(introducer_name) & "%' ESCAPE '#'"

        Return cSql.SQLQuerys(strSQL)
    End Function
    ''' <summary>
    ''' Applies the same partial-match search as selectIntroducer_name to NAME_KANA.
    ''' </summary>
    Function selectIntroducer_kana(ByVal introducer_kana As String) As DataSet
        '名前から検索

        Dim cSql As New clsSQL
        Dim strSQL As String

        strSQL = "SELECT *"
        strSQL = strSQL & " FROM TBL_INTRODUCER "
        strSQL = strSQL & "WHERE NAME_KANA like '%" & escapeStrForLikeSearch(introducer_kana) & "%' ESCAPE '#'"

        Return cSql.SQLQuerys(strSQL)
    End Function

    ''' <summary>
    ''' Lists every introducer linked to a customer through TBL_REL_INTRODUCER by merging three
    ''' UNION ALL branches that split on INTRODUCER_CUSTOMER_CD. A zero code uses the introducer's
    ''' own columns in TBL_INTRODUCER. A non-zero code with a matching customer takes name, contact
    ''' and job details from TBL_CUSTOMER and TBL_JOB. A non-zero code with no such customer falls
    ''' back to TBL_INTRODUCER. Every branch must list the same columns in the same order, because
    ''' UNION ALL pairs them by position and takes the names from the first branch.
    ''' </summary>
    Function selectIntroducer(ByVal CUSTOMER_CD As String) As DataSet

        Dim cSql As New clsSQL
        Dim strSQL As String

        '***** 名前対応 *****
        strSQL = "  SELECT "
        strSQL = strSQL & " INTR.INTRODUCER_CD, "
        ' A zero code becomes '' and any other code is converted to text, so the column is varchar
        ' in all three branches. For example, 42 becomes '42' and 0 becomes ''.
        strSQL = strSQL & " CASE WHEN INTR.INTRODUCER_CUSTOMER_CD = 0 THEN '' ELSE CONVERT(VARCHAR,INTR.INTRODUCER_CUSTOMER_CD) END AS INTRODUCER_CUSTOMER_CD, "
        strSQL = strSQL & " INTR.NAME, "
        strSQL = strSQL & " INTR.NAME_KANA, "
        strSQL = strSQL & " CASE WHEN INTR.ZIP_CODE='-' THEN '' ELSE INTR.ZIP_CODE END AS ZIP_CODE,"
        strSQL = strSQL & " INTR.ADDRESS1, "
        strSQL = strSQL & " INTR.ADDRESS2, "
        strSQL = strSQL & " CASE WHEN INTR.PHONE='--' THEN '' ELSE INTR.PHONE END AS PHONE,"
        strSQL = strSQL & " CASE WHEN INTR.MOBILE='--' THEN '' ELSE INTR.MOBILE END AS MOBILE,"
        strSQL = strSQL & " CASE WHEN INTR.FAX='--' THEN '' ELSE INTR.FAX END AS FAX,"
        strSQL = strSQL & " INTR.MEMO, "
        strSQL = strSQL & " INTR.JOB_OCCUPATION, "
        strSQL = strSQL & " INTR.JOB_COMPANY_NAME, "
        strSQL = strSQL & " INTR.JOB_SECTION, "
        strSQL = strSQL & " INTR.JOB_POST, "
        strSQL = strSQL & " INTR.JOB_ZIP_CODE, "
        strSQL = strSQL & " INTR.JOB_ADDRESS1, "
        strSQL = strSQL & " INTR.JOB_ADDRESS2, "
        strSQL = strSQL & " INTR.JOB_PHONE, "
        strSQL = strSQL & " INTR.JOB_DIRECT_TEL, "
        strSQL = strSQL & " INTR.JOB_FAX, "
        strSQL = strSQL & " INTR.JOB_MAIL, "
        strSQL = strSQL & " INTR.JOB_MEMO "
        strSQL = strSQL & " FROM TBL_REL_INTRODUCER  RINTR "
        ' The zero test sits in the join condition; with an INNER JOIN this filters the same way
        ' as a WHERE test would.
        strSQL = strSQL & " INNER JOIN TBL_INTRODUCER INTR " & _
            " ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD" & _
            " AND INTR.INTRODUCER_CUSTOMER_CD = 0 "
        strSQL = strSQL & " WHERE " & _
            "RINTR.CUSTOMER_CD ='" & Replace(CUSTOMER_CD, "'", "''") & "'"

        ' UNION ALL keeps duplicates. The three branches' conditions on INTRODUCER_CUSTOMER_CD
        ' exclude one another, so no introducer is drawn from two branches.
        strSQL = strSQL & " UNION ALL "

        strSQL = strSQL & " SELECT "
        strSQL = strSQL & " INTR.INTRODUCER_CD, "
        strSQL = strSQL & " CASE WHEN INTR.INTRODUCER_CUSTOMER_CD = 0 THEN '' ELSE CONVERT(VARCHAR,INTR.INTRODUCER_CUSTOMER_CD) END AS INTRODUCER_CUSTOMER_CD, "
        strSQL = strSQL & " CUS.NAME,"
        strSQL = strSQL & " CUS.NAME_KANA,"
        strSQL = strSQL & " CASE WHEN CUS.ZIP_CODE='-' THEN '' ELSE CUS.ZIP_CODE END AS ZIP_CODE,"
        strSQL = strSQL & " CUS.ADDRESS1,"
        strSQL = strSQL & " CUS.ADDRESS2,"
        strSQL = strSQL & " CASE WHEN CUS.PHONE='--' THEN '' ELSE CUS.PHONE END AS PHONE,"
        strSQL = strSQL & " CASE WHEN CUS.MOBILE='--' THEN '' ELSE CUS.MOBILE END AS MOBILE,"
        strSQL = strSQL & " CASE WHEN CUS.FAX='--' THEN '' ELSE CUS.FAX END AS FAX,"
        strSQL = strSQL & " CUS.MEMO,"
        strSQL = strSQL & " JOB.OCCUPATION AS JOB_OCCUPATION, "
        strSQL = strSQL & " JOB.COMPANY_NAME AS JOB_COMPANY_NAME, "
        strSQL = strSQL & " JOB.SECTION AS JOB_SECTION, "
        strSQL = strSQL & " JOB.POST AS JOB_POST, "
        strSQL = strSQL & " JOB.ZIP_CODE AS JOB_ZIP_CODE, "
        strSQL = strSQL & " JOB.ADDRESS1 AS JOB_ADDRESS1, "
        strSQL = strSQL & " JOB.ADDRESS2 AS JOB_ADDRESS2, "
        strSQL = strSQL & " JOB.PHONE AS JOB_PHONE, "
        strSQL = strSQL & " JOB.DIRECT_TEL AS JOB_DIRECT_TEL, "
        strSQL = strSQL & " JOB.FAX AS JOB_FAX, "
        strSQL = strSQL & " JOB.MAIL AS JOB_MAIL, "
        strSQL = strSQL & " JOB.MEMO AS JOB_MEMO "
        strSQL = strSQL & " FROM "
        strSQL = strSQL & " TBL_REL_INTRODUCER  RINTR "
        strSQL = strSQL & " INNER JOIN TBL_INTRODUCER INTR " & _
            " ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD" & _
            " AND INTR.INTRODUCER_CUSTOMER_CD <> 0 "
        strSQL = strSQL & " INNER JOIN TBL_CUSTOMER CUS ON CUS.CUSTOMER_CD = INTR.INTRODUCER_CUSTOMER_CD "
        ' Only the job row with FAMILY_CD '0' is joined; a customer without one still appears,
        ' with NULL job columns.
        strSQL = strSQL & " LEFT JOIN TBL_JOB JOB ON JOB.CUSTOMER_CD = CUS.CUSTOMER_CD AND JOB.FAMILY_CD = '0' "
        strSQL = strSQL & " WHERE " & _
            "RINTR.CUSTOMER_CD ='" & Replace(CUSTOMER_CD, "'", "''") & "'"

        strSQL = strSQL & " UNION ALL "

        strSQL = strSQL & "  SELECT "
        strSQL = strSQL & " INTR.INTRODUCER_CD, "
        strSQL = strSQL & " CASE WHEN INTR.INTRODUCER_CUSTOMER_CD = 0 THEN '' ELSE CONVERT(VARCHAR,INTR.INTRODUCER_CUSTOMER_CD) END AS INTRODUCER_CUSTOMER_CD, "
        strSQL = strSQL & " INTR.NAME, "
        strSQL = strSQL & " INTR.NAME_KANA, "
        strSQL = strSQL & " CASE WHEN INTR.ZIP_CODE='-' THEN '' ELSE INTR.ZIP_CODE END AS ZIP_CODE,"
        strSQL = strSQL & " INTR.ADDRESS1, "
        strSQL = strSQL & " INTR.ADDRESS2, "
        strSQL = strSQL & " CASE WHEN INTR.PHONE='--' THEN '' ELSE INTR.PHONE END AS PHONE,"
        strSQL = strSQL & " CASE WHEN INTR.MOBILE='--' THEN '' ELSE INTR.MOBILE END AS MOBILE,"
        strSQL = strSQL & " CASE WHEN INTR.FAX='--' THEN '' ELSE INTR.FAX END AS FAX,"
        strSQL = strSQL & " INTR.MEMO, "
        strSQL = strSQL & " INTR.JOB_OCCUPATION, "
        strSQL = strSQL & " INTR.JOB_COMPANY_NAME, "
        strSQL = strSQL & " INTR.JOB_SECTION, "
        strSQL = strSQL & " INTR.JOB_POST, "
        strSQL = strSQL & " INTR.JOB_ZIP_CODE, "
        strSQL = strSQL & " INTR.JOB_ADDRESS1, "
        strSQL = strSQL & " INTR.JOB_ADDRESS2, "
        strSQL = strSQL & " INTR.JOB_PHONE, "
        strSQL = strSQL & " INTR.JOB_DIRECT_TEL, "
        strSQL = strSQL & " INTR.JOB_FAX, "
        strSQL = strSQL & " INTR.JOB_MAIL, "
        strSQL = strSQL & " INTR.JOB_MEMO "
        strSQL = strSQL & " FROM TBL_REL_INTRODUCER  RINTR "
        strSQL = strSQL & " INNER JOIN TBL_INTRODUCER INTR " & _
            " ON INTR.INTRODUCER_CD = RINTR.INTRODUCER_CD" & _
            " AND INTR.INTRODUCER_CUSTOMER_CD <> 0 "
        ' This branch takes only non-zero codes that match no TBL_CUSTOMER row, which is the
        ' complement of the second branch.
        strSQL = strSQL & " AND INTR.INTRODUCER_CUSTOMER_CD NOT IN ( SELECT CUSTOMER_CD FROM TBL_CUSTOMER ) "

        strSQL = strSQL & " WHERE " & _
            "RINTR.CUSTOMER_CD ='" & Replace(CUSTOMER_CD, "'", "''") & "'"

        Return cSql.SQLQuerys(strSQL)
    End Function
    ''' <summary>
    ''' Looks up introducer rows by the customer code they point to. Phone, fax, mobile and zip are
    ''' returned raw, without the blanking used in selectIntroducer.
    ''' </summary>
    Function selectIntroducer_customer_cd(ByVal introducer_customer_cd As String) As DataSet
        '紹介者の顧客ID検索

        Dim cSql As New clsSQL
        Dim strSQL As String

        strSQL = "SELECT "
        strSQL = strSQL & "INTRODUCER_CD,INTRODUCER_CUSTOMER_CD,NAME,NAME_KANA,"
        strSQL = strSQL & "ZIP_CODE, ADDRESS1, ADDRESS2, PHONE, FAX, MOBILE, MEMO"
        strSQL = strSQL & " FROM TBL_INTRODUCER  "
        strSQL = strSQL & " WHERE INTRODUCER_CUSTOMER_CD='" & Replace(introducer_customer_cd, "'", "''") & "' "

        Return cSql.SQLQuerys(strSQL)
    End Function

    ''' <summary>
    ''' Gives the name, phone, fax, zip and address of each introducer of a customer.
    ''' Customer-linked introducers are read from TBL_CUSTOMER and zero-code introducers from
    ''' TBL_INTRODUCER. A non-zero code with no customer row matches neither branch and is not
    ''' returned. Placeholder values are not blanked as they are in selectIntroducer.
    ''' </summary>
    Function selectIntroducerFormCustomer(ByVal customer_cd As String) As DataSet
        'お客様登録／変更の紹介者情報

        Dim cSql As New clsSQL
        Dim strSQL As String

        strSQL = " SELECT"
        strSQL = strSQL + " C.NAME, "
        strSQL = strSQL + " C.PHONE, "
        strSQL = strSQL + " C.FAX, "
        strSQL = strSQL + " C.ZIP_CODE, "
        strSQL = strSQL + " C.ADDRESS1, "
        strSQL = strSQL + " C.ADDRESS2 "
        strSQL = strSQL + " FROM "
        strSQL = strSQL + " TBL_REL_INTRODUCER AS A INNER JOIN"
        strSQL = strSQL + " TBL_INTRODUCER AS B ON A.INTRODUCER_CD = B.INTRODUCER_CD INNER JOIN"
        strSQL = strSQL + " TBL_CUSTOMER AS C ON B.INTRODUCER_CUSTOMER_CD = C.CUSTOMER_CD "
        strSQL = strSQL & " WHERE " & _
            "A.CUSTOMER_CD='" & Replace(customer_cd, "'", "''") & "' "

        strSQL = strSQL + " UNION ALL "

        strSQL = strSQL + " SELECT"
        strSQL = strSQL + " B.NAME, "
        strSQL = strSQL + " B.PHONE, "
        strSQL = strSQL + " B.FAX, "
        strSQL = strSQL + " B.ZIP_CODE, "
        strSQL = strSQL + " B.ADDRESS1, "
        strSQL = strSQL + " B.ADDRESS2 "
        strSQL = strSQL + " FROM "
        strSQL = strSQL + " TBL_REL_INTRODUCER AS A INNER JOIN"
        strSQL = strSQL + " TBL_INTRODUCER AS B ON A.INTRODUCER_CD = B.INTRODUCER_CD "
        strSQL = strSQL + " AND B.INTRODUCER_CUSTOMER_CD = 0 "
        strSQL = strSQL & " WHERE " & _
            "A.CUSTOMER_CD='" & Replace(customer_cd, "'", "''") & "' "

        Return cSql.SQLQuerys(strSQL)
    End Function

    ''' <summary>
    ''' Fetches all columns of the introducer with the given INTRODUCER_CD, compared as a quoted
    ''' literal after any single quote in it is doubled.
    ''' </summary>
    Function selectIntroducer_Introducer_cd(ByVal introducer_cd As String) As DataSet
        '紹介者コード検索

        Dim cSql As New clsSQL
        Dim strSQL As String

        strSQL = "SELECT * "
        strSQL = strSQL & " FROM TBL_INTRODUCER  "
        strSQL = strSQL & " WHERE INTRODUCER_CD='" & Replace(introducer_cd, "'", "''") & "' "

        Return cSql.SQLQuerys(strSQL)
    End Function

    ''' <summary>
    ''' Returns the introducer view of one customer from the customer master, with blanked
    ''' placeholders and job columns shaped like the second branch of selectIntroducer, but without
    ''' the two code columns.
    ''' </summary>
    Function selectIntroducerByRefCustomerCd(ByVal CUSTOMER_CD As String) As DataSet
        '顧客マスタが存在する紹介者

        Dim cSql As New clsSQL
        Dim strSQL As String

        strSQL = " SELECT "
        strSQL = strSQL & " CUS.NAME,"
        strSQL = strSQL & " CUS.NAME_KANA,"
        strSQL = strSQL & " CASE WHEN CUS.ZIP_CODE='-' THEN '' ELSE CUS.ZIP_CODE END AS ZIP_CODE,"
        strSQL = strSQL & " CUS.ADDRESS1,"
        strSQL = strSQL & " CUS.ADDRESS2,"
        strSQL = strSQL & " CASE WHEN CUS.PHONE='--' THEN '' ELSE CUS.PHONE END AS PHONE,"
        strSQL = strSQL & " CASE WHEN CUS.MOBILE='--' THEN '' ELSE CUS.MOBILE END AS MOBILE,"
        strSQL = strSQL & " CASE WHEN CUS.FAX='--' THEN '' ELSE CUS.FAX END AS FAX,"
        strSQL = strSQL & " CUS.MEMO,"
        strSQL = strSQL & " JOB.OCCUPATION AS JOB_OCCUPATION, "
        strSQL = strSQL & " JOB.COMPANY_NAME AS JOB_COMPANY_NAME, "
        strSQL = strSQL & " JOB.SECTION AS JOB_SECTION, "
        strSQL = strSQL & " JOB.POST AS JOB_POST, "
        strSQL = strSQL & " JOB.ZIP_CODE AS JOB_ZIP_CODE, "
        strSQL = strSQL & " JOB.ADDRESS1 AS JOB_ADDRESS1, "
        strSQL = strSQL & " JOB.ADDRESS2 AS JOB_ADDRESS2, "
        strSQL = strSQL & " JOB.PHONE AS JOB_PHONE, "
        strSQL = strSQL & " JOB.DIRECT_TEL AS JOB_DIRECT_TEL, "
        strSQL = strSQL & " JOB.FAX AS JOB_FAX, "
        strSQL = strSQL & " JOB.MAIL AS JOB_MAIL, "
        strSQL = strSQL & " JOB.MEMO AS JOB_MEMO "
        strSQL = strSQL & " FROM "
        strSQL = strSQL & " TBL_CUSTOMER CUS "
        ' Uses the same FAMILY_CD '0' job join as selectIntroducer; when there is no job row, the
        ' JOB_ columns are NULL.
        strSQL = strSQL & " LEFT JOIN TBL_JOB JOB ON JOB.CUSTOMER_CD = CUS.CUSTOMER_CD AND JOB.FAMILY_CD = '0' "
        strSQL = strSQL & " WHERE CUS.CUSTOMER_CD ='" & Replace(CUSTOMER_CD, "'", "''") & "'"

        Return cSql.SQLQuerys(strSQL)
    End Function

    ''' <summary>
    ''' Returns all houses of a customer; with no ORDER BY, row order is up to the server.
    ''' </summary>
    Function selectHouse(ByVal coustomer_cd As String) As DataSet
        '住宅検索

        Dim cSql As New clsSQL
        Dim strSQL As String

        strSQL = "SELECT * FROM TBL_HOUSE WHERE CUSTOMER_CD = '" & Replace(coustomer_cd, "'", "''") & "'"

        Return cSql.SQLQuerys(strSQL)
    End Function

    ''' <summary>
    ''' Works like the one-argument selectHouse but sorts by HOUSE_CD descending.
    ''' </summary>
    Function selectHouseForReport(ByVal coustomer_cd As String) As DataSet
        '住宅検索

        Dim cSql As New clsSQL
        Dim strSQL As String

        strSQL = "SELECT * FROM TBL_HOUSE WHERE CUSTOMER_CD = '" & Replace(coustomer_cd, "'", "''") & "' ORDER BY HOUSE_CD DESC"

        Return cSql.SQLQuerys(strSQL)
    End Function

    ''' <summary>
    ''' Narrows the house lookup to one HOUSE_CD of the customer.
    ''' </summary>
    Function selectHouse(ByVal coustomer_cd As String, ByVal house_cd As String) As DataSet
        '住宅検索

        Dim cSql As New clsSQL
        Dim strSQL As String

        strSQL = "SELECT * FROM TBL_HOUSE WHERE CUSTOMER_CD = '" & Replace(coustomer_cd, "'", "''") & "' AND HOUSE_CD='" & Replace(house_cd, "'", "''") & "'"

        Return cSql.SQLQuerys(strSQL)
    End Function

    ''' <summary>
    ''' Inserts a new customer row and returns SQLExec's result, 1 on success. CUSTOMER_CD is ByRef
    ''' and is overwritten with the code from getCustomerCd before the INSERT, so whatever the
    ''' caller passed is ignored and the caller reads back the new code. The statement runs on the
    ''' caller's clsSQLEX rather than on a new clsSQL.
    ''' </summary>
    Function insertCommon(ByRef cSql As clsSQLEX, ByRef CUSTOMER_CD As String, ByVal RECOGNITION_NUMBER As String, ByVal NAME As String, ByVal NAME_KANA As String, _
                          ByVal SEX As String, ByVal BIRTHDAY As String, ByVal ZIP_CODE As String, ByVal ADDRESS As String, ByVal ADDRESS2 As String, _
                          ByVal PHONE As String, ByVal FAX As String, ByVal MOBILE As String, ByVal MAIL As String, _
                          ByVal CORPORATION_KIND As String, ByVal MEMO As String, ByVal rank As String, ByVal attribute As String, ByVal CUS_SALESMAN_CD As String, _
                          ByVal attribute1 As String, ByVal attribute2 As String) As Integer
        '基本情報を登録する

        Dim person As clsPerson
        ' Resolves the salesman code to a clsPerson whose code, name, group code and group name
        ' are copied into the customer row as text.
        person = mdl_businessSQL.getPersonInfo(CUS_SALESMAN_CD)

        ' The new code is the current maximum plus one; see getCustomerCd.
        CUSTOMER_CD = getCustomerCd()

        Dim strSQL As String
        Dim rtn As Integer
        Dim ret As Integer

        strSQL = "INSERT INTO TBL_CUSTOMER("
        strSQL = strSQL & "CUSTOMER_CD,"
        strSQL = strSQL & "RECOGNITION_NUMBER,"
        strSQL = strSQL & "NAME,"
        strSQL = strSQL & "NAME_KANA,"
        strSQL = strSQL & "SEX,"
        strSQL = strSQL & "BIRTHDAY,"
        strSQL = strSQL & "ZIP_CODE,"
        strSQL = strSQL & "ADDRESS1,"
        strSQL = strSQL & "ADDRESS2,"
        strSQL = strSQL & "PHONE,"
        strSQL = strSQL & "FAX,"
        strSQL = strSQL & "MOBILE,"
        strSQL = strSQL & "MAIL,"
        strSQL = strSQL & "CORPORATION_KIND,"
        strSQL = strSQL & "MEMO,"
        strSQL = strSQL & "RANK,"
        strSQL = strSQL & "ATTRIBUTE,"
        strSQL = strSQL & "ATTRIBUTE1,"
        strSQL = strSQL & "ATTRIBUTE2,"
        strSQL = strSQL & "SALESMAN_CD,"
        strSQL = strSQL & "SALESMAN_NAME,"
        strSQL = strSQL & "SALESMAN_GROUP_CD,"
        strSQL = strSQL & "SALESMAN_GROUP_NAME)"

        strSQL = strSQL & "VALUES ("
        strSQL = strSQL & "'" & CUSTOMER_CD & "',"
        strSQL = strSQL & "'" & escapeStr(RECOGNITION_NUMBER) & "',"
        strSQL = strSQL & "'" & escapeStr(NAME) & "',"
        strSQL = strSQL & "'" & escapeStr(NAME_KANA) & "',"

        strSQL = strSQL & "'" & Replace(SEX, "'", "''") & "',"

        ' Both an empty string and exactly "//" store a NULL birthday; any other text is passed to
        ' SQL Server to convert.
        If BIRTHDAY = "" Or BIRTHDAY = "//" Then
            strSQL = strSQL & "NULL,"
        Else
            strSQL = strSQL & "'" & Replace(BIRTHDAY, "'", "''") & "',"
        End If

        strSQL = strSQL & "'" & Replace(ZIP_CODE, "'", "''") & "',"
        strSQL = strSQL & "'" & escapeStr(ADDRESS) & "',"
        strSQL = strSQL & "'" & escapeStr(ADDRESS2) & "',"
        strSQL = strSQL & "'" & Replace(PHONE, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(FAX, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(MOBILE, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(MAIL, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(CORPORATION_KIND, "'", "''") & "',"
        strSQL = strSQL & "'" & escapeStr(MEMO) & "',"
        strSQL = strSQL & "'" & escapeStr(rank) & "',"
        strSQL = strSQL & "'" & escapeStr(attribute) & "',"
        strSQL = strSQL & "'" & escapeStr(attribute1) & "',"
        strSQL = strSQL & "'" & escapeStr(attribute2) & "',"
        strSQL = strSQL & "'" & escapeStr(person.person_cd) & "',"
        strSQL = strSQL & "'" & escapeStr(person.person_name) & "',"
        strSQL = strSQL & "'" & escapeStr(person.group_cd) & "',"
        strSQL = strSQL & "'" & escapeStr(person.group_name) & "'"
        strSQL = strSQL & ")"

        rtn = cSql.SQLExec(strSQL)


        ' Any result other than 1 writes the full statement to the error log. The value is
        ' returned either way, so the caller decides how to react.
        If rtn = 1 Then
            '正常終了
            ret = rtn
        Else
            'エラーログ出力
            Dim errLog As New clsLog
            errLog.outErrLog("[顧客基本情報登録エラー] " & strSQL)
            ret = rtn
        End If

        Return ret

    End Function

    ''' <summary>
    ''' Updates the basic customer fields through its own new clsSQL. Unlike the overload that takes
    ''' clsSQLEX, it leaves ATTRIBUTE1, ATTRIBUTE2 and the four salesman columns unchanged.
    ''' </summary>
    Function updateCommon(ByVal CUSTOMER_CD As String, ByVal RECOGNITION_NUMBER As String, ByVal NAME As String, ByVal NAME_KANA As String, ByVal SEX As String, _
                          ByVal BIRTHDAY As String, ByVal ZIP_CODE As String, ByVal ADDRESS As String, ByVal ADDRESS2 As String, _
                          ByVal PHONE As String, ByVal FAX As String, ByVal MOBILE As String, ByVal MAIL As String, _
                          ByVal CORPORATION_KIND As String, ByVal MEMO As String, ByVal rank As String, ByVal attribute As String) As Integer
        'Optionalの二重定義

        Dim cSql As New clsSQL
        Dim strSQL As String
        Dim rtn As Integer
        Dim ret As Integer

        strSQL = "UPDATE TBL_CUSTOMER SET "
        strSQL = strSQL & "RECOGNITION_NUMBER='" & escapeStr(RECOGNITION_NUMBER) & "',"
        strSQL = strSQL & "NAME='" & escapeStr(NAME) & "',"
        strSQL = strSQL & "NAME_KANA='" & Replace(NAME_KANA, "'", "''") & "',"
        strSQL = strSQL & "ZIP_CODE='" & Replace(ZIP_CODE, "'", "''") & "',"
        strSQL = strSQL & "ADDRESS1='" & escapeStr(ADDRESS) & "',"
        strSQL = strSQL & "ADDRESS2='" & escapeStr(ADDRESS2) & "',"
        strSQL = strSQL & "PHONE='" & Replace(PHONE, "'", "''") & "',"
        strSQL = strSQL & "MOBILE='" & Replace(MOBILE, "'", "''") & "',"
        strSQL = strSQL & "FAX='" & Replace(FAX, "'", "''") & "',"
        strSQL = strSQL & "MAIL='" & Replace(MAIL, "'", "''") & "',"

        ' Only an empty string becomes NULL here. "//" is sent as a literal date, unlike in
        ' insertCommon and the other updateCommon.
        If BIRTHDAY = "" Then
            strSQL = strSQL & "BIRTHDAY=NULL,"
        Else
            strSQL = strSQL & "BIRTHDAY='" & Replace(BIRTHDAY, "'", "''") & "',"
        End If

        strSQL = strSQL & "SEX='" & Replace(SEX, "'", "''") & "',"
        strSQL = strSQL & "CORPORATION_KIND='" & Replace(CORPORATION_KIND, "'", "''") & "',"
        strSQL = strSQL & "MEMO='" & escapeStr(MEMO) & "',"
        strSQL = strSQL & "RANK='" & escapeStr(rank) & "',"
        strSQL = strSQL & "ATTRIBUTE='" & escapeStr(attribute) & "'"
        strSQL = strSQL & " WHERE CUSTOMER_CD='" & Replace(CUSTOMER_CD, "'", "''") & "'"

        ' Returns the value from SQLExec; anything other than 1 is logged together with the
        ' statement.
        rtn = cSql.SQLExec(strSQL)

        If rtn = 1 Then
            '正常終了
            ret = rtn
        Else
            'エラーログ出力
            Dim errLog As New clsLog
            errLog.outErrLog("[顧客基本情報更新エラー] " & strSQL)
            ret = rtn
        End If

        Return ret


    End Function

    ''' <summary>
    ''' Sets only RANK for one customer on the caller's clsSQLEX and returns SQLExec's result,
    ''' logging the statement when it is not 1.
    ''' </summary>
    Function updateCustomerRankByCusCd(ByRef cSql As clsSQLEX, ByVal customer_cd As String, ByVal rank As String) As Integer
        '顧客マスタのランクを更新します

        Dim strSQL As String
        Dim rtn As Integer

        strSQL = " UPDATE TBL_CUSTOMER SET "
        strSQL = strSQL + " RANK = '" & escapeStr(rank) & "' "
        strSQL = strSQL + " WHERE CUSTOMER_CD = '" & Replace(customer_cd, "'", "''") & "' "

        rtn = cSql.SQLExec(strSQL)

        If rtn = 1 Then
            '正常終了
        Else
            'エラーログ出力
            Dim errLog As New clsLog
            errLog.outErrLog("[顧客ランク更新エラー] " & strSQL)
        End If

        Return rtn

    End Function

    ''' <summary>
    ''' Writes the value into one of three attribute columns, chosen by attribute_type, and returns
    ''' SQLExec's result.
    ''' </summary>
    Function updateCustomerAttributeByCusCd(ByRef cSql As clsSQLEX, ByVal customer_cd As String, ByVal attribute As String, ByVal attribute_type As String) As Integer
        '顧客マスタの属性を更新します

        Dim strSQL As String
        Dim rtn As Integer

        strSQL = " UPDATE TBL_CUSTOMER SET "
        ' 1 selects ATTRIBUTE, 2 selects ATTRIBUTE1 and 3 selects ATTRIBUTE2, so "2" updates
        ' ATTRIBUTE1. CInt throws on a non-numeric string before any SQL runs. Any other number
        ' adds no assignment, leaving SET directly followed by WHERE.
        Select Case CInt(attribute_type)
            Case 1
                strSQL = strSQL & " ATTRIBUTE = '" & escapeStr(attribute) & "' "
            Case 2
                strSQL = strSQL & " ATTRIBUTE1 = '" & escapeStr(attribute) & "' "
            Case 3
                strSQL = strSQL & " ATTRIBUTE2 = '" & escapeStr(attribute) & "' "
        End Select

        strSQL = strSQL + " WHERE CUSTOMER_CD = '" & Replace(customer_cd, "'", "''") & "' "

        rtn = cSql.SQLExec(strSQL)

        If rtn = 1 Then
            '正常終了
        Else
            'エラーログ出力
            Dim errLog As New clsLog
            errLog.outErrLog("[顧客属性更新エラー] " & strSQL)
        End If

        Return rtn

    End Function

    ''' <summary>
    ''' Performs a full update of a customer's basic data on the caller's clsSQLEX, including
    ''' ATTRIBUTE1, ATTRIBUTE2 and the salesman columns. The salesman columns are refreshed from
    ''' getPersonInfo, so they follow the given salesman code.
    ''' </summary>
    Function updateCommon(ByRef cSql As clsSQLEX, ByVal CUSTOMER_CD As String, ByVal RECOGNITION_NUMBER As String, ByVal NAME As String, ByVal NAME_KANA As String, _
                         ByVal SEX As String, ByVal BIRTHDAY As String, ByVal ZIP_CODE As String, ByVal ADDRESS As String, ByVal ADDRESS2 As String, _
                         ByVal PHONE As String, ByVal FAX As String, ByVal MOBILE As String, ByVal MAIL As String, _
                         ByVal CORPORATION_KIND As String, ByVal MEMO As String, ByVal rank As String, ByVal attribute As String, _
                         ByVal CUS_SALESMAN_CD As String, _
                         ByVal attribute1 As String, ByVal attribute2 As String) As Integer
        '基本情報を更新する

        Dim person As clsPerson
        person = mdl_businessSQL.getPersonInfo(CUS_SALESMAN_CD)

        Dim strSQL As String
        Dim rtn As Integer
        Dim ret As Integer


        strSQL = "UPDATE TBL_CUSTOMER SET "
        strSQL = strSQL & "RECOGNITION_NUMBER='" & escapeStr(RECOGNITION_NUMBER) & "',"
        strSQL = strSQL & "NAME='" & escapeStr(NAME) & "',"
        strSQL = strSQL & "NAME_KANA='" & Replace(NAME_KANA, "'", "''") & "',"
        strSQL = strSQL & "ZIP_CODE='" & Replace(ZIP_CODE, "'", "''") & "',"
        strSQL = strSQL & "ADDRESS1='" & escapeStr(ADDRESS) & "',"
        strSQL = strSQL & "ADDRESS2='" & escapeStr(ADDRESS2) & "',"
        strSQL = strSQL & "PHONE='" & Replace(PHONE, "'", "''") & "',"
        strSQL = strSQL & "MOBILE='" & Replace(MOBILE, "'", "''") & "',"
        strSQL = strSQL & "FAX='" & Replace(FAX, "'", "''") & "',"
        strSQL = strSQL & "MAIL='" & Replace(MAIL, "'", "''") & "',"

        ' Applies the same NULL rule as insertCommon: both "" and "//" clear the birthday.
        If BIRTHDAY = "" Or BIRTHDAY = "//" Then
            strSQL = strSQL & "BIRTHDAY=NULL,"
        Else
            strSQL = strSQL & "BIRTHDAY='" & Replace(BIRTHDAY, "'", "''") & "',"
        End If

        strSQL = strSQL & "SEX='" & Replace(SEX, "'", "''") & "',"
        strSQL = strSQL & "CORPORATION_KIND='" & Replace(CORPORATION_KIND, "'", "''") & "',"
        strSQL = strSQL & "MEMO='" & escapeStr(MEMO) & "',"
        strSQL = strSQL & "RANK='" & escapeStr(rank) & "',"
        strSQL = strSQL & "ATTRIBUTE = '" & escapeStr(attribute) & "',"
        strSQL = strSQL & "ATTRIBUTE1 = '" & escapeStr(attribute1) & "',"
        strSQL = strSQL & "ATTRIBUTE2 = '" & escapeStr(attribute2) & "',"
        strSQL = strSQL & "SALESMAN_CD = '" & escapeStr(person.person_cd) & "',"
        strSQL = strSQL & "SALESMAN_NAME='" & escapeStr(person.person_name) & "',"
        strSQL = strSQL & "SALESMAN_GROUP_CD='" & escapeStr(person.group_cd) & "',"
        strSQL = strSQL & "SALESMAN_GROUP_NAME='" & escapeStr(person.group_name) & "'"

        ' The row is matched on the existing code, so unlike insertCommon this never changes the
        ' key.
        strSQL = strSQL & " WHERE CUSTOMER_CD='" & Replace(CUSTOMER_CD, "'", "''") & "'"

        rtn = cSql.SQLExec(strSQL)

        If rtn = 1 Then
            '正常終了
            ret = rtn
        Else
            'エラーログ出力
            Dim errLog As New clsLog
            errLog.outErrLog("[顧客基本情報更新エラー] " & strSQL)
            ret = rtn
        End If

        Return ret


    End Function

    ''' <summary>
    ''' Deletes only the customer row; rows keyed by CUSTOMER_CD in TBL_HOUSE, TBL_REL_INTRODUCER,
    ''' TBL_CUSTOMER_FAMILY and other tables are not touched here. The SQLExec result is returned
    ''' without logging.
    ''' </summary>
    Function deleteCustomer(ByVal customer_cd As String) As Integer
        '顧客削除

        Dim cSql As New clsSQL
        Dim strSQL As String
        Dim rtn As Integer

        strSQL = "DELETE TBL_CUSTOMER "
        strSQL = strSQL & " WHERE CUSTOMER_CD='" & Replace(customer_cd, "'", "''") & "'"


        rtn = cSql.SQLExec(strSQL)

        Return rtn

    End Function

    ''' <summary>
    ''' Returns the next customer code as the highest existing CUSTOMER_CD plus one, so a maximum of
    ''' 105 gives 106. An empty table gives a NULL maximum and the code 1. Nothing is written or
    ''' reserved by this read.
    ''' </summary>
    Function getCustomerCd() As String
        '最新のお客様IDを取得

        Dim cSql As New clsSQL
        Dim strSQL As String
        Dim datSQL As DataSet

        strSQL = "SELECT MAX(CUSTOMER_CD) as MAX FROM TBL_CUSTOMER "

        datSQL = cSql.SQLQuerys(strSQL)

        ' MAX without GROUP BY always returns exactly one row, holding NULL when the table is
        ' empty, so Rows(0) is present. With Option Strict Off, the Object value plus 1 is
        ' computed late-bound and then converted to the String return type.
        If Not IsDBNull(datSQL.Tables(0).Rows(0).Item("MAX")) Then
            getCustomerCd = datSQL.Tables(0).Rows(0).Item("MAX") + 1
        Else
            getCustomerCd = 1
        End If

    End Function
    ''' <summary>
    ''' Returns every column of the customer with the given code; an unknown code yields no rows.
    ''' </summary>
    Function getCustomerInfo(ByVal CUSTOMER_CD As String) As DataSet
        'お客様情報取得

        Dim cSql As New clsSQL
        Dim strSQL As String
        Dim datSQL As DataSet

        strSQL = "SELECT * FROM TBL_CUSTOMER "
        strSQL = strSQL & "WHERE CUSTOMER_CD='" & Replace(CUSTOMER_CD, "'", "''") & "'"

        datSQL = cSql.SQLQuerys(strSQL)

        getCustomerInfo = datSQL

    End Function


    ''' <summary>
    ''' Lists the family members of one customer, with dates as yyyy/mm/dd text, an age-band label
    ''' derived from GENERATION, and LIVING_DIV turned into a mark.
    ''' </summary>
    Function selectFamily(ByVal customer_cd As String) As DataSet
        Dim cSql As New clsSQL
        Dim strSQL As String

        strSQL = "SELECT "
        strSQL = strSQL & "CUSTOMER_CD, FAMILY_CD, NAME, NAME_KANA, RELATION,"
        ' Style 111 gives yyyy/mm/dd, and varchar(20) is wide enough for its 10 characters.
        strSQL = strSQL & "convert(varchar(20),INPUT_DATE,111) as INPUT_DATE, "
        strSQL = strSQL & "convert(varchar(20),BIRTHDAY,111) as BIRTHDAY, "

        ' Integer division by 5 buckets the year difference, e.g. a difference of 37 gives 7,
        ' shown as '35～39歳'. A difference of 70 or more gives 14 or higher and is also shown as
        ' '65歳以上'; a NULL GENERATION falls to ''. SQL Server truncates toward zero, so
        ' differences from -1 to -4 still give 0.
        strSQL = strSQL & "case (DATEPART(yyyy, GETDATE())-GENERATION) /5 "
        strSQL = strSQL & "when 0 then '0～4歳' "
        strSQL = strSQL & "when 1 then '5～9歳' "
        strSQL = strSQL & "when 2 then '10～14歳' "
        strSQL = strSQL & "when 3 then '15～19歳' "
        strSQL = strSQL & "when 4 then '20～24歳' "
        strSQL = strSQL & "when 5 then '25～29歳' "
        strSQL = strSQL & "when 6 then '30～34歳' "
        strSQL = strSQL & "when 7 then '35～39歳' "
        strSQL = strSQL & "when 8 then '40～44歳' "
        strSQL = strSQL & "when 9 then '45～49歳' "
        strSQL = strSQL & "when 10 then '50～54歳' "
        strSQL = strSQL & "when 11 then '55～59歳' "
        strSQL = strSQL & "when 12 then '60～64歳' "
        strSQL = strSQL & "when 13 then '65歳以上' "
        strSQL = strSQL & "else case when (DATEPART(yyyy, GETDATE())-GENERATION) /5 > 13 then '65歳以上' else '' end "
        strSQL = strSQL & "end as GENERATION,"

        strSQL = strSQL & "SEX,"
        ' A value of 1 shows '○' and 0 or 99 show ''. Any other value, including NULL, gives NULL
        ' because the CASE has no ELSE.
        strSQL = strSQL & "    Case LIVING_DIV"
        strSQL = strSQL & "    WHEN 0 THEN ''"
        strSQL = strSQL & "    WHEN 1 THEN '○'"
        strSQL = strSQL & "    WHEN 99 THEN ''"
        strSQL = strSQL & "END LIVING_DIV,"
        strSQL = strSQL & "    MEMO"
        strSQL = strSQL & "    FROM"
        strSQL = strSQL & "    TBL_CUSTOMER_FAMILY"
        strSQL = strSQL & "    WHERE "
        ' There is no ORDER BY, so the order of family members is up to the server.
        strSQL = strSQL & "CUSTOMER_CD='" & Replace(customer_cd, "'", "''") & "'"

        Return cSql.SQLQuerys(strSQL)
    End Function

End Module
