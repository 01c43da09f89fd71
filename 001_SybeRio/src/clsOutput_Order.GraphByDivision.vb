' Builds an Excel workbook with a labelled column chart from the first two columns of the
' DataSet's first table, saves it, and shuts Excel down. Labels go in column A and values in
' column B from row 6, followed by a "全体" row holding a SUM formula. ratiotype picks the number
' format and, for 1, a percentage axis. Each COM object is passed to MRComObject once used, and
' Excel is quit on both the success and error paths.
Option Strict Off
Option Explicit On

Imports SybeRio.ReportDS

Partial Public Class clsOutput_Order

    '棒グラフ

    Public Function outputGraphByDiv(ByVal graphname As String, _
                                     ByVal ds_list As DataSet, _
                                     ByVal ratiotype As Integer, _
                                     ByVal filename As String, _
                                     ByVal sheetname As String) _
                                     As Integer

        System.GC.Collect()

        'Excelの種類を判断
        Dim xlsType As Integer = getExcelFileType()
        ' A result of -1 from getExcelFileType ends the call before Excel is started, so there is
        ' nothing to release.
        If xlsType = -1 Then
            Return -1
        End If

        Dim xlApp As Object 'Excelアプリケーション
        Dim xlBooks As Object 'ワークブック
        Dim xlBook As Object 'ワークブック
        Dim xlSheets As Object 'ワークシート
        Dim xlSheet As Object 'ワークシート


        xlApp = CreateObject("Excel.Application")
        xlBooks = Nothing
        xlBook = Nothing
        xlSheets = Nothing
        xlSheet = Nothing

        Try
            xlBooks = xlApp.Workbooks
            xlBook = xlBooks.Add() 'ブックの新規作成
            xlSheets = xlBook.Worksheets
            xlSheet = xlSheets.Item(1) 'シートを選択する
            xlSheet.Name = sheetname 'シートの名前を設定
            xlApp.Visible = False 'Excelを非表示


            ' The arrays are two-dimensional with one column so that assigning one to a column
            ' Range writes every row in a single call; with 3 rows they are sized (0 To 2, 0 To 0)
            ' and fill A6:A8 and B6:B8.
            Dim vData1(0, 0) As String

            Dim vData2(0, 0) As Double
            ReDim vData1(ds_list.Tables(0).Rows.Count - 1, 0)
            ReDim vData2(ds_list.Tables(0).Rows.Count - 1, 0)
            For i As Integer = 0 To ds_list.Tables(0).Rows.Count - 1
                vData1(i, 0) = ds_list.Tables(0).Rows(i).Item(0)
                ' With Option Strict Off the second column is converted to Double implicitly, so a
                ' value that cannot convert throws and goes to the Catch block.
                vData2(i, 0) = ds_list.Tables(0).Rows(i).Item(1)
            Next

            Dim xlcells As Object
            xlcells = xlSheet.Range("A6:A" & 6 + ds_list.Tables(0).Rows.Count - 1)
            xlcells.Value = vData1
            MRComObject(xlcells)

            xlcells = xlSheet.Range("B6:B" & 6 + ds_list.Tables(0).Rows.Count - 1)
            xlcells.Value = vData2
            ' Any other ratiotype leaves column B in its default format and the value axis
            ' unscaled.
            If ratiotype = 0 Then
                xlcells.NumberFormat = "#,##0"
                xlcells.NumberFormatLocal = "#,##0"
            ElseIf ratiotype = 1 Then
                xlcells.NumberFormat = "0.0%"
                xlcells.NumberFormatLocal = "0.0%"
            End If
            MRComObject(xlcells)

            ' グラフオブジェクトを取得する
            Dim xlcharts As Object = xlSheet.ChartObjects

            ' グラフの位置を指定する
            Dim xlchart As Object = xlcharts.Add(200, 90, 600, 400)
            '合計行の見出しをセット
            xlcells = xlSheet.Cells(6 + ds_list.Tables(0).Rows.Count, 1)
            xlcells.Value = "全体"
            MRComObject(xlcells)
            '合計の数式をセット
            xlcells = xlSheet.Cells(6 + ds_list.Tables(0).Rows.Count, 2)
            xlcells.Value = "=sum(B6:B" & 6 + ds_list.Tables(0).Rows.Count - 1 & ")"
            MRComObject(xlcells)

            ' This range includes the total row (row 9 for 3 data rows), so the chart also plots a
            ' "全体" bar next to the divisions.
            xlcells = xlSheet.Range("A6:B" & 6 + ds_list.Tables(0).Rows.Count)
            xlcells.Borders.LineStyle = 1

            Dim xlchart2 As Object = xlchart.Chart
            Dim xlTitle As Object
            Dim xlSeries As Object

            With xlchart2
                .ChartArea.Font.Size = 9
                '1系列目のデータ範囲
                .SetSourceData(xlcells, 2)
                MRComObject(xlcells)
                .HasLegend = False ' 凡例なし
                .ChartType = 51 'xlColumnClustered
                'タイトル
                .HasTitle = True
                xlTitle = .ChartTitle
                xlTitle.Text = graphname
                MRComObject(xlTitle)

                .ApplyDataLabels(2) 'xlDataLabelsShowValue

                'データラベル
                xlSeries = .SeriesCollection(1)
                xlSeries.ApplyDataLabels(2) 'xlDataLabelsShowValue
                MRComObject(xlSeries)

                '数字軸目盛設定
                If ratiotype = 1 Then
                    Dim xlAxes As Object
                    Dim xlAxis As Object

                    xlAxes = xlchart2.Axes
                    xlAxis = xlAxes.Item(2) '数字軸を取得
                    With xlAxis
                        '目盛間隔と最大値の設定
                        .MajorUnit = 0.1
                        .MaximumScale = 1
                    End With
                    MRComObject(xlAxis)
                    MRComObject(xlAxes)
                End If

            End With
            MRComObject(xlchart2)
            MRComObject(xlchart)
            MRComObject(xlcharts)

            '警告メッセージを出さない設定
            xlApp.DisplayAlerts = False
            'ファイルを出力し、終了
            xlSheet.SaveAs(filename, xlsType)
            ' Alerts were switched off above so that SaveAs replaces an existing file of the same
            ' name without prompting; they are restored here.
            xlApp.DisplayAlerts = True
            MRComObject(xlSheet)
            MRComObject(xlSheets)
            xlBook.Close(False) 'ブックを閉じる
            MRComObject(xlBook)
            MRComObject(xlBooks)
            xlApp.Quit() 'Excelを終了
            MRComObject(xlApp)
            ' Forcing a collection after the releases lets leftover runtime wrappers be finalized
            ' so the Excel process can end.
            System.GC.Collect()

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message)
            MRComObject(xlSheet) 'オブジェクトの解放を忘れない
            MRComObject(xlSheets)
            xlBook.Close(False) 'ブックを閉じる
            MRComObject(xlBook)
            MRComObject(xlBooks)
            xlApp.Quit() 'Excelを終了
            MRComObject(xlApp)
            System.GC.Collect()
            ' Only the failure path assigns the return value; success falls through and returns
            ' the Integer default of 0.
            outputGraphByDiv = -1
        End Try

    End Function

End Class
