' Validates one parsed CSV row of stop/postpone sales data (中止・延期情報) in two passes. One pass
' compares each field with a character limit; the other checks phone, date, number and status
' formats through Util helpers. Both subs read fields by fixed index from csvRecord and strip
' surrounding double quotes. For each failed check they write a Japanese message through myLog
' into logDir and set ret to False. Neither sub ever sets ret to True or stops early, so the
' caller must start ret as True, and one bad row can log several messages.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class ErrCheck

    '****************************************
    '* 中止・延期情報の各データLENGTHチェック
    '****************************************
    Public Sub CheckLengthSalesStopPostpone(ByRef csvRecord() As String, _
                                            ByRef myLog As Log, _
                                            ByRef logDir As String, _
                                            ByRef rowNumber As Integer, _
                                            ByRef ret As Boolean)

        ' A new Util is created on each call. Every limit in this sub is enforced through
        ' Util.CheckLength, and a False result from it is reported as the field exceeding the
        ' limit written in the message.
        Dim util As New Util

        Dim name_CLIENT As String'顧客氏名
        Dim tel1_CLIENT1 As String'顧客電話１
        Dim tel1_PROPERTY As String'物件電話
        Dim dateAccept As String'受付日
        Dim nameStaffAccept As String'受付担当者
        Dim nameGroupStaffAccept As String'受付グループ
        Dim nameStaffSales As String'営業担当者
        Dim nameGroupStaffSales As String'営業グループ
        Dim classificationInquiry As String '引合区分
        Dim rankInquiry As String'引合ランク
        Dim classificationConstruction As String'工事形態
        Dim memoInquiry As String'引合メモ
        Dim dateInvestigate As String'現場調査日
        Dim nameStaffInvestigate As String'現場調査担当者
        Dim nameGroupStaffInvestigate As String '現場調査グループ
        Dim memoInvestigate As String '現場調査メモ
        Dim nameConstruction As String'工事名
        Dim dateEstimate As String'見積り日
        Dim nameStaffEstimate As String'見積担当者
        Dim nameGroupStaffEstimate As String '見積グループ
        Dim dateOrder As String '受注予定日
        Dim dateCompleted As String '工事完了予定日
        Dim amountEstimate As String'見積金額
        Dim costEstimate As String'見積原価
        Dim memoEstimate As String'見積メモ
        Dim status As String'ステータス
        Dim dateStopPostpone As String '中止延期日
        Dim memo As String'中止延期理由

        ' errMsg is overwritten by each failing check and written to the log immediately. Only the
        ' last message stays in the variable, but nothing reads it after the sub ends.
        Dim errMsg As String = ""

        'データ項目内の'"'を除去
        name_CLIENT = csvRecord(0).ToString.Trim(Chr(34))
        ' Trim(Chr(34)) removes double quotes only at both ends. A field read as "山田" becomes 山田,
        ' while quotes inside the text and surrounding spaces stay and count toward the limit of
        ' 40.
        If util.CheckLength(name_CLIENT, 40) = False Then
            ' The bracketed number is rowNumber + 1, so rowNumber 4 is logged as [5], followed by
            ' the current time from TimeString in parentheses.
            errMsg = "中止・延期情報：顧客氏名の文字数が制限(40)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ' ret is only ever lowered, never reset. Processing continues to the next field, so
            ' every over-long field of the row is logged, not just the first.
            ret = False
        End If

        ' Columns 1 and 2 (customer and property phone) share the limit 15. The same two indexes
        ' are checked again by CheckPhoneFormat in CheckFormatSalesStopPostpone.
        tel1_CLIENT1 = csvRecord(1).ToString.Trim(Chr(34))
        If util.CheckLength(tel1_CLIENT1, 15) = False Then
            errMsg = "中止・延期情報：顧客電話番号1の文字数が制限(15)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        tel1_PROPERTY = csvRecord(2).ToString.Trim(Chr(34))
        If util.CheckLength(tel1_PROPERTY, 15) = False Then
            errMsg = "中止・延期情報：物件電話番号の文字数が制限(15)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        ' Columns 3, 12, 17, 20, 21 and 28 are dates, and all share the limit 10. The same indexes
        ' are format-checked in CheckFormatSalesStopPostpone.
        dateAccept = csvRecord(3).ToString.Trim(Chr(34))
        If util.CheckLength(dateAccept, 10) = False Then
            errMsg = "中止・延期情報：受付日の文字数が制限(10)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        ' Staff and group name columns 4 to 7, 13, 14, 18 and 19 all use the limit 25.
        nameStaffAccept = csvRecord(4).ToString.Trim(Chr(34))
        If util.CheckLength(nameStaffAccept, 25) = False Then
            errMsg = "中止・延期情報：受付担当者の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        nameGroupStaffAccept = csvRecord(5).ToString.Trim(Chr(34))
        If util.CheckLength(nameGroupStaffAccept, 25) = False Then
            errMsg = "中止・延期情報：受付担当者グループ名の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        nameStaffSales = csvRecord(6).ToString.Trim(Chr(34))
        If util.CheckLength(nameStaffSales, 25) = False Then
            errMsg = "中止・延期情報：営業担当者の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        nameGroupStaffSales = csvRecord(7).ToString.Trim(Chr(34))
        If util.CheckLength(nameGroupStaffSales, 25) = False Then
            errMsg = "中止・延期情報：営業担当者グループ名の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        ' Inquiry classification, inquiry rank and construction type (columns 8 to 10) also use
        ' the limit 25.
        classificationInquiry = csvRecord(8).ToString.Trim(Chr(34))
        If util.CheckLength(classificationInquiry, 25) = False Then
            errMsg = "中止・延期情報：引合区分の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        rankInquiry = csvRecord(9).ToString.Trim(Chr(34))
        If util.CheckLength(rankInquiry, 25) = False Then
            errMsg = "中止・延期情報：引合ランクの文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        classificationConstruction = csvRecord(10).ToString.Trim(Chr(34))
        If util.CheckLength(classificationConstruction, 25) = False Then
            errMsg = "中止・延期情報：工事形態の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        ' The memo columns 11, 15, 26 and 29 use the largest limit, 200. None of them is checked
        ' for format in the other sub.
        memoInquiry = csvRecord(11).ToString.Trim(Chr(34))
        If util.CheckLength(memoInquiry, 200) = False Then
            errMsg = "中止・延期情報：引合メモの文字数が制限(200)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        dateInvestigate = csvRecord(12).ToString.Trim(Chr(34))
        If util.CheckLength(dateInvestigate, 10) = False Then
            errMsg = "中止・延期情報：現場調査日の文字数が制限(10)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        nameStaffInvestigate = csvRecord(13).ToString.Trim(Chr(34))
        If util.CheckLength(nameStaffInvestigate, 25) = False Then
            errMsg = "中止・延期情報：現場調査担当者の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        nameGroupStaffInvestigate = csvRecord(14).ToString.Trim(Chr(34))
        If util.CheckLength(nameGroupStaffInvestigate, 25) = False Then
            errMsg = "中止・延期情報：現場調査担当者グループ名の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        memoInvestigate = csvRecord(15).ToString.Trim(Chr(34))
        If util.CheckLength(memoInvestigate, 200) = False Then
            errMsg = "中止・延期情報：現場調査メモの文字数が制限(200)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        ' The construction name in column 16 is the only field with the limit 50.
        nameConstruction = csvRecord(16).ToString.Trim(Chr(34))
        If util.CheckLength(nameConstruction, 50) = False Then
            errMsg = "中止・延期情報：工事名の文字数が制限(50)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        dateEstimate = csvRecord(17).ToString.Trim(Chr(34))
        If util.CheckLength(dateEstimate, 10) = False Then
            errMsg = "中止・延期情報：見積り日の文字数が制限(10)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        nameStaffEstimate = csvRecord(18).ToString.Trim(Chr(34))
        If util.CheckLength(nameStaffEstimate, 25) = False Then
            errMsg = "中止・延期情報：見積り担当者の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        nameGroupStaffEstimate = csvRecord(19).ToString.Trim(Chr(34))
        If util.CheckLength(nameGroupStaffEstimate, 25) = False Then
            errMsg = "中止・延期情報：見積り担当者グループ名の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        dateOrder = csvRecord(20).ToString.Trim(Chr(34))
        If util.CheckLength(dateOrder, 10) = False Then
            errMsg = "中止・延期情報：受注予定日の文字数が制限(10)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        dateCompleted = csvRecord(21).ToString.Trim(Chr(34))
        If util.CheckLength(dateCompleted, 10) = False Then
            errMsg = "中止・延期情報：見積時工事完了予定日の文字数が制限(10)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        ' The estimate amount and cost (columns 22 and 23) allow 8 characters.
        ' CheckFormatSalesStopPostpone later checks them with CheckSubNum.
        amountEstimate = csvRecord(22).ToString.Trim(Chr(34))
        If util.CheckLength(amountEstimate, 8) = False Then
            errMsg = "中止・延期情報：見積り金額の文字数が制限(8)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        costEstimate = csvRecord(23).ToString.Trim(Chr(34))
        If util.CheckLength(costEstimate, 8) = False Then
            errMsg = "中止・延期情報：見積時原価の文字数が制限(8)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        ' The index moves from 23 to 26, so columns 24 and 25 are not read by this sub. Any limits
        ' for them must come from elsewhere.
        memoEstimate = csvRecord(26).ToString.Trim(Chr(34))
        If util.CheckLength(memoEstimate, 200) = False Then
            errMsg = "中止・延期情報：見積りメモの文字数が制限(200)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        ' The status in column 27 allows only 2 characters. Its permitted values are checked
        ' separately by Util.CheckStopPostpone.
        status = csvRecord(27).ToString.Trim(Chr(34))
        If util.CheckLength(status, 2) = False Then
            errMsg = "中止・延期情報：ステータスの文字数が制限(2)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        dateStopPostpone = csvRecord(28).ToString.Trim(Chr(34))
        If util.CheckLength(dateStopPostpone, 10) = False Then
            errMsg = "中止・延期情報：中止延期日の文字数が制限(10)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        ' Index 29 is the highest one read, so csvRecord needs at least 30 elements. A shorter
        ' array throws IndexOutOfRangeException at the first missing index, after messages for
        ' earlier fields have already been logged.
        memo = csvRecord(29).ToString.Trim(Chr(34))
        If util.CheckLength(memo, 200) = False Then
            errMsg = "中止・延期情報：中止延期理由の文字数が制限(200)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If

    End Sub
    '****************************************
    '* 中止・延期情報の各データFORMATチェック
    '****************************************
    Public Sub CheckFormatSalesStopPostpone(ByRef csvRecord() As String, _
                                                  ByRef myLog As Log, _
                                                  ByRef logDir As String, _
                                                  ByRef rowNumber As Integer, _
                                                  ByRef ret As Boolean)

        ' This pass checks only the phone, date, numeric and status columns. Names and memos are
        ' limited by length alone in CheckLengthSalesStopPostpone.
        Dim util As New Util

        Dim tel1_CLIENT1 As String
        Dim tel1_PROPERTY As String
        Dim dateAccept As String
        Dim dateInvestigate As String
        Dim dateEstimate As String
        Dim dateOrder As String
        Dim dateCompleted As String
        Dim amountEstimate As String
        Dim costEstimate As String
        Dim status As String
        Dim dateStopPostpone As String
        Dim errMsg As String = ""

        '電話番号ﾌｫｰﾏｯﾄチェック
        tel1_CLIENT1 = csvRecord(1).ToString.Trim(Chr(34))
        ' Both phone columns go through the same CheckPhoneFormat call. A failure on column 1
        ' still lets column 2 be checked and logged.
        If util.CheckPhoneFormat(tel1_CLIENT1) = False Then
            errMsg = "中止・延期情報：顧客電話番号1のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        tel1_PROPERTY = csvRecord(2).ToString.Trim(Chr(34))
        If util.CheckPhoneFormat(tel1_PROPERTY) = False Then
            errMsg = "中止・延期情報：物件電話番号のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        '日付ﾌｫｰﾏｯﾄチェック
        dateAccept = csvRecord(3).ToString.Trim(Chr(34))
        ' Only the acceptance date uses CheckDateFormat; every other date here uses
        ' CheckSubDateFormat. Swapping the two helpers changes which rows pass.
        If util.CheckDateFormat(dateAccept) = False Then
            errMsg = "中止・延期情報：受付日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If

        dateInvestigate = csvRecord(12).ToString.Trim(Chr(34))
        ' The investigation date drives an extra rule. The staff and group columns are examined
        ' only when this date passes CheckSubDateFormat.
        If util.CheckSubDateFormat(dateInvestigate) = False Then
            errMsg = "中止・延期情報：現場調査日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        Else
            ' An empty investigation date that passes the format check skips the staff and group
            ' requirement. Any non-empty valid date makes columns 13 and 14 mandatory.
            If dateInvestigate <> "" Then
                ' Staff and group are checked independently. A row with a valid investigation date
                ' but neither value filled in logs two messages.
                Dim staff As String = csvRecord(13).ToString.Trim(Chr(34))
                If staff = "" Then
                    errMsg = "中止・延期情報：現場調査担当者が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
                    myLog.writeLog(logDir, errMsg)
                    ret = False
                End If

                Dim group As String = csvRecord(14).ToString.Trim(Chr(34))
                If group = "" Then
                    errMsg = "中止・延期情報：現場調査担当者グループ名が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
                    myLog.writeLog(logDir, errMsg)
                    ret = False
                End If
            End If
        End If

        ' Estimate, planned order and planned completion dates (columns 17, 20 and 21) each go
        ' through CheckSubDateFormat separately, with no cross-field rule between them.
        dateEstimate = csvRecord(17).ToString.Trim(Chr(34))
        If util.CheckSubDateFormat(dateEstimate) = False Then
            errMsg = "中止・延期情報：見積り日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        dateOrder = csvRecord(20).ToString.Trim(Chr(34))
        If util.CheckSubDateFormat(dateOrder) = False Then
            errMsg = "中止・延期情報：受注予定日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        dateCompleted = csvRecord(21).ToString.Trim(Chr(34))
        If util.CheckSubDateFormat(dateCompleted) = False Then
            errMsg = "中止・延期情報：見積時工事完了予定日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        '数値ﾌｫｰﾏｯﾄチェック
        amountEstimate = csvRecord(22).ToString.Trim(Chr(34))
        ' Amount and cost use CheckSubNum. Each column gets its own message and lowers ret on its
        ' own.
        If util.CheckSubNum(amountEstimate) = False Then
            errMsg = "中止・延期情報：見積り金額のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        costEstimate = csvRecord(23).ToString.Trim(Chr(34))
        If util.CheckSubNum(costEstimate) = False Then
            errMsg = "中止・延期情報：見積時原価のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        '中止・延期ﾌｫｰﾏｯﾄ
        status = csvRecord(27).ToString.Trim(Chr(34))
        ' The status must satisfy CheckStopPostpone. Its 2-character limit was already enforced by
        ' CheckLength in the other sub.
        If util.CheckStopPostpone(status) = False Then
            errMsg = "中止・延期情報：ステータスのフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If
        dateStopPostpone = csvRecord(28).ToString.Trim(Chr(34))
        ' The stop/postpone date is checked last. When every check passes, the sub returns without
        ' touching ret, leaving the caller's value in place.
        If util.CheckSubDateFormat(dateStopPostpone) = False Then
            errMsg = "中止・延期情報：中止延期日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, errMsg)
            ret = False
        End If

    End Sub

End Class
