' Builds Excel workbooks from customer data by driving Excel through late-bound COM automation.
' Each public function gets the save format, checks for a template under the application folder,
' starts a hidden Excel instance, opens the template, fills cells and saves it under the caller's
' file name. It returns 0 on success, or logs the error and returns -1. outputCustomerlist pastes
' a whole table as one two-dimensional array and adds search-condition rows above it.
' outputCustomerinfo writes one customer's details into fixed template cells, with capped row
' blocks and overflow counts. COM objects go through MRComObject, children before parents, so
' Excel can shut down.
Option Explicit On
''' <summary>
''' 顧客に関する入出力クラス
''' </summary>
''' <remarks></remarks>
Public Class clsOutput_CustomerInfo

    ''' <summary>
    ''' 顧客一覧出力
    ''' </summary>
    ''' <param name="dt_cus">DataTable</param>
    ''' <param name="filename">出力ファイル名</param>
    ''' <returns>0:成功 -1:失敗 </returns>
    ''' <remarks></remarks>
    Public Function outputCustomerlist(ByVal dt_cus As DataTable, ByVal filename As String, ByVal SearchString As String, ByVal sort_cus_code_list As ArrayList) As Integer
        ' Writes a customer table to the list template and returns 0 or -1. Rows come out in the
        ' order of sort_cus_code_list, and non-blank lines of SearchString become bold header
        ' rows. Before a new Excel instance starts, a forced collection lets unreferenced COM
        ' wrappers left from earlier calls be finalized.
        System.GC.Collect()
        '保存ファイル種別（Excel97 or Excel2000）
        Dim myExcelFileType As Integer = getExcelFileType()
        ' getExcelFileType returns the FileFormat value later passed to SaveAs, and -1 means no
        ' usable format. The function stops here, before Excel is started, so nothing needs
        ' cleanup.
        If myExcelFileType = -1 Then
            Return -1
        End If

        'エクセルテンプレートのフルパス名
        Dim mytemplate As String = System.IO.Path.Combine(Application.StartupPath, "Excel_Template\顧客一覧.xlt")

        ' A missing template also returns -1 before any COM object exists, so an early return
        ' leaks no Excel process.
        If System.IO.File.Exists(mytemplate) = False Then
            Return (-1)
        End If

        ' Excel is started outside the Try block. A failure to create it reaches the caller as an
        ' exception instead of the -1 return.
        Dim xlApp As Object = CreateObject("Excel.Application")
        ' Each COM object is held in its own variable and starts as Nothing. The Catch block can
        ' then release whichever ones were obtained, because MRComObject skips Nothing.
        Dim xlBooks As Object = Nothing
        Dim xlBook As Object = Nothing
        Dim xlSheets As Object = Nothing
        Dim xlSheet As Object = Nothing

        'Excelファイルを作成する
        Try
            '新しいワークシートを開く	
            xlBooks = xlApp.Workbooks
            ' The .xlt template is opened directly, so its layout and header rows are the starting
            ' content. Before SaveAs the template file itself is never modified.
            xlBook = xlBooks.Open(mytemplate)
            xlSheets = xlBook.Worksheets
            ' Only the first worksheet is filled. Every Range call below is relative to it.
            xlSheet = xlSheets.Item(1)

            xlApp.Visible = False
            Dim i As Integer
            Dim range As Object
            Dim dr() As DataRow
            'エクセルに貼り付ける2次元化配列
            Dim customer_array(0, 18) As String
            ' The array gets one row per DataTable row and 19 columns, index 0 to 18, which match
            ' the 19 sheet columns A to S. For 3 rows it becomes (2, 18).
            ReDim customer_array(dt_cus.Rows.Count - 1, 18)

            If dt_cus.Rows.Count > 0 Then
                ' The loop runs over the sort list, not the table, so sheet row i holds the
                ' customer at position i of that list. A code with no matching row leaves that
                ' array row as Nothing, which shows as blank cells.
                For i = 0 To sort_cus_code_list.Count - 1
                    ' DataTable.Select takes a filter expression, so single quotes in the code are
                    ' doubled to keep the literal intact. Concatenating with "" turns the
                    ' ArrayList element into a string. Only the first match, dr(0), is used.
                    dr = dt_cus.Select(" CUSTOMER_CD = '" & Replace(sort_cus_code_list(i) & "", "'", "''") & "'")
                    If dr.Length > 0 Then
                        ' Column A gets a running number from the list position, starting at 1,
                        ' not a value from the data.
                        customer_array(i, 0) = CStr(i + 1)
                        ' convertDBNull makes each field a String before it goes into the String
                        ' array.
                        customer_array(i, 1) = convertDBNull(dr(0)("CUSTOMER_CD"))
                        customer_array(i, 2) = convertDBNull(dr(0)("RECOGNITION_NUMBER"))
                        customer_array(i, 3) = convertDBNull(dr(0)("RANK"))
                        customer_array(i, 4) = convertDBNull(dr(0)("ATTRIBUTE"))
                        customer_array(i, 5) = convertDBNull(dr(0)("ATTRIBUTE1"))
                        customer_array(i, 6) = convertDBNull(dr(0)("ATTRIBUTE2"))
                        customer_array(i, 7) = convertDBNull(dr(0)("NAME"))
                        customer_array(i, 8) = convertDBNull(dr(0)("NAME_KANA"))
                        customer_array(i, 9) = convertDBNull(dr(0)("CORPORATION_KIND"))
                        customer_array(i, 10) = convertDBNull(dr(0)("SEX"))
                        customer_array(i, 11) = convertDBNull(dr(0)("BIRTHDAY"))
                        customer_array(i, 12) = convertDBNull(dr(0)("ZIP_CODE"))
                        customer_array(i, 13) = convertDBNull(dr(0)("ADDRESS1")) '一つのセルで改行する
                        If convertDBNull(dr(0)("ADDRESS2")) <> "" Then customer_array(i, 13) &= vbCrLf & convertDBNull(dr(0)("ADDRESS2"))
                        customer_array(i, 14) = convertDBNull(dr(0)("MAIL"))
                        customer_array(i, 15) = convertDBNull(dr(0)("PHONE"))
                        customer_array(i, 16) = convertDBNull(dr(0)("MOBILE"))
                        customer_array(i, 17) = convertDBNull(dr(0)("FAX"))
                        customer_array(i, 18) = convertDBNull(dr(0)("MEMO"))
                    End If
                Next
            End If


            '貼り付け
            range = xlSheet.Range("A" & 4 & ":S" & 4 + dt_cus.Rows.Count - 1)
            ' The target range starts at row 4, below the template header, and spans as many rows
            ' as the table. For 3 rows it is A4:S6. Borders with LineStyle 1, a continuous line,
            ' are set on the whole block before the values go in.
            Dim rangeBorders As Object = range.Borders
            rangeBorders.LineStyle = 1
            MRComObject(rangeBorders)
            ' Assigning the 2-D array to Range.Value writes every cell in a single COM call
            ' instead of one call per cell.
            range.Value = customer_array
            ' MRComObject also sets range to Nothing through ByRef. Each later use therefore
            ' reassigns range first.
            MRComObject(range)

            ' Gets the attribute definitions whose names become the headers of the three attribute
            ' columns.
            Dim mydt_attribute As DataSet = selectCustomerAttribute("")

            '属性1~3を出力
            If mydt_attribute.Tables(0).Rows.Count > 0 Then
                For i = 0 To mydt_attribute.Tables(0).Rows.Count - 1
                    ' ATTRIBUTE_KEY 1, 2 and 3 map to headers E3, F3 and G3, above array columns 4
                    ' to 6 (ATTRIBUTE, ATTRIBUTE1, ATTRIBUTE2). The header text is the row's first
                    ' column.
                    Select Case CInt(mydt_attribute.Tables(0).Rows(i)("ATTRIBUTE_KEY"))
                        Case 1
                            range = xlSheet.Range("E3")
                            range.Value = mydt_attribute.Tables(0).Rows(i)(0)
                        Case 2
                            range = xlSheet.Range("F3")
                            range.Value = mydt_attribute.Tables(0).Rows(i)(0)
                        Case 3
                            range = xlSheet.Range("G3")
                            range.Value = mydt_attribute.Tables(0).Rows(i)(0)
                    End Select
                    ' For a key other than 1 to 3, range still holds Nothing from the previous
                    ' release, and MRComObject ignores it.
                    MRComObject(range)
                Next
            End If

            '検索条件の出力
            Dim condition() As String = Split(SearchString, vbCrLf)
            ' Split of an empty SearchString yields one empty element, so no rows are inserted.
            ' Each non-blank line inserts one row at row 1 with shift-down (-4121), which pushes
            ' the header and pasted data down. For example, "a", "" and "b" insert two rows and
            ' move the data from row 4 to row 6.
            For i = 0 To condition.Length - 1
                If condition(i) <> "" Then
                    range = xlSheet.Range("1:1")
                    range.Insert(-4121)
                    MRComObject(range)
                End If
            Next

            ' Each non-blank condition goes to the next row, counted from the top after the
            ' inserts. Blank entries get no row and no bold cell.
            Dim condition_row As Integer = 0
            ' This pass must come after all inserts. Otherwise a later insert would push cells
            ' already written further down.
            For i = 0 To condition.Length - 1
                If condition(i) <> "" Then
                    condition_row += 1
                    range = xlSheet.Range("A" & condition_row)
                    Dim rangeFont As Object = range.Font
                    rangeFont.Bold = True
                    MRComObject(rangeFont)
                    range.Value = condition(i)
                    MRComObject(range)
                End If
            Next

            ' After the loop range is already Nothing, or the last range was released inside it,
            ' so this call has no effect in either case.
            MRComObject(range)

            ' With alerts off, SaveAs does not stop on an Excel prompt such as replacing an
            ' existing file. Alerts are turned back on right after.
            xlApp.DisplayAlerts = False 'Excelのマクロ実行時確認メッセージを表示しない
            ' Saving the sheet writes the whole workbook to filename in the format from
            ' getExcelFileType.
            xlSheet.SaveAs(filename, myExcelFileType)
            xlApp.DisplayAlerts = True  'Excelのマクロ実行時確認メッセージを表示する

            ' Release order is sheet, sheet collection, then close the workbook without saving
            ' again, then the workbook and the Workbooks collection, then Quit and the
            ' application.
            MRComObject(xlSheet)
            MRComObject(xlSheets)

            xlBook.Close(False)
            MRComObject(xlBook)
            MRComObject(xlBooks)

            xlApp.Quit()
            MRComObject(xlApp)

            ' No Return appears on the success path. The function ends with Integer's default 0,
            ' the documented success code.
            System.GC.Collect()

        Catch ex As Exception
            ' The exception message goes to the log through clsLog before cleanup runs.
            Dim mylog As New clsLog

            mylog.outErrLog(ex.Message)

            '終了処理
            MRComObject(xlSheet)
            ' The same release order as the success path. MRComObject tolerates objects that were
            ' never assigned.
            MRComObject(xlSheets)

            ' xlBook is Nothing when Open failed, and Close can only be called on an opened
            ' workbook.
            If xlBook IsNot Nothing Then
                xlBook.Close(False)
            End If
            MRComObject(xlBook)
            MRComObject(xlBooks)

            ' xlApp always exists here, because creating it happened before the Try.
            xlApp.Quit()
            MRComObject(xlApp)

            System.GC.Collect()
            ' Any failure after Excel started ends here, so callers only see -1 and must check the
            ' log for details.
            Return (-1)
        End Try
    End Function

    ''' <summary>
    ''' 顧客情報出力
    ''' </summary>
    ''' <param name="customer_cd">顧客CD</param>
    ''' <param name="filename">出力ファイル名</param>
    ''' <returns>0:成功 -1:失敗</returns>
    ''' <remarks></remarks>
    Public Function outputCustomerinfo(ByVal customer_cd As String, ByVal filename As String) As Integer
        ' Fills the single-customer template for customer_cd: header, job, family, pets, houses,
        ' acquaintances, business records and history. Each repeating section has a row cap and
        ' writes the count left over to a fixed cell. Startup checks, return codes and COM cleanup
        ' follow the same pattern as outputCustomerlist.
        System.GC.Collect()
        '保存ファイル種別（Excel97 or Excel2000）
        Dim myExcelFileType As Integer = getExcelFileType()
        ' A -1 format ends the call before Excel is started.
        If myExcelFileType = -1 Then
            Return -1
        End If

        'エクセルテンプレートのフルパス名
        Dim mytemplate As String = System.IO.Path.Combine(Application.StartupPath, "Excel_Template\顧客情報.xlt")

        ' A missing template ends the call before any COM object exists.
        If System.IO.File.Exists(mytemplate) = False Then
            Return (-1)
        End If

        ' Created outside the Try, so a failure here is thrown to the caller instead of giving -1.
        Dim xlApp As Object = CreateObject("Excel.Application")
        Dim xlBooks As Object = Nothing
        Dim xlBook As Object = Nothing
        Dim xlSheets As Object = Nothing
        Dim xlSheet As Object = Nothing

        'Excelファイルを作成する
        Try
            '新しいワークシートを開く	
            xlBooks = xlApp.Workbooks
            xlBook = xlBooks.Open(mytemplate)
            xlSheets = xlBook.Worksheets
            xlSheet = xlSheets.Item(1)

            ' All queries run while the hidden Excel is open. A query exception is caught below,
            ' and Excel is shut down.
            xlApp.Visible = False
            ' Every header field below reads Rows(0) of this result. A customer_cd with no row
            ' raises an exception, which ends in the Catch and returns -1.
            Dim customer_dt As DataSet = selectCustomer_from_cd(customer_cd)
            Dim family_dt As DataSet = selectFamilyForReport(customer_cd)
            Dim house_dt As DataSet = selectHouseForReport(customer_cd)
            Dim history_dt As DataSet = selectHistoryForReport(customer_cd)
            Dim pet_dt As DataSet = selectPet(customer_cd)
            Dim trader_dt As DataSet = selectBuisinessFromCustomerReport(customer_cd)
            Dim introducer_dt As DataSet = selectIntroducerFormCustomer(customer_cd)
            ' Only the first row of the job result is used, and the job block is skipped when it
            ' is empty.
            Dim job_dt As DataSet = selectJob(customer_cd, "0")
            Dim dr As DataRow
            Dim range As Object
            Dim moji_value As Object
            Dim i As Integer

            '営業担当
            range = xlSheet.Range("Q2")
            ' moji_value is reused for every cell. It is an Object, so dates and numbers keep
            ' their type when they go into Range.Value.
            moji_value = convertDBNull(customer_dt.Tables(0).Rows(0)("SALESMAN_NAME"))
            range.Value = moji_value
            MRComObject(range)

            '最終更新
            range = xlSheet.Range("Z2")
            ' The date is today, not a stored update time. In a custom .NET format "/" becomes the
            ' current culture's date separator, and month and day are not zero-padded.
            moji_value = Now.ToString("yyyy/M/d")
            range.Value = moji_value
            MRComObject(range)

            '顧客コード
            range = xlSheet.Range("E4")
            ' Unlike the salesman name, these header fields are written raw, without
            ' convertDBNull.
            moji_value = customer_dt.Tables(0).Rows(0)("CUSTOMER_CD")
            range.Value = moji_value
            MRComObject(range)

            'ランク
            range = xlSheet.Range("K4")
            moji_value = customer_dt.Tables(0).Rows(0)("RANK")
            range.Value = moji_value
            MRComObject(range)

            '法人区分
            range = xlSheet.Range("S4")
            moji_value = customer_dt.Tables(0).Rows(0)("CORPORATION_KIND")
            range.Value = moji_value
            MRComObject(range)

            '性別
            range = xlSheet.Range("W4")
            moji_value = customer_dt.Tables(0).Rows(0)("SEX")
            range.Value = moji_value
            MRComObject(range)

            '生年月日
            range = xlSheet.Range("AA4")
            moji_value = customer_dt.Tables(0).Rows(0)("BIRTHDAY")
            range.Value = moji_value
            MRComObject(range)

            '名前
            range = xlSheet.Range("E5")
            moji_value = customer_dt.Tables(0).Rows(0)("NAME")
            range.Value = moji_value
            MRComObject(range)

            'フリガナ
            range = xlSheet.Range("S5")
            moji_value = customer_dt.Tables(0).Rows(0)("NAME_KANA")
            range.Value = moji_value
            MRComObject(range)

            '電話
            range = xlSheet.Range("E6")
            moji_value = customer_dt.Tables(0).Rows(0)("PHONE")
            range.Value = moji_value
            MRComObject(range)

            'Fax
            range = xlSheet.Range("N6")
            moji_value = customer_dt.Tables(0).Rows(0)("FAX")
            range.Value = moji_value
            MRComObject(range)

            '携帯
            range = xlSheet.Range("W6")
            moji_value = customer_dt.Tables(0).Rows(0)("MOBILE")
            range.Value = moji_value
            MRComObject(range)

            '郵便番号
            range = xlSheet.Range("F7")
            moji_value = customer_dt.Tables(0).Rows(0)("ZIP_CODE")
            range.Value = moji_value
            MRComObject(range)

            'ご住所1
            range = xlSheet.Range("E8")
            moji_value = customer_dt.Tables(0).Rows(0)("ADDRESS1")
            range.Value = moji_value
            MRComObject(range)

            'ご住所2
            range = xlSheet.Range("E9")
            moji_value = customer_dt.Tables(0).Rows(0)("ADDRESS2")
            range.Value = moji_value
            MRComObject(range)

            'email
            range = xlSheet.Range("E10")
            moji_value = customer_dt.Tables(0).Rows(0)("MAIL")
            range.Value = moji_value
            MRComObject(range)

            '職業
            If job_dt.Tables(0).Rows.Count > 0 Then
                ' Fills the job block in rows 12 to 19 from the first job row.
                dr = job_dt.Tables(0).Rows(0)

                '職業
                range = xlSheet.Range("E12")
                moji_value = convertDBNull(dr("OCCUPATION"))
                range.Value = moji_value
                MRComObject(range)

                '会社名
                range = xlSheet.Range("E13")
                moji_value = convertDBNull(dr("COMPANY_NAME"))
                range.Value = moji_value
                MRComObject(range)

                '部
                range = xlSheet.Range("E14")
                ' The section label is added only when SECTION is non-empty. An empty value leaves
                ' the cell blank instead of showing a bare label.
                If convertDBNull(dr("SECTION")) <> "" Then
                    moji_value = "部門：" & convertDBNull(dr("SECTION"))
                Else
                    moji_value = ""
                End If

                range.Value = moji_value
                MRComObject(range)

                '役職
                range = xlSheet.Range("T14")
                ' Same rule for the post: label plus value, or a blank cell.
                If convertDBNull(dr("POST")) <> "" Then
                    moji_value = "役職：" & convertDBNull(dr("POST"))
                Else
                    moji_value = ""
                End If

                range.Value = moji_value
                MRComObject(range)

                '会社TEL
                range = xlSheet.Range("E15")
                moji_value = convertDBNull(dr("PHONE"))
                range.Value = moji_value
                MRComObject(range)

                '直通
                range = xlSheet.Range("N15")
                moji_value = convertDBNull(dr("DIRECT_TEL"))
                range.Value = moji_value
                MRComObject(range)

                '会社FAX
                range = xlSheet.Range("W15")
                moji_value = convertDBNull(dr("FAX"))
                range.Value = moji_value
                MRComObject(range)

                '郵便番号
                range = xlSheet.Range("F16")
                moji_value = convertDBNull(dr("ZIP_CODE"))
                range.Value = moji_value
                MRComObject(range)

                'ご住所1
                range = xlSheet.Range("E17")
                moji_value = convertDBNull(dr("ADDRESS1"))
                range.Value = moji_value
                MRComObject(range)

                'ご住所2
                range = xlSheet.Range("E18")
                moji_value = convertDBNull(dr("ADDRESS2"))
                range.Value = moji_value
                MRComObject(range)

                'email
                range = xlSheet.Range("E19")
                moji_value = convertDBNull(dr("MAIL"))
                range.Value = moji_value
                MRComObject(range)
            End If


            'ELEMENTの出力用テンプレートの開始行番号
            Dim element_start_row As Integer = 22
            '家族の出力
            If family_dt.Tables(0).Rows.Count > 0 Then
                ' Family uses rows 22 to 26, five entries at most. At i = 5 the remaining count
                ' goes to T27 and the loop ends. With 8 members, rows 22 to 26 are filled and T27
                ' shows 3.
                For i = 0 To family_dt.Tables(0).Rows.Count - 1
                    If i > 4 Then
                        range = xlSheet.Range("T27")
                        moji_value = CStr(family_dt.Tables(0).Rows.Count - 5)
                        range.Value = moji_value
                        MRComObject(range)
                        Exit For
                    Else
                        '関係
                        range = xlSheet.Range("B" & element_start_row + i)
                        moji_value = family_dt.Tables(0).Rows(i)("RELATION")
                        range.Value = moji_value
                        MRComObject(range)

                        '名前
                        range = xlSheet.Range("D" & element_start_row + i)
                        moji_value = family_dt.Tables(0).Rows(i)("NAME")
                        range.Value = moji_value
                        MRComObject(range)

                        '性別
                        range = xlSheet.Range("K" & element_start_row + i)
                        moji_value = family_dt.Tables(0).Rows(i)("SEX")
                        range.Value = moji_value
                        MRComObject(range)

                        '生年月日
                        range = xlSheet.Range("M" & element_start_row + i)
                        moji_value = family_dt.Tables(0).Rows(i)("BIRTHDAY")
                        range.Value = moji_value
                        MRComObject(range)

                        '職業
                        range = xlSheet.Range("Q" & element_start_row + i)
                        moji_value = family_dt.Tables(0).Rows(i)("OCCUPATION")
                        range.Value = moji_value
                        MRComObject(range)

                    End If
                Next
            End If

            '家族のPET出力
            element_start_row = 22
            ' Pets share the family rows 22 to 26 in column Z, with their overflow count in AA27.
            ' The start row is reset to 22 before this.
            If pet_dt.Tables(0).Rows.Count > 0 Then
                For i = 0 To pet_dt.Tables(0).Rows.Count - 1
                    If i > 4 Then
                        range = xlSheet.Range("AA27")
                        moji_value = CStr(pet_dt.Tables(0).Rows.Count - 5)
                        range.Value = moji_value
                        MRComObject(range)
                        Exit For
                    Else
                        '種類
                        range = xlSheet.Range("Z" & element_start_row + i)
                        moji_value = pet_dt.Tables(0).Rows(i)("KIND")
                        range.Value = moji_value
                        MRComObject(range)
                    End If
                Next
            End If

            '物件情報を出力
            element_start_row = 29
            ' Each house takes a 9-row block from row 29, and each field sits at a fixed offset
            ' inside it. Only two houses fit: house 0 uses rows 29 to 36 and house 1 rows 38 to
            ' 45. A third or later house writes the remaining count to Z46.
            Dim element_each_House_rows As Integer = 9
            If house_dt.Tables(0).Rows.Count > 0 Then
                For i = 0 To house_dt.Tables(0).Rows.Count - 1
                    If i > 1 Then
                        range = xlSheet.Range("Z46")
                        moji_value = CStr(house_dt.Tables(0).Rows.Count - 2)
                        range.Value = moji_value
                        MRComObject(range)
                        Exit For
                    Else
                        'ホームの名称
                        range = xlSheet.Range("E" & element_start_row + i * element_each_House_rows)
                        moji_value = house_dt.Tables(0).Rows(i)("HOUSE_NAME")
                        range.Value = moji_value
                        MRComObject(range)

                        '自宅電話
                        range = xlSheet.Range("N" & element_start_row + i * element_each_House_rows + 1)
                        moji_value = house_dt.Tables(0).Rows(i)("PHONE")
                        range.Value = moji_value
                        MRComObject(range)

                        '自宅FAX
                        range = xlSheet.Range("W" & element_start_row + i * element_each_House_rows + 1)
                        moji_value = house_dt.Tables(0).Rows(i)("FAX")
                        range.Value = moji_value
                        MRComObject(range)

                        '郵便番号
                        range = xlSheet.Range("F" & element_start_row + i * element_each_House_rows + 1)
                        moji_value = house_dt.Tables(0).Rows(i)("ZIP_CODE")
                        range.Value = moji_value
                        MRComObject(range)

                        'ご住所
                        range = xlSheet.Range("E" & element_start_row + i * element_each_House_rows + 2)
                        moji_value = house_dt.Tables(0).Rows(i)("ADDRESS")
                        range.Value = moji_value
                        MRComObject(range)

                        'ご住所2
                        range = xlSheet.Range("E" & element_start_row + i * element_each_House_rows + 3)
                        moji_value = house_dt.Tables(0).Rows(i)("ADDRESS2")
                        range.Value = moji_value
                        MRComObject(range)

                        '共通ID
                        range = xlSheet.Range("E" & element_start_row + i * element_each_House_rows + 4)
                        moji_value = house_dt.Tables(0).Rows(i)("COMMON_ID")
                        range.Value = moji_value
                        MRComObject(range)

                        '所有区分
                        range = xlSheet.Range("E" & element_start_row + i * element_each_House_rows + 5)
                        moji_value = house_dt.Tables(0).Rows(i)("POSSESSION")
                        range.Value = moji_value
                        MRComObject(range)

                        '建物構造区分
                        range = xlSheet.Range("N" & element_start_row + i * element_each_House_rows + 5)
                        moji_value = house_dt.Tables(0).Rows(i)("BUILDING_TYPE")
                        range.Value = moji_value
                        MRComObject(range)

                        '製作会社
                        range = xlSheet.Range("Y" & element_start_row + i * element_each_House_rows + 5)
                        moji_value = house_dt.Tables(0).Rows(i)("MAKER")
                        range.Value = moji_value
                        MRComObject(range)

                        '土地面積
                        range = xlSheet.Range("E" & element_start_row + i * element_each_House_rows + 6)
                        ' Area and unit are joined into one string. For example, 120 and "㎡" give
                        ' "120㎡".
                        moji_value = house_dt.Tables(0).Rows(i)("LAND_AREA") & house_dt.Tables(0).Rows(i)("LAND_UNIT")
                        range.Value = moji_value
                        MRComObject(range)

                        '建物面積
                        range = xlSheet.Range("N" & element_start_row + i * element_each_House_rows + 6)
                        moji_value = house_dt.Tables(0).Rows(i)("BUILDING_AREA") & house_dt.Tables(0).Rows(i)("BUILDING_UNIT")
                        range.Value = moji_value
                        MRComObject(range)

                        'PARKING台数
                        range = xlSheet.Range("Y" & element_start_row + i * element_each_House_rows + 6)
                        moji_value = house_dt.Tables(0).Rows(i)("PARKING")
                        range.Value = moji_value
                        MRComObject(range)

                        '建物構造
                        range = xlSheet.Range("E" & element_start_row + i * element_each_House_rows + 7)
                        moji_value = house_dt.Tables(0).Rows(i)("BUILDING_STRUCTURE")
                        range.Value = moji_value
                        MRComObject(range)

                        '間取り
                        range = xlSheet.Range("N" & element_start_row + i * element_each_House_rows + 7)
                        moji_value = house_dt.Tables(0).Rows(i)("LAYOUT")
                        range.Value = moji_value
                        MRComObject(range)

                        '築年月
                        range = xlSheet.Range("Y" & element_start_row + i * element_each_House_rows + 7)
                        moji_value = house_dt.Tables(0).Rows(i)("BUILD_YEARS")
                        range.Value = moji_value
                        MRComObject(range)
                    End If
                Next
            End If

            '知人
            element_start_row = 48
            ' Acquaintances use 5-row blocks from row 48. Entry 0 uses rows 48 to 51 and entry 1
            ' rows 53 to 56, and the count beyond two goes to Z57.
            Dim each_rows As Integer = 5
            If introducer_dt.Tables(0).Rows.Count > 0 Then
                For i = 0 To introducer_dt.Tables(0).Rows.Count - 1
                    If i > 1 Then
                        range = xlSheet.Range("Z57")
                        moji_value = CStr(introducer_dt.Tables(0).Rows.Count - 2)
                        range.Value = moji_value
                        MRComObject(range)
                        Exit For
                    Else
                        '名前
                        range = xlSheet.Range("E" & element_start_row + i * each_rows)
                        moji_value = introducer_dt.Tables(0).Rows(i)("NAME")
                        range.Value = moji_value
                        MRComObject(range)

                        'TEL
                        range = xlSheet.Range("N" & element_start_row + i * each_rows)
                        moji_value = introducer_dt.Tables(0).Rows(i)("PHONE")
                        range.Value = moji_value
                        MRComObject(range)

                        'FAX
                        range = xlSheet.Range("W" & element_start_row + i * each_rows)
                        moji_value = introducer_dt.Tables(0).Rows(i)("FAX")
                        range.Value = moji_value
                        MRComObject(range)

                        '郵便番号
                        range = xlSheet.Range("F" & element_start_row + i * each_rows + 1)
                        moji_value = introducer_dt.Tables(0).Rows(i)("ZIP_CODE")
                        range.Value = moji_value
                        MRComObject(range)

                        'ご住所
                        range = xlSheet.Range("E" & element_start_row + i * each_rows + 2)
                        moji_value = introducer_dt.Tables(0).Rows(i)("ADDRESS1")
                        range.Value = moji_value
                        MRComObject(range)

                        'ご住所2
                        range = xlSheet.Range("E" & element_start_row + i * each_rows + 3)
                        moji_value = introducer_dt.Tables(0).Rows(i)("ADDRESS2")
                        range.Value = moji_value
                        MRComObject(range)
                    End If
                Next
            End If

            '取引情報
            element_start_row = 64
            ' Each business record takes 3 rows from row 64, up to ten records. Record i starts at
            ' row 64 + 3i, so record 9 uses rows 91 to 93. The count beyond ten goes to Z94.
            Dim each_trader_rows As Integer = 3
            If trader_dt.Tables(0).Rows.Count > 0 Then
                For i = 0 To trader_dt.Tables(0).Rows.Count - 1
                    If i > 9 Then
                        range = xlSheet.Range("Z94")
                        moji_value = CStr(trader_dt.Tables(0).Rows.Count - 10)
                        range.Value = moji_value
                        MRComObject(range)
                        Exit For
                    Else
                        ' BUSINESS_CD is the key for both sub-lists below, appliances and
                        ' subcontractors, which are fetched once per shown record.
                        Dim businessCode As String = CStr(trader_dt.Tables(0).Rows(i)("BUSINESS_CD"))
                        Dim ApplianceList As DataSet = selectApplianceList(businessCode)

                        '品数、UNIT
                        If ApplianceList.Tables(0).Rows.Count > 0 Then
                            Dim k As Integer
                            For k = 0 To ApplianceList.Tables(0).Rows.Count - 1
                                ' Up to three appliance rows fit into the record's three rows, k =
                                ' 0 to 2, in columns U and Z. The count beyond three goes to
                                ' column AC on the record's second row.
                                If k > 2 Then
                                    range = xlSheet.Range("AC" & element_start_row + i * each_trader_rows + 1)
                                    moji_value = CStr(ApplianceList.Tables(0).Rows.Count - 3)
                                    range.Value = moji_value
                                    MRComObject(range)
                                    Exit For
                                Else
                                    range = xlSheet.Range("U" & element_start_row + i * each_trader_rows + k)
                                    moji_value = ApplianceList.Tables(0).Rows(k)("ARTICLE_NUM")
                                    range.Value = moji_value
                                    MRComObject(range)

                                    range = xlSheet.Range("Z" & element_start_row + i * each_trader_rows + k)
                                    moji_value = ApplianceList.Tables(0).Rows(k)("PART")
                                    range.Value = moji_value
                                    MRComObject(range)
                                End If
                            Next
                        End If

                        Dim subcontractorList As DataSet = selectTraderList(businessCode)

                        '施工業者
                        If subcontractorList.Tables(0).Rows.Count > 0 Then
                            ' This k is a separate variable from the appliance loop, because each
                            ' If block has its own scope.
                            Dim k As Integer
                            For k = 0 To subcontractorList.Tables(0).Rows.Count - 1
                                ' Subcontractors follow the same three-row cap in column Q. The
                                ' extra count goes to column T on the record's second row.
                                If k > 2 Then
                                    range = xlSheet.Range("T" & element_start_row + i * each_trader_rows + 1)
                                    moji_value = CStr(subcontractorList.Tables(0).Rows.Count - 3)
                                    range.Value = moji_value
                                    MRComObject(range)
                                    Exit For
                                Else
                                    range = xlSheet.Range("Q" & element_start_row + i * each_trader_rows + k)
                                    moji_value = subcontractorList.Tables(0).Rows(k)("SUBCONTRACTOR_NAME")
                                    range.Value = moji_value
                                    MRComObject(range)
                                End If
                            Next
                        End If


                        '家屋名
                        range = xlSheet.Range("B" & element_start_row + i * each_trader_rows)
                        moji_value = trader_dt.Tables(0).Rows(i)("HOUSE_NAME")
                        range.Value = moji_value
                        MRComObject(range)

                        'INQUIRY_DIV
                        range = xlSheet.Range("I" & element_start_row + i * each_trader_rows)
                        moji_value = trader_dt.Tables(0).Rows(i)("INQUIRY_DIV")
                        range.Value = moji_value
                        MRComObject(range)

                        '受付者名
                        range = xlSheet.Range("M" & element_start_row + i * each_trader_rows)
                        moji_value = convertDBNull(trader_dt.Tables(0).Rows(i)("RECEPTIONIST_NAME"))
                        range.Value = moji_value
                        MRComObject(range)

                        '工事名
                        range = xlSheet.Range("B" & element_start_row + i * each_trader_rows + 1)
                        moji_value = convertDBNull(trader_dt.Tables(0).Rows(i)("CONSTRUCTION_NAME"))
                        range.Value = moji_value
                        MRComObject(range)

                        '最終受注額
                        range = xlSheet.Range("I" & element_start_row + i * each_trader_rows + 1)
                        moji_value = trader_dt.Tables(0).Rows(i)("LAST_ORDER_MONEY")
                        range.Value = moji_value
                        MRComObject(range)

                        '営業担当
                        range = xlSheet.Range("M" & element_start_row + i * each_trader_rows + 1)
                        moji_value = convertDBNull(trader_dt.Tables(0).Rows(i)("SALESMAN_NAME"))
                        range.Value = moji_value
                        MRComObject(range)

                        '工事形態
                        range = xlSheet.Range("B" & element_start_row + i * each_trader_rows + 2)
                        moji_value = convertDBNull(trader_dt.Tables(0).Rows(i)("CONSTRUCTION_FORM"))
                        range.Value = moji_value
                        MRComObject(range)

                        '受注日
                        range = xlSheet.Range("I" & element_start_row + i * each_trader_rows + 2)
                        moji_value = trader_dt.Tables(0).Rows(i)("ORDER_DATE")
                        range.Value = moji_value
                        MRComObject(range)

                        '引渡日
                        range = xlSheet.Range("M" & element_start_row + i * each_trader_rows + 2)
                        moji_value = convertDBNull(trader_dt.Tables(0).Rows(i)("DELIVERY_DATE"))
                        range.Value = moji_value
                        MRComObject(range)
                    End If
                Next
            End If

            '履歴情報
            element_start_row = 98
            ' History uses rows 98 to 100, three entries at most, with the remaining count in
            ' Z101.
            If history_dt.Tables(0).Rows.Count > 0 Then
                For i = 0 To history_dt.Tables(0).Rows.Count - 1
                    If i > 2 Then
                        range = xlSheet.Range("Z101")
                        moji_value = CStr(history_dt.Tables(0).Rows.Count - 3)
                        range.Value = moji_value
                        MRComObject(range)
                        Exit For
                    Else
                        '日付
                        range = xlSheet.Range("A" & element_start_row + i)
                        moji_value = history_dt.Tables(0).Rows(i)("BUSINESS_DATE")
                        range.Value = moji_value
                        MRComObject(range)

                        '種別
                        range = xlSheet.Range("E" & element_start_row + i)
                        moji_value = history_dt.Tables(0).Rows(i)("BUSINESS_KIND")
                        range.Value = moji_value
                        MRComObject(range)

                        '件名
                        range = xlSheet.Range("I" & element_start_row + i)
                        moji_value = history_dt.Tables(0).Rows(i)("SUBJECT")
                        range.Value = moji_value
                        MRComObject(range)

                        'MEMO
                        range = xlSheet.Range("N" & element_start_row + i)
                        moji_value = history_dt.Tables(0).Rows(i)("MEMO")
                        range.Value = moji_value
                        MRComObject(range)
                    End If
                Next
            End If


            ' Alerts are off only around SaveAs, so a prompt cannot block the hidden instance.
            xlApp.DisplayAlerts = False 'Excelのマクロ実行時確認メッセージを表示しない
            xlSheet.SaveAs(filename, myExcelFileType)
            xlApp.DisplayAlerts = True  'Excelのマクロ実行時確認メッセージを表示する

            ' Child objects are released before their parents. The workbook is closed without
            ' saving, because SaveAs already wrote the file.
            MRComObject(xlSheet)
            MRComObject(xlSheets)

            xlBook.Close(False)
            MRComObject(xlBook)
            MRComObject(xlBooks)

            xlApp.Quit()
            MRComObject(xlApp)

            ' As in the list export, reaching End Function returns the default 0 for success.
            System.GC.Collect()

        Catch ex As Exception
            ' The error message is logged, then the same cleanup as the success path runs.
            Dim mylog As New clsLog

            mylog.outErrLog(ex.Message)

            '終了処理
            MRComObject(xlSheet)
            MRComObject(xlSheets)

            ' Close is called only when Open succeeded. The release calls accept Nothing for
            ' objects never assigned.
            If xlBook IsNot Nothing Then
                xlBook.Close(False)
            End If
            MRComObject(xlBook)
            MRComObject(xlBooks)

            xlApp.Quit()
            MRComObject(xlApp)

            System.GC.Collect()
            ' Every caught failure, including a missing customer row, returns -1.
            Return (-1)
        End Try
    End Function

    ''' <summary>
    ''' エクセルオブジェクトの解放
    ''' </summary>
    ''' <param name="objCom">エクセルオブジェクト</param>
    ''' <remarks></remarks>
    Private Sub MRComObject(ByRef objCom As Object)
        ' Releases one COM wrapper fully and clears the caller's variable. Because the parameter
        ' is ByRef, the caller's variable becomes Nothing even when the release fails. Calls are
        ' made right after each Range, Font or Borders use, so no wrapper is left holding Excel
        ' open.
        Try
            ' Nothing and non-COM values are skipped, so the method can be called on variables
            ' that were never assigned or were already released.
            If Not objCom Is Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(objCom) Then
                ' ReleaseComObject returns the wrapper's remaining reference count. Looping until
                ' it reaches 0 drops every reference the runtime added for this wrapper.
                Do While (System.Runtime.InteropServices.Marshal.ReleaseComObject(objCom) > 0)
                Loop
            End If
        Catch
        Finally
            ' The Catch above has no body, so a release error is ignored. Finally clears the
            ' reference anyway.
            objCom = Nothing
        End Try
    End Sub

End Class
