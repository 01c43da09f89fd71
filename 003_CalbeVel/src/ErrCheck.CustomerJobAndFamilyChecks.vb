Option Strict Off
Option Explicit On

Partial Public Class ErrCheck

    '----------------------------------------------------------------------
    '顧客勤務先情報チェック処理
    '----------------------------------------------------------------------
    Public Sub CheckFormatCustomerJob(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)

        ' CheckFormatCustomerJob validates the formats of one customer workplace record. It reads
        ' fields 1, 6, 9, 10, 11 and 12 of csvRecord, so the array needs at least 13 elements, or
        ' an index exception is thrown before any later check runs. Each check runs whether or not
        ' an earlier one failed, so one row can log several messages. The result goes back only
        ' through the ByRef ret: it is set to False on any failure and never set to True, so the
        ' caller must start it at True.
        Dim util As New CalbeVel.Util

        Dim myCustomerTel1 As String
        Dim myBusinessPhoneNum As String
        Dim myDirectPhoneNum As String
        Dim myFax As String
        Dim myMail As String

        Dim errMsg1 As String
        Dim errMsg2 As String
        Dim errMsg3 As String
        Dim errMsg4 As String
        Dim errMsg5 As String

        ' 電話番号のチェック
        myCustomerTel1 = csvRecord(1).ToString
        ' Trim with a character argument removes only double-quote characters at both ends.
        ' Surrounding spaces stay, and quotes inside the value stay. For example, "03-1234" with
        ' its quotes becomes 03-1234, while a value with a space before the opening quote keeps
        ' both the space and the quote.
        myCustomerTel1 = myCustomerTel1.Trim(""""c)
        ' Customer telephone 1 uses CheckPhoneFormat, while the workplace numbers below use
        ' CheckSubPhoneFormat, so the two kinds of field can accept different inputs.
        If Not util.CheckPhoneFormat(myCustomerTel1) Then ' 電話番号1
            ' rowNumber is logged plus one, so a caller passing 0 produces [1] in the message;
            ' TimeString appends the current time of day.
            errMsg1 = "顧客勤務先情報：電話番号1のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg1)
            ' A failure only marks the row. Nothing is returned early, so the remaining fields are
            ' still checked and logged.
            ret = False
        End If

        ' 郵便番号のチェック(オンラインマニュアル43P)
        Dim myZipCode As String
        ' In this record layout the zip code is field 6. The family layout checked later keeps its
        ' zip code at field 15, so the indexes are not interchangeable between the two record
        ' types.
        myZipCode = csvRecord(6).ToString
        myZipCode = myZipCode.Trim(""""c)
        If Not util.CheckSubZipCodeFormat(myZipCode) Then
            errMsg2 = "顧客勤務先情報：郵便番号のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg2)
            ret = False
        End If

        ' 電話番号のチェック
        myBusinessPhoneNum = csvRecord(9).ToString
        ' Fields 9, 10 and 11 (workplace, direct and fax numbers) all pass through the same
        ' CheckSubPhoneFormat rule.
        myBusinessPhoneNum = myBusinessPhoneNum.Trim(""""c)
        If Not util.CheckSubPhoneFormat(myBusinessPhoneNum) Then ' 電話番号
            errMsg3 = "顧客勤務先情報：勤務先電話番号のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg3)
            ret = False
        End If

        ' 電話番号のチェック
        myDirectPhoneNum = csvRecord(10).ToString
        myDirectPhoneNum = myDirectPhoneNum.Trim(""""c)
        If Not util.CheckSubPhoneFormat(myDirectPhoneNum) Then ' 直通電話番号
            errMsg4 = "顧客勤務先情報：直通電話番号のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg4)
            ret = False
        End If

        ' FAXのチェック
        myFax = csvRecord(11).ToString
        myFax = myFax.Trim(""""c)
        If Not util.CheckSubPhoneFormat(myFax) Then ' FAX番号
            errMsg5 = "顧客勤務先情報：FAXのフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg5)
            ret = False
        End If

        ' mailのチェック
        myMail = csvRecord(12).ToString
        myMail = myMail.Trim(""""c)
        ' Field 12 is the last field this method reads.
        If Not util.CheckSubMailFormat(myMail) Then ' メールアドレス
            ' errMsg5 is reused for the mail message. Each message is written to the log before
            ' the next check starts, so the FAX message is not lost.
            errMsg5 = "顧客勤務先情報：メールアドレスのフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg5)
            ret = False
        End If

    End Sub

    '----------------------------------------------------------------------
    '家族メイン情報チェック処理(必須入力チェック)
    '----------------------------------------------------------------------
    Public Sub CheckMstFamily(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)

        ' CheckMstFamily is the required-field check for a family record. It only tests that
        ' customer name (field 0) and customer telephone 1 (field 1) are non-empty after quote
        ' trimming. Both checks always run, and ret is only ever set to False.
        Dim util As New CalbeVel.Util
        Dim myCustomerName As String
        Dim myCustomerTel1 As String

        '顧客氏名
        myCustomerName = csvRecord(0).ToString
        ' Because only quotes are trimmed, a field holding just a pair of quotes counts as empty,
        ' but a field of spaces does not.
        myCustomerName = myCustomerName.Trim(""""c)

        Dim errMsg1 As String
        Dim errMsg2 As String

        '必須チェック
        If myCustomerName = "" Then
            ' The logged row is rowNumber plus one, matching the other checks, so messages from
            ' different checks on the same row point to the same number.
            errMsg1 = "家族情報：顧客氏名が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg1)
            ret = False
        End If

        '顧客電話番号1
        myCustomerTel1 = csvRecord(1).ToString
        myCustomerTel1 = myCustomerTel1.Trim(""""c)

        ' The telephone is compared with the empty string only. Its format is left to
        ' CheckFormatFamily, which tests the same field 1 with CheckPhoneFormat.
        If myCustomerTel1 = "" Then
            errMsg2 = "家族情報：顧客電話番号1が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg2)
            ret = False
        End If

    End Sub

    '----------------------------------------------------------------------
    '家族メイン情報チェック処理(項目の長さチェック)
    '----------------------------------------------------------------------
    Public Sub CheckLengthFamily(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)

        ' CheckLengthFamily applies a per-field length limit to fields 0 through 22 of a family
        ' record, so csvRecord needs at least 23 elements. Each field is quote-trimmed and passed
        ' to CheckLength with its own limit. Every failure logs a message naming that limit and
        ' sets ret to False, and all 23 checks run regardless of earlier failures.
        Dim util As New CalbeVel.Util

        Dim myCustomerTel1 As String '顧客電話番号1
        Dim mySei As String '家族氏名
        Dim mySeiKana As String '家族氏名(カナ)
        Dim myZokugara As String '続柄
        Dim myBirthDate As String '生年月日
        Dim myGeneration As String '年代
        Dim myDate As String '入力時日付
        Dim mySex As String '性別
        Dim myLivingDiv As String '同居 
        Dim myMemo As String '家族情報メモ
        Dim myJobDiv As String '職業種別
        Dim myCompany As String '会社名
        Dim myDivision As String '部門名
        Dim myJob As String '役職
        Dim myZipCode As String '郵便番号
        Dim myAddr As String '会社住所
        Dim myBuildingName As String 'ビル名など
        Dim myBusinessPhoneNum As String '勤務先電話番号
        Dim myDirectPhoneNum As String '直通電話番号
        Dim myFax As String 'FAX
        Dim myMail As String 'メールアドレス
        Dim myCustomerSubMemo As String '勤務先メモ

        Dim errMsg1 As String
        Dim errMsg2 As String
        Dim errMsg3 As String
        Dim errMsg4 As String
        Dim errMsg5 As String
        Dim errMsg6 As String
        Dim errMsg7 As String
        Dim errMsg8 As String
        Dim errMsg9 As String
        Dim errMsg10 As String
        Dim errMsg11 As String
        Dim errMsg12 As String
        Dim errMsg13 As String
        Dim errMsg14 As String
        Dim errMsg15 As String
        Dim errMsg16 As String
        Dim errMsg17 As String
        Dim errMsg18 As String
        Dim errMsg19 As String
        Dim errMsg20 As String
        Dim errMsg21 As String
        Dim errMsg22 As String
        Dim errMsg23 As String

        'チェック1：顧客氏名は40byte以内
        Dim myCustomerName As String
        ' Field 0, the customer name, is limited to 40, the same limit used for the family name
        ' fields 2 and 3.
        myCustomerName = csvRecord(0).ToString
        myCustomerName = myCustomerName.Trim(""""c)
        ' The limit passed here is the same number quoted in the logged message, so changing one
        ' without the other makes the log misleading.
        If Not util.CheckLength(myCustomerName, 40) Then
            errMsg1 = "家族情報：顧客氏名の文字数が制限(40)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg1)
            ret = False
        End If

        'チェック2：顧客電話番号1は15byte以内
        myCustomerTel1 = csvRecord(1).ToString
        myCustomerTel1 = myCustomerTel1.Trim(""""c)
        ' The 15 limit for customer telephone 1 matches the limit used for the workplace, direct
        ' and fax numbers at fields 18 to 20.
        If Not util.CheckLength(myCustomerTel1, 15) Then
            errMsg2 = "家族情報：顧客電話番号1の文字数が制限(15)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg2)
            ret = False
        End If

        '家族氏名は40byte以内
        mySei = csvRecord(2).ToString
        mySei = mySei.Trim(""""c)
        If Not util.CheckLength(mySei, 40) Then
            errMsg3 = "家族情報：家族氏名の文字数が制限(40)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg3)
            ret = False
        End If

        '家族氏名(カナ)は40byte以内
        mySeiKana = csvRecord(3).ToString
        mySeiKana = mySeiKana.Trim(""""c)
        If Not util.CheckLength(mySeiKana, 40) Then
            errMsg4 = "家族情報：家族氏名(カナ)の文字数が制限(40)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg4)
            ret = False
        End If

        '続柄は25byte以内
        myZokugara = csvRecord(4).ToString
        myZokugara = myZokugara.Trim(""""c)
        If Not util.CheckLength(myZokugara, 25) Then
            errMsg5 = "家族情報：続柄の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg5)
            ret = False
        End If

        '生年月日は10byte以内
        myBirthDate = csvRecord(5).ToString
        myBirthDate = myBirthDate.Trim(""""c)
        ' Field 5 is the birth date, limited to 10 here. CheckFormatFamily checks the same field
        ' with CheckSubDateFormat, so a value must pass both rules.
        If Not util.CheckLength(myBirthDate, 10) Then
            errMsg6 = "家族情報：生年月日の文字数が制限(10)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg6)
            ret = False
        End If

        '年代は2byte以内
        myGeneration = csvRecord(6).ToString
        myGeneration = myGeneration.Trim(""""c)
        ' The age-group field 6 gets only a length limit of 2 here. The numeric rule for it lives
        ' in CheckFormatFamily under CheckSubNum.
        If Not util.CheckLength(myGeneration, 2) Then
            errMsg7 = "家族情報：年代の文字数が制限(2)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg7)
            ret = False
        End If

        '入力時日付は10byte以内
        myDate = csvRecord(7).ToString
        myDate = myDate.Trim(""""c)
        If Not util.CheckLength(myDate, 10) Then
            errMsg8 = "家族情報：入力時日付の文字数が制限(10)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg8)
            ret = False
        End If

        '性別は1byte以内
        mySex = csvRecord(8).ToString
        mySex = mySex.Trim(""""c)
        ' The sex field 8 is limited to 1 here. CheckFormatFamily then restricts its content
        ' through CheckSubSex.
        If Not util.CheckLength(mySex, 1) Then
            errMsg9 = "家族情報：性別の文字数が制限(1)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg9)
            ret = False
        End If

        '同居は2byte以内
        myLivingDiv = csvRecord(9).ToString
        myLivingDiv = myLivingDiv.Trim(""""c)
        ' The living-together field 9 is limited to 2 here and also checked by CheckSubLivingDiv
        ' in CheckFormatFamily.
        If Not util.CheckLength(myLivingDiv, 2) Then
            errMsg10 = "家族情報：同居の文字数が制限(2)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg10)
            ret = False
        End If

        '家族情報メモは200byte以内
        myMemo = csvRecord(10).ToString
        myMemo = myMemo.Trim(""""c)
        If Not util.CheckLength(myMemo, 200) Then
            errMsg11 = "家族情報：家族情報メモの文字数が制限(200)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg11)
            ret = False
        End If

        '職業種別は25byte以内
        myJobDiv = csvRecord(11).ToString
        myJobDiv = myJobDiv.Trim(""""c)
        If Not util.CheckLength(myJobDiv, 25) Then
            errMsg12 = "家族情報：職業種別の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg12)
            ret = False
        End If

        '会社名は50byte以内
        myCompany = csvRecord(12).ToString
        myCompany = myCompany.Trim(""""c)
        If Not util.CheckLength(myCompany, 50) Then
            errMsg13 = "家族情報：会社名の文字数が制限(50)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg13)
            ret = False
        End If

        '部門名は25byte以内
        myDivision = csvRecord(13).ToString
        myDivision = myDivision.Trim(""""c)
        If Not util.CheckLength(myDivision, 25) Then
            errMsg14 = "家族情報：部門名の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg14)
            ret = False
        End If

        '役職は25byte以内
        myJob = csvRecord(14).ToString
        myJob = myJob.Trim(""""c)
        If Not util.CheckLength(myJob, 25) Then
            errMsg15 = "家族情報：役職の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg15)
            ret = False
        End If

        '郵便番号は8byte以内
        myZipCode = csvRecord(15).ToString
        myZipCode = myZipCode.Trim(""""c)
        ' The zip code at field 15 is limited to 8. This is the family layout's position, not
        ' field 6 as in the workplace record.
        If Not util.CheckLength(myZipCode, 8) Then
            errMsg16 = "家族情報：郵便番号の文字数が制限(8)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg16)
            ret = False
        End If

        '会社住所は300byte以内
        myAddr = csvRecord(16).ToString
        myAddr = myAddr.Trim(""""c)
        ' The workplace address at field 16 has the largest limit in this method, 300.
        If Not util.CheckLength(myAddr, 300) Then
            errMsg17 = "家族情報：会社住所の文字数が制限(300)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg17)
            ret = False
        End If

        'ビル名などは150byte以内
        myBuildingName = csvRecord(17).ToString
        myBuildingName = myBuildingName.Trim(""""c)
        If Not util.CheckLength(myBuildingName, 150) Then
            errMsg18 = "家族情報：ビル名などの文字数が制限(150)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg18)
            ret = False
        End If

        '勤務先電話番号は15byte以内
        myBusinessPhoneNum = csvRecord(18).ToString
        myBusinessPhoneNum = myBusinessPhoneNum.Trim(""""c)
        If Not util.CheckLength(myBusinessPhoneNum, 15) Then
            errMsg19 = "家族情報：勤務先電話番号の文字数が制限(15)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg19)
            ret = False
        End If

        '直通電話番号は15byte以内
        myDirectPhoneNum = csvRecord(19).ToString
        myDirectPhoneNum = myDirectPhoneNum.Trim(""""c)
        If Not util.CheckLength(myDirectPhoneNum, 15) Then
            errMsg20 = "家族情報：直通電話番号の文字数が制限(15)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg20)
            ret = False
        End If

        'FAXは15byte以内
        myFax = csvRecord(20).ToString
        myFax = myFax.Trim(""""c)
        If Not util.CheckLength(myFax, 15) Then
            errMsg21 = "家族情報：FAXの文字数が制限(15)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg21)
            ret = False
        End If

        'メールアドレスは101byte以内
        myMail = csvRecord(21).ToString
        myMail = myMail.Trim(""""c)
        ' The mail address at field 21 is limited to 101. Its format is checked separately by
        ' CheckSubMailFormat.
        If Not util.CheckLength(myMail, 101) Then
            errMsg22 = "家族情報：メールアドレスの文字数が制限(101)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg22)
            ret = False
        End If

        '勤務先メモは200byte以内
        myCustomerSubMemo = csvRecord(22).ToString
        myCustomerSubMemo = myCustomerSubMemo.Trim(""""c)
        ' Field 22, the workplace memo, is the highest index read anywhere in this file. A record
        ' with only 22 elements fails here with an index exception after the earlier checks have
        ' already logged.
        If Not util.CheckLength(myCustomerSubMemo, 200) Then
            errMsg23 = "家族情報：勤務先メモの文字数が制限(200)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg23)
            ret = False
        End If

    End Sub

    '----------------------------------------------------------------------
    '家族メイン情報チェック処理(項目の形式チェック)
    '----------------------------------------------------------------------
    Public Sub CheckFormatFamily(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)

        ' CheckFormatFamily checks the content format of a family record using the same field
        ' positions as CheckLengthFamily. It reads fields 1, 5, 6, 7, 8, 9, 15, 18, 19, 20 and 21,
        ' so it needs at least 22 elements. Each field is quote-trimmed, passed to a Util rule,
        ' and logged with ret set to False on failure; all checks run even after a failure.
        Dim util As New CalbeVel.Util

        Dim myCustomerTel1 As String '顧客電話番号1
        Dim myBirthDate As String '生年月日
        Dim myGeneration As String '年代
        Dim myDate As String '入力時日付
        Dim mySex As String '性別
        Dim myLivingDiv As String '同居 
        Dim myZipCode As String '郵便番号
        Dim myBusinessPhoneNum As String '勤務先電話番号
        Dim myDirectPhoneNum As String '直通電話番号
        Dim myFax As String 'FAX
        Dim myMail As String 'メールアドレス

        Dim errMsg1 As String
        Dim errMsg2 As String
        Dim errMsg3 As String
        Dim errMsg4 As String
        Dim errMsg5 As String
        Dim errMsg6 As String
        Dim errMsg7 As String
        Dim errMsg8 As String
        Dim errMsg9 As String
        Dim errMsg10 As String
        Dim errMsg11 As String

        '顧客電話番号1
        myCustomerTel1 = csvRecord(1).ToString
        ' Quote trimming happens before validation, so a quoted telephone number is judged on its
        ' inner text.
        myCustomerTel1 = myCustomerTel1.Trim(""""c)

        'チェック1：顧客電話番号1
        If Not util.CheckPhoneFormat(myCustomerTel1) Then
            ' The message format matches the other checks, with the one-based row number and the
            ' time of day in brackets and parentheses.
            errMsg1 = "家族情報：顧客電話番号1のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg1)
            ret = False
        End If

        '生年月日
        myBirthDate = csvRecord(5).ToString
        ' Birth date (field 5) and input date (field 7) both use CheckSubDateFormat, so any change
        ' to that rule affects both fields.
        myBirthDate = myBirthDate.Trim(""""c)
        'チェック1：生年月日(オンラインマニュアル43P)
        If Not util.CheckSubDateFormat(myBirthDate) Then
            errMsg2 = "家族情報：生年月日のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg2)
            ret = False
        End If

        '年代
        myGeneration = csvRecord(6).ToString
        ' Field 6 is the age group, validated with CheckSubNum. CheckLengthFamily separately caps
        ' it at 2.
        myGeneration = myGeneration.Trim(""""c)
        'チェック1：年代(オンラインマニュアル43P)
        If Not util.CheckSubNum(myGeneration) Then
            errMsg3 = "家族情報：年代のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg3)
            ret = False
        End If

        '入力時日付
        myDate = csvRecord(7).ToString
        myDate = myDate.Trim(""""c)
        'チェック1：入力時日付(オンラインマニュアル43P)
        If Not util.CheckSubDateFormat(myDate) Then
            errMsg4 = "家族情報：入力時日付のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg4)
            ret = False
        End If

        '性別
        mySex = csvRecord(8).ToString
        ' Field 8 is validated by CheckSubSex, in addition to the length limit of 1 in
        ' CheckLengthFamily.
        mySex = mySex.Trim(""""c)
        'チェック1：性別(オンラインマニュアル43P)
        If Not util.CheckSubSex(mySex) Then
            errMsg5 = "家族情報：性別のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg5)
            ret = False
        End If

        '同居
        myLivingDiv = csvRecord(9).ToString
        ' Field 9 uses CheckSubLivingDiv, a rule specific to this field.
        myLivingDiv = myLivingDiv.Trim(""""c)
        'チェック1：同居(オンラインマニュアル43P)
        If Not util.CheckSubLivingDiv(myLivingDiv) Then
            errMsg6 = "家族情報：同居のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg6)
            ret = False
        End If

        '郵便番号
        myZipCode = csvRecord(15).ToString
        ' The family zip code is read from field 15 and uses the same CheckSubZipCodeFormat rule
        ' as the workplace record's field 6.
        myZipCode = myZipCode.Trim(""""c)
        'チェック1：郵便番号(オンラインマニュアル43P)
        If Not util.CheckSubZipCodeFormat(myZipCode) Then
            errMsg7 = "家族情報：郵便番号のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg7)
            ret = False
        End If

        '勤務先電話番号
        myBusinessPhoneNum = csvRecord(18).ToString
        ' Fields 18, 19 and 20 share CheckSubPhoneFormat, unlike customer telephone 1, which uses
        ' CheckPhoneFormat.
        myBusinessPhoneNum = myBusinessPhoneNum.Trim(""""c)
        'チェック3：勤務先電話番号(オンラインマニュアル43P)
        If Not util.CheckSubPhoneFormat(myBusinessPhoneNum) Then
            errMsg8 = "家族情報：勤務先電話番号のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg8)
            ret = False
        End If

        '直通電話番号
        myDirectPhoneNum = csvRecord(19).ToString
        myDirectPhoneNum = myDirectPhoneNum.Trim(""""c)
        'チェック4：直通電話番号(オンラインマニュアル43P)
        If Not util.CheckSubPhoneFormat(myDirectPhoneNum) Then
            errMsg9 = "家族情報：直通電話番号のフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg9)
            ret = False
        End If

        'FAX
        myFax = csvRecord(20).ToString
        myFax = myFax.Trim(""""c)
        'チェック5：FAX番号(オンラインマニュアル43P)
        If Not util.CheckSubPhoneFormat(myFax) Then
            errMsg10 = "家族情報：FAXのフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg10)
            ret = False
        End If

        'メールアドレス
        myMail = csvRecord(21).ToString
        ' Field 21 is the last field read here. The mail check runs even when every earlier check
        ' has already failed.
        myMail = myMail.Trim(""""c)
        'チェック6：メールアドレス(オンラインマニュアル43P)
        If Not util.CheckSubMailFormat(myMail) Then
            errMsg11 = "家族情報：メールアドレスのフォーマットに不備があります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString() + ")"
            myLog.writeLog(logDir, errMsg11)
            ret = False
        End If

    End Sub

End Class
