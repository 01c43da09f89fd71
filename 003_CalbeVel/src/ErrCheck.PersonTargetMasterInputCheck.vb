' Validates one row of person target master CSV data before it is registered, logging one Japanese
' message per failed check and returning False if any check failed. The row must hold exactly 27
' fields: a fiscal year, a person name and a group name, then twelve gross-profit amounts and
' twelve sales amounts, each running April through March. Only a wrong field count stops the
' checks early. Otherwise every field is checked in three passes (required, length, then numeric
' format), so a single row can add several lines to the log in myLog/logDir.
Partial Public Class ErrCheck

    '***********************************************
    '機能:マスタ情報のデータが期待値と異なっているかチェックする
    '引数:sqlCn
    '     csvRecord
    '     myLog
    '     logDir
    '     rowNumber
    '戻り値:True=エラーなし、False=エラーあり
    '***********************************************
    Public Function InputCheckForMstPersonTarget(ByRef sqlCn As BaseQuery, _
                                                 ByRef csvRecord() As String, _
                                                 ByRef myLog As Log, _
                                                 ByRef logDir As String, _
                                                 ByRef rowNumber As Integer) As Boolean
        ' Starts as True and is only ever set to False. Checks after a failure still run, so every
        ' problem in the row is logged in one call rather than only the first.
        Dim ret As Boolean = True
        ' Helper supplying CheckLength and CheckSubNum, which the length and format passes below
        ' rely on.
        Dim ut As New Util
        Dim nendo As String
        Dim tantoName As String
        Dim tantoGroup As String
        ' Twelve gross-profit and twelve sales fields, held as raw strings because they are only
        ' checked here, never converted to numbers.
        Dim arari04 As String
        Dim arari05 As String
        Dim arari06 As String
        Dim arari07 As String
        Dim arari08 As String
        Dim arari09 As String
        Dim arari10 As String
        Dim arari11 As String
        Dim arari12 As String
        Dim arari01 As String
        Dim arari02 As String
        Dim arari03 As String
        Dim uriage04 As String
        Dim uriage05 As String
        Dim uriage06 As String
        Dim uriage07 As String
        Dim uriage08 As String
        Dim uriage09 As String
        Dim uriage10 As String
        Dim uriage11 As String
        Dim uriage12 As String
        Dim uriage01 As String
        Dim uriage02 As String
        Dim uriage03 As String
        Dim errStr As String

        '固定値
        If Not UBound(csvRecord) = 26 Then
            ' UBound 26 means exactly 27 elements, indexes 0 through 26. Short and long rows are
            ' both rejected. The early return keeps the fixed indexes below from running past the
            ' end of a short array. A Nothing array makes UBound throw before this line is
            ' reached. Log lines show rowNumber + 1 and the current TimeString, so a rowNumber of
            ' 0 is written as "[1]".
            errStr = "担当者目標マスタ情報：CSVファイルは正しくありません。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            Return False
        End If

        '入力は必須
        nendo = csvRecord(0)
        ' Only the year, name and group (columns 0 to 2) are required. No emptiness check is made
        ' on the 24 amount columns, so whether an empty amount is accepted depends only on
        ' CheckLength and CheckSubNum.
        If nendo = "" Then
            errStr = "担当者目標マスタ情報：年度が入力されてません。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        ' An empty name is logged here and still goes through the length pass below, so it may add
        ' further log lines.
        tantoName = csvRecord(1)
        If tantoName = "" Then
            errStr = "担当者目標マスタ情報：担当者名が入力されてません。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        ' Same pattern as the name: an empty value sets ret to False but does not skip the later
        ' checks.
        tantoGroup = csvRecord(2)
        If tantoGroup = "" Then
            errStr = "担当者目標マスタ情報：担当者グループ名が入力されてません。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        '文字列長チェック
        If Not ut.CheckLength(nendo, 4) Then
            ' Length limits are 4 for the year, 25 for the name and group, and 8 for every amount.
            ' The number in each message has to be kept in step with the limit passed to
            ' CheckLength.
            errStr = "担当者目標マスタ情報：年度の文字数が制限(4)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckLength(tantoName, 25) Then
            errStr = "担当者目標マスタ情報：担当者名の文字数が制限(25)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckLength(tantoGroup, 25) Then
            errStr = "担当者目標マスタ情報：担当者グループ名の文字数が制限(25)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        ' Columns 3 to 14 are gross profit, in the order April, May, …, December, January,
        ' February, March. Index 3 is April and index 14 is March.
        arari04 = csvRecord(3)
        If Not ut.CheckLength(arari04, 8) Then
            errStr = "担当者目標マスタ情報：粗利額（４月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        arari05 = csvRecord(4)
        If Not ut.CheckLength(arari05, 8) Then
            errStr = "担当者目標マスタ情報：粗利額（５月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        arari06 = csvRecord(5)
        If Not ut.CheckLength(arari06, 8) Then
            errStr = "担当者目標マスタ情報：粗利額（６月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        arari07 = csvRecord(6)
        If Not ut.CheckLength(arari07, 8) Then
            errStr = "担当者目標マスタ情報：粗利額（７月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        arari08 = csvRecord(7)
        If Not ut.CheckLength(arari08, 8) Then
            errStr = "担当者目標マスタ情報：粗利額（８月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        arari09 = csvRecord(8)
        If Not ut.CheckLength(arari09, 8) Then
            errStr = "担当者目標マスタ情報：粗利額（９月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        arari10 = csvRecord(9)
        If Not ut.CheckLength(arari10, 8) Then
            errStr = "担当者目標マスタ情報：粗利額（１０月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        arari11 = csvRecord(10)
        If Not ut.CheckLength(arari11, 8) Then
            errStr = "担当者目標マスタ情報：粗利額（１１月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        arari12 = csvRecord(11)
        If Not ut.CheckLength(arari12, 8) Then
            errStr = "担当者目標マスタ情報：粗利額（１２月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        arari01 = csvRecord(12)
        If Not ut.CheckLength(arari01, 8) Then
            errStr = "担当者目標マスタ情報：粗利額（１月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        arari02 = csvRecord(13)
        If Not ut.CheckLength(arari02, 8) Then
            errStr = "担当者目標マスタ情報：粗利額（２月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        arari03 = csvRecord(14)
        If Not ut.CheckLength(arari03, 8) Then
            errStr = "担当者目標マスタ情報：粗利額（３月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        ' Columns 15 to 26 are sales, in the same April-to-March order. Index 15 is April and
        ' index 26 is March.
        uriage04 = csvRecord(15)
        If Not ut.CheckLength(uriage04, 8) Then
            errStr = "担当者目標マスタ情報：売上額（４月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        uriage05 = csvRecord(16)
        If Not ut.CheckLength(uriage05, 8) Then
            errStr = "担当者目標マスタ情報：売上額（５月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        uriage06 = csvRecord(17)
        If Not ut.CheckLength(uriage06, 8) Then
            errStr = "担当者目標マスタ情報：売上額（６月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        uriage07 = csvRecord(18)
        If Not ut.CheckLength(uriage07, 8) Then
            errStr = "担当者目標マスタ情報：売上額（７月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        uriage08 = csvRecord(19)
        If Not ut.CheckLength(uriage08, 8) Then
            errStr = "担当者目標マスタ情報：売上額（８月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        uriage09 = csvRecord(20)
        If Not ut.CheckLength(uriage09, 8) Then
            errStr = "担当者目標マスタ情報：売上額（９月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        uriage10 = csvRecord(21)
        If Not ut.CheckLength(uriage10, 8) Then
            errStr = "担当者目標マスタ情報：売上額（１０月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        uriage11 = csvRecord(22)
        If Not ut.CheckLength(uriage11, 8) Then
            errStr = "担当者目標マスタ情報：売上額（１１月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        uriage12 = csvRecord(23)
        If Not ut.CheckLength(uriage12, 8) Then
            errStr = "担当者目標マスタ情報：売上額（１２月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        uriage01 = csvRecord(24)
        If Not ut.CheckLength(uriage01, 8) Then
            errStr = "担当者目標マスタ情報：売上額（１月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        uriage02 = csvRecord(25)
        If Not ut.CheckLength(uriage02, 8) Then
            errStr = "担当者目標マスタ情報：売上額（２月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        ' Last column (index 26), matching the UBound of 26 required at the top.
        uriage03 = csvRecord(26)
        If Not ut.CheckLength(uriage03, 8) Then
            errStr = "担当者目標マスタ情報：売上額（３月）の文字数が制限(8)を超えています。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        '数値フォーマットのチェック
        If Not ut.CheckSubNum(nendo) Then
            ' Format pass for the year. When CheckSubNum rejects it, the ElseIf is skipped, so a
            ' bad year logs this message only once.
            errStr = "担当者目標マスタ情報：年度のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        ElseIf Not nendo.Length = 4 Then
            ' Runs only when CheckSubNum accepted the year, and requires exactly 4 characters.
            ' Together with the length-4 limit above, this makes the length exactly 4. For
            ' example, "24" passes the length check (2 ≤ 4) but is logged here if CheckSubNum
            ' accepts it. The message text matches the one above, so the log does not show which
            ' of the two year checks failed.
            errStr = "担当者目標マスタ情報：年度のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        ' Format pass for the twelve gross-profit amounts. Unlike the year, they have no
        ' exact-length rule, so any string of up to 8 characters that CheckSubNum accepts passes.
        If Not ut.CheckSubNum(arari04) Then
            errStr = "担当者目標マスタ情報：粗利額（４月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(arari05) Then
            errStr = "担当者目標マスタ情報：粗利額（５月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(arari06) Then
            errStr = "担当者目標マスタ情報：粗利額（６月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(arari07) Then
            errStr = "担当者目標マスタ情報：粗利額（７月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(arari08) Then
            errStr = "担当者目標マスタ情報：粗利額（８月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(arari09) Then
            errStr = "担当者目標マスタ情報：粗利額（９月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(arari10) Then
            errStr = "担当者目標マスタ情報：粗利額（１０月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(arari11) Then
            errStr = "担当者目標マスタ情報：粗利額（１１月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(arari12) Then
            errStr = "担当者目標マスタ情報：粗利額（１２月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(arari01) Then
            errStr = "担当者目標マスタ情報：粗利額（１月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(arari02) Then
            errStr = "担当者目標マスタ情報：粗利額（２月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(arari03) Then
            errStr = "担当者目標マスタ情報：粗利額（３月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        ' Format pass for the twelve sales amounts, using the same single CheckSubNum test as the
        ' gross-profit fields.
        If Not ut.CheckSubNum(uriage04) Then
            errStr = "担当者目標マスタ情報：売上額（４月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(uriage05) Then
            errStr = "担当者目標マスタ情報：売上額（５月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(uriage06) Then
            errStr = "担当者目標マスタ情報：売上額（６月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(uriage07) Then
            errStr = "担当者目標マスタ情報：売上額（７月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(uriage08) Then
            errStr = "担当者目標マスタ情報：売上額（８月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(uriage09) Then
            errStr = "担当者目標マスタ情報：売上額（９月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(uriage10) Then
            errStr = "担当者目標マスタ情報：売上額（１０月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(uriage11) Then
            errStr = "担当者目標マスタ情報：売上額（１１月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(uriage12) Then
            errStr = "担当者目標マスタ情報：売上額（１２月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(uriage01) Then
            errStr = "担当者目標マスタ情報：売上額（１月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        If Not ut.CheckSubNum(uriage02) Then
            errStr = "担当者目標マスタ情報：売上額（２月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        ' Final check. A value that is both too long and badly formatted is logged twice, once in
        ' the length pass and once here.
        If Not ut.CheckSubNum(uriage03) Then
            errStr = "担当者目標マスタ情報：売上額（３月）のフォーマットに不備があります。登録をスキップしました。[" & CStr(rowNumber + 1) & "](" & TimeString & ")"
            myLog.writeLog(logDir, errStr)
            ret = False
        End If

        ' True only if no check above set ret to False. Callers get no list of the failed fields;
        ' the details exist only in the log written through myLog.
        Return ret
    End Function

End Class
