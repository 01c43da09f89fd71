Partial Public Class ObberexDBAccess

#Region "共通：パラメータ付きINSERT/UPDATE・上書き時の重複行スキップ"
    ''' <summary>
    ''' INSERT INTO table (cols) VALUES (@cols)
    ''' </summary>
    Private Sub ExecInsertParam(ByRef sqlCn As BaseQuery, ByVal table As String, ByVal cols() As String, ByVal vals() As Object)
        ' There is one parameter per column, named "@" plus the column name and matched to vals by
        ' position. vals needs at least as many entries as cols, or indexing fails.
        Dim ps(cols.Length - 1) As SqlClient.SqlParameter
        For k As Integer = 0 To cols.Length - 1
            ps(k) = Prm("@" & cols(k), vals(k))
        Next
        ' Table and column names are concatenated into the SQL text, and only the values go
        ' through parameters. Every caller in this class passes names from fixed arrays or
        ' literals. Example: TBL_REL_INTRODUCER with CUSTOMER_CD and INTRODUCER_CD gives "INSERT
        ' INTO TBL_REL_INTRODUCER (CUSTOMER_CD,INTRODUCER_CD) VALUES
        ' (@CUSTOMER_CD,@INTRODUCER_CD)".
        sqlCn.ExecSqlParam("INSERT INTO " & table & " (" & String.Join(",", cols) & ") VALUES (@" & String.Join(",@", cols) & ")", ps)
    End Sub

    ''' <summary>
    ''' UPDATE table SET cols = @cols WHERE keyCols = @keyCols
    ''' </summary>
    Private Sub ExecUpdateParam(ByRef sqlCn As BaseQuery, ByVal table As String, ByVal cols() As String, ByVal vals() As Object, _
                                ByVal keyCols() As String, ByVal keyVals() As Object)
        Dim ps As New List(Of SqlClient.SqlParameter)
        Dim sets As New List(Of String)
        Dim wheres As New List(Of String)
        ' Each SET clause and its parameter are paired with vals by position.
        For k As Integer = 0 To cols.Length - 1
            sets.Add(cols(k) & " = @" & cols(k))
            ps.Add(Prm("@" & cols(k), vals(k)))
        Next
        ' Key parameters use the "@K_" prefix, so a key column can also appear in the SET list
        ' without two parameters sharing one name. Keys CUSTOMER_CD and HOUSE_CD give "WHERE
        ' CUSTOMER_CD = @K_CUSTOMER_CD AND HOUSE_CD = @K_HOUSE_CD". keyCols must not be empty, or
        ' nothing follows WHERE.
        For k As Integer = 0 To keyCols.Length - 1
            wheres.Add(keyCols(k) & " = @K_" & keyCols(k))
            ps.Add(Prm("@K_" & keyCols(k), keyVals(k)))
        Next
        sqlCn.ExecSqlParam("UPDATE " & table & " SET " & String.Join(", ", sets) & " WHERE " & String.Join(" AND ", wheres), ps.ToArray)
    End Sub

    '空欄はNULL、それ以外は日付／数値
    Private Function DateOrNull(ByVal value As String) As Object
        ' Non-empty text is parsed by CDate using the current culture, which raises an exception
        ' on text it cannot read.
        If value = "" Then Return DBNull.Value
        Return CDate(value)
    End Function

    Private Function DecOrNull(ByVal value As String) As Object
        ' This works the same way for decimals and is used for the land and building area fields.
        If value = "" Then Return DBNull.Value
        Return CDec(value)
    End Function

    ''' <summary>
    ''' 重複チェック用キーの登録（値は行番号を「|」区切りで連結）
    ''' </summary>
    Private Sub AddCheckKey(ByVal dic As Hashtable, ByVal key As String, ByVal rowIndex As Integer)
        ' Row numbers are stored 1-based to match err_line. For example, indexes 2 and 6 sharing a
        ' key leave the value "3|7".
        If Not dic.ContainsKey(key) Then
            dic.Add(key, CStr(rowIndex + 1))
        Else
            dic.Item(key) = dic.Item(key) & "|" & CStr(rowIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' 上書き時：CSV内で重複（2行以上）、またはDBに同じキーが2件以上ある行をスキップ対象にしてログ出力
    ''' キー形式："CSV|..." または "DB|＜情報名＞|..."
    ''' </summary>
    Private Sub SkipDuplicateRows(ByVal dic As Hashtable, ByVal title As String, ByVal wLog As Log, ByVal dirPath As String, ByVal err_line As ArrayList)
        For Each item As DictionaryEntry In dic
            Dim keys() As String = CStr(item.Key).Split("|"c)
            Dim rows() As String = CStr(item.Value).Split("|"c)
            ' A CSV key seen in only one row is accepted. DB keys are always acted on, because
            ' AddCustomerDupKey adds them only when the database already holds duplicates.
            If keys(0) = "CSV" AndAlso rows.Length < 2 Then Continue For
            ' Every row under the key is skipped. A row may land in err_line twice, which the
            ' later Contains checks tolerate.
            For Each r As String In rows
                err_line.Add(r)
                If keys(0) = "CSV" Then
                    wLog.writeLog(dirPath, "●" & title & "：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" & r & "](" & TimeString() & ")")
                Else
                    ' keys(1) is the information name that AddCustomerDupKey places after "DB|".
                    wLog.writeLog(dirPath, "●" & title & "：" & keys(1) & "がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & r & "](" & TimeString() & ")")
                End If
            Next
        Next
    End Sub

    '顧客（電話番号・氏名）がDBに複数ある場合の重複キー登録
    Private Sub AddCustomerDupKey(ByRef sqlCn As BaseQuery, ByVal dic As Hashtable, ByVal tel As String, ByVal name As String, ByVal rowIndex As Integer)
        Dim ds As New DataSet
        ' Phone and name together identify a customer throughout these imports.
        sqlCn.SelectSqlParam("SELECT CUSTOMER_CD FROM TBL_CUSTOMER WHERE PHONE = @PHONE AND NAME = @NAME", ds, Prm("@PHONE", tel), Prm("@NAME", name))
        ' With more than one matching customer the lookup is ambiguous, so the row is queued under
        ' a DB key that SkipDuplicateRows always rejects.
        If ds.Tables(0).Rows.Count > 1 Then
            AddCheckKey(dic, "DB|顧客情報|" & tel & "|" & name, rowIndex)
        End If
    End Sub
#End Region

#Region "顧客物件情報登録"
    ''' <summary>
    ''' The 22 TBL_CUSTOMER columns, paired by position with cusVals, which is built from fields
    ''' 0–19.
    ''' </summary>
    Private ReadOnly mCustomerCols() As String = {"RECOGNITION_NUMBER", "NAME", "NAME_KANA", "ZIP_CODE", "ADDRESS1", "ADDRESS2", "PHONE", "MOBILE", "FAX", "MAIL", _
                                                  "BIRTHDAY", "SEX", "CORPORATION_KIND", "RANK", "ATTRIBUTE", "ATTRIBUTE1", "ATTRIBUTE2", _
                                                  "SALESMAN_GROUP_CD", "SALESMAN_GROUP_NAME", "SALESMAN_CD", "SALESMAN_NAME", "MEMO"}
    ''' <summary>
    ''' The 19 TBL_HOUSE columns, paired by position with houseVals, which is built from fields
    ''' 20–38.
    ''' </summary>
    Private ReadOnly mHouseCols() As String = {"HOUSE_NAME", "ZIP_CODE", "ADDRESS", "ADDRESS2", "PHONE", "FAX", "POSSESSION", "BUILDING_TYPE", "MAKER", _
                                               "BUILDING_STRUCTURE", "BUILD_YEARS", "LAYOUT", "LAND_AREA", "LAND_UNIT", "BUILDING_AREA", "BUILDING_UNIT", _
                                               "PARKING", "MEMO", "COMMON_ID"}

    ''' <summary>
    ''' 顧客と物件情報登録（顧客は電話番号＋氏名、物件は物件電話番号または物件名で既存データを特定する）
    ''' </summary>
    Public Sub CustomerHouseInsert(ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)
        Dim util As New Util
        Dim errcheck As New ErrCheck
        Dim log As New Log
        Dim dirpath As String = System.IO.Path.GetDirectoryName(filePath)
        Dim remv_dic As New Hashtable
        Dim err_line As New ArrayList
        ' Both are declared outside the loop but assigned on every path of each iteration before
        ' they are used, so nothing carries over between rows.
        Dim customerCd As String
        Dim houseCd As String

        sqlCn.ExecSql("SET ANSI_DEFAULTS OFF")

        For reckey As Integer = 0 To csvRecords.Count - 1
            Dim r() As String = csvRecords(reckey)
            ' The TBL_CUS_HOUSE value is the required column count; a mismatch skips the row
            ' before any field is indexed.
            If r.Length <> DefForImportCsv.eColumns.TBL_CUS_HOUSE Then
                err_line.Add((reckey + 1).ToString())
                log.writeLog(dirpath, "●顧客物件情報：CSVファイルは正しくありません。登録をスキップしました。[" & reckey + 1 & "](" & TimeString() & ")")
                Continue For
            End If
            Dim checkflag As Boolean = True
            errcheck.CheckMstCustmerHouse(r, log, dirpath, reckey, checkflag)
            errcheck.CheckLengthCustomerHouse(r, log, dirpath, reckey, checkflag)
            errcheck.CheckFormatCustomerHouse(r, log, dirpath, reckey, checkflag)
            If checkflag = False Then
                err_line.Add((reckey + 1).ToString())
                Continue For
            End If
            If import_proc_type = "2" Then
                ' The overwrite key is customer phone (6), customer name (1) and house phone (24),
                ' so one customer can appear with several different houses.
                AddCheckKey(remv_dic, "CSV|" & r(6).Trim(""""c) & "|" & r(1).Trim(""""c) & "|" & r(24).Trim(""""c), reckey)
                AddCustomerDupKey(sqlCn, remv_dic, r(6).Trim(""""c), r(1).Trim(""""c), reckey)
            End If
        Next
        If import_proc_type = "2" Then
            SkipDuplicateRows(remv_dic, "顧客物件情報", log, dirpath, err_line)
        End If

        For rec As Integer = 0 To csvRecords.Count - 1
            If err_line.Contains((rec + 1).ToString()) Then
                Continue For
            End If
            Dim r() As String = csvRecords(rec)
            Dim f As Func(Of Integer, String) = Function(k) r(k).Trim(""""c)
            Dim salesmanCd As String = ""
            Dim salesmanGroupCd As String = ""

            '担当者・グループ、名称マスタに無い値は追加する
            checkPersonAndGroupExist(sqlCn, f(18), f(17), salesmanCd, salesmanGroupCd)
            ' Ownership (26), building type (27), house maker (28), structure (29) and layout (31)
            ' go to their name masters before the house row refers to them.
            checkNameMasterExists(sqlCn, "SKT", "所有形態", f(26))
            checkNameMasterExists(sqlCn, "KKT", "建築形態", f(27))
            checkNameMasterExists(sqlCn, "HMK", "ハウスメーカー", f(28))
            checkNameMasterExists(sqlCn, "KKZ", "建築構造", f(29))
            checkNameMasterExists(sqlCn, "MDR", "間取り", f(31))

            ' StrConv makes the kana name full-width. Attribute flags of "1" become "○" and
            ' anything else becomes empty. Empty salesman codes are stored as NULL.
            Dim cusVals() As Object = {f(0), f(1), StrConv(f(2), VbStrConv.Wide), f(3), f(4), f(5), f(6), f(7), f(8), f(9), _
                                       DateOrNull(f(10)), f(11), f(12), f(13), IIf(f(14) = "1", "○", ""), IIf(f(15) = "1", "○", ""), IIf(f(16) = "1", "○", ""), _
                                       IIf(salesmanGroupCd = "", DBNull.Value, salesmanGroupCd), f(17), IIf(salesmanCd = "", DBNull.Value, salesmanCd), f(18), f(19)}
            ' Land area (32) and building area (34) are parsed as decimals. All other fields are
            ' stored as text, with empty strings kept as they are.
            Dim houseVals() As Object = {f(20), f(21), f(22), f(23), f(24), f(25), f(26), f(27), f(28), f(29), f(30), f(31), DecOrNull(f(32)), f(33), _
                                         DecOrNull(f(34)), f(35), f(36), f(37), f(38)}

            ' The lookup takes the phone (6) and the name (1); "0" means no customer was found.
            customerCd = GetCustomerCd(sqlCn, f(6), f(1))
            ' A new customer is inserted under the code from GetMaxCodeCustomer, and houseCd is
            ' set to "0" so a house is always inserted for it.
            If customerCd = "0" Then
                customerCd = GetMaxCodeCustomer(sqlCn)
                ExecInsertParam(sqlCn, "TBL_CUSTOMER", {"CUSTOMER_CD"}.Concat(mCustomerCols).ToArray, {CObj(CInt(customerCd))}.Concat(cusVals).ToArray)
                houseCd = "0"
            Else
                ' For an existing customer, the house is looked up by house phone (24) or house
                ' name (20), both escaped.
                houseCd = ExistTblHouse(sqlCn, customerCd, util.CheckTextEscape(f(24)), util.CheckTextEscape(f(20)))
                ' Outside overwrite mode, an existing house skips the row. A customer without a
                ' matching house keeps its current data and only gets the new house.
                If import_proc_type <> "2" And houseCd <> "0" Then
                    log.writeLog(dirpath, "●顧客物件情報：顧客物件情報が既に登録されています。登録をスキップしました。[" & (rec + 1).ToString() & "](" & TimeString() & ")")
                    Continue For
                End If
                If import_proc_type = "2" Then
                    ExecUpdateParam(sqlCn, "TBL_CUSTOMER", mCustomerCols, cusVals, {"CUSTOMER_CD"}, {CInt(customerCd)})
                End If
            End If

            ' A house code of "0" inserts under GetMaxCodeHouse for this customer; otherwise the
            ' house is updated by both keys.
            If houseCd = "0" Then
                houseCd = GetMaxCodeHouse(sqlCn, customerCd)
                ExecInsertParam(sqlCn, "TBL_HOUSE", {"CUSTOMER_CD", "HOUSE_CD"}.Concat(mHouseCols).ToArray, _
                                {CObj(CInt(customerCd)), CObj(CInt(houseCd))}.Concat(houseVals).ToArray)
            Else
                ExecUpdateParam(sqlCn, "TBL_HOUSE", mHouseCols, houseVals, {"CUSTOMER_CD", "HOUSE_CD"}, {CInt(customerCd), CInt(houseCd)})
            End If
            procCount = procCount + 1
        Next
    End Sub
#End Region

#Region "顧客勤務先情報登録"
    ''' <summary>
    ''' The 12 TBL_JOB columns, paired by position with vals, which is built from fields 2–13.
    ''' </summary>
    Private ReadOnly mJobCols() As String = {"OCCUPATION", "COMPANY_NAME", "SECTION", "POST", "ZIP_CODE", "ADDRESS1", "ADDRESS2", "PHONE", "DIRECT_TEL", "FAX", "MAIL", "MEMO"}

    ''' <summary>
    ''' 顧客勤務先情報登録（TBL_JOB、家族コード0）
    ''' </summary>
    Public Sub CustomerJobInsert(ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)
        Dim util As New Util
        Dim errcheck As New ErrCheck
        Dim log As New Log
        Dim dirpath As String = System.IO.Path.GetDirectoryName(filePath)
        Dim remv_dic As New Hashtable
        Dim err_line As New ArrayList

        sqlCn.ExecSql("SET ANSI_DEFAULTS OFF")

        For reckey As Integer = 0 To csvRecords.Count - 1
            Dim r() As String = csvRecords(reckey)
            If r.Length <> DefForImportCsv.eColumns.TBL_JOB Then
                err_line.Add((reckey + 1).ToString())
                log.writeLog(dirpath, "●顧客勤務先情報：CSVファイルは正しくありません。登録をスキップしました。[" & reckey + 1 & "](" & TimeString() & ")")
                Continue For
            End If
            Dim checkflag As Boolean = True
            errcheck.CheckFormatCustomerJob(r, log, dirpath, reckey, checkflag)
            If checkflag = False Then
                err_line.Add((reckey + 1).ToString())
                Continue For
            End If
            If import_proc_type = "2" Then
                ' The key is customer phone (1) and name (0). Since a customer has one workplace,
                ' two rows for the same customer in the file are both skipped.
                AddCheckKey(remv_dic, "CSV|" & r(1).Trim(""""c) & "|" & r(0).Trim(""""c), reckey)
                AddCustomerDupKey(sqlCn, remv_dic, r(1).Trim(""""c), r(0).Trim(""""c), reckey)
            End If
        Next
        If import_proc_type = "2" Then
            SkipDuplicateRows(remv_dic, "顧客勤務先情報", log, dirpath, err_line)
        End If

        For rec As Integer = 0 To csvRecords.Count - 1
            If err_line.Contains((rec + 1).ToString()) Then
                Continue For
            End If
            Dim r() As String = csvRecords(rec)
            ' Every value stays a trimmed string, so an empty field is stored as "" rather than
            ' NULL.
            Dim vals(11) As Object
            For k As Integer = 0 To 11
                vals(k) = r(k + 2).Trim(""""c)
            Next
            ' The customer must already exist; rows for unknown customers are logged and skipped.
            Dim cd As String = GetCustomerCd(sqlCn, r(1).Trim(""""c), r(0).Trim(""""c))
            If cd = "0" Then
                log.writeLog(dirpath, "●顧客勤務先情報：顧客情報が登録されていません。勤務先情報は、顧客情報を登録した後に登録してください。登録をスキップしました。[" & (rec + 1).ToString() & "](" & TimeString() & ")")
                Continue For
            End If

            ' Family code 0 marks the customer's own workplace, and "0" from ExistTblJob means
            ' none exists yet. The occupation (vals(0)) goes to the 職種 master before the row is
            ' written.
            If ExistTblJob(sqlCn, cd, "0") = "0" Then
                checkNameMasterExists(sqlCn, "SKG", "職種", CStr(vals(0)))
                ExecInsertParam(sqlCn, "TBL_JOB", {"CUSTOMER_CD", "FAMILY_CD"}.Concat(mJobCols).ToArray, {CObj(CInt(cd)), CObj(0)}.Concat(vals).ToArray)
            ElseIf import_proc_type = "2" Then
                checkNameMasterExists(sqlCn, "SKG", "職種", CStr(vals(0)))
                ExecUpdateParam(sqlCn, "TBL_JOB", mJobCols, vals, {"CUSTOMER_CD", "FAMILY_CD"}, {CInt(cd), 0})
            Else
                '勤務先は顧客に1件のため登録済みはスキップ（同じ勤務先ならOverlapTblJobがログ出力）
                If OverlapTblJob(sqlCn, cd, "0", util.CheckTextEscape(CStr(vals(7))), util.CheckTextEscape(CStr(vals(1))), log, dirpath, rec) Then
                    log.writeLog(dirpath, "●顧客勤務先情報：勤務先情報が既に登録されています。登録をスキップしました。[" & (rec + 1).ToString() & "](" & TimeString & ")")
                End If
                ' Rows skipped here are not counted in procCount.
                Continue For
            End If
            procCount = procCount + 1
        Next
    End Sub
#End Region

#Region "紹介者情報登録"
    ''' <summary>
    ''' The 22 TBL_INTRODUCER columns, paired by position with vals from fields 2–23. vals(0) holds
    ''' the introducing customer code, vals(1) the name, vals(6) the phone and vals(10) the
    ''' occupation.
    ''' </summary>
    Private ReadOnly mIntroducerCols() As String = {"INTRODUCER_CUSTOMER_CD", "NAME", "NAME_KANA", "ZIP_CODE", "ADDRESS1", "ADDRESS2", "PHONE", "MOBILE", "FAX", "MEMO", _
                                                    "JOB_OCCUPATION", "JOB_COMPANY_NAME", "JOB_SECTION", "JOB_POST", "JOB_ZIP_CODE", "JOB_ADDRESS1", _
                                                    "JOB_ADDRESS2", "JOB_PHONE", "JOB_DIRECT_TEL", "JOB_FAX", "JOB_MAIL", "JOB_MEMO"}

    ''' <summary>
    ''' 紹介者情報登録（紹介者は電話番号＋氏名で特定、紹介元顧客コード0以外は紹介者自身が顧客）
    ''' </summary>
    Public Sub IntroducerInsert(ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)
        Dim util As New Util
        Dim errcheck As New ErrCheck
        Dim log As New Log
        Dim dirpath As String = System.IO.Path.GetDirectoryName(filePath)
        Dim remv_dic As New Hashtable
        Dim err_line As New ArrayList

        sqlCn.ExecSql("SET ANSI_DEFAULTS OFF")

        For reckey As Integer = 0 To csvRecords.Count - 1
            Dim r() As String = csvRecords(reckey)
            If r.Length <> DefForImportCsv.eColumns.TBL_INTRODUCER Then
                err_line.Add((reckey + 1).ToString())
                log.writeLog(dirpath, "●紹介者情報：CSVファイルは正しくありません。登録をスキップしました。[" & reckey + 1 & "](" & TimeString() & ")")
                Continue For
            End If
            Dim checkflag As Boolean = True
            errcheck.CheckFormatIntroducer(r, log, dirpath, reckey, checkflag)
            If checkflag = False Then
                err_line.Add((reckey + 1).ToString())
                Continue For
            End If
            If import_proc_type = "2" Then
                ' The key is customer phone (1), name (0), introducer phone (8) and introducer
                ' name (3), so each customer–introducer pair may appear only once in the file.
                AddCheckKey(remv_dic, "CSV|" & r(1).Trim(""""c) & "|" & r(0).Trim(""""c) & "|" & r(8).Trim(""""c) & "|" & r(3).Trim(""""c), reckey)
                AddCustomerDupKey(sqlCn, remv_dic, r(1).Trim(""""c), r(0).Trim(""""c), reckey)
            End If
        Next
        If import_proc_type = "2" Then
            SkipDuplicateRows(remv_dic, "紹介者情報", log, dirpath, err_line)
        End If

        For rec As Integer = 0 To csvRecords.Count - 1
            If err_line.Contains((rec + 1).ToString()) Then
                Continue For
            End If
            Dim r() As String = csvRecords(rec)
            Dim vals(21) As Object
            For k As Integer = 0 To 21
                vals(k) = r(k + 2).Trim(""""c)
            Next
            ' This is the introduced customer, found by phone (1) and name (0).
            Dim cd As String = GetCustomerCd(sqlCn, r(1).Trim(""""c), r(0).Trim(""""c))
            If cd = "0" Then
                log.writeLog(dirpath, "●紹介者情報：顧客情報が登録されていません。紹介者情報は、顧客情報を登録した後に登録してください。登録をスキップしました。[" & (rec + 1).ToString() & "](" & TimeString() & ")")
                Continue For
            End If
            '紹介元が顧客の場合、顧客コードはこのDBの顧客（電話番号＋氏名）から取り直す
            If CStr(vals(0)) <> "" And CStr(vals(0)) <> "0" Then
                ' The lookup uses the introducer's own phone (vals(6)) and name (vals(1)),
                ' replacing whatever code the CSV carried.
                vals(0) = GetCustomerCd(sqlCn, CStr(vals(6)), CStr(vals(1)))
                If CStr(vals(0)) = "0" Then
                    log.writeLog(dirpath, "●紹介者情報：紹介元の顧客情報が登録されていません。登録をスキップしました。[" & (rec + 1).ToString() & "](" & TimeString() & ")")
                    Continue For
                End If
            End If
            ' Val turns an empty value into 0, so INTRODUCER_CUSTOMER_CD is always stored as an
            ' integer. Example: "" becomes 0, while "123" was first replaced by the looked-up
            ' code.
            vals(0) = CInt(Val(vals(0)))

            Dim introducerCd As String = GetIntroducerCd(sqlCn, util.CheckTextEscape(CStr(vals(6))), util.CheckTextEscape(CStr(vals(1))))
            ' AndAlso skips the link lookup when the introducer is new, so relExists is False in
            ' that case.
            Dim relExists As Boolean = introducerCd <> "0" AndAlso ExistTblRelIntroducer(sqlCn, cd, introducerCd)
            ' Only an existing link skips the row outside overwrite mode. An existing introducer
            ' without a link gets a new link but no update.
            If relExists And import_proc_type <> "2" Then
                log.writeLog(dirpath, "●紹介者情報：紹介者情報が既に登録されています。登録をスキップしました。[" & (rec + 1).ToString() & "](" & TimeString() & ")")
                Continue For
            End If

            checkNameMasterExists(sqlCn, "SKG", "職種", CStr(vals(10)))
            ' A new introducer is inserted under the code from GetMaxCodeIntroducer. In overwrite
            ' mode an existing introducer is updated instead.
            If introducerCd = "0" Then
                introducerCd = GetMaxCodeIntroducer(sqlCn)
                ExecInsertParam(sqlCn, "TBL_INTRODUCER", {"INTRODUCER_CD"}.Concat(mIntroducerCols).ToArray, {CObj(CInt(introducerCd))}.Concat(vals).ToArray)
            ElseIf import_proc_type = "2" Then
                ExecUpdateParam(sqlCn, "TBL_INTRODUCER", mIntroducerCols, vals, {"INTRODUCER_CD"}, {CInt(introducerCd)})
            End If
            ' The link is inserted only when missing, so overwriting never adds a second
            ' TBL_REL_INTRODUCER row for the same pair.
            If Not relExists Then
                ExecInsertParam(sqlCn, "TBL_REL_INTRODUCER", {"CUSTOMER_CD", "INTRODUCER_CD"}, {CInt(cd), CInt(introducerCd)})
            End If
            procCount = procCount + 1
        Next
    End Sub
#End Region

End Class
