' Builds an order-amount chart workbook in a hidden Excel instance driven through late-bound COM,
' then saves it to filename and returns -1 on failure. The month layout depends on type: 1 is
' April to September, 2 is October to March (both read from the first row of the first table), and
' 3 is an arbitrary year-month span matched against rows whose first column holds yyyyMM. Cells
' are written, a total row is appended, and a chart is built over the bordered range. Each COM
' reference is passed to MRComObject once it is no longer needed, and the Catch block repeats the
' same teardown.
Partial Public Class clsOutput_Order

    ' 受注集計グラフ出力
    Public Function outputOrderMoneyGraph(ByVal type As Integer, ByVal graphname As String, ByVal ds_list As DataSet, ByVal start_year As Integer, ByVal start_month As Integer, ByVal end_year As Integer, ByVal end_month As Integer, ByVal filename As String, ByVal sheetname As String) As Integer

        '  type              [I/ ]: 種別

        Dim DnObject As Object
        Dim WB, WS, RNG, CHT, ChtObje, ChtObjects, ChtFrame, ChtGraph, dnTarget, AxTitle
        Dim rowCount As Integer
        ' Holds the sentinel -1 until getExcelFileType returns a value, which is later passed to
        ' SaveAs as the file format.
        Dim excel_type As Integer = -1

        ' 強制的にガベージコレクション
        System.GC.Collect()

        ' EXCEL出力用のExcelファイルのファイル形式を取得する
        excel_type = getExcelFileType()

        ' ファイル形式が取得できない場合は処理を行わない
        If excel_type = -1 Then
            ' Else節の方に改行を入れると、インデントが１つ下がって読みづらく、 
            ' このインデントを元に戻すためには大量のスペースをいれる必要がある為、 
            ' Else節の方に改行を入れない。 
            Return -1
        Else

            ' エクセルオブジェクト定義
            DnObject = CreateObject("Excel.Application")
            ' Reset to Nothing before the Try so the Catch block can refer to every one of them,
            ' even those not yet assigned.
            WB = Nothing
            CHT = Nothing
            WS = Nothing
            ChtObje = Nothing
            ChtObjects = Nothing
            ChtFrame = Nothing
            ChtGraph = Nothing
            Try
                ' ファイル作成
                WB = DnObject.Workbooks
                CHT = WB.Add()

                WS = CHT.Worksheets
                ' The first worksheet of the new book holds both the data table and the chart.
                ChtObje = WS.Item(1)

                ChtObje.Name = sheetname
                DnObject.Visible = False

                ' A 6×1 two-dimensional array lets a single Value assignment fill A5:A10 as one
                ' column.
                Dim axName(5, 0) As Object
                RNG = ChtObje.Range("A5:A10")
                If type = 1 Then
                    axName(0, 0) = "4月"
                    axName(1, 0) = "5月"
                    axName(2, 0) = "6月"
                    axName(3, 0) = "7月"
                    axName(4, 0) = "8月"
                    axName(5, 0) = "9月"
                ElseIf type = 2 Then
                    axName(0, 0) = "10月"
                    axName(1, 0) = "11月"
                    axName(2, 0) = "12月"
                    axName(3, 0) = "1月"
                    axName(4, 0) = "2月"
                    axName(5, 0) = "3月"
                End If
                RNG.Value = axName
                MRComObject(RNG)

                Dim amount(5, 0) As Object

                If type = 1 Then
                    ' 5 is the last zero-based index, so data fills rows 5 to 10 and the total row
                    ' later lands on row 11.
                    rowCount = 5
                    RNG = ChtObje.Range("B5:B10")
                    amount(0, 0) = ds_list.Tables(0).Rows(0).Item("4月")
                    amount(1, 0) = ds_list.Tables(0).Rows(0).Item("5月")
                    amount(2, 0) = ds_list.Tables(0).Rows(0).Item("6月")
                    amount(3, 0) = ds_list.Tables(0).Rows(0).Item("7月")
                    amount(4, 0) = ds_list.Tables(0).Rows(0).Item("8月")
                    amount(5, 0) = ds_list.Tables(0).Rows(0).Item("9月")

                ElseIf type = 2 Then
                    rowCount = 5
                    RNG = ChtObje.Range("B5:B10")
                    amount(0, 0) = ds_list.Tables(0).Rows(0).Item("10月")
                    amount(1, 0) = ds_list.Tables(0).Rows(0).Item("11月")
                    amount(2, 0) = ds_list.Tables(0).Rows(0).Item("12月")
                    amount(3, 0) = ds_list.Tables(0).Rows(0).Item("1月")
                    amount(4, 0) = ds_list.Tables(0).Rows(0).Item("2月")
                    amount(5, 0) = ds_list.Tables(0).Rows(0).Item("3月")
                ElseIf type = 3 Then
                    ' 開始年月・終了年月の月数を足す
                    Dim tmp_start_month As Integer
                    Dim tmp_end_month As Integer
                    Dim dateFrom As Date
                    Dim dateTemp As String
                    Dim j As Integer

                    ' 開始年月・終了年月を数値化
                    If start_month < 10 Then
                        ' String concatenation is converted to Integer, so year 2023 and month 4
                        ' give 202304.
                        tmp_start_month = start_year & "0" & start_month
                    Else
                        tmp_start_month = start_year & start_month
                    End If

                    If end_month < 10 Then
                        tmp_end_month = end_year & "0" & end_month
                    Else
                        tmp_end_month = end_year & end_month
                    End If


                    ' 配列サイズ設定用
                    rowCount = (end_year - start_year) * 12
                    rowCount = rowCount + (end_month - start_month)

                    ' Column 0 holds the year-month label and column 1 holds the amount, matching
                    ' the two-column range A:B.
                    ReDim amount(rowCount, 1)

                    ' 配列に開始年月〜終了年月を月別にセット
                    dateFrom = Date.Parse(Format(tmp_start_month, "0000/00/'01'"))

                    Dim i As Integer
                    For i = 0 To rowCount Step 1

                        dateTemp = dateFrom.ToString("yyyyMM")

                        ' Splits the yyyyMM text into a label such as "2023年11月".
                        amount(i, 0) = Mid(dateTemp, 1, 4) & "年" & Mid(dateTemp, 5, 2) & "月"
                        ' A month with no matching row keeps "0".
                        amount(i, 1) = "0"

                        If ds_list.Tables(0).Rows.Count > 0 Then
                            For j = 0 To ds_list.Tables(0).Rows.Count - 1
                                ' Each month scans every row, so when several rows carry the same
                                ' yyyyMM the last one wins.
                                If ds_list.Tables(0).Rows(j).Item(0) = dateTemp Then
                                    amount(i, 1) = ds_list.Tables(0).Rows(j).Item(1)
                                End If
                            Next
                        End If

                        dateFrom = dateFrom.AddMonths(1)

                    Next

                    ' 出力範囲
                    RNG = ChtObje.Range("A5:B" & 5 + rowCount)

                End If

                ' Types 1 and 2 write into B5:B10, while type 3 writes labels and amounts together
                ' into A:B.
                RNG.Value = amount

                ' Narrows the range so that the number format applies only to the amount column,
                ' not the labels.
                If type = 3 Then
                    ' 金額欄
                    RNG = ChtObje.Range("B5:B" & 5 + rowCount)
                End If

                ' 金額コンマ区切り
                RNG.NumberFormat = "#,##0"
                RNG.NumberFormatLocal = "#,##0"
                MRComObject(RNG)

                ' グラフ領域追加
                ChtObjects = ChtObje.ChartObjects
                ' Places the chart at left 200 and top 90 points, 600 by 400 in size, beside the
                ' table.
                ChtFrame = ChtObjects.Add(200, 90, 600, 400)

                ' 合計欄セット
                RNG = ChtObje.Cells(5 + rowCount + 1, 1)
                RNG.Value = "全体"
                MRComObject(RNG)
                RNG = ChtObje.Cells(5 + rowCount + 1, 2)
                RNG.Value = "=sum(B5:B" & 5 + rowCount & ")"
                MRComObject(RNG)

                ' 罫線
                RNG = ChtObje.Range("A5:B" & 5 + rowCount + 1)
                RNG.Borders.LineStyle = 1

                ChtGraph = ChtFrame.Chart

                With ChtGraph
                    ' グラフの文字サイズを変える
                    .ChartArea.Font.Size = 9

                    ' 2 plots series by columns, so column A supplies the categories and column B
                    ' the values.
                    .SetSourceData(RNG, 2)
                    MRComObject(RNG)

                    ' 凡例は表示しない
                    .HasLegend = False

                    ' 2-D集合棒グラフ
                    .ChartType = 51

                    ' グラフ区分名
                    .HasTitle = True
                    dnTarget = .ChartTitle
                    dnTarget.Text = graphname
                    MRComObject(dnTarget)

                    ' データラベルを表示する
                    .ApplyDataLabels(2)

                    'データラベルを表示する設定をする
                    AxTitle = .SeriesCollection(1)
                    AxTitle.ApplyDataLabels(2)

                    MRComObject(AxTitle)
                End With
                MRComObject(ChtGraph)
                MRComObject(ChtFrame)
                MRComObject(ChtObjects)

                ' Suppressing alerts lets SaveAs overwrite an existing file without a prompt.
                DnObject.DisplayAlerts = False

                ' グラフ保存
                ChtObje.SaveAs(filename, excel_type)
                DnObject.DisplayAlerts = True

                MRComObject(ChtObje)

                MRComObject(WS)

                ' ブックを閉じる
                CHT.Close(False)
                MRComObject(CHT)
                MRComObject(WB)

                ' ファイル出力用Excelのプロセスを閉じる
                DnObject.Quit()
                MRComObject(DnObject)

                ' 強制的にガベージコレクション
                System.GC.Collect()

            Catch ex As Exception
                ' エラーが発生した為、ログに出力する
                Dim clsLog As New clsLog
                ' Only the exception message is logged; the teardown below mirrors the success
                ' path.
                clsLog.outErrLog(ex.Message)

                MRComObject(ChtGraph)
                MRComObject(ChtFrame)
                MRComObject(ChtObjects)
                MRComObject(ChtObje)

                MRComObject(WS)

                ' ブックを閉じる
                CHT.Close(False)
                MRComObject(CHT)
                MRComObject(WB)

                ' ファイル出力用Excelのプロセスを閉じる
                DnObject.Quit()
                MRComObject(DnObject)

                ' 強制的にガベージコレクション
                System.GC.Collect()

                ' On success the function reaches its end without a Return and yields the Integer
                ' default 0, so callers can treat -1 as failure.
                Return -1

            End Try

        End If
    End Function
End Class
