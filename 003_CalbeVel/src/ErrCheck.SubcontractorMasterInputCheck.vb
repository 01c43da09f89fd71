Option Strict Off
Option Explicit On
Partial Public Class ErrCheck

    '--------------------------------------------------------------------------------
    '   機能:   入力チェック(協力会社マスタ)
    '   引数:   sqlCn - BaseQuery
    '           csvRecord() As String - 一行
    '           myLog - Log
    '           logDir As String - ログ出力ディレクトリ
    '           rowNumber As Integer - 行数
    '           import_proc_type As String - 処理区分(1：新規以外、2:新規時にデータが重複した場合に更新)
    '           IsCheck As Boolean 　チェックのみか、登録するかのフラグ
    '   戻値:   ArrayList
    '--------------------------------------------------------------------------------
    Function InputCheckForMstSubcontractor(ByRef sqlCn As BaseQuery, ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByVal import_proc_type As String, ByVal IsCheck As Boolean) As ArrayList
        Dim flg As Boolean
        Dim name As String
        Dim nameKana As String
        Dim zipcode As String
        Dim address1 As String
        Dim address2 As String
        Dim phone As String
        Dim fax As String
        Dim mobile As String
        Dim mail As String
        Dim sql As String
        Dim dt As DataSet
        Dim updstr As System.Text.StringBuilder
        Dim dr As DataRow
        Dim errStr As String
        Dim cnt As Integer
        Dim insstr As System.Text.StringBuilder
        Dim subcontractor_cd_val As String

        Dim objUtil1 As New Util()

        ' flg starts True and is only ever set to False by a failed check. No check stops the ones
        ' after it, so one bad row can write several log lines before the combined verdict is used
        ' below.
        flg = True

        ' The caller gets this list back. In check-only mode it holds a single "1" (errors found)
        ' or "0" (no errors). In import mode it holds the SQL statements to run, and is empty when
        ' the row is skipped.
        Dim result As New ArrayList

        '項目数チェック
        If csvRecord.Length <> 9 Then
            ' The logged row is rowNumber + 1. For example, rowNumber 0 appears as [1], followed
            ' by the current time from TimeString.
            errStr = "●" & "協力業者マスタ情報：" & "CSVファイルは正しくありません。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ' This guard returns before any field is read, so the fixed indexes 0 to 8 used below
            ' can rely on exactly nine columns. In check mode the wrong column count reports "1".
            ' In import mode the list holds "0" instead of SQL.
            If IsCheck = True Then
                result.Add("1")
            Else
                result.Add("0")
            End If
            Return result
        End If

        '必須チェック
        '協力業者名
        name = objUtil1.CheckTextEscape(csvRecord(0)).Trim(""""c)
        ' Each field goes through CheckTextEscape and then has its surrounding double quotes
        ' removed. A field that held only quotes, such as "", trims to an empty name and fails
        ' this required check.
        If name = "" Then
            errStr = "協力業者マスタ情報：" & "協力業者名が入力されてません。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            flg = False
        End If

        '協力業者名(カナ)
        '協力業者名(カナ)は必須ではないので、文字数のみ確認

        '文字数チェック
        '協力業者名
        If objUtil1.CheckLength(name, 25) = False Then
            ' Each length limit is passed to CheckLength per column: 25 for the two names, 8 for
            ' the postcode, 300 and 150 for the two address lines, 15 for each phone number and
            ' 101 for the mail address.
            errStr = "協力業者マスタ情報：" & "協力業者名の文字数が制限(25)を超えています。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            flg = False
        End If

        '協力業者名(カナ)
        nameKana = objUtil1.CheckTextEscape(csvRecord(1)).Trim(""""c)
        ' The kana name is optional, so an empty value passes. Only its length is limited.
        If objUtil1.CheckLength(nameKana, 25) = False Then
            errStr = "協力業者マスタ情報：" & "協力業者名(カナ)の文字数が制限(25)を超えています。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            flg = False
        End If

        '郵便番号
        zipcode = objUtil1.CheckTextEscape(csvRecord(2)).Trim(""""c)
        If objUtil1.CheckLength(zipcode, 8) = False Then
            errStr = "協力業者マスタ情報：" & "郵便番号の文字数が制限(8)を超えています。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            flg = False
        End If

        '住所１
        address1 = objUtil1.CheckTextEscape(csvRecord(3)).Trim(""""c)
        If objUtil1.CheckLength(address1, 300) = False Then
            errStr = "協力業者マスタ情報：" & "住所の文字数が制限(300)を超えています。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            flg = False
        End If

        '住所２
        address2 = objUtil1.CheckTextEscape(csvRecord(4)).Trim(""""c)
        If objUtil1.CheckLength(address2, 150) = False Then
            errStr = "協力業者マスタ情報：" & "ビル名などの文字数が制限(150)を超えています。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            flg = False
        End If

        '電話番号
        phone = objUtil1.CheckTextEscape(csvRecord(5)).Trim(""""c)
        If objUtil1.CheckLength(phone, 15) = False Then
            errStr = "協力業者マスタ情報：" & "電話番号の文字数が制限(15)を超えています。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            flg = False
        End If

        'ＦＡＸ
        fax = objUtil1.CheckTextEscape(csvRecord(6)).Trim(""""c)
        If objUtil1.CheckLength(fax, 15) = False Then
            errStr = "協力業者マスタ情報：" & "ＦＡＸの文字数が制限(15)を超えています。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            flg = False
        End If

        '携帯電話番号
        mobile = objUtil1.CheckTextEscape(csvRecord(7)).Trim(""""c)
        If objUtil1.CheckLength(mobile, 15) = False Then
            errStr = "協力業者マスタ情報：" & "携帯電話番号の文字数が制限(15)を超えています。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            flg = False
        End If

        'メールアドレス
        mail = objUtil1.CheckTextEscape(csvRecord(8)).Trim(""""c)
        If objUtil1.CheckLength(mail, 101) = False Then
            errStr = "協力業者マスタ情報：" & "メールアドレスの文字数が制限(101)を超えています。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            flg = False
        End If

        'フォーマットチェック
        '電話番号
        If objUtil1.CheckSubPhoneFormat(phone) = False Then
            ' Format checks run on the same escaped and trimmed values even when the length check
            ' already failed. A single field can therefore log two messages.
            errStr = "協力業者マスタ情報：" & "電話番号のフォーマットに不備があります。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            flg = False
        End If

        'ＦＡＸ
        If objUtil1.CheckSubPhoneFormat(fax) = False Then
            errStr = "協力業者マスタ情報：" & "ＦＡＸのフォーマットに不備があります。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            flg = False
        End If

        '携帯電話番号
        If objUtil1.CheckSubPhoneFormat(mobile) = False Then
            errStr = "協力業者マスタ情報：" & "携帯電話番号のフォーマットに不備があります。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            flg = False
        End If

        'メールアドレス
        If objUtil1.CheckSubMailFormat(mail) = False Then
            ' The mail address only gets this format check and the length check above; nothing
            ' here checks it against other rows.
            errStr = "協力業者マスタ情報：" & "メールアドレスのフォーマットに不備があります。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            flg = False
        End If

        'チェックのみの場合の処理
        If IsCheck = True Then
            ' Check-only mode returns here before any database access. A name that already exists
            ' in the table is therefore not reported as a problem during a check.
            If flg = False Then
                result.Add("1")
            Else
                result.Add("0")
            End If
            Return result
        End If

        ' In import mode, a row with any failed check goes to the final Else. That path returns an
        ' empty list, so nothing is written and the row counts as skipped; its messages have
        ' already been logged.
        If flg = True Then
            'あった場合のみUpdate
            dt = New DataSet
            ' The exact NAME value is the duplicate key. If no row matches, a new record is
            ' inserted. If one or more rows match, the action depends on import_proc_type.
            sql = " SELECT SUBCONTRACTOR_CD FROM TBL_MST_SUBCONTRACTOR WHERE NAME = '" + objUtil1.CheckTextEscape(name).ToString().Trim(""""c) + "'"
            sqlCn.SelectSql(sql, dt)
            If dt.Tables(0).Rows.Count > 0 Then
                '処理区分による設定
                If import_proc_type = "2" Then
                    ' When import_proc_type is "2", one UPDATE is built for every row whose NAME
                    ' matched. So if two stored rows share the name, both are overwritten with
                    ' this CSV row.
                    For Each dr In dt.Tables(0).Rows
                        'SQL文生成
                        updstr = New System.Text.StringBuilder("")
                        updstr.Append("  UPDATE TBL_MST_SUBCONTRACTOR ")
                        updstr.Append(" SET ")
                        updstr.Append(" NAME = '" + objUtil1.CheckTextEscape(name).ToString().Trim(""""c) + "'")
                        updstr.Append(" ,NAME_KANA = '" + objUtil1.CheckTextEscape(nameKana).ToString().Trim(""""c) + "'")
                        updstr.Append(" ,ZIP_CODE = '" + objUtil1.CheckTextEscape(zipcode).ToString().Trim(""""c) + "'")
                        updstr.Append(" ,ADDRESS1 = '" + objUtil1.CheckTextEscape(address1).ToString().Trim(""""c) + "'")
                        updstr.Append(" ,ADDRESS2 = '" + objUtil1.CheckTextEscape(address2).ToString().Trim(""""c) + "'")
                        updstr.Append(" ,PHONE = '" + objUtil1.CheckTextEscape(phone).ToString().Trim(""""c) + "'")
                        updstr.Append(" ,FAX = '" + objUtil1.CheckTextEscape(fax).ToString().Trim(""""c) + "'")
                        updstr.Append(" ,MOBILE = '" + objUtil1.CheckTextEscape(mobile).ToString().Trim(""""c) + "'")
                        updstr.Append(" ,MAIL = '" + objUtil1.CheckTextEscape(mail).ToString().Trim(""""c) + "'")
                        updstr.Append(" WHERE ")
                        ' The WHERE clause uses the code read by the lookup above, so each
                        ' statement touches only that one record. NAME is set to the value it was
                        ' matched on.
                        updstr.Append(" SUBCONTRACTOR_CD = '" & dr("SUBCONTRACTOR_CD") & "'")
                        'UpdateSqlを配列に追加
                        result.Add(updstr.ToString())
                    Next dr
                Else
                    ' For any import_proc_type other than "2", a duplicate is logged and no
                    ' statement is added. The list comes back empty.
                    errStr = "協力業者マスタ情報：" & "協力業者情報が既に登録されています。" & "登録をスキップしました。" & "[" & CType(rowNumber + 1, String) & "](" & TimeString & ")"
                    myLog.writeLog(logDir, errStr)
                End If

                ' The statements are only returned, not run, here. The caller decides whether to
                ' execute them.
                Return result

            Else
                'MAXコードを取得
                sql = " SELECT MAX(SUBCONTRACTOR_CD) AS MAX FROM TBL_MST_SUBCONTRACTOR "
                ' A new code is derived from the current maximum SUBCONTRACTOR_CD plus one. For
                ' example, a stored maximum of 57 gives 58.
                dt = New DataSet
                sqlCn.SelectSql(sql, dt)
                ' MAX returns NULL when the table has no rows, so the first record in an empty
                ' table gets code 1.
                If IsDBNull(dt.Tables(0).Rows(0).Item("MAX")) = False Then
                    '最後の番号から1をプラスして新しいコードを作る
                    cnt = CType(dt.Tables(0).Rows(0).Item("MAX"), Integer) + 1
                Else
                    cnt = 1
                End If
                'SQL文生成
                insstr = New System.Text.StringBuilder(" INSERT INTO TBL_MST_SUBCONTRACTOR ")
                ' The column list and the VALUES list must stay in the same order, with
                ' SUBCONTRACTOR_CD first.
                insstr.Append(" (")
                insstr.Append(" SUBCONTRACTOR_CD,")
                insstr.Append(" NAME, ")
                insstr.Append(" NAME_KANA, ")
                insstr.Append(" ZIP_CODE, ")
                insstr.Append(" ADDRESS1, ")
                insstr.Append(" ADDRESS2, ")
                insstr.Append(" PHONE, ")
                insstr.Append(" FAX, ")
                insstr.Append(" MOBILE, ")
                insstr.Append(" MAIL ")
                insstr.Append(" )")

                insstr.Append(" VALUES ")

                insstr.Append(" (")

                ' The integer code goes through the same escape-and-trim step and is written as a
                ' quoted text literal, like every other value in this INSERT.
                insstr.Append(" '" + objUtil1.CheckTextEscape(cnt).ToString().Trim(""""c) + "',")
                insstr.Append(" '" + objUtil1.CheckTextEscape(name).ToString().Trim(""""c) + "',")
                insstr.Append(" '" + objUtil1.CheckTextEscape(nameKana).ToString().Trim(""""c) + "',")
                insstr.Append(" '" + objUtil1.CheckTextEscape(zipcode).ToString().Trim(""""c) + "',")
                insstr.Append(" '" + objUtil1.CheckTextEscape(address1).ToString().Trim(""""c) + "',")
                insstr.Append(" '" + objUtil1.CheckTextEscape(address2).ToString().Trim(""""c) + "',")
                insstr.Append(" '" + objUtil1.CheckTextEscape(phone).ToString().Trim(""""c) + "',")
                insstr.Append(" '" + objUtil1.CheckTextEscape(fax).ToString().Trim(""""c) + "',")
                insstr.Append(" '" + objUtil1.CheckTextEscape(mobile).ToString().Trim(""""c) + "',")
                insstr.Append(" '" + objUtil1.CheckTextEscape(mail).ToString().Trim(""""c) + "'")
                insstr.Append(" )")

                'InsertSqlを配列に追加
                result.Add(insstr.ToString())

                ' Only one INSERT is returned. The new code exists in the table only after the
                ' caller executes this statement.
                Return result
            End If
        Else
            ' Reached only in import mode after a failed check; the empty list tells the caller
            ' there is nothing to execute.
            Return result
        End If

    End Function
End Class
