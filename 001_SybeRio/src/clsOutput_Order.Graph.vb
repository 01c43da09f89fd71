' Writes the first table of a DataSet into a new Excel workbook through late-bound COM automation,
' adds a clustered column chart of it, and saves the result to a file. outputGraph drives the
' whole flow. It picks the save format, then opens a hidden Excel instance and copies one label
' column and two value columns into columns A to C starting at row 6. It then appends a total row,
' builds the chart from that range, and saves, closes and quits Excel. COM objects are passed to
' MRComObject once they are no longer needed, and Excel is closed and quit on both the success and
' error paths.
Partial Public Class clsOutput_Order

#Region " Graph XLS出力 "

    '-----------------------------------------------------------------------
    '機能 :   Graph XLS出力
    '
    '引数 :   graphname    :    グラフ名
    '         ds_list      :    データセット
    '         ratiotype    :    判別タイプ
    '         filename     :    出力ファイル名(FullPath+FileName)
    '         sheetname    :    シート名
    '
    '返り値 : 正常:          0
    '         エラー:       -1
    '
    '機能説明 : Graph XLS出力を行う
    '
    '備考 :
    '-----------------------------------------------------------------------
    Public Function outputGraph(ByVal graphname As String, ByVal ds_list As DataSet, ByVal ratiotype As Integer, ByVal filename As String, ByVal sheetname As String) As Integer

        Dim i As Integer

        System.GC.Collect()

        'Excelファイルの形式を取得
        Dim FileType As Integer = getExcelFileType()
        ' A -1 from getExcelFileType returns before any Excel instance exists, so this path needs
        ' no cleanup.
        If FileType = -1 Then Return -1

        'Excelアプリケーションオブジェクトを取得
        Dim xlsApp As Object = CreateObject("Excel.Application")
        ' Each COM reference is kept in its own variable so it can be released one by one, in
        ' reverse order of acquisition, at the end.
        Dim xlsBooks As Object = Nothing
        Dim xlsBook As Object = Nothing
        Dim xlsSheets As Object = Nothing
        Dim xlsSheet As Object = Nothing

        Try
            '新しいブックを作成  
            xlsBooks = xlsApp.Workbooks
            xlsBook = xlsBooks.Add
            xlsSheets = xlsBook.Worksheets
            xlsSheet = xlsSheets.Item(1)
            xlsSheet.Name = sheetname    'シート名は、予め設定する
            xlsApp.Visible = False       '描画を隠す


            '判別タイプが0(数量)の時
            If ratiotype = 0 Then
                ' For quantities, a header row is inserted at index 0 of the caller's own table,
                ' so that table is changed. This header becomes sheet row 6, above the data.
                Dim newRow As DataRow = ds_list.Tables(0).NewRow()      '新しい行移行を準備
                newRow(0) = "" '1つ目の項目
                newRow(1) = "目標" '2つめの項目
                newRow(2) = "実績" '3つめの項目
                ds_list.Tables(0).Rows.InsertAt(newRow, 0) '最上部に挿入
            End If


            Dim items(0, 0) As String
            Dim obj1(0, 0) As Object
            Dim obj2(0, 0) As Object

            ' Each array is sized rows × 1 to match a single-column range, e.g. 5 rows give
            ' items(4,0) for A6:A10.
            ReDim items(ds_list.Tables(0).Rows.Count - 1, 0)
            ReDim obj1(ds_list.Tables(0).Rows.Count - 1, 0)
            ReDim obj2(ds_list.Tables(0).Rows.Count - 1, 0)

            For i = 0 To ds_list.Tables(0).Rows.Count - 1
                items(i, 0) = ds_list.Tables(0).Rows(i)(0)
                ' Table column 1 goes to obj2 (column B, target) and column 2 to obj1 (column C,
                ' actual), so the table needs at least three columns.
                obj2(i, 0) = ds_list.Tables(0).Rows(i)(1)
                obj1(i, 0) = ds_list.Tables(0).Rows(i)(2)
            Next

            '項目
            Dim vrint As Object = xlsSheet.Range("A6:A" & 6 + ds_list.Tables(0).Rows.Count - 1)
            vrint.Value = items
            MRComObject(vrint)

            '目標
            vrint = xlsSheet.Range("B6:B" & 6 + ds_list.Tables(0).Rows.Count - 1)
            vrint.Value = obj2

            If ratiotype = 0 Then   '数値の時
                vrint.NumberFormat = "#,##0"
                vrint.NumberFormatLocal = "#,##0"
            ElseIf ratiotype = 1 Then 'パーセントの時
                vrint.NumberFormat = "0.0%" '%にする
                vrint.NumberFormatLocal = "0.0%" '%にする
            End If

            MRComObject(vrint)

            '実績
            vrint = xlsSheet.Range("C6:C" & 6 + ds_list.Tables(0).Rows.Count - 1)
            vrint.Value = obj1

            If ratiotype = 0 Then   '数値の時
                vrint.NumberFormat = "#,##0"
                vrint.NumberFormatLocal = "#,##0"
            ElseIf ratiotype = 1 Then 'パーセントの時
                vrint.NumberFormat = "0.0%" '%にする
                vrint.NumberFormatLocal = "0.0%" '%にする
            End If

            MRComObject(vrint)

            Dim graphs As Object = xlsSheet.ChartObjects     'グラフオブジェクトを参照
            ' Adds the chart at left 200, top 90, width 600 and height 400, measured in points.
            Dim chrt1 As Object = graphs.Add(200, 90, 600, 400)  '初期位置を指定して追加 

            '全体
            vrint = xlsSheet.Cells(6 + ds_list.Tables(0).Rows.Count, 1)
            vrint.Value = "全体"
            MRComObject(vrint)

            '合計複数
            vrint = xlsSheet.Cells(6 + ds_list.Tables(0).Rows.Count, 2)
            vrint.Value = "=sum(B6:B" & (6 + ds_list.Tables(0).Rows.Count - 1) & ")"
            MRComObject(vrint)

            ' For percentages, column C gets no total.
            If ratiotype = 0 Then
                '合計複数
                vrint = xlsSheet.Cells(6 + ds_list.Tables(0).Rows.Count, 3)
                vrint.Value = "=sum(C6:C" & (6 + ds_list.Tables(0).Rows.Count - 1) & ")"
                MRComObject(vrint)
            End If

            ' The range includes the total row, so "全体" is charted too. With 5 rows and ratiotype
            ' 0 the range is A6:C11.
            If ratiotype = 0 Then
                vrint = xlsSheet.Range("A6:C" & 6 + ds_list.Tables(0).Rows.Count) 'その範囲を指定     
            Else
                vrint = xlsSheet.Range("A6:B" & 6 + ds_list.Tables(0).Rows.Count) 'その範囲を指定     
            End If

            '罫線を設定
            vrint.Borders.LineStyle = 1
            '-----------------------------------------

            Dim chrtobj As Object = chrt1.Chart              'グラフの参照
            With chrtobj
                .ChartArea.Font.Size = 9

                ' PlotBy 2 (by columns) makes each value column one series, with column A as the
                ' categories.
                .SetSourceData(vrint, 2)   'データを設定

                MRComObject(vrint)

                .HasLegend = False 'グラフの凡例を非表示にする

                'グラフの種類を設定
                .ChartType = 51 '51:xlColumnClustered

                '凡例を表示する
                If ratiotype = 0 Then
                    .HasLegend = True 'グラフの凡例を表示にする
                End If
                .HasTitle = True 'グラフのタイトル表示
                Dim title As Object = .ChartTitle 'タイトルを操作するためのChartTitleオブジェクトを得る
                title.Text = graphname 'タイトルの内容を設定へ
                MRComObject(title)

                ' Type 2 labels each point with its value.
                .ApplyDataLabels(2)  'データラベルを追加

                Dim oSC As Object = .SeriesCollection(1)
                oSC.ApplyDataLabels(2)
                MRComObject(oSC)

                ' For percentages, the value axis (index 2) is fixed to a top of 100% with 10%
                ' steps.
                If ratiotype = 1 Then
                    Dim objAxis As Object = chrtobj.Axes
                    Dim objValueAxis As Object = objAxis.item(2)
                    With objValueAxis
                        .MajorUnit = 0.1
                        .MaximumScale = 1
                    End With
                    MRComObject(objValueAxis)

                    MRComObject(objAxis)
                End If
            End With
            MRComObject(chrtobj)
            MRComObject(chrt1)
            MRComObject(graphs)

            ' With alerts off, SaveAs overwrites an existing file without a prompt that the hidden
            ' instance could not show.
            xlsApp.DisplayAlerts = False
            xlsSheet.SaveAs(filename, FileType)
            xlsApp.DisplayAlerts = True

            MRComObject(xlsSheet)
            MRComObject(xlsSheets)
            ' Close(False) discards unsaved changes; the file has already been written.
            xlsBook.Close(False) : MRComObject(xlsBook)
            MRComObject(xlsBooks)
            xlsApp.Quit() : MRComObject(xlsApp)

            System.GC.Collect()

        Catch ex As Exception
            ' Only the message is logged; the caller just sees -1.
            Dim objLog As New clsLog
            objLog.outErrLog(ex.Message) 'エラーログ出力

            MRComObject(xlsSheet)
            MRComObject(xlsSheets)
            xlsBook.Close(False) : MRComObject(xlsBook)
            MRComObject(xlsBooks)
            xlsApp.Quit() : MRComObject(xlsApp)

            System.GC.Collect()

            Return -1
        End Try

    End Function

#End Region

End Class
