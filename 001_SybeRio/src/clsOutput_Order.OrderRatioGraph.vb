' Builds a new Excel workbook through late-bound COM that sets monthly order amounts against one
' estimate amount, charts the order ratios as clustered columns and saves it to filename. Layout
' is fixed: estimate in A2:B2, headers in B4:C4, then from row 5 month labels in column A, amounts
' in B, ratio formulas in C, and a closing total row. Types 1 and 2 read six month-named columns
' of the first data row; type 3 steps month by month and matches rows by a yyyyMM key. Any
' exception is logged, the COM objects are released and -1 is returned; success leaves the Integer
' default 0.
Partial Public Class clsOutput_Order

    ''' <summary>
    ''' EXCELファイルに受注率グラフ出力（棒グラフ）
    ''' </summary>
    ''' <param name="type">１：上期受注 ２：下期受注 ３：任意月　検索</param>
    ''' <param name="estimateMoney">見積金額</param>
    ''' <param name="ds_list">データセット</param>
    ''' <param name="filename">エクセルファイル名</param>
    ''' <param name="start_year">開始年</param>
    ''' <param name="start_month">開始月</param>
    ''' <param name="end_year">終了年</param>
    ''' <param name="end_month">終了月</param>
    ''' <returns size="Integer">0 正常 -1 異常</returns>
    ''' <remarks></remarks>
    Public Function outputOrderRatioGraph(ByVal type As Integer, ByVal estimateMoney As String, ByVal ds_list As DataSet, _
                                          ByVal filename As String, _
                                          Optional ByVal start_year As Integer = 0, Optional ByVal start_month As Integer = 0, _
                                          Optional ByVal end_year As Integer = 0, Optional ByVal end_month As Integer = 0) As Integer

        ' Excel file format code from getExcelFileType; -1 stops the function before Excel is
        ' started, otherwise the same value is passed to SaveAs.
        Dim FileType As Integer
        Dim myChart As Object
        Dim myChartObject As Object
        Dim myChartObjects As Object
        Dim myRange As Object
        Dim myWK As Object
        Dim myWorkbook As Object
        Dim myWorkbooks As Object
        Dim myWorksheets As Object
        Dim myXApplication As Object
        Dim xAxis As Object
        Dim yAxis As Object
        Dim myAxes As Object
        Dim SeriesCollection1 As Object
        ' 処理年月格納エリア（yyyyMM）
        Dim workDate As Date
        ' yyyyMM text of workDate, used both to build the month label and as the key compared with
        ' column 0 of each data row.
        Dim strYYYY_MM As String
        ' ループカウンタ格納エリア
        Dim countRecord As Integer
        Dim countRecord2 As Integer

        System.GC.Collect()
        FileType = getExcelFileType()

        Dim row_count As Integer

        ' Without a usable file format no Excel instance is created and -1 is returned.
        If FileType = -1 Then
            outputOrderRatioGraph = -1
        Else
            Dim strChartTitle As String = ""
            Dim strSheetName As String = ""
            Dim currentSheetName As String = ""

            '-----------------------------------------------------------------
            ' Excelアプリケーション作成
            '-----------------------------------------------------------------
            ' Excel起動
            myXApplication = CreateObject("Excel.Application")
            ' Set to Nothing before the Try so the Catch block sees Nothing for any object not yet
            ' obtained, and closes the workbook only if it exists.
            myWorkbooks = Nothing
            myWorkbook = Nothing
            myWorksheets = Nothing
            myWK = Nothing
            myChartObjects = Nothing
            myChartObject = Nothing
            myChart = Nothing

            Try

                myWorkbooks = myXApplication.Workbooks
                myWorkbook = myWorkbooks.Add()

                myWorksheets = myWorkbook.Worksheets
                myWK = myWorksheets.Item(1)
                myXApplication.Visible = False

                '-----------------------------------------------------------------
                ' 見積対象期間の設定
                '-----------------------------------------------------------------
                ' 見出しの設定
                ' 見出しの配列生成
                Dim arrayEstimatePeriodTitle(6, 0) As Object
                ' Reused buffers: ratio_title is a one-row, two-column array for header pairs;
                ' estimate_period_money holds one column of amounts for types 1 and 2 or
                ' label/amount pairs for type 3, and later the ratio formulas.
                Dim ratio_title(,) As Object
                Dim estimate_period_money(,) As Object

                ' 上期・下期の場合一月ごとにデータを作成
                myRange = myWK.Range("A5:A11")

                ' Type 1 covers April to September and type 2 October to March, each followed by
                ' the 全体 total label.
                If type = 1 Then
                    arrayEstimatePeriodTitle(0, 0) = "4月"
                    arrayEstimatePeriodTitle(1, 0) = "5月"
                    arrayEstimatePeriodTitle(2, 0) = "6月"
                    arrayEstimatePeriodTitle(3, 0) = "7月"
                    arrayEstimatePeriodTitle(4, 0) = "8月"
                    arrayEstimatePeriodTitle(5, 0) = "9月"
                    arrayEstimatePeriodTitle(6, 0) = "全体"

                    ' 見積期間配列出力
                    myRange.Value = arrayEstimatePeriodTitle
                    ' LineStyle 1 draws a continuous line on every border of the range.
                    myRange.Borders.LineStyle = 1
                    MRComObject(myRange)

                ElseIf type = 2 Then
                    arrayEstimatePeriodTitle(0, 0) = "10月"
                    arrayEstimatePeriodTitle(1, 0) = "11月"
                    arrayEstimatePeriodTitle(2, 0) = "12月"
                    arrayEstimatePeriodTitle(3, 0) = "1月"
                    arrayEstimatePeriodTitle(4, 0) = "2月"
                    arrayEstimatePeriodTitle(5, 0) = "3月"
                    arrayEstimatePeriodTitle(6, 0) = "全体"

                    ' 見積期間配列出力
                    myRange.Value = arrayEstimatePeriodTitle
                    myRange.Borders.LineStyle = 1
                    MRComObject(myRange)

                Else
                    MRComObject(myRange)
                End If

                '-----------------------------------------------------------------
                ' 見積額の設定
                '--------------------------------------------------------------------------------
                ' 見出しの配列生成
                ReDim ratio_title(0, 1)

                ' A two-dimensional array fills a multi-cell range in one assignment; a (0,1)
                ' array fills one row across two columns. For a type other than 1 to 3 the label
                ' cell stays empty.
                If type = 1 Then
                    ratio_title(0, 0) = "上半期見積額"
                ElseIf type = 2 Then
                    ratio_title(0, 0) = "下半期見積額"
                ElseIf type = 3 Then
                    ratio_title(0, 0) = "任意月見積額"
                End If

                ' estimateMoney lands in B2, which every ratio formula in column C divides by.
                ratio_title(0, 1) = estimateMoney

                myRange = myWK.Range("A2:B2")
                myRange.Value = ratio_title

                ' 数値フォーマットの設定と罫線の設定
                ' 見積額
                myRange.NumberFormat = "#,##0"
                myRange.NumberFormatLocal = "#,##0"
                ' 罫線設定
                myRange.Borders.LineStyle = 1

                MRComObject(myRange)

                ' The same array is reused for the headers above the amount and ratio columns.
                myRange = myWK.Range("B4:C4")

                ratio_title(0, 0) = "受注金額"
                ratio_title(0, 1) = "受注率"

                myRange.Value = ratio_title
                ' 罫線設定
                myRange.Borders.LineStyle = 1
                MRComObject(myRange)

                '-----------------------------------------------------------------
                ' 見積期間と見積額のセット
                '-----------------------------------------------------------------
                ' 実績の設定
                '-----------------------------------------------------------------
                ReDim estimate_period_money(6, 0)

                ' Seven values match A5:A11: six monthly amounts read by month-named column from
                ' the first data row, and a total formula summing B5:B10. An empty table makes
                ' Rows(0) throw, which ends in the Catch block and -1.
                If type = 1 Then
                    strChartTitle = "月度別 上半期受注率"
                    strSheetName = "月度別 上半期受注率"
                    row_count = 5

                    '------------------------------------------------------------------------
                    ' 見積金額の数式作成
                    myRange = myWK.Range("B5:B11")

                    estimate_period_money(0, 0) = ds_list.Tables(0).Rows(0)("4月")
                    estimate_period_money(1, 0) = ds_list.Tables(0).Rows(0)("5月")
                    estimate_period_money(2, 0) = ds_list.Tables(0).Rows(0)("6月")
                    estimate_period_money(3, 0) = ds_list.Tables(0).Rows(0)("7月")
                    estimate_period_money(4, 0) = ds_list.Tables(0).Rows(0)("8月")
                    estimate_period_money(5, 0) = ds_list.Tables(0).Rows(0)("9月")
                    estimate_period_money(6, 0) = "=SUM(B5:B10)"

                ElseIf type = 2 Then
                    strChartTitle = "月度別 下半期受注率"
                    strSheetName = "月度別 下半期受注率"
                    row_count = 5

                    myRange = myWK.Range("B5:B11")

                    estimate_period_money(0, 0) = ds_list.Tables(0).Rows(0)("10月")
                    estimate_period_money(1, 0) = ds_list.Tables(0).Rows(0)("11月")
                    estimate_period_money(2, 0) = ds_list.Tables(0).Rows(0)("12月")
                    estimate_period_money(3, 0) = ds_list.Tables(0).Rows(0)("1月")
                    estimate_period_money(4, 0) = ds_list.Tables(0).Rows(0)("2月")
                    estimate_period_money(5, 0) = ds_list.Tables(0).Rows(0)("3月")
                    estimate_period_money(6, 0) = "=SUM(B5:B10)"

                ElseIf type = 3 Then
                    ' 任意月の見積額を追記
                    strChartTitle = "月度別 受注率（" & start_year & "/" & start_month & "～" & end_year & "/" & end_month & "）"
                    strSheetName = "月度別 受注率"

                    Dim countDate As Integer

                    ' countDate is a six-digit yyyyMM number; a month below 10 gets a leading
                    ' zero, so month 4 of year Y becomes Y04 rather than a five-digit Y4.
                    If start_month < 10 Then
                        countDate = CInt(start_year & "0" & start_month)
                    Else
                        countDate = CInt(start_year & start_month)
                    End If

                    ' row_countは、終了年度と開始年度を求めて合計する
                    row_count = (end_year - start_year) * 12
                    ' row_countに不足している分を追加
                    row_count = row_count + (end_month - start_month)

                    ' 終了年度と開始月･終了月を基に、中間年月を出力する
                    ReDim estimate_period_money(row_count + 1, 1)
                    ' The number is formatted as yyyy/MM/01 and parsed, giving the first day of
                    ' the start month; AddMonths then steps from there.
                    workDate = Date.Parse(Format(countDate, "0000/00/'01'"))

                    ' row_count is the index of the last month, so the loop covers row_count+1
                    ' months and the array keeps one extra row for the total. Example: start month
                    ' 11 of year Y, end month 2 of Y+1 gives 12 + (2 - 11) = 3, so indices 0 to 3
                    ' cover months 11, 12, 1 and 2.
                    For countRecord = 0 To (row_count) Step 1

                        strYYYY_MM = workDate.ToString("yyyyMM")

                        ' Label is the four-digit year, 年, the zero-padded month and 月, taken from
                        ' the yyyyMM text.
                        estimate_period_money(countRecord, 0) = Mid(strYYYY_MM, 1, 4) & "年" & Mid(strYYYY_MM, 5, 2) & "月"
                        ' Months with no matching data row keep an amount of 0.
                        estimate_period_money(countRecord, 1) = "0"

                        If ds_list.Tables(0).Rows.Count > 0 Then

                            For countRecord2 = 0 To ds_list.Tables(0).Rows.Count - 1

                                ' Every data row is scanned for each month; if several rows share
                                ' a key, the last one wins.
                                If ds_list.Tables(0).Rows(countRecord2)(0) = strYYYY_MM Then
                                    estimate_period_money(countRecord, 1) = ds_list.Tables(0).Rows(countRecord2)(1)
                                End If

                            Next
                        End If

                        workDate = workDate.AddMonths(1)

                    Next
                    ' 全体部分(row_count+1)
                    estimate_period_money((row_count + 1), 0) = "全体"
                    ' The total row sits just below the last month; in the example, row_count 3
                    ' puts months in rows 5 to 8 and the total in row 9 with =SUM(B5:B8).
                    estimate_period_money((row_count + 1), 1) = "=SUM(B5:B" & 5 + row_count & ")"

                    ' Two columns wide because type 3 writes label and amount pairs at once; types
                    ' 1 and 2 keep the B5:B11 range chosen above.
                    myRange = myWK.Range("A5:B" & 5 + row_count + 1)

                End If

                myRange.Borders.LineStyle = 1
                ' 見積金額の設定
                myRange.Value = estimate_period_money

                If type = 3 Then
                    ' Narrowed to the amount column so the number format does not touch the month
                    ' labels.
                    myRange = myWK.Range("B5:B" & 5 + row_count + 1)
                End If

                myRange.NumberFormat = "#,##0"
                myRange.NumberFormatLocal = "#,##0"

                MRComObject(myRange)

                '-----------------------------------------------------------------
                ' 率の設定　（計算式をセット）
                '-----------------------------------------------------------------

                ' 任意月の場合
                If type = 3 Then

                    ' Formulas go into column 0 of the two-column array; the target range is one
                    ' column wide, so only that column reaches the sheet. One formula per month
                    ' plus one for the total row.
                    myRange = myWK.Range("C5:C" & 5 + row_count + 1)
                    ' 受注率の作成
                    For countRecord = 0 To row_count + 1

                        ' A zero amount yields 0 without dividing; otherwise the amount is divided
                        ' by the estimate in B2, e.g. 300000 against 1000000 shows 30.0%.
                        estimate_period_money(countRecord, 0) = "=IF(B" & countRecord + 5 & "=0,0,B" & countRecord + 5 & "/B2)"

                    Next

                Else
                    myRange = myWK.Range("C5:C11")
                    estimate_period_money(0, 0) = "=IF(B5=0,0,B5/B2)"
                    estimate_period_money(1, 0) = "=IF(B6=0,0,B6/B2)"
                    estimate_period_money(2, 0) = "=IF(B7=0,0,B7/B2)"
                    estimate_period_money(3, 0) = "=IF(B8=0,0,B8/B2)"
                    estimate_period_money(4, 0) = "=IF(B9=0,0,B9/B2)"
                    estimate_period_money(5, 0) = "=IF(B10=0,0,B10/B2)"
                    estimate_period_money(6, 0) = "=IF(B11=0,0,B11/B2)"

                End If
                ' 比率金額の設定
                myRange.Value = estimate_period_money
                myRange.NumberFormat = "0.0%"
                myRange.NumberFormatLocal = "0.0%"
                MRComObject(myRange)

                '-----------------------------------------------------------------
                ' グラフの設定
                '-----------------------------------------------------------------

                ' シートグラフの設定
                myChartObjects = myWK.ChartObjects
                ' グラフデフォルト位置
                myChartObject = myChartObjects.Add(200, 90, 600, 400)

                If type = 3 Then
                    ' A union of the label and ratio columns that skips the amounts in B, so the
                    ' chart plots ratios only, with the month labels and the total row as
                    ' categories.
                    myRange = myWK.Range("A5:A" & 5 + row_count + 1 & ",C5:C" & 5 + row_count + 1)
                Else
                    myRange = myWK.Range("A5:A11,C5:C11")
                End If
                myRange.Borders.LineStyle = 1

                '------------------------------------------------------------------
                ' 棒グラフの設定

                ' プロット対象
                myChart = myChartObject.Chart   ' グラフオブジェクト取得

                With myChart
                    .ChartArea.Font.Size = 9

                    ' 2 plots by columns, giving a single series taken from column C.
                    .SetSourceData(myRange, 2)
                    MRComObject(myRange)
                    .HasLegend = False   ' 凡例なし
                    .ChartType = 51      ' 集合縦棒グラフ
                    ' タイトルの設定
                    .HasTitle = True
                    ' xAxis is used here for the chart title object, not an axis.
                    xAxis = .ChartTitle
                    xAxis.Text = strChartTitle
                    MRComObject(xAxis)
                    ' データラベル（値）の表示
                    .ApplyDataLabels(2)
                    SeriesCollection1 = .SeriesCollection(1)
                    SeriesCollection1.ApplyDataLabels(2)
                    MRComObject(SeriesCollection1)
                    myAxes = myChart.Axes
                    ' Item 2 is the value axis; ratios are fractions, so ticks every 0.1 up to 1
                    ' read as 10% steps up to 100%.
                    yAxis = myAxes.Item(2)
                    With yAxis
                        ' メモリ:0.1
                        .MajorUnit = 0.1
                        ' 最大値:1
                        .MaximumScale = 1
                    End With
                    MRComObject(yAxis)
                    MRComObject(myAxes)
                End With
                MRComObject(myChart)
                MRComObject(myChartObject)
                MRComObject(myChartObjects)

                ' アラートを非表示にする
                myXApplication.DisplayAlerts = False
                ' 同一のファイル名がある場合は、自動的に上書きする（メッセージ非表示のため）
                myWK.SaveAs(filename, FileType)
                ' アラートを表示するに戻す
                myXApplication.DisplayAlerts = True
                MRComObject(myWK)
                MRComObject(myWorksheets)
                ' Closed without saving, since SaveAs has already written the file.
                myWorkbook.Close(False)
                MRComObject(myWorkbook)
                MRComObject(myWorkbooks)
                myXApplication.Quit()
                MRComObject(myXApplication)
                System.GC.Collect()

            Catch ex As Exception
                ' Only the exception message is logged; the objects are then released in the same
                ' order as on the normal path.
                Dim objLog As New clsLog

                objLog.outErrLog(ex.Message)

                MRComObject(myChart)
                MRComObject(myChartObject)
                MRComObject(myChartObjects)
                MRComObject(myWK)
                MRComObject(myWorksheets)
                ' The workbook is closed only if Add succeeded, since earlier failures leave it
                ' Nothing.
                If myWorkbook IsNot Nothing Then myWorkbook.Close(False)
                MRComObject(myWorkbook)
                MRComObject(myWorkbooks)
                myXApplication.Quit()
                MRComObject(myXApplication)
                System.GC.Collect()

                ' Every failure inside the Try reports -1, the same value as a missing file type.
                outputOrderRatioGraph = -1

            End Try

        End If

    End Function

End Class
