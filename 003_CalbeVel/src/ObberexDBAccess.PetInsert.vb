Imports System.Data.SqlClient
Imports System.Text

Partial Public Class ObberexDBAccess

    ''' <summary>
    ''' ペット情報を登録
    ''' </summary>
    ''' <param name="sqlCn"></param>
    ''' <param name="csvRecords"></param>
    ''' <param name="filePath"></param>
    ''' <param name="procCount"></param>
    ''' <remarks></remarks>
    Public Sub PetInsert(ByRef sqlCn As BaseQuery, _
                         ByRef csvRecords As ArrayList, _
                         ByRef filePath As String, _
                         ByRef procCount As Integer)
        Dim util As New Util
        Dim c As New ErrCheck
        Dim ds As DataSet
        Dim sqlText As String
        Dim sb As StringBuilder
        Dim customer_cd As String
        Dim idx As Integer
        Dim rowIdx As Integer
        Dim rowCnt As Integer

        Dim pet_cd As String

        ' Log lines go to the folder of the CSV file.
        Dim dirPath As String = System.IO.Path.GetDirectoryName(filePath)

        Dim log As New Log
        Dim csvKey As String
        Dim dbCusKey As String
        Dim dbPetKey As String
        Dim tel As String
        Dim nm As String
        Dim pet_knd As String
        Dim pet_mem As String
        Dim keyMap As New Hashtable
        Dim errCsvList As New ArrayList

        Dim msg As New StringBuilder
        ' This is sent once before any lookup or write, so all later statements on this connection
        ' share these session settings.
        msg.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(msg.ToString)

        ' The first pass validates each row and, in mode "2", collects duplicate keys. Rejected
        ' rows go into errCsvList as 1-based row-number strings, the form the second pass looks
        ' up.
        For idx = 0 To csvRecords.Count - 1
            '項目数チェック（項目数：４）
            If csvRecords(idx).Length <> DefForImportCsv.eColumns.TBL_CUSTOMER_PET Then
                errCsvList.Add(CStr(idx + 1))
                Dim errRecLentMsg() As String = _
                        { "●紹介者情報：CSVファイルは正しくありません。登録をスキップしました。[" _
                        , (idx + 1).ToString _
                        , "](" _
                        , TimeString _
                        , ")" _
                        }
                log.writeLog(dirPath, String.Concat(errRecLentMsg))
            Else
                ' NeedCheck starts True and is read back after all three checks have run on the
                ' row. If it is False, the row is rejected.
                Dim NeedCheck As Boolean = True
                c.CheckMstPet(csvRecords(idx), log, dirPath, idx, NeedCheck)
                c.CheckLengthPet(csvRecords(idx), log, dirPath, idx, NeedCheck)
                c.CheckFormatPet(csvRecords(idx), log, dirPath, idx, NeedCheck)
                If NeedCheck = False Then
                    errCsvList.Add(CStr(idx + 1))
                Else
                    If import_proc_type = "2" Then
                        '重複チェック
                        tel = csvRecords(idx)(1).ToString.Trim(""""c)
                        nm = csvRecords(idx)(0).ToString.Trim(""""c)
                        ' Kind and memo are escaped before going into the keys, because the same
                        ' text is placed directly into the pet query below. Phone and name stay
                        ' raw in the keys and are escaped only inside the customer query.
                        pet_knd = util.CheckTextEscape(csvRecords(idx)(2).ToString.Trim(""""c))
                        pet_mem = util.CheckTextEscape(csvRecords(idx)(3).ToString.Trim(""""c))
                        ' Three key families share keyMap and are told apart by prefix: CSV for
                        ' repeats within the file, DB_CUS for several matching customers, and
                        ' DB_PET for several matching pets. Each key maps to a "|"-joined list of
                        ' 1-based rows.
                        csvKey = "CSV|" & tel & "|" & nm & "|" & pet_knd & "|" & pet_mem
                        dbCusKey = "DB_CUS|" & tel & "|" & nm
                        dbPetKey = "DB_PET|" & tel & "|" & nm & "|" & pet_knd & "|" & pet_mem
                        If Not keyMap.ContainsKey(csvKey) Then
                            keyMap.Add(csvKey, (idx + 1).ToString)
                        Else
                            keyMap(csvKey) = keyMap(csvKey) & "|" & (idx + 1).ToString
                        End If
                        '電話番号+名前が顧客マスタにて重複している場合
                        sqlText = " SELECT CUSTOMER_CD FROM TBL_CUSTOMER WHERE PHONE='" & util.CheckTextEscape(tel) & "' AND NAME = '" & util.CheckTextEscape(nm) & "'"
                        ds = New DataSet
                        sqlCn.SelectSql(sqlText, ds)
                        ' More than one customer with this phone and name marks the row under
                        ' DB_CUS, and exactly one lets the pet check go on. When no customer
                        ' matches, no DB key is recorded.
                        If ds.Tables(0).Rows.Count > 1 Then
                            If Not keyMap.ContainsKey(dbCusKey) Then
                                keyMap.Add(dbCusKey, (idx + 1).ToString)
                            Else
                                keyMap(dbCusKey) = keyMap(dbCusKey) & "|" & (idx + 1).ToString
                            End If
                        ElseIf ds.Tables(0).Rows.Count = 1 Then
                            '1件のみの場合、ペットマスタの重複チェック
                            customer_cd = CStr(ds.Tables(0).Rows(0)("CUSTOMER_CD"))

                            '品種、メモが重複している場合
                            sqlText = "  SELECT PET_CD FROM TBL_CUSTOMER_PET "
                            sqlText += " WHERE CUSTOMER_CD = '" & customer_cd & "' "
                            sqlText += " AND KIND = '" & pet_knd & "' "
                            sqlText += " AND MEMO = '" & pet_mem & "' "

                            ds = New DataSet
                            sqlCn.SelectSql(sqlText, ds)
                            ' A key is recorded only when two or more existing pets have this kind
                            ' and memo. A single match is left for the overwrite in the second
                            ' pass.
                            If ds.Tables(0).Rows.Count > 1 Then
                                If Not keyMap.ContainsKey(dbPetKey) Then
                                    keyMap.Add(dbPetKey, (idx + 1).ToString)
                                Else
                                    keyMap(dbPetKey) = keyMap(dbPetKey) & "|" & (idx + 1).ToString
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next


        If import_proc_type = "2" Then
            '重複データくくり
            Dim itm As DictionaryEntry
            ' Turns the collected keys into skipped rows and log lines.
            For Each itm In keyMap
                Dim key As String = CStr(itm.Key)
                Dim data As String = CStr(itm.Value)
                If key.StartsWith("CSV|") Then
                    Dim dataList() As String = data.Split("|"c)
                    ' A CSV key skips rows only when it lists two or more of them, and then it
                    ' skips all of them; for example, "4|9" skips rows 4 and 9.
                    If dataList.Length > 1 Then

                        For Each item As String In dataList
                            errCsvList.Add(item)
                            Dim errRecDupCsv() As String = _
                                    { "●ペット情報：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" _
                                    , item _
                                    , "](" _
                                    , TimeString _
                                    , ")" _
                                    }
                            log.writeLog(dirPath, String.Concat(errRecDupCsv))

                        Next
                    End If
                ElseIf key.StartsWith("DB_CUS|") Then
                    ' A DB key is recorded only when the database already holds several matches,
                    ' so every row it lists is skipped, even a row that is listed alone.
                    Dim dataList() As String = data.Split("|"c)
                    For Each item As String In dataList

                        errCsvList.Add(item)
                        Dim errRecDupDbCus() As String = _
                                { "●ペット情報：顧客情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" _
                                , item _
                                , "](" _
                                , TimeString _
                                , ")" _
                                }
                        log.writeLog(dirPath, String.Concat(errRecDupDbCus))

                    Next
                ElseIf key.StartsWith("DB_PET|") Then
                    Dim dataList() As String = data.Split("|"c)
                    For Each item As String In dataList

                        errCsvList.Add(item)
                        Dim errRecDupDbPet() As String = _
                                { "●ペット情報：ペット情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" _
                                , item _
                                , "](" _
                                , TimeString _
                                , ")" _
                                }
                        log.writeLog(dirPath, String.Concat(errRecDupDbPet))

                    Next
                End If
            Next

        End If

        ' ペットマスタのエラー行を除いて登録を行う
        rowCnt = csvRecords.Count - 1
        For rowIdx = 0 To rowCnt

            ' errCsvList may hold the same row more than once, and Contains needs only one hit.
            If errCsvList.Contains(CStr(rowIdx + 1)) Then
                Continue For
            End If

            ' TELが合致するcustomer_cdを取得する
            tel = csvRecords.Item(rowIdx)(1).ToString.Trim(""""c)
            nm = csvRecords.Item(rowIdx)(0).ToString.Trim(""""c)
            ' The customer is looked up again from the raw phone and name for every row that
            ' survived the first pass.
            customer_cd = GetCustomerCd(sqlCn, tel, nm)
            Dim ovpet_cd As New ArrayList

            '重複チェック
            If Not OverlapPet(sqlCn, customer_cd, util.CheckTextEscape(csvRecords.Item(rowIdx)(2).ToString.Trim(""""c)), util.CheckTextEscape(csvRecords.Item(rowIdx)(3).ToString.Trim(""""c)), log, dirPath, rowIdx, ovpet_cd) Then
                If import_proc_type = "2" Then
                    '上書き
                    For cnt As Integer = 0 To ovpet_cd.Count - 1
                        sb = New StringBuilder

                        sb.Append(" UPDATE TBL_CUSTOMER_PET ")
                        sb.Append(" SET ")
                        sb.Append(" KIND" & " = '" & util.CheckTextEscape(csvRecords.Item(rowIdx)(2).ToString.Trim(""""c)) & "'")
                        sb.Append(",MEMO" & " = '" & util.CheckTextEscape(csvRecords.Item(rowIdx)(3).ToString.Trim(""""c)) & "'")
                        sb.Append(" WHERE ")
                        sb.Append(" CUSTOMER_CD = '" & customer_cd & "'")
                        sb.Append(" AND PET_CD = '" & CStr(ovpet_cd(cnt)) & "'")
                        sqlCn.ExecSql(sb.ToString)
                    Next
                    procCount = procCount + 1
                End If
            Else
                ' A customer code equal to 0 is treated as meaning no customer is registered for
                ' this phone and name.
                If customer_cd <> 0 Then
                    ' pet_cdの採番
                    pet_cd = GetMaxCodePet(sqlCn, customer_cd)

                    sb = New StringBuilder

                    sb.Append("insert into TBL_CUSTOMER_PET ")
                    sb.Append("(")
                    sb.Append(" CUSTOMER_CD")
                    sb.Append(",PET_CD")
                    sb.Append(",KIND")
                    sb.Append(",MEMO")
                    sb.Append(") values (")
                    sb.Append(" '" & customer_cd & "'")
                    sb.Append(",'" & pet_cd & "'")
                    sb.Append(",'" & util.CheckTextEscape(csvRecords.Item(rowIdx)(2).ToString.Trim(""""c)) & "'")
                    sb.Append(",'" & util.CheckTextEscape(csvRecords.Item(rowIdx)(3).ToString.Trim(""""c)) & "'")
                    sb.Append(")")
                    sqlCn.ExecSql(sb.ToString)
                    procCount = procCount + 1
                Else
                    ' The row is only logged here; it is not added to errCsvList and not counted.
                    Dim errRecNotCus() As String = _
                                { "●ペット情報：顧客情報が登録されていません。家族情報は、顧客情報を登録した後に登録してください。登録をスキップしました。[" _
                                , (rowIdx + 1).ToString _
                                , "](" _
                                , TimeString _
                                , ")" _
                                }
                    log.writeLog(dirPath, String.Concat(errRecNotCus))
                End If
            End If

        Next
    End Sub

End Class
