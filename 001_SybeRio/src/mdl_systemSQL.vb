Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Module mdl_systemSQL

    '＝＝ 自社情報マスタ ＝＝
    ''' <summary>
    ''' 自社情報の検索
    ''' </summary>
    Public Function selectOwnCompany() As DataSet
        ' Each read helper creates its own clsSQL and returns the DataSet that SQLQuerys gives
        ' back. There is no WHERE clause, so every company row is returned, and callers read the
        ' company record from that result.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_COMPANY "

        '' SQL実行
        selectOwnCompany = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 自社情報の挿入
    ''' </summary>
    Public Function insertOwnCompany(ByRef csql As clsSQLEX, _
                                    ByVal COMPANY_NAME As String, _
                                    ByVal ZIP_CODE As String, _
                                    ByVal ADDRESS1 As String, _
                                    ByVal ADDRESS2 As String, _
                                    ByVal PHONE As String, _
                                    ByVal FAX As String, _
                                    ByVal MAIL As String, _
                                    ByVal ROGO_FILE_NAME As String, _
                                    ByVal TOLL_FREE As String, _
                                    ByVal REMODEL_CLUB_NO As String) As Integer
        ' Runs on the clsSQLEX that the caller passes in, so the caller decides which connection
        ' or transaction the insert joins. The result is whatever SQLExec returns; elsewhere in
        ' this module any value other than 1 is handled as a failed write.
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "INSERT INTO TBL_MST_COMPANY( "
        ' Nine columns are listed here and nine quoted values follow in the same order. Adding a
        ' column means adding a matching value line below, or SQL Server rejects the column and
        ' value counts. ROGO_FILE_NAME is written only by the two logo methods further down.
        SQLstr += "COMPANY_NAME,ZIP_CODE,ADDRESS1,ADDRESS2,"
        SQLstr += "PHONE,FAX,MAIL,TOLL_FREE,"
        SQLstr += "REMODEL_CLUB_NO)"
        SQLstr += " VALUES("
        ' Each value is passed through escapeStr and then wrapped in single quotes, so every
        ' column, including the code and phone fields, is sent as a string literal.
        SQLstr += "'" & escapeStr(COMPANY_NAME) & "',"
        SQLstr += "'" & escapeStr(ZIP_CODE) & "',"
        SQLstr += "'" & escapeStr(ADDRESS1) & "',"
        SQLstr += "'" & escapeStr(ADDRESS2) & "',"
        SQLstr += "'" & escapeStr(PHONE) & "',"
        SQLstr += "'" & escapeStr(FAX) & "',"
        SQLstr += "'" & escapeStr(MAIL) & "',"
        SQLstr += "'" & escapeStr(TOLL_FREE) & "',"
        SQLstr += "'" & escapeStr(REMODEL_CLUB_NO) & "'"
        SQLstr += ")"

        '' SQL実行
        insertOwnCompany = csql.SQLExec(SQLstr)

    End Function

    ''' <summary>
    ''' 自社情報の更新
    ''' </summary>
    Public Function updateOwnCompany(ByRef csql As clsSQLEX, _
                                    ByVal COMPANY_NAME As String, _
                                    ByVal ZIP_CODE As String, _
                                    ByVal ADDRESS1 As String, _
                                    ByVal ADDRESS2 As String, _
                                    ByVal PHONE As String, _
                                    ByVal FAX As String, _
                                    ByVal MAIL As String, _
                                    ByVal ROGO_FILE_NAME As String, _
                                    ByVal TOLL_FREE As String, _
                                    ByVal REMODEL_CLUB_NO As String) As Integer
        ' No WHERE clause follows the SET list, so every row of TBL_MST_COMPANY receives these
        ' values. The method only makes sense while the table holds a single company record.
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "UPDATE TBL_MST_COMPANY SET "
        ' There is one assignment per column, separated by commas. The last assignment has no
        ' trailing comma, so a column added after it must also add the comma to the line before.
        SQLstr += "COMPANY_NAME='" & escapeStr(COMPANY_NAME) & "',"
        SQLstr += "ZIP_CODE='" & escapeStr(ZIP_CODE) & "',"
        SQLstr += "ADDRESS1='" & escapeStr(ADDRESS1) & "',"
        SQLstr += "ADDRESS2='" & escapeStr(ADDRESS2) & "',"
        SQLstr += "PHONE='" & escapeStr(PHONE) & "',"
        SQLstr += "FAX='" & escapeStr(FAX) & "',"
        SQLstr += "MAIL='" & escapeStr(MAIL) & "',"
        SQLstr += "TOLL_FREE='" & escapeStr(TOLL_FREE) & "',"
        SQLstr += "REMODEL_CLUB_NO='" & escapeStr(REMODEL_CLUB_NO) & "'"

        '' SQL実行
        updateOwnCompany = csql.SQLExec(SQLstr)

    End Function

    ''' <summary>
    ''' ロゴファイル名更新
    ''' </summary>
    Public Function UpdateCompanyRogoFileName(ByRef csql As clsSQLEX, ByVal file_name As String) As Integer
        ' This also has no WHERE clause, so the logo file name is written into every company row
        ' at once.
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = " UPDATE TBL_MST_COMPANY SET "
        SQLstr += " ROGO_FILE_NAME = '" & file_name & "'"

        '' SQL実行
        UpdateCompanyRogoFileName = csql.SQLExec(SQLstr)

    End Function

    ''' <summary>
    ''' ロゴファイル名挿入
    ''' </summary>
    Public Function InsertCompanyRogoFileName(ByRef csql As clsSQLEX, ByVal file_name As String) As Integer
        ' Inserts a row in which only ROGO_FILE_NAME is given, so every other column takes its
        ' default or NULL. Calling it while a company row already exists adds a second row, and
        ' the unfiltered update methods above would then change both rows.
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "INSERT INTO TBL_MST_COMPANY( "
        SQLstr += " ROGO_FILE_NAME "
        SQLstr += " ) VALUES ("
        SQLstr += "'" & file_name & "'"
        SQLstr += ")"

        '' SQL実行
        InsertCompanyRogoFileName = csql.SQLExec(SQLstr)

    End Function


    ''' <summary>
    ''' 自社情報の削除
    ''' </summary>
    Public Function deleteOwnCompany(ByRef csql As clsSQLEX) As Integer
        ' DELETE without FROM is valid T-SQL, and with no WHERE clause it removes every company
        ' row. The caller receives whatever SQLExec reports.
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "DELETE TBL_MST_COMPANY "

        '' SQL実行
        deleteOwnCompany = csql.SQLExec(SQLstr)

    End Function

    '＝＝ グループマスタ ＝＝
    ''' <summary>
    ''' グループマスタの検索
    ''' </summary>
    Public Function selectGroup() As DataSet
        ' This overload takes no arguments and returns every group in the order the database
        ' yields, because there is no ORDER BY.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_GROUP "

        '' SQL実行
        selectGroup = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' グループマスタの検索
    ''' </summary>
    Public Function selectGroup(ByVal group_cd As String) As DataSet
        ' This overload is chosen by passing a code. An unknown code gives an empty table rather
        ' than an error.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_GROUP "
        SQLstr += "WHERE "
        SQLstr += "GROUP_CD='" & group_cd & "'"

        '' SQL実行
        selectGroup = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' グループCDの最大値取得
    ''' </summary>
    Public Function getGroupCd() As Integer
        ' Computes the next group code as the current maximum plus one. It reads the maximum in
        ' its own query, through its own clsSQL, before the caller runs the insert.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ds As DataSet

        '' SQL文定義
        SQLstr = "SELECT MAX(GROUP_CD) as MAX FROM TBL_MST_GROUP "

        '' SQL実行
        ds = csql.SQLQuerys(SQLstr)

        Dim MAX As Integer
        ' MAX over an empty table still yields one row, holding NULL, which arrives as DBNull;
        ' that case starts numbering at 1. Example: with codes 1, 2 and 7, MAX is 7 and the method
        ' returns 8. Gaps below the maximum are never filled.
        If (IsDBNull(ds.Tables(0).Rows(0)("MAX"))) Then
            MAX = 1
        Else
            ' The DataRow value is an Object, and adding 1 to it relies on late-bound conversion,
            ' so the column must hold something that converts to a number.
            MAX = ds.Tables(0).Rows(0)("MAX") + 1
        End If
        Return MAX
    End Function

    ''' <summary>
    ''' グループマスタの挿入
    ''' </summary>
    Public Function insertGroup(ByVal GROUP_NAME As String) As Integer
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim GROUP_CD As String
        ' The Integer from getGroupCd is converted to String on assignment. GROUP_CD then holds
        ' text such as "8", which is written as a quoted literal.
        GROUP_CD = getGroupCd()

        '' SQL文定義
        SQLstr = "INSERT INTO TBL_MST_GROUP( "
        SQLstr += "GROUP_CD,GROUP_NAME)"
        SQLstr += " VALUES("
        SQLstr += "'" & GROUP_CD & "',"
        ' Only the name comes from the caller; the code is always the generated one, so a caller
        ' cannot choose a group code on insert.
        SQLstr += "'" & escapeStr(GROUP_NAME) & "'"
        SQLstr += ")"

        '' SQL実行
        insertGroup = csql.SQLExec(SQLstr)

    End Function

    ''' <summary>
    ''' グループマスタの更新
    ''' </summary>
    Public Function updateGroup(ByVal GROUP_CD As String, ByVal GROUP_NAME As String) As Integer
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "UPDATE TBL_MST_GROUP SET "
        ' Only GROUP_NAME changes; the code in the WHERE clause picks the row and is never
        ' altered. Person rows keep their own copy of GROUP_NAME (see insertPerson), and this
        ' update does not touch those copies.
        SQLstr += "GROUP_NAME='" & escapeStr(GROUP_NAME) & "'"
        SQLstr += " WHERE "
        SQLstr += "GROUP_CD='" & GROUP_CD & "'"

        '' SQL実行
        updateGroup = csql.SQLExec(SQLstr)

    End Function

    ''' <summary>
    ''' グループマスタの削除
    ''' </summary>
    Public Function deleteGroup(ByVal GROUP_CD As String) As Integer
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "DELETE TBL_MST_GROUP  "
        ' Removes only the TBL_MST_GROUP row. Person and target rows that still carry this group
        ' code are left as they are.
        SQLstr += " WHERE "
        SQLstr += "GROUP_CD='" & GROUP_CD & "'"

        '' SQL実行
        deleteGroup = csql.SQLExec(SQLstr)

    End Function


    '＝＝ 担当者マスタ ＝＝
    ''' <summary>
    ''' 担当者マスタの検索
    ''' </summary>
    Public Function selectPerson() As DataSet
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "  SELECT"
        SQLstr += " PERSON_CD, "
        SQLstr += " NAME, "
        SQLstr += " NAME_KANA, "
        SQLstr += " GROUP_CD, "
        SQLstr += " GROUP_NAME, "
        ' The stored flag is replaced by the text '非表示' when it equals 1 and by an empty string
        ' otherwise. The RETIREMENT_FLG column of this result is therefore text, not the stored
        ' number.
        SQLstr += " CASE WHEN RETIREMENT_FLG = 1 THEN '非表示' ELSE '' END AS RETIREMENT_FLG, "
        SQLstr += " REGIST_NO "
        SQLstr += " FROM "
        SQLstr += " TBL_MST_PERSON "
        SQLstr += " ORDER BY GROUP_CD, PERSON_CD "

        '' SQL実行
        selectPerson = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 担当者マスタの検索
    ''' </summary>
    Public Function selectPerson(ByVal PERSON_CD As String) As DataSet
        ' Unlike the list overload, this one returns every column unchanged, so RETIREMENT_FLG
        ' comes back as the stored value.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_PERSON "
        SQLstr += "WHERE "
        SQLstr += "PERSON_CD='" & PERSON_CD & "'"

        '' SQL実行
        selectPerson = csql.SQLQuerys(SQLstr)


    End Function

    ''' <summary>
    ''' 担当者CDの最大値取得
    ''' </summary>
    Public Function getPersonCd() As Integer
        ' Uses the same maximum-plus-one scheme as getGroupCd, applied to TBL_MST_PERSON. Example:
        ' a highest PERSON_CD of 15 gives 16, and an empty table gives 1.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ds As DataSet

        '' SQL文定義
        SQLstr = "SELECT MAX(PERSON_CD) as MAX FROM TBL_MST_PERSON "

        '' SQL実行
        ds = csql.SQLQuerys(SQLstr)

        Dim MAX As Integer
        If (IsDBNull(ds.Tables(0).Rows(0)("MAX"))) Then
            MAX = 1
        Else
            MAX = ds.Tables(0).Rows(0)("MAX") + 1
        End If
        Return MAX
    End Function

    ''' <summary>
    ''' Inserts a person under a freshly generated code. The caller supplies both the group code and
    ''' the group name, and both are stored on the person row.
    ''' </summary>
    Public Function insertPerson(ByVal NAME As String, _
                                ByVal GROUP_CD As String, _
                                ByVal GROUP_NAME As String, _
                                ByVal REGIST_NO As String, _
                                ByVal NAME_KANA As String, _
                                ByVal RETIREMENT_FLG As Integer _
                                ) As Integer
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim PERSON_CD As String
        ' The new code is computed before the INSERT and is not returned, so a caller that needs
        ' it must look it up afterwards.
        PERSON_CD = getPersonCd()

        '' SQL文定義
        SQLstr = "INSERT INTO TBL_MST_PERSON( "
        SQLstr += "PERSON_CD,NAME,GROUP_CD,GROUP_NAME,REGIST_NO,NAME_KANA,RETIREMENT_FLG)"
        SQLstr += " VALUES("
        SQLstr += "'" & PERSON_CD & "',"
        SQLstr += "'" & escapeStr(NAME) & "',"
        SQLstr += "'" & GROUP_CD & "',"
        SQLstr += "'" & escapeStr(GROUP_NAME) & "',"
        SQLstr += "'" & escapeStr(REGIST_NO) & "',"
        SQLstr += "'" & escapeStr(NAME_KANA) & "',"
        ' RETIREMENT_FLG is an Integer and is converted to text when passed to escapeStr. A flag
        ' of 1 is therefore written as '1' inside quotes, like the other values.
        SQLstr += "'" & escapeStr(RETIREMENT_FLG) & "'"
        SQLstr += ")"

        '' SQL実行
        insertPerson = csql.SQLExec(SQLstr)

    End Function

    ''' <summary>
    ''' Overwrites every editable column of one person, found by PERSON_CD. The code itself is never
    ''' changed.
    ''' </summary>
    Public Function updatePerson(ByVal PERSON_CD As String, _
                                ByVal NAME As String, _
                                ByVal GROUP_CD As String, _
                                ByVal GROUP_NAME As String, _
                                ByVal REGIST_NO As String, _
                                ByVal NAME_KANA As String, _
                                ByVal RETIREMENT_FLG As Integer _
                                ) As Integer
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "UPDATE TBL_MST_PERSON SET "
        SQLstr += "NAME='" & escapeStr(NAME) & "',"
        ' Changing GROUP_CD here does not touch TBL_MST_PERSONS_TARGET, whose rows keep the group
        ' code they were inserted with. The three-key selectTarget, updateTarget and deleteTarget
        ' all match on that stored code.
        SQLstr += "GROUP_CD='" & GROUP_CD & "',"
        SQLstr += "GROUP_NAME='" & escapeStr(GROUP_NAME) & "',"
        SQLstr += "REGIST_NO='" & escapeStr(REGIST_NO) & "',"
        SQLstr += "NAME_KANA='" & escapeStr(NAME_KANA) & "',"
        SQLstr += "RETIREMENT_FLG='" & escapeStr(RETIREMENT_FLG) & "'"
        SQLstr += " WHERE "
        SQLstr += "PERSON_CD='" & PERSON_CD & "'"

        '' SQL実行
        updatePerson = csql.SQLExec(SQLstr)

    End Function

    ''' <summary>
    ''' Removes a person and any target rows for that person. The two outcomes are folded into a
    ''' single result: 1 for success, -1 otherwise.
    ''' </summary>
    Public Function deletePerson(ByVal PERSON_CD As String) As Integer
        Dim ds As DataSet
        Dim rtn_person As Integer
        Dim rtn_targets As Integer
        Dim csql As New clsSQL
        Dim SQLstr As String
        ' rtn_targets starts at 0, so a person with no target rows counts as a successful target
        ' step.
        rtn_targets = 0

        '' SQL文定義
        SQLstr = "DELETE TBL_MST_PERSON "
        SQLstr += "WHERE "
        SQLstr += "PERSON_CD='" & PERSON_CD & "'"

        '' SQL実行
        rtn_person = csql.SQLExec(SQLstr)

        'PERSONS_TARGETに対象の人物が存在するか
        SQLstr = "SELECT * FROM TBL_MST_PERSONS_TARGET "
        ' The target lookup runs whether or not the person delete above affected a row.
        SQLstr += "WHERE "
        SQLstr += "PERSON_CD='" & PERSON_CD & "' "

        ' A new clsSQL is created for each statement, so the lookup and the target delete each run
        ' through their own object.
        csql = New clsSQL
        ds = csql.SQLQuerys(SQLstr)

        '存在していれば担当者の目標データを削除する
        If ds.Tables(0).Rows.Count > 0 Then

            SQLstr = "DELETE TBL_MST_PERSONS_TARGET "
            SQLstr += "WHERE "
            SQLstr += "PERSON_CD='" & PERSON_CD & "'"

            csql = New clsSQL
            rtn_targets = csql.SQLExec(SQLstr)

            ' Any positive count of deleted target rows is reset to 0. A result of zero also stays
            ' 0, so only a negative value is left to fail the test below.
            If rtn_targets > 0 Then
                rtn_targets = 0
            End If
        End If

        ' Success needs the person delete to report exactly 1. Example: a person is found and
        ' three target rows are removed, so rtn_person is 1 and rtn_targets goes from 3 to 0; the
        ' result is 1. An unknown code gives rtn_person 0, and the result is -1 even when no
        ' target rows exist.
        If rtn_person = 1 And rtn_targets = 0 Then
            Return 1
        End If

        Return -1

    End Function


    '＝＝ 郵便番号マスタ ＝＝
    ''' <summary>
    ''' 郵便番号マスタの検索
    ''' </summary>
    Public Function selectZipStatus() As DataSet
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT distinct TODOUFUKEN FROM TBL_MST_ADDRESS  "

        '' SQL実行
        selectZipStatus = csql.SQLQuerys(SQLstr)

    End Function

    '協力業者マスタ
    Public Function selectSubcontractor() As DataSet
        ' Returns every subcontractor row and column, unsorted.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_SUBCONTRACTOR "

        '' SQL実行
        selectSubcontractor = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' Builds the subcontractor list, optionally narrowed to rows whose kana name contains
    ''' name_kana. Only the unfiltered form gets an extra blank first row.
    ''' </summary>
    Public Function selectSubcontractorList(Optional ByVal name_kana As String = "") As DataSet
        Dim dsSql As New clsSQL
        Dim ds As New DataSet()
        Dim SQLstr As String

        SQLstr = "  SELECT "
        SQLstr += " SUBCONTRACTOR_CD, "
        SQLstr += " NAME, "
        ' An empty kana is shown as 'ー'. SQL Server's len() ignores trailing spaces, so a kana
        ' made only of spaces also shows as 'ー'. A NULL kana stays NULL, because the WHEN test is
        ' not true for it.
        SQLstr += " CASE WHEN len(NAME_KANA) = 0 THEN 'ー' ELSE NAME_KANA END AS NAME_KANA, "
        SQLstr += " ZIP_CODE, "
        SQLstr += " ADDRESS1, "
        SQLstr += " ADDRESS2, "
        SQLstr += " PHONE, "
        SQLstr += " FAX, "
        SQLstr += " MOBILE, "
        SQLstr += " MAIL "
        ' NAME <> '' drops rows with an empty name, and rows with a NULL name too, since the
        ' comparison is not true for NULL. Because this WHERE is always present, the optional
        ' filter below can start with AND.
        SQLstr += " FROM TBL_MST_SUBCONTRACTOR WHERE NAME <> '' "

        If (name_kana <> "") Then
            ' With the ESCAPE '#' clause, a '#' in the pattern makes the next character literal.
            ' The text from escapeStrForLikeSearch is wrapped in % on both sides, so a search for
            ' 'ヤマ' matches any kana that contains it.
            SQLstr += " AND NAME_KANA LIKE '%" & escapeStrForLikeSearch(name_kana) & "%' ESCAPE '#'"
        End If

        ' Sorting by kana makes the list read in kana order.
        SQLstr += " ORDER BY NAME_KANA "

        ds = dsSql.SQLQuerys(SQLstr)

        ' The blank row is added only when no filter was given, so filtered results contain only
        ' real subcontractors.
        If (name_kana = "") Then
            '' 空を一行追加
            Dim table As DataTable = ds.Tables(0)
            ' NewRow creates a row with this table's schema, and InsertAt places it at position 0.
            ' Its values are then set through Rows(0). Item(0) and SUBCONTRACTOR_CD both receive 0
            ' because SUBCONTRACTOR_CD is the first column of the query; every other column stays
            ' DBNull.
            Dim rowAdd As DataRow = table.NewRow()
            rowAdd.Item(0) = 0
            table.Rows.InsertAt(rowAdd, 0)
            table.Rows(0)("NAME") = ""
            table.Rows(0)("SUBCONTRACTOR_CD") = 0
        End If

        selectSubcontractorList = ds

    End Function

    ''' <summary>
    ''' 協力業者マスタ一件の取得
    ''' </summary>
    ''' <param name="subcontractor_cd">協力業者CD</param>
    Public Function selectSubcontractor(ByVal subcontractor_cd As String) As DataSet
        ' Looks up one subcontractor by code; an unknown code gives an empty table.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_SUBCONTRACTOR WHERE SUBCONTRACTOR_CD='" & subcontractor_cd & "'"

        '' SQL実行
        selectSubcontractor = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 協力業者マスタのCDの最大値取得
    ''' </summary>
    Public Function getSubcontractorCd() As Integer
        ' Unlike the other code generators, this one adds 1 inside the SQL, so the value read back
        ' is already the next code. Example: a highest code of 12 makes the query return 13, which
        ' is returned as is. An empty table gives NULL, and the method returns 1.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ds As DataSet

        '' SQL文定義
        SQLstr = "SELECT MAX(SUBCONTRACTOR_CD) +1 as MAX FROM TBL_MST_SUBCONTRACTOR "

        '' SQL実行
        ds = csql.SQLQuerys(SQLstr)

        Dim MAX As Integer
        If (IsDBNull(ds.Tables(0).Rows(0)("MAX"))) Then
            MAX = 1
        Else
            ' No further 1 is added here; adding one would skip a code.
            MAX = ds.Tables(0).Rows(0)("MAX")
        End If
        Return MAX
    End Function

    ''' <summary>
    ''' 協力業者マスタの挿入
    ''' </summary>
    ''' <param name="NAME">名称</param>
    ''' <param name="NAME_KANA">名称カナ</param>
    ''' <param name="ZIP_CODE">郵便番号</param>
    ''' <param name="ADDRESS1">住所１</param>
    ''' <param name="ADDRESS2">住所２</param>
    ''' <param name="PHONE">電話番号</param>
    ''' <param name="FAX">FAX番号</param>
    ''' <param name="MOBILE">携帯番号</param>
    ''' <param name="MAIL">メール</param>
    ''' <returns>成否</returns>
    Public Function insertSubcontractor(ByRef csql As clsSQLEX, ByVal NAME As String, _
                                    ByVal NAME_KANA As String, _
                                    ByVal ZIP_CODE As String, _
                                    ByVal ADDRESS1 As String, _
                                    ByVal ADDRESS2 As String, _
                                    ByVal PHONE As String, _
                                    ByVal FAX As String, _
                                    ByVal MOBILE As String, _
                                    ByVal MAIL As String) As Integer
        ' Clears values that hold only a separator, inserts the subcontractor under a generated
        ' code, and logs the statement when the result is not 1.
        Dim SQLstr As String
        Dim ret As Integer
        Dim SUBCONTRACTOR_CD As Integer
        Dim lg As clsLog
        SUBCONTRACTOR_CD = getSubcontractorCd()

        ' A ZIP code that is exactly '-' is stored as empty. Any other value is kept as given,
        ' even a partly filled one.
        If ZIP_CODE = "-" Then
            ZIP_CODE = ""
        End If

        ' Phone, fax and mobile treat '--' as their empty form, and only that exact string is
        ' cleared. For example, '03--' is stored unchanged.
        If PHONE = "--" Then
            PHONE = ""
        End If

        If FAX = "--" Then
            FAX = ""
        End If

        If MOBILE = "--" Then
            MOBILE = ""
        End If

        ' A mail value of only '@' is stored as empty.
        If MAIL = "@" Then
            MAIL = ""
        End If

        '' SQL文定義
        SQLstr = "INSERT INTO TBL_MST_SUBCONTRACTOR("
        SQLstr += "SUBCONTRACTOR_CD,NAME,NAME_KANA,ZIP_CODE,ADDRESS1,ADDRESS2,"
        SQLstr += "PHONE,FAX,MOBILE,MAIL) "
        SQLstr += " VALUES("
        ' SUBCONTRACTOR_CD is an Integer here, and concatenation turns it into quoted text like
        ' the other values.
        SQLstr += "'" & SUBCONTRACTOR_CD & "',"
        SQLstr += "'" & escapeStr(NAME) & "',"
        SQLstr += "'" & escapeStr(NAME_KANA) & "',"
        SQLstr += "'" & escapeStr(ZIP_CODE) & "',"
        SQLstr += "'" & escapeStr(ADDRESS1) & "',"
        SQLstr += "'" & escapeStr(ADDRESS2) & "',"
        SQLstr += "'" & escapeStr(PHONE) & "',"
        SQLstr += "'" & escapeStr(FAX) & "',"
        SQLstr += "'" & escapeStr(MOBILE) & "',"
        SQLstr += "'" & escapeStr(MAIL) & "')"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        insertSubcontractor = ret

        ' Any result other than 1 writes the full statement, values included, to the error log
        ' through clsLog. The result is still returned, and the caller decides what to do with it.
        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[協力業者マスタ登録エラー] " & SQLstr)
        End If
    End Function

    ''' <summary>
    ''' 協力業者マスタの更新
    ''' </summary>
    ''' <param name="SUBCONTRACTOR_CD">協力業者CD</param>
    ''' <param name="NAME">名称</param>
    ''' <param name="NAME_KANA">名称カナ</param>
    ''' <param name="ZIP_CODE">郵便番号</param>
    ''' <param name="ADDRESS1">住所１</param>
    ''' <param name="ADDRESS2">住所２</param>
    ''' <param name="PHONE">電話番号</param>
    ''' <param name="FAX">FAX番号</param>
    ''' <param name="MOBILE">携帯番号</param>
    ''' <param name="MAIL">メール</param>
    ''' <returns>成否</returns>
    Public Function updateSubcontractor(ByRef csql As clsSQLEX, ByVal SUBCONTRACTOR_CD As String, ByVal NAME As String, _
                                    ByVal NAME_KANA As String, _
                                   ByVal ZIP_CODE As String, _
                                   ByVal ADDRESS1 As String, _
                                   ByVal ADDRESS2 As String, _
                                   ByVal PHONE As String, _
                                   ByVal FAX As String, _
                                   ByVal MOBILE As String, _
                                   ByVal MAIL As String) As Integer
        Dim ret As Integer
        Dim SQLstr As String
        Dim lg As clsLog

        ' This clean-up must stay identical to the one in insertSubcontractor; otherwise the same
        ' input would be stored differently on insert and on update.
        If ZIP_CODE = "-" Then
            ZIP_CODE = ""
        End If

        If PHONE = "--" Then
            PHONE = ""
        End If

        If FAX = "--" Then
            FAX = ""
        End If

        If MOBILE = "--" Then
            MOBILE = ""
        End If

        If MAIL = "@" Then
            MAIL = ""
        End If

        '' SQL文定義
        SQLstr = "UPDATE TBL_MST_SUBCONTRACTOR SET "
        SQLstr += "NAME='" & escapeStr(NAME) & "',"
        SQLstr += "NAME_KANA='" & escapeStr(NAME_KANA) & "',"
        SQLstr += "ZIP_CODE='" & escapeStr(ZIP_CODE) & "',"
        SQLstr += "ADDRESS1='" & escapeStr(ADDRESS1) & "',"
        SQLstr += "ADDRESS2='" & escapeStr(ADDRESS2) & "',"
        SQLstr += "PHONE='" & escapeStr(PHONE) & "',"
        SQLstr += "FAX='" & escapeStr(FAX) & "',"
        SQLstr += "MOBILE='" & escapeStr(MOBILE) & "',"
        SQLstr += "MAIL='" & escapeStr(MAIL) & "'"
        ' The code appears only in the WHERE clause, so a subcontractor keeps its code across
        ' updates. A code with no matching row gives 0, which is logged.
        SQLstr += " WHERE SUBCONTRACTOR_CD='" & SUBCONTRACTOR_CD & "'"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        updateSubcontractor = ret

        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[協力業者マスタ更新エラー] " & SQLstr)
        End If

    End Function

    ''' <summary> 
    ''' 協力業者マスタの削除
    ''' </summary>
    ''' <param name="SUBCONTRACTOR_CD">協力業者CD</param> 
    Public Function deleteSubcontractor(ByRef csql As clsSQLEX, ByVal SUBCONTRACTOR_CD As String) As Integer
        ' Deletes by code on the caller's connection and writes no log; the caller checks the
        ' returned value.
        Dim ret As Integer
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "DELETE TBL_MST_SUBCONTRACTOR WHERE SUBCONTRACTOR_CD='" & SUBCONTRACTOR_CD & "'"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        deleteSubcontractor = ret

    End Function


    '＝＝ ユーザマスタ ＝＝＝
    ''' <summary>
    ''' ユーザマスタ一件の取得
    ''' </summary>
    ''' <param name="USER_ID">ユーザID</param>
    Public Function selectUser(ByVal USER_ID As String) As DataSet
        ' An empty USER_ID drops the WHERE clause, so the call returns every user rather than
        ' none.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_USER "
        If USER_ID <> "" Then
            SQLstr += " WHERE USER_ID='" & escapeStr(USER_ID) & "'"
        End If

        '' SQL実行
        selectUser = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 新規ユーザーが登録されているかをチェッする
    ''' </summary>
    ''' <param name="USER_ID">ユーザID</param>
    Public Function checkRegistUser(ByVal USER_ID As String) As Boolean
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim dsUser As DataSet
        Dim ret As Boolean

        '' SQL文定義

        SQLstr = "SELECT count(*) FROM TBL_MST_USER "
        SQLstr += " WHERE USER_ID='" & escapeStr(USER_ID) & "'"

        '' SQL実行
        dsUser = csql.SQLQuerys(SQLstr)

        ' count(*) always returns exactly one row, even for an unknown id, so Rows(0) always
        ' exists. Any count above zero means the id is already registered.
        If dsUser.Tables(0).Rows(0).Item(0) > 0 Then
            ret = True
        Else
            ret = False
        End If

        checkRegistUser = ret

    End Function

    ''' <summary>
    ''' ユーザマスタの挿入
    ''' </summary>
    ''' <param name="USER_ID">ユーザーID</param>
    ''' <param name="PASSWORD">パスワード</param>
    ''' <param name="NAME">名称</param>
    ''' <returns>成否</returns>
    Public Function insertUser(ByRef csql As clsSQLEX, ByVal USER_ID As String, _
                                                        ByVal PASSWORD As String, _
                                                        ByVal NAME As String _
                                                        ) As Integer
        ' Inserts one user on the caller's connection and logs the statement when the result is
        ' not 1.
        Dim ret As Integer
        Dim SQLstr As String
        Dim lg As clsLog

        '' SQL文定義
        SQLstr = "INSERT INTO TBL_MST_USER(USER_ID,PASSWORD,NAME) "
        SQLstr += " VALUES("
        SQLstr += "'" & escapeStr(USER_ID) & "',"
        SQLstr += "'" & escapeStr(PASSWORD) & "',"
        SQLstr += "'" & escapeStr(NAME) & "')"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        insertUser = ret

        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[ユーザ登録エラー] " & SQLstr)
        End If


    End Function

    ''' <summary>
    ''' ユーザマスタの更新
    ''' </summary>
    ''' <param name="USER_ID">ユーザーID</param>
    ''' <param name="PASSWORD">パスワード</param>
    ''' <param name="NAME">名称</param>
    ''' <returns>成否</returns>
    Public Function updateUser(ByRef csql As clsSQLEX, ByVal USER_ID As String, _
                                                        ByVal PASSWORD As String, _
                                                        ByVal NAME As String) As Integer
        Dim ret As Integer
        Dim SQLstr As String
        Dim lg As clsLog

        '' SQL文定義
        SQLstr = "UPDATE TBL_MST_USER SET "
        ' USER_ID is set to the same value it is matched on, so this method cannot rename a user.
        ' It replaces only the password and the name.
        SQLstr += "USER_ID='" & escapeStr(USER_ID) & "',"
        SQLstr += "PASSWORD='" & escapeStr(PASSWORD) & "',"
        SQLstr += "NAME='" & escapeStr(NAME) & "'"
        SQLstr += " WHERE USER_ID='" & escapeStr(USER_ID) & "'"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        updateUser = ret

        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[ユーザ変更エラー] " & SQLstr)
        End If

    End Function

    ''' <summary>
    ''' ユーザマスタの削除
    ''' </summary>
    ''' <param name="USER_ID">ユーザーID</param>
    ''' <returns>成否</returns>
    Public Function deleteUser(ByRef csql As clsSQLEX, ByVal USER_ID As String) As Integer
        ' Removes the user whose id matches. Unlike insert and update, it writes no log entry when
        ' the result is not 1.
        Dim ret As Integer
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "DELETE TBL_MST_USER WHERE USER_ID='" & escapeStr(USER_ID) & "'"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        deleteUser = ret

    End Function

    '＝＝ 営業情報ランクマスタ ＝＝
    ''' <summary>
    ''' 営業情報ランクマスタの検索
    ''' </summary>
    Public Function selectRank() As DataSet
        ' Sorted by ORD, the display-order column kept by getRankORD and updateRankORD, rather
        ' than by code.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_RANK ORDER BY ORD"

        '' SQL実行
        selectRank = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 営業情報ランクマスタの検索(スペシャル)
    ''' </summary>
    Public Function selectRank_sp() As DataSet
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        '' ----------------------------------------------------------------------
        '' ランク名称('')の物をぬく
        SQLstr = "SELECT * FROM TBL_MST_RANK WHERE RANK_NAME<>'' ORDER BY ORD"

        ' Rows with an empty RANK_NAME were excluded by the query. The New DataSet created here is
        ' replaced at once by the query result.
        Dim ds_rtn As New DataSet
        ds_rtn = csql.SQLQuerys(SQLstr)

        '' 空を一行追加
        Dim table As DataTable = ds_rtn.Tables(0)
        ' A blank entry is placed first: the table's first column gets 0 and RANK_NAME gets an
        ' empty string, so the list opens with an empty choice.
        Dim rowAdd As DataRow = table.NewRow()
        rowAdd.Item(0) = 0
        table.Rows.InsertAt(rowAdd, 0)
        table.Rows(0)("RANK_NAME") = ""

        selectRank_sp = ds_rtn
    End Function
    ''' <summary>
    ''' 営業情報ランクマスタの検索
    ''' </summary>
    Public Function selectRank(ByVal RANK_CD As String) As DataSet
        ' Looks up one rank by code; an unknown code gives an empty table.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_RANK WHERE RANK_CD='" & RANK_CD & "'"

        '' SQL実行
        selectRank = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 営業情報ランクCDの最大値取得
    ''' </summary>
    Public Function getRankCd() As Integer
        ' Returns the next RANK_CD as the maximum plus one, or 1 when the table is empty.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ds As DataSet

        '' SQL文定義
        SQLstr = "SELECT MAX(RANK_CD) as MAX FROM TBL_MST_RANK "

        '' SQL実行
        ds = csql.SQLQuerys(SQLstr)

        Dim MAX As Integer
        If (IsDBNull(ds.Tables(0).Rows(0)("MAX"))) Then
            MAX = 1
        Else
            MAX = ds.Tables(0).Rows(0)("MAX") + 1
        End If
        Return MAX
    End Function

    ''' <summary>
    ''' 営業情報ランクORDの最大値取得
    ''' </summary>
    Public Function getRankORD() As Integer
        ' The display position is generated separately from the code, so the two drift apart once
        ' ranks are reordered. Example: ranks with codes 1 to 3 and ORD values 2, 3 and 5 give the
        ' next rank code 4 and ORD 6.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ds As DataSet

        '' SQL文定義
        SQLstr = "SELECT MAX(ORD) as MAX FROM TBL_MST_RANK "

        '' SQL実行
        ds = csql.SQLQuerys(SQLstr)

        Dim MAX As Integer
        If (IsDBNull(ds.Tables(0).Rows(0)("MAX"))) Then
            MAX = 1
        Else
            MAX = ds.Tables(0).Rows(0)("MAX") + 1
        End If
        Return MAX
    End Function

    ''' <summary>
    ''' 営業情報ランクの挿入
    ''' </summary>
    Public Function insertRank(ByVal csql As clsSQLEX, ByVal RANK_NAME As String, ByVal EXPLANATION As String) As Integer

        ' Both generated values are read before the insert, by separate queries on their own
        ' clsSQL objects rather than on the caller's csql. The new rank therefore lands last in
        ' ORD order.
        Dim RANK_CD As String
        Dim ORD As String
        Dim SQLstr As String
        Dim ret As Integer
        Dim lg As clsLog
        ' The Integers returned by getRankCd and getRankORD are converted to String on assignment
        ' and written as quoted text.
        RANK_CD = getRankCd()
        ORD = getRankORD()

        '' SQL文定義
        SQLstr = "INSERT INTO TBL_MST_RANK( "
        SQLstr += "RANK_CD,RANK_NAME,EXPLANATION,ORD)"
        SQLstr += " VALUES("
        SQLstr += "'" & RANK_CD & "',"
        SQLstr += "'" & escapeStr(RANK_NAME) & "',"
        SQLstr += "'" & escapeStr(EXPLANATION) & "',"
        SQLstr += "'" & ORD & "'"
        SQLstr += ")"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        insertRank = ret

        ' A result other than 1 logs the whole statement; the caller still receives the raw
        ' result.
        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[営業情報ランク登録エラー] " & SQLstr)
        End If

    End Function

    ''' <summary>
    ''' 営業情報ランク更新
    ''' </summary>
    Public Function updateRank(ByVal csql As clsSQLEX, ByVal RANK_CD As String, ByVal RANK_NAME As String, ByVal EXPLANATION As String) As Integer
        ' Changes the name and explanation of one rank, found by code. ORD is left alone; only
        ' updateRankORD changes it.
        Dim ret As Integer
        Dim SQLstr As String
        Dim lg As clsLog
        '' SQL文定義
        SQLstr = "UPDATE TBL_MST_RANK SET "
        SQLstr += "RANK_NAME='" & escapeStr(RANK_NAME) & "',"
        SQLstr += " EXPLANATION='" & escapeStr(EXPLANATION) & "'"
        SQLstr += " WHERE "
        SQLstr += "RANK_CD='" & RANK_CD & "'"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        updateRank = ret

        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[営業情報ランク更新エラー] " & SQLstr)
        End If

    End Function

    ''' <summary>
    ''' 営業情報ランク更新
    ''' </summary>
    Public Function updateRankORD(ByVal csql As clsSQLEX, ByVal RANK_CD As String, ByVal ORD As String) As Integer
        ' Sets the ORD of one rank. Swapping two ranks takes two calls, and nothing here keeps ORD
        ' values unique.
        Dim ret As Integer
        Dim SQLstr As String
        Dim lg As clsLog
        '' SQL文定義
        SQLstr = "UPDATE TBL_MST_RANK SET "
        SQLstr += "ORD='" & ORD & "' "
        SQLstr += " WHERE "
        SQLstr += "RANK_CD='" & RANK_CD & "'"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        updateRankORD = ret

        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[営業情報ランク更新エラー] " & SQLstr)
        End If

    End Function

    ''' <summary>
    ''' 営業情報ランクの削除
    ''' </summary>
    Public Function deleteRank(ByVal RANK_CD As String) As Integer
        ' Deletes through its own clsSQL, apart from any clsSQLEX the caller holds. The ORD values
        ' of the remaining ranks are not renumbered, so a gap stays in the order.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "DELETE TBL_MST_RANK"
        SQLstr += " WHERE "
        SQLstr += "RANK_CD='" & RANK_CD & "'"

        '' SQL実行
        deleteRank = csql.SQLExec(SQLstr)

    End Function


    '＝＝ 目標マスタ ＝＝
    ''' <summary>
    ''' 目標の検索
    ''' </summary>
    Public Function selectTarget() As DataSet
        ' Joins each target row to its person and sorts by the person's group and code. SELECT *
        ' over both tables returns PERSON_CD and GROUP_CD from each table. The INNER JOIN drops
        ' target rows whose person no longer exists.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_PERSONS_TARGET "
        SQLstr += "INNER JOIN TBL_MST_PERSON ON TBL_MST_PERSONS_TARGET.PERSON_CD=TBL_MST_PERSON.PERSON_CD "
        SQLstr += "ORDER BY TBL_MST_PERSON.GROUP_CD,TBL_MST_PERSON.PERSON_CD"

        '' SQL実行
        selectTarget = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 目標の検索
    ''' </summary>
    ''' <param name="TARGET_YEAR">年度</param>
    Public Function selectTarget(ByVal TARGET_YEAR As String) As DataSet
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_PERSONS_TARGET "
        SQLstr += "INNER JOIN TBL_MST_PERSON ON TBL_MST_PERSONS_TARGET.PERSON_CD=TBL_MST_PERSON.PERSON_CD "
        SQLstr += "WHERE "
        ' ORDER BY follows the closing quote with no space in between. This parses only because
        ' the literal ends the token, so any clause added after TARGET_YEAR needs its own leading
        ' space.
        SQLstr += "TARGET_YEAR='" & TARGET_YEAR & "'"
        SQLstr += "ORDER BY TBL_MST_PERSON.GROUP_CD,TBL_MST_PERSON.PERSON_CD"

        '' SQL実行
        selectTarget = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 目標の最小年度を取得
    ''' </summary>
    Public Function selectTargetMinYear() As Integer
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ds As DataSet

        '' SQL文定義
        SQLstr = "SELECT ISNULL(MIN(TARGET_YEAR),9999) AS MIN_TARGET_YEAR FROM TBL_MST_PERSONS_TARGET "

        '' SQL実行
        ds = csql.SQLQuerys(SQLstr)

        ' The value is converted to Integer on return, so TARGET_YEAR must hold something numeric.
        selectTargetMinYear = ds.Tables(0).Rows(0)("MIN_TARGET_YEAR")

    End Function

    ''' <summary>
    ''' 目標の検索
    ''' </summary>
    ''' <param name="TARGET_YEAR">年度</param>
    Public Function selectTarget(ByVal GROUP_CD As String, ByVal PERSON_CD As String, ByVal TARGET_YEAR As String) As DataSet
        ' Matches on the group code stored on the target row itself, not on the person's current
        ' group.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_PERSONS_TARGET "
        SQLstr += "WHERE "
        SQLstr += "GROUP_CD='" & GROUP_CD & "' AND "
        SQLstr += "PERSON_CD='" & PERSON_CD & "' AND "
        SQLstr += "TARGET_YEAR='" & TARGET_YEAR & "'"

        '' SQL実行
        selectTarget = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 目標の挿入
    ''' </summary>
    ''' <param name="csql">コネクション</param>
    ''' <param name="GROUP_CD">グループCD</param>
    ''' <param name="PERSON_CD">担当者CD</param>
    ''' <param name="TARGET_YEAR">年度</param>    
    ''' <param name="GROSS_MARGIN_1">粗利の目標(１月)</param>
    ''' <param name="GROSS_MARGIN_2">粗利の目標(２月)</param>
    ''' <param name="GROSS_MARGIN_3">粗利の目標(３月)</param>
    ''' <param name="GROSS_MARGIN_4">粗利の目標(４月)</param>
    ''' <param name="GROSS_MARGIN_5">粗利の目標(５月)</param>
    ''' <param name="GROSS_MARGIN_6">粗利の目標(６月)</param>
    ''' <param name="GROSS_MARGIN_7">粗利の目標(７月)</param>
    ''' <param name="GROSS_MARGIN_8">粗利の目標(８月)</param>
    ''' <param name="GROSS_MARGIN_9">粗利の目標(９月)</param>
    ''' <param name="GROSS_MARGIN_10">粗利の目標(１０月)</param>
    ''' <param name="GROSS_MARGIN_11">粗利の目標(１１月)</param>
    ''' <param name="GROSS_MARGIN_12">粗利の目標(１２月)</param>
    ''' <param name="SALES_1">売上の目標(１月)</param>
    ''' <param name="SALES_2">売上の目標(２月)</param>
    ''' <param name="SALES_3">売上の目標(３月)</param>
    ''' <param name="SALES_4">売上の目標(４月)</param>
    ''' <param name="SALES_5">売上の目標(５月)</param>
    ''' <param name="SALES_6">売上の目標(６月)</param>
    ''' <param name="SALES_7">売上の目標(７月)</param>
    ''' <param name="SALES_8">売上の目標(８月)</param>
    ''' <param name="SALES_9">売上の目標(９月)</param>
    ''' <param name="SALES_10">売上の目標(１０月)</param>
    ''' <param name="SALES_11">売上の目標(１１月)</param>
    ''' <param name="SALES_12">売上の目標(１２月)</param>
    ''' <returns>成否</returns>
    Public Function insertTarget(ByVal csql As clsSQLEX, ByVal GROUP_CD As String, ByVal PERSON_CD As String, ByVal TARGET_YEAR As String, _
                                 ByVal GROSS_MARGIN_1 As String, ByVal GROSS_MARGIN_2 As String, ByVal GROSS_MARGIN_3 As String, ByVal GROSS_MARGIN_4 As String, _
                                 ByVal GROSS_MARGIN_5 As String, ByVal GROSS_MARGIN_6 As String, ByVal GROSS_MARGIN_7 As String, ByVal GROSS_MARGIN_8 As String, _
                                 ByVal GROSS_MARGIN_9 As String, ByVal GROSS_MARGIN_10 As String, ByVal GROSS_MARGIN_11 As String, ByVal GROSS_MARGIN_12 As String, _
                                 ByVal SALES_1 As String, ByVal SALES_2 As String, ByVal SALES_3 As String, ByVal SALES_4 As String, ByVal SALES_5 As String, ByVal SALES_6 As String, _
                                 ByVal SALES_7 As String, ByVal SALES_8 As String, ByVal SALES_9 As String, ByVal SALES_10 As String, ByVal SALES_11 As String, ByVal SALES_12 As String) As Integer
        ' Inserts one person's targets for one year: three key values, then 12 gross-margin values
        ' and 12 sales values. All are embedded as quoted text in column order.
        Dim SQLstr As String
        Dim ret As Integer

        Dim lg As clsLog

        '' SQL文定義
        SQLstr = "INSERT INTO TBL_MST_PERSONS_TARGET(" _
                                  + "GROUP_CD,PERSON_CD,TARGET_YEAR," _
                                  + "GROSS_MARGIN_1,GROSS_MARGIN_2,GROSS_MARGIN_3,GROSS_MARGIN_4,GROSS_MARGIN_5,GROSS_MARGIN_6," _
                                  + "GROSS_MARGIN_7,GROSS_MARGIN_8,GROSS_MARGIN_9,GROSS_MARGIN_10,GROSS_MARGIN_11,GROSS_MARGIN_12," _
                                  + "SALES_1,SALES_2,SALES_3,SALES_4,SALES_5,SALES_6,SALES_7,SALES_8,SALES_9,SALES_10,SALES_11,SALES_12" _
                                  + ") "
        SQLstr += " VALUES("
        ' The 27 values must stay in the same order as the column list above. Swapping two lines
        ' would, for example, store March sales as February's.
        SQLstr += "'" & GROUP_CD & "',"
        SQLstr += "'" & PERSON_CD & "',"
        SQLstr += "'" & TARGET_YEAR & "',"
        SQLstr += "'" & GROSS_MARGIN_1 & "',"
        SQLstr += "'" & GROSS_MARGIN_2 & "',"
        SQLstr += "'" & GROSS_MARGIN_3 & "',"
        SQLstr += "'" & GROSS_MARGIN_4 & "',"
        SQLstr += "'" & GROSS_MARGIN_5 & "',"
        SQLstr += "'" & GROSS_MARGIN_6 & "',"
        SQLstr += "'" & GROSS_MARGIN_7 & "',"
        SQLstr += "'" & GROSS_MARGIN_8 & "',"
        SQLstr += "'" & GROSS_MARGIN_9 & "',"
        SQLstr += "'" & GROSS_MARGIN_10 & "',"
        SQLstr += "'" & GROSS_MARGIN_11 & "',"
        SQLstr += "'" & GROSS_MARGIN_12 & "',"
        SQLstr += "'" & SALES_1 & "',"
        SQLstr += "'" & SALES_2 & "',"
        SQLstr += "'" & SALES_3 & "',"
        SQLstr += "'" & SALES_4 & "',"
        SQLstr += "'" & SALES_5 & "',"
        SQLstr += "'" & SALES_6 & "',"
        SQLstr += "'" & SALES_7 & "',"
        SQLstr += "'" & SALES_8 & "',"
        SQLstr += "'" & SALES_9 & "',"
        SQLstr += "'" & SALES_10 & "',"
        SQLstr += "'" & SALES_11 & "',"
        SQLstr += "'" & SALES_12 & "')"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        insertTarget = ret

        ' Any result other than 1, including 0 when the insert did nothing, is logged with the
        ' full statement.
        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[目標情報登録エラー] " & SQLstr)
        End If

    End Function

    ''' <summary>
    ''' 目標の更新
    ''' </summary>
    ''' <param name="GROUP_CD">グループCD</param>
    ''' <param name="PERSON_CD">担当者CD</param>
    ''' <param name="TARGET_YEAR">年度</param>
    ''' <param name="GROSS_MARGIN_1">粗利の目標(１月)</param>
    ''' <param name="GROSS_MARGIN_2">粗利の目標(２月)</param>
    ''' <param name="GROSS_MARGIN_3">粗利の目標(３月)</param>
    ''' <param name="GROSS_MARGIN_4">粗利の目標(４月)</param>
    ''' <param name="GROSS_MARGIN_5">粗利の目標(５月)</param>
    ''' <param name="GROSS_MARGIN_6">粗利の目標(６月)</param>
    ''' <param name="GROSS_MARGIN_7">粗利の目標(７月)</param>
    ''' <param name="GROSS_MARGIN_8">粗利の目標(８月)</param>
    ''' <param name="GROSS_MARGIN_9">粗利の目標(９月)</param>
    ''' <param name="GROSS_MARGIN_10">粗利の目標(１０月)</param>
    ''' <param name="GROSS_MARGIN_11">粗利の目標(１１月)</param>
    ''' <param name="GROSS_MARGIN_12">粗利の目標(１２月)</param>
    ''' <param name="SALES_1">売上の目標(１月)</param>
    ''' <param name="SALES_2">売上の目標(２月)</param>
    ''' <param name="SALES_3">売上の目標(３月)</param>
    ''' <param name="SALES_4">売上の目標(４月)</param>
    ''' <param name="SALES_5">売上の目標(５月)</param>
    ''' <param name="SALES_6">売上の目標(６月)</param>
    ''' <param name="SALES_7">売上の目標(７月)</param>
    ''' <param name="SALES_8">売上の目標(８月)</param>
    ''' <param name="SALES_9">売上の目標(９月)</param>
    ''' <param name="SALES_10">売上の目標(１０月)</param>
    ''' <param name="SALES_11">売上の目標(１１月)</param>
    ''' <param name="SALES_12">売上の目標(１２月)</param>
    ''' <returns>成否</returns>
    Public Function updateTarget(ByVal csql As clsSQLEX, ByVal GROUP_CD As String, ByVal PERSON_CD As String, ByVal TARGET_YEAR As String, _
                                 ByVal GROSS_MARGIN_1 As String, ByVal GROSS_MARGIN_2 As String, ByVal GROSS_MARGIN_3 As String, ByVal GROSS_MARGIN_4 As String, _
                                 ByVal GROSS_MARGIN_5 As String, ByVal GROSS_MARGIN_6 As String, ByVal GROSS_MARGIN_7 As String, ByVal GROSS_MARGIN_8 As String, _
                                 ByVal GROSS_MARGIN_9 As String, ByVal GROSS_MARGIN_10 As String, ByVal GROSS_MARGIN_11 As String, ByVal GROSS_MARGIN_12 As String, _
                                 ByVal SALES_1 As String, ByVal SALES_2 As String, ByVal SALES_3 As String, ByVal SALES_4 As String, ByVal SALES_5 As String, ByVal SALES_6 As String, _
                                 ByVal SALES_7 As String, ByVal SALES_8 As String, ByVal SALES_9 As String, ByVal SALES_10 As String, ByVal SALES_11 As String, ByVal SALES_12 As String) As Integer
        ' Overwrites all 24 monthly figures of the row that matches group, person and year. The
        ' key columns appear only in the WHERE clause, so they cannot change here.
        Dim ret As Integer
        Dim SQLstr As String

        Dim lg As clsLog
        '' SQL文定義
        SQLstr = "UPDATE TBL_MST_PERSONS_TARGET SET "
        SQLstr += "GROSS_MARGIN_1='" & GROSS_MARGIN_1 & "',"
        SQLstr += "GROSS_MARGIN_2='" & GROSS_MARGIN_2 & "',"
        SQLstr += "GROSS_MARGIN_3='" & GROSS_MARGIN_3 & "',"
        SQLstr += "GROSS_MARGIN_4='" & GROSS_MARGIN_4 & "',"
        SQLstr += "GROSS_MARGIN_5='" & GROSS_MARGIN_5 & "',"
        SQLstr += "GROSS_MARGIN_6='" & GROSS_MARGIN_6 & "',"
        SQLstr += "GROSS_MARGIN_7='" & GROSS_MARGIN_7 & "',"
        SQLstr += "GROSS_MARGIN_8='" & GROSS_MARGIN_8 & "',"
        SQLstr += "GROSS_MARGIN_9='" & GROSS_MARGIN_9 & "',"
        SQLstr += "GROSS_MARGIN_10='" & GROSS_MARGIN_10 & "',"
        SQLstr += "GROSS_MARGIN_11='" & GROSS_MARGIN_11 & "',"
        SQLstr += "GROSS_MARGIN_12='" & GROSS_MARGIN_12 & "',"
        SQLstr += "SALES_1='" & SALES_1 & "',"
        SQLstr += "SALES_2='" & SALES_2 & "',"
        SQLstr += "SALES_3='" & SALES_3 & "',"
        SQLstr += "SALES_4='" & SALES_4 & "',"
        SQLstr += "SALES_5='" & SALES_5 & "',"
        SQLstr += "SALES_6='" & SALES_6 & "',"
        SQLstr += "SALES_7='" & SALES_7 & "',"
        SQLstr += "SALES_8='" & SALES_8 & "',"
        SQLstr += "SALES_9='" & SALES_9 & "',"
        SQLstr += "SALES_10='" & SALES_10 & "',"
        SQLstr += "SALES_11='" & SALES_11 & "',"
        SQLstr += "SALES_12='" & SALES_12 & "'"

        ' All three keys must match. A target stored under an earlier group code is not found when
        ' the person's current group code is passed; the result is 0 rows, which is logged as an
        ' error.
        SQLstr += " WHERE GROUP_CD='" & GROUP_CD & "' AND "
        SQLstr += "PERSON_CD='" & PERSON_CD & "' AND "
        SQLstr += "TARGET_YEAR='" & TARGET_YEAR & "'"
        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        updateTarget = ret

        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[目標更新エラー] " & SQLstr)
        End If

    End Function

    ''' <summary>
    ''' 目標の削除
    ''' </summary>
    ''' <returns>成否</returns>
    Public Function deleteTarget(ByVal csql As clsSQLEX, ByVal GROUP_CD As String, ByVal PERSON_CD As String, ByVal TARGET_YEAR As String) As Integer
        ' Removes the target row for one group, person and year on the caller's connection,
        ' without logging.
        Dim SQLstr As String
        Dim ret As Integer

        '' SQL文定義
        SQLstr = "DELETE TBL_MST_PERSONS_TARGET WHERE GROUP_CD='" & GROUP_CD & "' AND PERSON_CD='" & PERSON_CD & "' AND TARGET_YEAR='" & TARGET_YEAR & "'"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        deleteTarget = ret

    End Function

    '== 汎用名称マスタ ==
    ''' <summary>
    ''' 名称を持つドロップダウン選択肢に該当するテーブル行の検索（名称区分）
    ''' </summary>
    Public Function selectNamegroup() As DataSet
        ' Lists the distinct NAME_DIV and DIV pairs of the name master, leaving out 'SMS'. Those
        ' entries are read through selectNameSms instead.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT DISTINCT NAME_DIV, DIV FROM TBL_NAME "
        SQLstr += "WHERE NOT NAME_DIV='SMS'"

        '' SQL実行
        selectNamegroup = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 名称を持つドロップダウン選択肢に該当するテーブル行の検索（名称区分・系列）
    ''' </summary>
    Public Function selectNamegroup(ByVal NAME_DIV As String, ByVal DIV As String) As DataSet
        ' Returns NAME and SEQ for every entry of one NAME_DIV and DIV, with no ORDER BY.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT NAME, SEQ FROM TBL_NAME "
        SQLstr += "WHERE "
        SQLstr += "NAME_DIV='" & NAME_DIV & "' AND "
        SQLstr += "DIV='" & DIV & "'"

        '' SQL実行
        selectNamegroup = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 名称を持つドロップダウン選択肢に該当するテーブル行の検索（ＳＭＳ区分）
    ''' </summary>
    Public Function selectNameSms(ByVal SEQ As String) As DataSet
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ParentSEQ As String
        Dim dsSms As DataSet

        ' A SEQ of two or more characters is cut to its first two, and every SMS entry whose SEQ
        ' starts with them is returned. Example: '1203' gives '12', which matches entries such as
        ' '1200' and '1207'. A shorter SEQ, including an empty one, returns only the SMS entry
        ' with SEQ '1000'. SEQ must not be Nothing, because .Length is read on it.
        If SEQ.Length > 1 Then
            ParentSEQ = SEQ.Substring(0, 2)
            '' SQL文定義
            SQLstr = "SELECT NAME, SEQ FROM TBL_NAME "
            SQLstr += "WHERE "
            SQLstr += "NAME_DIV='SMS' AND "
            SQLstr += "SEQ LIKE '" & ParentSEQ & "%'"
        Else
            '' SQL文定義
            SQLstr = "SELECT NAME, SEQ FROM TBL_NAME "
            SQLstr += "WHERE "
            SQLstr += "NAME_DIV='SMS' AND "
            SQLstr += "SEQ='1000'"
        End If

        '' SQL実行
        selectNameSms = csql.SQLQuerys(SQLstr)

    End Function


    ''' <summary>
    ''' 汎用名称マスタの検索
    ''' </summary>
    ''' <param name="NAME_DIV">名称区分</param>
    ''' <param name="SEQ">順序</param>
    Public Function selectName(ByVal NAME_DIV As String, ByVal SEQ As String) As DataSet
        ' Returns only NAME for one NAME_DIV and SEQ; an unknown pair gives an empty table.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT NAME FROM TBL_NAME "
        SQLstr += "WHERE "
        SQLstr += "NAME_DIV='" & NAME_DIV & "' AND "
        SQLstr += "SEQ='" & SEQ & "'"

        '' SQL実行
        selectName = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 汎用名称の最大順序を取得
    ''' </summary>
    Public Function getNameSeq(ByVal NAME_DIV As String, ByVal DIV As String) As Integer
        ' Computes the next SEQ for a new entry. For SMS the maximum is taken within the given
        ' DIV; otherwise it is taken over the whole NAME_DIV. An empty set gives 1.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ds As DataSet

        '' SQL文定義
        If NAME_DIV = "SMS" Then
            SQLstr = "SELECT MAX(SEQ) as MAX FROM TBL_NAME "
            SQLstr += "WHERE "
            SQLstr += "NAME_DIV='" & NAME_DIV & "' AND "
            SQLstr += "DIV='" & escapeStr(DIV) & "'"
        Else
            SQLstr = "SELECT MAX(SEQ) as MAX FROM TBL_NAME "
            SQLstr += "WHERE "
            SQLstr += "NAME_DIV='" & NAME_DIV & "'"
        End If
        ds = csql.SQLQuerys(SQLstr)

        If Not IsDBNull(ds.Tables(0).Rows(0)("MAX")) Then
            ' The maximum is added to with late binding, so it must convert to a number. Example:
            ' an 'MKA' maximum of 14 gives 15.
            Return ds.Tables(0).Rows(0)("MAX") + 1
        End If

        Return 1

    End Function

    ''' <summary>
    ''' 汎用名称（第二選択肢）の最大順序を取得
    ''' </summary>
    Public Function getSecondNameSeq(ByVal NAME_DIV As String, ByVal ParentSEQ As String) As Integer
        ' Finds the next SEQ among entries whose SEQ starts with ParentSEQ.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ds As DataSet

        '' SQL文定義
        SQLstr = "SELECT MAX(SEQ) as MAX FROM TBL_NAME "
        SQLstr += "WHERE "
        SQLstr += "NAME_DIV='" & NAME_DIV & "' AND "
        SQLstr += "SEQ like '" & ParentSEQ & "%'"
        ds = csql.SQLQuerys(SQLstr)

        If Not IsDBNull(ds.Tables(0).Rows(0)("MAX")) Then
            ' Example: ParentSEQ '11' with '1100' and '1103' present gives 1104. With no match,
            ' the fallback pads ParentSEQ to two digits and appends '00': '11' gives 1100, and '5'
            ' gives '0500', which CInt turns into 500.
            Return ds.Tables(0).Rows(0)("MAX") + 1
        End If

        '' 第二項目が存在しない場合は、ParentSEQ_00
        '' 例) 1100
        Return (CInt(ParentSEQ.PadLeft(2, "0") + "00"))

    End Function

    ''' <summary>
    ''' 汎用名称の挿入
    ''' </summary>
    ''' <param name="NAME_DIV">名称区分</param>
    ''' <param name="DIV">系列</param>
    ''' <param name="NAME">選択肢の文言</param>
    ''' <returns>成否</returns>
    Public Function insertName(ByVal csql As clsSQLEX, ByVal NAME_DIV As String, ByVal DIV As String, ByVal NAME As String, ByRef seq As String) As Integer
        ' SEQ is computed first and handed back through the ByRef seq, so the caller learns the
        ' assigned value; the Integer becomes text on assignment.
        seq = getNameSeq(NAME_DIV, DIV)
        Dim SQLstr As String
        Dim ret As Integer
        Dim lg As clsLog

        '' SQL文定義
        SQLstr = "INSERT INTO TBL_NAME(NAME_DIV,SEQ,DIV,NAME) "
        SQLstr += " VALUES("
        SQLstr += "'" & NAME_DIV & "',"
        SQLstr += "'" & seq & "',"
        SQLstr += "'" & escapeStr(DIV) & "',"
        SQLstr += "'" & escapeStr(NAME) & "')"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        insertName = ret

        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[名称登録エラー] " & SQLstr)
        End If

    End Function


    ''' <summary>
    ''' 名称マスタの挿入（SMSの第二選択肢）
    ''' </summary>
    ''' <param name="ParentSEQ">親SEQ</param>
    ''' <param name="DIV">系列</param>
    ''' <param name="NAME">選択肢の文言</param>
    ''' <returns>成否</returns>
    Public Function insertSecondName(ByVal csql As clsSQLEX, ByVal ParentSEQ As String, ByVal DIV As String, ByVal NAME As String) As Integer
        Dim SEQ As String
        Dim SQLstr As String
        Dim ret As Integer
        Dim lg As clsLog

        ' An empty NAME inserts the placeholder '該当なし' at SEQ parent plus '00'; for example,
        ' ParentSEQ '12' gives '1200'. A named entry gets the next SEQ under the parent. When the
        ' parent has no entries yet, getSecondNameSeq also falls back to parent plus '00', the
        ' same SEQ the placeholder uses.
        If NAME = "" Then
            SEQ = ParentSEQ.PadLeft(2, "0") + "00"
            NAME = "該当なし"
        Else
            ' The Integer from getSecondNameSeq becomes text here, so a padded fallback such as
            ' 0500 is stored as '500', while the placeholder branch above keeps '0500'.
            SEQ = getSecondNameSeq("SMS", ParentSEQ)
        End If

        '' SQL文定義
        SQLstr = "INSERT INTO TBL_NAME(NAME_DIV,SEQ,DIV,NAME)"
        SQLstr += " VALUES("
        ' NAME_DIV is always 'SMS' here, whatever DIV is passed.
        SQLstr += "'SMS',"
        SQLstr += "'" & SEQ & "',"
        SQLstr += "'" & escapeStr(DIV) & "',"
        SQLstr += "'" & escapeStr(NAME) & "')"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        insertSecondName = ret

        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[名称 第二選択肢登録エラー] " & SQLstr)
        End If

    End Function

    ''' <summary>
    ''' 名称の更新
    ''' </summary>
    ''' <param name="NAME_DIV">名称区分</param>
    ''' <param name="SEQ">順序</param>
    ''' <param name="NAME">文言</param>
    ''' <returns>成否</returns>
    Public Function updateName(ByVal csql As clsSQLEX, ByVal NAME_DIV As String, ByVal SEQ As String, ByVal NAME As String) As Integer
        ' Changes only NAME for one NAME_DIV and SEQ. A result other than 1 is logged.
        Dim ret As Integer
        Dim SQLstr As String
        Dim lg As clsLog

        '' SQL文定義
        SQLstr = "UPDATE TBL_NAME SET "
        SQLstr += "NAME='" & escapeStr(NAME) & "' "
        SQLstr += "WHERE "
        SQLstr += "NAME_DIV='" & NAME_DIV & "' AND "
        SQLstr += "SEQ='" & SEQ & "'"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        updateName = ret

        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[名称更新エラー] " & SQLstr)
        End If

    End Function

    ''' <summary>
    ''' 名称の削除
    ''' </summary>
    ''' <param name="NAME_DIV">名称区分</param>
    ''' <param name="SEQ">順序</param>
    ''' <returns>成否</returns>
    Public Function deleteName(ByVal csql As clsSQLEX, ByVal NAME_DIV As String, ByVal SEQ As String) As Integer
        ' Deletes one entry. When that entry is an 'SMD' entry and exactly one row was removed,
        ' its SMS children are removed too; these are the rows whose SEQ begins with the deleted
        ' SEQ.
        Dim ds As DataSet
        Dim ret As Integer
        Dim lg As clsLog
        ' The child count runs through this separate clsSQL, while both deletes run on the
        ' caller's csql.
        Dim csSQL As New clsSQL
        Dim SQLstr As String
        Dim ParentSEQ As String


        '' SQL文定義
        SQLstr = "DELETE TBL_NAME WHERE NAME_DIV='" & NAME_DIV & "' AND SEQ='" & SEQ & "'"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)
        ' ret must be exactly 1, so a SEQ that matched nothing leaves all SMS rows alone.
        If ret = 1 And NAME_DIV = "SMD" Then

            ' Example: deleting SMD SEQ '12' counts every SMS row whose SEQ starts with '12', such
            ' as '1200' and '1205'.
            SQLstr = "SELECT COUNT(*) AS CSMS FROM TBL_NAME WHERE NAME_DIV='SMS' AND SEQ like '" & SEQ & "%'"

            ds = csSQL.SQLQuerys(SQLstr)

            '' 第２選択SMSが存在するか
            If ds.Tables(0).Rows(0).Item("CSMS") > 0 Then

                SQLstr = "DELETE TBL_NAME WHERE NAME_DIV='SMS' AND SEQ like '" & SEQ & "%'"
                ' ret is overwritten with the result of the child delete. After removing a parent
                ' and two children, the method returns 2, not 1.
                ret = csql.SQLExec(SQLstr)

            End If

        End If

        deleteName = ret

    End Function

    ''' <summary>
    ''' データベースバックアップ
    ''' </summary>
    Public Function DBbackup() As Integer
        ' Runs a full BACKUP DATABASE to a fixed file on the database server's disk; SQL Server
        ' resolves the path, not this program. INIT overwrites earlier backup sets in that file,
        ' so it holds only the latest backup. STATS = 10 reports progress every 10 percent.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ret As Integer
        Dim lg As clsLog

        '' SQL文定義
        SQLstr = "BACKUP DATABASE [OBBEREX] TO  DISK = N'C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Backup\backup.bak' WITH NOFORMAT, INIT,  NAME = N'OBBEREX-完全 データベース バックアップ', SKIP, NOREWIND, NOUNLOAD,  STATS = 10"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        DBbackup = ret

    End Function

    ''' <summary>
    ''' データベースのリストア
    ''' </summary>
    Public Function DBrestore() As Integer
        ' RESTORE reads backup set 1 from the file DBbackup writes. Because that file is reset on
        ' each backup, set 1 is always the latest one. SQL Server refuses the restore while other
        ' sessions are using the database.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ret As Integer
        Dim lg As clsLog

        '' SQL文定義
        SQLstr = "RESTORE DATABASE [OBBEREX] FROM  DISK = N'C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Backup\backup.bak' WITH  FILE = 1,  NOUNLOAD,  STATS = 10"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        DBrestore = ret

    End Function

    ''' <summary>
    ''' Positions of the fields in a product CSV line. importProduct accepts only lines with exactly
    ''' nine fields and reads each field by these indexes, so reordering the members changes which
    ''' CSV column feeds which product column.
    ''' </summary>
    Public Enum eMstProductCol As Integer
        MAKER_NAME = 0
        PRODUCT_NAME = 1
        PRODUCT_NUMBER = 2
        EXPLANATION = 3
        SIZE = 4
        PRICE = 5
        AREA = 6
        KIG_NAME = 7
        DEL_FLG = 8
    End Enum

    ''' <summary>
    ''' 商品情報マスタCSVインポート
    ''' </summary>
    ''' <param name="csql">クエリーオブジュクト</param>
    ''' <param name="file_path">CSVファイル名</param>
    ''' <returns>影響結果</returns>
    ''' <remarks>影響結果</remarks>
    Public Function importProduct(ByVal csql As clsSQLEX, ByVal file_path As String, ByRef proc_count As Integer, ByRef all_count As Integer) As Integer

        ' Reads the whole CSV, validates each row, rejects duplicated rows, then inserts, updates
        ' or deletes products inside one transaction on csql. proc_count is only incremented,
        ' never reset, so the caller must pass it in as 0. all_count receives the number of lines
        ' read.
        Dim arrayCSV As New ArrayList
        ' The error log is written next to the CSV and named after the current date in yyyyMMdd
        ' form with a .txt extension, so imports run on the same day share one log.
        Dim log_file_path As String = IO.Path.Combine(IO.Path.GetDirectoryName(file_path), Now().ToString("yyyyMMdd") & ".txt")
        Dim f_path As String = file_path

        '===メーカー登録用'===
        Dim chk_list As ArrayList
        ' chk_table maps a duplicate key to the 1-based row numbers that carry it, joined by '|'.
        ' chk_list collects 1-based row numbers, as strings, for rows to be skipped.
        Dim chk_table As Hashtable

        '** CSVファイルからデータを取得

        Dim MyReader As New TextFieldParser(f_path, System.Text.Encoding.GetEncoding(932))

        Dim currentRow As String()

        'f_pathファイルをField()の配列に取得する
        '================================================

        MyReader.TextFieldType = FieldType.Delimited

        'データの取得設定
        MyReader.Delimiters = New String() {","}
        ' Code page 932, set when the reader is created, is Shift_JIS. Quoted fields may contain
        ' commas, and their enclosing quotes are removed by the parser.
        MyReader.HasFieldsEnclosedInQuotes = True
        ' Spaces around values are kept, so ' 1' in the delete column does not equal '1'.
        MyReader.TrimWhiteSpace = False

        'データの取得開始
        Try
            ' Every line is read as data before any database work; no line is skipped as a header.
            ' Finally closes the reader even when ReadFields throws on a malformed line, and that
            ' exception leaves the method before the transaction starts.
            While MyReader.EndOfData = False
                '' CSVデータ格納
                currentRow = MyReader.ReadFields()
                ' Each element is the String() of one line. The field count is not checked here;
                ' it is checked in the loop below.
                arrayCSV.Add(currentRow)
            End While
        Finally
            'データの取得終了
            MyReader.Close()
        End Try
        '================================================

        all_count = arrayCSV.Count


        Dim objUtil As New clsUtil()

        'Hashを使って重複チェックする
        chk_table = New Hashtable
        chk_list = New ArrayList()

        ' The transaction opens here, although the validation loop below issues no SQL. Every
        ' statement up to CommitTransaction runs on this csql.
        csql.BeginTransaction()
        For index As Integer = 0 To arrayCSV.Count - 1

            Dim data As String() = DirectCast(arrayCSV(index), String())
            Dim errStr As String = ""
            Dim MaterialCode, ProductName, PartsNo, Explanation, Size, Price, Parts, CLASS_NAME As String

            ' A line without exactly nine fields is logged and skipped at once, because the
            ' indexed reads below would otherwise fall outside the array.
            If Not (data.Length = 9) Then
                '項目数をチェックする。
                errStr = "商品情報マスタ情報：CSVファイルは正しくありません。登録をスキップしました。[" & (index + 1).ToString() & "](" & TimeString & ")"
                clsLog.WriteErrLog(log_file_path, errStr)
                chk_list.Add((index + 1).ToString())
                Continue For
            End If

            'メーカー
            MaterialCode = objUtil.CheckTextEscape(data(eMstProductCol.MAKER_NAME)).Trim(""""c)
            '必須入力チェック
            If MaterialCode = "" Then
                ' Each failed check writes its own log line and leaves errStr non-empty. Checking
                ' continues, so one row can log several problems before it is skipped.
                errStr = "商品情報マスタ情報：メーカー名称が入力されてません。登録をスキップしました。[" & (index + 1).ToString() & "](" & TimeString & ")"
                clsLog.WriteErrLog(log_file_path, errStr)
            End If

            '商品名
            ProductName = objUtil.CheckTextEscape(data(eMstProductCol.PRODUCT_NAME)).Trim(""""c)
            '必須入力チェック
            If ProductName = "" Then
                errStr = "商品情報マスタ情報：商品名が入力されてません。登録をスキップしました。[" & (index + 1).ToString() & "](" & TimeString & ")"
                clsLog.WriteErrLog(log_file_path, errStr)
            End If

            '品番
            PartsNo = objUtil.CheckTextEscape(data(eMstProductCol.PRODUCT_NUMBER)).Trim(""""c)
            '必須入力チェック
            If PartsNo = "" Then
                errStr = "商品情報マスタ情報：品番が入力されてません。登録をスキップしました。[" & (index + 1).ToString() & "](" & TimeString & ")"
                clsLog.WriteErrLog(log_file_path, errStr)
            End If

            '文字数チェック'
            'メーカー 【（25文字制限）】
            If (objUtil.CheckLength(MaterialCode, 25) = False) Then
                ' A False from CheckLength rejects the field. The limits are 25 for maker,
                ' KIG_NAME and area, 50 for product name and size, 200 for explanation, and 8 for
                ' price.
                errStr = "商品情報マスタ情報：メーカー名称の文字数が制限(25)を超えています。登録をスキップしました。[" & (index + 1).ToString() & "](" & TimeString & ")"
                clsLog.WriteErrLog(log_file_path, errStr)
            End If
            '器具 【（25文字制限）】
            CLASS_NAME = objUtil.CheckTextEscape(data(eMstProductCol.KIG_NAME)).Trim(""""c)
            If (objUtil.CheckLength(CLASS_NAME, 25) = False) Then
                errStr = "商品情報マスタ情報：器具の文字数が制限(25)を超えています。登録をスキップしました。[" & (index + 1).ToString() & "](" & TimeString & ")"
                clsLog.WriteErrLog(log_file_path, errStr)
            End If
            '商品名 【（50文字制限）】
            If (objUtil.CheckLength(ProductName, 50) = False) Then
                errStr = "商品情報マスタ情報：商品名の文字数が制限(50)を超えています。登録をスキップしました。[" & (index + 1).ToString() & "](" & TimeString & ")"
                clsLog.WriteErrLog(log_file_path, errStr)
            End If
            '商品説明 【（200文字制限）】
            Explanation = objUtil.CheckTextEscape(data(eMstProductCol.EXPLANATION)).Trim(""""c)
            If (objUtil.CheckLength(Explanation, 200) = False) Then
                errStr = "商品情報マスタ情報：簡易説明の文字数が制限(200)を超えています。登録をスキップしました。[" & (index + 1).ToString() & "](" & TimeString & ")"
                clsLog.WriteErrLog(log_file_path, errStr)
            End If
            '型 【（50文字制限）】
            Size = objUtil.CheckTextEscape(data(eMstProductCol.SIZE)).Trim(""""c)
            If (objUtil.CheckLength(Size, 50) = False) Then
                errStr = "商品情報マスタ情報：サイズの文字数が制限(50)を超えています。登録をスキップしました。[" & (index + 1).ToString() & "](" & TimeString & ")"
                clsLog.WriteErrLog(log_file_path, errStr)
            End If
            '価格 【（8文字制限）】        
            Price = objUtil.CheckTextEscape(data(eMstProductCol.PRICE)).Trim(""""c)
            If (objUtil.CheckLength(Price, 8) = False) Then
                errStr = "商品情報マスタ情報：価格の文字数が制限(8)を超えています。登録をスキップしました。[" & (index + 1).ToString() & "](" & TimeString & ")"
                clsLog.WriteErrLog(log_file_path, errStr)
            End If
            'Parts 【（25文字制限）】
            Parts = objUtil.CheckTextEscape(data(eMstProductCol.AREA)).Trim(""""c)
            If (objUtil.CheckLength(Parts, 25) = False) Then
                errStr = "商品情報マスタ情報：エリア(部位)の文字数が制限(25)を超えています。登録をスキップしました。[" & (index + 1).ToString() & "](" & TimeString & ")"
                clsLog.WriteErrLog(log_file_path, errStr)
            End If

            '金額に文字がはいっていないかチェックする。
            If (objUtil.CheckSubNum(Price) = False) Then
                ' CheckSubNum must return True for the price; otherwise the row is rejected.
                errStr = "商品情報マスタ情報：価格のフォーマットに不備があります。登録をスキップしました。[" & (index + 1).ToString() & "](" & TimeString & ")"
                clsLog.WriteErrLog(log_file_path, errStr)
            End If
            ' Any message puts the row on the skip list. Only rows that passed every check take
            ' part in the duplicate test.
            If Not (errStr = "") Then
                chk_list.Add((index + 1).ToString())
            Else
                'メーカーコードが重複していないかチェック


                '重複チェックキーを作成
                Dim keyStr As String = "CSV|" & MaterialCode & "|" & ProductName & "|" & PartsNo

                '重複チェック
                If (chk_table.ContainsKey(keyStr) = False) Then
                    chk_table.Add(keyStr, (index + 1).ToString())
                Else
                    '連結することで現在の行が何行目と一致するのかわかります。
                    chk_table.Item(keyStr) = chk_table.Item(keyStr) & "|" & (index + 1).ToString()
                End If
            End If

        Next

        ' A value containing '|' means the key appears on more than one row. Every such row is
        ' added to the skip list and logged, the first one included, so none of the duplicates is
        ' imported.
        For Each items As DictionaryEntry In chk_table
            Dim concatNo As String = CStr(items.Value)
            If (concatNo.IndexOf("|") > -1) Then
                Dim splitNo() As String = concatNo.Split("|"c)
                For Each splitData As String In splitNo
                    If chk_list.Contains(splitData) = False Then
                        chk_list.Add(splitData)
                    End If
                    Dim errStr = "●商品情報マスタ情報：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" & splitData & "](" & TimeString & ")"
                    clsLog.WriteErrLog(log_file_path, errStr)
                Next
            End If
        Next


        Dim ds As DataSet
        Dim aryRowNormal() As DataRow
        Dim strSql As String
        Dim intRcnt As Integer
        For index As Integer = 0 To arrayCSV.Count - 1

            ' Rows that failed validation or duplicated another row are not written.
            If chk_list.Contains((index + 1).ToString()) Then
                Continue For
            End If

            ' The raw delete field decides the branch: exactly '1' deletes the product, and any
            ' other value inserts or updates it.
            If DirectCast(arrayCSV(index), String())(eMstProductCol.DEL_FLG) <> "1" Then
                'メーカーの登録'
                strSql = " SELECT SEQ, NAME FROM TBL_NAME WHERE NAME_DIV = 'MKA' ORDER BY SEQ DESC "
                ds = New DataSet()
                ds = csql.SQLQuerysByTransaction(strSql)
                ' When no maker entries exist yet, the first one gets SEQ '1'.
                If ds.Tables(0).Rows.Count = 0 Then
                    strSql = "  INSERT INTO " & _
                    " TBL_NAME " & _
                    " ( " & _
                    " NAME_DIV, " & _
                    " SEQ, " & _
                    " DIV, " & _
                    " NAME " & _
                    " ) " & _
                    " VALUES " & _
                    " ( " & _
                    " 'MKA', " & _
                    " '1', " & _
                    " 'メーカー', " & _
                    " '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.MAKER_NAME)).Trim(""""c) & "' " & _
                    " ) "
                    ' Results of these name inserts are not added to proc_count; only product
                    ' changes are counted.
                    intRcnt = csql.SQLExec(strSql)
                Else
                    ' DataTable.Select filters the rows already read. Only an unknown name is
                    ' inserted, with a SEQ one above the highest; for example, a highest SEQ of 14
                    ' gives 15.
                    aryRowNormal = ds.Tables(0).Select(" NAME = '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.MAKER_NAME)).Trim(""""c) & "'")
                    If aryRowNormal.Length = 0 Then
                        strSql = "  INSERT INTO " & _
                        " TBL_NAME " & _
                        " ( " & _
                        " NAME_DIV, " & _
                        " SEQ, " & _
                        " DIV, " & _
                        " NAME " & _
                        " ) " & _
                        " VALUES " & _
                        " ( " & _
                        " 'MKA', " & _
                        " '" & (CInt(ds.Tables(0).Rows(0)("SEQ")) + 1) & "', " & _
                        " 'メーカー', " & _
                        " '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.MAKER_NAME)).Trim(""""c) & "' " & _
                        " ) "
                        intRcnt = csql.SQLExec(strSql)
                    End If
                End If

                '器具の登録'
                If objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.KIG_NAME)).Trim(""""c).Length > 0 Then
                    ' KIG entries follow the maker pattern, but only when the field is non-empty
                    ' after the quotes are trimmed, since the column is optional.
                    strSql = " SELECT SEQ, NAME FROM TBL_NAME WHERE NAME_DIV = 'KIG' ORDER BY SEQ DESC "
                    ds = New DataSet()
                    ds = csql.SQLQuerysByTransaction(strSql)
                    If ds.Tables(0).Rows.Count = 0 Then
                        strSql = "  INSERT INTO " & _
                           " TBL_NAME " & _
                           " ( " & _
                           " NAME_DIV, " & _
                           " SEQ, " & _
                           " DIV, " & _
                           " NAME " & _
                           " ) " & _
                           " VALUES " & _
                           " ( " & _
                           " 'KIG', " & _
                           " '1', " & _
                           " '器具', " & _
                           " '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.KIG_NAME)).Trim(""""c) & "' " & _
                           " ) "
                        intRcnt = csql.SQLExec(strSql)
                    Else
                        aryRowNormal = ds.Tables(0).Select(" NAME = '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.KIG_NAME)).Trim(""""c) & "'")
                        If aryRowNormal.Length = 0 Then
                            strSql = "  INSERT INTO " & _
                               " TBL_NAME " & _
                               " ( " & _
                               " NAME_DIV, " & _
                               " SEQ, " & _
                               " DIV, " & _
                               " NAME " & _
                               " ) " & _
                               " VALUES " & _
                               " ( " & _
                               " 'KIG', " & _
                               " '" & (CInt(ds.Tables(0).Rows(0)("SEQ")) + 1) & "', " & _
                               " '器具', " & _
                               " '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.KIG_NAME)).Trim(""""c) & "' " & _
                               " ) "
                            intRcnt = csql.SQLExec(strSql)
                        End If
                    End If
                End If

                ''''''''エリアの登録''''''''
                If objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.AREA)).Trim(""""c).Length > 0 Then
                    ' BUI entries for the area column follow the same pattern and are also skipped
                    ' when the field is empty.
                    strSql = " SELECT SEQ, NAME FROM TBL_NAME WHERE NAME_DIV = 'BUI' ORDER BY SEQ DESC "
                    ds = New DataSet()
                    ds = csql.SQLQuerysByTransaction(strSql)
                    If ds.Tables(0).Rows.Count = 0 Then
                        strSql = "  INSERT INTO " & _
                           " TBL_NAME " & _
                           " ( " & _
                           " NAME_DIV, " & _
                           " SEQ, " & _
                           " DIV, " & _
                           " NAME " & _
                           " ) " & _
                           " VALUES " & _
                           " ( " & _
                           " 'BUI', " & _
                           " '1', " & _
                           " '部位', " & _
                           " '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.AREA)).Trim(""""c) & "' " & _
                           " ) "
                        intRcnt = csql.SQLExec(strSql)
                    Else
                        aryRowNormal = ds.Tables(0).Select(" NAME = '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.AREA)).Trim(""""c) & "'")
                        If aryRowNormal.Length = 0 Then
                            strSql = "  INSERT INTO " & _
                               " TBL_NAME " & _
                               " ( " & _
                               " NAME_DIV, " & _
                               " SEQ, " & _
                               " DIV, " & _
                               " NAME " & _
                               " ) " & _
                               " VALUES " & _
                               " ( " & _
                               " 'BUI', " & _
                               " '" & (CInt(ds.Tables(0).Rows(0)("SEQ")) + 1) & "', " & _
                               " '部位', " & _
                               " '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.AREA)).Trim(""""c) & "' " & _
                               " ) "
                            intRcnt = csql.SQLExec(strSql)
                        End If
                    End If
                End If

                '重複データ（メーカー名称・品名・品番）があるかチェック'
                strSql = "  SELECT MAKER_NAME FROM TBL_MST_PRODUCT WHERE "
                strSql += " MAKER_NAME = '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.MAKER_NAME)).Trim(""""c) & "' "
                strSql += " AND PRODUCT_NAME = '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.PRODUCT_NAME)).Trim(""""c) & "' "
                ' The product is matched on maker, name and the first 50 characters of the product
                ' number. Insert, update and delete use the same truncation, so a longer number
                ' maps onto its 50-character prefix.
                strSql += " AND PRODUCT_NUMBER = '" & Left(objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.PRODUCT_NUMBER)).Trim(""""c), 50) & "' "
                ds = csql.SQLQuerysByTransaction(strSql)

                ' No matching product means an insert; otherwise the existing row is updated in
                ' place.
                If (ds.Tables(0).Rows.Count = 0) Then
                    ' INSERT
                    strSql = "INSERT INTO TBL_MST_PRODUCT ("
                    strSql += "MAKER_NAME,"
                    strSql += "PRODUCT_NAME,"
                    strSql += "PRODUCT_NUMBER,"
                    strSql += "EXPLANATION,"
                    strSql += "SIZE,"
                    strSql += "PRICE,"
                    strSql += "AREA,"
                    strSql += "KIG_NAME)"
                    strSql += " VALUES("
                    strSql += "'" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.MAKER_NAME)).Trim(""""c) & "',"
                    strSql += "'" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.PRODUCT_NAME)).Trim(""""c) & "',"
                    strSql += "'" & Left(objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.PRODUCT_NUMBER)).Trim(""""c), 50) & "',"
                    strSql += "'" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.EXPLANATION)).Trim(""""c) & "',"
                    strSql += "'" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.SIZE)).Trim(""""c) & "',"
                    strSql += "'" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.PRICE)).Trim(""""c) & "',"
                    strSql += "'" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.AREA)).Trim(""""c) & "',"
                    strSql += "'" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.KIG_NAME)).Trim(""""c) & "')"
                    intRcnt = csql.SQLExec(strSql)

                    ' Only a write that affects exactly one row counts as processed.
                    If intRcnt = 1 Then
                        proc_count += 1
                    End If

                Else
                    ' UPDATE
                    strSql = "  UPDATE TBL_MST_PRODUCT "
                    ' The update leaves maker, name and product number unchanged because they form
                    ' the match key. The five other columns are all replaced, so empty CSV fields
                    ' blank them out.
                    strSql += " SET "
                    strSql += " EXPLANATION = '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.EXPLANATION)).Trim(""""c) & "' "
                    strSql += " ,SIZE = '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.SIZE)).Trim(""""c) & "' "
                    strSql += " ,PRICE = '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.PRICE)).Trim(""""c) & "' "
                    strSql += " ,AREA = '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.AREA)).Trim(""""c) & "' "
                    strSql += " ,KIG_NAME = '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.KIG_NAME)).Trim(""""c) & "' "

                    strSql += " WHERE "
                    strSql += " MAKER_NAME = '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.MAKER_NAME)).Trim(""""c) & "' "
                    strSql += " AND PRODUCT_NAME='" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.PRODUCT_NAME)).Trim(""""c) & "' "
                    strSql += " AND PRODUCT_NUMBER='" & Left(objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.PRODUCT_NUMBER)).Trim(""""c), 50) & "' "

                    intRcnt = csql.SQLExec(strSql)

                    If intRcnt = 1 Then
                        proc_count += 1
                    End If

                End If

            Else
                '' 削除フラグが有り DELETE
                strSql = "  DELETE TBL_MST_PRODUCT "
                ' A flagged row deletes the matching product and registers no name entries. A row
                ' with no matching product adds nothing to proc_count.
                strSql += " WHERE "
                strSql += " MAKER_NAME = '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.MAKER_NAME)).Trim(""""c) & "' "
                strSql += " AND PRODUCT_NAME = '" & objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.PRODUCT_NAME)).Trim(""""c) & "' "
                strSql += " AND PRODUCT_NUMBER = '" & Left(objUtil.CheckTextEscape(DirectCast(arrayCSV(index), String())(eMstProductCol.PRODUCT_NUMBER)).Trim(""""c), 50) & "' "
                intRcnt = csql.SQLExec(strSql)


                If intRcnt = 1 Then
                    proc_count += 1
                End If
            End If
        Next


        ' Returns 1 when the commit succeeds and 0 when it throws, regardless of what happened to
        ' individual rows. The exception message and stack trace go to the same dated log.
        Try
            csql.CommitTransaction()
            intRcnt = 1
        Catch ex As Exception
            clsLog.WriteErrLog(log_file_path, ex.Message & vbNewLine & ex.StackTrace & vbNewLine)
            intRcnt = 0
        End Try

        Return intRcnt

    End Function


    ''' <summary>
    ''' Counts MKA name entries whose NAME equals name exactly. COUNT(*) always yields one row, so
    ''' an unknown name gives 0.
    ''' </summary>
    Public Function selectChofukuNameCnt(ByVal name As String) As Integer
        '指定した名称が名称マスタに何件あるか
        Dim csql As New clsSQL
        Dim SQLStr As String
        Dim ds As DataSet
        SQLStr = "SELECT COUNT(*) as CNT FROM TBL_NAME "
        SQLStr += "WHERE "
        SQLStr += "NAME_DIV='MKA' AND "
        SQLStr += "NAME='" & name & "'"
        ds = csql.SQLQuerys(SQLStr)
        Return ds.Tables(0).Rows(0)("CNT")
    End Function
    ''' <summary>
    ''' 製品情報マスタ検索
    ''' </summary>
    Public Function selectProduct() As DataSet
        ' Returns every product row, unsorted.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_PRODUCT "

        '' SQL実行
        selectProduct = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 製品情報マスタ検索
    ''' </summary>
    Public Function selectProduct_where(ByVal strWhere As String) As DataSet
        ' strWhere is appended after WHERE 1=1, so it must be empty or start with AND, for example
        ' " AND MAKER_NAME='X'". This version has no ORDER BY and no blank row, unlike
        ' selectProduct(strWhere).
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_PRODUCT WHERE 1=1 " & strWhere

        '' SQL実行
        selectProduct_where = csql.SQLQuerys(SQLstr)

    End Function


    ''' <summary>
    ''' 製品情報マスタ検索
    ''' </summary>
    Public Function selectProduct(ByVal strWhere As String) As DataSet
        Dim csql As New clsSQL
        Dim ds As New DataSet
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_PRODUCT "
        ' Takes strWhere on the same terms as selectProduct_where, but sorts by product number and
        ' adds a blank row on top.
        SQLstr &= " WHERE 1=1 " & strWhere
        SQLstr &= " ORDER BY PRODUCT_NUMBER"

        ds = csql.SQLQuerys(SQLstr)

        '' 空を一行追加
        Dim table As DataTable = ds.Tables(0)
        Dim rowAdd As DataRow = table.NewRow()
        ' Item(0) sets the first column of TBL_MST_PRODUCT to 0, and PRODUCT_NUMBER becomes empty;
        ' every other column stays DBNull.
        rowAdd.Item(0) = 0
        table.Rows.InsertAt(rowAdd, 0)
        table.Rows(0)("PRODUCT_NUMBER") = ""

        selectProduct = ds

    End Function

    ''' <summary>
    ''' 製品情報マスタ一件の取得
    ''' </summary>
    Public Function selectProduct(ByVal MAKER_NAME As String, ByVal PRODUCT_NAME As String, ByVal PRODUCT_NUMBER As String) As DataSet
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_PRODUCT "
        SQLstr += "WHERE "
        ' Each key value goes through escapeStr, the same way insertProduct passes it, so a lookup
        ' compares against the stored form.
        SQLstr += "MAKER_NAME='" & escapeStr(MAKER_NAME) & "' AND "
        SQLstr += "PRODUCT_NAME='" & escapeStr(PRODUCT_NAME) & "' AND "
        SQLstr += "PRODUCT_NUMBER='" & escapeStr(PRODUCT_NUMBER) & "'"

        '' SQL実行
        selectProduct = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 製品情報マスタの挿入
    ''' </summary>
    ''' <param name="MAKER_NAME">メーカー名称</param>
    ''' <param name="PRODUCT_NAME">商品名</param>
    ''' <param name="PRODUCT_NUMBER">品番</param>
    ''' <param name="EXPLANATION">説明</param>
    ''' <param name="SIZE">サイズ</param>
    ''' <param name="PRICE">価格</param>
    ''' <param name="AREA">部位</param>
    ''' <returns>成否</returns>
    Public Function insertProduct(ByVal csql As clsSQLEX, ByVal MAKER_NAME As String, ByVal PRODUCT_NAME As String, _
                                ByVal PRODUCT_NUMBER As String, ByVal EXPLANATION As String, ByVal SIZE As String, _
                                ByVal PRICE As String, ByVal AREA As String, ByVal KIG_NAME As String) As Integer
        Dim SQLstr As String
        Dim ret As Integer

        Dim lg As clsLog

        '' SQL文定義
        SQLstr = "INSERT INTO TBL_MST_PRODUCT(MAKER_NAME,PRODUCT_NAME,PRODUCT_NUMBER,EXPLANATION,SIZE,PRICE,AREA,KIG_NAME) "
        SQLstr += " VALUES("
        SQLstr += "'" & escapeStr(MAKER_NAME) & "',"
        SQLstr += "'" & escapeStr(PRODUCT_NAME) & "',"
        SQLstr += "'" & escapeStr(PRODUCT_NUMBER) & "',"
        SQLstr += "'" & escapeStr(EXPLANATION) & "',"
        SQLstr += "'" & escapeStr(SIZE) & "',"
        SQLstr += "'" & escapeStr(PRICE) & "',"
        SQLstr += "'" & escapeStr(AREA) & "',"
        SQLstr += "'" & escapeStr(KIG_NAME) & "')"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        insertProduct = ret

        ' Any result other than 1 logs the full statement.
        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[製品情報登録エラー] " & SQLstr)
        End If

    End Function

    ''' <summary>
    ''' 製品情報マスタの更新
    ''' </summary>
    ''' <param name="MAKER_NAME">メーカー名称</param>
    ''' <param name="PRODUCT_NAME">商品名</param>
    ''' <param name="PRODUCT_NUMBER">品番</param>
    ''' <param name="EXPLANATION">説明</param>
    ''' <param name="SIZE">サイズ</param>
    ''' <param name="PRICE">価格</param>
    ''' <param name="AREA">部位</param>
    ''' <param name="ORG_MAKER_NAME">更新前のメーカー名称</param>
    ''' <param name="ORG_PRODUCT_NAME">更新前の商品名</param>
    ''' <param name="ORG_PRODUCT_NUMBER">更新前の品番</param>
    ''' <returns>成否</returns>
    Public Function updateProduct(ByVal csql As clsSQLEX, ByVal MAKER_NAME As String, ByVal PRODUCT_NAME As String, _
                                  ByVal PRODUCT_NUMBER As String, ByVal EXPLANATION As String, ByVal SIZE As String, _
                                  ByVal PRICE As String, ByVal AREA As String, ByVal ORG_MAKER_NAME As String, _
                                  ByVal ORG_PRODUCT_NAME As String, ByVal ORG_PRODUCT_NUMBER As String, _
                                  ByVal KIG_NAME As String) As Integer
        Dim ret As Integer
        Dim SQLstr As String
        Dim lg As clsLog

        '' SQL文定義
        SQLstr = "UPDATE TBL_MST_PRODUCT SET "
        ' SET takes the new values, while the WHERE clause uses the ORG_ values, so the three key
        ' columns can themselves be changed. If the original key no longer matches, the result is
        ' 0 rows, which is logged.
        SQLstr += "MAKER_NAME='" & escapeStr(MAKER_NAME) & "', "
        SQLstr += "PRODUCT_NAME='" & escapeStr(PRODUCT_NAME) & "', "
        SQLstr += "PRODUCT_NUMBER='" & escapeStr(PRODUCT_NUMBER) & "', "
        SQLstr += "EXPLANATION='" & escapeStr(EXPLANATION) & "', "
        SQLstr += "SIZE='" & escapeStr(SIZE) & "', "
        SQLstr += "PRICE='" & escapeStr(PRICE) & "', "
        SQLstr += "AREA='" & escapeStr(AREA) & "', "
        SQLstr += "KIG_NAME='" & escapeStr(KIG_NAME) & "' "
        SQLstr += "WHERE "
        SQLstr += "MAKER_NAME='" & escapeStr(ORG_MAKER_NAME) & "' AND "
        SQLstr += "PRODUCT_NAME='" & escapeStr(ORG_PRODUCT_NAME) & "' AND "
        SQLstr += "PRODUCT_NUMBER='" & escapeStr(ORG_PRODUCT_NUMBER) & "'"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        updateProduct = ret

        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[製品情報更新エラー] " & SQLstr)
        End If

    End Function

    ''' <summary>
    ''' 製品情報マスタの削除
    ''' </summary>
    ''' <param name="MAKER_NAME">メーカー名称</param>
    ''' <param name="PRODUCT_NAME">商品名</param>
    ''' <param name="PRODUCT_NUMBER">品番</param>
    ''' <returns>成否</returns>
    Public Function deleteProduct(ByVal csql As clsSQLEX, ByVal MAKER_NAME As String, ByVal PRODUCT_NAME As String, ByVal PRODUCT_NUMBER As String) As Integer
        ' Deletes the product with all three key values matching, on the caller's connection,
        ' without logging.
        Dim ret As Integer
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "DELETE TBL_MST_PRODUCT WHERE MAKER_NAME='" & escapeStr(MAKER_NAME) & "' AND PRODUCT_NAME='" & escapeStr(PRODUCT_NAME) & "' AND PRODUCT_NUMBER='" & escapeStr(PRODUCT_NUMBER) & "'"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        deleteProduct = ret

    End Function

    ''' <summary>
    ''' 製品情報マスタのレコード数の取得
    ''' </summary>
    Public Function getProductCount() As Integer
        ' COUNT(*) always yields one row, so an empty table returns 0.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ds As DataSet

        '' SQL文定義
        SQLstr = "SELECT COUNT(*) as CNT FROM TBL_MST_PRODUCT "

        '' SQL実行
        ds = csql.SQLQuerys(SQLstr)

        Return ds.Tables(0).Rows(0)("CNT")
    End Function

    '== ログ ==
    ''' <summary>
    ''' ログ挿入
    ''' </summary>
    Public Function outLog(ByVal login_id As String, ByVal type As String, ByVal explanation As String) As Integer

        ' Writes one log row stamped by GETDATE(), the database server's clock rather than this
        ' machine's. The result of SQLExec is returned without checking.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ret As Integer

        '' SQL文定義
        SQLstr = "INSERT INTO TBL_LOG(LOG_DATE,TYPE,LOGIN_ID,EXPLANATION) "
        SQLstr += " VALUES("
        SQLstr += "GETDATE(),"
        SQLstr += "'" & escapeStr(type) & "',"
        SQLstr += "'" & escapeStr(login_id) & "',"
        SQLstr += "'" & escapeStr(explanation) & "'"
        SQLstr += ")"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)


        Return ret
    End Function

    ''' <summary>
    ''' ログクリア
    ''' </summary>
    Public Function clearLog() As Integer
        ' TRUNCATE TABLE removes every log row at once.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ret As Integer

        '' SQL文定義
        SQLstr = "truncate table TBL_LOG"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        Return ret
    End Function

    ''' <summary>
    ''' ログ検索
    ''' </summary>
    Public Function selectLog() As DataSet
        ' Returns every log row, unsorted.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ds As DataSet

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_LOG "

        '' SQL実行
        ds = csql.SQLQuerys(SQLstr)

        Return ds
    End Function

    ''' <summary>
    ''' 顧客情報属性マスタ検索
    ''' </summary>
    ''' <param name="attribute_key">属性キー</param>
    ''' <returns>検索結果</returns>
    Public Function selectCustomerAttribute(Optional ByVal attribute_key As String = "") As DataSet
        '' データベースコンポーネントを初期化する
        Dim csql As New clsSQL
        ' An empty attribute_key returns every attribute; in both cases rows are sorted by
        ' ATTRIBUTE_KEY.
        Dim strSql As String
        Dim ds As DataSet

        '' クエリーを定義する
        strSql = " SELECT ATTRIBUTE_NAME, ATTRIBUTE_KEY FROM TBL_MST_ATTRIBUTE "
        If (attribute_key <> "") Then
            strSql += " WHERE ATTRIBUTE_KEY = '" & attribute_key & "'"
        End If
        strSql += " ORDER BY ATTRIBUTE_KEY "

        '' クエリーを実行する。
        ds = csql.SQLQuerys(strSql)

        '' 影響結果を戻す。
        selectCustomerAttribute = ds
    End Function

    ''' <summary>
    ''' 顧客情報属性マスタIndex検索
    ''' </summary>
    ''' <param name="attribute_name">属性名称</param>
    ''' <returns>検索結果</returns>
    Public Function selectCustomerAttributeIndexByAttributeName(ByVal attribute_name As String) As Integer
        '' データベースコンポーネントを初期化する
        Dim csql As New clsSQL
        ' Returns the ATTRIBUTE_KEY of the first row whose name matches, converted to Integer, or
        ' 0 when nothing matches. A key that does not convert to a number makes the conversion
        ' throw.
        Dim strSql As String
        Dim ds As DataSet

        '' クエリーを定義する
        strSql = " SELECT ATTRIBUTE_NAME, ATTRIBUTE_KEY FROM TBL_MST_ATTRIBUTE "
        strSql += " WHERE ATTRIBUTE_NAME = '" & escapeStr(attribute_name) & "'"
        '' クエリーを実行する。
        ds = csql.SQLQuerys(strSql)

        If (ds.Tables(0).Rows.Count > 0) Then
            selectCustomerAttributeIndexByAttributeName = ds.Tables(0).Rows(0)("ATTRIBUTE_KEY")
        Else
            selectCustomerAttributeIndexByAttributeName = 0
        End If

    End Function

    ''' <summary>
    ''' 顧客情報属性マスタ登録
    ''' </summary>
    ''' <param name="csql">コンポーネント</param>
    ''' <param name="attribute_name">属性名称</param>
    ''' <param name="attribute_key">属性キー</param>
    ''' <returns>影響結果</returns>
    Public Function insertCustomerAttribute(ByVal csql As clsSQLEX, ByVal attribute_name As String, ByVal attribute_key As String) As Integer
        '' クエリーを定義する
        Dim strSql As String = "INSERT INTO TBL_MST_ATTRIBUTE(ATTRIBUTE_NAME, ATTRIBUTE_KEY ) VALUES("
        ' Stores the name and key as given; a result other than 1 is logged.
        strSql += "'" & escapeStr(attribute_name) & "','" & escapeStr(attribute_key) & "')"
        Dim intRcnt As Integer

        '' クエリーを実行する。
        intRcnt = csql.SQLExec(strSql)

        insertCustomerAttribute = intRcnt
        If (intRcnt <> 1) Then
            Dim lg As New clsLog
            lg.outErrLog("[顧客情報属性登録エラー] " & strSql)
        End If


    End Function

    ''' <summary>
    ''' 顧客情報属性マスタ更新
    ''' </summary>
    ''' <param name="csql">コンポーネント</param>
    ''' <param name="attribute_name">属性名称</param>
    ''' <param name="attribute_key">属性キー</param>
    ''' <returns>影響結果</returns>
    Public Function updateCustomerAttribute(ByVal csql As clsSQLEX, ByVal attribute_name As String, ByVal attribute_key As String) As Integer
        '' クエリーを定義する
        Dim strSql As String = " UPDATE TBL_MST_ATTRIBUTE SET "
        ' Renames the attribute with the given key; the key itself is never changed.
        strSql += " ATTRIBUTE_NAME = '" & escapeStr(attribute_name) & "'"
        strSql += " WHERE ATTRIBUTE_KEY = '" & escapeStr(attribute_key) & "'"
        Dim intRcnt As Integer

        '' クエリーを実行する。
        intRcnt = csql.SQLExec(strSql)

        updateCustomerAttribute = intRcnt
        If (intRcnt <> 1) Then
            Dim lg As New clsLog
            lg.outErrLog("[顧客情報属性更新エラー] " & strSql)
        End If


    End Function


    '＝＝ 顧客情報ランクマスタ ＝＝
    ''' <summary>
    ''' 顧客情報ランクマスタの検索
    ''' </summary>
    Public Function selectCustomerRank() As DataSet
        ' The customer rank functions below repeat the sales rank ones above on
        ' TBL_MST_CUSTOMER_RANK, with the same ORD ordering, blank first row, maximum-plus-one
        ' codes and logging.
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_CUSTOMER_RANK ORDER BY ORD"

        '' SQL実行
        selectCustomerRank = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 顧客情報ランクマスタの検索(スペシャル)
    ''' </summary>
    Public Function selectCustomerRank_sp() As DataSet
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        '' ----------------------------------------------------------------------
        '' ランク名称('')の物をぬく
        SQLstr = "SELECT * FROM TBL_MST_CUSTOMER_RANK WHERE RANK_NAME<>'' ORDER BY ORD"

        ' Rows with an empty RANK_NAME are excluded by the query, and the new DataSet is replaced
        ' at once by the result.
        Dim ds_rtn As New DataSet
        ds_rtn = csql.SQLQuerys(SQLstr)

        '' 空を一行追加
        Dim table As DataTable = ds_rtn.Tables(0)
        ' The blank first row gets 0 in the table's first column and an empty RANK_NAME.
        Dim rowAdd As DataRow = table.NewRow()
        rowAdd.Item(0) = 0
        table.Rows.InsertAt(rowAdd, 0)
        table.Rows(0)("RANK_NAME") = ""

        selectCustomerRank_sp = ds_rtn
    End Function

    ''' <summary>
    ''' 顧客情報ランクマスタの検索
    ''' </summary>
    Public Function selectCustomerRank(ByVal RANK_CD As String) As DataSet
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "SELECT * FROM TBL_MST_CUSTOMER_RANK WHERE RANK_CD='" & RANK_CD & "'"

        '' SQL実行
        selectCustomerRank = csql.SQLQuerys(SQLstr)

    End Function

    ''' <summary>
    ''' 顧客情報ランクCDの最大値取得
    ''' </summary>
    Public Function getCustomerRankCd() As Integer
        ' Returns the next customer RANK_CD as the maximum plus one, or 1 when the table is empty.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ds As DataSet

        '' SQL文定義
        SQLstr = "SELECT MAX(RANK_CD) as MAX FROM TBL_MST_CUSTOMER_RANK "

        '' SQL実行
        ds = csql.SQLQuerys(SQLstr)

        Dim MAX As Integer
        If (IsDBNull(ds.Tables(0).Rows(0)("MAX"))) Then
            MAX = 1
        Else
            MAX = ds.Tables(0).Rows(0)("MAX") + 1
        End If
        Return MAX
    End Function

    ''' <summary>
    ''' 顧客情報ランクORDの最大値取得
    ''' </summary>
    Public Function getCustomerRankORD() As Integer
        ' Returns the next display position as the maximum ORD plus one, independent of the code.
        Dim csql As New clsSQL
        Dim SQLstr As String
        Dim ds As DataSet

        '' SQL文定義
        SQLstr = "SELECT MAX(ORD) as MAX FROM TBL_MST_CUSTOMER_RANK "

        '' SQL実行
        ds = csql.SQLQuerys(SQLstr)

        Dim MAX As Integer
        If (IsDBNull(ds.Tables(0).Rows(0)("MAX"))) Then
            MAX = 1
        Else
            MAX = ds.Tables(0).Rows(0)("MAX") + 1
        End If
        Return MAX
    End Function

    ''' <summary>
    ''' 顧客情報ランクの挿入
    ''' </summary>
    Public Function insertCustomerRank(ByVal csql As clsSQLEX, ByVal RANK_NAME As String, ByVal EXPLANATION As String) As Integer

        Dim RANK_CD As String
        Dim ORD As String
        Dim SQLstr As String
        Dim ret As Integer
        Dim lg As clsLog
        ' Both values are read through separate clsSQL objects before the insert, so the new
        ' customer rank lands last in ORD order.
        RANK_CD = getCustomerRankCd()
        ORD = getCustomerRankORD()

        '' SQL文定義
        SQLstr = "INSERT INTO TBL_MST_CUSTOMER_RANK( "
        SQLstr += "RANK_CD,RANK_NAME,EXPLANATION,ORD)"
        SQLstr += " VALUES("
        SQLstr += "'" & RANK_CD & "',"
        SQLstr += "'" & escapeStr(RANK_NAME) & "',"
        SQLstr += "'" & escapeStr(EXPLANATION) & "',"
        SQLstr += "'" & ORD & "'"
        SQLstr += ")"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        insertCustomerRank = ret

        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[顧客情報ランク登録エラー] " & SQLstr)
        End If

    End Function

    ''' <summary>
    ''' Changes the name and explanation of one customer rank, leaving ORD alone.
    ''' </summary>
    Public Function updateCustomerRank(ByVal csql As clsSQLEX, ByVal RANK_CD As String, ByVal RANK_NAME As String, ByVal EXPLANATION As String) As Integer
        Dim ret As Integer
        Dim SQLstr As String
        Dim lg As clsLog
        '' SQL文定義
        SQLstr = "UPDATE TBL_MST_CUSTOMER_RANK SET "
        SQLstr += "RANK_NAME='" & escapeStr(RANK_NAME) & "',"
        SQLstr += " EXPLANATION='" & escapeStr(EXPLANATION) & "'"
        SQLstr += " WHERE "
        SQLstr += "RANK_CD='" & RANK_CD & "'"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        updateCustomerRank = ret

        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[顧客情報ランク更新エラー] " & SQLstr)
        End If

    End Function

    ''' <summary>
    ''' 顧客情報ランク更新
    ''' </summary>
    Public Function updateCustomerRankORD(ByVal csql As clsSQLEX, ByVal RANK_CD As String, ByVal ORD As String) As Integer
        ' Sets the ORD of one customer rank; reordering two ranks takes two calls.
        Dim ret As Integer
        Dim SQLstr As String
        Dim lg As clsLog
        '' SQL文定義
        SQLstr = "UPDATE TBL_MST_CUSTOMER_RANK SET "
        SQLstr += "ORD='" & ORD & "' "
        SQLstr += " WHERE "
        SQLstr += "RANK_CD='" & RANK_CD & "'"

        '' SQL実行
        ret = csql.SQLExec(SQLstr)

        updateCustomerRankORD = ret

        If ret <> 1 Then
            lg = New clsLog
            lg.outErrLog("[顧客情報ランク更新エラー] " & SQLstr)
        End If

    End Function

    ''' <summary>
    ''' Deletes through its own clsSQL, and the ORD values of the remaining ranks are not
    ''' renumbered.
    ''' </summary>
    Public Function deleteCustomerRank(ByVal RANK_CD As String) As Integer
        Dim csql As New clsSQL
        Dim SQLstr As String

        '' SQL文定義
        SQLstr = "DELETE TBL_MST_CUSTOMER_RANK"
        SQLstr += " WHERE "
        SQLstr += "RANK_CD='" & RANK_CD & "'"

        '' SQL実行
        deleteCustomerRank = csql.SQLExec(SQLstr)

    End Function
End Module
