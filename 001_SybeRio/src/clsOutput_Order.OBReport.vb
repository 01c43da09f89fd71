' Fills a three-sheet Excel template with yearly totals taken from the business SQL queries for
' the period starting at start_month, then saves the workbook under filename. Each sheet follows
' the same pattern: query a DataSet, limit the years to at most the latest 15, write one column
' per year starting at column 2, and empty trailing unused cells in a check row. All Excel access
' goes through late-bound COM objects, and obj_Cell is handed to MRComObject before each
' reassignment. The template check, the data checks, Excel startup, the three sheet fills, the
' save and the shutdown must run in that order.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class clsOutput_Order
    '******************************************************
    '** type：public
    '** name：outputOBReport
    '** function：OB報表的輸出
    '** parameter：start_month  OB統計區間開始月份；
    '**            filename             要輸出的文件名（包括路徑）；
    '** return：errcode：
    '            0 -- 成功；
    '            -1  -- 函數執行錯誤；
    '            -2  -- 數據不存在；
    '** 作成時間：2007.11.22
    '******************************************************
    Public Function outputOBReport(ByVal filename As String, ByVal start_month As Integer) As Integer
        'vista対応
        Call System.GC.Collect()


        '-------<< VARIABLE DEFINITION >>------------------------------------
        Dim excel_type As Integer

        Dim obj_Excel As Object
        Dim obj_Books As Object
        Dim obj_Book As Object
        Dim obj_Sheets As Object
        Dim obj_Sheet As Object
        Dim obj_Cell As Object

        Dim ds_AllOBData As DataSet
        Dim ds_NewOBData As DataSet
        Dim ds_GrossMarginRateData As DataSet
        Dim dr_SelectAllOBData() As DataRow
        Dim itrOBLine As Long
        Dim dr_SelectNewOBData() As DataRow
        Dim itrNewOBLine As Long
        Dim strTemp As String
        Dim dr_SelectAllGrossMarginOBData() As DataRow
        Dim itrGrossMarginOBLine As Long
        Dim dr_SelectNewGrossMarginOBData() As DataRow
        Dim itrNewGrossMarginOBLine As Long
        Dim strTemp2 As String
        Dim dr_SelectGrossMarginRateData() As DataRow
        Dim itrGrossMarginRateLine As Long
        Dim itrGrossMarginOBLine2 As Long
        Dim strTemp3 As String


        Dim lTargetYearStart As Integer
        Dim lTargetYearEnd As Integer
        Dim lTargetYear As Integer
        Dim targetRange As Integer

        Dim targetRowIndex As Integer
        Dim targetColIndex As Integer

        'ﾛｸﾞ出力クラス
        Dim objLog As clsLog
        Dim strExcelTemplateFileName As String

        '-------<< VARIABLE DEFINITION >>------------------------------------
        excel_type = mdl_Common.getExcelFileType()
        ' A return of -1 from getExcelFileType is reported as a general failure; any other value
        ' is later passed to SaveAs as the file format.
        If excel_type = -1 Then
            outputOBReport = -1
            Exit Function
        End If
        '出力ﾌｧｲﾙ名を設定する
        strExcelTemplateFileName = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "Excel_Template\年度別OB率.xlt")
        If System.IO.File.Exists(strExcelTemplateFileName) = False Then
            outputOBReport = -1
            Exit Function
        End If

        ' Starting every COM reference at Nothing lets the Catch block test which objects were
        ' actually created when a failure happens partway through.
        obj_Excel = Nothing
        obj_Books = Nothing
        obj_Book = Nothing
        obj_Sheets = Nothing
        obj_Sheet = Nothing
        obj_Cell = Nothing

        Try
            '-------------------------------------------
            '定型出力用ﾃﾞｰﾀを抽出する（全体OBデータ）
            ds_AllOBData = mdl_businessSQL.selectAllOBData(start_month)

            '-------------------------------------------
            '定型出力用ﾃﾞｰﾀを抽出する（新規OBデータ）
            ds_NewOBData = mdl_businessSQL.selectNewOBData(start_month)

            'EXCELファイルの存在及び対象が存在するかのチェック
            If ds_AllOBData.Tables(0).Rows.Count = 0 Or ds_NewOBData.Tables(0).Rows.Count = 0 Then
                ' Excel has not been started yet, so leaving here has nothing to close. On success
                ' the return value is never assigned, so the function returns the Integer default
                ' 0, which is the success code.
                outputOBReport = -2
                Exit Function
            End If

            '-------------------------------------------
            'EXCELへの出力
            obj_Excel = CreateObject("Excel.Application")
            obj_Books = obj_Excel.Workbooks

            obj_Book = obj_Books.Open(strExcelTemplateFileName)

            obj_Sheets = obj_Book.Worksheets
            obj_Sheet = obj_Sheets.Item(1)

            ' Keeps the Excel instance hidden while the cells are written.
            obj_Excel.Visible = False

            '対象がＯＢデータの最初の年度とデータの年度区間が15年度より大きいの場合、最大15年までのデータを取得
            lTargetYearEnd = 15
            targetColIndex = 2
            targetRowIndex = 2

            If ds_AllOBData.Tables(0).Rows.Count > 0 Then
                lTargetYearStart = ds_AllOBData.Tables(0).Rows(0).Item("ORDER_YEAR")
                lTargetYear = ds_AllOBData.Tables(0).Rows(ds_AllOBData.Tables(0).Rows.Count - 1).Item("ORDER_YEAR")
                ' Rows are assumed to be ordered by ORDER_YEAR, so the first and last rows give
                ' the range. Example: first year 2000 and last year 2020 give 20 >= 15, so the
                ' start becomes 2020 - 15 + 1 = 2006, and columns 2 to 16 are filled.
                If lTargetYear - lTargetYearStart >= lTargetYearEnd Then
                    lTargetYearStart = lTargetYear - lTargetYearEnd + 1
                End If
            End If

            ' Row 2 receives the year, row 3 the total minus the new amount, and row 4 the new
            ' amount. Example: total 100 and new 30 write 70 to row 3 and 30 to row 4.
            For targetRange = lTargetYearStart To lTargetYear
                MRComObject(obj_Cell)
                obj_Cell = obj_Sheet.Cells(targetRowIndex, targetColIndex)
                obj_Cell.value = targetRange
                MRComObject(obj_Cell)
                obj_Cell = obj_Sheet.Cells(targetRowIndex + 2, targetColIndex)

                dr_SelectAllOBData = ds_AllOBData.Tables(0).Select("ORDER_YEAR = " & targetRange)
                dr_SelectNewOBData = ds_NewOBData.Tables(0).Select("ORDER_YEAR = " & targetRange)

                '新規ＯＢデータ
                If dr_SelectNewOBData.Length > 0 Then
                    ' Under Option Strict Off the field is converted implicitly; a DBNull value
                    ' fails the conversion and ends in the Catch block with -1.
                    itrNewOBLine = dr_SelectNewOBData(0).Item("SUM_ORDER_MONEY")
                Else
                    itrNewOBLine = 0
                End If

                '全体ＯＢデータ
                If dr_SelectAllOBData.Length > 0 Then
                    ' The new amount is read first because it is subtracted here; a year with
                    ' total rows but no new rows keeps its whole total.
                    itrOBLine = (dr_SelectAllOBData(0).Item("SUM_ORDER_MONEY") - itrNewOBLine)
                Else
                    itrOBLine = 0
                End If

                obj_Cell.value = itrNewOBLine

                MRComObject(obj_Cell)
                obj_Cell = obj_Sheet.Cells(targetRowIndex + 1, targetColIndex)
                obj_Cell.value = itrOBLine


                targetColIndex += 1
            Next targetRange

            '残りのデータが空の行をクリア
            For targetRange = 16 To 2 Step -1
                MRComObject(obj_Cell)
                obj_Cell = obj_Sheet.Cells(9, targetRange)
                strTemp = obj_Cell.value
                If strTemp = "" Then
                    obj_Cell.ClearContents()
                Else
                    Exit For
                End If

            Next

            '全体OBデータシート
            MRComObject(obj_Sheet)
            ' The second sheet takes the gross-margin figures; ds_AllOBData and ds_NewOBData are
            ' reused for the new queries.
            obj_Sheet = obj_Sheets.Item(2)

            '-------------------------------------------
            '定型出力用ﾃﾞｰﾀを抽出する（全体粗利額+OBデータ）
            ds_AllOBData = mdl_businessSQL.selectAllGrossMarginOBData(start_month)

            '-------------------------------------------
            '定型出力用ﾃﾞｰﾀを抽出する（新規粗利額+OBデータ）
            ds_NewOBData = mdl_businessSQL.selectNewGrossMarginOBData(start_month)

            targetColIndex = 2
            targetRowIndex = 2

            ' Reset so an empty result does not reuse the first sheet's years. With no rows, both
            ' bounds stay 0 and the loop runs once, writing year 0 and zeros into column 2.
            lTargetYearStart = 0
            lTargetYear = 0

            If ds_AllOBData.Tables(0).Rows.Count > 0 Then
                lTargetYearStart = ds_AllOBData.Tables(0).Rows(0).Item("ORDER_YEAR")
                lTargetYear = ds_AllOBData.Tables(0).Rows(ds_AllOBData.Tables(0).Rows.Count - 1).Item("ORDER_YEAR")
                If lTargetYear - lTargetYearStart >= lTargetYearEnd Then
                    lTargetYearStart = lTargetYear - lTargetYearEnd + 1
                End If
            End If

            ' Same layout as the first sheet but using SUM_GROSS_MARGIN_MONEY: row 3 is total
            ' margin minus new margin, and row 4 is new margin.
            For targetRange = lTargetYearStart To lTargetYear
                MRComObject(obj_Cell)
                obj_Cell = obj_Sheet.Cells(targetRowIndex, targetColIndex)
                obj_Cell.value = targetRange
                MRComObject(obj_Cell)
                obj_Cell = obj_Sheet.Cells(targetRowIndex + 2, targetColIndex)

                dr_SelectAllGrossMarginOBData = ds_AllOBData.Tables(0).Select("ORDER_YEAR = " & targetRange)
                dr_SelectNewGrossMarginOBData = ds_NewOBData.Tables(0).Select("ORDER_YEAR = " & targetRange)

                '新規粗利額
                If dr_SelectNewGrossMarginOBData.Length > 0 Then
                    itrNewGrossMarginOBLine = dr_SelectNewGrossMarginOBData(0).Item("SUM_GROSS_MARGIN_MONEY")
                Else
                    itrNewGrossMarginOBLine = 0
                End If

                '全体粗利額
                If dr_SelectAllGrossMarginOBData.Length > 0 Then
                    itrGrossMarginOBLine = (dr_SelectAllGrossMarginOBData(0).Item("SUM_GROSS_MARGIN_MONEY") - itrNewGrossMarginOBLine)
                Else
                    itrGrossMarginOBLine = 0
                End If

                obj_Cell.value = itrNewGrossMarginOBLine

                MRComObject(obj_Cell)
                obj_Cell = obj_Sheet.Cells(targetRowIndex + 1, targetColIndex)
                obj_Cell.value = itrGrossMarginOBLine

                targetColIndex += 1
            Next targetRange

            '残りのデータが空の行をクリア
            For targetRange = 16 To 2 Step -1
                MRComObject(obj_Cell)
                obj_Cell = obj_Sheet.Cells(9, targetRange)
                strTemp2 = obj_Cell.value
                If strTemp2 = "" Then
                    obj_Cell.ClearContents()
                Else
                    Exit For
                End If

            Next

            '粗利率シート
            MRComObject(obj_Sheet)
            obj_Sheet = obj_Sheets.Item(3)

            '-------------------------------------------
            '定型出力用ﾃﾞｰﾀを抽出する（粗利率シート）
            ds_GrossMarginRateData = mdl_businessSQL.selectGrossMarginRateData(start_month)


            targetColIndex = 2
            targetRowIndex = 2

            lTargetYearStart = 0
            lTargetYear = 0

            ' Only one query feeds the third sheet, so there is no total-minus-new split here.
            If ds_GrossMarginRateData.Tables(0).Rows.Count > 0 Then
                lTargetYearStart = ds_GrossMarginRateData.Tables(0).Rows(0).Item("ORDER_YEAR")
                lTargetYear = ds_GrossMarginRateData.Tables(0).Rows(ds_GrossMarginRateData.Tables(0).Rows.Count - 1).Item("ORDER_YEAR")
                If lTargetYear - lTargetYearStart >= lTargetYearEnd Then
                    lTargetYearStart = lTargetYear - lTargetYearEnd + 1
                End If
            End If


            ' Row 3 receives SUM_ORDER_MONEY and row 4 SUM_GROSS_MARGIN_MONEY for the same year; a
            ' year with no row gets 0 in both.
            For targetRange = lTargetYearStart To lTargetYear
                MRComObject(obj_Cell)
                obj_Cell = obj_Sheet.Cells(targetRowIndex, targetColIndex)
                obj_Cell.value = targetRange
                MRComObject(obj_Cell)
                obj_Cell = obj_Sheet.Cells(targetRowIndex + 1, targetColIndex)

                dr_SelectGrossMarginRateData = ds_GrossMarginRateData.Tables(0).Select("ORDER_YEAR = " & targetRange)

                If dr_SelectGrossMarginRateData.Length > 0 Then
                    itrGrossMarginOBLine2 = dr_SelectGrossMarginRateData(0).Item("SUM_ORDER_MONEY")
                    itrGrossMarginRateLine = dr_SelectGrossMarginRateData(0).Item("SUM_GROSS_MARGIN_MONEY")
                Else
                    itrGrossMarginOBLine2 = 0
                    itrGrossMarginRateLine = 0
                End If

                obj_Cell.value = itrGrossMarginOBLine2

                MRComObject(obj_Cell)
                obj_Cell = obj_Sheet.Cells(targetRowIndex + 2, targetColIndex)
                obj_Cell.value = itrGrossMarginRateLine
                targetColIndex += 1
            Next targetRange

            '残りのデータが空の行をクリア
            For targetRange = 16 To 2 Step -1
                MRComObject(obj_Cell)
                obj_Cell = obj_Sheet.Cells(5, targetRange)
                strTemp3 = obj_Cell.value
                If strTemp3 = "" Then
                    obj_Cell.ClearContents()
                Else
                    Exit For
                End If
            Next


            MRComObject(obj_Cell)
            MRComObject(obj_Sheet)
            ' The first sheet is fetched again so that SaveAs is called on it.
            obj_Sheet = obj_Sheets.Item(1)

            ' With alerts off, Excel does not prompt before replacing an existing file at
            ' filename; alerts are turned back on right after the save.
            obj_Excel.DisplayAlerts = False

            obj_Sheet.SaveAs(filename, excel_type)
            obj_Excel.DisplayAlerts = True

            MRComObject(obj_Sheet)
            MRComObject(obj_Sheets)

            ' The template workbook is closed without saving, so the .xlt itself is never changed;
            ' only the copy saved as filename holds the data.
            obj_Book.Close(False)
            MRComObject(obj_Book)
            MRComObject(obj_Books)
            obj_Excel.Quit()

            MRComObject(obj_Excel)

            Call System.GC.Collect()

        Catch ex As Exception
            ' The exception message is logged before shutdown, so the error is recorded even if
            ' the clean-up steps below fail.
            objLog = New clsLog
            Call objLog.outErrLog(ex.Message)

            MRComObject(obj_Cell)
            MRComObject(obj_Sheet)
            MRComObject(obj_Sheets)

            ' Close and Quit are called only on objects that were created; the MRComObject calls
            ' still receive the references that remained Nothing.
            If Not obj_Book Is Nothing Then
                obj_Book.Close(False)
            End If
            MRComObject(obj_Book)
            MRComObject(obj_Books)
            If Not obj_Excel Is Nothing Then
                obj_Excel.Quit()
            End If

            MRComObject(obj_Excel)

            Call System.GC.Collect()


            ' Every exception, including failed queries, COM errors and bad field conversions, is
            ' reported the same way, as -1.
            outputOBReport = -1
            Exit Function
        End Try

    End Function

End Class
