' Builds and runs SQL Server statements for a customer's sub-records: family members with their
' job rows, pets, contact history, business cases and houses. Reads create a new clsSQL and return
' the DataSet from SQLQuerys. Inserts and updates run through a clsSQLEX handed in by the caller,
' and they log the full statement text through clsLog whenever SQLExec returns anything other than
' 1. Deletes use their own clsSQL, and an empty sub-code makes them clear every row of the
' customer. Pet and history codes come from private max-plus-one helpers here, and family and
' house codes come from getFamilyCd and getHouseCd, each called before the INSERT text is built.
Partial Module mdl_CunstomerSQL
#Region " 家族部分 "
    ''' <summary>
    ''' 家族情報を取得する
    ''' </summary>
    ''' <param name="customer_cd">顧客コード</param>
    ''' <returns>DataSet データセット</returns>
    ''' <remarks>帳票用</remarks>
    Public Function selectFamilyForReport(ByVal customer_cd As String) As DataSet
        ' Returns one row per family member of the customer, shaped for a report. Dates become
        ' yyyy/mm/dd text via CONVERT style 111, the stored GENERATION becomes a five-year age
        ' band label, LIVING_DIV becomes a mark, and OCCUPATION comes from the matching job row,
        ' or '' when there is none.
        Dim csql As New clsSQL
        Dim sql As String

        sql = "SELECT "
        sql += " A.CUSTOMER_CD, A.FAMILY_CD, A.NAME, A.NAME_KANA, A.RELATION, "
        sql += " CONVERT(VARCHAR(20),A.INPUT_DATE,111) AS INPUT_DATE, "
        sql += " CONVERT(VARCHAR(20),A.BIRTHDAY,111) AS BIRTHDAY, "
        ' GENERATION is subtracted from the current year and the difference is divided by 5 to
        ' pick the band. With integer division, a difference of 34 gives 6, which shows '30～34歳',
        ' and a difference of 4 gives 0, which shows '0～4歳'.
        sql += " CASE (DATEPART(YYYY, GETDATE())-A.GENERATION) /5 "
        sql += " WHEN 0 THEN '0～4歳' "
        sql += " WHEN 1 THEN '5～9歳' "
        sql += " WHEN 2 THEN '10～14歳' "
        sql += " WHEN 3 THEN '15～19歳' "
        sql += " WHEN 4 THEN '20～24歳' "
        sql += " WHEN 5 THEN '25～29歳' "
        sql += " WHEN 6 THEN '30～34歳' "
        sql += " WHEN 7 THEN '35～39歳' "
        sql += " WHEN 8 THEN '40～44歳' "
        sql += " WHEN 9 THEN '45～49歳' "
        sql += " WHEN 10 THEN '50～54歳' "
        sql += " WHEN 11 THEN '55～59歳' "
        sql += " WHEN 12 THEN '60～64歳' "
        sql += " WHEN 13 THEN '65歳以上' "
        ' Quotients above 13, from differences of 70 or more, also show '65歳以上'. A negative
        ' quotient reaches this ELSE too, and so does a NULL GENERATION, because NULL matches no
        ' WHEN and NULL > 13 is not true; both yield ''.
        sql += " ELSE CASE WHEN (DATEPART(YYYY, GETDATE())-A.GENERATION) /5 > 13 THEN '65歳以上' ELSE '' END "
        sql += " END AS GENERATION, "
        sql += " A.SEX, "
        ' A value of 1 shows '○', and 0 and 99 show a blank. Any other value matches no WHEN, and
        ' with no ELSE it yields NULL.
        sql += " CASE A.LIVING_DIV "
        sql += " WHEN 0 THEN '' "
        sql += " WHEN 1 THEN '○' "
        sql += " WHEN 99 THEN '' "
        sql += " END LIVING_DIV, "
        sql += " A.MEMO, "
        sql += " ISNULL(B.OCCUPATION,'') AS OCCUPATION "
        sql += " FROM "
        sql += " TBL_CUSTOMER_FAMILY A "
        ' The LEFT JOIN keeps family members that have no job row, and their OCCUPATION falls back
        ' to '' through ISNULL.
        sql += " LEFT JOIN TBL_JOB B ON A.CUSTOMER_CD = B.CUSTOMER_CD AND A.FAMILY_CD = B.FAMILY_CD "
        sql += " WHERE "
        sql += " A.CUSTOMER_CD='" & escapeStr(customer_cd) & "'"

        Return csql.SQLQuerys(sql)
    End Function

    ''' <summary>
    ''' Returns one family member together with its job data. Every column is prefixed FAMILY_ or
    ''' JOB_ so that names both tables share, such as CUSTOMER_CD, FAMILY_CD and MEMO, stay distinct
    ''' in the DataSet.
    ''' </summary>
    Public Function selectFamilyInfo(ByVal customer_cd As String, ByVal family_cd As String) As DataSet
        Dim csql As New clsSQL
        Dim sql As String

        sql = "SELECT "
        sql += "fami.CUSTOMER_CD as FAMILY_CUSTOMER_CD,"
        sql += "fami.FAMILY_CD as FAMILY_FAMILY_CD,"
        sql += "fami.NAME as FAMILY_NAME,"
        sql += "fami.NAME_KANA as FAMILY_NAME_KANA,"
        sql += "fami.RELATION as FAMILY_RELATION,"
        sql += "fami.BIRTHDAY as FAMILY_BIRTHDAY,"
        sql += "fami.GENERATION as FAMILY_GENERATION,"
        sql += "fami.INPUT_DATE as FAMILY_INPUT_DATE,"
        sql += "fami.SEX as FAMILY_SEX,"
        sql += "fami.LIVING_DIV as FAMILY_LIVING_DIV,"
        sql += "fami.MEMO as FAMILY_MEMO,"
        sql += "job.CUSTOMER_CD as JOB_CUSTOMER_CD,"
        sql += "job.FAMILY_CD as JOB_FAMILY_CD,"
        sql += "job.OCCUPATION as JOB_OCCUPATION,"
        sql += "job.COMPANY_NAME as JOB_COMPANY_NAME,"
        sql += "job.SECTION as JOB_SECTION,"
        sql += "job.POST as JOB_POST,"
        sql += "job.ZIP_CODE as JOB_ZIP_CODE,"
        sql += "job.ADDRESS1 as JOB_ADDRESS1,"
        sql += "job.ADDRESS2 as JOB_ADDRESS2,"
        sql += "job.PHONE as JOB_PHONE,"
        sql += "job.DIRECT_TEL as JOB_DIRECT_TEL,"
        sql += "job.FAX as JOB_FAX,"
        sql += "job.MAIL as JOB_MAIL,"
        sql += "job.MEMO as JOB_MEMO"
        sql += " FROM TBL_CUSTOMER_FAMILY fami "
        ' The job row is matched on the requested family_cd rather than on fami.FAMILY_CD. Because
        ' the WHERE clause limits fami to that same code, the match is the same, and the JOB_
        ' columns come back NULL when no job row exists.
        sql += "  LEFT JOIN TBL_JOB job ON job.CUSTOMER_CD = fami.CUSTOMER_CD AND job.FAMILY_CD='" & escapeStr(family_cd) & "'"
        sql += " WHERE "
        sql += " fami.CUSTOMER_CD='" & escapeStr(customer_cd) & "'"
        sql += " AND fami.FAMILY_CD='" & escapeStr(family_cd) & "'"

        Return csql.SQLQuerys(sql)
    End Function

    ''' <summary>
    ''' 家族情報を追加する
    ''' </summary>
    Public Function insertFamily(ByVal csql As clsSQLEX, _
                             ByVal CUSTOMER_CD As String, _
                             ByVal NAME As String, _
                             ByVal NAME_KANA As String, _
                             ByVal RELATION As String, _
                             ByVal BIRTHDAY As String, _
                             ByVal GENERATION As String, _
                             ByVal INPUT_DATE As String, _
                             ByVal SEX As String, _
                             ByVal LIVING_DIV As String, _
                             ByVal MEMO As String) As Integer
        ' ret is never assigned when no INSERT is attempted, so it stays at the Integer default of
        ' 0. A caller therefore gets 0 both for a negative family code and for an INSERT that
        ' affected no row.
        Dim ret As Integer
        Dim iRet As Integer
        Dim sql As String
        Dim FAMILY_CD As Integer
        Dim log As clsLog

        ' The new family code is fetched before the statement is built, and the INSERT runs only
        ' when that code is zero or more.
        FAMILY_CD = getFamilyCd(CUSTOMER_CD)

        If FAMILY_CD >= 0 Then

            '家族情報
            sql = "INSERT INTO TBL_CUSTOMER_FAMILY( "
            sql += "CUSTOMER_CD,FAMILY_CD,NAME,NAME_KANA,RELATION,"
            sql += "BIRTHDAY,GENERATION,INPUT_DATE,SEX,LIVING_DIV,MEMO)"
            sql += " VALUES('" & escapeStr(CUSTOMER_CD) & "',"
            ' The code is an Integer produced by getFamilyCd, so it is concatenated as a quoted
            ' literal without escapeStr.
            sql += "'" & FAMILY_CD & "',"
            sql += "'" & escapeStr(NAME) & "',"
            sql += "'" & escapeStr(NAME_KANA) & "',"
            sql += "'" & escapeStr(RELATION) & "',"

            ' An empty string or '//', a date with only its separators, is written as SQL null
            ' instead of a quoted literal. Any other text goes in as given for the database to
            ' convert.
            If (BIRTHDAY = "" Or BIRTHDAY = "//") Then
                sql += "null,"
            Else
                sql += "'" & escapeStr(BIRTHDAY) & "',"
            End If

            sql += "'" & escapeStr(GENERATION) & "',"

            ' The registration date follows the same rule, so empty or '//' becomes null.
            If (INPUT_DATE = "" Or INPUT_DATE = "//") Then
                sql += "null,"
            Else
                sql += "'" & escapeStr(INPUT_DATE) & "',"
            End If

            sql += "'" & escapeStr(SEX) & "',"
            sql += "'" & escapeStr(LIVING_DIV) & "',"
            sql += "'" & escapeStr(MEMO) & "')"

            ' The statement runs on the caller's clsSQLEX, not on a new clsSQL, so the caller
            ' decides which object carries all the writes of one save.
            iRet = csql.SQLExec(sql)

            ret = iRet

            ' Any result other than exactly one affected row is logged with the complete
            ' statement. The value is still returned, and the caller decides what to do with it.
            If iRet <> 1 Then
                log = New clsLog
                Call log.outErrLog("[家族情報登録エラー] " & sql)
            End If

        End If

        Return ret

    End Function

    ''' <summary>
    ''' 家族情報を更新する
    ''' </summary>
    ''' <param name="csql">SQlクラス</param>
    ''' <param name="CUSTOMER_CD">顧客コード</param>
    ''' <param name="FAMILY_CD">家族コード</param>
    ''' <param name="NAME">家族名</param>
    ''' <param name="NAME_KANA">カナ</param>
    ''' <param name="RELATION">続柄</param>
    ''' <param name="BIRTHDAY">誕生日</param>
    ''' <param name="GENERATION">年代</param>
    ''' <param name="INPUT_DATE">登録日</param>
    ''' <param name="SEX">性別</param>
    ''' <param name="LIVING_DIV">同居区分</param>
    ''' <param name="MEMO">備考</param>
    Public Function updateFamily(ByVal csql As clsSQLEX, _
                                 ByVal CUSTOMER_CD As String, _
                                 ByVal FAMILY_CD As String, _
                                 ByVal NAME As String, _
                                 ByVal NAME_KANA As String, _
                                 ByVal RELATION As String, _
                                 ByVal BIRTHDAY As String, _
                                 ByVal GENERATION As String, _
                                 ByVal INPUT_DATE As String, _
                                 ByVal SEX As String, _
                                 ByVal LIVING_DIV As String, _
                                 ByVal MEMO As String) As Integer
        ' Overwrites every editable column of the single row keyed by CUSTOMER_CD and FAMILY_CD;
        ' the two codes themselves are never changed.
        Dim ret As Integer
        Dim iRet As Integer
        Dim sql As String
        Dim log As clsLog

        sql = "UPDATE TBL_CUSTOMER_FAMILY SET "
        sql += "NAME='" & escapeStr(NAME) & "',"
        sql += "NAME_KANA='" & escapeStr(NAME_KANA) & "',"
        sql += "RELATION='" & escapeStr(RELATION) & "',"

        ' A blank or separator-only date clears the column to null, so a birthday removed on
        ' screen is removed from the row rather than kept.
        If (BIRTHDAY = "" Or BIRTHDAY = "//") Then
            sql += "BIRTHDAY=null,"
        Else
            sql += "BIRTHDAY='" & escapeStr(BIRTHDAY) & "',"
        End If

        sql += "GENERATION='" & escapeStr(GENERATION) & "',"

        If (INPUT_DATE = "" Or INPUT_DATE = "//") Then
            sql += "INPUT_DATE=null,"
        Else
            sql += "INPUT_DATE='" & escapeStr(INPUT_DATE) & "',"
        End If

        sql += "SEX='" & escapeStr(SEX) & "',"
        sql += "LIVING_DIV='" & escapeStr(LIVING_DIV) & "',"
        sql += "MEMO='" & escapeStr(MEMO) & "'"

        sql += " WHERE "
        sql += " CUSTOMER_CD='" & escapeStr(CUSTOMER_CD) & "'"
        sql += " AND FAMILY_CD='" & escapeStr(FAMILY_CD) & "'"
        ' A result of 0 (no row with that key) or more than 1 is logged as an update error.
        iRet = csql.SQLExec(sql)

        ret = iRet

        If iRet <> 1 Then
            log = New clsLog
            Call log.outErrLog("[家族情報更新エラー] " & sql)
        End If

        Return ret

    End Function

    ''' <summary>
    ''' Runs on its own clsSQL, outside any clsSQLEX the caller may hold, and returns SQLExec's
    ''' result unchecked.
    ''' </summary>
    Public Function deleteFamily(ByVal CUSTOMER_CD As String, ByVal FAMILY_CD As String) As Integer
        Dim csql As New clsSQL
        Dim sql As String = ""

        sql = "DELETE TBL_CUSTOMER_FAMILY WHERE CUSTOMER_CD='" & escapeStr(CUSTOMER_CD) & "'"
        ' With an empty FAMILY_CD this condition is left out, and every family row of the customer
        ' is deleted.
        If FAMILY_CD <> "" Then
            sql = sql & " AND FAMILY_CD='" & escapeStr(FAMILY_CD) & "'"
        End If

        Return csql.SQLExec(sql)
    End Function
#End Region

#Region " ペット部分 "
    ''' <summary>
    ''' Returns every pet row of the customer; the overload below narrows the result to one PET_CD.
    ''' </summary>
    Public Function selectPet(ByVal customer_cd As String) As DataSet
        Dim csql As New clsSQL
        Dim sql As String

        sql = "SELECT * FROM TBL_CUSTOMER_PET "
        sql += "WHERE CUSTOMER_CD='" & escapeStr(customer_cd) & "'"

        Return csql.SQLQuerys(sql)
    End Function

    Public Function selectPet(ByVal customer_cd As String, ByVal pet_cd As String) As DataSet
        Dim csql As New clsSQL
        Dim sql As String

        sql = "SELECT * FROM TBL_CUSTOMER_PET "
        sql += "WHERE CUSTOMER_CD='" & escapeStr(customer_cd) & "'"
        sql += " AND PET_CD='" & escapeStr(pet_cd) & "'"

        Return csql.SQLQuerys(sql)
    End Function

    Public Function insertPet(ByRef csql As clsSQLEX, ByVal CUSTOMER_CD As String, ByVal KIND As String, ByVal MEMO As String) As Integer
        Dim ret As Integer
        Dim iRet As Integer
        Dim sql As String
        ' getPetCd runs its own query before the INSERT is built and returns an Integer, which is
        ' converted to String here; for example, 3 becomes '3' inside the quoted literal.
        Dim PET_CD As String = getPetCd(CUSTOMER_CD)

        sql = "INSERT INTO TBL_CUSTOMER_PET( CUSTOMER_CD,PET_CD,KIND,MEMO)"
        sql += "VALUES('" & escapeStr(CUSTOMER_CD) & "',"
        sql += "'" & PET_CD & "',"
        sql += "'" & escapeStr(KIND) & "',"
        sql += "'" & escapeStr(MEMO) & "')"

        iRet = csql.SQLExec(sql)
        ret = iRet

        ' A result other than one inserted row is logged together with the statement.
        If iRet <> 1 Then
            Dim log As New clsLog
            Call log.outErrLog("[ペット情報登録エラー] " & sql)
        End If

        Return ret

    End Function

    ''' <summary>
    ''' Numbers pets per customer as MAX(PET_CD) + 1 over that customer's rows. For example,
    ''' existing codes 1, 2 and 5 give 6, so gaps left by deletes are not refilled. With no pet
    ''' rows, MAX is NULL, NULL + 1 stays NULL, and the function returns 1.
    ''' </summary>
    Private Function getPetCd(ByVal CUSTOMER_CD As String) As Integer
        Dim Csql As New clsSQL
        Dim sql As String
        Dim ds As DataSet

        sql = "SELECT MAX(PET_CD) + 1 as MAX FROM TBL_CUSTOMER_PET WHERE CUSTOMER_CD='" & escapeStr(CUSTOMER_CD) & "'"
        ds = Csql.SQLQuerys(sql)

        ' An aggregate without GROUP BY yields exactly one row, so Rows(0) exists even for a
        ' customer with no pets; only its value can be DBNull.
        If Not IsDBNull(ds.Tables(0).Rows(0).Item("MAX")) Then
            Return CType(ds.Tables(0).Rows(0).Item("MAX"), Integer)
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Changes only KIND and MEMO of the row keyed by CUSTOMER_CD and PET_CD, and logs any result
    ''' other than 1.
    ''' </summary>
    Public Function updatePet(ByRef csql As clsSQLEX, ByVal CUSTOMER_CD As String, ByVal PET_CD As String, ByVal KIND As String, ByVal MEMO As String) As Integer
        Dim sql As String
        Dim ret As Integer
        Dim iRet As Integer

        sql = "UPDATE TBL_CUSTOMER_PET SET "
        sql += "KIND='" & escapeStr(KIND) & "',"
        sql += "MEMO='" & escapeStr(MEMO) & "'"
        sql += " WHERE "
        sql += " CUSTOMER_CD='" & escapeStr(CUSTOMER_CD) & "'"
        sql += " AND PET_CD='" & escapeStr(PET_CD) & "'"
        iRet = csql.SQLExec(sql)
        ret = iRet

        If iRet <> 1 Then
            Dim log As New clsLog
            Call log.outErrLog("[ペット情報更新エラー] " & sql)
        End If

        Return ret

    End Function

    ''' <summary>
    ''' An empty PET_CD leaves out the pet condition, so every pet of the customer is deleted.
    ''' </summary>
    Public Function deletePet(ByVal CUSTOMER_CD As String, ByVal PET_CD As String) As Integer
        Dim csql As New clsSQL
        Dim sql As String = ""

        sql = "DELETE TBL_CUSTOMER_PET WHERE CUSTOMER_CD='" & escapeStr(CUSTOMER_CD) & "'"
        If PET_CD <> "" Then
            sql = sql & " AND PET_CD='" & escapeStr(PET_CD) & "'"
        End If

        Return csql.SQLExec(sql)
    End Function

#End Region

#Region "履歴情報"

    ''' <summary>
    ''' Returns all history rows of the customer in whatever order the database gives them;
    ''' selectHistoryForReport adds newest-first ordering.
    ''' </summary>
    Public Function selectHistory(ByVal customer_cd As String) As DataSet
        Dim Csql As New clsSQL
        Dim sql As String

        sql = "SELECT * FROM TBL_CUSTOMER_HISTORY "
        sql += "WHERE CUSTOMER_CD='" & escapeStr(customer_cd) & "'"

        Return Csql.SQLQuerys(sql)
    End Function

    ''' <summary>
    ''' 履歴を取得
    ''' </summary>
    ''' <param name="customer_cd">顧客コード</param>
    Public Function selectHistoryForReport(ByVal customer_cd As String) As DataSet
        Dim Csql As New clsSQL
        Dim sql As String

        sql = "SELECT * FROM TBL_CUSTOMER_HISTORY "
        ' BUSINESS_DATE DESC puts the latest activity first. In SQL Server, rows whose
        ' BUSINESS_DATE is NULL sort last in descending order.
        sql += "WHERE CUSTOMER_CD='" & escapeStr(customer_cd) & "' ORDER BY BUSINESS_DATE DESC"

        Return Csql.SQLQuerys(sql)
    End Function

    Public Function selectHistory(ByVal customer_cd As String, ByVal business_kind As String) As DataSet
        Dim Csql As New clsSQL
        Dim sql As String

        sql = "SELECT * FROM TBL_CUSTOMER_HISTORY "
        sql += " WHERE CUSTOMER_CD='" & escapeStr(customer_cd) & "' "

        ' Both '' and 'すべて' mean no kind filter, so an "all" choice returns every history row of
        ' the customer.
        If business_kind <> "" And business_kind <> "すべて" Then
            sql += " AND BUSINESS_KIND='" & escapeStr(business_kind) & "'"
        End If

        Return Csql.SQLQuerys(sql)
    End Function

    Public Function insertHistory(ByRef csql As clsSQLEX, ByVal CUSTOMER_CD As String, ByVal BUSINESS_DATE As String, ByVal BUSINESS_KIND As String, ByVal SUBJECT As String, ByVal SALESMAN As String, ByVal MEMO As String) As Integer
        Dim ret As Integer
        Dim iRet As Integer
        Dim sql As String
        Dim person As clsPerson
        Dim HISTORY_CD As String

        ' The SALESMAN argument is not stored as given. It is looked up with getPersonInfo, and
        ' the returned person_name and group_name fill SALESMAN and SALESMAN_GROUP_NAME.
        person = getPersonInfo(SALESMAN)
        ' The history code comes from getHistoryCd's own query before the statement is built; the
        ' Integer is converted to String here.
        HISTORY_CD = getHistoryCd(CUSTOMER_CD)

        sql = "INSERT INTO TBL_CUSTOMER_HISTORY( CUSTOMER_CD,HISTORY_CD,BUSINESS_DATE,BUSINESS_KIND,SUBJECT,SALESMAN,SALESMAN_GROUP_NAME,MEMO)"
        sql += "VALUES('" & escapeStr(CUSTOMER_CD) & "',"
        sql += "'" & HISTORY_CD & "',"
        ' An empty or '//' business date is inserted as null.
        If (BUSINESS_DATE = "" Or BUSINESS_DATE = "//") Then
            sql += "null,"
        Else
            sql += "'" & escapeStr(BUSINESS_DATE) & "',"
        End If
        sql += "'" & escapeStr(BUSINESS_KIND) & "',"
        sql += "'" & escapeStr(SUBJECT) & "',"
        sql += "'" & escapeStr(person.person_name) & "',"
        sql += "'" & escapeStr(person.group_name) & "',"
        sql += "'" & escapeStr(MEMO) & "')"

        iRet = csql.SQLExec(sql)
        ret = iRet

        If iRet <> 1 Then
            Dim log As New clsLog
            Call log.outErrLog("[履歴情報登録エラー] " & sql)
        End If

        Return ret
    End Function

    ''' <summary>
    ''' 採番
    ''' </summary>
    Private Function getHistoryCd(ByVal CUSTOMER_CD As String) As Integer
        ' Uses the same per-customer max-plus-one numbering as getPetCd. For example, history
        ' codes 1 to 4 give 5, and a customer with no history gets 1.
        Dim Csql As New clsSQL
        Dim sql As String
        Dim ds As DataSet

        '履歴コードの最大値＋１
        sql = "SELECT MAX(HISTORY_CD) + 1 as MAX FROM TBL_CUSTOMER_HISTORY WHERE CUSTOMER_CD='" & escapeStr(CUSTOMER_CD) & "'"
        ds = Csql.SQLQuerys(sql)

        ' DBNull here means the customer has no history rows yet, because MAX over no rows is
        ' NULL.
        If Not IsDBNull(ds.Tables(0).Rows(0).Item("MAX")) Then
            Return CType(ds.Tables(0).Rows(0).Item("MAX"), Integer)
        Else
            Return 1
        End If
    End Function

    Public Function updateHistory(ByRef csql As clsSQLEX, ByVal CUSTOMER_CD As String, ByVal HISTORY_CD As String, ByVal BUSINESS_DATE As String, ByVal BUSINESS_KIND As String, ByVal SUBJECT As String, ByVal SALESMAN As String, ByVal MEMO As String) As Integer
        Dim ret As Integer
        Dim iRet As Integer
        Dim sql As String
        Dim person As clsPerson

        ' As in insertHistory, the stored salesman name and group come from the looked-up person,
        ' here through mdl_businessSQL.getPersonInfo.
        person = mdl_businessSQL.getPersonInfo(SALESMAN)

        sql = "UPDATE TBL_CUSTOMER_HISTORY SET "
        ' Every editable column of the history row is rewritten, and a blank or '//' date clears
        ' BUSINESS_DATE to null.
        If (BUSINESS_DATE = "" Or BUSINESS_DATE = "//") Then
            sql += "BUSINESS_DATE=null,"
        Else
            sql += "BUSINESS_DATE='" & escapeStr(BUSINESS_DATE) & "',"
        End If

        sql += "BUSINESS_KIND='" & escapeStr(BUSINESS_KIND) & "',"
        sql += "SUBJECT='" & escapeStr(SUBJECT) & "',"
        sql += "SALESMAN='" & escapeStr(person.person_name) & "',"
        sql += "SALESMAN_GROUP_NAME='" & escapeStr(person.group_name) & "',"
        sql += "MEMO='" & escapeStr(MEMO) & "'"
        sql += " WHERE "
        sql += " CUSTOMER_CD='" & escapeStr(CUSTOMER_CD) & "'"
        sql += " AND HISTORY_CD='" & escapeStr(HISTORY_CD) & "'"

        iRet = csql.SQLExec(sql)
        ret = iRet

        ' A result of 0 or more than 1 is logged as a change error.
        If iRet <> 1 Then
            Dim log As New clsLog
            Call log.outErrLog("[履歴情報変更エラー] " & sql)
        End If

        Return ret

    End Function

    ''' <summary>
    ''' An empty HISTORY_CD deletes the customer's entire history.
    ''' </summary>
    Public Function deleteHistory(ByVal CUSTOMER_CD As String, ByVal HISTORY_CD As String) As Integer
        Dim csql As New clsSQL
        Dim sql As String = ""

        sql = "DELETE TBL_CUSTOMER_HISTORY WHERE CUSTOMER_CD='" & escapeStr(CUSTOMER_CD) & "'"
        If HISTORY_CD <> "" Then
            sql = sql & " AND HISTORY_CD='" & escapeStr(HISTORY_CD) & "'"
        End If

        Return csql.SQLExec(sql)

    End Function

#End Region

#Region "案件関連"

    ''' <summary>
    ''' 顧客コードから取得
    ''' </summary>
    ''' <param name="CUSTOMER_CD">顧客コード</param>
    Public Function selectBuisinessFromCustomer(ByVal CUSTOMER_CD As String) As DataSet
        ' Returns every TBL_BUSINESS row of the customer with all of its columns.
        Dim Csql As New clsSQL
        Dim sql As String

        sql = "SELECT * FROM TBL_BUSINESS "
        sql += "WHERE CUSTOMER_CD='" & escapeStr(CUSTOMER_CD) & "'"

        Return Csql.SQLQuerys(sql)

    End Function

    ''' <summary>
    ''' 案件コードから取得
    ''' </summary>
    ''' <param name="BUSINESS_CD">案件コード</param>
    Public Function selectBusiness(ByVal BUSINESS_CD As String) As DataSet
        ' Looks up a business case by BUSINESS_CD alone, without any customer condition.
        Dim Csql As New clsSQL
        Dim sql As String

        sql = "SELECT * FROM TBL_BUSINESS "
        sql += "WHERE BUSINESS_CD='" & escapeStr(BUSINESS_CD) & "'"

        Return Csql.SQLQuerys(sql)

    End Function

    ''' <summary>
    ''' 顧客コードから取得
    ''' </summary>
    ''' <param name="CUSTOMER_CD">顧客コード</param>
    ''' <remarks>帳票用</remarks>
    Public Function selectBuisinessFromCustomerReport(ByVal CUSTOMER_CD As String) As DataSet
        ' Lists the customer's business cases for a report, joining the house name, the estimate's
        ' construction name and the order date and amount.
        Dim Csql As New clsSQL
        Dim sql As String

        sql = "  SELECT "
        sql += " A.BUSINESS_CD, "
        sql += " B.HOUSE_NAME, "
        sql += " C.CONSTRUCTION_NAME, "
        sql += " A.INQUIRY_DIV, "
        sql += " A.CONSTRUCTION_FORM, "
        sql += " D.ORDER_DATE, "
        sql += " D.LAST_ORDER_MONEY, "
        sql += " A.DELIVERY_DATE, "
        sql += " A.RECEPTIONIST_NAME, "
        sql += " A.SALESMAN_NAME "
        sql += " FROM "
        sql += " TBL_BUSINESS AS A "
        ' The INNER JOIN drops any business whose CUSTOMER_CD and HOUSE_CD match no house row. The
        ' estimate and order joins are outer, so a business without them still appears with NULL
        ' in those columns. A business with several estimate or order rows appears once per
        ' combination.
        sql += " INNER JOIN TBL_HOUSE AS B ON A.CUSTOMER_CD = B.CUSTOMER_CD AND A.HOUSE_CD = B.HOUSE_CD "
        sql += " LEFT OUTER JOIN TBL_ESTIMATE AS C ON A.BUSINESS_CD = C.BUSINESS_CD "
        sql += " LEFT OUTER JOIN TBL_ORDER AS D ON A.BUSINESS_CD = D.BUSINESS_CD "
        sql += " WHERE A.CUSTOMER_CD='" & escapeStr(CUSTOMER_CD) & "'"
        ' The newest reception date comes first, and the later keys only break ties between
        ' businesses that share a reception date.
        sql += " ORDER BY "
        sql += " A.RECEPTIONIST_DATE DESC,"
        sql += " C.ESTIMATE_DATE DESC,"
        sql += " D.ORDER_DATE DESC,"
        sql += " A.DELIVERY_DATE DESC "

        Return Csql.SQLQuerys(sql)
    End Function

#End Region

#Region " 物件関連 "

    ''' <summary>
    ''' When HOUSE_CD is left empty, every house of the customer is returned; when it is given, only
    ''' that house is returned.
    ''' </summary>
    Public Function selectHouse_Common(ByVal CUSTOMER_CD As String, Optional ByVal HOUSE_CD As String = "") As DataSet
        Dim csql As New clsSQL
        Dim sql As String

        sql = "SELECT "
        sql += " CUSTOMER_CD, "
        sql += " HOUSE_CD, "
        sql += " HOUSE_NAME, "
        ' Values made only of separators ('-' for ZIP_CODE, '--' for PHONE and FAX) come back as
        ' '', so they show as blanks.
        sql += "case WHEN ZIP_CODE='-' THEN '' ELSE ZIP_CODE END as ZIP_CODE,"
        sql += " ADDRESS, "
        sql += " ADDRESS2, "
        sql += "case WHEN PHONE='--' THEN '' ELSE PHONE END as PHONE,"
        sql += "case WHEN FAX='--' THEN '' ELSE FAX END as FAX,"
        sql += " POSSESSION, "
        sql += " BUILDING_TYPE, "
        sql += " MAKER, "
        sql += " BUILDING_STRUCTURE, "
        sql += " LAYOUT, "
        sql += " BUILD_YEARS, "
        sql += " LAND_AREA, "
        sql += " LAND_UNIT, "
        sql += " BUILDING_AREA, "
        sql += " BUILDING_UNIT, "
        sql += " PARKING, "
        sql += " MEMO, "
        sql += " COMMON_ID "
        sql += " FROM TBL_HOUSE "
        sql += "WHERE CUSTOMER_CD='" & escapeStr(CUSTOMER_CD) & "'"
        If HOUSE_CD <> "" Then
            sql += " AND HOUSE_CD='" & escapeStr(HOUSE_CD) & "'"
        End If

        Return csql.SQLQuerys(sql)

    End Function

    ''' <summary>
    ''' An empty HOUSE_CD deletes every house of the customer.
    ''' </summary>
    Public Function deleteHouse(ByVal CUSTOMER_CD As String, ByVal HOUSE_CD As String) As Integer
        Dim csql As New clsSQL
        Dim sql As String = ""

        sql = "DELETE TBL_HOUSE WHERE CUSTOMER_CD='" & escapeStr(CUSTOMER_CD) & "'"
        If HOUSE_CD <> "" Then
            sql = sql & " AND HOUSE_CD='" & escapeStr(HOUSE_CD) & "'"
        End If

        Return csql.SQLExec(sql)
    End Function

    Public Function insertHouse_Common(ByRef csql As clsSQLEX, _
                                       ByVal CUSTOMER_CD As String, _
                                       ByVal HOUSE_NAME As String, _
                                       ByVal ZIP_CODE As String, _
                                       ByVal ADDRESS As String, _
                                       ByVal ADDRESS2 As String, _
                                       ByVal PHONE As String, _
                                       ByVal FAX As String, _
                                       ByVal POSSESSION As String, _
                                       ByVal BUILDING_TYPE As String, _
                                       ByVal MAKER As String, _
                                       ByVal BUILDING_STRUCTURE As String, _
                                       ByVal LAYOUT As String, _
                                       ByVal BUILD_YEARS As String, _
                                       ByVal LAND_AREA As String, _
                                       ByVal LAND_UNIT As String, _
                                       ByVal BUILDING_AREA As String, _
                                       ByVal BUILDING_UNIT As String, _
                                       ByVal PARKING As String, _
                                       ByVal MEMO As String, _
                                       ByVal COMMON_ID As String) As Integer
        Dim ret As Integer
        Dim iRet As Integer
        Dim sql As String
        ' The house code comes from getHouseCd before the statement is built and is inserted as a
        ' quoted literal without escapeStr.
        Dim HOUSE_CD As String = getHouseCd(CUSTOMER_CD)

        sql = "INSERT INTO TBL_HOUSE( "
        sql += " CUSTOMER_CD,HOUSE_CD,HOUSE_NAME,ZIP_CODE,ADDRESS,ADDRESS2,PHONE,FAX,"
        sql += " POSSESSION,BUILDING_TYPE,MAKER,BUILDING_STRUCTURE,"
        sql += " LAYOUT,BUILD_YEARS,LAND_AREA,LAND_UNIT,BUILDING_AREA,"
        sql += " BUILDING_UNIT,PARKING,MEMO,COMMON_ID"
        sql += ") "
        sql += " VALUES('" & escapeStr(CUSTOMER_CD) & "',"
        sql += "'" & HOUSE_CD & "',"
        sql += "'" & escapeStr(HOUSE_NAME) & "',"
        sql += "'" & escapeStr(ZIP_CODE) & "',"
        sql += "'" & escapeStr(ADDRESS) & "',"
        sql += "'" & escapeStr(ADDRESS2) & "',"
        sql += "'" & escapeStr(PHONE) & "',"
        sql += "'" & escapeStr(FAX) & "',"
        sql += "'" & escapeStr(POSSESSION) & "',"
        sql += "'" & escapeStr(BUILDING_TYPE) & "',"
        sql += "'" & escapeStr(MAKER) & "',"
        sql += "'" & escapeStr(BUILDING_STRUCTURE) & "',"
        sql += "'" & escapeStr(LAYOUT) & "',"
        sql += "'" & escapeStr(BUILD_YEARS) & "',"

        ' An empty LAND_AREA is stored as null, and BUILDING_AREA follows the same rule below.
        ' Every other blank field here, including BUILD_YEARS, is stored as ''.
        If (LAND_AREA = "") Then
            sql += "null,"
        Else
            sql += "'" & escapeStr(LAND_AREA) & "',"
        End If

        sql += "'" & escapeStr(LAND_UNIT) & "',"

        If (BUILDING_AREA = "") Then
            sql += "null,"
        Else
            sql += "'" & escapeStr(BUILDING_AREA) & "',"
        End If

        sql += "'" & escapeStr(BUILDING_UNIT) & "',"
        sql += "'" & escapeStr(PARKING) & "',"
        sql += "'" & escapeStr(MEMO) & "',"
        sql += "'" & escapeStr(COMMON_ID) & "')"

        iRet = csql.SQLExec(sql)
        ret = iRet

        ' A result other than one inserted row is logged with the full statement.
        If iRet <> 1 Then
            Dim log As New clsLog
            Call log.outErrLog("[物件基本情報登録エラー] " & sql)
        End If

        Return ret

    End Function

    Public Function insertHouse(ByRef cSql As clsSQLEX, ByVal CUSTOMER_CD As String, ByVal HOUSE_NAME As String, ByVal ZIP_CODE As String, ByVal ADDRESS As String, ByVal ADDRESS2 As String, ByVal PHONE As String, ByVal FAX As String, ByVal BUILD_YEARS As String, ByVal MEMO As String) As Integer
        Dim ret As Integer
        Dim iRet As Integer
        Dim sql As String
        ' A shorter insert that fills only name, address, contact, BUILD_YEARS and MEMO. The
        ' columns it omits, POSSESSION through PARKING and COMMON_ID, get whatever the table
        ' supplies for omitted columns.
        Dim HOUSE_CD As String = getHouseCd(CUSTOMER_CD)

        sql = "INSERT INTO TBL_HOUSE( CUSTOMER_CD,HOUSE_CD,HOUSE_NAME,ZIP_CODE,ADDRESS,ADDRESS2,PHONE,FAX,BUILD_YEARS,MEMO)"
        sql += "VALUES('" & escapeStr(CUSTOMER_CD) & "',"
        sql += "'" & HOUSE_CD & "',"
        sql += "'" & escapeStr(HOUSE_NAME) & "',"
        sql += "'" & escapeStr(ZIP_CODE) & "',"
        sql += "'" & escapeStr(ADDRESS) & "',"
        sql += "'" & escapeStr(ADDRESS2) & "',"
        sql += "'" & escapeStr(PHONE) & "',"
        sql += "'" & escapeStr(FAX) & "',"
        sql += "'" & escapeStr(BUILD_YEARS) & "',"
        sql += "'" & escapeStr(MEMO) & "')"


        iRet = cSql.SQLExec(sql)
        ret = iRet

        ' This uses the same error tag as insertHouse_Common, so the logged column list shows
        ' which insert failed.
        If iRet <> 1 Then
            Dim log As New clsLog
            Call log.outErrLog("[物件基本情報登録エラー] " & sql)
        End If

        Return ret

    End Function


    Public Function updateHouse_Common(ByRef cSql As clsSQLEX, ByVal CUSTOMER_CD As String, _
                                  ByVal HOUSE_CD As String, _
                                  ByVal HOUSE_NAME As String, _
                                  ByVal ZIP_CODE As String, _
                                  ByVal ADDRESS As String, _
                                  ByVal ADDRESS2 As String, _
                                  ByVal PHONE As String, _
                                  ByVal FAX As String) As Integer
        ' This overload rewrites only the name, address and contact columns, and leaves building
        ' data, MEMO and COMMON_ID as they are.
        Dim ret As Integer
        Dim iRet As Integer
        Dim sql As String

        sql = "UPDATE TBL_HOUSE SET "
        sql += "HOUSE_NAME='" & escapeStr(HOUSE_NAME) & "',"
        sql += "ZIP_CODE='" & escapeStr(ZIP_CODE) & "',"
        sql += "ADDRESS='" & escapeStr(ADDRESS) & "',"
        sql += "ADDRESS2='" & escapeStr(ADDRESS2) & "',"
        sql += "PHONE='" & escapeStr(PHONE) & "',"
        sql += "FAX='" & escapeStr(FAX) & "'"
        sql += " WHERE "
        sql += " CUSTOMER_CD='" & escapeStr(CUSTOMER_CD) & "'"
        sql += " AND HOUSE_CD='" & escapeStr(HOUSE_CD) & "'"

        iRet = cSql.SQLExec(sql)
        ret = iRet

        ' A result of 0 means no house matched CUSTOMER_CD and HOUSE_CD, and it is logged like any
        ' other result that is not 1.
        If iRet <> 1 Then
            Dim log As New clsLog
            Call log.outErrLog("[物件基本情報更新エラー] " & sql)
        End If

        Return ret

    End Function

    Public Function updateHouse_Common(ByRef csql As clsSQLEX, ByVal CUSTOMER_CD As String, _
                                            ByVal HOUSE_CD As String, _
                                            ByVal HOUSE_NAME As String, _
                                            ByVal ZIP_CODE As String, _
                                            ByVal ADDRESS As String, _
                                            ByVal ADDRESS2 As String, _
                                            ByVal PHONE As String, _
                                            ByVal FAX As String, _
                                            ByVal POSSESSION As String, _
                                            ByVal BUILDING_TYPE As String, _
                                            ByVal MAKER As String, _
                                            ByVal BUILDING_STRUCTURE As String, _
                                            ByVal LAYOUT As String, _
                                            ByVal BUILD_YEARS As String, _
                                            ByVal LAND_AREA As String, _
                                            ByVal LAND_UNIT As String, _
                                            ByVal BUILDING_AREA As String, _
                                            ByVal BUILDING_UNIT As String, _
                                            ByVal PARKING As String, _
                                            ByVal MEMO As String, _
                                            ByVal COMMON_ID As String) As Integer
        ' The full overload rewrites every editable house column.
        Dim ret As Integer
        Dim iRet As Integer
        Dim sql As String

        sql = "UPDATE TBL_HOUSE SET "
        sql += "HOUSE_NAME='" & escapeStr(HOUSE_NAME) & "',"
        sql += "ZIP_CODE='" & escapeStr(ZIP_CODE) & "',"
        sql += "ADDRESS='" & escapeStr(ADDRESS) & "',"
        sql += "ADDRESS2='" & escapeStr(ADDRESS2) & "',"
        sql += "PHONE='" & escapeStr(PHONE) & "',"
        sql += "FAX='" & escapeStr(FAX) & "',"
        sql += "POSSESSION='" & escapeStr(POSSESSION) & "',"
        sql += "BUILDING_TYPE='" & escapeStr(BUILDING_TYPE) & "',"
        sql += "MAKER='" & escapeStr(MAKER) & "',"
        sql += "BUILDING_STRUCTURE='" & escapeStr(BUILDING_STRUCTURE) & "',"
        sql += "LAYOUT='" & escapeStr(LAYOUT) & "',"
        sql += "BUILD_YEARS='" & escapeStr(BUILD_YEARS) & "',"

        ' An empty area clears the column to null, matching insertHouse_Common; empty text columns
        ' are written as ''.
        If LAND_AREA = "" Then
            sql += "LAND_AREA=null,"
        Else
            sql += "LAND_AREA='" & escapeStr(LAND_AREA) & "',"
        End If

        sql += "LAND_UNIT='" & escapeStr(LAND_UNIT) & "',"

        If BUILDING_AREA = "" Then
            sql += "BUILDING_AREA=null,"
        Else
            sql += "BUILDING_AREA='" & escapeStr(BUILDING_AREA) & "',"
        End If

        sql += "BUILDING_UNIT='" & escapeStr(BUILDING_UNIT) & "',"
        sql += "PARKING='" & escapeStr(PARKING) & "',"
        sql += "MEMO='" & escapeStr(MEMO) & "',"
        sql += "COMMON_ID='" & escapeStr(COMMON_ID) & "'"
        sql += " WHERE "
        sql += " CUSTOMER_CD='" & escapeStr(CUSTOMER_CD) & "'"
        sql += " AND HOUSE_CD='" & escapeStr(HOUSE_CD) & "'"

        iRet = csql.SQLExec(sql)
        ret = iRet

        ' This uses the same error tag as the shorter overload; the logged SET list shows which
        ' overload ran.
        If iRet <> 1 Then
            Dim log As New clsLog
            Call log.outErrLog("[物件基本情報更新エラー] " & sql)
        End If

        Return ret

    End Function

#End Region

End Module
