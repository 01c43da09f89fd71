Imports System.Text
Imports System.Data.SqlClient
''' <summary>
''' Writes Shift_JIS CSV files in which every field, headers included, is wrapped in double quotes,
''' embedded quotes are doubled and each line ends with CRLF.
''' </summary>
Public Class clsCreateCSVFile

    ''' <summary>
    ''' datatableに入ったデータからcsvを作る
    ''' </summary>
    ''' <param name="dtable">データのあるデータテーブル</param>
    ''' <param name="csvPath">出力ファイルパス</param>
    Public Sub createCSVFile(ByVal dtable As DataTable, ByVal csvPath As String)

        ' Passing False to StreamWriter overwrites any existing file at csvPath instead of
        ' appending to it.
        Dim SR As New System.IO.StreamWriter(csvPath, False, System.Text.Encoding.GetEncoding("Shift_JIS"))

        Dim rowCount, colCount As Integer
        ' rowCount holds the number of columns and colCount the last column index. A separator is
        ' written only while i or k is below that index, so no trailing separator appears.
        rowCount = dtable.Columns.Count
        colCount = rowCount - 1
        Dim i As Integer = 0
        Dim k As Integer = 0
        Dim str2 As String

        ' The opening quote is written before the loop and the closing quote after it, and ","
        ' goes between fields. For example, captions A and B"x produce "A","B""x".
        SR.Write("""")
        For i = 0 To rowCount - 1
            str2 = dtable.Columns(i).Caption
            If str2.IndexOf(""""c) > -1 Then
                str2 = str2.Replace("""", """""")
            End If
            SR.Write(str2)
            If colCount > i Then
                SR.Write(""",""")
            End If
        Next
        SR.Write("""")
        SR.Write(vbCrLf)

        For Each dr As DataRow In dtable.Rows
            SR.Write("""")
            For k = 0 To rowCount - 1
                Dim a As String
                ' A DBNull cell turns into an empty string through ToString, so null values appear
                ' as "".
                a = dr(k).ToString()
                If a.IndexOf(""""c) > -1 Then
                    a = a.Replace("""", """""")
                End If

                SR.Write(a)
                If colCount > k Then
                    SR.Write(""",""")
                End If
            Next
            SR.Write("""")
            SR.Write(vbCrLf)
        Next

        SR.Close()
    End Sub


    ''' <summary>
    ''' 汎用エクスポート 必要項目のみcsvに出力する
    ''' </summary>
    ''' <param name="dgridV">出力元dgridv</param>
    ''' <param name="outitem">出力列を定義</param>
    ''' <param name="csvPath">出力先、ファイルパス</param>
    ''' <returns>成功かを返す</returns>
    Public Function createCSVFileEx(ByVal dgridV As DataGridView, ByVal outitem As String(), ByVal csvPath As String) As Boolean
        Dim dt As DataTable
        Dim rowCount, colCount, totalCount, outCount As Integer
        Dim i, k As Integer
        Dim SR As System.IO.StreamWriter = Nothing
        Dim str2 As String

        Try
            ' The grid must be bound directly to a DataTable. Any other DataSource fails the
            ' conversion, the exception is caught and the method returns False.
            dt = dgridV.DataSource

            ' Entry k is both the caption for column k of the bound table and the slot matched by
            ' outitem(k). Columns are read by position, so the table's column order must follow
            ' this array.
            Dim fieldName() As String = {"", "", "氏名", "氏名(カナ)", "性別", "生年月日", "郵便番号", "住所", "マンション名など", "電話番号1", "FAX", "電話番号2", "メールアドレス", "個人法人種別", "", "", ""}
            Dim enc As Encoding
            enc = Encoding.GetEncoding("Shift_JIS")

            SR = New System.IO.StreamWriter(csvPath, False, enc)
            rowCount = dt.Columns.Count
            colCount = rowCount - 1
            ' Each outitem entry is "0" or "1", so totalCount counts the selected columns. For
            ' example, outitem set to "1" only at indexes 2 and 3 gives totalCount 2 and the
            ' header "No.","氏名","氏名(カナ)".
            For i = 0 To outitem.Length - 1
                totalCount += CInt(outitem(i))
            Next
            ' Every line begins with a fixed "No." column, which is closed with quote-comma before
            ' the quote that opens the first selected field.
            SR.Write("""")
            SR.Write("No.")
            SR.Write(""",")

            SR.Write("""")
            ' The loop runs over all 17 fieldName slots, so outitem needs at least 17 entries; a
            ' shorter array throws and the method returns False.
            For k = 0 To fieldName.Length - 1
                If outitem(k) = "1" Then
                    outCount = outCount + 1
                    SR.Write(fieldName(k))
                    If totalCount > outCount Then
                        SR.Write(""",""")
                    End If
                End If
            Next

            SR.Write("""")
            SR.Write(vbCrLf)

            Dim Cstm_mst As DataRow = Nothing
            Dim Index As Integer = 0
            Dim gyo = 1

            ' Only grid rows whose column 0 cell is True are exported, and gyo numbers them 1, 2,
            ' 3… with no gaps.
            For r As Integer = 0 To dgridV.Rows.Count - 1
                outCount = 0
                If dgridV.Item(0, r).Value = True Then
                    ' Looks for the table row whose first column text equals grid column 8; when
                    ' several match, the last one wins. With no match, Cstm_mst keeps the row
                    ' found for an earlier checked grid row, or is Nothing on the first, which
                    ' throws and leads to False.
                    For k = 0 To dt.Rows.Count - 1
                        If dt.Rows(k).Item(0).ToString() = dgridV.Item(8, r).Value Then
                            Cstm_mst = dt.Rows(k)
                        End If
                    Next

                    SR.Write("""")
                    SR.Write(gyo)
                    SR.Write(""",")

                    SR.Write("""")

                    For k = 0 To fieldName.Length - 1
                        If outitem(k) = "1" Then
                            outCount = outCount + 1
                            ' Column k of the matched row is written for slot k, so the output
                            ' follows fieldName's positions, not the grid's visible columns.
                            str2 = Cstm_mst(k).ToString()
                            If str2.IndexOf(""""c) > -1 Then
                                str2 = str2.Replace("""", """""")
                            End If
                            SR.Write(str2)

                            If totalCount > outCount Then
                                SR.Write(""",""")
                            End If
                        End If
                    Next
                    SR.Write("""")
                    SR.Write(vbCrLf)
                    gyo += 1
                End If
            Next

            SR.Close()

            Return True

        Catch ex As Exception
            ' The writer is closed so the file handle is released; whatever was written before the
            ' exception stays in the file, and the caller only sees False.
            If SR IsNot Nothing Then SR.Close()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' For each code in code_list, writes the customer's own contact fields joined with the fields
    ''' of each customer linked to it through TBL_INTRODUCER and TBL_REL_INTRODUCER, under 17 fixed
    ''' captions.
    ''' </summary>
    Public Function createCSVFileForIntroducer(ByVal code_list As ArrayList, ByVal csvPath As String) As Boolean
        Dim SR As System.IO.StreamWriter = Nothing
        Try
            'csv書込み定義
            Dim enc As Encoding = Encoding.GetEncoding("Shift_JIS")

            Dim ds As DataSet
            Dim colCount As Integer
            Dim strRowname As String

            '属性名取得
            ds = selectCustomerAttribute("")
            ' The attribute caption defaults to 属性 and is replaced by column 0 of the first
            ' attribute row whose ATTRIBUTE_KEY is 1.
            strRowname = "属性"
            If ds.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    If CInt(ds.Tables(0).Rows(i).Item("ATTRIBUTE_KEY")) = 1 Then
                        strRowname = CStr(ds.Tables(0).Rows(i).Item(0))
                        Exit For
                    End If
                Next
            End If

            ' 固定項目
            Dim fieldName() As String = {"紹介した顧客氏名" _
                                         , "紹介した顧客氏名(カナ)" _
                                         , "郵便番号" _
                                         , "紹介者住所" _
                                         , "紹介者マンション名など" _
                                         , "電話番号1" _
                                         , "電話番号2" _
                                         , "FAX" _
                                         , "メモ" _
                                         , "紹介された顧客氏名" _
                                         , "紹介された顧客カナ" _
                                         , "顧客コード" _
                                         , "顧客認識番号" _
                                         , "ランク" _
                                         , strRowname _
                                         , "担当者" _
                                         , "メモ"}

            SR = New System.IO.StreamWriter(csvPath, False, enc)
            colCount = fieldName.Length
            Dim iCount = colCount - 1

            '件数分くりかえし
            SR.Write("""")
            For k = 0 To colCount - 1
                SR.Write(fieldName(k))
                If k < iCount Then
                    SR.Write(""",""")
                End If
            Next
            SR.Write("""")
            SR.Write(vbCrLf)


            'db接続クラス
            Dim clsSql As New clsSQL
            Dim strSQL As String

            'セットstring作成
            Dim strSet As String = ""
            ' The codes are joined with commas and no quotes, so {101, 205} becomes 101,205 inside
            ' IN (…); codes must therefore be numeric text.
            For Index = 0 To code_list.Count - 1
                If strSet = "" Then
                    strSet = code_list(Index)
                Else
                    strSet = strSet & "," & code_list(Index)
                End If
            Next

            'リレーションデータ読込
            strSQL = "  SELECT "
            strSQL += " A.CUSTOMER_CD, "
            strSQL += " A.NAME, "
            strSQL += " A.NAME_KANA, "
            strSQL += " A.ZIP_CODE, "
            strSQL += " A.ADDRESS1, "
            strSQL += " A.ADDRESS2, "
            strSQL += " A.PHONE, "
            strSQL += " A.MOBILE, "
            strSQL += " A.FAX, "
            strSQL += " A.MEMO, "
            strSQL += " D.NAME AS INTRODUCER_NAME, "
            strSQL += " D.NAME_KANA AS INTRODUCER_KANA,"
            strSQL += " D.CUSTOMER_CD AS INTRODUCER_CUSTOMER_CD,"
            strSQL += " D.RECOGNITION_NUMBER AS INTRODUCER_RECOGNITION_NUMBER,"
            strSQL += " D.RANK AS INTRODUCER_RANK,"
            strSQL += " D.ATTRIBUTE AS INTRODUCER_ATTRIBUTE,"
            strSQL += " D.SALESMAN_NAME AS INTRODUCER_SALESMAN_NAME,"
            strSQL += " D.MEMO AS INTRODUCER_MEMO "
            strSQL += " FROM "
            strSQL += " TBL_CUSTOMER A "
            strSQL += " LEFT JOIN TBL_INTRODUCER B ON A.CUSTOMER_CD = B.INTRODUCER_CUSTOMER_CD "
            strSQL += " LEFT JOIN TBL_REL_INTRODUCER C ON C.INTRODUCER_CD = B.INTRODUCER_CD "
            ' The LEFT JOINs keep a customer with no linked customer as a single row with null D
            ' columns, and a customer with several links yields one row per link.
            strSQL += " LEFT JOIN TBL_CUSTOMER D ON D.CUSTOMER_CD = C.CUSTOMER_CD"
            strSQL += " WHERE "
            strSQL += " A.CUSTOMER_CD IN (" & strSet & ")"

            Dim Rel_ds As DataSet = clsSql.SQLQuerys(strSQL)

            'データのフィルタ　複数紹介者を検索する時使える
            Dim filter As String

            'インデックス
            Dim inx As Integer = 0

            'ループ
            For Index = 0 To code_list.Count - 1
                'filterを準備　デフォルトは顧客コード
                filter = code_list(Index)
                ' Rows are written in code_list order, not query order, and each code is quoted in
                ' the filter expression. A code listed twice is exported twice.
                Dim selected_rows As DataRow() = Rel_ds.Tables(0).Select(" CUSTOMER_CD = '" & filter & "'")
                If selected_rows.Length > 0 Then
                    For i As Integer = 0 To selected_rows.Length - 1
                        '出力データ作成()
                        Dim Cstm_mst As DataRow = selected_rows(i)

                        '列ループ
                        SR.Write("""")
                        For c As Integer = 0 To colCount - 1
                            'データ格納
                            Dim InStr As String = mdl_Common.convertDBNull(Cstm_mst(c + 1))
                            If InStr.IndexOf(""""c) > -1 Then
                                InStr = InStr.Replace("""", """""")
                            End If
                            'CSV書込
                            SR.Write(InStr)
                            If c < iCount Then
                                SR.Write(""",""")
                            End If
                        Next
                        SR.Write("""")
                        SR.Write(vbCrLf)
                    Next
                End If
            Next

            SR.Close()

            Return True
        Catch ex As Exception
            ' On any failure the writer is closed and False returned, and the partly written file
            ' is left in place.
            If SR IsNot Nothing Then SR.Close()
            Return False
        End Try


    End Function

    'Ver3.5
    ''' <summary>
    ''' 阻害食べた層のサンプル出力
    ''' 汎用エクスポート 必要項目のみcsvに出力する
    ''' </summary>
    ''' <param name="dgridV">出力元dgridv</param>
    ''' <param name="outitem">出力列を定義</param>
    ''' <param name="csvPath">出力先、ファイルパス</param>
    ''' <returns>成功かを返す</returns>
    Public Function createCSVFileExLayerSample(ByVal dgridV As DataGridView, ByVal outitem As String(), ByVal csvPath As String) As Boolean
        Dim dt As DataTable
        Dim rowCount, colCount, totalCount, outCount As Integer
        Dim i, k As Integer
        Dim SR As System.IO.StreamWriter = Nothing
        Dim str2 As String

        Try
            dt = dgridV.DataSource

            ' Nine positional captions, so outitem needs at least 9 entries, and column k of the
            ' bound table feeds slot k.
            Dim fieldName() As String = {"", "", "氏名", "氏名(カナ)", "郵便番号", "住所", "マンション名など", "電話番号1", "FAX"}

            Dim enc As Encoding
            enc = Encoding.GetEncoding("Shift_JIS")

            SR = New System.IO.StreamWriter(csvPath, False, enc)
            rowCount = dt.Columns.Count
            colCount = rowCount - 1
            For i = 0 To outitem.Length - 1
                totalCount += CInt(outitem(i))
            Next
            SR.Write("""")
            SR.Write("No.")
            SR.Write(""",")

            SR.Write("""")
            For k = 0 To fieldName.Length - 1
                If outitem(k) = "1" Then
                    outCount = outCount + 1
                    SR.Write(fieldName(k))
                    If totalCount > outCount Then
                        SR.Write(""",""")
                    End If
                End If
            Next

            SR.Write("""")
            SR.Write(vbCrLf)

            Dim Cstm_mst As DataRow = Nothing
            Dim Index As Integer = 0
            Dim gyo = 1

            For r As Integer = 0 To dgridV.Rows.Count - 1
                outCount = 0
                If dgridV.Item(0, r).Value = True Then
                    For k = 0 To dt.Rows.Count - 1
                        ' A row matches when CUSTOMER_CD equals grid column 3 and DISP_NO equals
                        ' grid column 4. And evaluates both comparisons, and the last matching row
                        ' wins.
                        If dt.Rows(k)("CUSTOMER_CD").ToString() = dgridV.Item(3, r).Value _
                        And dt.Rows(k)("DISP_NO").ToString() = dgridV.Item(4, r).Value Then
                            Cstm_mst = dt.Rows(k)
                        End If
                    Next

                    SR.Write("""")
                    SR.Write(gyo)
                    SR.Write(""",")

                    SR.Write("""")

                    For k = 0 To fieldName.Length - 1
                        If outitem(k) = "1" Then
                            outCount = outCount + 1
                            ' Written by position as in createCSVFileEx, so the bound table's
                            ' first nine columns must follow fieldName's order.
                            str2 = Cstm_mst(k).ToString()
                            If str2.IndexOf(""""c) > -1 Then
                                str2 = str2.Replace("""", """""")
                            End If
                            SR.Write(str2)

                            If totalCount > outCount Then
                                SR.Write(""",""")
                            End If
                        End If
                    Next
                    SR.Write("""")
                    SR.Write(vbCrLf)
                    gyo += 1
                End If
            Next

            SR.Close()

            Return True

        Catch ex As Exception
            If SR IsNot Nothing Then SR.Close()
            Return False
        End Try
    End Function

End Class
