' Builds one " AND ..." filter fragment for a customer search against the table aliased cus, from
' a single numbered row of input controls inside grp_customer. selectindex chooses the customer
' column and which controls to read, conditionindex chooses the comparison, and itemNumber is
' appended to each control name so several rows can each feed their own call. Results come back
' through the ByRef parameters: searchSQL receives the fragment and inputValue receives the user's
' entry in display form. The return value is the scratch pattern string built for the split zip,
' phone, mobile, fax and mail fields. Any exception is logged, shown through the error dialog and
' then ends the whole application.
Option Strict Off
Option Explicit On

Partial Public Class frm_search_condition_backup
	Inherits System.Windows.Forms.Form

	'コメント:2010.4.15=>使わなくなった
	Private Function setCommonCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String
        ' conditionindex is a String, yet every branch compares it with integer literals; Option
        ' Strict Off lets VB convert it to a number for each comparison, so a non-numeric value
        ' raises InvalidCastException and lands in the Catch below. When selectindex or
        ' conditionindex matches no branch, searchSQL is left exactly as the caller passed it in.
        Try
            ' Scratch buffer shared by the zip, phone, mobile, fax and mail branches and returned
            ' as the function result; it stays empty for every other field, so those callers get
            ' an empty string back.
            Dim ZipCodeTop As String = "" '2010.4.15
            If selectindex = 0 Then '氏名・漢字
                ' Controls looks the textbox up by its name plus the row suffix; if no such
                ' control exists the lookup yields Nothing and reading Text throws, which ends the
                ' program through the Catch block.
                inputValue = grp_customer.Controls("txt_Common_name_" & itemNumber).Text
                If conditionindex = 0 Then
                    ' The LIKE forms pair escapeStrForLikeSearch with ESCAPE '#', so '#' is the
                    ' character the database treats as marking a literal in the pattern and must
                    ' match what that helper emits; the exact = and <> forms use escapeStr and
                    ' have no ESCAPE clause. Keep that pairing when adding operators.
                    searchSQL = " AND cus.NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"      '~を含む
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"  '~を含まない
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.NAME = '" & escapeStr(inputValue) & "'"                       '~と同じ
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.NAME <> '" & escapeStr(inputValue) & "'"                      '~と同じでない
                ElseIf conditionindex = 4 Then
                    ' Starts-with and ends-with put a single % on the side that may vary:
                    ' condition 4 places it after the value and condition 6 before it, and the NOT
                    ' forms reuse the same pattern negated.
                    searchSQL = " AND cus.NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"    '~で始まる
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND cus.NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'" '~で始まらない
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND cus.NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"    '~で終わる
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND cus.NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'" '~で終わらない
                End If
            ElseIf selectindex = 1 Then '氏名・カナ
                ' Same eight-operator layout as the kanji name branch, applied to NAME_KANA and
                ' read from this row's kana textbox.
                inputValue = grp_customer.Controls("txt_Common_name_kana_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND cus.NAME_KANA LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"      '~を含む
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.NAME_KANA NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"  '~を含まない
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.NAME_KANA = '" & escapeStr(inputValue) & "'"           '~と同じ
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.NAME_KANA <> '" & escapeStr(inputValue) & "'"          '~と同じでない
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.NAME_KANA LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"       '~で始まる
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND cus.NAME_KANA NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"   '~で始まらない
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND cus.NAME_KANA LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"       '~で終わる
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND cus.NAME_KANA NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"   '~で終わらない
                End If
            ElseIf selectindex = 2 Then '郵便番号
                ' inputValue is assembled first as plain "top-bottom" for display, so "123" and
                ' "4567" give "123-4567"; the pattern used in the SQL is rebuilt separately below
                ' from the same two textboxes.
                ZipCodeTop = grp_customer.Controls("txt_Common_zip_code_top_" & itemNumber).Text
                ZipCodeTop &= "-"
                inputValue = ZipCodeTop & grp_customer.Controls("txt_Common_zip_code_bottom_" & itemNumber).Text

                Dim ZipCode As String = ""
                ZipCodeTop = grp_customer.Controls("txt_Common_zip_code_top_" & itemNumber).Text
                ' The separator depends on the operator: conditions 0 and 1 use "%-%" so any
                ' characters may sit around the hyphen, 2 and 3 need an exact "-", and 4 uses
                ' "%-". Any other condition appends no separator, giving for example "1234567",
                ' and no SQL branch below handles it.
                If conditionindex = 0 Or conditionindex = 1 Then
                    ZipCodeTop &= "%-%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Then
                    ZipCodeTop &= "-"
                ElseIf conditionindex = 4 Then
                    ZipCodeTop &= "%-"
                End If
                ZipCodeTop &= grp_customer.Controls("txt_Common_zip_code_bottom_" & itemNumber).Text
                ZipCode = ZipCodeTop

                If conditionindex = 0 Then
                    ' For "123" and "4567": condition 0 yields LIKE '%123%-%4567%', condition 2
                    ' yields = '123-4567', and condition 4 yields LIKE '123%-4567%'. The % signs
                    ' are added before escapeStr is applied, and unlike the text fields this
                    ' branch has no ESCAPE clause.
                    searchSQL = " AND cus.ZIP_CODE LIKE '%" & escapeStr(ZipCode) & "%'"      '~を含む
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.ZIP_CODE NOT LIKE '%" & escapeStr(ZipCode) & "%'"  '~を含まない
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.ZIP_CODE = '" & escapeStr(ZipCode) & "'"           '~と同じ
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.ZIP_CODE <> '" & escapeStr(ZipCode) & "'"          '~と同じでない
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.ZIP_CODE LIKE '" & escapeStr(ZipCode) & "%'"       '~で始まる
                End If
            ElseIf selectindex = 3 Then '住所１
                ' First address line uses the same eight operators and escaping pairing as the
                ' name fields, against ADDRESS1.
                inputValue = grp_customer.Controls("txt_Common_address1_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND cus.ADDRESS1 LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"      '~を含む
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.ADDRESS1 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"  '~を含まない
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.ADDRESS1 = '" & escapeStr(inputValue) & "'"           '~と同じ
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.ADDRESS1 <> '" & escapeStr(inputValue) & "'"          '~と同じでない
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.ADDRESS1 LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"       '~で始まる
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND cus.ADDRESS1 NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"   '~で始まらない
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND cus.ADDRESS1 LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"      '~で終わる
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND cus.ADDRESS1 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"   '~で終わらない
                End If
            ElseIf selectindex = 4 Then '住所２
                ' Second address line, identical in shape to the first but targeting ADDRESS2.
                inputValue = grp_customer.Controls("txt_Common_address2_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND cus.ADDRESS2 LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"      '~を含む
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.ADDRESS2 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"  '~を含まない
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.ADDRESS2 = '" & escapeStr(inputValue) & "'"           '~と同じ
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.ADDRESS2 <> '" & escapeStr(inputValue) & "'"          '~と同じでない
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.ADDRESS2 LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"       '~で始まる
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND cus.ADDRESS2 NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"   '~で始まらない
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND cus.ADDRESS2 LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"      '~で終わる
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND cus.ADDRESS2 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"   '~で終わらない
                End If
            ElseIf selectindex = 5 Then '電話番号
                ' Phone numbers come in three parts; inputValue gets "top-middle-bottom" for
                ' display, such as "03-1234-5678".
                ZipCodeTop = grp_customer.Controls("txt_Common_phone_top_" & itemNumber).Text
                ZipCodeTop &= "-"
                ZipCodeTop &= grp_customer.Controls("txt_Common_phone_middle_" & itemNumber).Text
                ZipCodeTop &= "-"
                inputValue = ZipCodeTop & grp_customer.Controls("txt_Common_phone_bottom_" & itemNumber).Text

                Dim Phone As String = ""
                ZipCodeTop = grp_customer.Controls("txt_Common_phone_top_" & itemNumber).Text
                ' The separator choice is made twice, after the top part and again after the
                ' middle, so both hyphen positions follow the operator; this block and the next
                ' one must stay in step.
                If conditionindex = 0 Or conditionindex = 1 Then
                    ZipCodeTop &= "%-%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Then
                    ZipCodeTop &= "-"
                ElseIf conditionindex = 4 Then
                    ZipCodeTop &= "%-"
                End If
                ZipCodeTop &= grp_customer.Controls("txt_Common_phone_middle_" & itemNumber).Text

                If conditionindex = 0 Or conditionindex = 1 Then
                    ZipCodeTop &= "%-%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Then
                    ZipCodeTop &= "-"
                ElseIf conditionindex = 4 Then
                    ZipCodeTop &= "%-"
                End If
                ZipCodeTop &= grp_customer.Controls("txt_Common_phone_bottom_" & itemNumber).Text
                Phone = ZipCodeTop

                ' For "03", "1234", "5678": condition 0 gives LIKE '%03%-%1234%-%5678%', condition
                ' 3 gives <> '03-1234-5678', condition 4 gives LIKE '03%-1234%-5678%'. A blank
                ' part still keeps its separators, so an empty middle under condition 2 compares
                ' against "03--5678".
                If conditionindex = 0 Then
                    searchSQL = " AND cus.PHONE LIKE '%" & escapeStr(Phone) & "%'"     '~を含む
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.PHONE NOT LIKE '%" & escapeStr(Phone) & "%'" '~を含まない
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.PHONE = '" & escapeStr(Phone) & "'"          '~と同じ
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.PHONE <> '" & escapeStr(Phone) & "'"         '~と同じでない
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.PHONE LIKE '" & escapeStr(Phone) & "%'"      '~で始まる
                End If
            ElseIf selectindex = 6 Then '携帯番号
                ' Mobile repeats the phone logic with its own three textboxes against cus.MOBILE;
                ' only operators 0 to 4 produce SQL.
                ZipCodeTop = grp_customer.Controls("txt_Common_mobile_top_" & itemNumber).Text
                ZipCodeTop &= "-"
                ZipCodeTop &= grp_customer.Controls("txt_Common_mobile_middle_" & itemNumber).Text
                ZipCodeTop &= "-"
                inputValue = ZipCodeTop & grp_customer.Controls("txt_Common_mobile_bottom_" & itemNumber).Text

                Dim Mobile As String = ""
                ZipCodeTop = grp_customer.Controls("txt_Common_mobile_top_" & itemNumber).Text
                If conditionindex = 0 Or conditionindex = 1 Then
                    ZipCodeTop &= "%-%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Then
                    ZipCodeTop &= "-"
                ElseIf conditionindex = 4 Then
                    ZipCodeTop &= "%-"
                End If
                ZipCodeTop &= grp_customer.Controls("txt_Common_mobile_middle_" & itemNumber).Text

                If conditionindex = 0 Or conditionindex = 1 Then
                    ZipCodeTop &= "%-%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Then
                    ZipCodeTop &= "-"
                ElseIf conditionindex = 4 Then
                    ZipCodeTop &= "%-"
                End If
                ZipCodeTop &= grp_customer.Controls("txt_Common_mobile_bottom_" & itemNumber).Text
                Mobile = ZipCodeTop

                If conditionindex = 0 Then
                    searchSQL = " AND cus.MOBILE LIKE '%" & escapeStr(Mobile) & "%'"     '~を含む
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.MOBILE NOT LIKE '%" & escapeStr(Mobile) & "%'" '~を含まない
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.MOBILE = '" & escapeStr(Mobile) & "'"          '~と同じ
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.MOBILE <> '" & escapeStr(Mobile) & "'"         '~と同じでない
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.MOBILE LIKE '" & escapeStr(Mobile) & "%'"      '~で始まる
                End If
            ElseIf selectindex = 7 Then 'FAX番号
                ' Fax uses the same three-part layout and five operators as phone, targeting
                ' cus.FAX.
                ZipCodeTop = grp_customer.Controls("txt_Common_fax_top_" & itemNumber).Text
                ZipCodeTop &= "-"
                ZipCodeTop &= grp_customer.Controls("txt_Common_fax_middle_" & itemNumber).Text
                ZipCodeTop &= "-"
                inputValue = ZipCodeTop & grp_customer.Controls("txt_Common_fax_bottom_" & itemNumber).Text

                Dim Fax As String = ""
                ZipCodeTop = grp_customer.Controls("txt_Common_fax_top_" & itemNumber).Text
                If conditionindex = 0 Or conditionindex = 1 Then
                    ZipCodeTop &= "%-%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Then
                    ZipCodeTop &= "-"
                ElseIf conditionindex = 4 Then
                    ZipCodeTop &= "%-"
                End If
                ZipCodeTop &= grp_customer.Controls("txt_Common_fax_middle_" & itemNumber).Text

                If conditionindex = 0 Or conditionindex = 1 Then
                    ZipCodeTop &= "%-%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Then
                    ZipCodeTop &= "-"
                ElseIf conditionindex = 4 Then
                    ZipCodeTop &= "%-"
                End If
                ZipCodeTop &= grp_customer.Controls("txt_Common_fax_bottom_" & itemNumber).Text
                Fax = ZipCodeTop

                If conditionindex = 0 Then
                    searchSQL = " AND cus.FAX LIKE '%" & escapeStr(Fax) & "%'"     '~を含む
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.FAX NOT LIKE '%" & escapeStr(Fax) & "%'" '~を含まない
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.FAX = '" & escapeStr(Fax) & "'"          '~と同じ
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.FAX <> '" & escapeStr(Fax) & "'"         '~と同じでない
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.FAX LIKE '" & escapeStr(Fax) & "%'"      '~で始まる
                End If
            ElseIf selectindex = 8 Then 'メールアドレス
                ' Mail is split at the "@", and inputValue gets "top@bottom" for display.
                ZipCodeTop = grp_customer.Controls("txt_Common_mail_top_" & itemNumber).Text
                ZipCodeTop &= "@"
                inputValue = ZipCodeTop & grp_customer.Controls("txt_Common_mail_bottom_" & itemNumber).Text

                Dim Mail As String = ""
                ZipCodeTop = grp_customer.Controls("txt_Common_mail_top_" & itemNumber).Text
                ' Conditions 0 and 1 wrap the "@" in wildcards while 2 through 7 use a bare "@";
                ' mail is the only split field that offers all eight operators.
                If conditionindex = 0 Or conditionindex = 1 Then
                    ZipCodeTop &= "%@%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Or conditionindex = 4 Or conditionindex = 5 Or conditionindex = 6 Or conditionindex = 7 Then
                    ZipCodeTop &= "@"
                End If
                ' Unlike the zip and phone branches, the bottom part goes into Mail but not into
                ' ZipCodeTop, so the function's return value here is only the top part plus its
                ' separator.
                Mail = ZipCodeTop & grp_customer.Controls("txt_Common_mail_bottom_" & itemNumber).Text

                '<--2010.4.15
                If conditionindex = 0 Then
                    ' For top "ab" and bottom "cd": condition 0 gives LIKE '%ab%@%cd%', condition
                    ' 5 gives NOT LIKE 'ab@cd%', and condition 6 gives LIKE '%ab@cd'.
                    searchSQL = " AND cus.MAIL LIKE '%" & escapeStr(Mail) & "%'"     '~を含む
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.MAIL NOT LIKE '%" & escapeStr(Mail) & "%'" '~を含まない
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.MAIL = '" & escapeStr(Mail) & "'"          '~と同じ
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.MAIL <> '" & escapeStr(Mail) & "'"         '~と同じでない
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.MAIL LIKE '" & escapeStr(Mail) & "%'"      '~で始まる
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND cus.MAIL NOT LIKE '" & escapeStr(Mail) & "%'"  '~で始まらない
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND cus.MAIL LIKE '%" & escapeStr(Mail) & "'"      '~で終わる
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND cus.MAIL NOT LIKE '%" & escapeStr(Mail) & "'"  '~で終わらない
                End If

            ElseIf selectindex = 9 Then '生年月日
                Dim YYYY As String
                Dim MM As String
                Dim DD As String
                Dim kind As Integer

                ' Year, month and day come from three combo boxes, and getSearchType turns them,
                ' along with inputValue, into a kind code. The codes handled below cover year,
                ' month, day, year-month, month-day and full date; any other code leaves searchSQL
                ' unchanged.
                YYYY = grp_customer.Controls("cmb_year_" & itemNumber).Text
                MM = grp_customer.Controls("cmb_month_" & itemNumber).Text
                DD = grp_customer.Controls("cmb_day_" & itemNumber).Text

                kind = getSearchType(YYYY, MM, DD, inputValue)
                If conditionindex = 0 Then
                    Select Case kind
                        Case 6 '年月日
                            ' Full dates compare BIRTHDAY directly with the quoted string, leaving
                            ' the conversion of that string to a date to the database.
                            searchSQL = " AND cus.BIRTHDAY = '" & escapeStr(inputValue) & "'" '~と同じ
                        Case 4 '年月
                            ' CONVERT style 111 renders the date as yyyy/mm/dd, and SUBSTRING
                            ' starting at position 0 with length 8 returns only the first seven
                            ' characters, so 1980-05-17 becomes "1980/05"; inputValue must use
                            ' that same zero-padded layout to match.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),cus.BIRTHDAY,111),0,8) = '" & escapeStr(inputValue) & "' " '~と同じ
                        Case 5 '月日
                            ' Position 6 for five characters takes the "mm/dd" tail, so
                            ' "1980/05/17" yields "05/17".
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),cus.BIRTHDAY,111),6,5) = '" & escapeStr(inputValue) & "' " '~と同じ
                        Case 1 '年
                            ' YEAR returns an integer, and the quoted value is converted by the
                            ' database for the comparison.
                            searchSQL = " AND YEAR(CUS.BIRTHDAY) = '" & escapeStr(inputValue) & "' " '~と同じ
                        Case 2 '月
                            ' CInt followed by CStr drops leading zeros, so a month of "05" is
                            ' compared as '5' against MONTH(); a non-numeric value throws and
                            ' exits through the Catch.
                            searchSQL = " AND MONTH(CUS.BIRTHDAY) = '" & CStr(CInt(inputValue)) & "' " '~と同じ
                        Case 3 '日
                            searchSQL = " AND DAY(CUS.BIRTHDAY) = '" & CStr(CInt(inputValue)) & "' " '~と同じ
                    End Select
                ElseIf conditionindex = 1 Then
                    Select Case kind
                        Case 6 '年月日
                            searchSQL = " AND cus.BIRTHDAY <> '" & escapeStr(inputValue) & "'" '~と同じでない
                        Case 4 '年月
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),cus.BIRTHDAY,111),0,8) <> '" & escapeStr(inputValue) & "' " '~と同じでない
                        Case 5 '月日
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),cus.BIRTHDAY,111),6,5) <> '" & escapeStr(inputValue) & "' " '~と同じでない
                        Case 1 '年
                            searchSQL = " AND YEAR(CUS.BIRTHDAY) <> '" & escapeStr(inputValue) & "' " '~と同じでない
                        Case 2 '月
                            searchSQL = " AND MONTH(CUS.BIRTHDAY) <> '" & CStr(CInt(inputValue)) & "' " '~と同じでない
                        Case 3 '日
                            searchSQL = " AND DAY(CUS.BIRTHDAY) <> '" & CStr(CInt(inputValue)) & "' " '~と同じでない
                    End Select
                ElseIf conditionindex = 2 Then '以前
                    Select Case kind
                        Case 6 '年月日
                            ' Ordering works on the whole date or on the "yyyy/mm" text; the text
                            ' comparison follows calendar order only while inputValue shares that
                            ' zero-padded layout.
                            searchSQL = " AND cus.BIRTHDAY < '" & escapeStr(inputValue) & "'" '<
                        Case 4 '年月
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),cus.BIRTHDAY,111),0,8) < '" & escapeStr(inputValue) & "' " '<
                        Case 1 '年
                            searchSQL = " AND YEAR(CUS.BIRTHDAY) < '" & escapeStr(inputValue) & "' " '<
                        ' Month-only, day-only and month-day searches fall here, and "before" adds
                        ' nothing for them, leaving searchSQL unchanged.
                        Case Else
                            '日だけ、月だけの時は「以前」の条件は存在しない
                    End Select
                ElseIf conditionindex = 3 Then '以降
                    Select Case kind
                        Case 6 '年月日
                            searchSQL = " AND cus.BIRTHDAY > '" & escapeStr(inputValue) & "'" '>
                        Case 4 '年月
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),cus.BIRTHDAY,111),0,8) > '" & escapeStr(inputValue) & "' " '>
                        Case 1 '年
                            searchSQL = " AND YEAR(CUS.BIRTHDAY) > '" & escapeStr(inputValue) & "' " '>
                        ' As with "before", month-only, day-only and month-day searches produce no
                        ' "after" condition.
                        Case Else
                            '日だけ、月だけの時は「以降」の条件は存在しない
                    End Select
                End If
                ' This runs after the SQL is built because it overwrites inputValue with a display
                ' label; kind 6 with 1980, 5, 17 becomes "1980年5月17日", and moving it above the
                ' Select blocks would put that label into the query.
                Select Case kind
                    Case 6
                        inputValue = YYYY & "年" & MM & "月" & DD & "日"
                    Case 4
                        inputValue = YYYY & "年" & MM & "月"
                    Case 5
                        inputValue = MM & "月" & DD & "日"
                    Case 1
                        inputValue = YYYY & "年"
                    Case 2
                        inputValue = MM & "月"
                    Case 3
                        inputValue = DD & "日"
                End Select

            ElseIf selectindex = 10 Then '性別
                ' Conditions 2 and 3 set searchSQL to an empty string, clearing whatever the
                ' caller passed, whereas unmatched conditions in other branches leave it alone.
                inputValue = grp_customer.Controls("cmb_sex_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND cus.SEX = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.SEX <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 2 Then
                    searchSQL = ""
                ElseIf conditionindex = 3 Then
                    searchSQL = ""
                End If
            ElseIf selectindex = 11 Then '分類
                inputValue = grp_customer.Controls("cmb_kind_" & itemNumber).Text
                If conditionindex = 0 Then
                    ' "すべて" is a combo choice handled specially: condition 0 matches either of the
                    ' two kinds and condition 1 excludes both. Rows whose CORPORATION_KIND is NULL
                    ' satisfy neither form under SQL null comparison rules.
                    If inputValue = "すべて" Then
                        searchSQL = " AND (cus.CORPORATION_KIND = '個人' or cus.CORPORATION_KIND = '法人')"
                    Else
                        searchSQL = " AND cus.CORPORATION_KIND = '" & escapeStr(inputValue) & "'"
                    End If
                ElseIf conditionindex = 1 Then
                    If inputValue = "すべて" Then
                        searchSQL = " AND cus.CORPORATION_KIND <> '個人' AND cus.CORPORATION_KIND <> '法人'"
                    Else
                        searchSQL = " AND cus.CORPORATION_KIND <> '" & escapeStr(inputValue) & "'"
                    End If
                ElseIf conditionindex = 2 Then
                    searchSQL = ""
                ElseIf conditionindex = 3 Then
                    searchSQL = ""
                End If
            ElseIf selectindex = 12 Then '得意先ランク
                ' Rank offers only equal and not equal; any other condition leaves searchSQL
                ' unchanged.
                inputValue = grp_customer.Controls("cmb_customer_rank_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND cus.RANK = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.RANK <> '" & escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 13 Then '担当者名
                ' Salesman name uses the same eight operators and escaping pairing as the customer
                ' name fields.
                inputValue = grp_customer.Controls("txt_salesman_name_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND cus.SALESMAN_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"      '~を含む
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.SALESMAN_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"  '~を含まない
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.SALESMAN_NAME = '" & escapeStr(inputValue) & "'"           '~と同じ
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.SALESMAN_NAME <> '" & escapeStr(inputValue) & "'"          '~と同じでない
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.SALESMAN_NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"    '~で始まる
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND cus.SALESMAN_NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'" '~で始まらない
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND cus.SALESMAN_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"    '~で終わる
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND cus.SALESMAN_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'" '~で終わらない
                End If
            ElseIf selectindex = 14 Then '認識番号（ＮＥＷ対応)
                ' The recognition number is matched as text with the same eight operators, not
                ' compared numerically.
                inputValue = grp_customer.Controls("txt_recognition_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"      '~を含む
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"  '~を含まない
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER = '" & escapeStr(inputValue) & "'"           '~と同じ
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER <> '" & escapeStr(inputValue) & "'"          '~と同じでない
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"    '~で始まる
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'" '~で始まらない
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"    '~で終わる
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND cus.RECOGNITION_NUMBER NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'" '~で終わらない
                End If
            ElseIf selectindex = 15 Then '注文累計額
                ' The subquery joins TBL_BUSINESS to TBL_ORDER on BUSINESS_CD and groups by
                ' CUSTOMER_CD, so a HAVING clause can test each customer's summed
                ' LAST_ORDER_MONEY.
                Dim SubQuery As String = " ( SELECT "
                SubQuery &= " A.CUSTOMER_CD "
                SubQuery &= " FROM "
                SubQuery &= " TBL_BUSINESS AS A "
                SubQuery &= " INNER JOIN TBL_ORDER AS B ON A.BUSINESS_CD = B.BUSINESS_CD "
                SubQuery &= " GROUP BY A.CUSTOMER_CD "

                inputValue = grp_customer.Controls("txt_order_money_" & itemNumber).Text
                ' Condition 0 means at least and 1 means at most; 50000 with condition 0 keeps
                ' customers whose summed order money is 50000 or more. Each HAVING line carries
                ' the " )" that closes the subquery.
                If conditionindex = 0 Then
                    SubQuery &= " HAVING SUM(B.LAST_ORDER_MONEY) >= '" & escapeStr(inputValue) & "' )"
                ElseIf conditionindex = 1 Then
                    SubQuery &= " HAVING SUM(B.LAST_ORDER_MONEY) <= '" & escapeStr(inputValue) & "' )"
                ElseIf conditionindex = 2 Then
                    SubQuery &= " HAVING SUM(B.LAST_ORDER_MONEY) = '" & escapeStr(inputValue) & "' )"
                ElseIf conditionindex = 3 Then
                    SubQuery &= " HAVING SUM(B.LAST_ORDER_MONEY) <> '" & escapeStr(inputValue) & "' )"
                End If

                ' Customers with no order rows never appear in the subquery, so every operator
                ' excludes them, including <> and <=.
                searchSQL = " AND ( cus.CUSTOMER_CD IN " & SubQuery & ")"

            ElseIf selectindex >= 16 Then '属性
                ' The attribute name comes from the row's cmb_Common combo, whose name has no
                ' underscore before the number, and is mapped to an index: 1, 2 or 3 selects
                ' ATTRIBUTE, ATTRIBUTE1 or ATTRIBUTE2. Any other index leaves searchSQL and
                ' inputValue unchanged.
                Dim searchName As String = grp_customer.Controls("cmb_Common" & itemNumber).Text
                Dim AttributeIndex As Integer = selectCustomerAttributeIndexByAttributeName(searchName)
                '属性の変更による追加 2011.2 upd start
                Select Case AttributeIndex
                    Case 1
                        ' Each attribute column has its own value combo per row, and only equal
                        ' and not equal are offered.
                        inputValue = grp_customer.Controls("cmb_attribute_" & itemNumber).Text

                        If conditionindex = 0 Then
                            searchSQL = " AND cus.ATTRIBUTE = '" & escapeStr(inputValue) & "'"
                        ElseIf conditionindex = 1 Then
                            searchSQL = " AND cus.ATTRIBUTE <> '" & escapeStr(inputValue) & "'"
                        End If

                    Case 2
                        inputValue = grp_customer.Controls("cmb_attribute1_" & itemNumber).Text

                        If conditionindex = 0 Then
                            searchSQL = " AND cus.ATTRIBUTE1 = '" & escapeStr(inputValue) & "'"
                        ElseIf conditionindex = 1 Then
                            searchSQL = " AND cus.ATTRIBUTE1 <> '" & escapeStr(inputValue) & "'"
                        End If

                    Case 3
                        inputValue = grp_customer.Controls("cmb_attribute2_" & itemNumber).Text

                        If conditionindex = 0 Then
                            searchSQL = " AND cus.ATTRIBUTE2 = '" & escapeStr(inputValue) & "'"
                        ElseIf conditionindex = 1 Then
                            searchSQL = " AND cus.ATTRIBUTE2 <> '" & escapeStr(inputValue) & "'"
                        End If
                End Select
                '属性の変更による追加 2011.2 upd end
            End If
            ' Returns the scratch string: the wildcard-bearing pattern for zip, phone, mobile and
            ' fax, the top part with its separator for mail, and an empty string for every other
            ' field.
            setCommonCond = ZipCodeTop
        Catch ex As Exception
            ' Logs the message and stack trace and shows the message for code "90001". End then
            ' stops the whole process, so callers never see an exception or a return from a failed
            ' call.
            Dim clsErrLog As New clsLog()
            clsErrLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

End Class
