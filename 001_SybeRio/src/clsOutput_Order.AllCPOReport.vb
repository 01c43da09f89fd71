' Builds a yearly CPO workbook from an Excel template through COM automation. Two datasets are
' queried: each CPO_YEAR value in the first gets its own copy of the template sheet with one line
' per report row, and each year ends with a two-line summary computed by getCusCpo. The first
' template sheet is cloned ahead of every new year, so one untouched copy always trails the filled
' sheets and is deleted before saving. COM references are handed to MRComObject on both the
' success and error paths, followed by a forced garbage collection.
Option Strict Off
Option Explicit On
Partial Public Class clsOutput_Order

#Region "CPOデータ"
    ''' <summary>
    ''' Returns -1 when no Excel file type is available, the template is missing or any exception
    ''' occurs, and -2 when either query returns no rows. On success no value is assigned, so the
    ''' Integer default 0 is returned.
    ''' </summary>
    Public Function outputAllCPOReport(ByVal filename As String, ByVal start_month As Integer) As Integer
        Call System.GC.Collect()

        ' EXCEL ファイル種類
        Dim intFILETYPE As Integer = mdl_Common.getExcelFileType

        If intFILETYPE = -1 Then
            outputAllCPOReport = -1
            Exit Function
        End If


        'EXCELファイルのテンプレートファイルパス

        Dim strFilePath As String = System.IO.Path.Combine(Application.StartupPath, "Excel_Template\年度別CPO.xlt")
        Dim xlBook As Object
        Dim xlApp As Object
        Dim xlSheet As Object
        Dim xlTemplate As Object
        Dim xlRow As Object
        Dim xlCell As Object
        Dim intColumIndex As Integer
        Dim dst As DataSet
        Dim i As Integer
        Dim intModel As Integer
        Dim dstCPO As DataSet

        'テンプレートファイルの有無を確認します
        If System.IO.File.Exists(strFilePath) = False Then
            outputAllCPOReport = -1
            Exit Function
        End If

        xlApp = Nothing
        xlBook = Nothing
        xlTemplate = Nothing
        xlSheet = Nothing
        xlRow = Nothing

        Try

            dst = mdl_businessSQL.selectCpoDataByReport()
            dstCPO = mdl_businessSQL.selectAllRepetDataDetailForCpo(start_month)

            ' dst drives the sheets and lines, and dstCPO is only read by getCusCpo for the
            ' summaries. Both are checked before Excel is started, so the -2 exit needs no COM
            ' cleanup.
            If dst.Tables(0).Rows.Count = 0 Or dstCPO.Tables(0).Rows.Count = 0 Then
                outputAllCPOReport = -2
                Exit Function
            End If

            ' Despite the names, xlBook holds the Workbooks collection, xlTemplate the opened
            ' workbook, xlSheet its Worksheets collection and xlRow the current worksheet.
            xlApp = CreateObject("Excel.Application")
            xlBook = xlApp.Workbooks
            xlTemplate = xlBook.Open(strFilePath)
            xlSheet = xlTemplate.Worksheets
            xlRow = xlSheet.Item(1)
            xlApp.Visible = False
            ' intColumIndex is the worksheet index of the next template copy to fill. intModel is
            ' the first data row, and reload_tag counts the lines already written on the current
            ' sheet.
            intColumIndex = 1
            intModel = 3
            Dim reload_tag As Integer = 0
            Dim Cpo_String As String = ""
            ' A new sheet starts only where CPO_YEAR differs from the previous row, so rows of one
            ' year must be adjacent to share a sheet.
            For i = 0 To (dst.Tables(0).Rows.Count - 1)
                If i = 0 Then
                    'cpo年度必須要統計
                    xlRow = xlSheet.Item(intColumIndex)
                    ' Copying with only the After argument places the clone right after the
                    ' template. The original at intColumIndex is renamed and filled, and the clone
                    ' at intColumIndex + 1 becomes the next template.
                    xlRow.Copy(, xlSheet.Item(intColumIndex))
                    xlSheet.Item(intColumIndex).Name = dst.Tables(0).Rows(i).Item("CPO_YEAR") & "年度"
                    xlRow = xlSheet.Item(intColumIndex)
                    ' Selecting the sheet makes it active, which the later Paste needs because it
                    ' pastes into the active sheet's selection.
                    xlRow.select()

                    xlCell = xlRow.Cells(1, 1)
                    xlCell.value = dst.Tables(0).Rows(i).Item("CPO_YEAR") & "年度"
                    intColumIndex = intColumIndex + 1
                ElseIf dst.Tables(0).Rows(i).Item("CPO_YEAR") <> dst.Tables(0).Rows(i - 1).Item("CPO_YEAR") Then
                    ' The previous year's summary goes one row below its last line. With 4 lines
                    ' in rows 3 to 6, reload_tag is 4, so the summaries land in rows 8 and 9 and
                    ' row 7 stays blank.
                    xlCell = xlRow.Cells(intModel + reload_tag + 1, 1)
                    xlCell.value = "新規顧客のCPO"
                    xlCell = xlRow.Cells(intModel + reload_tag + 1, 2)
                    ' The result is split on "|". Fields 0 and 2 go beside the new-customer
                    ' labels, and fields 1 and 3 beside the OB labels. Fewer than four fields
                    ' raises an index error that ends in the Catch block.
                    Cpo_String = getCusCpo(dstCPO, dst, dst.Tables(0).Rows(i - 1).Item("CPO_YEAR"))
                    xlCell.value = Cpo_String.Split("|")(0)
                    xlCell = xlRow.Cells(intModel + reload_tag + 1, 3)
                    xlCell.value = "新規受注客数"
                    xlCell = xlRow.Cells(intModel + reload_tag + 1, 4)
                    xlCell.value = Cpo_String.Split("|")(2)

                    xlCell = xlRow.Cells(intModel + reload_tag + 2, 1)
                    xlCell.value = "OB顧客のCPO"
                    xlCell = xlRow.Cells(intModel + reload_tag + 2, 2)
                    xlCell.value = Cpo_String.Split("|")(1)
                    xlCell = xlRow.Cells(intModel + reload_tag + 2, 3)
                    xlCell.value = "OB受注客数"
                    xlCell = xlRow.Cells(intModel + reload_tag + 2, 4)
                    xlCell.value = Cpo_String.Split("|")(3)

                    MRComObject(xlCell)
                    xlRow = xlSheet.Item(intColumIndex)
                    xlRow.Copy(, xlSheet.Item(intColumIndex))
                    xlSheet.Item(intColumIndex).Name = dst.Tables(0).Rows(i).Item("CPO_YEAR") & "年度"
                    xlRow = xlSheet.Item(intColumIndex)
                    xlRow.select()
                    ' The counters restart so the new year's first line again goes to row 3.
                    intModel = 3
                    reload_tag = 0

                    xlCell = xlRow.Cells(1, 1)
                    xlCell.value = dst.Tables(0).Rows(i).Item("CPO_YEAR") & "年度"
                    intColumIndex = intColumIndex + 1
                End If

                If reload_tag > 0 Then
                    ' From the second line on, the formatted row 3 is pasted onto the target row
                    ' so each line keeps the template formatting. For the third line reload_tag is
                    ' 2, so row 3 is pasted onto row 5.
                    xlCell = xlRow.rows(intModel)
                    xlCell.Copy()
                    xlRow.Rows(intModel + reload_tag).Select()
                    xlRow.Paste()
                    ' Clearing CutCopyMode ends the copy marquee, and selecting A1 moves the
                    ' selection off the pasted row.
                    xlApp.CutCopyMode = False

                    xlCell = xlRow.Cells(1, 1)
                    xlCell.Select()
                End If

                xlCell = xlRow.Cells(intModel + reload_tag, 1)
                xlCell.value = dst.Tables(0).Rows(i).Item("MEMO")
                xlCell = xlRow.Cells(intModel + reload_tag, 2)
                xlCell.value = dst.Tables(0).Rows(i).Item("TOTAL_MONEY")
                xlCell = xlRow.Cells(intModel + reload_tag, 3)
                xlCell.value = dst.Tables(0).Rows(i).Item("NEW_MONEY")
                xlCell = xlRow.Cells(intModel + reload_tag, 4)
                xlCell.value = dst.Tables(0).Rows(i).Item("OB_MONEY")
                reload_tag = reload_tag + 1
                MRComObject(xlCell)
            Next

            ' After the loop, i equals Rows.Count, so Rows(i - 1) is the last row. This writes the
            ' summary for the final year, which the in-loop year check never reaches.
            xlCell = xlRow.Cells(intModel + reload_tag + 1, 1)
            xlCell.value = "新規顧客のCPO"
            xlCell = xlRow.Cells(intModel + reload_tag + 1, 2)
            Cpo_String = getCusCpo(dstCPO, dst, dst.Tables(0).Rows(i - 1).Item("CPO_YEAR"))
            xlCell.value = Cpo_String.Split("|")(0)
            xlCell = xlRow.Cells(intModel + reload_tag + 1, 3)
            xlCell.value = "新規受注客数"
            xlCell = xlRow.Cells(intModel + reload_tag + 1, 4)
            xlCell.value = Cpo_String.Split("|")(2)

            xlCell = xlRow.Cells(intModel + reload_tag + 2, 1)
            xlCell.value = "OB顧客のCPO"
            xlCell = xlRow.Cells(intModel + reload_tag + 2, 2)
            xlCell.value = Cpo_String.Split("|")(1)
            xlCell = xlRow.Cells(intModel + reload_tag + 2, 3)
            xlCell.value = "OB受注客数"
            xlCell = xlRow.Cells(intModel + reload_tag + 2, 4)
            xlCell.value = Cpo_String.Split("|")(3)
            MRComObject(xlCell)

            ' Deletes the trailing untouched template copy, with alerts off so Excel does not ask
            ' for confirmation. The check holds whenever the loop ran, because the first row
            ' already advanced the index.
            If intColumIndex > 1 Then
                xlRow = xlSheet.Item(intColumIndex)
                xlApp.DisplayAlerts = False
                xlRow.Delete()
                xlApp.DisplayAlerts = True
            End If

            ' The first year sheet and cell A1 are selected so the saved workbook opens there.
            xlRow = xlSheet.Item(1)
            xlRow.select()
            xlCell = xlRow.Cells(1, 1)
            xlCell.select()
            MRComObject(xlCell)

            ' Alerts stay off during SaveAs so an existing file is overwritten without a prompt.
            ' intFILETYPE picks the format.
            xlApp.DisplayAlerts = False


            xlRow.SaveAs(filename, intFILETYPE)


            xlApp.DisplayAlerts = True

            MRComObject(xlRow)
            MRComObject(xlSheet)
            xlTemplate.Close(False)
            MRComObject(xlTemplate)
            MRComObject(xlBook)
            xlApp.Quit()
            MRComObject(xlApp)
            System.GC.Collect()
        Catch er As Exception
            Dim log As New clsLog
            log.outErrLog(er.Message)

            ' Cleanup mirrors the success path, but Close and Quit run only for objects that
            ' exist, since the failure can happen before Excel starts.
            MRComObject(xlRow)
            MRComObject(xlSheet)
            If Not xlTemplate Is Nothing Then xlTemplate.Close(False)
            MRComObject(xlTemplate)
            MRComObject(xlBook)
            If Not xlApp Is Nothing Then xlApp.Quit()
            MRComObject(xlApp)
            System.GC.Collect()
            Return -1
        End Try

    End Function

#End Region

End Class
