' Validates one CSV record either as introducer data or as inquiry and negotiation data, reading
' each field at a fixed column index. Each check strips leading and trailing double-quote
' characters, tests the value, and on failure logs the field and the row, then sets the shared ret
' flag to False. Both methods keep checking after a failure, so one call logs every bad field in
' the row. Neither method ever sets ret to True, so the caller must set it to True beforehand and
' read it afterwards. CheckFormatIntroducer hands the format tests to Util, while CheckMstSales
' only tests whether a field is empty.
Partial Public Class ErrCheck

    ''' <summary>
    ''' 紹介者情報のデータフォーマット(桁数・型)を検証
    ''' </summary>
    Public Sub CheckFormatIntroducer(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' Eleven columns are checked here (1, 2, 5, 8, 9, 10, 16, 19, 20, 21, 22). Index 22 is
        ' read, so the array must hold at least 23 fields, or an IndexOutOfRangeException is
        ' raised. Calling ToString on a field that is Nothing throws a NullReferenceException.
        Dim util As New Util
        ' Reused for each column. Trim(Chr(&H22)) removes only surrounding double quotes, not
        ' spaces: "03-1234" in quotes becomes 03-1234, while a value padded with spaces keeps its
        ' spaces.
        Dim checkStr As String

        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(1).ToString.Trim(Chr(&H22))
        '顧客電話番号1のフォーマットチェック
        If util.CheckPhoneFormat(checkStr) = False Then
            ' The bracketed row is rowNumber + 1, so rowNumber 0 is logged as [1]. TimeString adds
            ' the current time. The text says the record was skipped, but this method only logs
            ' and clears ret.
            myLog.writeLog(logDir, "紹介者情報：顧客電話番号1のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(2).ToString.Trim(Chr(&H22))
        '顧客コードのフォーマットチェック(数値)
        If util.CheckSubNum(checkStr) = False Then
            ' Column 2 goes through CheckSubNum, unlike the phone and zip checks around it.
            myLog.writeLog(logDir, "紹介者情報：顧客コードのフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(5).ToString.Trim(Chr(&H22))
        '郵便番号のフォーマットチェック
        If util.CheckSubZipCodeFormat(checkStr) = False Then
            myLog.writeLog(logDir, "紹介者情報：郵便番号のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(8).ToString.Trim(Chr(&H22))
        '電話番号1のフォーマットチェック
        If util.CheckPhoneFormat(checkStr) = False Then
            ' Column 8 uses CheckPhoneFormat, the same function as column 1. Columns 9, 10, 19, 20
            ' and 21 use CheckSubPhoneFormat instead.
            myLog.writeLog(logDir, "紹介者情報：電話番号1のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(9).ToString.Trim(Chr(&H22))
        '電話番号2のフォーマットチェック
        If util.CheckSubPhoneFormat(checkStr) = False Then
            myLog.writeLog(logDir, "紹介者情報：電話番号2のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(10).ToString.Trim(Chr(&H22))
        'FAXのフォーマットチェック
        If util.CheckSubPhoneFormat(checkStr) = False Then
            myLog.writeLog(logDir, "紹介者情報：FAXのフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If

        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(16).ToString.Trim(Chr(&H22))
        '勤務先郵便番号のフォーマットチェック
        If util.CheckSubZipCodeFormat(checkStr) = False Then
            ' Column 16 uses the same zip function as column 5. Each failure writes its own log
            ' line, so both can appear for one row.
            myLog.writeLog(logDir, "紹介者情報：勤務先郵便番号のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(19).ToString.Trim(Chr(&H22))
        '勤務先電話番号のフォーマットチェック
        If util.CheckSubPhoneFormat(checkStr) = False Then
            myLog.writeLog(logDir, "紹介者情報：勤務先電話番号のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(20).ToString.Trim(Chr(&H22))
        '勤務先直通電話のフォーマットチェック
        If util.CheckSubPhoneFormat(checkStr) = False Then
            myLog.writeLog(logDir, "紹介者情報：勤務先直通電話のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(21).ToString.Trim(Chr(&H22))
        '勤務先FAXのフォーマットチェック
        If util.CheckSubPhoneFormat(checkStr) = False Then
            myLog.writeLog(logDir, "紹介者情報：勤務先FAXのフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(22).ToString.Trim(Chr(&H22))
        '勤務先メールアドレスのフォーマットチェック
        If util.CheckSubMailFormat(checkStr) = False Then
            ' After this last check, ret is False if any of the eleven checks failed. Otherwise it
            ' keeps the value the caller passed in.
            myLog.writeLog(logDir, "紹介者情報：勤務先メールアドレスのフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If

    End Sub
    ''' <summary>
    ''' 引合・折衝中情報の必須項目の入力を検証
    ''' </summary>
    Public Sub CheckMstSales(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' This method reads indexes 1 through 10, then 22 and 23. Indexes 11 to 21 are not looked
        ' at. The record must hold at least 24 fields.
        Dim util As New Util
        ' Here "empty" means empty after quote trimming. A field made only of two double quotes
        ' becomes empty and fails. A field of spaces passes, because spaces are not trimmed.
        Dim checkStr As String

        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(1).ToString.Trim(Chr(&H22))
        '顧客電話番号1の入力チェック
        If checkStr = "" Then
            ' The row number is shifted by one, as in the introducer messages. ret is only ever
            ' cleared, so a False from an earlier check stays False.
            myLog.writeLog(logDir, "引合・折衝中情報：顧客電話番号1が入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(2).ToString.Trim(Chr(&H22))
        '物件電話番号の入力チェック
        If checkStr = "" Then
            myLog.writeLog(logDir, "引合・折衝中情報：物件電話番号が入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(3).ToString.Trim(Chr(&H22))
        '受付日が入力されていない場合
        If checkStr = "" Then
            myLog.writeLog(logDir, "引合・折衝中情報：受付日が入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If

        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(4).ToString.Trim(Chr(&H22))
        '受付担当者が入力されていない場合
        If checkStr = "" Then
            ' Indexes 4 and 5 are checked separately, so a row missing both the person and the
            ' group gets two log lines.
            myLog.writeLog(logDir, "引合・折衝中情報：受付担当者が入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(5).ToString.Trim(Chr(&H22))
        '受付担当者グループ名が入力されていない場合
        If checkStr = "" Then
            myLog.writeLog(logDir, "引合・折衝中情報：受付担当者グループ名が入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(6).ToString.Trim(Chr(&H22))
        '営業担当者が入力されていない場合
        If checkStr = "" Then
            myLog.writeLog(logDir, "引合・折衝中情報：営業担当者が入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(7).ToString.Trim(Chr(&H22))
        '営業担当者グループ名が入力されていない場合
        If checkStr = "" Then
            myLog.writeLog(logDir, "引合・折衝中情報：営業担当者グループ名が入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(10).ToString.Trim(Chr(&H22))
        '工事形態が入力されていない場合
        If checkStr = "" Then
            ' Index 10 is checked before 8 and 9. For one row, the 工事形態 message is therefore
            ' logged before the 引合区分 and ランク messages.
            myLog.writeLog(logDir, "引合・折衝中情報：工事形態が入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(8).ToString.Trim(Chr(&H22))
        '引合区分が入力されていない場合
        If checkStr = "" Then
            myLog.writeLog(logDir, "引合・折衝中情報：引合区分が入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If
        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(9).ToString.Trim(Chr(&H22))
        'ランクが入力されていない場合
        If checkStr = "" Then
            myLog.writeLog(logDir, "引合・折衝中情報：ランクが入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If

        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(22).ToString.Trim(Chr(&H22))
        '見積もり金額の入力チェック
        If checkStr = "" Then
            ' Only presence is tested for the amount at index 22 and the cost at index 23. A
            ' non-numeric value passes this method.
            myLog.writeLog(logDir, "引合・折衝中情報：見積り金額が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If

        'レコード内の前後に存在する""を除去する
        checkStr = csvRecord(23).ToString.Trim(Chr(&H22))
        '原価の入力チェック
        If checkStr = "" Then
            ' After this twelfth check, ret is False if any check failed. Otherwise it keeps its
            ' incoming value.
            myLog.writeLog(logDir, "引合・折衝中情報：原価が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
            'エラーフラグセット
            ret = False
        End If

    End Sub

End Class
