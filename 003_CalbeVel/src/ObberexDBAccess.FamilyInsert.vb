Partial Public Class ObberexDBAccess

#Region "家族情報新規処理"
  ''' <summary>
  ''' Imports family rows in two passes. The first pass validates every CSV record and, when
  ''' import_proc_type is "2", tracks duplicate keys in the CSV and in the database. The second pass
  ''' skips each rejected line, then either updates the matching family and job rows or inserts new
  ''' ones under the customer found by phone and name. Rejected lines are held in err_line as
  ''' 1-based line numbers in string form, the same form the log messages use. procCount goes up
  ''' once for each accepted record that reaches a write path.
  ''' </summary>
  Public Sub FamilyInsert(ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)

    Dim recodeKey As String
    Dim recodeKey2 As String
    Dim recodeKey3 As String
    Dim sqlStr As String
    Dim ds As DataSet
    Dim cd As String
    Dim cus_cd As String
    Dim rec As Integer
    Dim reckey As Integer
    Dim dirpath As String
    Dim Newcd As String

    Dim util As New Util

    Dim errcheck As New ErrCheck
    Dim log As Log

    Dim remv_dic As Hashtable
    Dim err_line As ArrayList

    Dim telno As String
    Dim customer_name As String
    Dim company_name As String

    Dim akey As Integer

    'ログファイルのパスを取得
    dirpath = System.IO.Path.GetDirectoryName(filePath)

    'インスタンス生成
    log = New Log()

    'カンマ区切りテキストファイル変換処理
    'CSVファイルのデータをテーブル登録
    remv_dic = New Hashtable
    ' Collects 1-based line numbers as strings. The second pass looks them up with Contains, so a
    ' line added more than once is still skipped just once.
    err_line = New ArrayList
    Dim sql As New System.Text.StringBuilder
    ' Sent once before the record loop, so the setting is in effect for every later select and
    ' write on this connection.
    sql.Append("SET ANSI_DEFAULTS OFF")
    Call sqlCn.ExecSql(sql.ToString)

    'csvRecordsにCSVデータが格納されているので順次処理を行う
    For reckey = 0 To csvRecords.Count() - 1

      'データフォーマットのエラーがあった場合は、
      '登録処理を行わずに次のレコードを処理する

      'レコードの項目数が違う場合はエラー
      If csvRecords(reckey).Length() <> DefForImportCsv.eColumns.TBL_CUSTOMER_FAMILY Then
        ' A record whose field count differs from the expected column count is rejected before any
        ' field is indexed. This keeps the fixed indexes 0 to 22 used later within range.
        err_line.Add((reckey + 1).ToString())
        'ログ出力処理 START
        log.writeLog(dirpath, "●家族情報：CSVファイルは正しくありません。登録をスキップしました。[" & reckey + 1 & "](" & TimeString() & ")")
        'ログ出力処理 END

        Continue For
      End If

      'データの基本チェック(データベース型チェック、Null、桁数チェック)
      Dim checkflag As Boolean = True
      ' All three checks run on every record that reaches here, and checkflag is read only after
      ' the last one. A failure in the first check therefore does not stop the other two.
      errcheck.CheckMstFamily(csvRecords(reckey), log, dirpath, reckey, checkflag)
      errcheck.CheckLengthFamily(csvRecords(reckey), log, dirpath, reckey, checkflag)
      errcheck.CheckFormatFamily(csvRecords(reckey), log, dirpath, reckey, checkflag)

      If checkflag = False Then
        err_line.Add((reckey + 1).ToString())
        Continue For
      End If

      '電話、氏名、家族名の複数レコードを確認する処理
      If import_proc_type = "2" Then

        ' Column 1 holds the phone, column 0 the customer name and column 2 the family name.
        ' Surrounding double quotes are trimmed before escaping, and the keys below are built from
        ' these values in the same way.
        telno = util.CheckTextEscape(csvRecords(reckey)(1).ToString().Trim(""""))
        customer_name = util.CheckTextEscape(csvRecords(reckey)(0).ToString().Trim(""""))
        company_name = util.CheckTextEscape(csvRecords(reckey)(2).ToString().Trim(""""))

        'CSV内の重複キーを確認するためのキーを生成
        'Recode Check Key
        recodeKey = "CSV|" & telno & "|" & customer_name & "|" & company_name
        ' Three kinds of key share one table. The prefixes keep them apart and tell the reporting
        ' loop which message to log.
        recodeKey2 = "DB_CUS|" & telno & "|" & customer_name
        recodeKey3 = "DB_FAMILY|" & telno & "|" & customer_name & "|" & company_name

        'インポートデータ内で複数レコードが存在する場合は、
        'キーがDictionaryに存在するかチェックし、
        '存在しない場合は新規登録、重複レコードの場合はトレース用Dictionaryを更新する
        If remv_dic.ContainsKey(recodeKey) = False Then
          ' The first occurrence stores the line number alone and a later one appends to it. Only
          ' keys holding at least two line numbers count as CSV duplicates.
          remv_dic.Add(recodeKey, (reckey + 1).ToString())
        Else
          remv_dic.Item(recodeKey) = remv_dic(recodeKey) & "|" & (reckey + 1).ToString
        End If


        '------------------------------------------------------------------------------------------------
        '顧客内で家族の重複レコードとなっている場合は、顧客コード取得処理をスキップする
        '顧客コードが設定されていない場合はエラー
        '------------------------------------------------------------------------------------------------
        '2.顧客マスタ(TBL_CUSTOMER)の複数レコードが存在する場合
        '   この場合、電話番号、顧客名は同一のレコードが２件以上登録されている状態のためエラー
        'データの比較 ***** CODE CHECKED 2010/12/28 *****
        sqlStr = " SELECT CUSTOMER_CD FROM TBL_CUSTOMER WHERE PHONE='" & telno & "' AND NAME = '" & customer_name & "'"
        ds = New DataSet
        sqlCn.SelectSql(sqlStr, ds)

        ' More than one customer with this phone and name makes the target customer ambiguous, so
        ' the line is tracked under the DB_CUS key. With no match nothing is tracked here, and the
        ' second pass handles the missing customer.
        If ds.Tables(0).Rows.Count > 1 Then
          '登録データに同一のキーが複数存在する場合
          If remv_dic.ContainsKey(recodeKey2) = False Then
            remv_dic.Add(recodeKey2, (reckey + 1).ToString())
          Else
            remv_dic.Item(recodeKey2) = remv_dic(recodeKey2) & "|" & (reckey + 1).ToString
          End If
        ElseIf ds.Tables(0).Rows.Count = 1 Then
          '顧客コード取得
          '******* CODE CHECKED 2010/12/28 *****
          cus_cd = ds.Tables(0).Rows(0)("CUSTOMER_CD")

          '3.家族情報
          '   この場合は、顧客コード、家族名の重複があった場合エラー(○)
          '   データの比較
          sqlStr = " SELECT FAMILY_CD FROM TBL_CUSTOMER_FAMILY "
          ' Looks for existing family rows with the same family name under the single matched
          ' customer. Two or more such rows mark the line under the DB_FAMILY key.
          sqlStr = sqlStr & " WHERE CUSTOMER_CD = '" & cus_cd & "' "
          sqlStr = sqlStr & " AND NAME = '" & company_name & "' "
          ds = New DataSet
          sqlCn.SelectSql(sqlStr, ds)

          ' A single existing family row is not tracked here, so that record can still reach the
          ' update path in the second pass.
          If ds.Tables(0).Rows.Count > 1 Then
            '登録データに同一のキーが複数存在する場合
            If remv_dic.ContainsKey(recodeKey3) = False Then
              remv_dic.Add(recodeKey3, (reckey + 1).ToString())
            Else
              remv_dic.Item(recodeKey3) = remv_dic(recodeKey3) & "|" & (reckey + 1).ToString
            End If
          End If

        End If

      End If

    Next reckey

    'トレースされた重複レコードを処理から除外
    If import_proc_type = "2" Then
      ' Runs only after all records are scanned, so every line of a duplicated CSV key is
      ' rejected, not just the later ones.
      For Each item As DictionaryEntry In remv_dic
        Dim karray() As String
        Dim key As String
        Dim value As String

        key = item.Key
        value = item.Value

        If key.StartsWith("CSV|") Then
          karray = value.Split("|")
          ' A CSV key with one line number is unique and kept. DB_CUS and DB_FAMILY entries are
          ' reported without a count check because they are only added when the database already
          ' holds two or more rows.
          If karray.Length > 1 Then
            For Each kstr As String In karray
              err_line.Add(kstr)
              log.writeLog(dirpath, "●家族情報：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" & kstr & "](" & TimeString() & ")")
            Next
          End If
        ElseIf key.StartsWith("DB_CUS|") Then
          karray = value.Split("|")
          For Each kstr As String In karray
            err_line.Add(kstr)
            log.writeLog(dirpath, "●家族情報：顧客情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & kstr & "](" & TimeString() & ")")
          Next
        ElseIf key.StartsWith("DB_FAMILY|") Then
          karray = value.Split("|")
          For Each kstr As String In karray
            err_line.Add(kstr)
            log.writeLog(dirpath, "●家族情報：家族情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & kstr & "](" & TimeString() & ")")
          Next
        End If
      Next
    End If

    'CSVデータの行数分ループし、データ数分データ登録処理を行う
    For rec = 0 To csvRecords.Count() - 1

      'csvファイルのエラーとして検出された行は処理を行わない
      If err_line.Contains((rec + 1).ToString()) = True Then
        ' Lines rejected by the format checks or by duplicate tracking are neither written nor
        ' counted.
        Continue For
      End If

      '顧客コード取得(電話番号、顧客名を一意に指定)
      telno = util.CheckTextEscape(csvRecords(rec)(1).ToString().Trim(""""))
      customer_name = util.CheckTextEscape(csvRecords(rec)(0).ToString().Trim(""""))
      ' cd comes from GetCustomerCd on the same phone and name used in the first pass.
      ' OverlapFamily then picks the path. When it returns False, the family codes it placed in
      ' l_fam_cd_allow are overwritten. Otherwise a new family row is inserted, provided cd is not
      ' 0.
      cd = GetCustomerCd(sqlCn, telno, customer_name)

      '重複レコードのAllowList
      Dim l_fam_cd_allow As New System.Collections.ArrayList

      '重複チェック
      If OverlapFamily(sqlCn, cd, util.CheckTextEscape(csvRecords(rec)(2).ToString().Trim("""")), log, dirpath, rec, l_fam_cd_allow) = False Then

        'インポート画面から呼ばれた場合
        If import_proc_type = "2" Then
          '見つからない場合、マスタメンテナンスへ登録する
          'チェック処理の呼び出し
          checkNameMasterExists(sqlCn, "ZKG", "続柄", csvRecords(rec)(4).ToString().Trim(""""))

          '重複している家族コードごとに上書きする
          For akey = 0 To l_fam_cd_allow.Count() - 1
            'データ更新処理
            sql = New System.Text.StringBuilder
            ' One UPDATE runs per family code in l_fam_cd_allow. Each is limited by both customer
            ' code and family code, so only rows under this customer change. If the list is empty,
            ' no row is updated but procCount is still raised.
            Call sql.Append("UPDATE TBL_CUSTOMER_FAMILY")
            Call sql.Append(" SET")
            Call sql.Append(" NAME = '" & util.CheckTextEscape(csvRecords(rec)(2).ToString().Trim("""")) & "'")
            ' Unlike the insert path, the kana value is written as given, without wide-character
            ' conversion.
            Call sql.Append(",NAME_KANA = '" & util.CheckTextEscape(csvRecords(rec)(3).ToString().Trim("""")) & "'")
            Call sql.Append(",RELATION = '" & util.CheckTextEscape(csvRecords(rec)(4).ToString().Trim("""")) & "'")
            Dim wk_bday As String = util.CheckTextEscape(csvRecords(rec)(5).ToString().Trim(""""))
            Dim wk_generate As String = util.CheckTextEscape(csvRecords(rec)(6).ToString().Trim(""""))
            ' An empty birthday or input date becomes SQL NULL rather than an empty string.
            If wk_bday = "" Then
              Call sql.Append(",BIRTHDAY = NULL ")
            Else
              Call sql.Append(",BIRTHDAY = '" & wk_bday & "'")
            End If

            '生年月日と年代が指定されていない場合
            '生年月日があれば年代を設定し、年代が0に設定する
            If wk_generate = "" Then
              If wk_bday <> "" Then
                ' With a birthday but no generation, the text before the first "/" is stored, so
                ' "1980/05/01" gives GENERATION "1980". With neither value the generation is "0".
                wk_generate = wk_bday.Split("/")(0)
                Call sql.Append(",GENERATION = '" & wk_generate & "'")
              Else
                wk_generate = "0"
                Call sql.Append(",GENERATION = '" & wk_generate & "'")
              End If
            Else
              ' A supplied generation is passed through util.GetGeneration before being written.
              Call sql.Append(",GENERATION = '" & util.CheckTextEscape(util.GetGeneration(wk_generate)) & "'")
            End If

            If util.CheckTextEscape(csvRecords(rec)(7).ToString().Trim("""")) = "" Then
              Call sql.Append(",INPUT_DATE = NULL ")
            Else
              Call sql.Append(",INPUT_DATE = '" & util.CheckTextEscape(csvRecords(rec)(7).ToString().Trim("""")) & "'")
            End If
            Call sql.Append(",SEX = '" & util.CheckTextEscape(csvRecords(rec)(8).ToString().Trim("""")) & "'")
            Call sql.Append(",LIVING_DIV = '" & util.CheckTextEscape(csvRecords(rec)(9).ToString().Trim("""")) & "'")
            Call sql.Append(",MEMO = '" & util.CheckTextEscape(csvRecords(rec)(10).ToString().Trim("""")) & "'")
            Call sql.Append(" WHERE ")
            Call sql.Append(" CUSTOMER_CD = '" & cd & "'")
            Call sql.Append(" AND ")
            Call sql.Append(" FAMILY_CD = '" & CStr(l_fam_cd_allow(akey)) & "'")
            ' The job row for the same customer and family code is updated next, inside the same
            ' loop, so family and job data change together per family code.
            Call sqlCn.ExecSql(sql.ToString)

            'チェック処理の呼び出し
            checkNameMasterExists(sqlCn, "SKG", "職種", csvRecords(rec)(11).ToString().Trim(""""))

            '職種テーブルの更新は同じ顧客の職種は更新する
            sql = New System.Text.StringBuilder
            ' The SKG check runs once per family code, before each job update.
            Call sql.Append("UPDATE TBL_JOB ")
            Call sql.Append(" SET ")
            Call sql.Append(" OCCUPATION = '" & util.CheckTextEscape(csvRecords(rec)(11).ToString().Trim("""")) & "'")
            Call sql.Append(",COMPANY_NAME = '" & util.CheckTextEscape(csvRecords(rec)(12).ToString().Trim("""")) & "'")
            Call sql.Append(",SECTION = '" & util.CheckTextEscape(csvRecords(rec)(13).ToString().Trim("""")) & "'")
            Call sql.Append(",POST = '" & util.CheckTextEscape(csvRecords(rec)(14).ToString().Trim("""")) & "'")
            Call sql.Append(",ZIP_CODE = '" & util.CheckTextEscape(csvRecords(rec)(15).ToString().Trim("""")) & "'")
            Call sql.Append(",ADDRESS1 = '" & util.CheckTextEscape(csvRecords(rec)(16).ToString().Trim("""")) & "'")
            Call sql.Append(",ADDRESS2 = '" & util.CheckTextEscape(csvRecords(rec)(17).ToString().Trim("""")) & "'")
            Call sql.Append(",PHONE = '" & util.CheckTextEscape(csvRecords(rec)(18).ToString().Trim("""")) & "'")
            Call sql.Append(",DIRECT_TEL = '" & util.CheckTextEscape(csvRecords(rec)(19).ToString().Trim("""")) & "'")
            Call sql.Append(",FAX = '" & util.CheckTextEscape(csvRecords(rec)(20).ToString().Trim("""")) & "'")
            Call sql.Append(",MAIL = '" & util.CheckTextEscape(csvRecords(rec)(21).ToString().Trim("""")) & "'")
            Call sql.Append(",MEMO = '" & util.CheckTextEscape(csvRecords(rec)(22).ToString().Trim("""")) & "'")
            Call sql.Append(" WHERE ")
            Call sql.Append(" CUSTOMER_CD = '" & cd & "'")
            Call sql.Append(" AND ")
            Call sql.Append(" FAMILY_CD = '" & CStr(l_fam_cd_allow(akey)) & "'")
            Call sqlCn.ExecSql(sql.ToString)

          Next

          '登録処理カウンタのインクリメント
          procCount = procCount + 1
        End If
      Else
        ' A customer code of 0 means no customer was found for the phone and name. The record is
        ' logged and skipped instead of inserted.
        If cd <> 0 Then
          'チェック処理の呼び出し
          checkNameMasterExists(sqlCn, "ZKG", "続柄", csvRecords(rec)(4).ToString().Trim(""""))

          '家族コードの取得
          Newcd = GetMaxCodeFamily(sqlCn, cd)

          '新規発行

          sql = New System.Text.StringBuilder
          'データの挿入処理

          Call sql.Append("INSERT INTO TBL_CUSTOMER_FAMILY ")
          Call sql.Append("(")
          Call sql.Append(" CUSTOMER_CD")
          Call sql.Append(",FAMILY_CD")
          Call sql.Append(",NAME")
          Call sql.Append(",NAME_KANA")
          Call sql.Append(",RELATION")
          Call sql.Append(",BIRTHDAY")
          Call sql.Append(",GENERATION")
          Call sql.Append(",INPUT_DATE")
          Call sql.Append(",SEX")
          Call sql.Append(",LIVING_DIV")
          Call sql.Append(",MEMO")
          Call sql.Append(") values (")
          Call sql.Append(" '" & cd & "'")
          Call sql.Append(",'" & Newcd & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(2).ToString().Trim("""")) & "'")
          ' On insert, the kana column is converted to wide characters with StrConv before
          ' escaping.
          Call sql.Append(",'" & util.CheckTextEscape(StrConv(csvRecords(rec)(3).ToString().Trim(""""), VbStrConv.Wide)) & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(4).ToString().Trim("""")) & "'")
          Dim wk_bday As String
          Dim wk_generate As String
          wk_bday = util.CheckTextEscape(csvRecords(rec)(5).ToString().Trim(""""))
          wk_generate = util.CheckTextEscape(csvRecords(rec)(6).ToString().Trim(""""))

          If wk_bday = "" Then
            ' The NULL literal keeps the value list aligned with the eleven listed columns when
            ' the birthday is empty.
            Call sql.Append(" ,NULL ")
          Else
            Call sql.Append(",'" & wk_bday & "'")
          End If

          '生年月日と年代が指定されていない場合
          '生年月日があれば年代を設定し、年代が0に設定する
          If wk_generate = "" Then
            If wk_bday <> "" Then
              wk_generate = wk_bday.Split("/")(0)
              Call sql.Append(",'" & wk_generate & "'")
            Else
              wk_generate = "0"
              Call sql.Append(",'" & wk_generate & "'")
            End If
          Else
            Call sql.Append(",'" & util.CheckTextEscape(util.GetGeneration(wk_generate)) & "'")
          End If


          '入力日
          If util.CheckTextEscape(csvRecords(rec)(7).ToString().Trim("""")) = "" Then
            Call sql.Append(" ,NULL ")
          Else
            Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(7).ToString().Trim("""")) & "'")
          End If

          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(8).ToString().Trim("""")) & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(9).ToString().Trim("""")) & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(10).ToString().Trim("""")) & "'")
          Call sql.Append(")")

          '生成したＳＱＬを実行する
          Call sqlCn.ExecSql(sql.ToString)

          'チェック処理の呼び出し
          checkNameMasterExists(sqlCn, "SKG", "職種", csvRecords(rec)(11).ToString().Trim(""""))

          ' The job row is inserted with the same customer code and newly issued family code as
          ' the family row. Columns 11 to 22 map in order to OCCUPATION through MEMO.
          sql = New System.Text.StringBuilder
          '職種データの挿入処理
          Call sql.Append("INSERT INTO TBL_JOB ")
          Call sql.Append("(")
          Call sql.Append(" CUSTOMER_CD")
          Call sql.Append(",FAMILY_CD")
          Call sql.Append(",OCCUPATION")
          Call sql.Append(",COMPANY_NAME")
          Call sql.Append(",SECTION")
          Call sql.Append(",POST")
          Call sql.Append(",ZIP_CODE")
          Call sql.Append(",ADDRESS1")
          Call sql.Append(",ADDRESS2")
          Call sql.Append(",PHONE")
          Call sql.Append(",DIRECT_TEL")
          Call sql.Append(",FAX")
          Call sql.Append(",MAIL")
          Call sql.Append(",MEMO")
          Call sql.Append(") values (")
          Call sql.Append(" '" & cd & "'")
          Call sql.Append(",'" & Newcd & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(11).ToString().Trim("""")) & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(12).ToString().Trim("""")) & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(13).ToString().Trim("""")) & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(14).ToString().Trim("""")) & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(15).ToString().Trim("""")) & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(16).ToString().Trim("""")) & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(17).ToString().Trim("""")) & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(18).ToString().Trim("""")) & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(19).ToString().Trim("""")) & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(20).ToString().Trim("""")) & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(21).ToString().Trim("""")) & "'")
          Call sql.Append(",'" & util.CheckTextEscape(csvRecords(rec)(22).ToString().Trim("""")) & "'")
          Call sql.Append(")")

          ' procCount is raised only after both inserts have run.
          Call sqlCn.ExecSql(sql.ToString)

          '登録処理カウンタのインクリメント
          procCount = procCount + 1
        Else
          ' In the second pass this is the only log line written here. Records that take the
          ' update path while import_proc_type is not "2" get no log line here and are not
          ' counted.
          log.writeLog(dirpath, "●家族情報：顧客情報が登録されていません。家族情報は、顧客情報を登録した後に登録してください。登録をスキップしました。[" & (rec + 1).ToString() & "](" & TimeString() & ")")
        End If

      End If

    Next rec

  End Sub
#End Region


End Class
