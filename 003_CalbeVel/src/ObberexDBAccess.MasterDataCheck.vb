' Checks rows of an imported CSV against master tables before they are stored, choosing which
' cells to check from the name of the selected import radio button. Each row whose cell count
' matches the expected layout has chosen cells looked up by exact text in the person, group, rank,
' product or subcontractor tables, or passed to GetNameByDataCheck with a three-letter master
' code. When a query returns a row, the cell is overwritten in place with the value read from the
' first returned row. When it returns nothing, the cell keeps its imported text. Types with no
' master-dependent cells return True at once, and an unrecognised type returns False. Every other
' recognised type ends with True, so the result shows whether the type was known, not whether any
' value matched.
Imports System.Data.SqlClient

Partial Public Class ObberexDBAccess

#Region "Public Method Define"

    'CheckAndChangeMasterData
    '機能：取込データにマスタデータが存在するか問い合わせてIDを検索する
    '引数：sqlCn        - クエリオブジェクト
    '　　：csvDataList  - csvデータ
    '　　：type         - 取込画面のラジオボタン名
    '戻値：True         - 成功
    '　　：False        - 失敗
    '備考：
    Public Function CheckAndChangeMasterData( _
                            ByRef sqlCn As BaseQuery, _
                            ByRef csvDataList As ArrayList, _
                            ByVal type As String) As Boolean

        ' i indexes csvDataList and is reused by every loop. sql and res are rebuilt for each
        ' query, so the only thing one lookup passes to the next is the CSV cells already
        ' rewritten. With an empty csvDataList every loop runs zero times and a recognised type
        ' still returns True. A Nothing csvDataList fails at csvDataList.Count for any type that
        ' loops, but not for the types that return before touching the list.
        Dim i As Integer
        ' Every query is built as text in this variable. Each CSV value goes through
        ' CheckTextEscape before it is placed between single quotes, and each query is sent to
        ' SelectSql as one string.
        Dim sql As String
        ' Holds the result of the current query only. A new DataSet is assigned before every
        ' SelectSql call, and the code then reads only Tables(0).Rows(0).
        Dim res As DataSet
        ' One Util instance serves every row and every case. CheckTextEscape is applied to each
        ' CSV value before it goes into a query. ConvertNullToString reads a named column from the
        ' first result row when a match is written back into a cell.
        Dim utilOptser As New Util                  'UTIL

        'マスタ依存がないデータなら処理終了
        Select Case type
            ' Housing import. For each well-formed row, column 18 is checked against
            ' TBL_MST_PERSON and column 17 against TBL_MST_GROUP. Columns 26 to 29, 31, 33 and 35
            ' then go to GetNameByDataCheck with their master codes. No other columns of the row
            ' are read or written in this case.
            Case "rb_cus_house"                                                        '住宅データ取込
                'ジャンル・建築会社マスタIDを検索する
                For i = 0 To csvDataList.Count - 1

                    'csvの列数が正しいか確認する
                    If csvDataList.Item(i).Length <> _
                                DefForImportCsv.eColumns.TBL_CUS_HOUSE Then    '住宅取込
                        ' A row whose cell count differs from
                        ' DefForImportCsv.eColumns.TBL_CUS_HOUSE is passed over unchanged and
                        ' nothing records it. For example, with three rows where row 1 is one cell
                        ' short, rows 0 and 2 get all their lookups, row 1 keeps its raw text, and
                        ' the function still returns True.
                        Continue For
                    End If

                    '名前と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    ' The person query filters on NAME only and returns that same column, so it
                    ' can only confirm a name or replace it with the spelling stored in the table.
                    sql = sql & " WHERE "
                    ' The cell is escaped and then wrapped in quotes, so this is an exact text
                    ' comparison on NAME. For a cell holding a name, the condition becomes NAME =
                    ' '…', with whatever CheckTextEscape returns for that text between the quotes.
                    sql = sql & " NAME = '" & _
                          utilOptser.CheckTextEscape( _
                                      csvDataList.Item(i)(18)) & _
                                                             "'"

                    ' A fresh DataSet before each query means Tables(0) can only hold this query's
                    ' result, never a table left over from the previous lookup in the same row.
                    ' The code relies on SelectSql leaving at least one table in res, because
                    ' Tables(0) is read without a check.
                    res = New DataSet()                    'リターン用のデータセット
                    ' SelectSql receives res and is expected to fill it. The DataSet is passed as
                    ' an object, so the caller's variable sees the rows SelectSql adds.
                    sqlCn.SelectSql(sql, res)     'sql実行

                    ' Only the first returned row is read. With no ORDER BY, if the table holds
                    ' duplicate names, the row used is whichever the database returns first.
                    ' Because the WHERE clause compares for equality, the value written back
                    ' equals the input unless the database's comparison treats two different
                    ' strings as equal. In that case the stored spelling replaces the imported
                    ' one.
                    If res.Tables(0).Rows.Count > 0 Then
                        ' The assignment writes into the array held inside the list, so the caller
                        ' sees the change through csvDataList without the list item being
                        ' replaced.
                        csvDataList.Item(i)(18) = _
                              utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    ' Column 17 is matched against GROUP_NAME independently of the person lookup
                    ' above, so a row can match its person and not its group, or the other way
                    ' round. Neither outcome stops the rest of the row.
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape(csvDataList.Item(i)(17)) & "'"

                    ' A new DataSet again, so the group check cannot read the person query's table
                    ' that was just used.
                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    ' When no group row is found, column 17 keeps its imported text and processing
                    ' moves on to the master-code checks for the same row.
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i)(17) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    '業種・形態マスタIDを検索する
                    GetNameByDataCheck(sqlCn, _
                                             "SKT", _
                                             "所有形態", _
                                             csvDataList.Item(i)(26))

                    ' Columns 26 to 29 are each passed to GetNameByDataCheck with a three-letter
                    ' master code and a label. Each call receives its own cell, and nothing
                    ' returned by these calls is examined here, so a miss in one does not stop the
                    ' next.
                    GetNameByDataCheck(sqlCn, _
                                             "KKT", _
                                             "建築形態", _
                                             csvDataList.Item(i)(27))

                    ' Column 28 is checked with the HMK code, in the same way as the neighbouring
                    ' columns.
                    GetNameByDataCheck(sqlCn, _
                                             "HMK", _
                                             "ハウスメーカー", _
                                             csvDataList.Item(i)(28))

                    GetNameByDataCheck(sqlCn, _
                                             "KKZ", _
                                             "建築構造", _
                                             csvDataList.Item(i)(29))

                    ' Column 30 is skipped between the KKZ call and this one. Only column 31 is
                    ' checked here, with MDR.
                    GetNameByDataCheck(sqlCn, _
                                             "MDR", _
                                             "間取り", _
                                             csvDataList.Item(i)(31))

                    ' Columns 33 and 35 are both checked with the same TTN code and label, so one
                    ' master list serves two separate cells in each housing row.
                    GetNameByDataCheck(sqlCn, _
                                             "TTN", _
                                             "土地単位", _
                                             csvDataList.Item(i)(33))

                    GetNameByDataCheck(sqlCn, _
                                             "TTN", _
                                             "土地単位", _
                                             csvDataList.Item(i)(35))
                Next

            ' Job import. Each well-formed row has one cell checked: column 2, with the SKG code.
            ' No person, group or rank queries are run for this type.
            Case "rb_tbl_job"                                                        'JOBテーブルデータ取込
                '業種・形態マスタIDを検索する
                For i = 0 To csvDataList.Count - 1

                    'csvの列数が正しいか確認する
                    If csvDataList.Item(i).Length <> _
                                DefForImportCsv.eColumns.TBL_JOB Then    'JOBテーブル取込
                        ' Rows whose length is not DefForImportCsv.eColumns.TBL_JOB are skipped
                        ' without notice. The other rows have only their column 2 passed on.
                        Continue For
                    End If

                    'マスタ検索
                    GetNameByDataCheck(sqlCn, _
                                             "SKG", _
                                             "職種", _
                                             csvDataList.Item(i)(2))
                Next

            ' Family import. Only column 4 of each row, the relationship cell, is handed to
            ' GetNameByDataCheck with the ZKG code. No direct table queries are built in this
            ' case.
            Case "rb_tbl_customer_family"                                            '家族テーブルデータ取込
                '続柄マスタを検索する
                For i = 0 To csvDataList.Count - 1

                    'csvの列数が正しいか確認する
                    If csvDataList.Item(i).Length <> _
                                DefForImportCsv.eColumns.TBL_CUSTOMER_FAMILY Then    '家族テーブル取込
                        ' Length must equal DefForImportCsv.eColumns.TBL_CUSTOMER_FAMILY. A row
                        ' that is shorter or longer goes to the next iteration untouched.
                        Continue For
                    End If

                    ' Column 4 goes to GetNameByDataCheck with ZKG and the relationship label.
                    GetNameByDataCheck(sqlCn, _
                                             "ZKG", _
                                             "続柄", _
                                             csvDataList.Item(i)(4))
                    GetNameByDataCheck(sqlCn, _
                                             "ZKG", _
                                             "続柄", _
                                             csvDataList.Item(i)(4))
                Next

            ' Pet rows have no master-dependent cells, so True is returned before csvDataList is
            ' read. The later cases that return at once behave the same way.
            Case "rb_tbl_customer_pet"                                               'ペットテーブルデータ取込
                Return (True)

            ' Introducer rows need no master lookups either. Returning here skips the final Return
            ' and leaves every row exactly as it was passed in.
            Case "rb_tbl_introducer"                                                 '紹介者テーブルデータ取込
                Return (True)

            ' Customer history. Columns are addressed through DefForImportCsv.eCustomerHistoryCol
            ' rather than literal numbers. The salesman cell is checked against TBL_MST_PERSON and
            ' the salesman group cell against TBL_MST_GROUP, then the business kind cell goes to
            ' GetNameByDataCheck with EGS.
            Case "rb_tbl_customer_history"                                           '顧客履歴テーブルデータ取込
                ' Each row is accepted only if its length equals
                ' DefForImportCsv.eColumns.TBL_MST_PRODUCT. Any other length is skipped, as the
                ' existing comment says.
                For i = 0 To csvDataList.Count - 1
                    'csvの列数が正しいか確認する
                    If csvDataList.Item(i).Length <> _
                                DefForImportCsv.eColumns.TBL_MST_PRODUCT Then   '顧客履歴テーブル取込
                        '列数異常の場合はスキップする
                        Continue For
                    End If

                    '営業担当者と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    ' The salesman value is read through eCustomerHistoryCol.SALESMAN. The same
                    ' enum member is used again below for the write, so the query and the update
                    ' always refer to one cell.
                    sql = sql & " NAME = '" & _
                      utilOptser.CheckTextEscape( _
                                  csvDataList.Item(i) _
                                             (DefForImportCsv.eCustomerHistoryCol.SALESMAN)) & "'"

                    ' A new DataSet keeps this salesman result apart from the previous row's group
                    ' result still held in res.
                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        ' On a match the SALESMAN cell takes the NAME value from the first result
                        ' row. On no match it keeps the imported text.
                        csvDataList.Item(i)(DefForImportCsv.eCustomerHistoryCol.SALESMAN) = _
                                  utilOptser.ConvertNullToString _
                                  (res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '営業担当名グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    ' The group cell is looked up with the same quoting and escaping as the person
                    ' cell. It runs whether or not the salesman was found.
                    sql = sql & utilOptser.CheckTextEscape( _
                                           csvDataList.Item(i) _
                                           (DefForImportCsv.eCustomerHistoryCol.SALESMAN_GROUP_NAME)) & "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    ' The group cell is rewritten only when TBL_MST_GROUP returns at least one
                    ' row. The BUSINESS_KIND call after this block runs in either case.
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item _
                        (i)(DefForImportCsv.eCustomerHistoryCol.SALESMAN_GROUP_NAME) = _
                                 utilOptser.ConvertNullToString _
                                 (res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    '販促種類
                    GetNameByDataCheck(sqlCn, _
                                             "EGS", _
                                             "販促種類", _
                                             csvDataList.Item(i) _
                                             (DefForImportCsv.eCustomerHistoryCol.BUSINESS_KIND))
                Next

            ' Diagnosis import. Rows must have the cell count given by
            ' eColumns.TBL_MST_SUBCONTRACTOR. The diagnosing person and group cells are matched
            ' like the other person/group pairs. The registered-shop check then passes the
            ' TOP_CLASS cell as the third argument and the BOTTOM_CLASS cell as the fourth, with
            ' the SMS code, instead of a fixed label and one cell.
            Case "rb_tbl_diagnosis"                                                  '診断テーブルデータ取込
                For i = 0 To csvDataList.Count - 1

                    'csvの列数が正しいか確認する
                    If csvDataList.Item(i).Length <> _
                                DefForImportCsv.eColumns.TBL_MST_SUBCONTRACTOR Then   '診断テーブル取込
                        ' Rows of any other length are passed over, so their person, group and
                        ' shop cells stay exactly as imported.
                        Continue For
                    End If

                    '診断人と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    ' The person cell is located with eDiagnosisCol.DIAGNOSIS_PERSON, and the same
                    ' member is used for the write-back below.
                    sql = sql & " NAME = '" & _
                          utilOptser.CheckTextEscape( _
                              csvDataList.Item(i) _
                              (DefForImportCsv.eDiagnosisCol.DIAGNOSIS_PERSON)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    ' Write-back happens only on at least one match, and it takes NAME from the
                    ' first returned row.
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (DefForImportCsv.eDiagnosisCol.DIAGNOSIS_PERSON) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '診断人グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    ' The group query uses eDiagnosisCol.DIAGNOSIS_GROUP_NAME and does not depend
                    ' on the person result just above.
                    sql = sql & utilOptser.CheckTextEscape( _
                                csvDataList.Item(i) _
                                (DefForImportCsv.eDiagnosisCol.DIAGNOSIS_GROUP_NAME)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    ' After this block the SMS call runs for every well-formed diagnosis row,
                    ' whatever the person and group lookups found.
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (DefForImportCsv.eDiagnosisCol.DIAGNOSIS_GROUP_NAME) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    '登録店舗と一致
                    GetNameByDataCheck(sqlCn, _
                                            "SMS", _
                                             csvDataList.Item(i) _
                                             (DefForImportCsv.eDiagnosisCol.TOP_CLASS), _
                                             csvDataList.Item(i) _
                                             (DefForImportCsv.eDiagnosisCol.BOTTOM_CLASS))
                Next

                '業種00
            Case "rb_tbl_business1"
                ' Business 00. Columns 4/5, 6/7, 13/14 and 18/19 are each a person name followed
                ' by its group name. Column 9 is a rank name, and columns 8 and 10 go to
                ' GetNameByDataCheck with JNK and KJT. The business 01 to 04 cases below use these
                ' same column numbers and differ only in the expected cell count and the labels in
                ' their comments.
                For i = 0 To csvDataList.Count - 1

                    'csvの列数が正しいか確認する
                    If csvDataList.Item(i).Length <> _
                                DefForImportCsv.eColumns.TBL_MST_PERSONS_TARGET Then    '業種00取込
                        ' The expected count comes from eColumns.TBL_MST_PERSONS_TARGET, which the
                        ' persons-target master case near the end also uses.
                        Continue For
                    End If

                    'KE部署担当と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    ' Column 4 is checked against TBL_MST_PERSON. Its partner group cell, column
                    ' 5, is checked next.
                    sql = sql & " NAME = '" & _
                    utilOptser.CheckTextEscape(csvDataList.Item(i)(4)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    ' Only Rows(0) is read. If no person matches, column 4 is left as imported and
                    ' the group lookup still runs.
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i)(4) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    'KE部署グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    ' Column 5 holds the group for the person in column 4, but the two queries are
                    ' separate, so the pair is not checked against each other.
                    sql = sql & utilOptser.CheckTextEscape( _
                                csvDataList.Item(i)(5)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i)(5) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    'LE担当と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    ' The second person/group pair is handled exactly like the first, on columns 6
                    ' and 7.
                    sql = sql & " NAME = '" & _
                    utilOptser.CheckTextEscape( _
                               csvDataList.Item(i)(6)) & _
                           "'"


                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i)(6) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If


                    'LE担当グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    ' Column 7 is looked up in TBL_MST_GROUP and rewritten on a match, independent
                    ' of what column 6 produced.
                    sql = sql & utilOptser.CheckTextEscape( _
                                 csvDataList.Item(i)(7)) & _
                              "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i)(7) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    'ランク
                    sql = " SELECT RANK_CD, RANK_NAME FROM TBL_MST_RANK WHERE RANK_NAME = '"
                    ' The rank query selects RANK_CD as well, but only RANK_NAME is copied back
                    ' below, so column 9 keeps holding a rank name.
                    sql = sql & utilOptser.CheckTextEscape( _
                                csvDataList.Item(i)(9)) & _
                               "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    ' On a match column 9 takes RANK_NAME from the first row. On no match it keeps
                    ' the imported rank text.
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i)(9) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "RANK_NAME")
                    Else
                        '該当データなし
                    End If

                    '引合区分と一致
                    GetNameByDataCheck(sqlCn, _
                                             "JNK", _
                                             "引合区分", _
                                             csvDataList.Item(i)(8))

                    '工事形態と一致
                    GetNameByDataCheck(sqlCn, _
                                             "KJT", _
                                             "工事形態", _
                                             csvDataList.Item(i)(10))

                    '担当者と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    ' The third pair, columns 13 and 14, uses the same two queries. Each cell's
                    ' result is written only to that cell.
                    sql = sql & " NAME = '" & _
                     utilOptser.CheckTextEscape( _
                                csvDataList.Item(i)(13)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i)(13) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '担当者グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape( _
                               csvDataList.Item(i)(14)) & _
                                 "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i)(14) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    '決定者と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    ' The last pair is columns 18 and 19. Column 18 is the person cell, and its
                    ' group follows in column 19.
                    sql = sql & " NAME = '" & _
                     utilOptser.CheckTextEscape( _
                                csvDataList.Item(i)(18)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i)(18) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '決定者グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape( _
                               csvDataList.Item(i)(19)) & _
                                 "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    ' After this group check the loop moves to the next row. No value from one row
                    ' is carried into another.
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i)(19) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If
                Next

                '業種01
            Case "rb_tbl_business2"
                ' Business 01 repeats the business 00 lookups column for column. Only the expected
                ' cell count differs: rows are checked against eColumns.TBL_BUSINESS2.
                For i = 0 To csvDataList.Count - 1

                    'csvの列数が正しいか確認する
                    If csvDataList.Item(i).Length <> _
                                DefForImportCsv.eColumns.TBL_BUSINESS2 Then    '業種01取込
                        ' Skipped rows keep all their cells as imported, and the function's result
                        ' is unaffected.
                        Continue For
                    End If

                    'TM担当と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & _
                    utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                  (4)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    ' Same rule as the other person cells: rewrite on at least one match,
                    ' otherwise leave the text.
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                                (4) = _
                                 utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    'TM担当グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape( _
                           csvDataList.Item(i) _
                           (5)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (5) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If


                    'LE担当と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & _
                       utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                 (6)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                       (6) = _
                                utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    'LE担当グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape( _
                                                             csvDataList.Item(i) _
                                                             (7)) & _
                              "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (7) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    'ランク
                    sql = " SELECT RANK_CD, RANK_NAME FROM TBL_MST_RANK WHERE RANK_NAME = '"
                    ' Column 9 is matched on RANK_NAME, and only that column is written back.
                    sql = sql & utilOptser.CheckTextEscape( _
                                                      csvDataList.Item(i) _
                                                      (9)) & _
                               "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (9) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "RANK_NAME")
                    Else
                        '該当データなし
                    End If

                    '引合区分と一致
                    GetNameByDataCheck(sqlCn, _
                                             "JNK", _
                                             "引合区分", _
                                             csvDataList.Item(i) _
                                             (8))

                    '工事形態と一致
                    GetNameByDataCheck(sqlCn, _
                                             "KJT", _
                                             "工事形態", _
                                             csvDataList.Item(i) _
                                             (10))

                    '担当者と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & _
                       utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                 (13)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (13) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '担当者グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape( _
               csvDataList.Item(i) _
               (14)) & _
                                 "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (14) = _
                                utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    '決定者と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & _
                       utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                 (18)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (18) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '決定者グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape( _
               csvDataList.Item(i) _
               (19)) & _
                                 "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (19) = _
                                utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                Next

                '業種02
            Case "rb_tbl_business3"
                ' Business 02 uses the same column layout again. Rows are accepted only when their
                ' length equals eColumns.TBL_BUSINESS3.
                For i = 0 To csvDataList.Count - 1

                    'csvの列数が正しいか確認する
                    If csvDataList.Item(i).Length <> _
                                DefForImportCsv.eColumns.TBL_BUSINESS3 Then    '業種02取込
                        Continue For
                    End If

                    'KE部署担当と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & _
                       utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                 (4)) & _
                          "'"
                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                              (4) = _
                                 utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    'KE部署グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape( _
                          csvDataList.Item(i) _
                          (5)) & _
                          "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (5) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    'LE担当と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & _
                       utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                 (6)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (6) = _
                             utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    'LE担当グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape( _
                                     csvDataList.Item(i) _
                                     (7)) & _
                              "'"


                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (7) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    'ランク
                    sql = " SELECT RANK_CD, RANK_NAME FROM TBL_MST_RANK WHERE RANK_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape( _
                                    csvDataList.Item(i) _
                                    (9)) & _
                               "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (9) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "RANK_NAME")
                    Else
                        '該当データなし
                    End If

                    ' Column 8 goes to GetNameByDataCheck with JNK after the rank lookup, in the
                    ' same order as the other business cases. Nothing the rank query found affects
                    ' this call.
                    GetNameByDataCheck(sqlCn, _
                                             "JNK", _
                                             "引合区分", _
                                             csvDataList.Item(i) _
                                             (8))

                    '工事形態と一致
                    GetNameByDataCheck(sqlCn, _
                                             "KJT", _
                                             "工事形態", _
                                             csvDataList.Item(i) _
                                             (10))

                    '担当者と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & _
                  utilOptser.CheckTextEscape( _
                                csvDataList.Item(i) _
                                (13)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                          (13) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '担当者グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape( _
                                csvDataList.Item(i) _
                                (14)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (14) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    '決定者と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & _
                  utilOptser.CheckTextEscape( _
                                csvDataList.Item(i) _
                                (18)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                          (18) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '決定者グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape( _
                                csvDataList.Item(i) _
                                (19)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (19) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If
                Next

                '業種03
            Case "rb_tbl_business4"
                ' Business 03 checks rows against eColumns.TBL_BUSINESS4. Its lookups touch
                ' columns 4 to 10, 13, 14, 18 and 19, the same cells as the other business cases.
                For i = 0 To csvDataList.Count - 1

                    'csvの列数が正しいか確認する
                    If csvDataList.Item(i).Length <> _
                                DefForImportCsv.eColumns.TBL_BUSINESS4 Then    '業種03取込
                        Continue For
                    End If

                    'LE担当と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & _
                      utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                  (4)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (4) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    'LE担当グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                        (5)) & _
                              "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (5) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    '保留LE担当と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & _
                     utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                (6)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    ' Column 6 is rewritten on a match, just like the other person cells in this
                    ' case.
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (6) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '保留LE担当グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                (7)) & _
                              "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (7) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    'ランク
                    sql = " SELECT RANK_CD, RANK_NAME FROM TBL_MST_RANK WHERE RANK_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape( _
                                         csvDataList.Item(i) _
                                         (9)) & _
                               "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (9) = _
                             utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "RANK_NAME")
                    Else
                        '該当データなし
                    End If

                    '引合区分と一致
                    GetNameByDataCheck(sqlCn, _
                                             "JNK", _
                                             "引合区分", _
                                             csvDataList.Item(i) _
                                             (8))

                    '工事形態と一致
                    GetNameByDataCheck(sqlCn, _
                                             "KJT", _
                                             "工事形態", _
                                             csvDataList.Item(i) _
                                             (10))

                    '担当者と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & _
                    utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                 (13)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (13) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '担当者グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape( _
                                csvDataList.Item(i) _
                                (14)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (14) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    '決定者と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & _
                    utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                 (18)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (18) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '決定者グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape( _
                                csvDataList.Item(i) _
                                (19)) & _
                                "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (19) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If
                Next

                '業種04
            Case "rb_tbl_business5"
                ' Here rows are read through csvDataList(i), the default Item property, so they
                ' address the same row as the csvDataList.Item(i) used for the writes.
                For i = 0 To csvDataList.Count - 1

                    'csvの列数が正しいか確認する
                    If csvDataList(i).Length <> _
                                DefForImportCsv.eColumns.TBL_BUSINESS5 Then    '業種04取込
                        Continue For
                    End If

                    'KE部署担当と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    ' The escaped column 4 value is placed in quotes for an exact match on NAME.
                    sql = sql & " NAME = '" & utilOptser.CheckTextEscape(csvDataList(i) _
                                                  (4)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (4) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    'KE部署グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape(csvDataList(i) _
                                      (5)) & _
                          "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (5) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    'LE担当と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & utilOptser.CheckTextEscape(csvDataList(i) _
                                      (6)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (6) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    'LE担当グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape(csvDataList(i) _
                                      (7)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (7) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    'ランク
                    sql = " SELECT RANK_CD, RANK_NAME FROM TBL_MST_RANK WHERE RANK_NAME = '"
                    ' Column 9 is matched on RANK_NAME, and only RANK_NAME is used when writing
                    ' back.
                    sql = sql & utilOptser.CheckTextEscape(csvDataList(i) _
                                                  (9)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (9) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "RANK_NAME")
                    Else
                        '該当データなし
                    End If

                    '引合区分と一致
                    GetNameByDataCheck(sqlCn, _
                                             "JNK", _
                                             "引合区分", _
                                             csvDataList(i) _
                                             (8))

                    '工事形態と一致
                    GetNameByDataCheck(sqlCn, _
                                             "KJT", _
                                             "工事形態", _
                                             csvDataList(i) _
                                             (10))

                    '担当者と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & utilOptser.CheckTextEscape(csvDataList(i) _
                                      (13)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (13) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '担当者グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape(csvDataList(i) _
                                      (14)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (14) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If

                    '決定者と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & utilOptser.CheckTextEscape(csvDataList(i) _
                                                      (18)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (18) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '決定者グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape(csvDataList(i) _
                                      (19)) & _
                          "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (19) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If
                Next

            ' Appliance import. Columns 4, 5 and 6 go to GetNameByDataCheck with BUI, MKA and KIG.
            ' Then a single TBL_MST_PRODUCT query uses columns 5, 7 and 8 together.
            Case "rb_tbl_appliance"                                                         '機器費

                For i = 0 To csvDataList.Count - 1

                    'csvの列数が正しいか確認する
                    If csvDataList.Item(i).Length <> _
                                DefForImportCsv.eColumns.TBL_APPLIANCE Then         '機器費
                        ' Rows not matching eColumns.TBL_APPLIANCE get neither the master checks
                        ' nor the product lookup.
                        Continue For
                    End If

                    '部位マスタ検索
                    GetNameByDataCheck(sqlCn, _
                                                 "BUI", _
                                                 "部位", _
                                                 csvDataList(i) _
                                                 (4))

                    'メーカーマスタ検索
                    GetNameByDataCheck(sqlCn, _
                                                 "MKA", _
                                                 "メーカー", _
                                                 csvDataList(i) _
                                                 (5))

                    '器具マスタ検索
                    GetNameByDataCheck(sqlCn, _
                                                 "KIG", _
                                                 "器具", _
                                                 csvDataList(i) _
                                                 (6))

                    '商品名とメーカー名と品番で商品マスタを検索する
                    sql = " SELECT MAKER_NAME, PRODUCT_NAME, PRODUCT_NUMBER FROM TBL_MST_PRODUCT "
                    sql = sql & " WHERE "
                    ' The product lookup needs maker (column 5), product name (column 7) and
                    ' product number (column 8) all to match in one row. Because the MKA call
                    ' above has already run on column 5, the query sees column 5 in whatever state
                    ' that call left it.
                    sql = sql & " MAKER_NAME = '" & utilOptser.CheckTextEscape(csvDataList(i) _
                                (5)) & "' "

                    sql = sql & " AND PRODUCT_NAME = '" & utilOptser.CheckTextEscape(csvDataList(i) _
                                (7)) & "'"

                    sql = sql & " AND PRODUCT_NUMBER = '" & utilOptser.CheckTextEscape(csvDataList(i) _
                                (8)) & "'"

                    ' A new DataSet keeps this product result separate from any earlier query in
                    ' the loop.
                    res = New DataSet()                             'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)                       'sql実行
                    ' Both written values come from the same first result row, so name and number
                    ' always describe one product. With no match, columns 7 and 8 keep their
                    ' imported text.
                    If res.Tables(0).Rows.Count > 0 Then
                        '商品名、品番を入力（メーカーは変更しない）
                        csvDataList.Item(i) _
                        (7) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "PRODUCT_NAME")
                        csvDataList.Item(i) _
                        (8) = _
                            utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "PRODUCT_NUMBER")
                    Else
                        '該当データなし
                    End If
                Next

            ' Subcontractor import. Rows must have the cell count of eColumns.TBL_MST_COMPANY.
            ' Column 5 is matched against TBL_MST_SUBCONTRACTOR.NAME, and then column 4 goes to
            ' GetNameByDataCheck with GYS.
            Case "rb_tbl_subcontractor"                                              '下請けテーブルデータ取込
                For i = 0 To csvDataList.Count - 1

                    'csvの列数が正しいか確認する
                    If csvDataList.Item(i).Length <> _
                                DefForImportCsv.eColumns.TBL_MST_COMPANY Then       '会社マスタ取込
                        Continue For
                    End If

                    ' Unlike the person and group queries, this one filters TBL_MST_SUBCONTRACTOR
                    ' on NAME and returns that same column.
                    sql = "SELECT NAME FROM TBL_MST_SUBCONTRACTOR WHERE NAME = '"
                    sql = sql & utilOptser.CheckTextEscape(csvDataList.Item(i)(5)) & "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    ' On at least one match column 5 is rewritten from the first row. In either
                    ' case the GYS check on column 4 follows.
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i)(5) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '業種マスタ検索
                    GetNameByDataCheck(sqlCn, _
                                             "GYS", _
                                             "業種", _
                                             csvDataList.Item(i)(4))
                Next

            ' Memo rows have no master-dependent cells, so True is returned without reading the
            ' list.
            Case "rb_tbl_memo"                                                      'メモ取込
                Return (True)
            Case "rb_tbl_file"                                                      'ファイル取込
                Return (True)

                '会社マスタ
            Case "rb_tbl_mst_company"
                Return (True)
            Case "rb_tbl_name"                                                      '名簿取込
                Return (True)
            Case "rb_tbl_mst_user"                                                  'ユーザーマスタ取込
                Return (True)
            Case "rb_tbl_mst_group"                                                 'グループマスタ取込
                Return (True)
            Case "rb_tbl_mst_subcontractor"                                        '業者マスタ取込
                Return (True)
            ' Person master rows are checked against the cell count in eColumns.TBL_MST_RANK. The
            ' NAME and GROUP_NAME cells are located through DefForImportCsv.eMstPersonCol. These
            ' blocks have no empty Else branch, but the effect is the same as elsewhere: with no
            ' match the cell keeps its text.
            Case "rb_tbl_mst_person"                                                '人物マスタ取込
                For i = 0 To csvDataList.Count - 1

                    'csvの列数が正しいか確認する
                    If csvDataList.Item(i).Length <> _
                                DefForImportCsv.eColumns.TBL_MST_RANK Then          'ランクマスタ取込
                        ' Rows of any other length skip both the person and the group query.
                        Continue For
                    End If

                    '名前と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                                (DefForImportCsv.eMstPersonCol.NAME)) & "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    ' On a match the NAME cell takes the stored NAME from the first row of
                    ' TBL_MST_PERSON.
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i)(DefForImportCsv.eMstPersonCol.NAME) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    End If

                    'グループマスタ検索
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                                (DefForImportCsv.eMstPersonCol.GROUP_NAME)) & "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    ' GROUP_NAME is rewritten only when TBL_MST_GROUP returns a row. It does not
                    ' depend on the person result above.
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i)(DefForImportCsv.eMstPersonCol.GROUP_NAME) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    End If

                Next

            ' Rank master rows need no lookups, so True is returned at once.
            Case "rb_tbl_mst_rank"                                                  'ランクマスタ取込
                Return (True)
            ' Product master. The AREA, MAKER_NAME and KIG_NAME cells go to GetNameByDataCheck
            ' with BUI, MKA and KIG, the same codes the appliance case uses for its columns 4, 5
            ' and 6. No TBL_MST_PRODUCT query is run here.
            Case "rb_tbl_mst_product"                                               '商品マスタ取込
                For i = 0 To csvDataList.Count - 1

                    'csvの列数が正しいか確認する(ランクマスタを流用)
                    If csvDataList.Item(i).Length <> _
                                DefForImportCsv.eColumns.TBL_MST_RANK Then          'ランクマスタ取込
                        Continue For
                    End If

                    '部位マスタ検索
                    GetNameByDataCheck(sqlCn, _
                                                 "BUI", _
                                                 "部位", _
                                                 csvDataList.Item(i)(DefForImportCsv.eMstProductCol.AREA))

                    'メーカーマスタ検索
                    GetNameByDataCheck(sqlCn, _
                                                 "MKA", _
                                                 "メーカー", _
                                                 csvDataList.Item(i)(DefForImportCsv.eMstProductCol.MAKER_NAME))

                    '器具マスタ検索
                    GetNameByDataCheck(sqlCn, _
                                                 "KIG", _
                                                 "器具", _
                                                 csvDataList.Item(i)(DefForImportCsv.eMstProductCol.KIG_NAME))
                Next

            ' Persons-target master. The person cell and the group cell, both located through
            ' eMstPersonsTargetCol, are matched against TBL_MST_PERSON and TBL_MST_GROUP in turn.
            Case "rb_tbl_mst_persons_target"                                        'ターゲットマスタ取込
                For i = 0 To csvDataList.Count - 1

                    'csvの列数が正しいか確認する
                    If csvDataList.Item(i).Length <> _
                                DefForImportCsv.eColumns.TBL_MST_PERSONS_TARGET Then       '人ターゲットマスタ取込
                        Continue For
                    End If

                    'ターゲット担当と一致
                    sql = " SELECT NAME FROM TBL_MST_PERSON "
                    sql = sql & " WHERE "
                    sql = sql & " NAME = '" & utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                                (DefForImportCsv.eMstPersonsTargetCol.PERSON_NAME)) & _
                           "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    ' The PERSON_NAME cell is rewritten on at least one match and kept as imported
                    ' otherwise. The group query runs in both cases.
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                        (DefForImportCsv.eMstPersonsTargetCol.PERSON_NAME) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "NAME")
                    Else
                        '該当データなし
                    End If

                    '部署名グループと一致
                    sql = " SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_NAME = '"
                    sql = sql & utilOptser.CheckTextEscape(csvDataList.Item(i) _
                                            (DefForImportCsv.eMstPersonsTargetCol.GROUP_NAME)) & _
                          "'"

                    res = New DataSet()                    'リターン用のデータセット
                    sqlCn.SelectSql(sql, res)              'sql実行

                    ' The GROUP_NAME cell gets the first row's GROUP_NAME when one exists. The
                    ' loop then moves to the next row.
                    If res.Tables(0).Rows.Count > 0 Then
                        csvDataList.Item(i) _
                         (DefForImportCsv.eMstPersonsTargetCol.GROUP_NAME) = _
                           utilOptser.ConvertNullToString(res.Tables(0).Rows(0), "GROUP_NAME")
                    Else
                        '該当データなし
                    End If
                Next

            ' Any type string not listed above reaches this branch, including Nothing or a
            ' misspelt radio button name. It returns before any row is read, and it is the only
            ' path that returns False.
            Case Else
                Return (False)
        End Select

        ' Reached after any looping case finishes, whether or not any lookup matched. True here
        ' means the type was recognised and every row of the expected length was processed.
        Return (True)

    End Function

#End Region

End Class
