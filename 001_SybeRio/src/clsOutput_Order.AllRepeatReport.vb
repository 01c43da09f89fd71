' Builds an Excel cohort report of yearly customer repeat counts by filling a copy of the
' 年度別顧客リピート率.xlt template and saving it under the given file name. Two datasets are queried by
' start month: a head set, with one row per customer and display number giving its first order
' year, and a detail set of yearly order rows. Each first-order year becomes one sheet column.
' Detail rows already counted are deleted from the detail table, so later years of the same cohort
' skip them. Returns 0 on success, -1 when the Excel file type or template is missing or an
' exception occurs, and -2 when either dataset is empty.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO

Partial Public Class clsOutput_Order
	
	'************************************************************************************************
	'機能      :   全年度リピート率のリスト印刷処理
	'返り値    :   ==0  正常終了
    '           　　　  -1 テンプレートがない 
    '             　    -2 印刷するデータがない
    '             　   　エラーの場合、エラーecxeptionがスロー
	'機能説明  :
	'備考      :
	'************************************************************************************************
	Public Function outputAllRepetReport(ByVal filename As String, ByVal start_month As Integer) As Integer
        Dim emcExcelFileType As Integer
		Dim objExcelSheets As Object
		Dim strTempFileName As String
		
		Dim objExcel As Object
		Dim objBooks As Object
		Dim objBook As Object
        Dim objSheet As Object
		
		Dim dsHead As System.Data.DataSet
		Dim dsDetail As System.Data.DataSet
		Dim y As Integer
        Dim row_offset As Integer
        Dim startYear As Integer
		Dim endYear As Integer
        Dim nStartRow As Integer
        Dim nEndRow As Integer
		Dim nCol As Integer
        Dim nRow As Integer
		Dim objCell As Object
		Dim strPramCode As String
		Dim strDispNo As String
		Dim intCount As Integer
		Dim dRowHead() As System.Data.DataRow
		Dim dRowDetail() As System.Data.DataRow
		Dim dr1 As System.Data.DataRow
		Dim intDetailCount As Integer
		Dim dRowTmp() As System.Data.DataRow
		Dim dRowTmp1() As System.Data.DataRow
		Dim dr2 As System.Data.DataRow
		Dim dr3 As System.Data.DataRow
		Dim objLog As clsLog
		
        System.GC.Collect()
        ' A result of -1 from getExcelFileType aborts the report; any other value is later passed
        ' to SaveAs as the file format.
        emcExcelFileType = getExcelFileType()

        If emcExcelFileType = -1 Then
            outputAllRepetReport = -1
            Exit Function
        End If

        strTempFileName = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "Excel_Template\年度別顧客リピート率.xlt")
        If System.IO.File.Exists(strTempFileName) = False Then
            outputAllRepetReport = -1
            Exit Function
        End If

        objExcel = Nothing
        objBooks = Nothing
        objBook = Nothing
        objExcelSheets = Nothing
        objSheet = Nothing
		
        Try
            dsHead = selectAllRepetDataHead(start_month)
            dsDetail = selectAllRepetDataDetail(start_month)

            ' The -2 exit happens before Excel is started, so there are no COM objects to release
            ' yet.
            If dsHead.Tables(0).Rows.Count = 0 Or dsDetail.Tables(0).Rows.Count = 0 Then
                outputAllRepetReport = -2
                Exit Function
            End If
			
            objExcel = CreateObject("Excel.Application")
            objBooks = objExcel.Workbooks
			
			
            objBook = objBooks.Open(strTempFileName)
			
            objExcelSheets = objBook.Worksheets
            objSheet = objExcelSheets.Item(1)
            objExcel.Visible = False
            ' Rows 9 to 23 hold up to 15 follow-up years, which matches row_offset. Row 3 holds
            ' the year label, row 4 the cohort size and row 5 the repeaters in the first year, and
            ' column B is the first cohort.
            row_offset = 15
            nCol = 2
            nRow = 3
            nStartRow = 9
            nEndRow = 23

            If dsHead.Tables(0).Rows.Count > 0 Then
                ' The start year is read from the first head row, so it depends on the query
                ' returning the earliest year first.
                startYear = CInt(dsHead.Tables(0).Rows(0)("MIN_ORDER_YEAR"))
                ' The " 1 = 1 " filter selects every row, and the descending sort makes element 0
                ' the latest year.
                endYear = CInt(dsHead.Tables(0).Select(" 1 = 1 ", " MAX_ORDER_YEAR DESC ")(0)("MAX_ORDER_YEAR"))
                ' Caps the report at 15 cohorts. For example, years 2000 to 2020 differ by 20, so
                ' startYear becomes 2006 and columns B through P are filled.
                If endYear - startYear >= row_offset Then
                    startYear = endYear - row_offset + 1
                End If
            End If
			
            For y = startYear To endYear
				
                objCell = objSheet.Cells(nRow, nCol)
                objCell.value = CStr(y) & "年度"
				
                objCell = objSheet.Cells(nRow + 1, nCol)
				
                dRowHead = dsHead.Tables(0).Select("MIN_ORDER_YEAR = " & CStr(y))
                objCell.value = dRowHead.Length
				
                ' RC_COUNT > 1 counts the cohort customers who ordered more than once.
                dRowTmp = dsHead.Tables(0).Select("MIN_ORDER_YEAR = " & CStr(y) & " AND RC_COUNT > 1 ")
				
				
                objCell = objSheet.Cells(nRow + 2, nCol)
                objCell.value = dRowTmp.Length
				
                strPramCode = ""
                strDispNo = ""
				
                ' Builds comma lists of customer codes and display numbers for the IN filters
                ' below. The values are joined without quotes, so they are matched as numbers.
                For Each dr1 In dRowHead
				
                    If strPramCode = "" Then
                        strPramCode = CStr(dr1("CUSTOMER_CD"))
                    Else
                        strPramCode = strPramCode & "," & dr1("CUSTOMER_CD")
                    End If
					
                    If strDispNo = "" Then
                        strDispNo = CStr(dr1("DISP_NO"))
                    Else
                        strDispNo = strDispNo & "," & dr1("DISP_NO")
                    End If
					
                Next dr1
				
                intCount = 0
				
                ' An empty list would produce an invalid IN () filter, so that column's follow-up
                ' rows are left blank.
                If strPramCode <> "" Then
                    Dim y2 As Integer
                    For y2 = y To endYear
                        If y2 = y Then
                            ' In the cohort's own first year, only repeat rows count. In each
                            ' later year, every detail row that matches the lists counts.
                            dRowDetail = dsDetail.Tables(0).Select("CUSTOMER_CD IN ( " & strPramCode & " ) AND DISP_NO IN ( " & strDispNo & " ) AND ORDER_YEAR = " & CStr(y2) & " AND RC_COUNT > 1 ")
                        Else
                            dRowDetail = dsDetail.Tables(0).Select("CUSTOMER_CD IN ( " & strPramCode & " ) AND DISP_NO IN ( " & strDispNo & " ) AND ORDER_YEAR = " & CStr(y2) & " ")
                        End If
						
                        ' Year y2 goes to row 9 + (y2 - y), so a cohort's first year lands on row
                        ' 9.
                        objCell = objSheet.Cells(nStartRow + intCount, nCol)
                        intDetailCount = dRowDetail.Length
                        objCell.value = intDetailCount
						
                        If intDetailCount > 0 Then
                            For Each dr2 In dRowDetail
                                ' Removes every detail row for each matched customer and display
                                ' pair, across all years. A pair is therefore counted in the first
                                ' year it matches and not again in later years or later cohorts.
                                dRowTmp1 = dsDetail.Tables(0).Select("CUSTOMER_CD = " & dr2("CUSTOMER_CD") & " AND " & "DISP_NO = " & dr2("DISP_NO"))
                                For Each dr3 In dRowTmp1
                                    dsDetail.Tables(0).Rows.Remove(dr3)
                                Next dr3
                            Next dr2
                            ' AcceptChanges commits the removals before the next Select.
                            dsDetail.Tables(0).AcceptChanges()
                        End If
						
                        intCount = intCount + 1
                    Next
				
                    ' Scans upward from row 23 and blanks zero or empty cells until the first
                    ' non-zero count. Zeros between non-zero counts stay.
                    For y2 = nEndRow To nStartRow Step -1
                        objCell = objSheet.Cells(y2, nCol)
                        If CStr(objCell.value) = "0" Or CStr(objCell.value) = "" Then
                            objCell.value = ""
                        Else
                            Exit For
                        End If
                    Next
                End If
				
                nCol = nCol + 1
            Next
			
            ' Turning alerts off lets SaveAs overwrite an existing file without a prompt.
            objExcel.DisplayAlerts = False
			
            objSheet.SaveAs(filename, emcExcelFileType)
			
			
            objExcel.DisplayAlerts = True
            MRComObject(objSheet)
            MRComObject(objExcelSheets)
            ' Closes the template workbook without saving, so the .xlt itself is never changed.
            objBook.Close(False)
            MRComObject(objBook)
            MRComObject(objBooks)
				
            objExcel.Quit()
            MRComObject(objExcel)
            System.GC.Collect()
			
			' The return value is never assigned on this path, so the function returns its default
			' of 0.
			Exit Function
		Catch ex As Exception
			
			' Logs only the exception message, then releases whatever COM objects were created and
			' returns -1 without rethrowing.
			objLog = New clsLog
			
			objLog.outErrLog(ex.Message)
			
            MRComObject(objSheet)
            MRComObject(objExcelSheets)
            If Not objBook Is Nothing Then objBook.Close(False)
            MRComObject(objBook)
            MRComObject(objBooks)
            If Not objExcel Is Nothing Then objExcel.Quit()
            MRComObject(objExcel)
            System.GC.Collect()

            outputAllRepetReport = -1
			Exit Function
			
		End Try
		
    End Function
End Class
