Imports System.Text.RegularExpressions

Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form


#Region "setCommonCond 共通条件"
    '   作成日  ：  2010-09-08
    '   処理内容：  検索条件（共通）
    '   戻り値  ：  String
    '   ※COPY　機能定義_検索画面


    Private Function setCommonCond(ByVal itemNumber As Integer, ByVal selectindex As Integer _
                                   , ByVal conditionindex As String, ByRef inputValue As String,
                                  ByRef searchSQL As String) As String

        ' Holds the whole text of the postal code box for selectindex 2. No part of it is cut off,
        ' so a value such as "123" is used as typed in every zip pattern below.
        Dim zip_first3 As String
        ' These three hold the full text of the phone, mobile and fax top boxes for selectindex 5,
        ' 6 and 7. The text is copied through partCondition, so the same string is also the
        ' function's return value.
        Dim phone_first3, mobile_first5, fax_first3 As String
        ' Holds the mail box text for selectindex 8. Unlike the zip, phone, mobile and fax
        ' branches, it is not copied into partCondition, so the mail branch returns "".
        Dim mail_string As String
        '検索種別
        Dim searchType As Integer
        '誕生日　年
        Dim strBirthYear As String
        '誕生日　月
        Dim strBirthMonth As String
        '誕生日　日
        Dim strBirthDay As String
        '検索条件
        Dim partCondition As String
        ' Every failure below ends in the Catch and stops the program. That includes a control
        ' name not found in grp_customer, a conditionindex that cannot be read as a number, and
        ' CInt on birthday text that is not a whole number.
        Try
            ' Only the zip, phone, mobile and fax branches overwrite this. Every other selectindex
            ' returns "" while still filling inputValue and searchSQL through ByRef.
            partCondition = ""

            '組織図名
            If selectindex = 0 Then
                ' inputValue is handed back to the caller by reference, so the caller receives the
                ' raw text it can show beside the condition name.
                inputValue = grp_customer.Controls("txt_Common_name_" & CStr(itemNumber)).Text

                ' conditionindex is a String compared with Integer literals, so Visual Basic
                ' converts it to a number first: "2" matches 2, and non-numeric text throws and
                ' goes to the Catch. The eight text conditions are 0 contains, 1 does not contain,
                ' 2 equals, 3 not equal, 4 starts with, 5 does not start with, 6 ends with and 7
                ' does not end with.
                If conditionindex = 0 Then
                    ' Putting '%' on both sides makes a substring match, so "山田" gives " AND
                    ' cus.NAME LIKE '%山田%' ESCAPE '#'". The ESCAPE clause declares '#' as the
                    ' escape character, so escapeStrForLikeSearch and this clause must agree on
                    ' '#' for a literal % or _ in the input to match as text.
                    searchSQL = " AND cus.NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 2 Then
                    ' Exact comparisons use escapeStr instead of the LIKE helper, because '%' and
                    ' '_' have no special meaning outside LIKE.
                    searchSQL = " AND cus.NAME = '" & escapeStr(inputValue) & "'"

                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.NAME <> '" & escapeStr(inputValue) & "'"

                ElseIf conditionindex = 4 Then
                    ' Only a trailing '%' is added, so "山田" becomes LIKE '山田%' and matches values
                    ' that begin with it.
                    searchSQL = " AND cus.NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 5 Then
                    searchSQL = " AND cus.NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 6 Then
                    ' Only a leading '%' is added, so the input must sit at the end of the stored
                    ' value.
                    searchSQL = " AND cus.NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"

                ElseIf conditionindex = 7 Then
                    searchSQL = " AND cus.NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"

                End If


                '組織図名かな
            ElseIf selectindex = 1 Then
                ' Kana follows the same eight conditions and patterns as the name branch above,
                ' applied to NAME_KANA.
                inputValue = grp_customer.Controls("txt_Common_name_kana_" & CStr(itemNumber)).Text

                If conditionindex = 0 Then
                    searchSQL = " AND cus.NAME_KANA LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.NAME_KANA NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 2 Then
                    ' Here the quote is doubled with Replace instead of escapeStr, so O'Hara
                    ' becomes O''Hara and stays inside the single-quoted SQL literal.
                    searchSQL = " AND cus.NAME_KANA = '" & Replace(inputValue, "'", "''") & "'"

                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.NAME_KANA <> '" & Replace(inputValue, "'", "''") & "'"

                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.NAME_KANA LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 5 Then
                    searchSQL = " AND cus.NAME_KANA NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 6 Then
                    searchSQL = " AND cus.NAME_KANA LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"

                ElseIf conditionindex = 7 Then
                    searchSQL = " AND cus.NAME_KANA NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"

                End If

                '郵便番号
            ElseIf selectindex = 2 Then
                ' For zip, phone, mobile and fax the same top box is read twice. One copy goes
                ' into inputValue for the caller, and the other into partCondition, which is the
                ' value returned.
                inputValue = grp_customer.Controls("txt_Common_zip_code_top_" & CStr(itemNumber)).Text
                zip_first3 = ""
                partCondition = grp_customer.Controls("txt_Common_zip_code_top_" & CStr(itemNumber)).Text
                zip_first3 = partCondition
                ' Only conditions 0 to 4 are built for this field. For 5, 6 or 7, searchSQL is not
                ' assigned, so the caller keeps whatever string it passed in.
                If conditionindex = 0 Then
                    searchSQL = " AND cus.ZIP_CODE LIKE '%" & escapeStrForLikeSearch(zip_first3) & "%' ESCAPE '#'"

                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.ZIP_CODE NOT LIKE '%" & escapeStrForLikeSearch(zip_first3) & "%' ESCAPE '#'"

                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.ZIP_CODE = '" & Replace(zip_first3, "'", "''") & "'"

                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.ZIP_CODE <> '" & Replace(zip_first3, "'", "''") & "'"

                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.ZIP_CODE LIKE '" & escapeStrForLikeSearch(zip_first3) & "%' ESCAPE '#'"

                End If

                '住所１
            ElseIf selectindex = 3 Then
                ' Both address branches offer the full set of eight text conditions and use
                ' escapeStr for the exact comparisons.
                inputValue = grp_customer.Controls("txt_Common_address1_" & CStr(itemNumber)).Text

                If conditionindex = 0 Then
                    searchSQL = " AND cus.ADDRESS1 LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.ADDRESS1 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.ADDRESS1 = '" & escapeStr(inputValue) & "'"

                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.ADDRESS1 <> '" & escapeStr(inputValue) & "'"

                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.ADDRESS1 LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 5 Then
                    searchSQL = " AND cus.ADDRESS1 NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 6 Then
                    searchSQL = " AND cus.ADDRESS1 LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"

                ElseIf conditionindex = 7 Then
                    searchSQL = " AND cus.ADDRESS1 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"

                End If

                '住所２
            ElseIf selectindex = 4 Then
                inputValue = grp_customer.Controls("txt_Common_address2_" & CStr(itemNumber)).Text

                If conditionindex = 0 Then
                    searchSQL = " AND cus.ADDRESS2 LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.ADDRESS2 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.ADDRESS2 = '" & escapeStr(inputValue) & "'"

                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.ADDRESS2 <> '" & escapeStr(inputValue) & "'"

                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.ADDRESS2 LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 5 Then
                    searchSQL = " AND cus.ADDRESS2 NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 6 Then
                    searchSQL = " AND cus.ADDRESS2 LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"

                ElseIf conditionindex = 7 Then
                    searchSQL = " AND cus.ADDRESS2 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"

                End If

                '電話番号_Ｔ
            ElseIf selectindex = 5 Then
                inputValue = grp_customer.Controls("txt_Common_phone_top_" & CStr(itemNumber)).Text
                phone_first3 = ""
                partCondition = grp_customer.Controls("txt_Common_phone_top_" & CStr(itemNumber)).Text
                phone_first3 = partCondition
                ' As with the zip code, conditions 5 to 7 leave searchSQL as the caller passed it.
                ' The mobile and fax branches below follow the same rule.
                If conditionindex = 0 Then
                    searchSQL = " AND cus.PHONE LIKE '%" & escapeStrForLikeSearch(phone_first3) & "%' ESCAPE '#'"

                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.PHONE NOT LIKE '%" & escapeStrForLikeSearch(phone_first3) & "%' ESCAPE '#'"

                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.PHONE = '" & Replace(phone_first3, "'", "''") & "'"

                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.PHONE <> '" & Replace(phone_first3, "'", "''") & "'"

                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.PHONE LIKE '" & escapeStrForLikeSearch(phone_first3) & "%' ESCAPE '#'"

                End If

                '携帯番号_Ｔ
            ElseIf selectindex = 6 Then
                inputValue = grp_customer.Controls("txt_Common_mobile_top_" & CStr(itemNumber)).Text
                mobile_first5 = ""
                partCondition = grp_customer.Controls("txt_Common_mobile_top_" & CStr(itemNumber)).Text
                mobile_first5 = partCondition
                If conditionindex = 0 Then
                    searchSQL = " AND cus.MOBILE LIKE '%" & escapeStrForLikeSearch(mobile_first5) & "%' ESCAPE '#'"

                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.MOBILE NOT LIKE '%" & escapeStrForLikeSearch(mobile_first5) & "%' ESCAPE '#'"

                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.MOBILE = '" & Replace(mobile_first5, "'", "''") & "'"

                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.MOBILE <> '" & Replace(mobile_first5, "'", "''") & "'"

                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.MOBILE LIKE '" & escapeStrForLikeSearch(mobile_first5) & "%' ESCAPE '#'"

                End If

                'FAX
            ElseIf selectindex = 7 Then
                inputValue = grp_customer.Controls("txt_Common_fax_top_" & CStr(itemNumber)).Text
                fax_first3 = ""
                partCondition = grp_customer.Controls("txt_Common_fax_top_" & CStr(itemNumber)).Text
                fax_first3 = partCondition
                If conditionindex = 0 Then
                    searchSQL = " AND cus.FAX LIKE '%" & escapeStrForLikeSearch(fax_first3) & "%' ESCAPE '#'"

                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.FAX NOT LIKE '%" & escapeStrForLikeSearch(fax_first3) & "%' ESCAPE '#'"

                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.FAX = '" & Replace(fax_first3, "'", "''") & "'"

                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.FAX <> '" & Replace(fax_first3, "'", "''") & "'"

                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.FAX LIKE '" & escapeStrForLikeSearch(fax_first3) & "%' ESCAPE '#'"

                End If

                'メールドレス_Ｔ
            ElseIf selectindex = 8 Then
                inputValue = grp_customer.Controls("txt_Common_mail_top_" & CStr(itemNumber)).Text

                mail_string = ""
                mail_string = grp_customer.Controls("txt_Common_mail_top_" & CStr(itemNumber)).Text

                ' The mail field supports all eight text conditions, the same set as name and
                ' address, but its exact comparisons double quotes with Replace.
                If conditionindex = 0 Then
                    searchSQL = " AND cus.MAIL LIKE '%" & escapeStrForLikeSearch(mail_string) & "%' ESCAPE '#'"

                ElseIf conditionindex = 1 Then

                    searchSQL = " AND cus.MAIL NOT LIKE '%" & escapeStrForLikeSearch(mail_string) & "%' ESCAPE '#'"

                ElseIf conditionindex = 2 Then

                    searchSQL = " AND cus.MAIL = '" & Replace(mail_string, "'", "''") & "'"

                ElseIf conditionindex = 3 Then

                    searchSQL = " AND cus.MAIL <> '" & Replace(mail_string, "'", "''") & "'"

                ElseIf conditionindex = 4 Then

                    searchSQL = " AND cus.MAIL LIKE '" & escapeStrForLikeSearch(mail_string) & "%' ESCAPE '#'"

                ElseIf conditionindex = 5 Then

                    searchSQL = " AND cus.MAIL NOT LIKE '" & escapeStrForLikeSearch(mail_string) & "%' ESCAPE '#'"


                ElseIf conditionindex = 6 Then

                    searchSQL = " AND cus.MAIL LIKE '%" & escapeStrForLikeSearch(mail_string) & "' ESCAPE '#'"

                ElseIf conditionindex = 7 Then

                    searchSQL = " AND cus.MAIL NOT LIKE '%" & escapeStrForLikeSearch(mail_string) & "' ESCAPE '#'"

                End If

                '誕生日
            ElseIf selectindex = 9 Then
                ' The birthday comes from three separate year, month and day combos in
                ' grp_customer rather than from one text box.
                strBirthYear = grp_customer.Controls("cmb_year_" & CStr(itemNumber)).Text
                strBirthMonth = grp_customer.Controls("cmb_month_" & CStr(itemNumber)).Text
                strBirthDay = grp_customer.Controls("cmb_day_" & CStr(itemNumber)).Text

                ' The returned code selects which date parts are compared. inputValue is passed in
                ' before this branch assigns it, so the value used in the SQL below is whatever it
                ' holds after this call.
                searchType = getSearchType(strBirthYear, strBirthMonth, strBirthDay, inputValue)
                ' Condition 0 is equal and 1 is not equal for all six search types. Conditions 2
                ' (before) and 3 (after) are built only for types 6, 4 and 1, so a month, day or
                ' month-day search with them leaves searchSQL unassigned.
                If conditionindex = 0 Then

                    Select Case searchType
                        Case 6        '「年月日」で検索する
                            searchSQL = " AND cus.BIRTHDAY = '" & Replace(inputValue, "'", "''") & "'"
                        Case 4          '「年月」で検索する
                            ' CONVERT style 111 turns the date into yyyy/mm/dd text. SQL Server's
                            ' SUBSTRING starting at 0 with length 8 yields only the first 7
                            ' characters, so 1980/05/14 gives "1980/05". The row matches only when
                            ' inputValue has that same yyyy/mm shape.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),cus.BIRTHDAY,111),0,8) = '" & Replace(inputValue, "'", "''") & "' "
                        Case 5           '「月日」で検索する
                            ' Starting at position 6 and taking 5 characters cuts the month and
                            ' day out of the yyyy/mm/dd text, so 1980/05/14 gives "05/14".
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),cus.BIRTHDAY,111),6,5) = '" & Replace(inputValue, "'", "''") & "' "
                        Case 1                '「年」で検索する
                            searchSQL = " AND YEAR(CUS.BIRTHDAY) = '" & Replace(inputValue, "'", "''") & "' "
                        Case 2               '「月」で検索する
                            ' CInt followed by CStr removes a leading zero, so "05" becomes "5"
                            ' for comparison with the integer result of MONTH(). Text that is not
                            ' a whole number makes CInt throw.
                            searchSQL = " AND MONTH(CUS.BIRTHDAY) = '" & CStr(CInt(inputValue)) & "' "
                        Case 3                '「日」で検索する
                            searchSQL = " AND DAY(CUS.BIRTHDAY) = '" & CStr(CInt(inputValue)) & "' "
                    End Select
                ElseIf conditionindex = 1 Then
                    Select Case searchType
                        Case 6        '「年月日」で検索する
                            searchSQL = " AND cus.BIRTHDAY <> '" & Replace(inputValue, "'", "''") & "'"
                        Case 4          '「年月」で検索する
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),cus.BIRTHDAY,111),0,8) <> '" & Replace(inputValue, "'", "''") & "' "
                        Case 5           '「月日」で検索する
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),cus.BIRTHDAY,111),6,5) <> '" & Replace(inputValue, "'", "''") & "' "
                        Case 1                '「年」で検索する
                            searchSQL = " AND YEAR(CUS.BIRTHDAY) <> '" & Replace(inputValue, "'", "''") & "' "
                        Case 2               '「月」で検索する
                            searchSQL = " AND MONTH(CUS.BIRTHDAY) <> '" & CStr(CInt(inputValue)) & "' "
                        Case 3                '「日」で検索する
                            searchSQL = " AND DAY(CUS.BIRTHDAY) <> '" & CStr(CInt(inputValue)) & "' "
                    End Select
                ElseIf conditionindex = 2 Then
                    Select Case searchType
                        Case 6        '「年月日」で検索する
                            searchSQL = " AND cus.BIRTHDAY < '" & Replace(inputValue, "'", "''") & "'"
                        Case 4          '「年月」で検索する
                            ' The left side is zero-padded yyyy/mm text, so < and > compare
                            ' character by character: "1980/05" sorts before "1980/11".
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),cus.BIRTHDAY,111),0,8) < '" & Replace(inputValue, "'", "''") & "' "
                        Case 1                '「年」で検索する
                            searchSQL = " AND YEAR(CUS.BIRTHDAY) < '" & Replace(inputValue, "'", "''") & "' "
                    End Select
                ElseIf conditionindex = 3 Then
                    Select Case searchType
                        Case 6        '「年月日」で検索する
                            searchSQL = " AND cus.BIRTHDAY > '" & Replace(inputValue, "'", "''") & "'"
                        Case 4          '「年月」で検索する
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),cus.BIRTHDAY,111),0,8) > '" & Replace(inputValue, "'", "''") & "' "
                        Case 1                '「年」で検索する
                            searchSQL = " AND YEAR(CUS.BIRTHDAY) > '" & Replace(inputValue, "'", "''") & "' "
                    End Select
                End If

                ' After the SQL is built, inputValue is replaced with readable text for the
                ' caller. With year 1980, month 5, day 14 and type 6 it becomes "1980年5月14日". A
                ' code outside these cases leaves inputValue as it was after getSearchType.
                Select Case searchType
                    Case 6        '「年月日」で検索する
                        inputValue = strBirthYear & "年" & strBirthMonth & "月" & strBirthDay & "日"
                    Case 4          '「年月」で検索する
                        inputValue = strBirthYear & "年" & strBirthMonth & "月"
                    Case 5           '「月日」で検索する
                        inputValue = strBirthMonth & "月" & strBirthDay & "日"
                    Case 1                '「年」で検索する
                        inputValue = strBirthYear & "年"
                    Case 2               '「月」で検索する
                        inputValue = strBirthMonth & "月"
                    Case 3                '「日」で検索する
                        inputValue = strBirthDay & "日"
                End Select

                '性別
            ElseIf selectindex = 10 Then
                ' Sex, kind and rank compare the Text of their combos, so the caption of the
                ' chosen item is the value written into the SQL.
                inputValue = grp_customer.Controls("cmb_sex_" & CStr(itemNumber)).Text
                If conditionindex = 0 Then
                    searchSQL = " AND cus.SEX = '" & Replace(inputValue, "'", "''") & "'"

                ElseIf conditionindex = 1 Then

                    searchSQL = " AND cus.SEX <> '" & Replace(inputValue, "'", "''") & "'"

                ElseIf conditionindex = 2 Then

                    ' Conditions 2 and 3 set searchSQL to "", so no SQL is added for them. This
                    ' differs from fields where an unlisted condition leaves searchSQL untouched.
                    searchSQL = ""

                ElseIf conditionindex = 3 Then

                    searchSQL = ""

                End If

                '顧客種別
            ElseIf selectindex = 11 Then
                inputValue = grp_customer.Controls("cmb_kind_" & CStr(itemNumber)).Text
                If conditionindex = 0 Then
                    ' "すべて" is not a stored value. Equality expands it to either of the two kinds,
                    ' and the inequality branch below excludes both, matching only rows whose kind
                    ' is something else.
                    If inputValue = "すべて" Then
                        searchSQL = " AND (cus.CORPORATION_KIND = '個人' or cus.CORPORATION_KIND = '法人')"
                    Else
                        searchSQL = " AND cus.CORPORATION_KIND = '" & Replace(inputValue, "'", "''") & "'"
                    End If

                ElseIf conditionindex = 1 Then
                    If inputValue = "すべて" Then
                        searchSQL = " AND cus.CORPORATION_KIND <> '個人' AND cus.CORPORATION_KIND <> '法人'"
                    Else
                        searchSQL = " AND cus.CORPORATION_KIND <> '" & Replace(inputValue, "'", "''") & "'"
                    End If

                ElseIf conditionindex = 2 Then

                    searchSQL = ""

                ElseIf conditionindex = 3 Then
                    searchSQL = ""

                End If

                'ランク
            ElseIf selectindex = 12 Then
                inputValue = grp_customer.Controls("cmb_customer_rank_" & CStr(itemNumber)).Text
                ' Rank has only equal and not equal. Any other condition leaves searchSQL
                ' unassigned.
                If conditionindex = 0 Then
                    searchSQL = " AND cus.RANK = '" & escapeStr(inputValue) & "'"

                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.RANK <> '" & escapeStr(inputValue) & "'"
                End If

            ElseIf selectindex = 13 Then
                inputValue = grp_customer.Controls("txt_salesman_name_" & CStr(itemNumber)).Text
                ' The salesman and recognition number branches reuse the eight-condition text
                ' pattern, with escapeStr on exact comparisons.
                If conditionindex = 0 Then
                    searchSQL = " AND cus.SALESMAN_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.SALESMAN_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.SALESMAN_NAME = '" & escapeStr(inputValue) & "'"

                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.SALESMAN_NAME <> '" & escapeStr(inputValue) & "'"

                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.SALESMAN_NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 5 Then
                    searchSQL = " AND cus.SALESMAN_NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 6 Then
                    searchSQL = " AND cus.SALESMAN_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"

                ElseIf conditionindex = 7 Then
                    searchSQL = " AND cus.SALESMAN_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"

                End If

            ElseIf selectindex = 14 Then
                '製品台帳登録番号
                inputValue = grp_customer.Controls("txt_recognition_" & CStr(itemNumber)).Text

                If conditionindex = 0 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER = '" & escapeStr(inputValue) & "'"

                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER <> '" & escapeStr(inputValue) & "'"

                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 5 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"

                ElseIf conditionindex = 6 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"

                ElseIf conditionindex = 7 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"

                End If

            ElseIf selectindex = 15 Then
                '発注金額
                Dim strSqlBusinessTableName As String

                ' The subquery lists each CUSTOMER_CD whose orders, joined to business rows
                ' through BUSINESS_CD, sum to a LAST_ORDER_MONEY total that passes the HAVING
                ' test. Because the join is INNER, a customer with no order rows has no total and
                ' never appears in the list, whatever the condition.
                strSqlBusinessTableName = " ( SELECT "
                strSqlBusinessTableName = strSqlBusinessTableName & " A.CUSTOMER_CD "
                strSqlBusinessTableName = strSqlBusinessTableName & " FROM "
                strSqlBusinessTableName = strSqlBusinessTableName & " TBL_BUSINESS AS A "
                strSqlBusinessTableName = strSqlBusinessTableName & " INNER JOIN TBL_ORDER AS B ON A.BUSINESS_CD = B.BUSINESS_CD "
                strSqlBusinessTableName = strSqlBusinessTableName & " GROUP BY A.CUSTOMER_CD "

                inputValue = grp_customer.Controls("txt_order_money_" & CStr(itemNumber)).Text

                ' Here 0 means at least, 1 at most, 2 equal and 3 not equal, and each branch also
                ' closes the subquery's parenthesis. The value is quoted, so SQL Server converts
                ' it for comparison with the sum: "50000" with condition 0 keeps customers whose
                ' total is 50000 or more.
                If conditionindex = 0 Then
                    strSqlBusinessTableName = strSqlBusinessTableName & " HAVING SUM(B.LAST_ORDER_MONEY) >= '" & Replace(inputValue, "'", "''") & "' )"
                ElseIf conditionindex = 1 Then
                    strSqlBusinessTableName = strSqlBusinessTableName & " HAVING SUM(B.LAST_ORDER_MONEY) <= '" & Replace(inputValue, "'", "''") & "' )"
                ElseIf conditionindex = 2 Then
                    strSqlBusinessTableName = strSqlBusinessTableName & " HAVING SUM(B.LAST_ORDER_MONEY) = '" & Replace(inputValue, "'", "''") & "' )"
                ElseIf conditionindex = 3 Then
                    strSqlBusinessTableName = strSqlBusinessTableName & " HAVING SUM(B.LAST_ORDER_MONEY) <> '" & Replace(inputValue, "'", "''") & "' )"
                End If

                ' IN wraps the whole grouped subquery, so the outer condition keeps only customers
                ' whose totals were selected.
                searchSQL = " AND ( cus.CUSTOMER_CD IN " & strSqlBusinessTableName & ")"
            ElseIf selectindex >= 16 Then
                Dim strAttributeName As String
                ' Indexes 16 and above are attributes chosen by name. The text of the field combo
                ' cmb_Common is looked up to decide which attribute column and value combo are
                ' used.
                strAttributeName = grp_customer.Controls("cmb_Common" & CStr(itemNumber)).Text

                Dim intAttributeIndex As Integer
                intAttributeIndex = selectCustomerAttributeIndexByAttributeName(strAttributeName)
                ' Result 1 uses ATTRIBUTE, 2 uses ATTRIBUTE1 and 3 uses ATTRIBUTE2, each with only
                ' equal and not equal. Any other result assigns neither inputValue nor searchSQL.
                Select Case intAttributeIndex
                    Case 1
                        inputValue = grp_customer.Controls("cmb_attribute_" & CStr(itemNumber)).Text
                        If conditionindex = 0 Then
                            searchSQL = " AND cus.ATTRIBUTE = '" & Replace(inputValue, "'", "''") & "'"
                        ElseIf conditionindex = 1 Then
                            searchSQL = " AND cus.ATTRIBUTE <> '" & Replace(inputValue, "'", "''") & "'"
                        End If
                    Case 2
                        inputValue = grp_customer.Controls("cmb_attribute1_" & CStr(itemNumber)).Text
                        If conditionindex = 0 Then
                            searchSQL = " AND cus.ATTRIBUTE1 = '" & Replace(inputValue, "'", "''") & "'"

                        ElseIf conditionindex = 1 Then
                            searchSQL = " AND cus.ATTRIBUTE1 <> '" & Replace(inputValue, "'", "''") & "'"
                        End If
                    Case 3
                        inputValue = grp_customer.Controls("cmb_attribute2_" & CStr(itemNumber)).Text
                        If conditionindex = 0 Then
                            searchSQL = " AND cus.ATTRIBUTE2 = '" & Replace(inputValue, "'", "''") & "'"
                        ElseIf conditionindex = 1 Then
                            searchSQL = " AND cus.ATTRIBUTE2 <> '" & Replace(inputValue, "'", "''") & "'"
                        End If
                End Select
            End If

            ' The return is non-empty only for zip, phone, mobile and fax, where it is the raw
            ' text of the top box.
            Return partCondition

        Catch ex As Exception
            Dim objLog As clsLog
            objLog = New clsLog

            ' The message and stack trace are logged before the dialog, and End then stops the
            ' whole program, so the caller never receives a return value on failure.
            objLog.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Function

#End Region
End Class
