' Builds SQL text for introducers, job (workplace) details, attached files, subcontracted traders,
' per-user search history and saved searches, and runs it through clsSQL or through a clsSQLEX
' passed in by the caller. Writers that take a clsSQLEX let the caller run several statements on
' one object, while lookups and most deletes create their own clsSQL. Several inserts first ask a
' companion function for the next free number (getFamilyCd, getAttachedfileNo, getTradeSeqNum),
' each computed as the current maximum plus one, or 1 when there are no rows. Most insert and
' update helpers treat a result of 1 as success and write the SQL to the error log otherwise.
' Search history keeps up to 20 numbered searches per user, and saved searches fill five fixed
' slots.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Collections
Imports System

Partial Module mdl_CunstomerSQL

    ''' <summary>
    ''' Introducer infomation update
    ''' </summary>
    ''' <param name="cSql"></param>
    ''' <param name="introducer_cd"></param>
    ''' <param name="INTRODUCER_CUSTOMER_CD"></param>
    ''' <param name="NAME"></param>
    ''' <param name="NAME_KANA"></param>
    ''' <param name="ZIP_CODE"></param>
    ''' <param name="ADDRESS1"></param>
    ''' <param name="ADDRESS2"></param>
    ''' <param name="PHONE"></param>
    ''' <param name="MOBILE"></param>
    ''' <param name="FAX"></param>
    ''' <param name="MEMO"></param>
    ''' <returns></returns> 
    ''' <remarks></remarks>
    Public Function updateIntroducer(ByRef cSql As clsSQLEX, _
            ByVal introducer_cd As String, _
            ByVal INTRODUCER_CUSTOMER_CD As String, _
            ByVal NAME As String, _
            ByVal NAME_KANA As String, _
            ByVal ZIP_CODE As String, _
            ByVal ADDRESS1 As String, _
            ByVal ADDRESS2 As String, _
            ByVal PHONE As String, _
            ByVal MOBILE As String, _
            ByVal FAX As String, _
            ByVal MEMO As String) As Integer

        Dim ret As Integer

        ' Overwrites the personal columns of the introducer row named by introducer_cd. The JOB_
        ' columns are not touched by this overload. Each value passes through mdl_Common.escapeStr
        ' and is quoted.
        Dim sql As String = "UPDATE TBL_INTRODUCER SET "
        sql = sql & "INTRODUCER_CUSTOMER_CD='" & mdl_Common.escapeStr(INTRODUCER_CUSTOMER_CD) & "',"
        sql = sql & "NAME='" & mdl_Common.escapeStr(NAME) & "',"
        sql = sql & "NAME_KANA='" & mdl_Common.escapeStr(NAME_KANA) & "',"
        sql = sql & "ZIP_CODE='" & mdl_Common.escapeStr(ZIP_CODE) & "',"
        sql = sql & "ADDRESS1='" & mdl_Common.escapeStr(ADDRESS1) & "',"
        sql = sql & "ADDRESS2='" & mdl_Common.escapeStr(ADDRESS2) & "',"
        sql = sql & "PHONE='" & mdl_Common.escapeStr(PHONE) & "',"
        sql = sql & "MOBILE='" & mdl_Common.escapeStr(MOBILE) & "',"
        sql = sql & "FAX='" & mdl_Common.escapeStr(FAX) & "',"
        sql = sql & "MEMO='" & mdl_Common.escapeStr(MEMO) & "' "
        sql = sql & " WHERE INTRODUCER_CD='" & mdl_Common.escapeStr(introducer_cd) & "'"
        ' Runs on the caller's clsSQLEX, so the update can share that object with the caller's
        ' other statements.
        ret = cSql.SQLExec(sql)

        ' Any result other than 1 is logged together with the full statement. The result is still
        ' returned so the caller can judge it.
        If ret <> 1 Then
            Dim clog As New clsLog
            clog.outErrLog("[紹介者情報更新エラー] " & sql)
        End If
        updateIntroducer = ret

    End Function

    Public Function updateIntroducer(ByRef cSql As clsSQLEX, _
            ByVal introducer_cd As String, _
            ByVal INTRODUCER_CUSTOMER_CD As String, _
            ByVal NAME As String, _
            ByVal NAME_KANA As String, _
            ByVal ZIP_CODE As String, _
            ByVal ADDRESS1 As String, _
            ByVal ADDRESS2 As String, _
            ByVal PHONE As String, _
            ByVal MOBILE As String, _
            ByVal FAX As String, _
            ByVal MEMO As String, _
            ByVal JOB_OCCUPATION As String, _
            ByVal JOB_COMPANY_NAME As String, _
            ByVal JOB_SECTION As String, _
            ByVal JOB_POST As String, _
            ByVal JOB_ZIP_CODE As String, _
            ByVal JOB_ADDRESS1 As String, _
            ByVal JOB_ADDRESS2 As String, _
            ByVal JOB_PHONE As String, _
            ByVal JOB_DIRECT_TEL As String, _
            ByVal JOB_FAX As String, _
            ByVal JOB_MAIL As String, _
            ByVal JOB_MEMO As String) As Integer

        Dim ret As Integer

        ' An introducer with no linked customer code first gets a customer record from
        ' insertCommon and a job record, both on the same cSql. If either returns anything but 1,
        ' that result is returned at once and the introducer update is skipped.
        If INTRODUCER_CUSTOMER_CD = "" Then
            ret = insertCommon(cSql, INTRODUCER_CUSTOMER_CD, "", NAME, NAME_KANA, _
                                "", "", ZIP_CODE, ADDRESS1, ADDRESS2, PHONE, FAX, MOBILE, _
                                "", "", MEMO, "", "", "", "", "")
            If ret = 1 Then
                ' The family code is fixed at "0", so insertJobInfo does not consult getFamilyCd.
                ' INTRODUCER_CUSTOMER_CD is passed on as it stands after insertCommon returns.
                ret = insertJobInfo(cSql, INTRODUCER_CUSTOMER_CD, "0", _
                        JOB_OCCUPATION, JOB_COMPANY_NAME, JOB_SECTION, JOB_POST, _
                        JOB_ZIP_CODE, JOB_ADDRESS1, JOB_ADDRESS2, _
                        JOB_PHONE, JOB_DIRECT_TEL, JOB_FAX, JOB_MAIL, JOB_MEMO)
                ' The empty Then branch means success falls through to the update below.
                If ret = 1 Then
                Else
                    Dim clog As New clsLog ''新規 ログクラスをインスタンス化
                    clog.outErrLog("[顧客勤務情報登録エラー「紹介者情報更新処理」] ")
                    updateIntroducer = ret
                    Exit Function
                End If
            Else
                Dim clog As New clsLog ''新規 ログクラスをインスタンス化
                clog.outErrLog("[顧客情報登録エラー「紹介者情報更新処理」] ")
                updateIntroducer = ret
                Exit Function
            End If
        End If

        ' Same statement as the shorter overload, plus the JOB_ columns, so the workplace fields
        ' are also stored on the introducer row itself.
        Dim sql As String = "UPDATE TBL_INTRODUCER SET "
        sql = sql & "INTRODUCER_CUSTOMER_CD='" & mdl_Common.escapeStr(INTRODUCER_CUSTOMER_CD) & "',"
        sql = sql & "NAME='" & mdl_Common.escapeStr(NAME) & "',"
        sql = sql & "NAME_KANA='" & mdl_Common.escapeStr(NAME_KANA) & "',"
        sql = sql & "ZIP_CODE='" & mdl_Common.escapeStr(ZIP_CODE) & "',"
        sql = sql & "ADDRESS1='" & mdl_Common.escapeStr(ADDRESS1) & "',"
        sql = sql & "ADDRESS2='" & mdl_Common.escapeStr(ADDRESS2) & "',"
        sql = sql & "PHONE='" & mdl_Common.escapeStr(PHONE) & "',"
        sql = sql & "MOBILE='" & mdl_Common.escapeStr(MOBILE) & "',"
        sql = sql & "FAX='" & mdl_Common.escapeStr(FAX) & "',"
        sql = sql & "MEMO='" & mdl_Common.escapeStr(MEMO) & "',"

        sql = sql & "JOB_OCCUPATION='" & mdl_Common.escapeStr(JOB_OCCUPATION) & "',"
        sql = sql & "JOB_COMPANY_NAME='" & mdl_Common.escapeStr(JOB_COMPANY_NAME) & "',"
        sql = sql & "JOB_SECTION='" & mdl_Common.escapeStr(JOB_SECTION) & "',"
        sql = sql & "JOB_POST='" & mdl_Common.escapeStr(JOB_POST) & "',"
        sql = sql & "JOB_ZIP_CODE='" & mdl_Common.escapeStr(JOB_ZIP_CODE) & "',"
        sql = sql & "JOB_ADDRESS1='" & mdl_Common.escapeStr(JOB_ADDRESS1) & "',"
        sql = sql & "JOB_ADDRESS2='" & mdl_Common.escapeStr(JOB_ADDRESS2) & "',"
        sql = sql & "JOB_PHONE='" & mdl_Common.escapeStr(JOB_PHONE) & "',"
        sql = sql & "JOB_DIRECT_TEL='" & mdl_Common.escapeStr(JOB_DIRECT_TEL) & "',"
        sql = sql & "JOB_FAX='" & mdl_Common.escapeStr(JOB_FAX) & "',"
        sql = sql & "JOB_MAIL='" & mdl_Common.escapeStr(JOB_MAIL) & "',"
        sql = sql & "JOB_MEMO='" & mdl_Common.escapeStr(JOB_MEMO) & "'"
        sql = sql & "WHERE INTRODUCER_CD='" & mdl_Common.escapeStr(introducer_cd) & "'"
        ret = cSql.SQLExec(sql)

        ' Only the final update is logged here; the earlier insert failures were logged above with
        ' their own messages.
        If ret <> 1 Then
            Dim clog As New clsLog
            clog.outErrLog("[紹介者情報更新エラー] " & sql)
        End If

        updateIntroducer = ret
    End Function

    ''' <summary>
    ''' Introducer Infomation Delete
    ''' </summary>
    ''' <param name="CUSTOMER_CD"></param>
    ''' <param name="INTRODUCER_CD"></param>
    ''' <returns></returns> 
    ''' <remarks></remarks>
    Public Function deleteIntroducer(ByVal CUSTOMER_CD As String, ByVal INTRODUCER_CD As String) As Integer
        Dim ret As Integer

        Dim cSql As New clsSQL
        ' First removes the link rows for the customer, all of them when INTRODUCER_CD is empty.
        ' Then it deletes the introducers that no link row references any more, so an introducer
        ' still linked to another customer survives.
        Dim sql As String = "DELETE TBL_REL_INTRODUCER "
        sql = sql & " WHERE CUSTOMER_CD='" & mdl_Common.escapeStr(CUSTOMER_CD) & "'"
        If INTRODUCER_CD <> "" Then
            sql = sql & " AND INTRODUCER_CD='" & mdl_Common.escapeStr(INTRODUCER_CD) & "'"
        End If
        ' The result of the link delete is discarded; only the second statement's result is
        ' returned.
        cSql.SQLExec(sql)

        ' Sweeps the whole TBL_INTRODUCER, not only this customer's introducers, so any
        ' unreferenced introducer left by earlier deletes is removed as well.
        sql = "DELETE TBL_INTRODUCER "
        sql = sql & "WHERE INTRODUCER_CD not in "
        sql = sql & "(SELECT INTRODUCER_CD FROM TBL_REL_INTRODUCER )"

        Return cSql.SQLExec(sql)

    End Function

    Public Function deleteIntroducerForLink(ByVal CUSTOMER_CD As String) As Integer
        Dim ret As Integer
        'The introducer data when customer is delete.

        Dim cSql As New clsSQL
        ' Link rows must go first because this subquery finds them through TBL_INTRODUCER, which
        ' would have no rows for this customer after the second delete.
        Dim sql As String = "DELETE TBL_REL_INTRODUCER "
        sql = sql & " WHERE "
        sql = sql & " INTRODUCER_CD IN (SELECT INTRODUCER_CD FROM TBL_INTRODUCER WHERE INTRODUCER_CUSTOMER_CD = '" & mdl_Common.escapeStr(CUSTOMER_CD) & "')"

        cSql.SQLExec(sql)
        sql = "DELETE TBL_INTRODUCER WHERE INTRODUCER_CUSTOMER_CD = '" & mdl_Common.escapeStr(CUSTOMER_CD) & "'"

        Return cSql.SQLExec(sql)

    End Function

    ''' <summary>
    ''' Job infomation select
    ''' </summary>
    ''' <param name="customer_cd"></param>
    ''' <param name="family_cd"></param>
    ''' <returns></returns> 
    ''' <remarks></remarks>
    Public Function selectJob(ByVal customer_cd As String, _
                               ByVal family_cd As String) As DataSet

        Dim cSql As New clsSQL

        ' Returns the job rows of one family member of one customer. Both codes must match
        ' exactly.
        Dim sql As String = "SELECT * FROM TBL_JOB WHERE CUSTOMER_CD='" & mdl_Common.escapeStr(customer_cd) & "' AND FAMILY_CD='" & mdl_Common.escapeStr(family_cd) & "'"

        ' The dataset comes back as SQLQuerys returns it, with no row check here.
        selectJob = cSql.SQLQuerys(sql)

    End Function


    ''' <summary>
    ''' Job Infomation Insert
    ''' </summary>
    ''' <param name="csql"></param>
    ''' <param name="CUSTOMER_CD"></param>
    ''' <param name="FAMILY_CD"></param>
    ''' <param name="OCCUPATION"></param>
    ''' <param name="COMPANY_NAME"></param>
    ''' <param name="SECTION"></param>
    ''' <param name="POST"></param>
    ''' <param name="ZIP_CODE"></param>
    ''' <param name="ADDRESS1"></param>
    ''' <param name="ADDRESS2"></param>
    ''' <param name="PHONE"></param>
    ''' <param name="DIRECT_TEL"></param>
    ''' <param name="FAX"></param>
    ''' <param name="MAIL"></param>
    ''' <param name="MEMO"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function insertJobInfo(ByRef csql As clsSQLEX, _
                                  ByVal CUSTOMER_CD As String, _
                                  ByVal FAMILY_CD As String, _
                                  ByVal OCCUPATION As String, _
                                  ByVal COMPANY_NAME As String, _
                                  ByVal SECTION As String, _
                                  ByVal POST As String, _
                                  ByVal ZIP_CODE As String, _
                                  ByVal ADDRESS1 As String, _
                                  ByVal ADDRESS2 As String, _
                                  ByVal PHONE As String, _
                                  ByVal DIRECT_TEL As String, _
                                  ByVal FAX As String, _
                                  ByVal MAIL As String, _
                                  ByVal MEMO As String _
                                  ) As Integer
        Dim ret As Integer
        Dim ret2 As Integer
        ' An empty family code is replaced by the next number from getFamilyCd. For example,
        ' family rows 1 and 2 in TBL_CUSTOMER_FAMILY give "3". The number comes from the family
        ' table, not from TBL_JOB.
        If FAMILY_CD = "" Then
            FAMILY_CD = getFamilyCd(CUSTOMER_CD).ToString
        End If

        Dim sql As String = "INSERT INTO TBL_JOB("
        sql = sql & "CUSTOMER_CD,FAMILY_CD,OCCUPATION,COMPANY_NAME,"
        sql = sql & "SECTION,POST,ZIP_CODE,ADDRESS1,ADDRESS2,"
        sql = sql & "PHONE,DIRECT_TEL,FAX,MAIL,MEMO)"
        sql = sql & "VALUES("
        sql = sql & "'" & mdl_Common.escapeStr(CUSTOMER_CD) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(FAMILY_CD) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(OCCUPATION) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(COMPANY_NAME) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(SECTION) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(POST) & "',"

        sql = sql & "'" & mdl_Common.escapeStr(ZIP_CODE) & "',"

        sql = sql & "'" & mdl_Common.escapeStr(ADDRESS1) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(ADDRESS2) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(PHONE) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(DIRECT_TEL) & "',"

        sql = sql & "'" & mdl_Common.escapeStr(FAX) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(MAIL) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(MEMO) & "'"
        sql = sql & ")"
        ret2 = csql.SQLExec(sql)
        ret = ret2

        ' On anything but 1 the full INSERT text is written to the error log; the result is
        ' returned either way.
        If ret2 <> 1 Then
            Dim clog As New clsLog ''新規 ログクラスをインスタンス化
            clog.outErrLog("[勤務情報登録エラー] " & sql)
        End If
        insertJobInfo = ret
    End Function


    ''' <summary>
    ''' Job Infomation Update
    ''' </summary>
    ''' <param name="csql"></param>
    ''' <param name="CUSTOMER_CD"></param>
    ''' <param name="FAMILY_CD"></param>
    ''' <param name="OCCUPATION"></param>
    ''' <param name="COMPANY_NAME"></param>
    ''' <param name="SECTION"></param>
    ''' <param name="POST"></param>
    ''' <param name="ZIP_CODE"></param>
    ''' <param name="ADDRESS1"></param>
    ''' <param name="ADDRESS2"></param>
    ''' <param name="PHONE"></param>
    ''' <param name="DIRECT_TEL"></param>
    ''' <param name="FAX"></param>
    ''' <param name="MAIL"></param>
    ''' <param name="MEMO"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function updateJobInfo(ByRef csql As clsSQLEX, _
                                   ByVal CUSTOMER_CD As String, _
                                   ByVal FAMILY_CD As String, _
                                   ByVal OCCUPATION As String, _
                                   ByVal COMPANY_NAME As String, _
                                   ByVal SECTION As String, _
                                   ByVal POST As String, _
                                   ByVal ZIP_CODE As String, _
                                   ByVal ADDRESS1 As String, _
                                   ByVal ADDRESS2 As String, _
                                   ByVal PHONE As String, _
                                   ByVal DIRECT_TEL As String, _
                                   ByVal FAX As String, _
                                   ByVal MAIL As String, _
                                   ByVal MEMO As String _
                                   ) As Integer

        ' Rewrites the job row keyed by customer and family code. The keys themselves are never
        ' changed. Unlike insertJobInfo, the result is returned without any logging.
        Dim sql As String = "UPDATE TBL_JOB SET "
        sql = sql & "OCCUPATION='" & mdl_Common.escapeStr(OCCUPATION) & "',"
        sql = sql & "COMPANY_NAME='" & mdl_Common.escapeStr(COMPANY_NAME) & "',"
        sql = sql & "SECTION='" & mdl_Common.escapeStr(SECTION) & "',"
        sql = sql & "POST='" & mdl_Common.escapeStr(POST) & "',"

        sql = sql & "ZIP_CODE='" & mdl_Common.escapeStr(ZIP_CODE) & "',"
        sql = sql & "ADDRESS1='" & mdl_Common.escapeStr(ADDRESS1) & "',"
        sql = sql & "ADDRESS2='" & mdl_Common.escapeStr(ADDRESS2) & "',"
        sql = sql & "PHONE='" & mdl_Common.escapeStr(PHONE) & "',"
        sql = sql & "DIRECT_TEL='" & mdl_Common.escapeStr(DIRECT_TEL) & "',"

        sql = sql & "FAX='" & mdl_Common.escapeStr(FAX) & "',"
        sql = sql & "MAIL='" & mdl_Common.escapeStr(MAIL) & "',"
        sql = sql & "MEMO='" & mdl_Common.escapeStr(MEMO) & "'"
        sql = sql & " WHERE "
        sql = sql & " CUSTOMER_CD='" & mdl_Common.escapeStr(CUSTOMER_CD) & "'"
        sql = sql & " AND FAMILY_CD='" & mdl_Common.escapeStr(FAMILY_CD) & "'"

        Return csql.SQLExec(sql)

    End Function


    ''' <summary>
    ''' Job Infomation Delete
    ''' </summary>
    ''' <param name="CUSTOMER_CD"></param>
    ''' <param name="FAMILY_CD"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function deleteJob(ByVal CUSTOMER_CD As String, _
                               ByVal FAMILY_CD As String) As Integer

        Dim cSql As New clsSQL
        Dim sql As String = "DELETE TBL_JOB WHERE CUSTOMER_CD='" & mdl_Common.escapeStr(CUSTOMER_CD) & "'"
        ' An empty FAMILY_CD widens the delete to every job row of the customer.
        If FAMILY_CD <> "" Then
            sql = sql & " AND FAMILY_CD='" & mdl_Common.escapeStr(FAMILY_CD) & "'"
        End If

        Return cSql.SQLExec(sql)

    End Function


    ''' <summary>
    ''' FamilyCode search for the customer
    ''' </summary>
    ''' <param name="CUSTOMER_CD"></param>
    ''' <returns></returns> 
    ''' <remarks></remarks>
    Public Function getFamilyCd(ByVal CUSTOMER_CD As String) As String
        Dim ret As Integer
        Dim ds As DataSet
        Dim cSql As New clsSQL
        ' Yields the next family number, e.g. a MAX of 4 gives 5. An aggregate without GROUP BY
        ' returns one row, so Rows(0) exists even for a customer with no family rows.
        Dim sql As String = "SELECT MAX(FAMILY_CD) + 1 as MAX FROM TBL_CUSTOMER_FAMILY WHERE CUSTOMER_CD='" & mdl_Common.escapeStr(CUSTOMER_CD) & "'"

        ds = cSql.SQLQuerys(sql)
        ' MAX over no rows is NULL, which is why the DBNull check falls back to 1. The numeric
        ' value reaches the String return type by implicit conversion.
        If Not IsDBNull(ds.Tables(0).Rows(0)("MAX")) Then
            Return ds.Tables(0).Rows(0)("MAX")
        Else
            Return 1
        End If
    End Function


    ''' <summary>
    ''' Select File_save attached to the job
    ''' </summary>
    ''' <param name="BUSINESS_CD"></param>
    ''' <returns></returns> 
    ''' <remarks></remarks>
    Public Function selectAttachedFile(ByVal BUSINESS_CD As String) As DataSet

        Dim cSql As New clsSQL
        ' All files of one business, in FILE_NO order.
        Dim sql As String = "SELECT * FROM TBL_FILE "
        sql = sql & " WHERE BUSINESS_CD='" & mdl_Common.escapeStr(BUSINESS_CD) & "'"
        sql = sql & " ORDER BY FILE_NO "

        selectAttachedFile = cSql.SQLQuerys(sql)

    End Function

    Public Function selectAttachedFile(ByVal BUSINESS_CD As String, ByVal FILE_NO As String) As String

        Dim cSql As New clsSQL
        selectAttachedFile = ""
        Dim sql As String = "SELECT * FROM TBL_FILE "
        sql = sql & " WHERE BUSINESS_CD='" & mdl_Common.escapeStr(BUSINESS_CD) & "'"
        sql = sql & " AND FILE_NO='" & mdl_Common.escapeStr(FILE_NO) & "'"
        Dim ds As DataSet
        ds = cSql.SQLQuerys(sql)
        ' selectAttachedFile was preset to "", so a business and file number with no row returns
        ' an empty string instead of a FILE_NAME.
        If ds.Tables(0).Rows.Count > 0 Then
            selectAttachedFile = ds.Tables(0).Rows(0)("FILE_NAME")
        End If

    End Function
    ''' <summary>
    ''' Search file_no attached to the job
    ''' </summary>
    ''' <param name="BUSINESS_CD"></param>
    ''' <returns></returns> 
    ''' <remarks></remarks>
    Public Function getAttachedfileNo(ByVal BUSINESS_CD As String) As Integer


        Dim ret As Integer
        Dim ds As DataSet
        Dim cSql As New clsSQL
        ' Same one-row aggregate as getFamilyCd: existing files 1 and 2 give 3, and a business
        ' with no files gives NULL and so 1.
        Dim sql As String = "SELECT MAX(FILE_NO) + 1 as MAX FROM TBL_FILE "
        sql = sql & " WHERE BUSINESS_CD='" & mdl_Common.escapeStr(BUSINESS_CD) & "'"

        ds = cSql.SQLQuerys(sql)
        If Not IsDBNull(ds.Tables(0).Rows(0)("MAX")) Then
            Return ds.Tables(0).Rows(0)("MAX")
        Else
            Return 1
        End If


    End Function

    ''' <summary>
    ''' Attached File Insert
    ''' </summary>
    ''' <param name="csql"></param>
    ''' <param name="BUSINESS_CD"></param>
    ''' <param name="FILE_NAME"></param>
    ''' <param name="file_no"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function insertAttachedFile(ByRef csql As clsSQLEX, _
                                        ByVal BUSINESS_CD As String, _
                                        ByVal FILE_NAME As String, _
                                        ByRef file_no As String _
                                        ) As Integer

        ' file_no is ByRef, so the caller receives the number chosen here. The number is read
        ' through a new clsSQL, not through the csql passed in.
        file_no = getAttachedfileNo(BUSINESS_CD)
        Dim SAVE_PATH As String
        ' A relative path built from the business code and file number, e.g. business 100, file 3
        ' gives SybeRio\DOC_FILES\100\3. Here it is only stored in the row.
        SAVE_PATH = "SybeRio\DOC_FILES\" & BUSINESS_CD & "\" & file_no

        Dim sql As String = "INSERT INTO TBL_FILE(BUSINESS_CD,FILE_NO,FILE_NAME,SAVE_PATH) "
        sql = sql & " VALUES("
        sql = sql & "'" & mdl_Common.escapeStr(BUSINESS_CD) & "',"

        ' FILE_NO is written as the quoted text of file_no, the same value used in SAVE_PATH.
        sql = sql & "'" & mdl_Common.escapeStr(file_no) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(FILE_NAME) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(SAVE_PATH) & "'"
        sql = sql & ")"

        Dim ret As Integer
        ret = csql.SQLExec(sql)
        insertAttachedFile = ret

        If ret <> 1 Then
            Dim clog As New clsLog ''新規 ログクラスをインスタンス化
            clog.outErrLog("[関連ファイル登録エラー] " & sql)
        End If
        insertAttachedFile = ret

    End Function

    ''' <summary>
    ''' Attached File_save Delete
    ''' </summary>
    ''' <param name="csql"></param>
    ''' <param name="BUSINESS_CD"></param>
    ''' <param name="FILE_NO"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function deleteAttachedFile(ByRef csql As clsSQLEX, _
                                       ByVal BUSINESS_CD As String, _
                                       ByVal FILE_NO As String) As Integer

        Dim sql As String = "DELETE TBL_FILE "
        sql = sql & " WHERE BUSINESS_CD='" & mdl_Common.escapeStr(BUSINESS_CD) & "'"
        ' An empty FILE_NO deletes every file row of the business.
        If FILE_NO <> "" Then
            sql = sql & " AND FILE_NO='" & mdl_Common.escapeStr(FILE_NO) & "'"
        End If

        deleteAttachedFile = csql.SQLExec(sql)

    End Function

    ''' <summary>
    ''' Trader Information search
    ''' </summary>
    ''' <param name="BUSINESS_CD"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function selectTraderList _
        (ByVal BUSINESS_CD As String) As DataSet

        Dim cSql As New clsSQL
        Dim sql As String

        ' Lists the subcontractors of one business with the construction name from its estimate; a
        ' PHONE stored as '--' comes back as an empty string. Both joins are inner, so a business
        ' with no estimate row yields no rows, and one with several estimates repeats each
        ' subcontractor once per estimate.
        sql = "SELECT  "
        sql = sql & "sub.BUSINESS_CD,"
        sql = sql & "sub.SEQUENCE_NUM,"
        sql = sql & "sub.GYOUSYU,"
        sql = sql & "sub.SUBCONTRACTOR_NAME,"
        sql = sql & "sub.PERSON,"
        sql = sql & "case WHEN sub.PHONE='--' THEN '' ELSE sub.PHONE END as PHONE,"
        sql = sql & "sub.MEMO,"
        sql = sql & " est.CONSTRUCTION_NAME "
        sql = sql & " FROM "
        sql = sql & " TBL_BUSINESS busi "
        sql = sql & " INNER JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        sql = sql & " INNER JOIN TBL_SUBCONTRACTOR sub ON sub.BUSINESS_CD = busi.BUSINESS_CD "
        sql = sql & " WHERE busi.BUSINESS_CD='" & mdl_Common.escapeStr(BUSINESS_CD) & "'"

        selectTraderList = cSql.SQLQuerys(sql)

    End Function

    ''' <summary>
    ''' Same columns and joins as the other overload, but selects by customer and house, across
    ''' every business that matches.
    ''' </summary>
    Public Function selectTraderList _
        (ByVal CUSTOMER_CD As String, _
        ByVal HOUSE_CD As String) As DataSet

        Dim cSql As New clsSQL
        Dim sql As String

        sql = "SELECT  "
        sql = sql & "sub.BUSINESS_CD,"
        sql = sql & "sub.SEQUENCE_NUM,"
        sql = sql & "sub.GYOUSYU,"
        sql = sql & "sub.SUBCONTRACTOR_NAME,"
        sql = sql & "sub.PERSON,"
        sql = sql & "case WHEN sub.PHONE='--' THEN '' ELSE sub.PHONE END as PHONE,"
        sql = sql & "sub.MEMO,"
        sql = sql & " est.CONSTRUCTION_NAME "
        sql = sql & " FROM "
        sql = sql & " TBL_BUSINESS busi "
        sql = sql & " INNER JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        sql = sql & " INNER JOIN TBL_SUBCONTRACTOR sub ON sub.BUSINESS_CD = busi.BUSINESS_CD "
        ' CUSTOMER_CD and HOUSE_CD carry no table alias, so each must resolve to exactly one of
        ' the joined tables.
        sql = sql & " WHERE CUSTOMER_CD='" & mdl_Common.escapeStr(CUSTOMER_CD) & "'"
        sql = sql & " AND HOUSE_CD='" & mdl_Common.escapeStr(HOUSE_CD) & "'"

        selectTraderList = cSql.SQLQuerys(sql)

    End Function


    Public Function selectTraderInfo _
            (ByVal BUSINESS_CD As String, _
            ByVal SEQUENCE_NUM As String) As DataSet

        Dim cSql As New clsSQL
        Dim sql As String

        ' One subcontractor row, by business and sequence number.
        sql = "SELECT * FROM TBL_SUBCONTRACTOR "
        sql = sql & " WHERE BUSINESS_CD='" & mdl_Common.escapeStr(BUSINESS_CD) & "'"
        sql = sql & " AND SEQUENCE_NUM='" & mdl_Common.escapeStr(SEQUENCE_NUM) & "'"

        selectTraderInfo = cSql.SQLQuerys(sql)

    End Function

    ''' <summary>
    ''' Trader Cord search
    ''' </summary>
    ''' <param name="BUSINESS_CD"></param>
    ''' <returns></returns> 
    ''' <remarks></remarks>
    Public Function getTradeSeqNum(ByVal BUSINESS_CD As String) As Integer

        Dim cSql As New clsSQL
        Dim ds As DataSet
        Dim sql As String

        ' Next SEQUENCE_NUM within the business. For example, existing 1, 2 and 5 give 6, so gaps
        ' left by deleteTrader are not reused. No rows gives NULL and so 1 below.
        sql = "SELECT MAX(SEQUENCE_NUM) + 1 as MAX FROM TBL_SUBCONTRACTOR "
        sql = sql & " WHERE BUSINESS_CD='" & mdl_Common.escapeStr(BUSINESS_CD) & "'"

        ds = cSql.SQLQuerys(sql)

        If Not IsDBNull(ds.Tables(0).Rows(0)("MAX")) Then
            Return ds.Tables(0).Rows(0)("MAX")
        Else
            Return 1
        End If

    End Function

    ''' <summary>
    ''' Trader Insert
    ''' </summary>
    ''' <param name="csql"></param>
    ''' <param name="BUSINESS_CD"></param>
    ''' <param name="GYOUSYU"></param>
    ''' <param name="SUBCONTRACTOR_NAME"></param>
    ''' <param name="PERSON"></param>
    ''' <param name="PHONE"></param>
    ''' <param name="MEMO"></param>
    ''' <param name="ORDER_MONEY"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function insertTrader(ByRef csql As clsSQLEX, _
                                ByVal BUSINESS_CD As String, _
                                ByVal GYOUSYU As String, _
                                ByVal SUBCONTRACTOR_NAME As String, _
                                ByVal PERSON As String, _
                                ByVal PHONE As String, _
                                ByVal MEMO As String, _
                                ByVal ORDER_MONEY As String _
                                ) As Integer

        Dim ret As Integer

        Dim SEQUENCE_NUM As Integer
        ' The sequence number is fetched just before the insert. Because it is an Integer, it is
        ' written without escapeStr.
        SEQUENCE_NUM = getTradeSeqNum(BUSINESS_CD)

        Dim sql As String = "INSERT INTO TBL_SUBCONTRACTOR("
        sql = sql & "BUSINESS_CD,SEQUENCE_NUM,"
        sql = sql & "GYOUSYU,SUBCONTRACTOR_NAME,PERSON,PHONE,MEMO,ORDER_MONEY"
        sql = sql & ")"
        sql = sql & "VALUES("
        sql = sql & "'" & mdl_Common.escapeStr(BUSINESS_CD) & "',"
        sql = sql & "'" & SEQUENCE_NUM & "',"
        sql = sql & "'" & mdl_Common.escapeStr(GYOUSYU) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(SUBCONTRACTOR_NAME) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(PERSON) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(PHONE) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(MEMO) & "',"
        sql = sql & "'" & mdl_Common.escapeStr(ORDER_MONEY) & "'"
        sql = sql & ")"

        ret = csql.SQLExec(sql)
        insertTrader = ret

        ' There is no Else branch: the result was already assigned to insertTrader above, and only
        ' a non-1 result adds a log entry.
        If ret <> 1 Then
            Dim clog As New clsLog
            clog.outErrLog("[協力会社登録エラー] " & sql)
        End If

    End Function

    ''' <summary>
    ''' Trader Update
    ''' </summary>
    ''' <param name="csql"></param>
    ''' <param name="BUSINESS_CD"></param>
    ''' <param name="SEQUENCE_NUM"></param>
    ''' <param name="GYOUSYU"></param>
    ''' <param name="SUBCONTRACTOR_NAME"></param>
    ''' <param name="PERSON"></param>
    ''' <param name="PHONE"></param>
    ''' <param name="MEMO"></param>
    ''' <param name="ORDER_MONEY"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function updateTrader(ByRef csql As clsSQLEX, _
                                ByVal BUSINESS_CD As String, _
                                ByVal SEQUENCE_NUM As String, _
                                ByVal GYOUSYU As String, _
                                ByVal SUBCONTRACTOR_NAME As String, _
                                ByVal PERSON As String, _
                                ByVal PHONE As String, _
                                ByVal MEMO As String, _
                                ByVal ORDER_MONEY As String _
                                ) As Integer

        Dim ret As Integer

        ' Business code and sequence number only select the row. ORDER_MONEY is written as a
        ' quoted string, like the text fields.
        Dim sql As String = "UPDATE TBL_SUBCONTRACTOR SET "
        sql = sql & "GYOUSYU='" & mdl_Common.escapeStr(GYOUSYU) & "',"
        sql = sql & "SUBCONTRACTOR_NAME='" & mdl_Common.escapeStr(SUBCONTRACTOR_NAME) & "',"
        sql = sql & "PERSON='" & mdl_Common.escapeStr(PERSON) & "',"
        sql = sql & "PHONE='" & mdl_Common.escapeStr(PHONE) & "',"
        sql = sql & "MEMO='" & mdl_Common.escapeStr(MEMO) & "',"
        sql = sql & "ORDER_MONEY='" & mdl_Common.escapeStr(ORDER_MONEY) & "'"
        sql = sql & " WHERE BUSINESS_CD='" & mdl_Common.escapeStr(BUSINESS_CD) & "'"
        sql = sql & " AND SEQUENCE_NUM='" & mdl_Common.escapeStr(SEQUENCE_NUM) & "'"

        ret = csql.SQLExec(sql)
        updateTrader = ret

        If ret <> 1 Then
            Dim clog As New clsLog
            clog.outErrLog("[協力会社更新エラー] " & sql)
        End If

    End Function

    ''' <summary>
    ''' Trader Delete
    ''' </summary>
    ''' <param name="BUSINESS_CD"></param>
    ''' <param name="SEQUENCE_NUM"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function deleteTrader(ByVal BUSINESS_CD As String, _
                                 ByVal SEQUENCE_NUM As String) As Integer
        Dim cSql As New clsSQL
        Dim sql As String = "DELETE TBL_SUBCONTRACTOR WHERE BUSINESS_CD='" & mdl_Common.escapeStr(BUSINESS_CD) & "'"
        ' An empty SEQUENCE_NUM deletes every subcontractor of the business.
        If SEQUENCE_NUM <> "" Then
            sql = sql & " AND SEQUENCE_NUM='" & mdl_Common.escapeStr(SEQUENCE_NUM) & "'"
        End If

        deleteTrader = cSql.SQLExec(sql)

    End Function

    ''' <summary>
    ''' Trader Information Infomation Delete All
    ''' </summary>
    ''' <param name="CUSTOMER_CD"></param>
    ''' <param name="HOUSE_CD"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function deleteTraderAll(ByVal CUSTOMER_CD As String, _
                                 ByVal HOUSE_CD As String) As Integer
        Dim cSql As New clsSQL
        Dim sql As String

        ' Deletes the subcontractors of every business of the customer, narrowed to one house when
        ' HOUSE_CD is given.
        sql = "DELETE TBL_SUBCONTRACTOR "
        sql = sql & " WHERE "
        sql = sql & " BUSINESS_CD in "
        sql = sql & " (SELECT BUSINESS_CD FROM TBL_BUSINESS WHERE "
        sql = sql & " CUSTOMER_CD='" & mdl_Common.escapeStr(CUSTOMER_CD) & "'"
        ' Both branches close the subquery parenthesis opened above, so a change to one branch
        ' needs the matching change in the other.
        If HOUSE_CD <> "" Then
            sql = sql & " AND HOUSE_CD='" & mdl_Common.escapeStr(HOUSE_CD) & "')"
        Else
            sql = sql & ")"
        End If

        deleteTraderAll = cSql.SQLExec(sql)

    End Function


    '----------------------------検索条件履歴-------------------------------
    ''' <summary>
    ''' Insert new search condition history (Name:TBL_NEW_SEARCH_CONDITION)
    ''' </summary>
    ''' <param name="user_id">user_id</param>
    ''' <param name="condition_en">English search conditions</param>
    ''' <param name="condition_jp">Japanese search conditions</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function InsertNewSearchCondition(ByVal user_id As String, _
                                             ByVal condition_en As ArrayList, _
                                             ByVal condition_jp As ArrayList, _
                                             ByVal condition_not As ArrayList) As Boolean
        Dim ret As Integer          ''result 
        Dim cnt_sub_search As Integer   ''search sub no count
        Dim cnt_condition_jp As Integer   ''search condition count
        Dim sub_no As Integer       '' search sub no
        Dim insert_date As String   ''insert data

        '-------------TBL_NEW_SEARCH_CONDITIONの最大検索NO.の取得---------
        Dim cSql As New clsSQL      ''creat sql instance
        Dim sql As String           ''creat  string obj
        Dim dsSearchCondition As DataSet    ''creat table dataset

        ' One query gives the user's highest SEARCH_NO, or 0 when there is none, and the server's
        ' current time. The time, held as a string, stamps every condition row of this search, so
        ' they all share one SEARCH_DATE_TIME.
        sql = " SELECT "
        sql = sql & " ISNULL(MAX(SEARCH_NO), 0) AS MAX_SEARCH_NO, "
        sql = sql & " GETDATE() AS SYS_DATE "
        sql = sql & " FROM "
        sql = sql & " TBL_NEW_SEARCH_CONDITION "
        sql = sql & " WHERE "
        sql = sql & " USER_ID='" & mdl_Common.escapeStr(user_id) & "' "

        dsSearchCondition = cSql.SQLQuerys(sql) '' query

        ' sub_no becomes the number of the new search. At exactly 20, search 1 is deleted and
        ' 2..20 shift to 1..19, leaving 20 for the new one. Otherwise it is the maximum plus one,
        ' e.g. 7 gives 8, and 0 gives 1.
        sub_no = dsSearchCondition.Tables(0).Rows(0)("MAX_SEARCH_NO")
        insert_date = dsSearchCondition.Tables(0).Rows(0)("SYS_DATE")

        '-------------TBL_NEW_SEARCH_CONDITIONの上限が20となり、古いデータ削除--------------
        If 20 = sub_no Then
            ''reomve 1 data
            sql = " DELETE "
            ' The oldest search is deleted before the shift. Shifting first would turn search 2
            ' into 1, and this delete would then remove it instead.
            sql = sql & " FROM "
            sql = sql & " TBL_NEW_SEARCH_CONDITION "
            sql = sql & " WHERE "
            sql = sql & " USER_ID='" & mdl_Common.escapeStr(user_id) & "' "
            sql = sql & " AND SEARCH_NO = '1' "
            ret = cSql.SQLExec(sql)
            ''20-1
            sql = " UPDATE "
            sql = sql & " TBL_NEW_SEARCH_CONDITION "
            sql = sql & " SET SEARCH_NO = SEARCH_NO - 1 "
            sql = sql & " WHERE "
            sql = sql & " USER_ID='" & mdl_Common.escapeStr(user_id) & "' "

            ret = cSql.SQLExec(sql)
        Else
            sub_no = sub_no + 1
        End If

        '-------------TBL_NEW_SEARCH_CONDITION 新規データ登録-----------
        cnt_condition_jp = condition_en.Count
        ' The loop count comes from condition_en. condition_jp and condition_not are read at the
        ' same index, so each needs at least that many entries. Sub numbers start at 1.
        Dim i As Integer = 0
        For i = 0 To cnt_condition_jp - 1
            sql = "  INSERT INTO "
            sql = sql & " TBL_NEW_SEARCH_CONDITION "
            sql = sql & " ( "
            sql = sql & " USER_ID, "
            sql = sql & " SEARCH_NO, "
            sql = sql & " SEARCH_SUB_NO, "
            sql = sql & " CONDITION_EN,"
            sql = sql & " CONDITION_JP, "
            sql = sql & " SEARCH_DATE_TIME, "
            sql = sql & " NOT_FLG "
            sql = sql & " ) "
            sql = sql & " VALUES"
            sql = sql & " ("
            sql = sql & "'" & mdl_Common.escapeStr(user_id) & "',"          ''ユーザID
            sql = sql & "'" & sub_no & "',"                                 ''検索履歴の大ナンバー
            sql = sql & "'" & i + 1 & "',"                                  ''検索履歴のサブナンバー
            sql = sql & "'" & mdl_Common.escapeStr(condition_en(i)) & "'," ''検索条件（英語）
            sql = sql & "'" & mdl_Common.escapeStr(condition_jp(i)) & "',"  ''検索条件（日本語）
            sql = sql & "'" & mdl_Common.escapeStr(insert_date) & "',"      ''検索日時
            sql = sql & "'" & mdl_Common.escapeStr(condition_not(i)) & "'"  '' 反転フラグ
            sql = sql & " )"
            ' Each condition row is inserted by its own SQLExec call, so ret keeps only the result
            ' of the last insert.
            ret = cSql.SQLExec(sql)
        Next i

        ' Only the last statement's result decides the return. If condition_en is empty and no
        ' renumbering ran, ret is still 0, so the function returns False.
        If 0 = ret Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' search history delete
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DeleteSearchHistory(ByVal login_id As String, _
                                         Optional ByVal search_no As String = "", _
                                         Optional ByVal search_sub_no As String = "") As Integer
        Dim ret As Integer
        Dim cSql As New clsSQL
        Dim sql As String

        ' With only login_id, every history row of the user is removed. search_no narrows the
        ' delete to one search, and search_sub_no narrows it to one condition.
        sql = " DELETE "
        sql = sql & " FROM "
        sql = sql & " TBL_NEW_SEARCH_CONDITION "
        sql = sql & " WHERE "
        sql = sql & " USER_ID='" & mdl_Common.escapeStr(login_id) & "'"
        If search_no <> "" Then
            sql = sql & " AND SEARCH_NO = '" & mdl_Common.escapeStr(search_no) & "'"
        End If
        If search_sub_no <> "" Then
            sql = sql & " AND SEARCH_SUB_NO = '" & mdl_Common.escapeStr(search_sub_no) & "'"
        End If
        ret = cSql.SQLExec(sql)

        ' Renumbering happens only when a single condition was removed and it was the last row of
        ' its search; later searches then move down one. For example, removing the only row of
        ' search 3 turns 4 and 5 into 3 and 4. Deleting a whole search by search_no alone leaves
        ' its number as a gap.
        If search_no <> "" And search_sub_no <> "" Then
            Dim dsSerchNum As DataSet
            sql = " SELECT "
            sql = sql & " USER_ID "
            sql = sql & " FROM "
            sql = sql & " TBL_NEW_SEARCH_CONDITION "
            sql = sql & " WHERE "
            sql = sql & " USER_ID = '" & mdl_Common.escapeStr(login_id) & "' "
            sql = sql & " AND SEARCH_NO = '" & mdl_Common.escapeStr(search_no) & "' "
            ' Checks whether any row of that search survives the delete.
            dsSerchNum = cSql.SQLQuerys(sql)

            If dsSerchNum.Tables(0).Rows.Count = 0 Then
                sql = " UPDATE "
                sql = sql & " TBL_NEW_SEARCH_CONDITION "
                sql = sql & " SET SEARCH_NO = SEARCH_NO - 1 "
                sql = sql & " WHERE "
                sql = sql & " USER_ID = '" & mdl_Common.escapeStr(login_id) & "' "
                sql = sql & " AND SEARCH_NO > '" & mdl_Common.escapeStr(search_no) & "' "
                ret = cSql.SQLExec(sql)

            End If
        End If
        ' Returns the delete's result, or the renumbering update's result when that ran.
        Return ret
    End Function

    ''' <summary>
    ''' get search condition history 
    ''' </summary>
    ''' <param name="login_id"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetSearchHistory(ByVal login_id As String) As DataSet

        Dim cSql As New clsSQL
        Dim sql As String
        Dim ds As DataSet

        ' Newest first, since InsertNewSearchCondition gives later searches higher numbers. Within
        ' each search, the conditions come in sub-number order.
        sql = " SELECT "
        sql = sql & " * "
        sql = sql & " FROM "
        sql = sql & " TBL_NEW_SEARCH_CONDITION "
        sql = sql & " WHERE USER_ID='" & mdl_Common.escapeStr(login_id) & "'"
        sql = sql & " ORDER BY "
        sql = sql & " SEARCH_NO DESC, "
        sql = sql & " SEARCH_SUB_NO ASC "

        ds = cSql.SQLQuerys(sql)

        Return ds
    End Function

    '----------------------------検索条件保存-------------------------------
    ''' <summary>
    ''' get saved search conditions
    ''' </summary>
    ''' <param name="loginID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function get_search_condition(ByVal loginID As String) As DataSet

        Dim cSql As New clsSQL
        Dim sql As String
        Dim ds As DataSet

        ' All saved searches of the user. There is no ORDER BY, so the row order is left to the
        ' server.
        sql = "SELECT * FROM TBL_SEARCH_CONDITION "
        sql = sql & " WHERE USER_ID='" & mdl_Common.escapeStr(loginID) & "'"

        ds = cSql.SQLQuerys(sql)

        Return ds
    End Function

    ''' <summary>
    ''' search condition save
    ''' </summary>
    ''' <param name="user_id"></param>
    ''' <param name="search_name"></param>
    ''' <param name="condition"></param>
    ''' <param name="condition_jpn"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function insert_search_condition(ByVal user_id As String, _
                                            ByVal search_name As String, _
                                            ByVal condition As String, _
                                            ByVal condition_jpn As String) As Integer
        Dim cSql As New clsSQL
        Dim sql As String
        Dim ds As DataSet
        Dim search_no As String
        Dim ret As Integer

        ' Picks the lowest of the five slots 1 to 5 that the user has not used, e.g. slots 1, 2
        ' and 4 taken gives 3. When all five are taken, MIN works on no rows and returns NULL.
        sql = "SELECT "
        sql = sql & " min(SEARCH_NO) as no "
        sql = sql & " FROM( "
        sql = sql & " SELECT 1 as SEARCH_NO "
        sql = sql & " UNION "
        sql = sql & " SELECT 2 as SEARCH_NO "
        sql = sql & " UNION "
        sql = sql & " SELECT 3 as SEARCH_NO "
        sql = sql & " UNION "
        sql = sql & " SELECT 4 as SEARCH_NO "
        sql = sql & " UNION "
        sql = sql & " SELECT 5 as SEARCH_NO "
        sql = sql & " ) as T "
        sql = sql & "WHERE "
        sql = sql & "search_no "
        sql = sql & "not in "
        sql = sql & "(SELECT SEARCH_NO FROM TBL_SEARCH_CONDITION "
        sql = sql & "WHERE USER_ID='" & mdl_Common.escapeStr(user_id) & "' ) "

        ds = cSql.SQLQuerys(sql)

        ' The slot query always returns one row, so the test is on its value rather than the row
        ' count. A NULL means no free slot: nothing is inserted and 0 is returned.
        If Not IsDBNull(ds.Tables(0).Rows(0).Item(0)) Then
            search_no = ds.Tables(0).Rows(0).Item(0)
            sql = "INSERT INTO TBL_SEARCH_CONDITION "
            sql = sql & " (USER_ID,SEARCH_NO,SEARCH_NAME,CONDITION,CONDITION_JPN)"
            sql = sql & " VALUES("
            sql = sql & "'" & mdl_Common.escapeStr(user_id) & "',"
            sql = sql & "'" & search_no & "',"
            sql = sql & "'" & mdl_Common.escapeStr(search_name) & "',"
            sql = sql & "'" & mdl_Common.escapeStr(condition) & "',"
            sql = sql & "'" & mdl_Common.escapeStr(condition_jpn) & "'"
            sql = sql & " )"
            ret = cSql.SQLExec(sql)
        Else
            ret = 0
        End If
        Return ret
    End Function

    ''' <summary>
    ''' delete search condition
    ''' </summary>
    ''' <param name="csql"></param>
    ''' <param name="user_id"></param>
    ''' <param name="search_no"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function delete_search_condition(ByRef csql As clsSQLEX, _
                                            ByVal user_id As String, _
                                            ByVal search_no As String) As Integer
        Dim sql As String
        Dim ret As Integer

        ' An empty search_no deletes all saved searches of the user. Freed slot numbers become
        ' available again to insert_search_condition.
        If search_no <> "" Then
            sql = "DELETE TBL_SEARCH_CONDITION WHERE USER_ID='" & mdl_Common.escapeStr(user_id) & _
                  "' AND SEARCH_NO='" & mdl_Common.escapeStr(search_no) & "'"
        Else
            sql = "DELETE TBL_SEARCH_CONDITION WHERE USER_ID='" & mdl_Common.escapeStr(user_id) & "'"
        End If
        ' Runs on the caller's clsSQLEX, unlike the other saved-search functions, which create
        ' their own clsSQL.
        ret = csql.SQLExec(sql)

        Return ret

    End Function

End Module
