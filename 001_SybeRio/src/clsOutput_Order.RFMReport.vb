' Builds an RFM analysis workbook from an Excel template through late-bound COM automation and
' saves it under the given filename. Query rows go to the template's second sheet, and each row
' gets 75 indicator formulas that flag which pair of rank values it holds. The first sheet's grid
' is then trimmed by clearing columns and deleting rows, driven by the R/F/M start indices from
' the condition query. The function returns 0 on success (the Integer default), -2 when there is
' no data, and -1 when there is no file type, no template or an exception; both the success and
' error paths release the COM objects and quit Excel.
Imports System.IO
Partial Public Class clsOutput_Order

    Public Function outputRFMReport(ByVal filename As String) As Integer

        GC.Collect()

        Dim excelType As Integer = getExcelFileType()
        ' The same value is passed to SaveAs later as the file format.
        If (excelType = -1) Then Return -1

        Dim excelPath As String = System.IO.Path.Combine(Application.StartupPath, "Excel_Template\RFM分析.xlt")

        If Not System.IO.File.Exists(excelPath) Then Return -1

        Dim objExcel As Object = Nothing
        Dim objWorkbooks As Object = Nothing
        Dim objWorkBook As Object = Nothing
        Dim objWorkSheets As Object = Nothing
        Dim objWorkSheet As Object = Nothing


        Try
            Dim ds As DataSet = selectRFMData()
            ' Returning here, before Excel is started, leaves no COM objects to clean up.
            If ds.Tables(0).Rows.Count = 0 Then Return -2

            objExcel = CreateObject("Excel.Application")

            objWorkbooks = objExcel.Workbooks
            objWorkBook = objWorkbooks.Open(excelPath)
            objWorkSheets = objWorkBook.Worksheets
            ' Sheet 2 takes the raw rows; sheet 1 is the summary layout edited further down.
            objWorkSheet = objWorkSheets.Item(2)
            objExcel.Visible = False


            Dim startRow As Integer
            Dim myIndex As Integer
            startRow = 2
            myIndex = 1

            Dim dsAttribute As DataSet
            dsAttribute = selectCustomerAttribute("")

            Dim excelObject As Object
            If (dsAttribute.Tables(0).Rows.Count > 0) Then
                For cellIndex As Integer = 0 To dsAttribute.Tables(0).Rows.Count - 1
                    ' Keys 1 to 3 write the row's first field into header cells A1 to C1, and
                    ' other keys are ignored. A repeated key overwrites the earlier value.
                    Select Case CInt(dsAttribute.Tables(0).Rows(cellIndex).Item("ATTRIBUTE_KEY"))
                        Case 1
                            excelObject = objWorkSheet.Range("A1")
                            excelObject.Value = dsAttribute.Tables(0).Rows(cellIndex)(0)
                            MRComObject(excelObject)
                        Case 2
                            excelObject = objWorkSheet.Range("B1")
                            excelObject.Value = dsAttribute.Tables(0).Rows(cellIndex)(0)
                            MRComObject(excelObject)
                        Case 3
                            excelObject = objWorkSheet.Range("C1")
                            excelObject.Value = dsAttribute.Tables(0).Rows(cellIndex)(0)
                            MRComObject(excelObject)
                    End Select

                Next
            End If

            Dim myRow As Integer
            Dim sl As Integer

            'select all data and output file
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1

                ' Data starts under the header row. myIndex 1 maps DataTable column 0 to Excel
                ' column A.
                myRow = i + startRow
                ' sl resets to column 14 (N) for each row; the three 5x5 blocks fill columns 14
                ' through 88.
                sl = 14
                For col As Integer = 0 To ds.Tables(0).Columns.Count - 1
                    excelObject = objWorkSheet.Cells(myRow, col + myIndex)
                    If ds.Tables(0).Columns(col).ColumnName = "RANK_R" Or ds.Tables(0).Columns(col).ColumnName = "RANK_F" Or ds.Tables(0).Columns(col).ColumnName = "RANK_M" Then
                        Dim rank As String = CType(ds.Tables(0).Rows(i).Item(col), String)
                        ' A rank of "0" is written as a blank cell.
                        excelObject.value = IIf(rank = "0", "", rank)
                    Else
                        excelObject.value = ds.Tables(0).Rows(i).Item(col)
                    End If
                    MRComObject(excelObject)
                Next


                For l1 As Integer = 1 To 5
                    For l2 As Integer = 1 To 5
                        excelObject = objWorkSheet.Cells(myRow, sl)
                        ' For row 2 with l1=3 and l2=4 this writes =IF(AND(E2=3,F2=4),1,0). When
                        ' both ranks are 1 to 5, exactly one cell per block holds 1.
                        excelObject.Formula = "=IF(AND(E" & myRow & "=" & l1 & ",F" & myRow & "=" & l2 & "),1,0)"
                        MRComObject(excelObject)
                        sl += 1
                    Next
                Next

                For l1 As Integer = 1 To 5
                    For l2 As Integer = 1 To 5
                        excelObject = objWorkSheet.Cells(myRow, sl)
                        ' The second block pairs column E with G; the third pairs F with G.
                        excelObject.Formula = "=IF(AND(E" & myRow & "=" & l1 & ",G" & myRow & "=" & l2 & "),1,0)"
                        MRComObject(excelObject)
                        sl += 1
                    Next
                Next

                For l1 As Integer = 1 To 5
                    For l2 As Integer = 1 To 5
                        excelObject = objWorkSheet.Cells(myRow, sl)
                        excelObject.Formula = "=IF(AND(F" & myRow & "=" & l1 & ",G" & myRow & "=" & l2 & "),1,0)"
                        MRComObject(excelObject)
                        sl += 1
                    Next
                Next

            Next

            ' After the loop, myRow is the last data row and sl is 89, so each row-1 formula in N
            ' through CJ has 9999 replaced by that row. With 50 data rows, that row is 51.
            For i As Integer = 14 To sl - 1
                excelObject = objWorkSheet.Cells(1, i)
                Dim strSave As String = excelObject.Formula
                excelObject.Formula = strSave.Replace("9999", myRow)
                MRComObject(excelObject)
            Next


            MRComObject(objWorkSheet)
            objWorkSheet = objWorkSheets.Item(1)
            objWorkSheet.Select()

            Dim lStart_index As Integer = 3
            Dim lEnd_index As Integer = 8
            Dim rStart_index As Integer = 11
            Dim rEnd_index As Integer = 16
            Dim fStart_index As Integer = 19
            Dim fEnd_index As Integer = 24
            ' Chr(i + start_c) turns a column number into its letter, so 7 gives "G".
            Dim start_c As Integer = 64
            Dim end_c As Integer = 7

            Dim rCondition_index As Integer
            Dim fCondition_index As Integer
            Dim mCondition_index As Integer

            Dim dsCondition As DataSet
            dsCondition = getRFMAnalysisConditionForReport()
            For Each orw As DataRow In dsCondition.Tables(0).Rows
                If orw("CONDITION_TYPE") = "R" Then
                    rCondition_index = orw("START_INDEX")
                ElseIf orw("CONDITION_TYPE") = "F" Then
                    fCondition_index = orw("START_INDEX")
                ElseIf orw("CONDITION_TYPE") = "M" Then
                    mCondition_index = orw("START_INDEX")
                End If
            Next

            ' For example, fCondition_index 3 gives shift 2, and columns G and F in rows 3 to 8
            ' are cleared. A value of 1, or 0 when no F row exists, makes the loop run zero times.
            Dim shift_index As Integer = fCondition_index - 1

            For i As Integer = end_c To end_c - shift_index + 1 Step -1
                excelObject = objWorkSheet.Range(Chr(i + start_c) & lStart_index & ":" & Chr(i + start_c) & lEnd_index)
                ' -4142 is Excel's xlNone. Borders 5, 6, 8, 9, 10 and 12 are the diagonals, the
                ' top, bottom and right edges, and the inside horizontal lines; the left edge and
                ' the inside vertical lines are kept.
                excelObject.Interior.ColorIndex = -4142
                excelObject.ClearContents()
                excelObject.Borders(5).LineStyle = -4142
                excelObject.Borders(6).LineStyle = -4142
                excelObject.Borders(8).LineStyle = -4142
                excelObject.Borders(9).LineStyle = -4142
                excelObject.Borders(10).LineStyle = -4142
                excelObject.Borders(12).LineStyle = -4142
                MRComObject(excelObject)
            Next


            shift_index = mCondition_index - 1
            For i As Integer = end_c To end_c - shift_index + 1 Step -1
                ' This range spans rows 11 to 24, covering both the second and third blocks.
                excelObject = objWorkSheet.Range(Chr(i + start_c) & rStart_index & ":" & Chr(i + start_c) & fEnd_index)
                excelObject.Interior.ColorIndex = -4142
                excelObject.ClearContents()
                excelObject.Borders(5).LineStyle = -4142
                excelObject.Borders(6).LineStyle = -4142
                excelObject.Borders(8).LineStyle = -4142
                excelObject.Borders(9).LineStyle = -4142
                excelObject.Borders(10).LineStyle = -4142
                excelObject.Borders(12).LineStyle = -4142
                MRComObject(excelObject)
            Next

            ' Rows are deleted from the bottom up, and the lowest block goes first, so each
            ' deletion leaves the indices still to be used unchanged. For example,
            ' fCondition_index 3 deletes rows 24 and 23.
            For i As Integer = fEnd_index To fEnd_index - fCondition_index + 2 Step -1
                objWorkSheet.Rows(i).Delete()
            Next

            ' The second and first blocks are both trimmed by rCondition_index.
            For i As Integer = rEnd_index To rEnd_index - rCondition_index + 2 Step -1
                objWorkSheet.Rows(i).Delete()
            Next

            For i As Integer = lEnd_index To lEnd_index - rCondition_index + 2 Step -1
                objWorkSheet.Rows(i).Delete()
            Next

            ' With alerts off, SaveAs overwrites an existing file without a prompt.
            objExcel.DisplayAlerts = False
            objWorkSheet.SaveAs(filename, excelType)
            objExcel.DisplayAlerts = True

            MRComObject(objWorkSheet)
            MRComObject(objWorkSheets)

            ' False discards the changes instead of writing them back to the template.
            objWorkBook.Close(False)
            MRComObject(objWorkBook)
            MRComObject(objWorkbooks)
            objExcel.Quit()
            MRComObject(objExcel)

            GC.Collect()

        Catch ex As Exception

            Dim log As New clsLog
            log.outErrLog(ex.Message)

            ' Any of these objects may still be Nothing here, depending on where the failure
            ' happened; Close and Quit are guarded for that case.
            MRComObject(objWorkSheet)
            MRComObject(objWorkSheets)

            If objWorkBook IsNot Nothing Then objWorkBook.Close(False)
            MRComObject(objWorkBook)
            MRComObject(objWorkbooks)
            If objExcel IsNot Nothing Then objExcel.Quit()
            MRComObject(objExcel)

            GC.Collect()

            Return -1
        End Try


    End Function

End Class
