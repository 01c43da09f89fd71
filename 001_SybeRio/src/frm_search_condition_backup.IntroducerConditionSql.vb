' Builds one SQL filter fragment for a single introducer search row, reading that row's text boxes
' from grp_introducer by name plus itemNumber. selectindex picks the column and conditionindex
' picks the operator. The fragment comes back through ByRef searchSQL, and the human-readable
' value typed by the user comes back through ByRef inputValue. Free-text columns are escaped with
' escapeStrForLikeSearch for LIKE patterns and with escapeStr for equality. Zip, phone, fax and
' mobile values are stitched together from their split boxes with hyphen patterns. Any exception
' is logged, shown in a dialog, and then ends the program.
Option Strict Off
Option Explicit On
Partial Public Class frm_search_condition_backup
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' 紹介者の検索条件設定関数
	''' </summary>
	''' <param name="itemNumber">詳細項目No</param>
	''' <param name="selectindex">検索条件選択インデックス</param>
	''' <param name="conditionindex">条件値インデックス</param>
	''' <param name="inputValue">検索入力値 参照渡し</param>
	''' <param name="searchSQL">検索用SQL 参照渡し</param>
	''' <returns>入力値タイトル</returns>
	''' <remarks>入力された検索条件を元に検索SQL文を作成する。</remarks>
	Private Function setintroducerCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String
		
		' titleText is the function's return value; only the zip, phone, fax and mobile branches
		' overwrite it, so every other column returns an empty string.
		Dim titleText As String
		
		' Each of these holds the finished match pattern for one branch only and is not read
		' outside it.
		Dim zip As String
		Dim tel As String
		Dim fax As String
		Dim mobile As String
		
		Try
			titleText = ""
			
			'顧客コードで検索
			If selectindex = 0 Then
				
				' The control name is the field prefix plus itemNumber, so row 2 reads
				' txt_intr_customer_cd_2; if no control has that name the string indexer returns
				' Nothing and .Text throws into the Catch.
				inputValue = grp_introducer.Controls("txt_intr_customer_cd_" & itemNumber).Text
				
				'条件：次に等しい
				If conditionindex = 0 Then
					' conditionindex is a String compared with numbers, which Option Strict Off
					' allows by implicit conversion, so a non-numeric value throws. Customer code
					' supports only equal (0) and not equal (1); any other value leaves searchSQL
					' as the caller passed it. Each fragment starts with " AND" and uses the intr
					' alias, so it must be appended after an existing WHERE condition.
					searchSQL = " AND intr.INTRODUCER_CUSTOMER_CD = '" & escapeStr(inputValue) & "'"
					'条件：次に等しくない
				ElseIf conditionindex = 1 Then 
					searchSQL = " AND intr.INTRODUCER_CUSTOMER_CD <> '" & escapeStr(inputValue) & "'"
				End If
				
				'名前で検索
			ElseIf selectindex = 1 Then 
				
				' Name supports eight operators: 0 contains, 1 not contains, 2 equals, 3 not
				' equals, 4 starts with, 5 not starts with, 6 ends with, 7 not ends with.
				inputValue = grp_introducer.Controls("txt_intr_name_" & itemNumber).Text
				
				'条件：次を含む
				If conditionindex = 0 Then
					' Contains wraps the escaped text in % on both sides, e.g. input abc gives
					' LIKE '%abc%' ESCAPE '#'; the ESCAPE clause makes '#' the escape character
					' inside that pattern.
					searchSQL = " AND intr.NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件：次を含まない
				ElseIf conditionindex = 1 Then 
					searchSQL = " AND intr.NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件2007/04/18 追加
					'条件：次に等しい
				ElseIf conditionindex = 2 Then 
					' Equality compares without a pattern, so it uses escapeStr rather than the
					' LIKE escaping helper and carries no ESCAPE clause.
					searchSQL = " AND intr.NAME = '" & escapeStr(inputValue) & "'"
					'条件：次に等しくない
				ElseIf conditionindex = 3 Then 
					searchSQL = " AND intr.NAME <> '" & escapeStr(inputValue) & "'"
					'条件：次で始まる
				ElseIf conditionindex = 4 Then 
					' Starts-with puts % only after the text (abc gives 'abc%'), while the
					' ends-with cases below put it only before ('%abc').
					searchSQL = " AND intr.NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件：次で始まらない
				ElseIf conditionindex = 5 Then 
					searchSQL = " AND intr.NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件：次で終わる
				ElseIf conditionindex = 6 Then 
					searchSQL = " AND intr.NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
					'条件：次で終わらない
				ElseIf conditionindex = 7 Then 
					searchSQL = " AND intr.NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
					'条件2007/05/14 ADD ST
				End If
				
				'フリガナで検索
			ElseIf selectindex = 2 Then 
				
				' titleText is still empty at this point, so inputValue is exactly the kana box
				' text.
				inputValue = titleText & grp_introducer.Controls("txt_intr_name_kana_" & itemNumber).Text
				
				'条件：次を含む
				If conditionindex = 0 Then
					' Same eight operators and escaping as the name branch, applied to NAME_KANA.
					searchSQL = " AND intr.NAME_KANA LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件：次を含まない
				ElseIf conditionindex = 1 Then 
					searchSQL = " AND intr.NAME_KANA NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件2007/04/18 追加
					'条件：次に等しい
				ElseIf conditionindex = 2 Then 
					searchSQL = " AND intr.NAME_KANA = '" & escapeStr(inputValue) & "'"
					'条件：次に等しくない
				ElseIf conditionindex = 3 Then 
					searchSQL = " AND intr.NAME_KANA <> '" & escapeStr(inputValue) & "'"
					'条件：次で始まる
				ElseIf conditionindex = 4 Then 
					searchSQL = " AND intr.NAME_KANA LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件：次で始まらない
				ElseIf conditionindex = 5 Then 
					searchSQL = " AND intr.NAME_KANA NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件：次で終わる
				ElseIf conditionindex = 6 Then 
					searchSQL = " AND intr.NAME_KANA LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
					'条件：次で終わらない
				ElseIf conditionindex = 7 Then 
					searchSQL = " AND intr.NAME_KANA NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
					'条件2007/05/14 ADD ED
				End If
				
				'郵便番号で検索
			ElseIf selectindex = 3 Then 
				
				' The display value joins top and bottom with a hyphen, e.g. 123 and 4567 give
				' 123-4567; two empty boxes give just "-".
				titleText = grp_introducer.Controls("txt_intr_zip_top_" & itemNumber).Text
				titleText = titleText & "-"
				inputValue = titleText & grp_introducer.Controls("txt_intr_zip_bottom_" & itemNumber).Text
				
				'空にする
				zip = ""
				
				' titleText is rebuilt from scratch here as the match pattern, escaping each box
				' with escapeStr, independently of the display value above.
				titleText = escapeStr(grp_introducer.Controls("txt_intr_zip_top_" & itemNumber).Text)
				
				' The separator depends on the operator: 0 and 1 use %-% , 2 and 3 use a plain
				' hyphen, and 4 uses %-. With 123 and 4567 this gives 123%-%4567, 123-4567 and
				' 123%-4567 respectively.
				If conditionindex = 0 Or conditionindex = 1 Then
					titleText = titleText & "%-%"
				ElseIf conditionindex = 2 Or conditionindex = 3 Then 
					titleText = titleText & "-"
				ElseIf conditionindex = 4 Then 
					titleText = titleText & "%-"
				End If
				' For a conditionindex outside 0 to 4 no separator is added (1234567) and no
				' fragment is built below, but this string is still returned.
				titleText = titleText & escapeStr(grp_introducer.Controls("txt_intr_zip_bottom_" & itemNumber).Text)
				zip = titleText
				
				'条件：次を含む
				If conditionindex = 0 Then
					' With 123 and 4567 this gives ZIP_CODE LIKE '%123%-%4567%'; empty boxes give
					' '%%-%%', which matches any zip containing a hyphen.
					searchSQL = " AND intr.ZIP_CODE LIKE '%" & zip & "%'"
					'条件：次を含まない
				ElseIf conditionindex = 1 Then 
					searchSQL = " AND intr.ZIP_CODE NOT LIKE '%" & zip & "%'"
					'条件：次に等しい
				ElseIf conditionindex = 2 Then 
					searchSQL = " AND intr.ZIP_CODE = '" & zip & "'"
					'条件：次に等しくない
				ElseIf conditionindex = 3 Then 
					searchSQL = " AND intr.ZIP_CODE <> '" & zip & "'"
					'条件：次で始まる
				ElseIf conditionindex = 4 Then 
					' Starts-with only adds a trailing %, giving LIKE '123%-4567%' for the example
					' above. Zip has no operators 5 to 7.
					searchSQL = " AND intr.ZIP_CODE LIKE '" & zip & "%'"
				End If
				
				'住所1で検索
			ElseIf selectindex = 4 Then 
				
				' Same eight operators and escaping as the name branch, applied to ADDRESS1.
				inputValue = grp_introducer.Controls("txt_intr_address1_" & itemNumber).Text
				
				'条件：次を含む
				If conditionindex = 0 Then
					searchSQL = " AND intr.ADDRESS1 LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件：次を含まない
				ElseIf conditionindex = 1 Then 
					searchSQL = " AND intr.ADDRESS1 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件2007/04/18 追加
					'条件：次に等しい
				ElseIf conditionindex = 2 Then 
					searchSQL = " AND intr.ADDRESS1 = '" & escapeStr(inputValue) & "'"
					'条件：次に等しくない
				ElseIf conditionindex = 3 Then 
					searchSQL = " AND intr.ADDRESS1 <> '" & escapeStr(inputValue) & "'"
					'条件：次で始まる
				ElseIf conditionindex = 4 Then 
					searchSQL = " AND intr.ADDRESS1 LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件：次で始まらない
				ElseIf conditionindex = 5 Then 
					searchSQL = " AND intr.ADDRESS1 NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件：次で終わる
				ElseIf conditionindex = 6 Then 
					searchSQL = " AND intr.ADDRESS1 LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
					'条件：次で終わらない
				ElseIf conditionindex = 7 Then 
					searchSQL = " AND intr.ADDRESS1 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
					'条件2007/05/14 ADD ST
				End If
				
				'住所2で検索
			ElseIf selectindex = 5 Then 
				
				' Same eight operators and escaping as the name branch, applied to ADDRESS2.
				inputValue = grp_introducer.Controls("txt_intr_address2_" & itemNumber).Text
				
				'条件：次を含む
				If conditionindex = 0 Then
					searchSQL = " AND intr.ADDRESS2 LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件：次を含まない
				ElseIf conditionindex = 1 Then 
					searchSQL = " AND intr.ADDRESS2 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件2007/04/18 追加
					'条件：次に等しい
				ElseIf conditionindex = 2 Then 
					searchSQL = " AND intr.ADDRESS2 = '" & escapeStr(inputValue) & "'"
					'条件：次に等しくない
				ElseIf conditionindex = 3 Then 
					searchSQL = " AND intr.ADDRESS2 <> '" & escapeStr(inputValue) & "'"
					'条件：次で始まる
				ElseIf conditionindex = 4 Then 
					searchSQL = " AND intr.ADDRESS2 LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件：次で始まらない
				ElseIf conditionindex = 5 Then 
					searchSQL = " AND intr.ADDRESS2 NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
					'条件：次で終わる
				ElseIf conditionindex = 6 Then 
					searchSQL = " AND intr.ADDRESS2 LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
					'条件：次で終わらない
				ElseIf conditionindex = 7 Then 
					searchSQL = " AND intr.ADDRESS2 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
					'条件2007/05/14 ADD ED
				End If
				
				'電話番号で検索
			ElseIf selectindex = 6 Then 
				
				' The display value is top-middle-bottom, e.g. 03, 1234 and 5678 give
				' 03-1234-5678; all-empty boxes give "--".
				inputValue = grp_introducer.Controls("txt_intr_phone_top_" & itemNumber).Text
				inputValue = inputValue & "-"
				inputValue = inputValue & grp_introducer.Controls("txt_intr_phone_middle_" & itemNumber).Text
				inputValue = inputValue & "-"
				inputValue = inputValue & grp_introducer.Controls("txt_intr_phone_bottom_" & itemNumber).Text
				
				'空にする
				tel = ""
				
				' The pattern is built like the zip pattern, but with a separator both after the
				' top part and after the middle part.
				titleText = escapeStr(grp_introducer.Controls("txt_intr_phone_top_" & itemNumber).Text)
				
				If conditionindex = 0 Or conditionindex = 1 Then
					titleText = titleText & "%-%"
				ElseIf conditionindex = 2 Or conditionindex = 3 Then 
					titleText = titleText & "-"
				ElseIf conditionindex = 4 Then 
					titleText = titleText & "%-"
				End If
				' The second separator follows the same operator rule as the first, so both gaps
				' always use the same wildcard form.
				titleText = titleText & escapeStr(grp_introducer.Controls("txt_intr_phone_middle_" & itemNumber).Text)
				
				If conditionindex = 0 Or conditionindex = 1 Then
					titleText = titleText & "%-%"
				ElseIf conditionindex = 2 Or conditionindex = 3 Then 
					titleText = titleText & "-"
				ElseIf conditionindex = 4 Then 
					titleText = titleText & "%-"
				End If
				titleText = titleText & escapeStr(grp_introducer.Controls("txt_intr_phone_bottom_" & itemNumber).Text)
				tel = titleText
				
				'条件：次を含む
				If conditionindex = 0 Then
					' With 03, 1234 and 5678, operator 0 yields PHONE LIKE '%03%-%1234%-%5678%'.
					searchSQL = " AND intr.PHONE LIKE '%" & tel & "%'"
					'条件：次を含まない
				ElseIf conditionindex = 1 Then 
					searchSQL = " AND intr.PHONE NOT LIKE '%" & tel & "%'"
					'条件：次に等しい
				ElseIf conditionindex = 2 Then 
					searchSQL = " AND intr.PHONE = '" & tel & "'"
					'条件：次に等しくない
				ElseIf conditionindex = 3 Then 
					searchSQL = " AND intr.PHONE <> '" & tel & "'"
					'条件：次で始まる
				ElseIf conditionindex = 4 Then 
					' Starts-with yields LIKE '03%-1234%-5678%'; phone, like zip, stops at
					' operator 4.
					searchSQL = " AND intr.PHONE LIKE '" & tel & "%'"
				End If
				
				'ファックス番号で検索
			ElseIf selectindex = 7 Then 
				
				' Fax follows exactly the phone logic, reading the txt_intr_fax_ boxes and
				' filtering on intr.FAX.
				inputValue = grp_introducer.Controls("txt_intr_fax_top_" & itemNumber).Text
				inputValue = inputValue & "-"
				inputValue = inputValue & grp_introducer.Controls("txt_intr_fax_middle_" & itemNumber).Text
				inputValue = inputValue & "-"
				inputValue = inputValue & grp_introducer.Controls("txt_intr_fax_bottom_" & itemNumber).Text
				
				'空にする
				fax = ""
				
				titleText = escapeStr(grp_introducer.Controls("txt_intr_fax_top_" & itemNumber).Text)
				
				If conditionindex = 0 Or conditionindex = 1 Then
					titleText = titleText & "%-%"
				ElseIf conditionindex = 2 Or conditionindex = 3 Then 
					titleText = titleText & "-"
				ElseIf conditionindex = 4 Then 
					titleText = titleText & "%-"
				End If
				titleText = titleText & escapeStr(grp_introducer.Controls("txt_intr_fax_middle_" & itemNumber).Text)
				
				If conditionindex = 0 Or conditionindex = 1 Then
					titleText = titleText & "%-%"
				ElseIf conditionindex = 2 Or conditionindex = 3 Then 
					titleText = titleText & "-"
				ElseIf conditionindex = 4 Then 
					titleText = titleText & "%-"
				End If
				titleText = titleText & escapeStr(grp_introducer.Controls("txt_intr_fax_bottom_" & itemNumber).Text)
				fax = titleText
				
				'条件：次を含む
				If conditionindex = 0 Then
					searchSQL = " AND intr.FAX LIKE '%" & fax & "%'"
					'条件：次を含まない
				ElseIf conditionindex = 1 Then 
					searchSQL = " AND intr.FAX NOT LIKE '%" & fax & "%'"
					'条件：次に等しい
				ElseIf conditionindex = 2 Then 
					searchSQL = " AND intr.FAX = '" & fax & "'"
					'条件：次に等しくない
				ElseIf conditionindex = 3 Then 
					searchSQL = " AND intr.FAX <> '" & fax & "'"
					'条件：次で始まる
				ElseIf conditionindex = 4 Then 
					searchSQL = " AND intr.FAX LIKE '" & fax & "%'"
				End If
				
				'携帯番号で検索
			ElseIf selectindex = 8 Then 
				
				' Mobile follows exactly the phone logic, reading the txt_intr_mobile_ boxes and
				' filtering on intr.MOBILE.
				inputValue = grp_introducer.Controls("txt_intr_mobile_top_" & itemNumber).Text
				inputValue = inputValue & "-"
				inputValue = inputValue & grp_introducer.Controls("txt_intr_mobile_middle_" & itemNumber).Text
				inputValue = inputValue & "-"
				inputValue = inputValue & grp_introducer.Controls("txt_intr_mobile_bottom_" & itemNumber).Text
				
				'空にする
				mobile = ""
				
				titleText = escapeStr(grp_introducer.Controls("txt_intr_mobile_top_" & itemNumber).Text)
				
				If conditionindex = 0 Or conditionindex = 1 Then
					titleText = titleText & "%-%"
				ElseIf conditionindex = 2 Or conditionindex = 3 Then 
					titleText = titleText & "-"
				ElseIf conditionindex = 4 Then 
					titleText = titleText & "%-"
				End If
				titleText = titleText & escapeStr(grp_introducer.Controls("txt_intr_mobile_middle_" & itemNumber).Text)
				
				If conditionindex = 0 Or conditionindex = 1 Then
					titleText = titleText & "%-%"
				ElseIf conditionindex = 2 Or conditionindex = 3 Then 
					titleText = titleText & "-"
				ElseIf conditionindex = 4 Then 
					titleText = titleText & "%-"
				End If
				titleText = titleText & escapeStr(grp_introducer.Controls("txt_intr_mobile_bottom_" & itemNumber).Text)
				mobile = titleText
				
				'条件：次を含む
				If conditionindex = 0 Then
					searchSQL = " AND intr.MOBILE LIKE '%" & mobile & "%'"
					'条件：次を含まない
				ElseIf conditionindex = 1 Then 
					searchSQL = " AND intr.MOBILE NOT LIKE '%" & mobile & "%'"
					'条件：次に等しい
				ElseIf conditionindex = 2 Then 
					searchSQL = " AND intr.MOBILE = '" & mobile & "'"
					'条件：次に等しくない
				ElseIf conditionindex = 3 Then 
					searchSQL = " AND intr.MOBILE <> '" & mobile & "'"
					'条件：次で始まる
				ElseIf conditionindex = 4 Then 
					searchSQL = " AND intr.MOBILE LIKE '" & mobile & "%'"
				End If
				'条件2007/05/14 ADD ED
				
			End If
			
			' For zip, phone, fax and mobile the result is the escaped pattern, e.g. 123%-%4567.
			' For the other columns, and for an unmatched selectindex, it is an empty string, and
			' inputValue and searchSQL are left untouched in the unmatched case.
			setintroducerCond = titleText
			
		Catch ex As Exception
			' A fresh clsLog is created for each failure and receives the exception message
			' followed by its stack trace.
			Dim log As clsLog = New clsLog
			log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
			' The dialog text comes from getErrMsg with code 90001 and the exception. The End that
			' follows stops the whole application, so no caller ever receives a return value after
			' an error.
			ErrMsgDialog_2(getErrMsg("90001", ex))
			End
		End Try
	End Function

End Class
