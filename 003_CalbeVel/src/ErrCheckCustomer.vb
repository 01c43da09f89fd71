' Checks the field lengths of one customer-and-property CSV record before it is registered.
' CheckLengthCustomerHouse reads every index from 0 to 38 of the split record and strips
' surrounding double quotes from each value. It then passes each value, with that field's maximum,
' to Util.CheckLength. Each failing field writes its own timestamped message through the shared
' Log object into logDir and clears the caller's ret flag. Checking continues after a failure, so
' one bad row can log several messages; the caller owns ret and must set it True beforehand,
' because this code only ever writes False.
Partial Public Class ErrCheck


    ''' <summary>
    ''' All parameters are ByRef, but only ret is assigned; csvRecord, myLog, logDir and rowNumber
    ''' are only read. csvRecord must hold at least 39 elements, because index 38 is read without a
    ''' bounds check. A shorter array throws IndexOutOfRangeException part-way through, after
    ''' messages for earlier fields may already have been written. A Nothing element throws when
    ''' ToString is called on it.
    ''' </summary>
    Public Sub CheckLengthCustomerHouse(ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)
        ' Each column gets its own local, which keeps the trimmed value only for its length check;
        ' none is returned or stored. Adding a field therefore means adding a local, a read and a
        ' check block.
        Dim strKokyakukaninNumber As String
        Dim strShimei As String
        Dim strShimeiKana As String
        Dim strYubinbango As String
        Dim strKokyakuJyuusyo As String
        Dim strMansyonMeiNadoZyuusyo As String
        Dim strDenwabango1 As String
        Dim strDenwabango2 As String
        Dim strFAX As String
        Dim strMail As String
        Dim strTanjyoubi As String
        Dim strSeibetu As String
        Dim strKokyakuShubetu As String
        Dim strKokyakuLank As String
        Dim strUuryouKokyaku As String
        Dim strHantei1 As String
        Dim strHantei2 As String
        Dim strTantousyaGroupName As String
        Dim strTantousyaName As String
        Dim strKokyakuMemo As String
        Dim strShouhinMei As String
        Dim strShouhinyuubinbango As String
        Dim strShouhinJyuusyo As String
        Dim strMansyonMeiNado As String
        Dim strTikunendo As String
        Dim strShouhinDenwabango As String
        Dim strShouhinFAX As String
        Dim strShoyuusyuKeitai As String
        Dim strTikikoutiku As String
        Dim strKenzikumemo As String
        Dim strTikunityouzou As String
        Dim strMadotori As String
        Dim strTotimennseki As String
        Dim strTotimennsekiTanni As String
        Dim strTatimennseki As String
        Dim strTatimennsekiTanni As String
        Dim strTyuusyazyoudaisuu As String
        Dim strShouhinmemo As String
        Dim strKyoutuuId As String
        ' This message buffer is shared by every failing check. It is overwritten, not appended
        ' to, before each writeLog call.
        Dim log As String

        ' One Util instance serves all 39 checks; its type is inferred from New Util.
        Dim objUtil = New Util

        ' Holds the raw column text before the quotes are stripped.
        Dim buff1 As String

        '顧客認識番号
        buff1 = csvRecord(0).ToString
        ' Trim with a double-quote argument removes only quote characters from both ends. Spaces
        ' and inner quotes stay and count toward the limit, so a quoted A B becomes A B, three
        ' characters.
        strKokyakukaninNumber = buff1.Trim("""")
        ' A False result from CheckLength is the only failure condition here. An empty column goes
        ' through the same call as any other value, and this method treats no field as required.
        If objUtil.CheckLength(strKokyakukaninNumber, 25) = False Then
            ' The message holds the record label, the field name and the limit, then the row in
            ' brackets and TimeString (the current system time) in parentheses. With rowNumber = 4
            ' the brackets show [5].
            log = "顧客物件情報：顧客認識番号の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            ' Each failure is written at once, so the log follows the order of the checks below,
            ' not the column order.
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If


        '氏名
        buff1 = csvRecord(1).ToString
        strShimei = buff1.Trim("""")
        ' Name and its kana reading in column 2 share the same limit of 40.
        If objUtil.CheckLength(strShimei, 40) = False Then
            log = "顧客物件情報：氏名の文字数が制限(40)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If




        '氏名（カナ）
        buff1 = csvRecord(2).ToString
        strShimeiKana = buff1.Trim("""")
        If objUtil.CheckLength(strShimeiKana, 40) = False Then
            log = "顧客物件情報：氏名(カナ)の文字数が制限(40)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If





        '顧客郵便番号
        buff1 = csvRecord(3).ToString
        strYubinbango = buff1.Trim("""")
        If objUtil.CheckLength(strYubinbango, 8) = False Then
            log = "顧客物件情報：郵便番号の文字数が制限(8)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If




        '顧客住所
        buff1 = csvRecord(4).ToString
        strKokyakuJyuusyo = buff1.Trim("""")
        If objUtil.CheckLength(strKokyakuJyuusyo, 300) = False Then
            log = "顧客物件情報：顧客住所の文字数が制限(300)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If




        '担当者グループ名
        buff1 = csvRecord(17).ToString
        ' Columns 17 and 18 are checked here, before column 5, so their messages appear ahead of
        ' the building-name message for the same row. Reordering these blocks changes only the log
        ' order, not ret.
        strTantousyaGroupName = buff1.Trim("""")
        If objUtil.CheckLength(strTantousyaGroupName, 25) = False Then
            log = "顧客物件情報：担当者グループ名の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '担当者名
        buff1 = csvRecord(18).ToString
        strTantousyaName = buff1.Trim("""")
        If objUtil.CheckLength(strTantousyaName, 25) = False Then
            log = "顧客物件情報：担当者名の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '顧客マンション名、住所
        buff1 = csvRecord(5).ToString
        ' Column 5 is the customer-side building name. Column 23 further down uses the same limit
        ' of 150 and the same message wording.
        strMansyonMeiNadoZyuusyo = buff1.Trim("""")
        If objUtil.CheckLength(strMansyonMeiNadoZyuusyo, 150) = False Then
            log = "顧客物件情報：マンション名などの文字数が制限(150)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If




        '電話番号1
        buff1 = csvRecord(6).ToString
        strDenwabango1 = buff1.Trim("""")
        ' Phone 1, phone 2, fax, property phone and property fax all share the limit of 15.
        If objUtil.CheckLength(strDenwabango1, 15) = False Then
            log = "顧客物件情報：電話番号1の文字数が制限(15)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If




        '電話番号2
        buff1 = csvRecord(7).ToString
        strDenwabango2 = buff1.Trim("""")
        If objUtil.CheckLength(strDenwabango2, 15) = False Then
            log = "顧客物件情報：電話番号2の文字数が制限(15)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        'FAX
        buff1 = csvRecord(8).ToString
        strFAX = buff1.Trim("""")
        If objUtil.CheckLength(strFAX, 15) = False Then
            log = "顧客物件情報：FAXの文字数が制限(15)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        'メールアドレス
        buff1 = csvRecord(9).ToString
        strMail = buff1.Trim("""")
        ' Mail is the only field with a limit of 101.
        If objUtil.CheckLength(strMail, 101) = False Then
            log = "顧客物件情報：メールアドレスの文字数が制限(101)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '顧客　生年月日
        buff1 = csvRecord(10).ToString
        strTanjyoubi = buff1.Trim("""")
        ' Birth date gets only a text length check of 10; its content is not parsed as a date
        ' here.
        If objUtil.CheckLength(strTanjyoubi, 10) = False Then
            log = "顧客物件情報：生年月日の文字数が制限(10)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '性別
        buff1 = csvRecord(11).ToString
        strSeibetu = buff1.Trim("""")
        ' Gender, the excellent-customer flag, both judgement criteria and the two area-unit
        ' columns each allow a single character.
        If objUtil.CheckLength(strSeibetu, 1) = False Then
            log = "顧客物件情報：性別の文字数が制限(1)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '個人法人種別
        buff1 = csvRecord(12).ToString
        strKokyakuShubetu = buff1.Trim("""")
        ' The individual or corporate type allows two characters.
        If objUtil.CheckLength(strKokyakuShubetu, 2) = False Then
            log = "顧客物件情報：個人法人種別の文字数が制限(2)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If


        '顧客のランク
        buff1 = csvRecord(13).ToString
        strKokyakuLank = buff1.Trim("""")
        ' Customer rank, owner group, owner name, ownership form, building form, house maker,
        ' structure and floor plan all use the limit of 25.
        If objUtil.CheckLength(strKokyakuLank, 25) = False Then
            log = "顧客物件情報：顧客のランクの文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '優良顧客
        buff1 = csvRecord(14).ToString
        strUuryouKokyaku = buff1.Trim("""")
        If objUtil.CheckLength(strUuryouKokyaku, 1) = False Then
            log = "顧客物件情報：優良顧客の文字数が制限(1)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '判定基準１
        buff1 = csvRecord(15).ToString
        strHantei1 = buff1.Trim("""")
        If objUtil.CheckLength(strHantei1, 1) = False Then
            log = "顧客物件情報：判定基準１の文字数が制限(1)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '判定基準２
        buff1 = csvRecord(16).ToString
        strHantei2 = buff1.Trim("""")
        If objUtil.CheckLength(strHantei2, 1) = False Then
            log = "顧客物件情報：判定基準２の文字数が制限(1)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If


        '顧客に関するメモ
        buff1 = csvRecord(19).ToString
        strKokyakuMemo = buff1.Trim("""")
        ' The customer memo and the property memo in column 37 both allow 200.
        If objUtil.CheckLength(strKokyakuMemo, 200) = False Then
            log = "顧客物件情報：顧客に関するメモの文字数が制限(200)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '物件名
        buff1 = csvRecord(20).ToString
        strShouhinMei = buff1.Trim("""")
        If objUtil.CheckLength(strShouhinMei, 50) = False Then
            log = "顧客物件情報：物件名の文字数が制限(50)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If


        '物件郵便番号
        buff1 = csvRecord(21).ToString
        strShouhinyuubinbango = buff1.Trim("""")
        ' The property postal code uses the same limit of 8 as the customer postal code in column
        ' 3.
        If objUtil.CheckLength(strShouhinyuubinbango, 8) = False Then
            log = "顧客物件情報：物件郵便番号の文字数が制限(8)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '物件住所
        buff1 = csvRecord(22).ToString
        strShouhinJyuusyo = buff1.Trim("""")
        If objUtil.CheckLength(strShouhinJyuusyo, 300) = False Then
            log = "顧客物件情報：物件住所の文字数が制限(300)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If


        'マンション名等
        buff1 = csvRecord(23).ToString
        ' This is the property building name in column 23. Its message text matches the one for
        ' column 5, so only the position in the log tells them apart.
        strMansyonMeiNado = buff1.Trim("""")
        If objUtil.CheckLength(strMansyonMeiNado, 150) = False Then
            log = "顧客物件情報：マンション名などの文字数が制限(150)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '築年度
        buff1 = csvRecord(30).ToString
        ' Column 30 (year built, 4 characters) is checked before columns 24 to 29, out of index
        ' order.
        strTikunendo = buff1.Trim("""")
        If objUtil.CheckLength(strTikunendo, 4) = False Then
            log = "顧客物件情報：築年度の文字数が制限(4)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '物件電話番号
        buff1 = csvRecord(24).ToString
        strShouhinDenwabango = buff1.Trim("""")
        If objUtil.CheckLength(strShouhinDenwabango, 15) = False Then
            log = "顧客物件情報：物件電話番号の文字数が制限(15)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '物件FAX
        buff1 = csvRecord(25).ToString
        strShouhinFAX = buff1.Trim("""")
        If objUtil.CheckLength(strShouhinFAX, 15) = False Then
            log = "顧客物件情報：物件FAXの文字数が制限(15)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '所有形態
        buff1 = csvRecord(26).ToString
        strShoyuusyuKeitai = buff1.Trim("""")
        If objUtil.CheckLength(strShoyuusyuKeitai, 25) = False Then
            log = "顧客物件情報：所有形態の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '建築形態
        buff1 = csvRecord(27).ToString
        strTikikoutiku = buff1.Trim("""")
        If objUtil.CheckLength(strTikikoutiku, 25) = False Then
            log = "顧客物件情報：建築形態の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        'ハウスメーカー
        buff1 = csvRecord(28).ToString
        ' Column 28, labelled house maker, goes into strMadotori, and column 31, labelled floor
        ' plan, goes into strTikunityouzou. The locals are not used after the check, so only the
        ' index and the limit matter.
        strMadotori = buff1.Trim("""")
        If objUtil.CheckLength(strMadotori, 25) = False Then
            log = "顧客物件情報：ハウスメーカーの文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '建築構造
        buff1 = csvRecord(29).ToString
        strKenzikumemo = buff1.Trim("""")
        If objUtil.CheckLength(strKenzikumemo, 25) = False Then
            log = "顧客物件情報：建築構造の文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '間取り
        buff1 = csvRecord(31).ToString
        strTikunityouzou = buff1.Trim("""")
        If objUtil.CheckLength(strTikunityouzou, 25) = False Then
            log = "顧客物件情報：間取りの文字数が制限(25)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If


        '土地面積
        buff1 = csvRecord(32).ToString
        strTotimennseki = buff1.Trim("""")
        ' Land area and building area are limited to 5 characters of text. The values are not
        ' converted to numbers here.
        If objUtil.CheckLength(strTotimennseki, 5) = False Then
            log = "顧客物件情報：土地面積の文字数が制限(5)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '土地面積の単位
        buff1 = csvRecord(33).ToString
        strTotimennsekiTanni = buff1.Trim("""")
        If objUtil.CheckLength(strTotimennsekiTanni, 1) = False Then
            log = "顧客物件情報：土地面積の単位の文字数が制限(1)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '建築面積
        buff1 = csvRecord(34).ToString
        strTatimennseki = buff1.Trim("""")
        If objUtil.CheckLength(strTatimennseki, 5) = False Then
            log = "顧客物件情報：建築面積の文字数が制限(5)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '建築面積の単位
        buff1 = csvRecord(35).ToString
        strTatimennsekiTanni = buff1.Trim("""")
        If objUtil.CheckLength(strTatimennsekiTanni, 1) = False Then
            log = "顧客物件情報：建築面積の単位の文字数が制限(1)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If

        '駐車場台数
        buff1 = csvRecord(36).ToString
        strTyuusyazyoudaisuu = buff1.Trim("""")
        ' The parking count allows two characters.
        If objUtil.CheckLength(strTyuusyazyoudaisuu, 2) = False Then
            log = "顧客物件情報：駐車場台数の文字数が制限(2)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If


        '物件メモ
        buff1 = csvRecord(37).ToString
        ' The property memo is the second-to-last column read; only the common ID follows.
        strShouhinmemo = buff1.Trim("""")
        If objUtil.CheckLength(strShouhinmemo, 200) = False Then
            log = "顧客物件情報：物件メモの文字数が制限(200)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        End If


        '共通ID
        buff1 = csvRecord(38).ToString
        strKyoutuuId = buff1.Trim("""")
        ' The common ID is checked in two stages. CheckLength against 32 runs first, and the
        ' exact-length test in the Else branch runs only if that passes, so one row never logs
        ' both common ID messages.
        If objUtil.CheckLength(strKyoutuuId, 32) = False Then
            log = "顧客物件情報：共通IDの文字数が制限(32)を超えています。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, log)
            '※仕様では警告扱い
            ret = False
        Else
            ' A non-empty common ID must be exactly 32 characters long. An empty value is
            ' accepted, while a 31-character value that passed the first check is rejected here.
            ' Both operands of And are evaluated; this does no harm because Trim never returns
            ' Nothing.
            If Not (strKyoutuuId = "") And Not (strKyoutuuId.Length = 32) Then
                log = "顧客物件情報：共通IDの文字数が制限(32)と異なります。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
                myLog.writeLog(logDir, log)
                '※仕様では警告扱い
                ret = False
            End If
        End If

    End Sub


End Class
