Partial Public Class ErrCheck

    ''' <summary>
    ''' Checks the length of each column of one parsed CSV row against a fixed per-column limit,
    ''' writing one log line per violation and clearing ret. The caller must set ret to True
    ''' beforehand, because this method only ever assigns False, so a row with no violations leaves
    ''' ret untouched. Checking does not stop at the first failure, so a row with three over-long
    ''' columns produces three log lines. csvRecord must hold at least 31 elements because index 30
    ''' is read; a shorter array throws IndexOutOfRangeException, and a Nothing element throws on
    ''' ToString.
    ''' </summary>
    Public Sub CheckLengthSalesSlip(ByRef csvRecord() As String, ByRef myLog As CalbeVel.Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' A fresh Util instance is created on every call and used only for CheckLength, so no
        ' state carries over from one row to the next.
        Dim myUtil As New CalbeVel.Util

        '文字列長チェック
        Dim str_CustomerName As String = csvRecord(0).ToString
        ' Trim(Chr(34)) strips double-quote characters from both ends only, so a field read as
        ' "ABC" with its quotes counts as 3 characters rather than 5. Quotes inside the value are
        ' kept and do count toward the limit.
        str_CustomerName = str_CustomerName.Trim(Chr(34))
        ' Each block treats a False from CheckLength as the column being over its limit. The
        ' number passed here is repeated in the log message, so changing a limit means changing
        ' both places in that block.
        If myUtil.CheckLength(str_CustomerName, 40) = False Then
            Dim buf As String
            ' The row number in brackets is rowNumber plus one, so a caller passing zero-based
            ' index 0 gets [1] in the log. TimeString appends the current system time.
            buf = "逸注情報：顧客氏名の文字数が制限(40)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ' Setting ret to False is the only signal this method gives the caller. The message
            ' says the row was skipped, but the skipping itself is left to whoever reads ret.
            ret = False
        End If

        ' Both telephone columns, indices 1 and 2, share the limit of 15 characters.
        Dim str_CustomerTel1 As String = csvRecord(1).ToString
        str_CustomerTel1 = str_CustomerTel1.Trim(Chr(34))
        If myUtil.CheckLength(str_CustomerTel1, 15) = False Then
            Dim buf As String
            buf = "逸注情報：顧客電話番号1の文字数が制限(15)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_PropertyTel As String = csvRecord(2).ToString
        str_PropertyTel = str_PropertyTel.Trim(Chr(34))
        If myUtil.CheckLength(str_PropertyTel, 15) = False Then
            Dim buf As String
            buf = "逸注情報：物件電話番号の文字数が制限(15)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_ReceptionDate As String = csvRecord(3).ToString
        str_ReceptionDate = str_ReceptionDate.Trim(Chr(34))
        ' The date columns at indices 3, 12, 17, 20, 21 and 28 are checked only for length, up to
        ' 10 characters. Their format and validity are not examined here.
        If myUtil.CheckLength(str_ReceptionDate, 10) = False Then
            Dim buf As String
            buf = "逸注情報：受付日の文字数が制限(10)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_ReceptionName1 As String = csvRecord(4).ToString
        str_ReceptionName1 = str_ReceptionName1.Trim(Chr(34))
        ' The person and group name columns, together with category, rank, construction type and
        ' competitor at indices 8, 9, 10 and 29, all share the limit of 25.
        If myUtil.CheckLength(str_ReceptionName1, 25) = False Then
            Dim buf As String
            buf = "逸注情報：受付担当者の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_ReceptionGroupName1 As String = csvRecord(5).ToString
        str_ReceptionGroupName1 = str_ReceptionGroupName1.Trim(Chr(34))
        If myUtil.CheckLength(str_ReceptionGroupName1, 25) = False Then
            Dim buf As String
            buf = "逸注情報：受付担当者グループ名の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_SalesPersonName As String = csvRecord(6).ToString
        str_SalesPersonName = str_SalesPersonName.Trim(Chr(34))
        If myUtil.CheckLength(str_SalesPersonName, 25) = False Then
            Dim buf As String
            buf = "逸注情報：営業担当者の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_SalesGroupName As String = csvRecord(7).ToString
        str_SalesGroupName = str_SalesGroupName.Trim(Chr(34))
        If myUtil.CheckLength(str_SalesGroupName, 25) = False Then
            Dim buf As String
            buf = "逸注情報：営業担当者グループ名の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_InquiryCategory As String = csvRecord(8).ToString
        str_InquiryCategory = str_InquiryCategory.Trim(Chr(34))
        If myUtil.CheckLength(str_InquiryCategory, 25) = False Then
            Dim buf As String
            buf = "逸注情報：引合区分の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_InquiryRank As String = csvRecord(9).ToString
        str_InquiryRank = str_InquiryRank.Trim(Chr(34))
        If myUtil.CheckLength(str_InquiryRank, 25) = False Then
            Dim buf As String
            buf = "逸注情報：引合ランクの文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_ConstType As String = csvRecord(10).ToString
        str_ConstType = str_ConstType.Trim(Chr(34))
        If myUtil.CheckLength(str_ConstType, 25) = False Then
            Dim buf As String
            buf = "逸注情報：工事形態の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_InquiryMemo As String = csvRecord(11).ToString
        str_InquiryMemo = str_InquiryMemo.Trim(Chr(34))
        ' The memo columns at indices 11, 15 and 26 allow up to 200 characters, the largest limit
        ' in this method. The reason text at index 30 uses the same limit.
        If myUtil.CheckLength(str_InquiryMemo, 200) = False Then
            Dim buf As String
            buf = "逸注情報：引合メモの文字数が制限(200)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_SurveyDate As String = csvRecord(12).ToString
        str_SurveyDate = str_SurveyDate.Trim(Chr(34))
        If myUtil.CheckLength(str_SurveyDate, 10) = False Then
            Dim buf As String
            buf = "逸注情報：現場調査日の文字数が制限(10)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_SurveyPersonName As String = csvRecord(13).ToString
        str_SurveyPersonName = str_SurveyPersonName.Trim(Chr(34))
        If myUtil.CheckLength(str_SurveyPersonName, 25) = False Then
            Dim buf As String
            buf = "逸注情報：現場調査担当者の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_SurveyGroupName As String = csvRecord(14).ToString
        str_SurveyGroupName = str_SurveyGroupName.Trim(Chr(34))
        If myUtil.CheckLength(str_SurveyGroupName, 25) = False Then
            Dim buf As String
            buf = "逸注情報：現場調査担当者グループ名の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_SurveyMemo As String = csvRecord(15).ToString
        str_SurveyMemo = str_SurveyMemo.Trim(Chr(34))
        If myUtil.CheckLength(str_SurveyMemo, 200) = False Then
            Dim buf As String
            buf = "逸注情報：現場調査メモの文字数が制限(200)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_Construction As String = csvRecord(16).ToString
        str_Construction = str_Construction.Trim(Chr(34))
        ' The construction name at index 16 allows 50 characters. That sits between the 25 used
        ' for names and the 200 used for memos.
        If myUtil.CheckLength(str_Construction, 50) = False Then
            Dim buf As String
            buf = "逸注情報：工事名の文字数が制限(50)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_EstimateDate As String = csvRecord(17).ToString
        str_EstimateDate = str_EstimateDate.Trim(Chr(34))
        If myUtil.CheckLength(str_EstimateDate, 10) = False Then
            Dim buf As String
            buf = "逸注情報：見積り日の文字数が制限(10)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_EstimatePersonName As String = csvRecord(18).ToString
        str_EstimatePersonName = str_EstimatePersonName.Trim(Chr(34))
        If myUtil.CheckLength(str_EstimatePersonName, 25) = False Then
            Dim buf As String
            buf = "逸注情報：見積り担当者の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_EstimateGroupName As String = csvRecord(19).ToString
        str_EstimateGroupName = str_EstimateGroupName.Trim(Chr(34))
        If myUtil.CheckLength(str_EstimateGroupName, 25) = False Then
            Dim buf As String
            buf = "逸注情報：見積り担当者グループ名の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_ReceiptScheduleDate As String = csvRecord(20).ToString
        str_ReceiptScheduleDate = str_ReceiptScheduleDate.Trim(Chr(34))
        If myUtil.CheckLength(str_ReceiptScheduleDate, 10) = False Then
            Dim buf As String
            buf = "逸注情報：受注予定日の文字数が制限(10)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_ConstCompletionDate As String = csvRecord(21).ToString
        str_ConstCompletionDate = str_ConstCompletionDate.Trim(Chr(34))
        If myUtil.CheckLength(str_ConstCompletionDate, 10) = False Then
            Dim buf As String
            buf = "逸注情報：見積時工事完了予定日の文字数が制限(10)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_EstimatePrice As String = csvRecord(22).ToString
        str_EstimatePrice = str_EstimatePrice.Trim(Chr(34))
        ' The two amount columns at indices 22 and 23 are limited to 8 characters of text, so this
        ' counts characters and not numeric size. Any sign or separator characters in the field
        ' count toward the 8.
        If myUtil.CheckLength(str_EstimatePrice, 8) = False Then
            Dim buf As String
            buf = "逸注情報：見積り金額の文字数が制限(8)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_EstimateCost As String = csvRecord(23).ToString
        str_EstimateCost = str_EstimateCost.Trim(Chr(34))
        If myUtil.CheckLength(str_EstimateCost, 8) = False Then
            Dim buf As String
            buf = "逸注情報：見積時原価の文字数が制限(8)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        ' The index jumps from 23 to 26 here. Columns 24 and 25 are not length-checked by this
        ' method, so values there pass through regardless of their length.
        Dim str_EstimateMemo As String = csvRecord(26).ToString
        str_EstimateMemo = str_EstimateMemo.Trim(Chr(34))
        If myUtil.CheckLength(str_EstimateMemo, 200) = False Then
            Dim buf As String
            buf = "逸注情報：見積りメモの文字数が制限(200)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_KChumonType As String = csvRecord(27).ToString
        str_KChumonType = str_KChumonType.Trim(Chr(34))
        ' Index 27 has the tightest limit in the method, 6 characters.
        If myUtil.CheckLength(str_KChumonType, 6) = False Then
            Dim buf As String
            buf = "逸注情報：逸注区分の文字数が制限(6)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_KChumonDate As String = csvRecord(28).ToString
        str_KChumonDate = str_KChumonDate.Trim(Chr(34))
        If myUtil.CheckLength(str_KChumonDate, 10) = False Then
            Dim buf As String
            buf = "逸注情報：逸注日の文字数が制限(10)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_CompetitionName As String = csvRecord(29).ToString
        str_CompetitionName = str_CompetitionName.Trim(Chr(34))
        If myUtil.CheckLength(str_CompetitionName, 25) = False Then
            Dim buf As String
            buf = "逸注情報：競合先の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If

        Dim str_KChumonMemo As String = csvRecord(30).ToString
        str_KChumonMemo = str_KChumonMemo.Trim(Chr(34))
        ' This last check still runs even when an earlier column has already failed. A ret of
        ' False reaching the caller can therefore reflect any one or more of the 29 checks, and
        ' only the log shows which columns were too long.
        If myUtil.CheckLength(str_KChumonMemo, 200) = False Then
            Dim buf As String
            buf = "逸注情報：逸注理由の文字数が制限(200)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, buf)
            ret = False
        End If
    End Sub

End Class
