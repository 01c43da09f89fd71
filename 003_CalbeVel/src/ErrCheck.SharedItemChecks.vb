Partial Public Class ErrCheck

#Region "共通：項目ごとのチェック"
    ''' <summary>
    ''' 必須項目チェック（items：項目番号, 項目名 の組）
    ''' </summary>
    Private Sub CheckRequiredItems(ByVal title As String, ByRef csvRecord() As String, ByVal items() As Object, _
                                   ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' items is a flat list of (column index, label) pairs, so the loop steps by 2, reading the
        ' index at k and the label at k+1; for example, {0, "顧客氏名", 1, "顧客電話番号1"} checks columns 0
        ' and 1. Every missing item is logged on its own, so one row can produce several log
        ' lines.
        For k As Integer = 0 To items.Length - 1 Step 2
            ' Chr(&H22) is the double quote, so surrounding quotes are stripped before the empty
            ' test; a field holding only quotes therefore counts as not entered.
            If csvRecord(CInt(items(k))).ToString.Trim(Chr(&H22)) = "" Then
                ' rowNumber is shifted by one in the log, so rowNumber 0 is reported as [1];
                ' TimeString stamps the current time.
                myLog.writeLog(logDir, title & "：" & items(k + 1) & "が入力されてません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
                ' ret is only ever set to False here, never back to True, so failures from every
                ' check on the same row accumulate and the caller must start ret at True.
                ret = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' 文字数チェック（items：項目番号, 項目名, 最大文字数 の組）
    ''' </summary>
    Private Sub CheckLengthItems(ByVal title As String, ByRef csvRecord() As String, ByVal items() As Object, _
                                 ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' A single Util instance serves every triple in the loop.
        Dim myUtil As New Util
        ' items is a flat list of (column index, label, max length) triples, hence Step 3; for
        ' example, {3, "工事名", 50} checks column 3 against a limit of 50.
        For k As Integer = 0 To items.Length - 1 Step 3
            ' The quote-trimmed value is passed, so enclosing quotes do not count toward the
            ' limit; the limit at k+2 is also echoed in the log message.
            If myUtil.CheckLength(csvRecord(CInt(items(k))).ToString.Trim(Chr(&H22)), CInt(items(k + 2))) = False Then
                myLog.writeLog(logDir, title & "：" & items(k + 1) & "の文字数が制限(" & items(k + 2) & ")を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
                ' As in CheckRequiredItems, ret only moves to False, so one over-long field marks
                ' the whole row as skipped.
                ret = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' フォーマット不備のログ出力
    ''' </summary>
    Private Sub WriteFormatError(ByVal title As String, ByVal itemName As String, _
                                 ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' Every format check in this class reports through this method, so the message wording and
        ' the row-number shift by one are the same for all tables.
        myLog.writeLog(logDir, title & "：" & itemName & "のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")")
        ' Only clears ret; the caller's other checks still run and can add their own log lines.
        ret = False
    End Sub

    '引合・折衝中情報（27項目）の必須項目・文字数
    Private ReadOnly mSalesRequired() As Object = {1, "顧客電話番号1", 2, "物件電話番号", 3, "受付日", 4, "受付担当者", 5, "受付担当者グループ名", _
                                                   6, "営業担当者", 7, "営業担当者グループ名", 10, "工事形態", 8, "引合区分", 9, "ランク", _
                                                   22, "見積り金額", 23, "原価"}
    ''' <summary>
    ''' Triples for the first 27 columns, shared by CheckLengthSales and CheckLengthSalesOrder.
    ''' Columns 24 and 25 have no entry and are not length-checked. Monetary columns 22 and 23 allow
    ''' 8 characters.
    ''' </summary>
    Private ReadOnly mSalesLength() As Object = {0, "顧客氏名", 40, 1, "顧客電話番号1", 15, 2, "物件電話番号", 15, 3, "受付日", 10, _
                                                 4, "受付担当者", 25, 5, "受付担当者グループ名", 25, 6, "営業担当者", 25, 7, "営業担当者グループ名", 25, _
                                                 8, "引合区分", 25, 9, "引合ランク", 25, 10, "工事形態", 25, 11, "引合メモ", 200, _
                                                 12, "現場調査日", 10, 13, "現場調査担当者", 25, 14, "現場調査担当者グループ名", 25, 15, "現場調査メモ", 200, _
                                                 16, "工事名", 50, 17, "見積り日", 10, 18, "見積り担当者", 25, 19, "見積り担当者グループ名", 25, _
                                                 20, "受注予定日", 10, 21, "見積時工事完了予定日", 10, 22, "見積り金額", 8, 23, "見積時原価", 8, 26, "見積りメモ", 200}

    ''' <summary>
    ''' 引合・折衝中情報（先頭27項目）のフォーマットチェック
    ''' </summary>
    Private Sub CheckFormatSalesItems(ByVal title As String, ByRef csvRecord() As String, _
                                      ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' Shared by CheckFormatSales and CheckFormatSalesSlip, so a change here affects both
        ' tables.
        Dim myUtil As New Util
        ' The survey date is read once because it drives both the format test and the follow-up
        ' required check below.
        Dim investigationDate As String = csvRecord(12).ToString.Trim(Chr(&H22))

        ' Each test is independent and none returns early, so one row can log several format
        ' errors in a single pass.
        If myUtil.CheckPhoneFormat(csvRecord(1).ToString.Trim(Chr(&H22))) = False Then WriteFormatError(title, "顧客電話番号1", myLog, logDir, rowNumber, ret)
        If myUtil.CheckPhoneFormat(csvRecord(2).ToString.Trim(Chr(&H22))) = False Then WriteFormatError(title, "物件電話番号", myLog, logDir, rowNumber, ret)
        ' 受付日 goes through CheckDateFormat, unlike the later dates in this method, which use
        ' CheckSubDateFormat.
        If myUtil.CheckDateFormat(csvRecord(3).ToString.Trim(Chr(&H22))) = False Then WriteFormatError(title, "受付日", myLog, logDir, rowNumber, ret)
        ' The ElseIf means the required check for columns 13 and 14 runs only when the date passed
        ' its format test and is non-empty; a malformed date logs a format error and skips that
        ' required check.
        If myUtil.CheckSubDateFormat(investigationDate) = False Then
            WriteFormatError(title, "現場調査日", myLog, logDir, rowNumber, ret)
        ElseIf investigationDate <> "" Then
            '現場調査日がある場合は調査担当者・グループ名が必須
            CheckRequiredItems(title, csvRecord, New Object() {13, "現場調査担当者", 14, "現場調査担当者グループ名"}, myLog, logDir, rowNumber, ret)
        End If
        If myUtil.CheckSubDateFormat(csvRecord(17).ToString.Trim(Chr(&H22))) = False Then WriteFormatError(title, "見積り日", myLog, logDir, rowNumber, ret)
        If myUtil.CheckSubDateFormat(csvRecord(20).ToString.Trim(Chr(&H22))) = False Then WriteFormatError(title, "受注予定日", myLog, logDir, rowNumber, ret)
        If myUtil.CheckSubDateFormat(csvRecord(21).ToString.Trim(Chr(&H22))) = False Then WriteFormatError(title, "見積時工事完了予定日", myLog, logDir, rowNumber, ret)
        ' Columns 22 and 23 are also in mSalesRequired and mSalesLength, so one bad amount can be
        ' logged by up to three different checks.
        If myUtil.CheckSubNum(csvRecord(22).ToString.Trim(Chr(&H22))) = False Then WriteFormatError(title, "見積り金額", myLog, logDir, rowNumber, ret)
        If myUtil.CheckSubNum(csvRecord(23).ToString.Trim(Chr(&H22))) = False Then WriteFormatError(title, "見積時原価", myLog, logDir, rowNumber, ret)
    End Sub
#End Region

#Region "顧客物件情報"
    ''' <summary>
    ''' 顧客物件情報のフォーマットチェック
    ''' </summary>
    Public Sub CheckFormatCustomerHouse(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' Column positions below are fixed for this table's CSV layout; inserting a column means
        ' renumbering every c(...) call.
        Dim u As New Util
        Dim t As String = "顧客物件情報"
        ' A lambda cannot use a ByRef parameter in VB, so the array is copied into a local
        ' variable that the helper c can capture.
        Dim rec() As String = csvRecord
        ' c(k) returns column k with surrounding double quotes trimmed, which is the same
        ' normalization that the other checks use inline.
        Dim c As Func(Of Integer, String) = Function(k) rec(k).ToString.Trim(Chr(&H22))
        ' The customer address zip code (column 3) and the property zip code (column 21) use the
        ' same call with the same True argument.
        If u.CheckZipCodeFormat(c(3), True) = False Then WriteFormatError(t, "郵便番号", myLog, logDir, rowNumber, ret)
        If u.CheckPhoneFormat(c(6)) = False Then WriteFormatError(t, "電話番号1", myLog, logDir, rowNumber, ret)
        ' Mobile and FAX go through CheckSubPhoneFormat, while main phones (columns 6 and 24) use
        ' CheckPhoneFormat.
        If u.CheckSubPhoneFormat(c(7)) = False Then WriteFormatError(t, "携帯電話", myLog, logDir, rowNumber, ret)
        If u.CheckSubPhoneFormat(c(8)) = False Then WriteFormatError(t, "ＦＡＸ", myLog, logDir, rowNumber, ret)
        If u.CheckSubMailFormat(c(9)) = False Then WriteFormatError(t, "メールアドレス", myLog, logDir, rowNumber, ret)
        If u.CheckSubDateFormat(c(10)) = False Then WriteFormatError(t, "生年月日", myLog, logDir, rowNumber, ret)
        If u.CheckSubSex(c(11)) = False Then WriteFormatError(t, "性別", myLog, logDir, rowNumber, ret)
        If u.CheckSubCorporationKind(c(12)) = False Then WriteFormatError(t, "顧客種別", myLog, logDir, rowNumber, ret)
        ' The three attribute flags at columns 14, 15 and 16 share the CheckSubAttribute rule.
        If u.CheckSubAttribute(c(14)) = False Then WriteFormatError(t, "優良顧客", myLog, logDir, rowNumber, ret)
        If u.CheckSubAttribute(c(15)) = False Then WriteFormatError(t, "判定基準１", myLog, logDir, rowNumber, ret)
        If u.CheckSubAttribute(c(16)) = False Then WriteFormatError(t, "判定基準２", myLog, logDir, rowNumber, ret)
        If u.CheckZipCodeFormat(c(21), True) = False Then WriteFormatError(t, "物件郵便番号", myLog, logDir, rowNumber, ret)
        If u.CheckPhoneFormat(c(24)) = False Then WriteFormatError(t, "物件電話番号", myLog, logDir, rowNumber, ret)
        If u.CheckSubPhoneFormat(c(25)) = False Then WriteFormatError(t, "物件ＦＡＸ", myLog, logDir, rowNumber, ret)
        ' Areas use CheckSubFlowNum, while the parking count at column 36 uses CheckSubNum; each
        ' area is paired with a unit column checked by CheckSubUnit.
        If u.CheckSubFlowNum(c(32)) = False Then WriteFormatError(t, "土地面積", myLog, logDir, rowNumber, ret)
        If u.CheckSubUnit(c(33)) = False Then WriteFormatError(t, "土地面積単位", myLog, logDir, rowNumber, ret)
        If u.CheckSubFlowNum(c(34)) = False Then WriteFormatError(t, "建築面積", myLog, logDir, rowNumber, ret)
        If u.CheckSubUnit(c(35)) = False Then WriteFormatError(t, "建築面積単位", myLog, logDir, rowNumber, ret)
        If u.CheckSubNum(c(36)) = False Then WriteFormatError(t, "駐車台数", myLog, logDir, rowNumber, ret)
    End Sub
#End Region

#Region "ペット情報"
    Public Sub CheckMstPet(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' Only the first three columns are required; the memo at column 3 is length-checked but
        ' may be empty.
        CheckRequiredItems("ペット情報", csvRecord, New Object() {0, "顧客氏名", 1, "顧客電話番号1", 2, "種類"}, myLog, logDir, rowNumber, ret)
    End Sub

    Public Sub CheckLengthPet(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' A name limit of 40 and phone limits of 15 match the same columns in the other tables'
        ' length lists.
        CheckLengthItems("ペット情報", csvRecord, New Object() {0, "顧客氏名", 40, 1, "顧客電話番号1", 15, 2, "種類", 25, 3, "メモ", 200}, _
                         myLog, logDir, rowNumber, ret)
    End Sub

    Public Sub CheckFormatPet(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' Only column 1 has a format rule for pets; other columns are checked for presence or
        ' length only.
        If New Util().CheckPhoneFormat(csvRecord(1).ToString.Trim(Chr(&H22))) = False Then WriteFormatError("ペット情報", "顧客電話番号1", myLog, logDir, rowNumber, ret)
    End Sub
#End Region

#Region "引合・折衝中情報／受注情報／逸注情報"
    Public Sub CheckLengthSales(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' Uses mSalesLength unchanged, so sales rows are length-checked on the first 27 columns
        ' only.
        CheckLengthItems("引合・折衝中情報", csvRecord, mSalesLength, myLog, logDir, rowNumber, ret)
    End Sub

    Public Sub CheckFormatSales(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        CheckFormatSalesItems("引合・折衝中情報", csvRecord, myLog, logDir, rowNumber, ret)
    End Sub

    Public Sub CheckLengthSalesOrder(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' First the shared first 27 columns, then the order-specific columns 27 to 44; both calls
        ' log under 受注情報.
        CheckLengthItems("受注情報", csvRecord, mSalesLength, myLog, logDir, rowNumber, ret)
        ' Payment amounts allow 8 characters and the final totals allow 9; columns 42 and 43 have
        ' no entry and are not length-checked.
        CheckLengthItems("受注情報", csvRecord, New Object() {27, "受注日", 10, 28, "着工日", 10, 29, "工事完了予定日", 10, _
                                                             30, "入金予定日１", 10, 31, "入金額１", 8, 32, "入金予定日２", 10, 33, "入金額２", 8, _
                                                             34, "入金予定日３", 10, 35, "入金額３", 8, 36, "入金予定日４", 10, 37, "入金額４", 8, _
                                                             38, "入金予定日５", 10, 39, "入金額５", 8, 40, "最終受注金額", 9, 41, "最終原価", 9, _
                                                             44, "受注メモ", 200}, myLog, logDir, rowNumber, ret)
    End Sub

    Public Sub CheckMstSalesSlip(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' The shared sales required list runs first, then the slip-only columns 27 and 28; both
        ' calls feed the same ret.
        CheckRequiredItems("逸注情報", csvRecord, mSalesRequired, myLog, logDir, rowNumber, ret)
        CheckRequiredItems("逸注情報", csvRecord, New Object() {27, "逸注区分", 28, "逸注日"}, myLog, logDir, rowNumber, ret)
    End Sub

    Public Sub CheckFormatSalesSlip(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        Dim myUtil As New Util
        CheckFormatSalesItems("逸注情報", csvRecord, myLog, logDir, rowNumber, ret)
        ' CheckCencelKind is used as the name stands; it validates column 27, which the required
        ' check above also covers.
        If myUtil.CheckCencelKind(csvRecord(27).ToString.Trim(Chr(&H22))) = False Then WriteFormatError("逸注情報", "逸注区分", myLog, logDir, rowNumber, ret)
        ' Unlike the optional dates in CheckFormatSalesItems, 逸注日 uses CheckDateFormat, the same
        ' as 受付日.
        If myUtil.CheckDateFormat(csvRecord(28).ToString.Trim(Chr(&H22))) = False Then WriteFormatError("逸注情報", "逸注日", myLog, logDir, rowNumber, ret)
    End Sub
#End Region

#Region "器具情報"
    Public Sub CheckMstAppliance(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' Columns 0 to 3 identify the customer, the property and the job; all four must be
        ' present.
        CheckRequiredItems("器具情報", csvRecord, New Object() {0, "顧客氏名", 1, "顧客電話番号1", 2, "物件電話番号", 3, "工事名"}, _
                           myLog, logDir, rowNumber, ret)
    End Sub

    Public Sub CheckLengthAppliance(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' Product name allows 100 characters and memo allows 200; every other column is limited to
        ' 50 or less.
        CheckLengthItems("器具情報", csvRecord, New Object() {0, "顧客氏名", 40, 1, "顧客電話番号1", 15, 2, "物件電話番号", 15, 3, "工事名", 50, _
                                                             4, "部位", 25, 5, "メーカー", 25, 6, "器具", 25, 7, "商品名", 100, _
                                                             8, "品番", 50, 9, "色", 25, 10, "メモ", 200}, myLog, logDir, rowNumber, ret)
    End Sub

    Public Sub CheckFormatAppliance(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        Dim myUtil As New Util
        ' Both phone columns are required elsewhere, so they get the CheckPhoneFormat rule used
        ' for the other required phone columns.
        If myUtil.CheckPhoneFormat(csvRecord(1).ToString.Trim(Chr(&H22))) = False Then WriteFormatError("器具情報", "顧客電話番号1", myLog, logDir, rowNumber, ret)
        If myUtil.CheckPhoneFormat(csvRecord(2).ToString.Trim(Chr(&H22))) = False Then WriteFormatError("器具情報", "物件電話番号", myLog, logDir, rowNumber, ret)
    End Sub
#End Region

#Region "協力業者情報"
    Public Sub CheckMstSubContractor(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' Column 4 (業種) is not in the required list, while column 5 (業者名) is.
        CheckRequiredItems("協力業者情報", csvRecord, New Object() {0, "顧客氏名", 1, "顧客電話番号1", 2, "物件電話番号", 3, "工事名", 5, "業者名"}, _
                           myLog, logDir, rowNumber, ret)
    End Sub

    Public Sub CheckLengthSubContractor(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' 直通電話 shares the 15-character phone limit, and 発注金額 shares the 8-character limit used for
        ' sales amounts.
        CheckLengthItems("協力業者情報", csvRecord, New Object() {0, "顧客氏名", 40, 1, "顧客電話番号1", 15, 2, "物件電話番号", 15, 3, "工事名", 50, _
                                                                 4, "業種", 25, 5, "業者名", 50, 6, "担当者", 25, 7, "直通電話", 15, _
                                                                 8, "発注金額", 8, 9, "メモ", 200}, myLog, logDir, rowNumber, ret)
    End Sub

    Public Sub CheckFormatSubContractor(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        Dim myUtil As New Util
        If myUtil.CheckPhoneFormat(csvRecord(1).ToString.Trim(Chr(&H22))) = False Then WriteFormatError("協力業者情報", "顧客電話番号1", myLog, logDir, rowNumber, ret)
        If myUtil.CheckPhoneFormat(csvRecord(2).ToString.Trim(Chr(&H22))) = False Then WriteFormatError("協力業者情報", "物件電話番号", myLog, logDir, rowNumber, ret)
        ' 直通電話 is not required, so it uses CheckSubPhoneFormat rather than CheckPhoneFormat.
        If myUtil.CheckSubPhoneFormat(csvRecord(7).ToString.Trim(Chr(&H22))) = False Then WriteFormatError("協力業者情報", "直通電話", myLog, logDir, rowNumber, ret)
        ' The order amount at column 8 uses CheckSubNum, the same rule as the sales amounts in
        ' CheckFormatSalesItems.
        If myUtil.CheckSubNum(csvRecord(8).ToString.Trim(Chr(&H22))) = False Then WriteFormatError("協力業者情報", "発注金額", myLog, logDir, rowNumber, ret)
    End Sub
#End Region

End Class
