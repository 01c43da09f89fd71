Imports System.Data

Partial Public Class ObberexDBAccess

#Region "原価管理システムへの統合追加関数（顧客、顧客担当者、介護保険、商品台帳（契約）、担当者、紹介者の紐づけ）"
    ''**************************************************************************
    ''//   機能　：　HOUSE_CD（顧客担当者CD）の最大値を取得
    ''//   返り値：　なし
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Public Function GetMaxCodeHouse(ByRef sqlCn As BaseQuery, ByRef customerCd As String) As String
        ' Reads the highest house code for one customer, so house codes are numbered separately
        ' per customer and each customer's first house gets 1.
        Dim sql As String
        Dim ds As DataSet

        ' An aggregate MAX with no GROUP BY always returns exactly one row, even when the customer
        ' has no houses. That is why Rows(0) can be read without a row-count check; only its value
        ' can be NULL.
        sql = "SELECT MAX(HOUSE_CD) as MAX FROM TBL_HOUSE where CUSTOMER_CD='" & customerCd & "'"
        ds = New DataSet
        'データアクセス処理
        sqlCn.SelectSql(sql, ds)
        If Not ds.Tables(0).Rows(0).IsNull("MAX") Then
            ' The next code is the current maximum plus one, added late-bound on the Object from
            ' the row and turned into the String return value. For example, houses 1, 2 and 5 give
            ' MAX 5 and a result of "6". Nothing reserves that code, so two calls made before an
            ' insert return the same value.
            Return ds.Tables(0).Rows(0).Item("MAX") + 1
        Else
            ' A NULL MAX means the customer has no rows yet, so numbering starts at "1".
            Return "1"
        End If
    End Function

    ''**************************************************************************
    ''//   機能　：　FAMILY_CD（顧客家族CD）の最大値を取得
    ''//   返り値：　なし
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Public Function GetMaxCodeFamily(ByRef sqlCn As BaseQuery, ByRef customerCd As String) As String
        Dim sql As String
        Dim ds As DataSet

        ' Same scheme as the house code: MAX of FAMILY_CD limited to one customer, plus one, with
        ' "1" when that customer has no family rows.
        sql = "SELECT MAX(FAMILY_CD) as MAX FROM TBL_CUSTOMER_FAMILY where CUSTOMER_CD='" & customerCd & "'"
        ds = New DataSet
        'データアクセス処理
        sqlCn.SelectSql(sql, ds)
        If Not ds.Tables(0).Rows(0).IsNull("MAX") Then
            Return ds.Tables(0).Rows(0).Item("MAX") + 1
        Else
            Return "1"
        End If
    End Function

    ''**************************************************************************
    ''//   機能　：　INTRODUCER_CD（紹介者CD）の最大値を取得
    ''//   返り値：　なし
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Public Function GetMaxCodeIntroducer(ByRef sqlCn As BaseQuery) As String
        Dim sql As String
        Dim ds As DataSet

        ' Unlike the house and family codes, introducer codes are not scoped to a customer. The
        ' maximum is taken over the whole table, so every call returns one code past the highest
        ' introducer code of any customer.
        sql = "SELECT MAX(INTRODUCER_CD) as MAX FROM TBL_INTRODUCER"
        ds = New DataSet
        'データアクセス処理
        sqlCn.SelectSql(sql, ds)
        If Not ds.Tables(0).Rows(0).IsNull("MAX") Then
            Return ds.Tables(0).Rows(0).Item("MAX") + 1
        Else
            Return "1"
        End If
    End Function

    ''**************************************************************************
    ''//   機能　：　CUSTOMER_CDの取得
    ''//   返り値：　なし
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Public Function GetCustomerCd(ByRef sqlCn As BaseQuery, ByVal phone As String, ByVal customer_name As String) As String
        Dim ds As DataSet
        Dim sql As String
        Dim u As New Util
        ' Phone and name both go through Util.CheckTextEscape. The escaped name also has
        ' double-quote characters trimmed from both ends, so an input of "ABC" wrapped in quotes
        ' matches a stored ABC.
        sql = " SELECT * FROM TBL_CUSTOMER WHERE PHONE='" & u.CheckTextEscape(phone) & "' AND NAME = '" & u.CheckTextEscape(customer_name).ToString.Trim(Chr(34)) & "'"
        ds = New DataSet
        sqlCn.SelectSql(sql, ds)
        ' When several customers share the same phone and name, the first row returned is used;
        ' the query has no ORDER BY, so which one that is is not fixed.
        If ds.Tables(0).Rows.Count > 0 Then
            Return ds.Tables(0).Rows(0).Item("CUSTOMER_CD")
        Else
            ' A miss is reported as the string "0", not Nothing, so callers test for "0" to decide
            ' whether to create the customer.
            Return "0"
        End If
    End Function

    ''**************************************************************************
    ''//   機能　：　HOUSE_CDの取得（電話番号）
    ''//   返り値：　なし
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Public Function GetHouseCd(ByRef sqlCn As BaseQuery, ByRef phone As String, ByRef customerCd As String) As String
        Dim sql As String
        Dim ds As DataSet

        ' A house is found only when both the phone and the owning customer match. The same phone
        ' under another customer gives "0".
        sql = "SELECT * FROM TBL_HOUSE where PHONE='" & phone & "' and CUSTOMER_CD='" & customerCd & "'"
        ds = New DataSet
        'データアクセス処理
        sqlCn.SelectSql(sql, ds)
        If ds.Tables(0).Rows.Count > 0 Then
            Return ds.Tables(0).Rows(0).Item("HOUSE_CD")
        Else
            Return "0"
        End If
    End Function

    ''**************************************************************************
    ''//   機能　：　INTRODUCER_CDの取得（電話番号、名前）
    ''//   返り値：　なし
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Public Function GetIntroducerCd(ByRef sqlCn As BaseQuery, ByRef phone As String, ByRef name As String) As String
        Dim sql As String
        Dim ds As DataSet

        ' Matches on phone and name together, taking the first row's INTRODUCER_CD, or "0" when
        ' none matches.
        sql = "SELECT * FROM TBL_INTRODUCER where phone='" & phone & "' and name='" & name & "'"
        ds = New DataSet
        'データアクセス処理
        sqlCn.SelectSql(sql, ds)
        If ds.Tables(0).Rows.Count > 0 Then
            Return ds.Tables(0).Rows(0).Item("INTRODUCER_CD")
        Else
            Return "0"
        End If
    End Function

    ''**************************************************************************
    ''//   機能　：　PERSON_CDの取得（名前）
    ''//   返り値：　なし
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Public Function GetPersonCd(ByRef sqlCn As BaseQuery, ByRef name As String) As String
        Dim sql As String
        Dim ds As DataSet

        Dim u As New Util
        ' The person is matched by name alone. If the same name exists under two groups, whichever
        ' row comes first is returned. checkPersonAndGroupExist, by contrast, matches on name and
        ' group name together.
        sql = "SELECT * FROM TBL_MST_PERSON where NAME='" & u.CheckTextEscape(name) & "'"
        ds = New DataSet
        'データアクセス処理
        sqlCn.SelectSql(sql, ds)
        If ds.Tables(0).Rows.Count > 0 Then
            Return ds.Tables(0).Rows(0).Item("PERSON_CD")
        Else
            Return "0"
        End If
    End Function

    ''**************************************************************************
    ''//   機能　：　GROUP_CDの取得（名前）
    ''//   返り値：　なし
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Public Function GetGroupCd(ByRef sqlCn As BaseQuery, ByRef name As String) As String
        Dim sql As String
        Dim ds As DataSet

        Dim u As New Util
        ' Looks the group up by its escaped name and returns the first GROUP_CD, or "0" when no
        ' group has that name.
        sql = "SELECT * FROM TBL_MST_GROUP where GROUP_NAME='" & u.CheckTextEscape(name) & "'"
        ds = New DataSet
        'データアクセス処理
        sqlCn.SelectSql(sql, ds)
        If ds.Tables(0).Rows.Count > 0 Then
            Return ds.Tables(0).Rows(0).Item("GROUP_CD")
        Else
            Return "0"
        End If
    End Function

    ''**************************************************************************
    ''//   機能　：　TBL_REL_INTRODUCERの存在チェック（customer_cd，introducer_cd）
    ''//   返り値：　なし
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Private Function ExistTblRelIntroducer(ByRef sqlCn As BaseQuery, ByRef customerCd As String, ByRef introducerCd As String) As Boolean
        Dim sql As String
        Dim ds As DataSet

        ' Tests only whether the customer–introducer link row exists. Callers can use the False
        ' result to avoid inserting the same pair twice.
        sql = "SELECT * FROM TBL_REL_INTRODUCER where CUSTOMER_CD='" & customerCd & "' and INTRODUCER_CD='" & introducerCd & "'"
        ds = New DataSet
        'データアクセス処理
        sqlCn.SelectSql(sql, ds)
        If ds.Tables(0).Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''**************************************************************************
    ''//   機能　：　TBL_HOUSEの存在チェック(customer_cd,phone,house_name)
    ''//   返り値：　なし
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Private Function ExistTblHouse(ByRef sqlcn As BaseQuery, ByRef customer_cd As String, ByRef housePhone As String, ByRef houseName As String) As String
        Dim sql As String
        Dim ds As DataSet
        ' The OR means any house of this customer with the same phone, or with the same house
        ' name, counts as a match. A new name with an existing phone therefore still returns that
        ' existing house's code.
        sql = "SELECT HOUSE_CD FROM TBL_HOUSE WHERE CUSTOMER_CD = '" + customer_cd + "' AND (PHONE='" + housePhone + "' OR HOUSE_NAME='" + houseName + "')"
        ds = New DataSet
        'データアクセス処理
        sqlcn.SelectSql(sql, ds)
        If ds.Tables(0).Rows.Count > 0 Then
            Return ds.Tables(0).Rows(0).Item("HOUSE_CD")
        Else
            ' Despite returning a code rather than a Boolean, "0" is the not-found result, the
            ' same convention as the Get*Cd lookups.
            Return "0"
        End If
    End Function

    ''**************************************************************************
    ''//   機能　：　TBL_JOBの存在チェック
    ''//   返り値：　なし
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Private Function ExistTblJob(ByRef sqlCn As BaseQuery, ByRef customerCd As String, ByRef familyCd As String) As String
        Dim sql As String
        Dim ds As DataSet

        sql = "SELECT * FROM TBL_JOB where CUSTOMER_CD='" & customerCd & "' and FAMILY_CD='" & familyCd & "'"
        ds = New DataSet
        'データアクセス処理
        sqlCn.SelectSql(sql, ds)
        If ds.Tables(0).Rows.Count > 0 Then
            ' The value returned on a match is the CUSTOMER_CD column, not a job code. Callers can
            ' rely only on "found" versus "0".
            Return ds.Tables(0).Rows(0).Item("CUSTOMER_CD")
        Else
            Return "0"
        End If
    End Function

    ''**************************************************************************
    '//   機能　：　 TBL_MST_SUBCONTRACTORへ登録する関数
    '//   返り値：　なし
    '//   機能説明：   なし
    '//   作成日   ：   18.11.2013
    ''**************************************************************************
    Private Function checkSubconstractorExist(ByRef sqlCn As BaseQuery, ByRef name As String) As Boolean
        Dim sql As String
        Dim deliveryCd As Integer
        Dim u As Util = New Util
        Dim ds As DataSet

        ' Looks for an existing subcontractor with the same escaped name. Any match, including
        ' several, means nothing is inserted.
        sql = "SELECT * FROM TBL_MST_SUBCONTRACTOR WHERE NAME = '" & u.CheckTextEscape(name) & "'"
        ds = New DataSet

        sqlCn.SelectSql(sql, ds)
        If ds.Tables(0).Rows.Count = 0 Then
            ' ISNULL turns the MAX of an empty table into 0, so the first subcontractor gets code
            ' 1. Later ones get the current maximum plus one: with 7 the new code is 8.
            sql = " SELECT ISNULL(MAX(SUBCONTRACTOR_CD), 0) AS MAX_SUBCONTRACTOR_CD FROM TBL_MST_SUBCONTRACTOR "
            ds = New DataSet
            sqlCn.SelectSql(sql, ds)
            If ds.Tables(0).Rows.Count > 0 Then
                deliveryCd = CInt(ds.Tables(0).Rows(0).Item("MAX_SUBCONTRACTOR_CD")) + 1
            Else
                deliveryCd = 1
            End If

            ' The new code is written as a quoted literal beside the escaped name, so the stored
            ' name is the same text the lookup above compares against.
            sql = " INSERT INTO TBL_MST_SUBCONTRACTOR (SUBCONTRACTOR_CD, NAME) " & _
            "VALUES ('" & deliveryCd & "','" & u.CheckTextEscape(name) & "') "

            sqlCn.ExecSql(sql)
        End If
        ' True is returned whether the row already existed or was just inserted; the result does
        ' not report which case happened.
        Return True
    End Function

    ''**************************************************************************
    ''//   機能　：　ＴＢＬ＿担当者マスター、郡マスター処理します
    ''//   返り値：　なし
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Private Function checkPersonAndGroupExist(ByRef sqlCn As BaseQuery, ByRef person_name As String, ByRef group_name As String, ByRef person_cd As String, ByRef group_cd As String) As Boolean
        Dim sql As String
        Dim ds As DataSet
        Dim new_group_cd As Integer
        Dim new_person_cd As Integer

        ' Both names are required. If either is empty, nothing is read or written, and the ByRef
        ' person_cd and group_cd keep whatever the caller passed in.
        If person_name = "" Or group_name = "" Then
            Return False
        End If

        Dim u As Util = New Util

        ' The group is resolved first because the person row inserted later needs its group code
        ' in new_group_cd.
        sql = "SELECT GROUP_CD, GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '" & u.CheckTextEscape(group_name) & "'"
        ds = New DataSet
        sqlCn.SelectSql(sql, ds)
        If ds.Tables(0).Rows.Count = 0 Then
            ' When the group is missing, it gets the next code after the table maximum, or 1 on an
            ' empty table via ISNULL. For example, groups 1 to 4 give 5.
            sql = " SELECT ISNULL(MAX(GROUP_CD), 0) AS MAX_GROUP_CD FROM TBL_MST_GROUP "

            ds = New DataSet
            sqlCn.SelectSql(sql, ds)
            If ds.Tables(0).Rows.Count > 0 Then
                new_group_cd = CInt(ds.Tables(0).Rows(0).Item("MAX_GROUP_CD")) + 1
            Else
                new_group_cd = 1
            End If

            sql = " INSERT INTO TBL_MST_GROUP (GROUP_CD, GROUP_NAME) " & _
            "VALUES ('" & new_group_cd & "','" & u.CheckTextEscape(group_name) & "') "

            sqlCn.ExecSql(sql)
            ' The ByRef group_cd is handed back to the caller as a string, both for a newly
            ' inserted group and for an existing one.
            group_cd = CStr(new_group_cd)
        Else
            group_cd = ds.Tables(0).Rows(0).Item("GROUP_CD")
            ' For an existing group, new_group_cd is also filled from the row, so the person
            ' insert below uses the real group code in both branches.
            new_group_cd = ds.Tables(0).Rows(0).Item("GROUP_CD")
        End If

        ' A person counts as existing only when both the name and the group name match. The same
        ' person name under a different group therefore creates a new person row with its own
        ' code.
        sql = " SELECT PERSON_CD FROM TBL_MST_PERSON WHERE NAME = '" & u.CheckTextEscape(person_name) & "' AND GROUP_NAME = '" & u.CheckTextEscape(group_name) & "'"
        ds = New DataSet
        sqlCn.SelectSql(sql, ds)
        If ds.Tables(0).Rows.Count = 0 Then
            sql = " SELECT ISNULL(MAX(PERSON_CD), 0) AS MAX_PERSON_CD FROM TBL_MST_PERSON "
            ds = New DataSet
            sqlCn.SelectSql(sql, ds)
            If ds.Tables(0).Rows.Count > 0 Then
                new_person_cd = CInt(ds.Tables(0).Rows(0).Item("MAX_PERSON_CD")) + 1
            Else
                new_person_cd = 1
            End If

            ' A new person is stored with both the group code and the group name, and with
            ' RETIREMENT_FLG set to '0'. That keeps the group-name lookup above able to find the
            ' row on the next call.
            sql = " INSERT INTO TBL_MST_PERSON (PERSON_CD, NAME, GROUP_CD, GROUP_NAME, RETIREMENT_FLG) " & _
            "VALUES ('" & new_person_cd & "','" & u.CheckTextEscape(person_name) & "','" & new_group_cd & "','" & u.CheckTextEscape(group_name) & "', '0') "

            sqlCn.ExecSql(sql)
            person_cd = CStr(new_person_cd)
        Else
            ' For an existing person, the found PERSON_CD is returned through the ByRef parameter.
            ' Reaching the end with both codes set yields True.
            person_cd = ds.Tables(0).Rows(0).Item("PERSON_CD")
        End If

        Return True
    End Function
#End Region

    ''**************************************************************************
    ''//   機能　：　TBL_JOBの重複チェック（customer_cd,family_cd,phone,company_name）
    ''//   返り値：　True：データなし、False：重複あり
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Private Function OverlapTblJob(ByRef sqlCn As BaseQuery, ByRef customerCd As String, ByRef familyCd As String, ByRef phone As String _
                                   , ByRef company_name As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer) As Boolean
        Dim logMsg As String
        Dim sql As String
        Dim ds As DataSet

        ' COUNT(*) always returns one row, so Rows(0).Item("CNT") below is always present, and 0
        ' means no matching job.
        sql = "SELECT count(*) as CNT FROM TBL_JOB "
        sql = sql & "where CUSTOMER_CD='" & customerCd & "' "
        sql = sql & "and FAMILY_CD='" & familyCd & "' "
        sql = sql & "and PHONE='" & phone & "' "
        ' A job is a duplicate only when customer, family, phone and company name all match. A
        ' change in any one of them lets the row be registered.
        sql = sql & "and COMPANY_NAME='" & company_name & "' "

        ds = New DataSet

        'データアクセス処理
        sqlCn.SelectSql(sql, ds)

        ' On a duplicate, a skip message is logged with rowNumber + 1 and the current TimeString
        ' (rowNumber 4 is logged as [5]). False tells the caller not to insert.
        If ds.Tables(0).Rows(0).Item("CNT") <> 0 Then
            logMsg = "●顧客勤務先情報：勤務先情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")"
            myLog.writeLog(logDir, logMsg)

            Return False
        Else
            Return True
        End If

    End Function

    ''**************************************************************************
    ''//   機能　：　TBL_CUSTOMER_FAMILYの重複チェック（customer_cd,name）
    ''//   返り値：　True：データなし、False：重複あり
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Private Function OverlapFamily(ByRef sqlCn As BaseQuery, ByRef customerCd As String, ByRef name As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef family_cd_list As ArrayList) As Boolean
        Dim logMsg As String
        Dim sql As String
        Dim ds As DataSet

        ' Family members are matched by customer and name only, so two members of one customer
        ' with the same name are treated as the same person.
        sql = "SELECT FAMILY_CD FROM TBL_CUSTOMER_FAMILY "
        sql = sql & "where CUSTOMER_CD='" & customerCd & "' "
        sql = sql & "and NAME='" & name & "' "
        ds = New DataSet
        'データアクセス処理
        sqlCn.SelectSql(sql, ds)

        If ds.Tables(0).Rows.Count > 0 Then
            ' When import_proc_type is "2", the skip message is suppressed, but the matching codes
            ' are still collected below.
            If import_proc_type <> "2" Then
                logMsg = "●顧客家族情報：家族情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")"
                myLog.writeLog(logDir, logMsg)
            End If

            ' Every matching FAMILY_CD is appended to the caller's list, which is never cleared
            ' here, so the list grows across calls for different rows.
            For Each dr As DataRow In ds.Tables(0).Rows
                family_cd_list.Add(CStr(dr("FAMILY_CD")))
            Next

            Return False
        Else
            Return True
        End If
    End Function

    ''**************************************************************************
    ''//   機能　：　TBL_CUSTOMER_PET重複チェック（customer_cd,kind,memo）
    ''//   返り値：　True：データなし、False：重複あり
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Private Function OverlapPet(ByRef sqlCn As BaseQuery, ByRef customerCd As String, ByRef kind As String, ByRef memo As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef pet_cd_list As ArrayList) As Boolean
        Dim logMsg As String
        Dim sql As String
        Dim ds As DataSet

        sql = "SELECT PET_CD FROM TBL_CUSTOMER_PET "
        sql = sql & "where CUSTOMER_CD='" & customerCd & "' "
        sql = sql & "and KIND='" & kind & "' "
        ' With SQL equality, an empty memo matches only stored empty strings, not NULL MEMO
        ' values. Such rows are never seen as duplicates.
        sql = sql & "and MEMO='" & memo & "' "
        ds = New DataSet

        'データアクセス処理
        sqlCn.SelectSql(sql, ds)

        If ds.Tables(0).Rows.Count > 0 Then
            If import_proc_type <> "2" Then
                logMsg = "●顧客ペット情報：ペット情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")"
                myLog.writeLog(logDir, logMsg)
            End If

            ' As with family rows, all matching PET_CD values are appended to the caller's list in
            ' every mode, and False is returned.
            For Each dr As DataRow In ds.Tables(0).Rows
                pet_cd_list.Add(CStr(dr("PET_CD")))
            Next

            Return False
        Else
            Return True
        End If
    End Function

    ''**************************************************************************
    ''//   機能　：　TBL_BUSINESS重複チェック　（customer_cd, houseCd, RECEPTIONIST_DATE, receptionist_cd, salesman_cd, inquiry_div, construction_form, estimate_money, cost）
    ''//   返り値：　True：データなし、False：データあり
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Private Function OverlapBusiness(ByRef sqlCn As BaseQuery, ByRef customerCd As String, ByRef houseCd As String _
                                   , ByRef rcDateTime As String, ByRef receptionistCd As String, ByRef salesmanCd As String _
                                   , ByRef inquiryDiv As String, ByRef estimateMoney As String, ByRef cost As String _
                                   , ByRef construction_form As String, ByRef myLog As Log, ByRef logDir As String _
                                   , ByRef rowNumber As Integer, ByRef business_cd_list As ArrayList) As Boolean
        Dim logMsg As String
        Dim sql As String
        Dim ds As DataSet

        sql = " SELECT A.BUSINESS_CD, A.STATUS "
        ' The inner join with TBL_ESTIMATE means a business with no estimate row can never be
        ' reported as a duplicate. A business with several matching estimates is returned once per
        ' estimate.
        sql = sql & " FROM TBL_BUSINESS A,TBL_ESTIMATE B "

        ' 見積テーブルと結合している理由は別紙参照
        sql = sql & " WHERE A.BUSINESS_CD = B.BUSINESS_CD "
        sql = sql & " AND A.CUSTOMER_CD = '" & customerCd & "' "
        sql = sql & " AND A.HOUSE_CD = '" & houseCd & "' "
        ' Dates and amounts are compared as quoted literals. A match needs the stored value to
        ' equal exactly what the database converts the text to, including any time part.
        sql = sql & " AND A.RECEPTIONIST_DATE = '" & rcDateTime & "' "
        sql = sql & " AND A.RECEPTIONIST_CD = '" & receptionistCd & "' "
        sql = sql & " AND A.SALESMAN_CD = '" & salesmanCd & "' "
        sql = sql & " AND A.INQUIRY_DIV = '" & inquiryDiv & "' "
        sql = sql & " AND A.CONSTRUCTION_FORM = '" & construction_form & "' "
        sql = sql & " AND B.ESTIMATE_MONEY = '" & estimateMoney & "' "
        sql = sql & " AND B.COST = '" & cost & "' "

        ds = New DataSet

        'データアクセス処理
        sqlCn.SelectSql(sql, ds)

        If ds.Tables(0).Rows.Count > 0 Then
            ' Only when import_proc_type is "2" are the matches collected, each as
            ' "BUSINESS_CD|STATUS" (for example "120|3"), and nothing is logged. In any other
            ' mode, only the skip message is written. Either way the result is False.
            If import_proc_type = "2" Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    business_cd_list.Add(CStr(dr("BUSINESS_CD")) & "|" & CStr(dr("STATUS")))
                Next
            Else
                logMsg = "●引合・折衝中データ情報：引合・折衝中情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")"
                myLog.writeLog(logDir, logMsg)
            End If
            Return False
        Else
            Return True
        End If
    End Function

    ''**************************************************************************
    ''//   機能　：　TBL_BUSINESS重複チェック　（customer_cd, houseCd, RECEPTIONIST_DATE, receptionist_cd, salesman_cd, inquiry_div, construction_form, estimate_money, cost, construction_name, estimate_date, order_date, last_order_money, order_cost）
    ''//   返り値：　True：データなし、False：データあり
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Private Function OverlapOrder(ByRef sqlCn As BaseQuery, ByRef customerCd As String, ByRef houseCd As String _
                                  , ByRef rcDateTime As String, ByRef receptionistCd As String, ByRef salesmanCd As String _
                                  , ByRef inquiryDiv As String, ByRef estimateMoney As String, ByRef cost As String _
                                  , ByRef constName As String, ByRef esDateTime As String, ByRef odDateTime As String _
                                  , ByRef lastOrderMoney As String, ByRef orderCost As String, ByRef construction_form As String _
                                  , ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef business_cd_list As ArrayList) As Boolean

        Dim logMsg As String
        Dim sql As String
        Dim ds As DataSet

        sql = " SELECT A.BUSINESS_CD, A.STATUS "
        ' Extends the business duplicate test with TBL_ORDER, so only businesses that have both an
        ' estimate row and an order row can match.
        sql = sql & " FROM TBL_BUSINESS A,TBL_ESTIMATE B,TBL_ORDER C "

        ' 見積テーブル、受注テーブルと結合している理由は別紙参照
        sql = sql & " WHERE A.BUSINESS_CD = B.BUSINESS_CD "
        sql = sql & " AND A.BUSINESS_CD = C.BUSINESS_CD "
        sql = sql & " AND A.CUSTOMER_CD = '" & customerCd & "' "
        sql = sql & " AND A.HOUSE_CD = '" & houseCd & "' "
        sql = sql & " AND A.RECEPTIONIST_DATE = '" & rcDateTime & "' "
        sql = sql & " AND A.RECEPTIONIST_CD = '" & receptionistCd & "' "
        sql = sql & " AND A.SALESMAN_CD = '" & salesmanCd & "' "
        sql = sql & " AND A.INQUIRY_DIV = '" & inquiryDiv & "' "
        sql = sql & " AND A.CONSTRUCTION_FORM = '" & construction_form & "' "
        sql = sql & " AND B.ESTIMATE_MONEY = '" & estimateMoney & "' "
        sql = sql & " AND B.COST = '" & cost & "' "
        ' Adds the estimate's construction name and estimate date to the key. Every field must be
        ' equal for a row to count as already imported.
        sql = sql & " AND B.CONSTRUCTION_NAME = '" & constName & "' "
        sql = sql & " AND B.ESTIMATE_DATE = '" & esDateTime & "' "
        sql = sql & " AND C.ORDER_DATE = '" & odDateTime & "' "
        sql = sql & " AND C.LAST_ORDER_MONEY = '" & lastOrderMoney & "' "
        ' The estimate cost is matched on B.COST from cost, while the order cost is matched on
        ' C.COST from orderCost; the two parameters are not interchangeable.
        sql = sql & " AND C.COST = '" & orderCost & "' "

        ds = New DataSet

        'データアクセス処理
        sqlCn.SelectSql(sql, ds)

        If ds.Tables(0).Rows.Count > 0 Then
            ' Same handling as OverlapBusiness: in mode "2", entries of the form
            ' "BUSINESS_CD|STATUS" go to the list; otherwise only the skip message is logged.
            ' False is returned in both cases.
            If import_proc_type = "2" Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    business_cd_list.Add(CStr(dr("BUSINESS_CD")) & "|" & CStr(dr("STATUS")))
                Next
            Else
                logMsg = "●受注データ情報：受注情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")"
                myLog.writeLog(logDir, logMsg)
            End If
            Return False
        Else
            Return True
        End If

    End Function

    ''**************************************************************************
    ''//   機能　：　TBL_BUSINESS重複チェック　（customer_cd, houseCd, RECEPTIONIST_DATE, receptionist_cd, salesman_cd, inquiry_div, delivery_date, construction_form, estimate_money, cost, construction_name, estimate_date, order_date, last_order_money, order_cost）
    ''//   返り値：　True：データなし、False：データあり
    ''//   機能説明：
    ''				　なし	
    ''//   備考　：　なし	
    ''**************************************************************************
    Private Function OverlapDelivery(ByRef sqlCn As BaseQuery, ByRef customerCd As String, ByRef houseCd As String _
                                     , ByRef rcDateTime As String, ByRef receptionistCd As String, ByRef salesmanCd As String _
                                     , ByRef inquiryDiv As String, ByRef estimateMoney As String, ByRef cost As String _
                                     , ByRef constName As String, ByRef esDateTime As String, ByRef odDateTime As String _
                                     , ByRef lastOrderMoney As String, ByRef orderCost As String, ByRef dvDateTime As String _
                                     , ByRef construction_form As String, ByRef myLog As Log, ByRef logDir As String _
                                     , ByRef rowNumber As Integer, ByRef business_cd_list As ArrayList) As Boolean

        Dim logMsg As String
        Dim sql As String
        Dim ds As DataSet

        sql = " SELECT A.BUSINESS_CD, A.STATUS "
        ' Uses the same three-table join as OverlapOrder, so a delivered business must also have
        ' estimate and order rows to be found.
        sql = sql & " FROM TBL_BUSINESS A,TBL_ESTIMATE B,TBL_ORDER C "
        sql = sql & " WHERE A.BUSINESS_CD=B.BUSINESS_CD "
        sql = sql & " AND A.BUSINESS_CD=C.BUSINESS_CD "
        sql = sql & " AND A.CUSTOMER_CD='" & customerCd & "' "
        sql = sql & " AND A.HOUSE_CD='" & houseCd & "' "
        sql = sql & " AND A.RECEPTIONIST_DATE='" & rcDateTime & "' "
        sql = sql & " AND A.RECEPTIONIST_CD='" & receptionistCd & "' "
        sql = sql & " AND A.SALESMAN_CD='" & salesmanCd & "' "
        sql = sql & " AND A.INQUIRY_DIV='" & inquiryDiv & "' "
        ' The delivery date on the business row is the one field that sets this check apart from
        ' OverlapOrder. Rows identical except for delivery date are not duplicates here.
        sql = sql & " AND A.DELIVERY_DATE='" & dvDateTime & "' "
        sql = sql & " AND A.CONSTRUCTION_FORM='" & construction_form & "' "
        sql = sql & " AND B.ESTIMATE_MONEY='" & estimateMoney & "' "
        sql = sql & " AND B.COST='" & cost & "' "
        sql = sql & " AND B.CONSTRUCTION_NAME='" & constName & "' "
        sql = sql & " AND B.ESTIMATE_DATE='" & esDateTime & "' "
        sql = sql & " AND C.ORDER_DATE='" & odDateTime & "' "
        sql = sql & " AND C.LAST_ORDER_MONEY='" & lastOrderMoney & "' "
        sql = sql & " AND C.COST='" & orderCost & "' "

        ds = New DataSet

        'データアクセス処理
        sqlCn.SelectSql(sql, ds)

        If ds.Tables(0).Rows.Count > 0 Then
            ' In mode "2", the found business codes and statuses are collected for the caller; in
            ' any other mode, the skip message is logged and the list is left unchanged.
            If import_proc_type = "2" Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    business_cd_list.Add(CStr(dr("BUSINESS_CD")) & "|" & CStr(dr("STATUS")))
                Next
            Else
                logMsg = "●引渡し済データ情報：引渡し済情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")"
                myLog.writeLog(logDir, logMsg)
            End If
            Return False
        Else
            Return True
        End If
    End Function

End Class
