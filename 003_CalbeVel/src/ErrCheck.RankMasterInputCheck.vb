Option Strict Off
Option Explicit On
Imports System.Text

Partial Public Class ErrCheck

#Region "要素チェックメソッド(ランクマスタ情報)"

    '--------------------------------------------------------------------------------------------
    'チェック       : 要素チェック(ランクマスタ情報)
    '機能           : 入力データの必須、文字数チェックを行う
    'リターン       : String
    'リターン値     : 登録・更新用SQL文(チェック処理時はエラー有りで"1")
    'パラメータ     : sqlCn：SQLコネクション
    '               : csvRecord：CSVレコード
    '               : myLog：ログ出力クラス
    '               : logDir：ログファイル出力下パス
    '               : rowNumber：行数
    '               : import_proc_type：取込処理区分
    '               : IsCheck：チェック処理フラグ
    '--------------------------------------------------------------------------------------------
    Public Function InputCheckForMstRank(ByRef sqlCn As BaseQuery, ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByVal import_proc_type As String, ByVal IsCheck As Boolean) As String

        ' Validates a five-field rank row and, in register mode, builds one SQL statement.
        ' rank_select chooses the target. "0", "1" and "2" write TBL_MST_ATTRIBUTE rows with keys
        ' 1, 2 and 3 from field 1. "3" and "4" write TBL_MST_CUSTOMER_RANK and TBL_MST_RANK from
        ' fields 2–4. Check mode returns "1" on error and "" when valid.
        Dim dsRes As DataSet
        Dim objUtil As Util
        Dim max As Integer
        Dim ord As Integer
        Dim sqlSb As System.Text.StringBuilder

        ' errCheckFlg True means the row has passed every check so far.
        Dim errCheckFlg As Boolean = True
        Dim str As String

        Dim rank_select As String
        ' rank_serect is a copy of rank_select that drives the second Select Case.
        Dim rank_serect As String
        Dim displayed_value As String

        Dim strLogWork As String

        Dim rank_name As String '優良顧客状態
        Dim standard_1 As String
        Dim standard_2 As String
        ' Holds the RANK_CD of the existing row in the update paths of both rank tables.
        Dim rank_customer_name As String

        objUtil = New Util

        '項目数チェック
        If csvRecord.Length <> 5 Then
            '項目数不正
            myLog.writeLog(logDir, "ランクマスタ情報：CSVファイルは正しくありません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            '結果を返す
            If IsCheck = True Then
                ' A wrong field count returns "1" in check mode and "" in register mode. Either
                ' way the row is skipped.
                Return "1"
            Else
                Return ""
            End If
        End If

        ' Fields are escaped and stripped of surrounding double quotes, the same treatment the
        ' other master checks use.
        rank_select = objUtil.CheckTextEscape(csvRecord(0)).Trim(""""c)
        '必須チェック
        If rank_select = "" Then
            myLog.writeLog(logDir, "ランクマスタ情報：ランク選択が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            errCheckFlg = False
            ' Selector errors return at once rather than continuing, because which later checks
            ' apply depends on the selector.
            If IsCheck = True Then Return "1" Else Return ""
        End If
        '桁数チェック
        If objUtil.CheckLength(rank_select, 1) = False Then
            myLog.writeLog(logDir, "ランクマスタ情報：ランク選択の文字数が制限(1)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            errCheckFlg = False
            If IsCheck = True Then Return "1" Else Return ""
        End If
        'フォーマットチェック
        If ((rank_select <> "0") And _
            (rank_select <> "1") And _
            (rank_select <> "2") And _
            (rank_select <> "3") And _
            (rank_select <> "4")) Then
            ' After the one-character limit above, only the selectors "0" to "4" pass.
            myLog.writeLog(logDir, "ランクマスタ情報：ランク選択のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            errCheckFlg = False
            If IsCheck = True Then Return "1" Else Return ""
        End If

        ' All five fields are read for every selector, but only those used by the selector's
        ' target are checked below.
        rank_name = objUtil.CheckTextEscape(csvRecord(1)).Trim(""""c)
        standard_1 = objUtil.CheckTextEscape(csvRecord(2)).Trim(""""c)
        standard_2 = objUtil.CheckTextEscape(csvRecord(3)).Trim(""""c)
        displayed_value = objUtil.CheckTextEscape(csvRecord(4)).Trim(""""c)

        '桁数チェック(ランク選択が0の営業ランクの優良顧客)
        Select Case rank_select
            Case "0"
                ' Selectors "0"–"2" check only the length of rank_name (up to 10). Fields 2–4 are
                ' ignored for them.
                If (objUtil.CheckLength(rank_name, 10) = False) Then
                    myLog.writeLog(logDir, "ランクマスタ情報：優良顧客の文字数が制限(10)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                    errCheckFlg = False
                End If
                '桁数チェック(ランク選択が1の営業ランクの判定基準１)
            Case "1"
                If (objUtil.CheckLength(rank_name, 10) = False) Then
                    myLog.writeLog(logDir, "ランクマスタ情報：判定基準１の文字数が制限(10)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                    errCheckFlg = False
                End If
                '桁数チェック(ランク選択が2の営業ランクの判定基準２)
            Case "2"
                If (objUtil.CheckLength(rank_name, 10) = False) Then
                    myLog.writeLog(logDir, "ランクマスタ情報：判定基準２の文字数が制限(10)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                    errCheckFlg = False
                End If
                '顧客ランクマスタ・営業ランクマスタ
            Case "3", "4"
                '桁数チェック(ランク名称)
                If (objUtil.CheckLength(standard_1, 25) = False) Then
                    ' Selectors "3" and "4" check the rank name (standard_1) and definition
                    ' (standard_2) up to 25 each, and the display order up to 8 characters.
                    myLog.writeLog(logDir, "ランクマスタ情報：ランク名称の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                    errCheckFlg = False
                End If
                '桁数チェック(定義内容)
                If (objUtil.CheckLength(standard_2, 25) = False) Then
                    myLog.writeLog(logDir, "ランクマスタ情報：定義内容の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                    errCheckFlg = False
                End If
                '桁数チェック(表示順)
                If (objUtil.CheckLength(displayed_value, 8) = False) Then
                    myLog.writeLog(logDir, "ランクマスタ情報：表示順の文字数が制限(8)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                    errCheckFlg = False
                End If
                '数値フォーマットチェック
                If objUtil.CheckSubNum(displayed_value) = False Then
                    ' Register mode continues only when this check passed. So displayed_value, if
                    ' non-blank, has been through CheckSubNum before the CType to Integer
                    ' conversions below.
                    myLog.writeLog(logDir, "ランクマスタ情報：表示順のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                    errCheckFlg = False
                End If
        End Select

        '結果を返す
        If IsCheck = True Then
            ' Unlike the name-master check, a valid row here returns "", not "0". Check mode ends
            ' before any database access.
            If errCheckFlg = False Then
                Return "1"
            Else
                Return ""
            End If
        End If

        '対象レコードが重複しているかチェック
        If errCheckFlg = True Then

            ' Every query below gets a fresh DataSet, so Tables(0) always holds the latest result
            ' when it is read.
            dsRes = New DataSet
            sqlSb = New StringBuilder("")

            rank_serect = rank_select
            '※処理中のデータが既に登録されているか調査
            Select Case rank_serect
                '営業ランク情報の優良顧客重複チェック
                Case "0"
                    ' Selector "0" maps to ATTRIBUTE_KEY 1. In general selector n uses key n + 1,
                    ' a single fixed row per key.
                    str = " SELECT ATTRIBUTE_NAME FROM TBL_MST_ATTRIBUTE WHERE ATTRIBUTE_KEY = 1 "
                    Call sqlCn.SelectSql(str, dsRes)

                    If dsRes.Tables(0).Rows.Count > 0 Then
                        ' Import type "2" overwrites the existing attribute name. Any other type
                        ' logs the duplicate and returns "", so nothing is registered.
                        If import_proc_type = "2" Then
                            sqlSb.Append(" UPDATE TBL_MST_ATTRIBUTE ")
                            sqlSb.Append(" SET ")
                            sqlSb.Append(" ATTRIBUTE_NAME = '" & rank_name & "'")
                            sqlSb.Append(" WHERE ")
                            sqlSb.Append(" ATTRIBUTE_KEY = 1 ")
                            Return sqlSb.ToString
                        Else
                            strLogWork = "●ランクマスタ情報：ロイヤルカスタマー情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
                            myLog.writeLog(logDir, strLogWork)

                            Return ""
                        End If

                    Else
                        ' With no row for the key yet, an INSERT is built with the key written as
                        ' a quoted literal.
                        sqlSb.Append(" INSERT INTO TBL_MST_ATTRIBUTE ")
                        sqlSb.Append(" (")
                        sqlSb.Append(" ATTRIBUTE_KEY, ")
                        sqlSb.Append(" ATTRIBUTE_NAME ")
                        sqlSb.Append(" ) ")
                        sqlSb.Append(" VALUES ")
                        sqlSb.Append(" (")
                        sqlSb.Append(" '1',")
                        sqlSb.Append(" '" & objUtil.CheckTextEscape(rank_name).ToString.Trim(""""c) & "'")
                        sqlSb.Append(" ) ")
                        Return sqlSb.ToString
                    End If
                    '営業ランク情報の判定基準１重複チェック
                Case "1"
                    ' Selector "1" repeats the selector "0" pattern against ATTRIBUTE_KEY 2.
                    str = " SELECT ATTRIBUTE_NAME FROM TBL_MST_ATTRIBUTE WHERE ATTRIBUTE_KEY = 2 "
                    Call sqlCn.SelectSql(str, dsRes)

                    If dsRes.Tables(0).Rows.Count > 0 Then
                        If import_proc_type = "2" Then
                            sqlSb.Append(" UPDATE TBL_MST_ATTRIBUTE ")
                            sqlSb.Append(" SET ")
                            sqlSb.Append(" ATTRIBUTE_NAME = '" & rank_name & "'")
                            sqlSb.Append(" WHERE ")
                            sqlSb.Append(" ATTRIBUTE_KEY = 2 ")
                            Return sqlSb.ToString
                        Else
                            strLogWork = "●ランクマスタ情報：判定基準１情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
                            myLog.writeLog(logDir, strLogWork)

                            Return ""
                        End If
                    Else
                        sqlSb.Append(" INSERT INTO TBL_MST_ATTRIBUTE ")
                        sqlSb.Append(" (")
                        sqlSb.Append(" ATTRIBUTE_KEY, ")
                        sqlSb.Append(" ATTRIBUTE_NAME ")
                        sqlSb.Append(" ) ")
                        sqlSb.Append(" VALUES ")
                        sqlSb.Append(" (")
                        sqlSb.Append(" '2',")
                        sqlSb.Append(" '" & objUtil.CheckTextEscape(rank_name).ToString.Trim(""""c) & "'")
                        sqlSb.Append(" ) ")
                        Return sqlSb.ToString
                    End If
                    '営業ランク情報の判定基準２重複チェック
                Case "2"
                    ' Selector "2" repeats the pattern against ATTRIBUTE_KEY 3.
                    str = " SELECT ATTRIBUTE_NAME FROM TBL_MST_ATTRIBUTE WHERE ATTRIBUTE_KEY = 3 "
                    Call sqlCn.SelectSql(str, dsRes)

                    If dsRes.Tables(0).Rows.Count > 0 Then
                        If import_proc_type = "2" Then
                            sqlSb.Append(" UPDATE TBL_MST_ATTRIBUTE ")
                            sqlSb.Append(" SET ")
                            sqlSb.Append(" ATTRIBUTE_NAME = '" & rank_name & "'")
                            sqlSb.Append(" WHERE ")
                            sqlSb.Append(" ATTRIBUTE_KEY = 3 ")
                            Return sqlSb.ToString
                        Else
                            strLogWork = "●ランクマスタ情報：判定基準２情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
                            myLog.writeLog(logDir, strLogWork)

                            Return ""
                        End If
                    Else
                        sqlSb.Append(" INSERT INTO TBL_MST_ATTRIBUTE ")
                        sqlSb.Append(" (")
                        sqlSb.Append(" ATTRIBUTE_KEY, ")
                        sqlSb.Append(" ATTRIBUTE_NAME ")
                        sqlSb.Append(" ) ")
                        sqlSb.Append(" VALUES ")
                        sqlSb.Append(" (")
                        sqlSb.Append(" '3',")
                        sqlSb.Append(" '" & objUtil.CheckTextEscape(rank_name).ToString.Trim(""""c) & "'")
                        sqlSb.Append(" ) ")
                        Return sqlSb.ToString
                    End If
                    '顧客ランクマスタ重複チェック
                Case "3"
                    ' An existing customer rank is matched by RANK_NAME equal to standard_1. If
                    ' several match, the first row's code is used.
                    str = " SELECT RANK_CD FROM TBL_MST_CUSTOMER_RANK WHERE RANK_NAME = '" & objUtil.CheckTextEscape(standard_1).ToString.Trim(""""c) & "'"
                    Call sqlCn.SelectSql(str, dsRes)

                    If dsRes.Tables(0).Rows.Count > 0 Then
                        If import_proc_type = "2" Then
                            ' The existing RANK_CD serves two purposes. It excludes this rank from
                            ' the display-order collision check, and it is the key of the UPDATE.
                            rank_customer_name = CType(dsRes.Tables(0).Rows(0).Item("RANK_CD"), String)

                            '表示順(ORD)
                            If (objUtil.CheckTextEscape(displayed_value).ToString.Trim(""""c) = "") Then
                                ' A blank display order means "append at the end": current
                                ' MAX(ORD) + 1, or 1 when the table is empty and MAX is NULL.
                                str = "SELECT MAX(ORD) AS MAX FROM TBL_MST_CUSTOMER_RANK "

                                dsRes = New DataSet
                                Call sqlCn.SelectSql(str, dsRes)

                                If Not IsDBNull(dsRes.Tables(0).Rows(0).Item("MAX")) Then
                                    ' For example, MAX(ORD) 7 gives ord 8.
                                    ord = CType(dsRes.Tables(0).Rows(0).Item("MAX") + 1, Integer)
                                Else
                                    ord = 1
                                End If
                            Else
                                ' A given display order is converted to Integer directly. It
                                ' already passed the earlier length and number checks.
                                ord = CType(objUtil.CheckTextEscape(displayed_value).ToString.Trim(""""c), Integer)

                                ' Only another rank holding this ORD counts as a collision. For
                                ' example, ord 3 held by a different rank with MAX 7 moves to 8,
                                ' but if only this rank holds 3 it keeps 3.
                                str = "SELECT ORD FROM TBL_MST_CUSTOMER_RANK WHERE ORD = '" & ord & "' AND RANK_CD <> '" & rank_customer_name & "'"

                                dsRes = New DataSet
                                Call sqlCn.SelectSql(str, dsRes)

                                If dsRes.Tables(0).Rows.Count > 0 Then
                                    str = "SELECT MAX(ORD) as MAX FROM TBL_MST_CUSTOMER_RANK "

                                    dsRes = New DataSet
                                    Call sqlCn.SelectSql(str, dsRes)

                                    If Not IsDBNull(dsRes.Tables(0).Rows(0).Item("MAX")) Then
                                        ord = CType(dsRes.Tables(0).Rows(0).Item("MAX") + 1, Integer)
                                    Else
                                        ord = 1
                                    End If
                                End If
                            End If

                            sqlSb.Append(" UPDATE TBL_MST_CUSTOMER_RANK ")
                            sqlSb.Append(" SET ")
                            sqlSb.Append(" RANK_NAME = '" & objUtil.CheckTextEscape(standard_1).ToString.Trim(""""c) & "' ")
                            sqlSb.Append(" ,EXPLANATION = '" & objUtil.CheckTextEscape(standard_2).ToString.Trim(""""c) & "' ")
                            sqlSb.Append(" ,ORD = '" & ord & "'")
                            sqlSb.Append(" WHERE ")
                            sqlSb.Append(" RANK_CD = '" & rank_customer_name & "'")

                            Return sqlSb.ToString
                        Else
                            strLogWork = "●ランクマスタ情報：顧客ランク情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
                            myLog.writeLog(logDir, strLogWork)

                            Return ""
                        End If
                    Else
                        '顧客ランク(RANK_CD)
                        str = " SELECT MAX(RANK_CD) AS MAX FROM TBL_MST_CUSTOMER_RANK "

                        dsRes = New DataSet

                        ' The new RANK_CD is MAX(RANK_CD) + 1, or 1 for an empty table. For
                        ' example, MAX 5 gives 6. The CType to Integer needs the stored codes to
                        ' be numeric.
                        Call sqlCn.SelectSql(str, dsRes)

                        If Not IsDBNull(dsRes.Tables(0).Rows(0).Item("MAX")) Then
                            max = (CType(dsRes.Tables(0).Rows(0).Item("MAX"), Integer)) + 1
                        Else
                            max = 1
                        End If

                        '表示順(ORD)
                        If (objUtil.CheckTextEscape(displayed_value).ToString.Trim(""""c) = "") Then
                            str = "SELECT MAX(ORD) AS MAX FROM TBL_MST_CUSTOMER_RANK "

                            dsRes = New DataSet
                            Call sqlCn.SelectSql(str, dsRes)

                            If Not IsDBNull(dsRes.Tables(0).Rows(0).Item("MAX")) Then
                                ord = CType(dsRes.Tables(0).Rows(0).Item("MAX") + 1, Integer)
                            Else
                                ord = 1
                            End If
                        Else
                            ord = CType(objUtil.CheckTextEscape(displayed_value).ToString.Trim(""""c), Integer)

                            ' A new row holds no ORD yet, so any existing holder of the requested
                            ' order pushes it to MAX(ORD) + 1.
                            str = "SELECT ORD FROM TBL_MST_CUSTOMER_RANK WHERE ORD = '" & ord & "'"

                            dsRes = New DataSet
                            Call sqlCn.SelectSql(str, dsRes)

                            If dsRes.Tables(0).Rows.Count > 0 Then
                                str = "SELECT MAX(ORD) as MAX FROM TBL_MST_CUSTOMER_RANK "

                                dsRes = New DataSet
                                Call sqlCn.SelectSql(str, dsRes)

                                If Not IsDBNull(dsRes.Tables(0).Rows(0).Item("MAX")) Then
                                    ord = CType(dsRes.Tables(0).Rows(0).Item("MAX") + 1, Integer)
                                Else
                                    ord = 1
                                End If
                            End If
                        End If

                        ' The INSERT uses the code in max, the name and definition from fields 2
                        ' and 3, and the ord chosen above.
                        sqlSb.Append(" INSERT INTO TBL_MST_CUSTOMER_RANK ")
                        sqlSb.Append(" (")
                        sqlSb.Append(" RANK_CD,")
                        sqlSb.Append(" RANK_NAME, ")
                        sqlSb.Append(" EXPLANATION, ")
                        sqlSb.Append(" ORD ")
                        sqlSb.Append(" )")
                        sqlSb.Append(" VALUES ")
                        sqlSb.Append(" (")
                        sqlSb.Append(" '" & objUtil.CheckTextEscape(max).ToString.Trim(""""c) & "',")
                        sqlSb.Append(" '" & objUtil.CheckTextEscape(standard_1).ToString.Trim(""""c) & "',")
                        sqlSb.Append(" '" & objUtil.CheckTextEscape(standard_2).ToString.Trim(""""c) & "',")
                        sqlSb.Append(" '" & ord & "'")
                        sqlSb.Append(" )")

                        Return sqlSb.ToString
                    End If
                    '営業ランクマスタ重複チェック
                Case "4"
                    ' Selector "4" mirrors selector "3" step by step, but against TBL_MST_RANK.
                    str = " SELECT RANK_CD FROM TBL_MST_RANK WHERE RANK_NAME = '" & objUtil.CheckTextEscape(standard_1).ToString.Trim(""""c) & "'"
                    Call sqlCn.SelectSql(str, dsRes)

                    If dsRes.Tables(0).Rows.Count > 0 Then
                        If import_proc_type = "2" Then
                            ' As with customer ranks, this RANK_CD keys the UPDATE and is excluded
                            ' from the ORD collision check.
                            rank_customer_name = CType(dsRes.Tables(0).Rows(0).Item("RANK_CD"), String)

                            '表示順(ORD)
                            If (objUtil.CheckTextEscape(displayed_value).ToString.Trim(""""c) = "") Then
                                str = "SELECT MAX(ORD) as MAX FROM TBL_MST_RANK "

                                dsRes = New DataSet
                                Call sqlCn.SelectSql(str, dsRes)

                                If Not IsDBNull(dsRes.Tables(0).Rows(0).Item("MAX")) Then
                                    ord = CType(dsRes.Tables(0).Rows(0).Item("MAX") + 1, Integer)
                                Else
                                    ord = 1
                                End If
                            Else
                                ord = CType(objUtil.CheckTextEscape(displayed_value).ToString.Trim(""""c), Integer)

                                ' The collision check excludes the rank being updated, so
                                ' re-importing a rank with its own current order keeps that order.
                                str = "SELECT ORD FROM TBL_MST_RANK WHERE ORD = '" & ord & "' AND RANK_CD <> '" & rank_customer_name & "'"

                                dsRes = New DataSet
                                Call sqlCn.SelectSql(str, dsRes)

                                If dsRes.Tables(0).Rows.Count > 0 Then
                                    str = "SELECT MAX(ORD) as MAX FROM TBL_MST_RANK "
                                    dsRes = New DataSet

                                    Call sqlCn.SelectSql(str, dsRes)

                                    If Not IsDBNull(dsRes.Tables(0).Rows(0).Item("MAX")) Then
                                        ord = CType(dsRes.Tables(0).Rows(0).Item("MAX") + 1, Integer)
                                    Else
                                        ord = 1
                                    End If
                                End If
                            End If

                            sqlSb.Append(" UPDATE TBL_MST_RANK ")
                            sqlSb.Append(" SET ")
                            sqlSb.Append(" RANK_NAME = '" & objUtil.CheckTextEscape(standard_1).ToString.Trim(""""c) & "' ")
                            sqlSb.Append(" ,EXPLANATION = '" & objUtil.CheckTextEscape(standard_2).ToString.Trim(""""c) & "' ")
                            sqlSb.Append(" ,ORD = '" & ord & "'")
                            sqlSb.Append(" WHERE ")
                            sqlSb.Append(" RANK_CD = '" & rank_customer_name & "'")

                            Return sqlSb.ToString
                        Else
                            strLogWork = "●ランクマスタ情報：営業ランク情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
                            myLog.writeLog(logDir, strLogWork)

                            Return ""
                        End If
                    Else
                        '営業ランク(RANK_CD)
                        str = " SELECT MAX(RANK_CD) AS MAX FROM TBL_MST_RANK "

                        dsRes = New DataSet

                        Call sqlCn.SelectSql(str, dsRes)

                        If Not IsDBNull(dsRes.Tables(0).Rows(0).Item("MAX")) Then
                            max = (CType(dsRes.Tables(0).Rows(0).Item("MAX"), Integer)) + 1
                        Else
                            max = 1
                        End If

                        '表示順(ORD)
                        If (objUtil.CheckTextEscape(displayed_value).ToString.Trim(""""c) = "") Then
                            str = "SELECT MAX(ORD) as MAX FROM TBL_MST_RANK "

                            dsRes = New DataSet
                            Call sqlCn.SelectSql(str, dsRes)

                            If Not IsDBNull(dsRes.Tables(0).Rows(0).Item("MAX")) Then
                                ord = CType(dsRes.Tables(0).Rows(0).Item("MAX") + 1, Integer)
                            Else
                                ord = 1
                            End If
                        Else
                            ord = CType(objUtil.CheckTextEscape(displayed_value).ToString.Trim(""""c), Integer)

                            ' As for new customer ranks, any existing row with the requested ORD
                            ' moves the new rank to MAX(ORD) + 1.
                            str = "SELECT ORD FROM TBL_MST_RANK WHERE ORD = '" & ord & "'"

                            dsRes = New DataSet
                            Call sqlCn.SelectSql(str, dsRes)

                            If dsRes.Tables(0).Rows.Count > 0 Then
                                str = "SELECT MAX(ORD) as MAX FROM TBL_MST_RANK "

                                dsRes = New DataSet
                                Call sqlCn.SelectSql(str, dsRes)

                                If Not IsDBNull(dsRes.Tables(0).Rows(0).Item("MAX")) Then
                                    ord = CType(dsRes.Tables(0).Rows(0).Item("MAX") + 1, Integer)
                                Else
                                    ord = 1
                                End If
                            End If
                        End If

                        sqlSb.Append(" INSERT INTO TBL_MST_RANK ")
                        sqlSb.Append(" (")
                        sqlSb.Append(" RANK_CD,")
                        sqlSb.Append(" RANK_NAME, ")
                        sqlSb.Append(" EXPLANATION, ")
                        sqlSb.Append(" ORD ")
                        sqlSb.Append(" )")
                        sqlSb.Append(" VALUES ")
                        sqlSb.Append(" (")
                        sqlSb.Append(" '" & objUtil.CheckTextEscape(max).ToString.Trim(""""c) & "',")
                        sqlSb.Append(" '" & objUtil.CheckTextEscape(standard_1).ToString.Trim(""""c) & "',")
                        sqlSb.Append(" '" & objUtil.CheckTextEscape(standard_2).ToString.Trim(""""c) & "',")
                        sqlSb.Append(" '" & ord & "'")
                        sqlSb.Append(" )")

                        Return sqlSb.ToString
                    End If
                ' The earlier format check limits the selector to "0"–"4", each of which has its
                ' own branch above.
                Case Else
                    Return ""
            End Select
        End If

        ' Reached in register mode when a length or number check failed. Those failures were
        ' already logged, so nothing is registered.
        Return ""

    End Function

#End Region

End Class
