Imports System.Data.SqlClient

Partial Public Class ObberexDBAccess

#Region "インポート用マスタ存在チェック（存在しない場合は追加）"
    ''**************************************************************************
    ''//   機能　：　SQLパラメータ生成（日付は空欄をNULL、それ以外は日付型）
    ''**************************************************************************
    Private Function Prm(ByVal name As String, ByVal value As Object) As SqlParameter
        ' SqlParameter infers the database type from the runtime type of the value; the callers
        ' here pass plain strings and integers.
        Return New SqlParameter(name, value)
    End Function

    ''' <summary>
    ''' The parameter is typed DateTime even when empty, so an empty string is sent as NULL instead
    ''' of being converted.
    ''' </summary>
    Private Function PrmDate(ByVal name As String, ByVal value As String) As SqlParameter
        If value = "" Then
            Return New SqlParameter(name, SqlDbType.DateTime) With {.Value = DBNull.Value}
        End If
        ' CDate parses with the current culture and throws InvalidCastException for text it cannot
        ' read as a date.
        Return New SqlParameter(name, SqlDbType.DateTime) With {.Value = CDate(value)}
    End Function

    ''**************************************************************************
    ''//   機能　：　名称マスタ（TBL_NAME）に存在しない名称を追加する
    ''//   返り値：　True：既に存在、False：追加した
    ''//   備考　：　空欄は登録しない
    ''**************************************************************************
    Private Function checkNameMasterExists(ByRef sqlCn As BaseQuery, ByVal name_div As String, ByVal div As String, ByVal name As String) As Boolean
        Dim ds As New DataSet
        ' An empty name is reported as already existing, so blank fields cause no lookup and no
        ' insert.
        If name = "" Then Return True

        ' The lookup matches NAME_DIV and NAME only. div is written on insert but plays no part in
        ' finding an existing entry.
        sqlCn.SelectSqlParam("SELECT SEQ FROM TBL_NAME WHERE NAME_DIV = @NAME_DIV AND NAME = @NAME", ds, _
                             Prm("@NAME_DIV", name_div), Prm("@NAME", name))
        If ds.Tables(0).Rows.Count > 0 Then Return True

        ds = New DataSet
        ' The new SEQ is the highest SEQ within this NAME_DIV plus one, and ISNULL makes the first
        ' entry 1. If the largest SEQ is 5, the new row gets 6.
        sqlCn.SelectSqlParam("SELECT ISNULL(MAX(SEQ), 0) AS MAX_SEQ FROM TBL_NAME WHERE NAME_DIV = @NAME_DIV", ds, Prm("@NAME_DIV", name_div))
        sqlCn.ExecSqlParam("INSERT INTO TBL_NAME (NAME_DIV, SEQ, DIV, NAME) VALUES (@NAME_DIV, @SEQ, @DIV, @NAME)", _
                           Prm("@NAME_DIV", name_div), Prm("@SEQ", CInt(ds.Tables(0).Rows(0).Item("MAX_SEQ")) + 1), _
                           Prm("@DIV", div), Prm("@NAME", name))
        Return False
    End Function

    ''**************************************************************************
    ''//   機能　：　引合区分（JNK）マスタチェック
    ''//   備考　：　呼び出し元でエスケープ済みの値を受け取るため戻してから登録する
    ''**************************************************************************
    Private Function checkInquiryDivExists(ByRef sqlCn As BaseQuery, ByVal inquiryDiv As String) As Boolean
        ' Surrounding quotes are stripped and doubled single quotes restored, because the
        ' parameterized query needs the raw text; for example, A''B becomes A'B. Otherwise the
        ' stored name would keep the escaping and fail to match later lookups of the same text.
        Return checkNameMasterExists(sqlCn, "JNK", "引合区分", inquiryDiv.Trim(""""c).Replace("''", "'"))
    End Function

    ''**************************************************************************
    ''//   機能　：　工事形態（KJT）マスタチェック
    ''**************************************************************************
    Private Function InsertMstNameForKJT(ByRef sqlCn As BaseQuery, ByVal constructionForm As String) As Boolean
        ' Applies the same unescaping as the inquiry division, for the KJT division.
        Return checkNameMasterExists(sqlCn, "KJT", "工事形態", constructionForm.Trim(""""c).Replace("''", "'"))
    End Function

    ''**************************************************************************
    ''//   機能　：　営業ランクマスタ（TBL_MST_RANK）チェック、存在しない場合は末尾に追加
    ''**************************************************************************
    Private Function checkBusinessRankExists(ByRef sqlCn As BaseQuery, ByVal rank As String) As Boolean
        Dim ds As New DataSet
        ' Unescaping happens before the empty test, so a field holding only quotes counts as empty
        ' and nothing is added.
        rank = rank.Trim(""""c).Replace("''", "'")
        If rank = "" Then Return True

        sqlCn.SelectSqlParam("SELECT RANK_CD FROM TBL_MST_RANK WHERE RANK_NAME = @RANK_NAME", ds, Prm("@RANK_NAME", rank))
        If ds.Tables(0).Rows.Count > 0 Then Return True

        ds = New DataSet
        ' RANK_CD and ORD each come from their own maximum over the whole table. With a largest
        ' code of 4 and a largest order of 10, the new rank gets code 5 and order 11, which places
        ' it last.
        sqlCn.SelectSqlParam("SELECT ISNULL(MAX(RANK_CD), 0) AS MAX_CD, ISNULL(MAX(ORD), 0) AS MAX_ORD FROM TBL_MST_RANK", ds)
        sqlCn.ExecSqlParam("INSERT INTO TBL_MST_RANK (RANK_CD, RANK_NAME, EXPLANATION, ORD) VALUES (@RANK_CD, @RANK_NAME, '', @ORD)", _
                           Prm("@RANK_CD", CInt(ds.Tables(0).Rows(0).Item("MAX_CD")) + 1), Prm("@RANK_NAME", rank), _
                           Prm("@ORD", CInt(ds.Tables(0).Rows(0).Item("MAX_ORD")) + 1))
        Return False
    End Function

    ''**************************************************************************
    ''//   機能　：　商品情報マスタに該当商品があるか（無くてもエラーとしない）
    ''**************************************************************************
    Private Function checkProductMasterExists(ByRef sqlCn As BaseQuery, ByVal maker As String, ByVal productName As String, _
                                              ByVal productNumber As String, ByVal part As String, ByVal appliance As String) As Boolean
        Dim ds As New DataSet
        sqlCn.SelectSqlParam("SELECT PRODUCT_NUMBER FROM TBL_MST_PRODUCT WHERE MAKER_NAME = @MAKER AND KIG_NAME = @KIG" & _
                             " AND PRODUCT_NAME = @NAME AND PRODUCT_NUMBER = @NUM", ds, _
                             Prm("@MAKER", maker), Prm("@KIG", appliance), Prm("@NAME", productName), Prm("@NUM", productNumber))
        ' Reports only whether a row matches maker, KIG_NAME, product name and number. Nothing is
        ' inserted or logged when no row matches.
        Return ds.Tables(0).Rows.Count > 0
    End Function
#End Region

#Region "重複チェック（呼び出し元でエスケープ済みの値を受け取る）"
    ''**************************************************************************
    ''//   機能　：　TBL_APPLIANCE重複チェック（business_cd,部位,メーカー,器具,品名,品番,色,備考）
    ''//   返り値：　True：データなし、False：重複あり
    ''**************************************************************************
    Private Function OverlapAppliance(ByRef sqlCn As BaseQuery, ByRef businessCd As String, ByRef part As String, ByRef maker As String _
                                      , ByRef appliance As String, ByRef articleName As String, ByRef articleNum As String _
                                      , ByRef color As String, ByRef memo As String, ByRef myLog As Log, ByRef logDir As String _
                                      , ByRef rowNumber As Integer, ByRef seq_list As ArrayList) As Boolean
        Dim sql As String
        Dim ds As New DataSet

        ' Values are concatenated into the SQL as given, so callers must pass them already
        ' escaped, as the region header states. Every column is an exact equality test.
        sql = "SELECT SEQUENCE_NUM FROM TBL_APPLIANCE "
        sql = sql & "where BUSINESS_CD='" & businessCd & "' "
        sql = sql & "and PART='" & part & "' "
        sql = sql & "and MAKER='" & maker & "' "
        sql = sql & "and APPLIANCE='" & appliance & "' "
        sql = sql & "and ARTICLE_NAME='" & articleName & "' "
        sql = sql & "and ARTICLE_NUM='" & articleNum & "' "
        sql = sql & "and COLOR='" & color & "' "
        sql = sql & "and MEMO='" & memo & "' "
        sqlCn.SelectSql(sql, ds)

        ' On a match, the skip is logged only outside mode "2". In every mode each matching
        ' SEQUENCE_NUM is appended to seq_list, which is not cleared first, so the caller's list
        ' keeps its earlier entries.
        If ds.Tables(0).Rows.Count > 0 Then
            If import_proc_type <> "2" Then
                myLog.writeLog(logDir, "●器具情報：器具情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            End If
            For Each dr As DataRow In ds.Tables(0).Rows
                seq_list.Add(CStr(dr("SEQUENCE_NUM")))
            Next
            ' False means at least one identical row exists; True means none matched.
            Return False
        End If
        Return True
    End Function

    ''**************************************************************************
    ''//   機能　：　TBL_SUBCONTRACTOR重複チェック（business_cd,業種,業者名,担当者,電話,備考）
    ''//   返り値：　True：データなし、False：重複あり
    ''**************************************************************************
    Private Function OverlapSubcontractor(ByRef sqlCn As BaseQuery, ByRef businessCd As String, ByRef gyousyu As String _
                                          , ByRef subconName As String, ByRef person As String, ByRef phone As String _
                                          , ByRef memo As String, ByRef myLog As Log, ByRef logDir As String _
                                          , ByRef rowNumber As Integer, ByRef seq_list As ArrayList) As Boolean
        Dim sql As String
        Dim ds As New DataSet

        ' An exact match on six columns of the subcontractor table, built the same way as the
        ' appliance check.
        sql = "SELECT SEQUENCE_NUM FROM TBL_SUBCONTRACTOR "
        sql = sql & "where BUSINESS_CD='" & businessCd & "' "
        sql = sql & "and GYOUSYU='" & gyousyu & "' "
        sql = sql & "and SUBCONTRACTOR_NAME='" & subconName & "' "
        sql = sql & "and PERSON='" & person & "' "
        sql = sql & "and PHONE='" & phone & "' "
        sql = sql & "and MEMO='" & memo & "' "
        sqlCn.SelectSql(sql, ds)

        ' Handled like the appliance check: the skip is logged only outside mode "2", and
        ' SEQUENCE_NUM values are collected in every mode.
        If ds.Tables(0).Rows.Count > 0 Then
            If import_proc_type <> "2" Then
                myLog.writeLog(logDir, "●協力業者情報：協力業者情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            End If
            For Each dr As DataRow In ds.Tables(0).Rows
                seq_list.Add(CStr(dr("SEQUENCE_NUM")))
            Next
            Return False
        End If
        Return True
    End Function

    ''**************************************************************************
    ''//   機能　：　TBL_BUSINESS（逸注）重複チェック（customer_cd, house_cd, 受付日, 受付者, 営業者, 引合区分,
    ''//             見積金額, 原価, キャンセル種別, キャンセル日, 工事形態）
    ''//   返り値：　True：データなし、False：データあり（business_cd|statusをリストへ）
    ''**************************************************************************
    Private Function OverlapCancel(ByRef sqlCn As BaseQuery, ByRef customerCd As String, ByRef houseCd As String _
                                   , ByRef rcDateTime As String, ByRef receptionistCd As String, ByRef salesmanCd As String _
                                   , ByRef inquiryDiv As String, ByRef estimateMoney As String, ByRef cost As String _
                                   , ByRef cancelKind As String, ByRef cancelDateTime As String, ByRef construction_form As String _
                                   , ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef business_cd_list As ArrayList) As Boolean
        Dim sql As String
        Dim ds As New DataSet

        ' The inner joins on BUSINESS_CD mean a business row counts only when both an estimate row
        ' and a cancel row exist for it.
        sql = " SELECT A.BUSINESS_CD, A.STATUS "
        sql = sql & " FROM TBL_BUSINESS A,TBL_ESTIMATE B,TBL_CANCEL C "
        sql = sql & " WHERE A.BUSINESS_CD = B.BUSINESS_CD "
        sql = sql & " AND A.BUSINESS_CD = C.BUSINESS_CD "
        sql = sql & " AND A.CUSTOMER_CD = '" & customerCd & "' "
        sql = sql & " AND A.HOUSE_CD = '" & houseCd & "' "
        ' Dates and amounts are compared as string literals, so SQL Server converts them to the
        ' column types.
        sql = sql & " AND A.RECEPTIONIST_DATE = '" & rcDateTime & "' "
        sql = sql & " AND A.RECEPTIONIST_CD = '" & receptionistCd & "' "
        sql = sql & " AND A.SALESMAN_CD = '" & salesmanCd & "' "
        sql = sql & " AND A.INQUIRY_DIV = '" & inquiryDiv & "' "
        sql = sql & " AND A.CONSTRUCTION_FORM = '" & construction_form & "' "
        sql = sql & " AND B.ESTIMATE_MONEY = '" & estimateMoney & "' "
        sql = sql & " AND B.COST = '" & cost & "' "
        sql = sql & " AND C.CANCEL_KIND = '" & cancelKind & "' "
        sql = sql & " AND C.CANCEL_DATE = '" & cancelDateTime & "' "
        sqlCn.SelectSql(sql, ds)

        If ds.Tables(0).Rows.Count > 0 Then
            ' Unlike the appliance and subcontractor checks, this list is filled only in mode "2",
            ' and the skip is logged only in other modes. Each entry joins code and status; for
            ' example, B001 and 2 give "B001|2".
            If import_proc_type = "2" Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    business_cd_list.Add(CStr(dr("BUSINESS_CD")) & "|" & CStr(dr("STATUS")))
                Next
            Else
                myLog.writeLog(logDir, "●逸注情報：逸注情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString() & "](" & TimeString & ")")
            End If
            ' Returns False on any match regardless of mode, and the caller decides whether to
            ' overwrite or skip.
            Return False
        End If
        Return True
    End Function
#End Region

End Class
