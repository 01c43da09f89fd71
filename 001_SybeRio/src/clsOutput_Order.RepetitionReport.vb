' Builds and saves an Excel workbook through late-bound COM automation, which is why Option Strict
' is off. Column A lists each fiscal year from the dataset's first to last SYS_YEAR row, and
' column B holds a year-ordinal label for each. A total row and a clustered column chart over that
' range follow, and the workbook is saved in the format chosen by getExcelFileType. Each COM
' reference is released with MRComObject and Excel is quit on both the success and exception
' paths. Success returns the Integer default of 0; failure returns -1.
Option Strict Off
Option Explicit On

Imports SybeRio.mdl_Common

Partial Public Class clsOutput_Order

    '=======================================================================
    '   受注一覧　繰返/単年度累計　を出力(Graph)
    '   引数　：graphname    : グラフタイトル
    '           ds_list      : 表示するdataset
    '           ratiotype    : 表示タイプ（0->実数 1->%）
    '           filename     : 保存ファイル名
    '           sheetname    : Sheetname
    '   戻り値：0->正常 -1->異常
    '=======================================================================
    Function outputRepetitionReport(ByVal graphname As String, ByVal ds_list As DataSet, ByVal ratiotype As Integer, ByVal filename As String, ByVal sheetname As String) As Integer
        Dim objExcel As Object               'Excel.Application オブジェクト
        Dim objBooks As Object
        Dim objBook As Object                'Excel.Workbook オブジェクト
        Dim objSheet As Object               'Excel.Worksheet オブジェクト
        Dim objSheets As Object               'Excel.Worksheet オブジェクト
        Dim objs As Object
        Dim Chart As Object
        Dim objChart As Object
        Dim strarry(,) As String
        Dim y As Integer
        Dim excel_type As Integer

        GC.Collect()

        '選択されたExcelファイルの種別を取得する。返却コードは以下のとおり
        'XLS --> -4143
        'XLSM --> 52
        'XLSX --> 51
        excel_type = getExcelFileType()
        '戻り値が不正
        If excel_type = -1 Then
            ' A -1 file type exits before any Excel instance is started, so nothing needs
            ' releasing here.
            Return -1
        End If


        '▼ Create new instance of the Excel Application Object.

        objExcel = CreateObject("Excel.Application")

        ' Clearing every reference before the Try gives the Catch block a known value for objects
        ' that were never reached.
        objBooks = Nothing
        objBook = Nothing
        objSheets = Nothing
        objSheet = Nothing
        objs = Nothing
        Chart = Nothing
        objChart = Nothing


        Try
            '　Excel.Workbooksの生成
            objBooks = objExcel.Workbooks
            objBook = objBooks.Add

            'Worksheets のコレクションの設定
            objSheets = objBook.Worksheets

            objSheet = objSheets.Item(1)
            objSheet.Name = sheetname
            '暫く非表示
            objExcel.Visible = False

            ReDim strarry(0, 0)
            ' These one-cell arrays are placeholders; both are resized once the year span is
            ' known.
            Dim titlearry(0, 0) As String

            '年度一覧表出力
            Dim count As Integer
            Dim startyear As Integer
            Dim endyear As Integer
            ' The rows are assumed to be ordered by SYS_YEAR. An empty table makes Rows(0) throw,
            ' which is caught and returned as -1.
            count = ds_list.Tables(0).Rows.Count()
            startyear = ds_list.Tables(0).Rows(0)("SYS_YEAR")
            endyear = ds_list.Tables(0).Rows(count - 1)("SYS_YEAR")

            Dim repeatY As Integer
            ' For example, rows for 2018 to 2020 give repeatY = 2, which produces three output
            ' rows.
            repeatY = endyear - startyear

            ' Two-dimensional arrays with one column match the shape of a vertical range, so a
            ' single Value assignment fills it.
            ReDim strarry(repeatY, 0)
            ReDim titlearry(repeatY, 0)

            For y = 0 To repeatY
                strarry(y, 0) = startyear + y & "年度"

                If y = 0 Then
                    titlearry(y, 0) = "当年度"
                Else
                    ' The ordinal is converted to full-width digits. For example, y = 1 gives the
                    ' label for year two.
                    titlearry(y, 0) = StrConv(y + 1, VbStrConv.Wide, 0) & "年目"
                End If
            Next

            Dim rangeobj As Object
            ' The range height comes from the row count while the arrays use the year span. The
            ' two match only when each year appears exactly once with no gaps.
            rangeobj = objSheet.Range("A6:A" & 6 + ds_list.Tables(0).Rows.Count - 1)
            rangeobj.Value = strarry
            MRComObject(rangeobj)
            rangeobj = objSheet.Range("B6:B" & 6 + ds_list.Tables(0).Rows.Count - 1)
            rangeobj.Value = titlearry

            If ratiotype = 0 Then
                ' 実数の場合.
                rangeobj.NumberFormat = "#,##0"
                ' NumberFormatLocal is set as well, so the format holds under a localized Excel.
                rangeobj.NumberFormatLocal = "#,##0"

            ElseIf ratiotype = 1 Then
                ' %の場合.
                rangeobj.NumberFormat = "0.0%"
                rangeobj.NumberFormatLocal = "0.0%"

            End If
            MRComObject(rangeobj)
            objs = objSheet.ChartObjects
            ' The chart is placed at left 200 and top 90, with a width of 600 and a height of 400
            ' points.
            Chart = objs.Add(200, 90, 600, 400)

            '合計を算出
            rangeobj = objSheet.Cells(6 + ds_list.Tables(0).Rows.Count, 1)
            rangeobj.Value = "全体"
            MRComObject(rangeobj)
            rangeobj = objSheet.Cells(6 + ds_list.Tables(0).Rows.Count, 2)
            rangeobj.Value = "=sum(B6:B" & 6 + ds_list.Tables(0).Rows.Count - 1 & ")"
            MRComObject(rangeobj)
            ' This range includes the total row and is reused below as the chart's source data.
            rangeobj = objSheet.Range("A6:B" & 6 + ds_list.Tables(0).Rows.Count)
            rangeobj.Borders.LineStyle = 1

            objChart = Chart.Chart
            objChart.ChartArea.Font.Size = 9

            'SourceData
            objChart.SetSourceData(rangeobj, 2)
            MRComObject(rangeobj)

            'Chartの種類を設定
            objChart.HasLegend = False
            ' The value 51 is a clustered column chart.
            objChart.ChartType = 51

            'タイトルを設定
            objChart.HasTitle = True
            Dim objChartTitle As Object
            objChartTitle = objChart.ChartTitle
            objChartTitle.Text = graphname
            MRComObject(objChartTitle)


            ' The value 2 shows the value as each data label.
            objChart.ApplyDataLabels(2)

            Dim objSeriesCollection As Object
            objSeriesCollection = objChart.SeriesCollection(1)
            objSeriesCollection.ApplyDataLabels(2)
            MRComObject(objSeriesCollection)

            '%の場合は値は「0.0%」になる

            If ratiotype = 1 Then
                Dim objChartAxes As Object
                Dim objChartAxis As Object
                objChartAxes = objChart.Axes
                ' Item 2 is the value axis. For percentages it is fixed from 0 to 100% in 10%
                ' steps.
                objChartAxis = objChartAxes.Item(2)

                With objChartAxis
                    .MajorUnit = 0.1
                    .MaximumScale = 1
                End With

                MRComObject(objChartAxis)
                MRComObject(objChartAxes)
            End If
            MRComObject(objChart)
            MRComObject(Chart)
            MRComObject(objs)

            '保存

            objExcel.DisplayAlerts = False

            ' Alerts are suppressed so that an existing file is overwritten without a prompt. They
            ' are restored right after.
            objSheet.SaveAs(filename, excel_type)
            objExcel.DisplayAlerts = True


            'オブジェクトを開放する
            MRComObject(objSheet)
            MRComObject(objSheets)
            ' Closing with False prevents a second save prompt, since the sheet was already saved.
            objBook.Close(False)
            MRComObject(objBook)
            MRComObject(objBooks)
            objExcel.Quit()
            MRComObject(objExcel)

            GC.Collect() '最後にガーベージコレクションを実行する

        Catch ex As Exception

            ' The error is logged, the same release order as the success path is followed, and the
            ' function then returns -1.
            Dim objLog As New clsLog()
            '例外を出力する
            objLog.outErrLog(ex.Message)
            MRComObject(objChart)
            MRComObject(Chart)
            MRComObject(objs)

            'オブジェクトを開放する
            MRComObject(objSheet)
            MRComObject(objSheets)
            objBook.Close(False)
            MRComObject(objBook)
            MRComObject(objBooks)
            objExcel.Quit()
            MRComObject(objExcel)

            GC.Collect() '最後にガーベージコレクションを実行する
            Return -1

        End Try

    End Function
End Class
