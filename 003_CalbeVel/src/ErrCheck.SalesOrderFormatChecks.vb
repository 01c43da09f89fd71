Imports System.Data.SqlClient

Partial Public Class ErrCheck

#Region "フォーマットチェック"

    ''' <summary>
    ''' Checks the formats of one sales-order CSV row, which arrives as an already-split field
    ''' array. It only ever sets ret to False and never back to True, so the caller must set it to
    ''' True first and read it afterwards. No check stops the method early: every faulty field
    ''' writes its own log line, and one row can produce several messages. csvRecord needs at least
    ''' 42 elements, because index 41 is read without a length check. Columns 0, 4–11, 15–16, 18–19
    ''' and 24–26 are not examined here.
    ''' </summary>
    Sub CheckFormatSalesOrder(ByRef csvRecord As String(), ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)

        ' One Util instance provides every phone, date and number helper used below.
        Dim myUtil As Util = New Util

        ' Trim(ControlChars.Quote) removes only double-quote characters at both ends, not spaces.
        ' For example, "03-1234-5678" with its quotes becomes 03-1234-5678, while " 03" keeps its
        ' leading space.
        Dim customersTel1 As String = csvRecord(1).ToString.Trim(ControlChars.Quote)        '顧客電話番号1
        Dim propertysTel As String = csvRecord(2).ToString.Trim(ControlChars.Quote)         '物件電話番号
        Dim reception As String = csvRecord(3).ToString.Trim(ControlChars.Quote)            '受付日
        Dim investigationDate As String = csvRecord(12).ToString.Trim(ControlChars.Quote)   '現場調査日
        ' These start empty and are filled only when a survey date is present, so they stay empty
        ' for rows without one.
        Dim investigator As String = ""
        Dim invGroupName As String = ""

        ' The remaining fields are only declared here; each is read from its column just before
        ' its own check further down.
        Dim estimateDate As String                                                          '見積り日
        Dim orderPlanDate As String                                                         '受注予定日
        Dim estimatedCOD As String                                                          '見積時工事完了予定日
        Dim pricingEstimate As String                                                       '見積り金額
        Dim costEstimate As String                                                          '見積時原価
        Dim contractDate As String                                                          '受注日
        Dim startDate As String                                                             '着工日
        Dim estimatedDOC As String                                                          '工事完了予定日
        Dim plannedUntil1 As String                                                         '入金予定日１
        Dim amountDeposit1 As String                                                        '入金額１
        Dim plannedUntil2 As String                                                         '入金予定日２
        Dim amountDeposit2 As String                                                        '入金額２
        Dim plannedUntil3 As String                                                         '入金予定日３
        Dim amountDeposit3 As String                                                        '入金額３
        Dim plannedUntil4 As String                                                         '入金予定日４
        Dim amountDeposit4 As String                                                        '入金額４
        Dim plannedUntil5 As String                                                         '入金予定日５
        Dim amountDeposit5 As String                                                        '入金額５
        Dim orderAmount As String                                                           '最終受注金額
        Dim cost As String                                                                  '最終原価

#Region "必須チェック"
        '必須チェックはCheckInputNullSalesOrderで実施済み
#End Region

#Region "フォーマットチェック"

        ' Every check follows the same pattern: log the fault, clear ret, then carry on to the
        ' next field.
        If myUtil.CheckPhoneFormat(customersTel1) = False Then
            ' The log shows rowNumber + 1, so rowNumber 0 is logged as [1]; TimeString adds the
            ' current time of day.
            myLog.writeLog(logDir, "受注情報：顧客電話番号1のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        If myUtil.CheckPhoneFormat(propertysTel) = False Then
            myLog.writeLog(logDir, "受注情報：物件電話番号のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        ' The reception date goes through CheckDateFormat, while the survey date below uses
        ' CheckSubDateFormat, a different helper.
        If myUtil.CheckDateFormat(reception) = False Then
            myLog.writeLog(logDir, "受注情報：受付日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        ' When the survey date fails its format check, the survey staff columns 13 and 14 are not
        ' read or checked at all.
        If myUtil.CheckSubDateFormat(investigationDate) = False Then
            myLog.writeLog(logDir, "受注情報：現場調査日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        Else
            ' A blank survey date that got past CheckSubDateFormat reaches this branch but skips
            ' the staff checks, so the staff columns matter only when a date is given.
            If investigationDate <> "" Then
                investigator = csvRecord(13).ToString.Trim(ControlChars.Quote)      '現場調査担当者
                invGroupName = csvRecord(14).ToString.Trim(ControlChars.Quote)      '現場調査担当者グループ名

                ' The person and group checks are independent, so a row missing both gets two log
                ' lines.
                If investigator = "" Then
                    myLog.writeLog(logDir, "受注情報：現場調査担当者が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                    ret = False
                End If

                If invGroupName = "" Then
                    myLog.writeLog(logDir, "受注情報：現場調査担当者グループ名が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
                    ret = False
                End If
            End If
        End If

        ' Like the reception date, the estimate date and the contract date at column 27 use the
        ' CheckDateFormat helper; the other dates in this method use CheckSubDateFormat.
        estimateDate = csvRecord(17).ToString.Trim(ControlChars.Quote)      '見積り日
        If myUtil.CheckDateFormat(estimateDate) = False Then
            myLog.writeLog(logDir, "受注情報：見積り日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        ' Columns 18 and 19, which lie between the estimate date and this one, are not examined
        ' here.
        orderPlanDate = csvRecord(20).ToString.Trim(ControlChars.Quote)     '受注予定日
        If myUtil.CheckSubDateFormat(orderPlanDate) = False Then
            myLog.writeLog(logDir, "受注情報：受注予定日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        estimatedCOD = csvRecord(21).ToString.Trim(ControlChars.Quote)      '見積時工事完了予定日
        If myUtil.CheckSubDateFormat(estimatedCOD) = False Then
            myLog.writeLog(logDir, "受注情報：見積時工事完了予定日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        pricingEstimate = csvRecord(22).ToString.Trim(ControlChars.Quote)   '見積り金額
        ' The estimate amount, the estimate cost and the five deposit amounts all use CheckSubNum;
        ' the two final figures at the end use CheckSubMinusNum instead.
        If myUtil.CheckSubNum(pricingEstimate) = False Then
            myLog.writeLog(logDir, "受注情報：見積り金額のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        costEstimate = csvRecord(23).ToString.Trim(ControlChars.Quote)      '見積時原価
        If myUtil.CheckSubNum(costEstimate) = False Then
            myLog.writeLog(logDir, "受注情報：見積時原価のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        ' Columns 24 to 26 are skipped; checks resume at 27 and then run through every column up
        ' to 41 without gaps.
        contractDate = csvRecord(27).ToString.Trim(ControlChars.Quote)      '受注日
        If myUtil.CheckDateFormat(contractDate) = False Then
            myLog.writeLog(logDir, "受注情報：受注日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        startDate = csvRecord(28).ToString.Trim(ControlChars.Quote)         '着工日
        If myUtil.CheckSubDateFormat(startDate) = False Then
            myLog.writeLog(logDir, "受注情報：着工日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        estimatedDOC = csvRecord(29).ToString.Trim(ControlChars.Quote)      '工事完了予定日
        If myUtil.CheckSubDateFormat(estimatedDOC) = False Then
            myLog.writeLog(logDir, "受注情報：工事完了予定日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        ' The five payment plans sit in pairs of columns: for plan n, the date is at 28 + 2n and
        ' the amount at 29 + 2n. For example, plan 3 maps to columns 34 and 35. Each field is
        ' checked only on its own format, and the date and amount of a pair are not checked
        ' against each other.
        plannedUntil1 = csvRecord(30).ToString.Trim(ControlChars.Quote)     '入金予定日１
        If myUtil.CheckSubDateFormat(plannedUntil1) = False Then
            myLog.writeLog(logDir, "受注情報：入金予定日１のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        ' The amount's format is checked without regard to whether its paired date is filled in.
        amountDeposit1 = csvRecord(31).ToString.Trim(ControlChars.Quote)    '入金額１
        If myUtil.CheckSubNum(amountDeposit1) = False Then
            myLog.writeLog(logDir, "受注情報：入金額１のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        plannedUntil2 = csvRecord(32).ToString.Trim(ControlChars.Quote)     '入金予定日２
        If myUtil.CheckSubDateFormat(plannedUntil2) = False Then
            myLog.writeLog(logDir, "受注情報：入金予定日２のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        amountDeposit2 = csvRecord(33).ToString.Trim(ControlChars.Quote)    '入金額２
        If myUtil.CheckSubNum(amountDeposit2) = False Then
            myLog.writeLog(logDir, "受注情報：入金額２のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        plannedUntil3 = csvRecord(34).ToString.Trim(ControlChars.Quote)     '入金予定日３
        If myUtil.CheckSubDateFormat(plannedUntil3) = False Then
            myLog.writeLog(logDir, "受注情報：入金予定日３のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        amountDeposit3 = csvRecord(35).ToString.Trim(ControlChars.Quote)    '入金額３
        If myUtil.CheckSubNum(amountDeposit3) = False Then
            myLog.writeLog(logDir, "受注情報：入金額３のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        plannedUntil4 = csvRecord(36).ToString.Trim(ControlChars.Quote)     '入金予定日４
        If myUtil.CheckSubDateFormat(plannedUntil4) = False Then
            myLog.writeLog(logDir, "受注情報：入金予定日４のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        amountDeposit4 = csvRecord(37).ToString.Trim(ControlChars.Quote)    '入金額４
        If myUtil.CheckSubNum(amountDeposit4) = False Then
            myLog.writeLog(logDir, "受注情報：入金額４のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        ' This fifth pair, at columns 38 and 39, is the last of the payment plans.
        plannedUntil5 = csvRecord(38).ToString.Trim(ControlChars.Quote)     '入金予定日５
        If myUtil.CheckSubDateFormat(plannedUntil5) = False Then
            myLog.writeLog(logDir, "受注情報：入金予定日５のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        amountDeposit5 = csvRecord(39).ToString.Trim(ControlChars.Quote)    '入金額５
        If myUtil.CheckSubNum(amountDeposit5) = False Then
            myLog.writeLog(logDir, "受注情報：入金額５のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        orderAmount = csvRecord(40).ToString.Trim(ControlChars.Quote)       '最終受注金額
        ' The final order amount and the final cost are the only fields validated with
        ' CheckSubMinusNum.
        If myUtil.CheckSubMinusNum(orderAmount) = False Then
            myLog.writeLog(logDir, "受注情報：最終受注金額のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If

        ' Column 41 is the highest index this method reads, which sets the minimum array length
        ' given above.
        cost = csvRecord(41).ToString.Trim(ControlChars.Quote)              '最終原価
        If myUtil.CheckSubMinusNum(cost) = False Then
            myLog.writeLog(logDir, "受注情報：最終原価のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")")
            ret = False
        End If
#End Region

    End Sub

#End Region


End Class
