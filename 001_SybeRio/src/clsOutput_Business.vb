''' <summary>
''' Builds the sales list workbook. The one function opens a hidden Excel instance through
''' late-bound COM and loads a template from the Excel_Template folder next to the executable. It
''' then copies the business rows, in the order given by sort_key_list, into a two-dimensional
''' array, and writes that array to the sheet in one assignment starting at row 4. It formats the
''' money columns and inserts the non-empty search-condition lines as bold header rows at the top
''' before saving. Every COM reference is handed to MRComObject, which drops its reference count to
''' zero and clears the variable. The function returns -1 on any failure and 0 otherwise.
''' </summary>
Public Class clsOutput_Business

    ''' <summary>
    ''' A second Excel instance, created on every call to outputBusinesslist. It is only read to
    ''' check its workbook count, and it is quit and released only when that count is 0.
    ''' </summary>
    Private xlLockApp As Object

    ' 営業一覧
    Function outputBusinesslist(ByVal dt_cus As DataTable, _
                                ByVal filename As String, _
                                ByVal SearchString As String, _
                                ByVal MemoFlg As Boolean, _
                                ByVal MemoKensaku As String, _
                                ByVal sort_key_list As ArrayList) As Integer


        ' 引数はフォルダとファイル名です。2003か2007かの判断をし、
        ' ファイル名が入ります。

        GC.Collect()


        ' getExcelFileType supplies the value later passed to SaveAs as the file format. A result
        ' of -1 stops the export before any Excel instance is created.
        Dim XlsFlg As Integer = getExcelFileType()

        If XlsFlg = -1 Then
            Return -1
        End If

        Dim xlApp As Object
        Dim xlBooks As Object
        Dim xlBook As Object
        Dim xlSheets As Object
        Dim xlSheet As Object

        Dim xlRange As Object

        Dim Template_file_name As String

        Dim Sheet_Select_Number As Integer

        Dim outputEndRow As Integer

        Dim TempFileName As String


        ' The choice of template fixes the column layout. Without memos, A..AC gives 29 sheet
        ' columns, matching array indices 0..28. With memos, A..AF gives 32 columns for indices
        ' 0..31.
        If MemoFlg = False Then
            Template_file_name = "営業一覧.xlt"
            ' 印字項目の数を指定
            Sheet_Select_Number = 29
            'エクセルでみたときの最後の列を指定
            TempFileName = "AC"

            ' ファイルの行数
            outputEndRow = dt_cus.Rows.Count - 1

        Else
            Template_file_name = "営業一覧メモあり.xlt"
            ' 印字項目の数を指定
            Sheet_Select_Number = 32
            'エクセルでみたときの最後の列を指定
            TempFileName = "AF"

            ' ファイル行数に関しては、メモ部分を考慮する必要あり
            Dim cnt As Integer
            ' Counted per business in a first pass so the array can be sized before filling.
            ' selectMemoCount must agree with the rows selectMemo later returns for the same
            ' arguments, or the fill loop will not match this size.
            Dim MemoCount As Integer
            For cnt = 0 To dt_cus.Rows.Count - 1
                MemoCount = selectMemoCount(CStr(convertDBNull(dt_cus.Rows(cnt).Item("BUSINESS_CD"))), MemoKensaku)
                ' メモがない時は１で、あればメモの数。
                If MemoCount = 0 Then
                    ' A business with no memos still takes one sheet row. For three businesses
                    ' with 0, 2 and 1 memos, outputEndRow becomes 1+2+1 = 4, so the array has rows
                    ' 0..4.
                    outputEndRow += 1
                Else
                    outputEndRow += MemoCount
                End If
            Next

        End If

        ' The template is resolved relative to the application folder. A missing file returns -1
        ' before Excel is started, so no COM cleanup is needed on that path.
        Dim strTemplateFile As String = IO.Path.Combine( _
                                    Application.StartupPath, _
                                    "Excel_Template\" & Template_file_name)

        If IO.File.Exists(strTemplateFile) = False Then
            Return -1
        End If

        'Microsoft Excel をインスタンス化
        xlApp = CreateObject("Excel.Application")
        ' From here on, both instances must be quit and released on every exit path. The Try below
        ' and its Catch handle this.
        xlLockApp = CreateObject("Excel.Application")


        xlBooks = Nothing
        xlBook = Nothing
        xlSheets = Nothing
        xlSheet = Nothing

        Try
            ' テンプレートをオープンする。
            xlBooks = xlApp.Workbooks
            ' The template opens as a workbook, and rows 1 to 3 of sheet 1 are left to the
            ' template. Data starts at row 4 (outputBeginRow).
            xlBook = xlBooks.Open(strTemplateFile)

            ' オープンした時のシート１を開く
            xlSheets = xlBook.Worksheets
            xlSheet = xlSheets.item(1)


            '非表示
            xlApp.Visible = False

            Dim rowIndex As Integer

            ' Rows 1 to 3 belong to the template, and the data is written from row 4 down.
            Dim outputBeginRow As Integer = 4

            Dim oprRows As Integer = 0

            Dim dataArray(,) As Object
            ReDim dataArray(0, Sheet_Select_Number)
            ' VB upper bounds are inclusive, so this gives rows 0..outputEndRow and columns
            ' 0..Sheet_Select_Number.
            ReDim dataArray(outputEndRow, Sheet_Select_Number)


            Dim headpara() As String

            If dt_cus.Rows.Count > 0 Then

                ' Output order comes from sort_key_list, not from dt_cus. A key with no matching
                ' BUSINESS_CD is skipped, and only the first match of a key is used.
                For row = 0 To sort_key_list.Count - 1

                    ' The key is placed between single quotes in a DataTable.Select filter string,
                    ' so it is matched as a string value.
                    Dim selectRows() As DataRow = dt_cus.Select("BUSINESS_CD = '" & CStr(sort_key_list(row)) & "'")

                    If selectRows.Length > 0 Then
                        rowIndex = dt_cus.Rows.IndexOf(selectRows(0))
                    Else
                        Continue For
                    End If

                    Dim BUSINESS_CD As String
                    Dim DELIVERY_DATE As String
                    Dim ORDER_DATE As String
                    Dim POSTPONEMENT_DATE As String
                    Dim CANCEL_DATE As String
                    Dim STOP_DATE As String
                    Dim RECEPTIONIST_DATE As String
                    Dim RANK As String
                    Dim RECEPTIONIST_NAME As String
                    Dim SALESMAN_NAME As String
                    Dim CUSTOMER_NAME As String
                    Dim HOUSE_NAME As String
                    Dim CONSTRUCTION_NAME As String
                    Dim CONSTRUCTION_FORM As String
                    Dim PHONE As String
                    Dim HOUSE_ADDRESS As String
                    Dim STATUS As String
                    Dim LAST_ORDER_MONEY As Object
                    Dim ESTIMATE_MONEY As Object

                    ' Every field passes through convertDBNull before use. Fields are read once
                    ' per business and reused for every memo row of that business.
                    BUSINESS_CD = convertDBNull(dt_cus.Rows(rowIndex).Item("BUSINESS_CD"))
                    RECEPTIONIST_DATE = convertDBNull(dt_cus.Rows(rowIndex).Item("RECEPTIONIST_DATE"))
                    RANK = convertDBNull(dt_cus.Rows(rowIndex).Item("RANK"))
                    RECEPTIONIST_NAME = convertDBNull(dt_cus.Rows(rowIndex).Item("RECEPTIONIST_NAME"))
                    SALESMAN_NAME = convertDBNull(dt_cus.Rows(rowIndex).Item("SALESMAN_NAME"))
                    CUSTOMER_NAME = convertDBNull(dt_cus.Rows(rowIndex).Item("CUSTOMER_NAME"))
                    HOUSE_NAME = convertDBNull(dt_cus.Rows(rowIndex).Item("HOUSE_NAME"))
                    CONSTRUCTION_NAME = convertDBNull(dt_cus.Rows(rowIndex).Item("CONSTRUCTION_NAME"))
                    CONSTRUCTION_FORM = convertDBNull(dt_cus.Rows(rowIndex).Item("CONSTRUCTION_FORM"))
                    PHONE = convertDBNull(dt_cus.Rows(rowIndex).Item("PHONE"))
                    HOUSE_ADDRESS = convertDBNull(dt_cus.Rows(rowIndex).Item("HOUSE_ADDRESS"))


                    ' 状態により変わるもの　売上金額・引き渡し日・納品予定日・逸注・中止・延期
                    ' 折衝中（1）の時
                    If convertDBNull(dt_cus.Rows(rowIndex).Item("STATUS")) = 1 Then
                        ' STATUS codes 1 to 6 each map to a label, and each code keeps only the
                        ' date that belongs to it; all other dates become empty. LAST_ORDER_MONEY
                        ' is read only for codes 2 and 3 and is 0 otherwise. Any other code gives
                        ' an empty label and a row of blanks and zeros.
                        STATUS = "折衝中"
                        ORDER_DATE = ""
                        DELIVERY_DATE = ""
                        CANCEL_DATE = ""
                        STOP_DATE = ""
                        POSTPONEMENT_DATE = ""
                        LAST_ORDER_MONEY = 0
                    ElseIf convertDBNull(dt_cus.Rows(rowIndex).Item("STATUS")) = 2 Then
                        ' 受注(2)
                        STATUS = "受注"
                        ORDER_DATE = convertDBNull(dt_cus.Rows(rowIndex).Item("ORDER_DATE"))
                        DELIVERY_DATE = ""
                        CANCEL_DATE = ""
                        STOP_DATE = ""
                        POSTPONEMENT_DATE = ""
                        LAST_ORDER_MONEY = convertDBNull_int(dt_cus.Rows(rowIndex).Item("LAST_ORDER_MONEY"))
                    ElseIf convertDBNull(dt_cus.Rows(rowIndex).Item("STATUS")) = 3 Then
                        ' 引渡し(3)
                        STATUS = "引渡し"
                        ORDER_DATE = convertDBNull(dt_cus.Rows(rowIndex).Item("ORDER_DATE"))
                        DELIVERY_DATE = convertDBNull(dt_cus.Rows(rowIndex).Item("DELIVERY_DATE"))
                        CANCEL_DATE = ""
                        STOP_DATE = ""
                        POSTPONEMENT_DATE = ""
                        LAST_ORDER_MONEY = convertDBNull_int(dt_cus.Rows(rowIndex).Item("LAST_ORDER_MONEY"))
                    ElseIf convertDBNull(dt_cus.Rows(rowIndex).Item("STATUS")) = 4 Then
                        ' 逸注(4)
                        STATUS = "逸注"
                        ORDER_DATE = ""
                        DELIVERY_DATE = ""
                        CANCEL_DATE = convertDBNull(dt_cus.Rows(rowIndex).Item("CANCEL_DATE"))
                        STOP_DATE = ""
                        POSTPONEMENT_DATE = ""
                        LAST_ORDER_MONEY = 0
                    ElseIf convertDBNull(dt_cus.Rows(rowIndex).Item("STATUS")) = 5 Then
                        ' 中止(5)
                        STATUS = "中止"
                        ORDER_DATE = ""
                        DELIVERY_DATE = ""
                        CANCEL_DATE = ""
                        STOP_DATE = convertDBNull(dt_cus.Rows(rowIndex).Item("STOP_DATE"))
                        POSTPONEMENT_DATE = ""
                        LAST_ORDER_MONEY = 0
                    ElseIf convertDBNull(dt_cus.Rows(rowIndex).Item("STATUS")) = 6 Then
                        ' 延期(6)
                        STATUS = "延期"
                        ORDER_DATE = ""
                        DELIVERY_DATE = ""
                        CANCEL_DATE = ""
                        STOP_DATE = ""
                        POSTPONEMENT_DATE = convertDBNull(dt_cus.Rows(rowIndex).Item("POSTPONEMENT_DATE"))
                        LAST_ORDER_MONEY = 0
                    Else
                        STATUS = ""
                        ORDER_DATE = ""
                        DELIVERY_DATE = ""
                        CANCEL_DATE = ""
                        STOP_DATE = ""
                        POSTPONEMENT_DATE = ""
                        LAST_ORDER_MONEY = 0
                    End If
                    ' The estimate amount is taken for every status, unlike LAST_ORDER_MONEY.
                    ESTIMATE_MONEY = convertDBNull_int(dt_cus.Rows(rowIndex).Item("ESTIMATE_MONEY"))

                    ' 受注情報の取得
                    Dim EXPECTED_RECEIPT_DATE_1 As String
                    Dim EXPECTED_RECEIPT_DATE_2 As String
                    Dim EXPECTED_RECEIPT_DATE_3 As String
                    Dim EXPECTED_RECEIPT_DATE_4 As String
                    Dim EXPECTED_RECEIPT_DATE_5 As String
                    Dim RECEIPT_MONEY_1 As Object
                    Dim RECEIPT_MONEY_2 As Object
                    Dim RECEIPT_MONEY_3 As Object
                    Dim RECEIPT_MONEY_4 As Object
                    Dim RECEIPT_MONEY_5 As Object
                    Dim GROSS_MARGIN_MONEY As Object

                    Dim orderdt As DataSet
                    ' Only the first row of the first table is used. With no order row, the five
                    ' receipt dates are blank and the amounts, including the margin, are 0.
                    orderdt = selectOrderInfo(BUSINESS_CD)
                    If orderdt.Tables(0).Rows.Count > 0 Then
                        EXPECTED_RECEIPT_DATE_1 = convertDBNull(orderdt.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_1"))
                        RECEIPT_MONEY_1 = convertDBNull_int(orderdt.Tables(0).Rows(0).Item("RECEIPT_MONEY_1"))
                        EXPECTED_RECEIPT_DATE_2 = convertDBNull(orderdt.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_2"))
                        RECEIPT_MONEY_2 = convertDBNull_int(orderdt.Tables(0).Rows(0).Item("RECEIPT_MONEY_2"))
                        EXPECTED_RECEIPT_DATE_3 = convertDBNull(orderdt.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_3"))
                        RECEIPT_MONEY_3 = convertDBNull_int(orderdt.Tables(0).Rows(0).Item("RECEIPT_MONEY_3"))
                        EXPECTED_RECEIPT_DATE_4 = convertDBNull(orderdt.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_4"))
                        RECEIPT_MONEY_4 = convertDBNull_int(orderdt.Tables(0).Rows(0).Item("RECEIPT_MONEY_4"))
                        EXPECTED_RECEIPT_DATE_5 = convertDBNull(orderdt.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_5"))
                        RECEIPT_MONEY_5 = convertDBNull_int(orderdt.Tables(0).Rows(0).Item("RECEIPT_MONEY_5"))
                        GROSS_MARGIN_MONEY = convertDBNull_int(orderdt.Tables(0).Rows(0).Item("GROSS_MARGIN_MONEY"))
                    Else
                        EXPECTED_RECEIPT_DATE_1 = ""
                        RECEIPT_MONEY_1 = 0
                        EXPECTED_RECEIPT_DATE_2 = ""
                        RECEIPT_MONEY_2 = 0
                        EXPECTED_RECEIPT_DATE_3 = ""
                        RECEIPT_MONEY_3 = 0
                        EXPECTED_RECEIPT_DATE_4 = ""
                        RECEIPT_MONEY_4 = 0
                        EXPECTED_RECEIPT_DATE_5 = ""
                        RECEIPT_MONEY_5 = 0
                        GROSS_MARGIN_MONEY = 0
                    End If

                    ' oprRows is the next free array row. Without memos it advances once per
                    ' business found, and it becomes the number of sheet rows written.
                    If MemoFlg = False Then
                        dataArray(oprRows, 0) = RECEPTIONIST_DATE
                        dataArray(oprRows, 1) = RANK
                        dataArray(oprRows, 2) = RECEPTIONIST_NAME
                        dataArray(oprRows, 3) = SALESMAN_NAME
                        dataArray(oprRows, 4) = CUSTOMER_NAME
                        dataArray(oprRows, 5) = HOUSE_NAME
                        dataArray(oprRows, 6) = CONSTRUCTION_NAME
                        dataArray(oprRows, 7) = CONSTRUCTION_FORM
                        dataArray(oprRows, 8) = PHONE
                        dataArray(oprRows, 9) = HOUSE_ADDRESS
                        dataArray(oprRows, 10) = STATUS
                        dataArray(oprRows, 11) = ORDER_DATE
                        dataArray(oprRows, 12) = DELIVERY_DATE
                        dataArray(oprRows, 13) = CANCEL_DATE
                        dataArray(oprRows, 14) = STOP_DATE
                        dataArray(oprRows, 15) = POSTPONEMENT_DATE
                        dataArray(oprRows, 16) = ESTIMATE_MONEY
                        dataArray(oprRows, 17) = LAST_ORDER_MONEY
                        dataArray(oprRows, 18) = EXPECTED_RECEIPT_DATE_1
                        dataArray(oprRows, 19) = RECEIPT_MONEY_1
                        dataArray(oprRows, 20) = EXPECTED_RECEIPT_DATE_2
                        dataArray(oprRows, 21) = RECEIPT_MONEY_2
                        dataArray(oprRows, 22) = EXPECTED_RECEIPT_DATE_3
                        dataArray(oprRows, 23) = RECEIPT_MONEY_3
                        dataArray(oprRows, 24) = EXPECTED_RECEIPT_DATE_4
                        dataArray(oprRows, 25) = RECEIPT_MONEY_4
                        dataArray(oprRows, 26) = EXPECTED_RECEIPT_DATE_5
                        dataArray(oprRows, 27) = RECEIPT_MONEY_5
                        dataArray(oprRows, 28) = GROSS_MARGIN_MONEY

                        oprRows = oprRows + 1
                    Else
                        Dim MemoTable As DataSet

                        ' The same BUSINESS_CD and MemoKensaku used for counting are passed here.
                        ' Each memo row repeats all 29 business columns and adds INPUT_DATE, MEMO
                        ' and NEXT_ACTION in columns 29 to 31.
                        MemoTable = selectMemo(CStr(convertDBNull(dt_cus.Rows(rowIndex).Item("BUSINESS_CD"))), MemoKensaku)
                        Dim CntMemo As Integer
                        If MemoTable.Tables(0).Rows.Count > 0 Then
                            For CntMemo = 0 To MemoTable.Tables(0).Rows.Count - 1

                                dataArray(oprRows, 0) = RECEPTIONIST_DATE
                                dataArray(oprRows, 1) = RANK
                                dataArray(oprRows, 2) = RECEPTIONIST_NAME
                                dataArray(oprRows, 3) = SALESMAN_NAME
                                dataArray(oprRows, 4) = CUSTOMER_NAME
                                dataArray(oprRows, 5) = HOUSE_NAME
                                dataArray(oprRows, 6) = CONSTRUCTION_NAME
                                dataArray(oprRows, 7) = CONSTRUCTION_FORM
                                dataArray(oprRows, 8) = PHONE
                                dataArray(oprRows, 9) = HOUSE_ADDRESS
                                dataArray(oprRows, 10) = STATUS
                                dataArray(oprRows, 11) = ORDER_DATE
                                dataArray(oprRows, 12) = DELIVERY_DATE
                                dataArray(oprRows, 13) = CANCEL_DATE
                                dataArray(oprRows, 14) = STOP_DATE
                                dataArray(oprRows, 15) = POSTPONEMENT_DATE
                                dataArray(oprRows, 16) = ESTIMATE_MONEY
                                dataArray(oprRows, 17) = LAST_ORDER_MONEY
                                dataArray(oprRows, 18) = EXPECTED_RECEIPT_DATE_1
                                dataArray(oprRows, 19) = RECEIPT_MONEY_1
                                dataArray(oprRows, 20) = EXPECTED_RECEIPT_DATE_2
                                dataArray(oprRows, 21) = RECEIPT_MONEY_2
                                dataArray(oprRows, 22) = EXPECTED_RECEIPT_DATE_3
                                dataArray(oprRows, 23) = RECEIPT_MONEY_3
                                dataArray(oprRows, 24) = EXPECTED_RECEIPT_DATE_4
                                dataArray(oprRows, 25) = RECEIPT_MONEY_4
                                dataArray(oprRows, 26) = EXPECTED_RECEIPT_DATE_5
                                dataArray(oprRows, 27) = RECEIPT_MONEY_5
                                dataArray(oprRows, 28) = GROSS_MARGIN_MONEY

                                dataArray(oprRows, 29) = MemoTable.Tables(0).Rows(CntMemo).Item("INPUT_DATE")
                                dataArray(oprRows, 30) = MemoTable.Tables(0).Rows(CntMemo).Item("MEMO")
                                dataArray(oprRows, 31) = MemoTable.Tables(0).Rows(CntMemo).Item("NEXT_ACTION")
                                oprRows = oprRows + 1
                            Next
                        Else
                            ' メモがない場合
                            dataArray(oprRows, 0) = RECEPTIONIST_DATE
                            dataArray(oprRows, 1) = RANK
                            dataArray(oprRows, 2) = RECEPTIONIST_NAME
                            dataArray(oprRows, 3) = SALESMAN_NAME
                            dataArray(oprRows, 4) = CUSTOMER_NAME
                            dataArray(oprRows, 5) = HOUSE_NAME
                            dataArray(oprRows, 6) = CONSTRUCTION_NAME
                            dataArray(oprRows, 7) = CONSTRUCTION_FORM
                            dataArray(oprRows, 8) = PHONE
                            dataArray(oprRows, 9) = HOUSE_ADDRESS
                            dataArray(oprRows, 10) = STATUS
                            dataArray(oprRows, 11) = ORDER_DATE
                            dataArray(oprRows, 12) = DELIVERY_DATE
                            dataArray(oprRows, 13) = CANCEL_DATE
                            dataArray(oprRows, 14) = STOP_DATE
                            dataArray(oprRows, 15) = POSTPONEMENT_DATE
                            dataArray(oprRows, 16) = ESTIMATE_MONEY
                            dataArray(oprRows, 17) = LAST_ORDER_MONEY
                            dataArray(oprRows, 18) = EXPECTED_RECEIPT_DATE_1
                            dataArray(oprRows, 19) = RECEIPT_MONEY_1
                            dataArray(oprRows, 20) = EXPECTED_RECEIPT_DATE_2
                            dataArray(oprRows, 21) = RECEIPT_MONEY_2
                            dataArray(oprRows, 22) = EXPECTED_RECEIPT_DATE_3
                            dataArray(oprRows, 23) = RECEIPT_MONEY_3
                            dataArray(oprRows, 24) = EXPECTED_RECEIPT_DATE_4
                            dataArray(oprRows, 25) = RECEIPT_MONEY_4
                            dataArray(oprRows, 26) = EXPECTED_RECEIPT_DATE_5
                            dataArray(oprRows, 27) = RECEIPT_MONEY_5
                            dataArray(oprRows, 28) = GROSS_MARGIN_MONEY
                            ' A business with no memos still gets a row, with empty strings in the
                            ' three memo columns. This matches the count of 1 used when sizing the
                            ' array.
                            dataArray(oprRows, 29) = ""
                            dataArray(oprRows, 30) = ""
                            dataArray(oprRows, 31) = ""
                            oprRows = oprRows + 1

                        End If
                    End If

                Next


            End If

            Dim cnt As Integer
            ' The money columns get a thousands separator, row by row, over the written rows
            ' 4..3+oprRows. Sheet columns Q, R, T, V, X, Z, AB and AC are array indices 16, 17,
            ' 19, 21, 23, 25, 27 and 28: the estimate, the last order, receipts 1 to 5 and the
            ' gross margin.
            For cnt = 4 To 4 + oprRows - 1
                '''''' ここから集計データの表示
                xlRange = xlSheet.Range("Q" & cnt)
                With xlRange
                    .NumberFormat = "#,##0"
                    .NumberFormatLocal = "#,##0"
                End With
                ' Each range is released right after use. MRComObject sets xlRange to Nothing, and
                ' the next line assigns it again.
                MRComObject(xlRange)

                xlRange = xlSheet.Range("R" & cnt)
                With xlRange
                    .NumberFormat = "#,##0"
                    .NumberFormatLocal = "#,##0"
                End With
                MRComObject(xlRange)

                xlRange = xlSheet.Range("T" & cnt)
                With xlRange
                    .NumberFormat = "#,##0"
                    .NumberFormatLocal = "#,##0"
                End With
                MRComObject(xlRange)

                xlRange = xlSheet.Range("V" & cnt)
                With xlRange
                    .NumberFormat = "#,##0"
                    .NumberFormatLocal = "#,##0"
                End With
                MRComObject(xlRange)

                xlRange = xlSheet.Range("X" & cnt)
                With xlRange
                    .NumberFormat = "#,##0"
                    .NumberFormatLocal = "#,##0"
                End With
                MRComObject(xlRange)

                xlRange = xlSheet.Range("Z" & cnt)
                With xlRange
                    .NumberFormat = "#,##0"
                    .NumberFormatLocal = "#,##0"
                End With
                MRComObject(xlRange)

                xlRange = xlSheet.Range("AB" & cnt)
                With xlRange
                    .NumberFormat = "#,##0"
                    .NumberFormatLocal = "#,##0"
                End With
                MRComObject(xlRange)

                xlRange = xlSheet.Range("AC" & cnt)
                With xlRange
                    .NumberFormat = "#,##0"
                    .NumberFormatLocal = "#,##0"
                End With
                MRComObject(xlRange)


            Next

            ' The block runs from A4 down to the last written row and across to TempFileName. For
            ' example, 5 rows without memos gives A4:AC8.
            xlRange = xlSheet.Range("A" & CStr(outputBeginRow) & ":" & TempFileName & CStr(outputBeginRow + oprRows - 1))
            xlRange.Borders.LineStyle = 1 'Constants.xlContinuous

            ' One Value assignment writes the whole array, instead of setting cells one by one.
            xlRange.Value = dataArray

            ' SearchString is split on CRLF. Empty lines are ignored in both loops below, so only
            ' the non-empty lines become header rows.
            headpara = Split(SearchString, vbCrLf)

            Dim line As Integer

            For line = 0 To headpara.Length - 1
                If Not headpara(line) = "" Then
                    xlRange = xlSheet.Range("1:1")
                    ' One row is inserted above row 1 for each non-empty line, so the template
                    ' header and the data move down by that count. This runs after the data write
                    ' and the formatting, and those cells move with the rows.
                    xlRange.Insert(-4121)
                End If
            Next line

            Dim line2 As Integer
            Dim headRow As Integer = 0

            ' The lines are then written into A1, A2 and so on in order. For example,
            ' "Area\r\n\r\nRank" inserts 2 rows, puts Area in A1 and Rank in A2, both bold, and
            ' moves the data start from row 4 to row 6.
            For line2 = 0 To headpara.Length - 1
                If Not headpara(line2) = "" Then
                    headRow = headRow + 1
                    xlRange = xlSheet.Range("A" & CStr(headRow))
                    xlRange.Font.Bold = True
                    xlRange.Value = headpara(line2)
                End If
            Next line2
            MRComObject(xlRange)

            ' Alerts are off only around SaveAs, so an existing file at filename is overwritten
            ' without a prompt.
            xlApp.DisplayAlerts = False

            ' XlsFlg from getExcelFileType is passed as the file format.
            xlSheet.SaveAs(filename, XlsFlg)

            xlApp.DisplayAlerts = True

            ''''シートの後始末
            MRComObject(xlSheet)
            ' The cleanup order goes from the inner object to the outer one: sheet, sheet
            ' collection, workbook (closed without saving, so the template is untouched), workbook
            ' collection, then the application.
            MRComObject(xlSheets)

            ''''ブックの後始末
            xlBook.Close(False)
            MRComObject(xlBook)
            MRComObject(xlBooks)


            ''''アプリの後始末
            xlApp.Quit()
            ' xlApp.Quit runs before its last reference is released.
            MRComObject(xlApp)

            ''''ロックアップの後始末
            If xlLockApp.Workbooks.Count = 0 Then
                ' The lock instance is quit only when it has no open workbooks. Otherwise it is
                ' left running and still referenced by the field.
                xlLockApp.Quit()
                MRComObject(xlLockApp)
            End If

            ' Released COM wrappers are collected so that the Excel processes can exit. The
            ' function then ends without a Return, which gives the Integer default of 0 to mark
            ' success.
            GC.Collect()
        Catch ex As Exception
            ' Only the exception message is logged. The same release sequence as the success path
            ' follows, because any step inside the Try may have failed.
            Dim errlog As New clsLog
            errlog.outErrLog(ex.Message)
            MRComObject(xlSheet)
            MRComObject(xlSheets)

            ' xlBook is still Nothing if Open failed, so it is closed only when it was opened.
            ' MRComObject itself skips Nothing, so the releases around this need no check.
            If xlBook IsNot Nothing Then
                xlBook.Close(False)
            End If
            MRComObject(xlBook)
            MRComObject(xlBooks)

            xlApp.Quit()
            MRComObject(xlApp)

            ''''ロックアップの後始末
            If xlLockApp.Workbooks.Count = 0 Then
                xlLockApp.Quit()
                MRComObject(xlLockApp)
            End If

            GC.Collect()
            ' -1 is the single failure value, the same one returned for a bad file type or a
            ' missing template.
            Return -1
        End Try

    End Function


    ''' <summary>
    ''' Releases a COM wrapper completely, not just by one reference. ReleaseComObject returns the
    ''' remaining count, and the loop repeats until that count is 0 or less. Because objCom is
    ''' ByRef, the caller's variable is set to Nothing in Finally, even when the release throws, and
    ''' any exception is swallowed.
    ''' </summary>
    Private Sub MRComObject(ByRef objCom As Object)

        Try
            Dim i As Integer
            Do While True
                ' Nothing, or a value that is not a COM object, ends the loop without a release
                ' call, so passing an already released variable does no harm.
                If objCom Is Nothing OrElse Not System.Runtime.InteropServices.Marshal.IsComObject(objCom) Then
                    i = 0
                Else
                    i = 1
                End If

                If i = 0 Then Exit Do

                ' ＣＯＭオブジェクトをデクリメント
                i = System.Runtime.InteropServices.Marshal.ReleaseComObject(objCom)

                ' A count of 0 means this wrapper holds no more references, and calling
                ' ReleaseComObject again would not be valid.
                If i <= 0 Then Exit Do
            Loop
        Catch
            ' 例外が発生
        Finally
            ' ＣＯＭオブジェクトを解放
            objCom = Nothing
        End Try

    End Sub

End Class
