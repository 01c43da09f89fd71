Imports System.ComponentModel

Partial Public Class ObberexDBAccess

	''' <summary>
	''' 商談メモ情報登録
	''' </summary>
	''' <param name="worker">プログレスバー用</param>
	''' <param name="sqlCn">SQLコネクション</param>
	''' <param name="csvRecords">入力したMemo情報ArrayList</param>
	''' <param name="filePath">Logファイル用</param>
	''' <param name="procCount"></param>
	''' <remarks></remarks>
	Public Sub MemoInsert(ByRef worker As BackgroundWorker, ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)
		'Escape処理用
		Dim utilCsv As New Util
		' ErrCheck supplies the per-record check InputCheckForMemo, which is called twice per
		' record: first with a final True argument as a pre-check, where a first element of "1"
		' marks a failed record, then with False in the insert pass, where the returned list holds
		' SQL statements to execute.
		Dim e As New ErrCheck(True)
		' Log lines are written into the folder that holds the imported file, since writeLog
		' receives this directory rather than the file path.
		Dim currentDirectory As String = System.IO.Path.GetDirectoryName(filePath)
		Dim wLog As New Log
		Dim sqlBuild As New System.Text.StringBuilder		'SQL文格納
		Dim rec_cnt As Integer = 0 'レコード数
		Dim i As Integer
		Dim ArrErrorCodeEmp As ArrayList '入力チェック用
		Dim SQLCmdEmp As String
		Dim MemoInsertArray As ArrayList
		Dim intLoop As Integer '実行回数
		Dim ds As DataSet
		Dim dsMemo As DataSet

		Dim ss() As String
		Dim cus_name As String
		Dim phone As String
		Dim house_phone As String
		Dim constraction_name As String
		Dim input_date As String
		Dim memo As String
		Dim next_action As String
		Dim customer_cd As String
		Dim house_cd As String

		Dim CheckListCheckKey As Hashtable

		Dim strListCheckKeyCSV As String
		Dim strListCheckKeyDBMY As String
		Dim strListCheckKeyDBHM As String
		Dim strListCheckKeyDBME As String
		Dim drrow As DataRow

		'SET ANSI_DEFAULTS OFF
		sqlBuild.Append("SET ANSI_DEFAULTS OFF")
		sqlCn.ExecSql(sqlBuild.ToString)
		' rec_cnt bounds both the duplicate screening loop and the insert loop, and it is the
		' divisor for the progress percentage.
		rec_cnt = csvRecords.Count

		' CheckListCheckKey maps a prefixed key string to the 1-based row numbers that produced
		' it, joined with "|". For example, rows 3 and 7 with identical content give "3|7". The
		' prefix (CSV|, DB_CUS|, DB_HOUSE|, DB_MEMO|) decides which message the skip pass logs.
		CheckListCheckKey = New Hashtable
		' MemoInsertArray holds 1-based row numbers, as strings, that the insert pass must skip. A
		' number can be added more than once, which the later Contains lookup tolerates.
		MemoInsertArray = New ArrayList

		' Duplicate screening runs only when import_proc_type is "2". Otherwise MemoInsertArray
		' stays empty and every record goes straight to the insert pass.
		If import_proc_type = "2" Then
			'◎変更前と変更後の重複キーチェック
			For i = 0 To rec_cnt - 1
				ArrErrorCodeEmp = e.InputCheckForMemo(sqlCn, csvRecords(i), wLog, currentDirectory, i, import_proc_type, True)
				If ArrErrorCodeEmp(0) = "1" Then
					' The row number is stored as a 1-based string so that it matches the CStr(i +
					' 1) lookup in the insert pass.
					MemoInsertArray.Add(CStr(i + 1))
				Else
					ss = csvRecords(i)
					' Each field is escaped by CheckTextEscape and stripped of surrounding double
					' quotes, so the keys and the SQL literals below use the same cleaned values.
					cus_name = utilCsv.CheckTextEscape(ss(0)).Trim(""""c)
					phone = utilCsv.CheckTextEscape(ss(1)).Trim(""""c)
					house_phone = utilCsv.CheckTextEscape(ss(2)).Trim(""""c)
					constraction_name = utilCsv.CheckTextEscape(ss(3)).Trim(""""c)
					input_date = utilCsv.CheckTextEscape(ss(4)).Trim(""""c)
					' Normalising to yyyy/MM/dd makes a one-digit month and its zero-padded form
					' produce the same key. It also matches the date text used in the TBL_MEMO
					' lookup. CDate raises an exception if the text cannot be read as a date.
					input_date = CDate(input_date).ToString("yyyy/MM/dd")
					memo = utilCsv.CheckTextEscape(ss(5)).Trim(""""c)
					next_action = utilCsv.CheckTextEscape(ss(6)).Trim(""""c)

					' The CSV key covers all seven fields, so only rows identical in every field
					' are grouped together.
					strListCheckKeyCSV = "CSV|" & _
								cus_name & "|" & _
								phone & "|" & _
								house_phone & "|" & _
								constraction_name & "|" & _
								input_date & "|" & _
								memo & "|" & _
								next_action

					' The three DB keys are recorded only when a lookup at their level returns
					' more than one row.
					strListCheckKeyDBMY = "DB_CUS|" & _
										cus_name & "|" & _
										phone
					strListCheckKeyDBHM = "DB_HOUSE|" & _
										cus_name & "|" & _
										phone & "|" & _
										house_phone
					strListCheckKeyDBME = "DB_MEMO|" & _
										cus_name & "|" & _
										phone & "|" & _
										house_phone & "|" & _
										constraction_name & "|" & _
										input_date & "|" & _
										memo & "|" & _
										next_action

					' The first occurrence stores its row number and later ones append to it, e.g.
					' "2" becomes "2|5".
					If Not CheckListCheckKey.ContainsKey(strListCheckKeyCSV) Then
						CheckListCheckKey.Add(strListCheckKeyCSV, CStr(i + 1))
					Else
						CheckListCheckKey.Item(strListCheckKeyCSV) = CheckListCheckKey.Item(strListCheckKeyCSV) & "|" & CStr(i + 1)
					End If

					'◎DB内の重複キーチェック
					SQLCmdEmp = " SELECT CUSTOMER_CD FROM TBL_CUSTOMER" & _
								" WHERE " & _
								"PHONE='" & phone & "' AND NAME = '" & cus_name & "'"

					' The customer lookup matches on phone and name. More than one hit means the
					' customer is not unique, and zero hits ends the database checks for this row.
					ds = New DataSet
					sqlCn.SelectSql(SQLCmdEmp, ds)
					If ds.Tables(0).Rows.Count > 1 Then
						If Not CheckListCheckKey.ContainsKey(strListCheckKeyDBMY) Then
							CheckListCheckKey.Add(strListCheckKeyDBMY, (i + 1).ToString)
						Else
							CheckListCheckKey.Item(strListCheckKeyDBMY) = CheckListCheckKey.Item(strListCheckKeyDBMY) & "|" & (i + 1).ToString
						End If
					ElseIf ds.Tables(0).Rows.Count = 1 Then
						' Only a single customer match continues to the house lookup, which is
						' scoped by this customer code and the house phone.
						customer_cd = ds.Tables(0).Rows(0).Item("CUSTOMER_CD")

						SQLCmdEmp = " SELECT " & _
						" HOUSE_CD " & _
						" FROM " & _
						" TBL_HOUSE " & _
						" WHERE " & _
						" CUSTOMER_CD ='" & customer_cd & "'" & _
						" AND PHONE = '" & house_phone & "' "

						ds = New DataSet
						sqlCn.SelectSql(SQLCmdEmp, ds)
						If ds.Tables(0).Rows.Count > 1 Then
							If Not CheckListCheckKey.ContainsKey(strListCheckKeyDBHM) Then
								CheckListCheckKey.Add(strListCheckKeyDBHM, (i + 1).ToString)
							Else
								CheckListCheckKey.Item(strListCheckKeyDBHM) = CheckListCheckKey.Item(strListCheckKeyDBHM) & "|" & (i + 1).ToString
							End If

						ElseIf ds.Tables(0).Rows.Count = 1 Then
							' A single house match continues to the business lookup. It selects
							' businesses of this customer and house that have an estimate with the
							' same construction name.
							house_cd = ds.Tables(0).Rows(0).Item("HOUSE_CD")

							SQLCmdEmp = " SELECT " & _
										" A.BUSINESS_CD " & _
										" FROM " & _
										" TBL_BUSINESS A " & _
										" INNER JOIN TBL_ESTIMATE B " & _
										" ON A.BUSINESS_CD = B.BUSINESS_CD " & _
										" AND B.CONSTRUCTION_NAME = '" & constraction_name & "'" & _
										" WHERE " & _
										" A.CUSTOMER_CD = '" & customer_cd & "' "

							SQLCmdEmp = SQLCmdEmp & " AND A.HOUSE_CD = '" & house_cd & "'"

							ds = New DataSet
							sqlCn.SelectSql(SQLCmdEmp, ds)

							' Each matching business is checked separately for memo rows with the
							' same date, memo and next action.
							For Each drrow In ds.Tables(0).Rows
								SQLCmdEmp = " SELECT SEQUENTIAL_NUM FROM TBL_MEMO "
								SQLCmdEmp = SQLCmdEmp & " WHERE BUSINESS_CD = '" & drrow.Item("BUSINESS_CD") & "' "
								' The normalised date is compared against midnight of that day.
								SQLCmdEmp = SQLCmdEmp & " AND INPUT_DATE = '" & input_date & " 00:00:00' "
								SQLCmdEmp = SQLCmdEmp & " AND MEMO = '" & memo & "' "
								SQLCmdEmp = SQLCmdEmp & " AND NEXT_ACTION = '" & next_action & "' "

								dsMemo = New DataSet
								sqlCn.SelectSql(SQLCmdEmp, dsMemo)
								If dsMemo.Tables(0).Rows.Count > 1 Then
									If Not CheckListCheckKey.ContainsKey(strListCheckKeyDBME) Then
										CheckListCheckKey.Add(strListCheckKeyDBME, (i + 1).ToString)
									Else
										CheckListCheckKey.Item(strListCheckKeyDBME) = CheckListCheckKey.Item(strListCheckKeyDBME) & "|" & (i + 1).ToString
									End If
									' The search stops at the first business with more than one
									' matching memo, so the row is added to the DB_MEMO key only
									' once.
									Exit For
								End If
							Next
						End If
					End If
				End If
			Next
		End If

		' This pass turns the collected keys into skip entries in MemoInsertArray, writing one log
		' line per skipped row.
		If import_proc_type = "2" Then
			'◎取り込み対象外
			For Each DE As DictionaryEntry In CheckListCheckKey
				Dim strCheckKey As String = DE.Key
				Dim strCheckVal As String = DE.Value
				Dim strCheckArr() As String
				Dim strMsg As String
				Dim strTemp As String

				If strCheckKey.StartsWith("CSV|") Then
					strCheckArr = strCheckVal.Split("|"c)
					' A CSV key holding a single row number is unique and is ignored. With two or
					' more numbers, every row sharing the key is skipped, including the first one.
					If strCheckArr.Length > 1 Then
						For Each s As String In strCheckArr
							strTemp = s
							MemoInsertArray.Add(strTemp)
							strMsg = "●商談メモ情報：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" & strTemp & "]" & _
													"(" & TimeString & ")"
							wLog.writeLog(currentDirectory, strMsg)
						Next
					End If
				ElseIf strCheckKey.StartsWith("DB_CUS|") Then
					' DB keys exist only after an ambiguous lookup, so every row listed under them
					' is skipped, even when it is alone.
					strCheckArr = strCheckVal.Split("|"c)
					For Each s As String In strCheckArr
						strTemp = s
						MemoInsertArray.Add(strTemp)
						strMsg = "●商談メモ情報：顧客情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & strTemp & "]" & _
												"(" & TimeString & ")"
						wLog.writeLog(currentDirectory, strMsg)
					Next
				ElseIf strCheckKey.StartsWith("DB_HOUSE|") Then
					strCheckArr = strCheckVal.Split("|"c)
					For Each s As String In strCheckArr
						strTemp = s
						MemoInsertArray.Add(strTemp)
						strMsg = "●商談メモ情報：物件情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & strTemp & "]" & _
												"(" & TimeString & ")"
						wLog.writeLog(currentDirectory, strMsg)
					Next
				ElseIf strCheckKey.StartsWith("DB_MEMO|") Then
					strCheckArr = strCheckVal.Split("|"c)
					For Each s As String In strCheckArr
						strTemp = s
						MemoInsertArray.Add(strTemp)
						strMsg = "●商談メモ情報：商談メモ情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & strTemp & "]" & _
												"(" & TimeString & ")"
						wLog.writeLog(currentDirectory, strMsg)
					Next
				End If
			Next
		End If


		For i = 0 To rec_cnt - 1
			' Progress is truncated to a whole percent. With 3 records, 100*1/3 = 33.3 reports 33,
			' and the last record reports 100.
			worker.ReportProgress(CInt(Fix(100 * (i + 1) / rec_cnt)))
			If MemoInsertArray.Contains(CStr(i + 1)) Then
				'入力情報にエラーがある場合DBにインサートしない
			Else
				' In insert mode the check returns the SQL statements for the record. They are
				' executed in list order, and an empty list means the record is skipped without
				' being counted.
				ArrErrorCodeEmp = e.InputCheckForMemo(sqlCn, csvRecords(i), wLog, currentDirectory, i, import_proc_type, False)
				If ArrErrorCodeEmp.Count = 0 Then
					Continue For
				End If
				For intLoop = 0 To ArrErrorCodeEmp.Count - 1
					'SQL文実行
					sqlCn.ExecSql(ArrErrorCodeEmp(intLoop))
				Next
				' procCount counts records, not statements. Being ByRef, it accumulates across
				' calls made by the caller.
				procCount = procCount + 1
			End If
		Next

	End Sub

	''' <summary>
	''' 会社情報登録
	''' </summary>
	''' <param name="worker">プログレスバー用</param>
	''' <param name="sqlCn">SQLコネクション</param>
	''' <param name="csvRecords">入力したメンバーArrayList</param>
	''' <param name="logoFilePath"></param>
	''' <param name="filePath">Logファイル用</param>
	''' <param name="procCount"></param>
	''' <remarks></remarks>
	Public Sub CompanyMasterInsert(ByRef worker As BackgroundWorker, ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByVal logoFilePath As String, ByRef filePath As String, ByRef procCount As Integer)

		Dim i As Integer
		Dim u As New Util
		Dim e As New ErrCheck(True)
		Dim SQLCmdEmp As String
		Dim currentDirectory As String = System.IO.Path.GetDirectoryName(filePath)
		Dim wLog As New Log
		Dim sqlBuild As New System.Text.StringBuilder		'SQL文格納
		Dim rec_cnt As Integer = 0 'レコード数

		'SQLのバッファリングを切る
		'SET ANSI_DEFAULTS OFF
		sqlBuild.Append("SET ANSI_DEFAULTS OFF")
		sqlCn.ExecSql(sqlBuild.ToString)

		' An empty logo path falls back to the directory of the imported file.
		If logoFilePath = "" Then
			logoFilePath = currentDirectory
		End If

		If csvRecords.Count > 0 Then
			' Only the first record is ever processed. An empty list returns after the SET
			' statement and before any progress is reported.
			rec_cnt = 1
		Else
			Return
		End If

		For i = 0 To rec_cnt - 1
			' With rec_cnt fixed at 1, the progress report goes straight to 100.
			worker.ReportProgress(CInt(Fix(100 * (i + 1) / rec_cnt)))
			' InputCheckForMstCompany returns one SQL string. An empty string means nothing runs
			' and procCount is not incremented.
			SQLCmdEmp = e.InputCheckForMstCompany(sqlCn, csvRecords(i), wLog, currentDirectory, i, logoFilePath, import_proc_type)
			If SQLCmdEmp = "" Then '呼び出し元に戻る
				Continue For
			Else
				'SQL文実行
				sqlCn.ExecSql(SQLCmdEmp)
			End If
			procCount = procCount + 1
		Next

	End Sub

	''' <summary>
	''' 名称マスタ情報登録
	''' </summary>
	''' <param name="worker">プログレスバー用</param>
	''' <param name="sqlCn">SQLコネクション</param>
	''' <param name="csvRecords">入力した名称マスタArrayList</param>
	''' <param name="filePath">Logファイル用</param>
	''' <param name="procCount"></param>
	''' <remarks></remarks>
	Public Sub NameMasterInsert(ByRef worker As BackgroundWorker, ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, ByRef filePath As String, ByRef procCount As Integer)
		Dim utilCsv As New Util
		Dim e As New ErrCheck(True)
		Dim ds As DataSet
		Dim currentDirectory As String = System.IO.Path.GetDirectoryName(filePath)
		Dim wLog As New Log
		Dim sqlBuild As New System.Text.StringBuilder	'SQL文格納
		Dim rec_cnt As Integer = 0 'レコード数
		Dim i As Integer
		Dim ArrErrorCodeEmp As ArrayList '入力チェック用
		Dim SQLCmdEmp As String
		Dim MemoInsertArray As ArrayList
		Dim intLoop As Integer '実行回数

		'csv分解
		Dim ss() As String
		Dim DIV As String
		Dim csCode As String
		Dim cdName As String
		Dim DIVCD As String
		' NameMasterHash maps the division label in the first column to a three-letter code. Only
		' the code "SMD" is tested below. A label that is missing from the table yields Nothing,
		' which is treated like any non-SMD label.
		Dim NameMasterHash As Hashtable  'key=DIV,csCDname,value

		Dim CheckListCheckKey As Hashtable

		'SQLのバッファリングを切る
		'SET ANSI_DEFAULTS OFF
		sqlBuild.Append("SET ANSI_DEFAULTS OFF")
		sqlCn.ExecSql(sqlBuild.ToString)
		rec_cnt = csvRecords.Count

		CheckListCheckKey = New Hashtable
		MemoInsertArray = New ArrayList

		NameMasterHash = New Hashtable  'key=DIV,csCDname,value
		NameMasterHash.Add("部位", "BUI")
		NameMasterHash.Add("販促種類", "EGS")
		NameMasterHash.Add("業種", "GYS")
		NameMasterHash.Add("ハウスメーカー", "HMK")
		NameMasterHash.Add("引合区分", "JNK")
		NameMasterHash.Add("器具", "KIG")
		NameMasterHash.Add("工事形態", "KJT")
		NameMasterHash.Add("建築形態", "KKT")
		NameMasterHash.Add("建築構造", "KKZ")
		NameMasterHash.Add("家族形態", "KZK")
		NameMasterHash.Add("間取り", "MDR")
		NameMasterHash.Add("メーカー", "MKA")
		NameMasterHash.Add("職種", "SKG")
		NameMasterHash.Add("所有形態", "SKT")
		NameMasterHash.Add("診断", "SMD")
		NameMasterHash.Add("診断器具", "SMS")
		NameMasterHash.Add("土地単位", "TTN")
		NameMasterHash.Add("続柄", "ZKG")

		If import_proc_type = "2" Then
			'◎変更前と変更後の重複キーチェック
			Dim strListCheckKeyCSV As String
			Dim strListCheckKeyDBMY As String

			For i = 0 To rec_cnt - 1
				' Same two-phase use as for memos. Here the pre-check call to InputCheckForMstName
				' flags a failed row with "1" in the first element.
				ArrErrorCodeEmp = e.InputCheckForMstName(sqlCn, csvRecords(i), wLog, currentDirectory, i, import_proc_type, True)
				If ArrErrorCodeEmp(0) = "1" Then
					MemoInsertArray.Add(CStr(i + 1))
				Else
					ss = csvRecords(i)
					DIV = utilCsv.CheckTextEscape(ss(0)).Trim(""""c)                '区分
					csCode = utilCsv.CheckTextEscape(ss(1)).Trim(""""c)             '名称
					cdName = utilCsv.CheckTextEscape(ss(2)).Trim(""""c)             'コード

					' The division label and its code are kept separately. The code only chooses
					' the key shape and the lookup, while the label goes into the keys.
					DIVCD = NameMasterHash(DIV)

					' For SMD rows the key adds the third column, so two rows differing only there
					' are not grouped. All other rows are keyed by division plus second column.
					If DIVCD = "SMD" Then
						strListCheckKeyCSV = "CSV|" & DIV & "|" & csCode & "|" & cdName
						strListCheckKeyDBMY = "DB_NAME|" & DIV & "|" & csCode & "|" & cdName
					Else
						strListCheckKeyCSV = "CSV|" & DIV & "|" & csCode
						strListCheckKeyDBMY = "DB_NAME|" & DIV & "|" & csCode
					End If

					If Not CheckListCheckKey.ContainsKey(strListCheckKeyCSV) Then
						CheckListCheckKey.Add(strListCheckKeyCSV, CStr(i + 1))
					Else
						CheckListCheckKey.Item(strListCheckKeyCSV) = CheckListCheckKey.Item(strListCheckKeyCSV) & "|" & CStr(i + 1)
					End If


					' For SMD rows the lookup treats the second column as DIV and the third as
					' NAME. For other rows it uses the division label as DIV and the second column
					' as NAME.
					If DIVCD = "SMD" Then
						SQLCmdEmp = " SELECT DIV " & _
												" FROM TBL_NAME" & _
												" WHERE" & _
												" DIV = '" & csCode & "'" & _
												" AND NAME = '" & cdName & "'"
					Else
						SQLCmdEmp = " SELECT DIV " & _
												" FROM TBL_NAME" & _
												" WHERE" & _
												" DIV = '" & DIV & "'" & _
												" AND NAME = '" & csCode & "'"
					End If

					ds = New DataSet
					sqlCn.SelectSql(SQLCmdEmp, ds)
					' Only more than one matching row records the DB_NAME key. A single match or
					' no match lets the record continue to the insert pass.
					If ds.Tables(0).Rows.Count > 1 Then
						If Not CheckListCheckKey.ContainsKey(strListCheckKeyDBMY) Then
							CheckListCheckKey.Add(strListCheckKeyDBMY, (i + 1).ToString)
						Else
							CheckListCheckKey.Item(strListCheckKeyDBMY) = CheckListCheckKey.Item(strListCheckKeyDBMY) & "|" & (i + 1).ToString
						End If
					End If

				End If
			Next
		End If

		If import_proc_type = "2" Then
			'◎取り込み対象外
			For Each DE As DictionaryEntry In CheckListCheckKey
				Dim strCheckKey As String = DE.Key
				Dim strCheckVal As String = DE.Value
				Dim strCheckArr() As String
				Dim strMsg As String
				Dim strTemp As String

				' The same rule as for memos applies: a CSV key is skipped only when two or more
				' rows share it, and then all of them are skipped.
				If strCheckKey.StartsWith("CSV|") Then
					strCheckArr = strCheckVal.Split("|"c)
					If strCheckArr.Length > 1 Then
						For Each s As String In strCheckArr
							strTemp = s
							MemoInsertArray.Add(strTemp)
							strMsg = "●名称マスタ情報：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" & strTemp & "]" & _
													"(" & TimeString & ")"
							wLog.writeLog(currentDirectory, strMsg)
						Next
					End If
				ElseIf strCheckKey.StartsWith("DB_NAME|") Then
					strCheckArr = strCheckVal.Split("|"c)
					For Each s As String In strCheckArr
						strTemp = s
						MemoInsertArray.Add(strTemp)
						strMsg = "●名称マスタ情報：名称マスタ情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & strTemp & "]" & _
												"(" & TimeString & ")"
						wLog.writeLog(currentDirectory, strMsg)
					Next
				End If
			Next
		End If


		For i = 0 To rec_cnt - 1
			' Progress uses the same truncated percentage as the memo import.
			worker.ReportProgress(CInt(Fix(100 * (i + 1) / rec_cnt)))
			If MemoInsertArray.Contains(CStr(i + 1)) Then
				'入力情報にエラーがある場合DBにインサートしない
			Else
				ArrErrorCodeEmp = e.InputCheckForMstName(sqlCn, csvRecords(i), wLog, currentDirectory, i, import_proc_type, False)
				' An empty list, or a list whose only element is "0", means there is nothing to
				' execute. The record is then skipped without being counted.
				If ArrErrorCodeEmp.Count = 0 Then
					Continue For
				ElseIf ArrErrorCodeEmp.Count = 1 And CStr(ArrErrorCodeEmp(0)) = "0" Then
					Continue For
				End If
				For intLoop = 0 To ArrErrorCodeEmp.Count - 1
					'SQL文実行
					sqlCn.ExecSql(ArrErrorCodeEmp(intLoop))
				Next
				' The count rises once per record whose statements ran, regardless of how many
				' statements it had.
				procCount = procCount + 1
			End If
		Next
	End Sub

End Class
