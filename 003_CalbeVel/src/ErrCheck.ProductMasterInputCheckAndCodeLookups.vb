' Validates one product-master CSV row and turns it into SQL. It also provides lookups that find
' customer, house and business codes from phone numbers, names and codes. InputCheckForMstProduct
' runs required-field, length and price-format checks, and logs each failure with a 1-based row
' number. In check mode it returns only a pass/fail flag. In insert mode it writes maker, fixture
' and area names into TBL_NAME straight away and returns an UPDATE or INSERT statement for the
' caller to execute. checkNameExists performs the same TBL_NAME registration for any category and
' returns the SEQ it used. GetHouseCd takes a customer code like the one GetCustomerCd returns,
' and GetCodeBusiness takes both codes; "0" is returned when nothing is found.
Partial Public Class ErrCheck


#Region "商品情報マスタ登録処理"
    ''' <summary>
    ''' 商品情報マスタ登録処理
    ''' </summary>
    ''' <param name="sqlCn">データベースオブジェクト</param>
    ''' <param name="csvRecord">CSVレコード</param>
    ''' <param name="myLog">ログオブジェクト</param>
    ''' <param name="logDir">ログファイル格納フォルダパス</param>
    ''' <param name="rowNumber">行番号</param>
    ''' <param name="import_proc_type">０：新規、１：物件追加、２：更新、３：完全削除後挿入</param>
    ''' <param name="IsCheck">True：データチェックのみ　False：データ挿入</param>
    ''' <returns>エラーメッセージ</returns>
    Public Function InputCheckForMstProduct(ByRef sqlCn As BaseQuery, ByRef csvRecord() As String, ByRef myLog As Log, ByRef logDir As String, _
                                            ByRef rowNumber As Integer, ByVal import_proc_type As String, ByVal IsCheck As Boolean) As ArrayList

        Dim price As String     '価格
        Dim kig As String       '器具
        Dim product_number As String    '品番
        Dim explanation As String   '簡易説明
        Dim area As String      '部位

        Dim msgTxt As String
        ' Starts True and is only cleared by a failed check. Every check therefore runs and logs
        ' its own message instead of stopping at the first failure, so one row can produce several
        ' log lines.
        Dim IsSuccess As Boolean = True
        Dim myUtil As New Util
        ' Result list. In check mode it holds one flag: "1" means errors and "0" means none. In
        ' insert mode it holds one SQL statement, nothing, or the "0" added for a row with the
        ' wrong column count.
        Dim myList As New ArrayList

        Dim p_name As String    '商品名
        Dim maker_name As String   'メーカー名

        '入力チェック処理
        If csvRecord.Length <> 8 Then
            ' Exactly eight columns are expected, at indexes 0 to 7: maker, fixture, product name,
            ' product number, explanation, size, price and area. rowNumber is treated as
            ' zero-based, so row 0 is reported as [1].
            msgTxt = "商品情報マスタ情報：CSVファイルは正しくありません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, msgTxt)

            ' A row with the wrong column count stops here before any column is read. Check mode
            ' reports it as "1", while insert mode returns "0" and builds no SQL.
            If IsCheck Then
                myList.Add("1")
            Else
                myList.Add("0")
            End If

            Return myList
        End If

        '------------------------------------------------------------
        '必須チェック
        '------------------------------------------------------------
        maker_name = csvRecord(0)
        ' Only the empty string counts as missing; a value made only of spaces passes this check.
        If maker_name = "" Then
            msgTxt = "商品情報マスタ情報：メーカー名称が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, msgTxt)
            IsSuccess = False
        End If
        ' Maker (column 0), product name (column 2) and product number (column 3) are the three
        ' values that later identify an existing row in TBL_MST_PRODUCT.
        p_name = csvRecord(2)
        If p_name = "" Then
            msgTxt = "商品情報マスタ情報：商品名が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, msgTxt)
            IsSuccess = False
        End If
        product_number = csvRecord(3)
        If product_number = "" Then
            msgTxt = "商品情報マスタ情報：品番が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, msgTxt)
            IsSuccess = False
        End If

        '------------------------------------------------------------
        '文字数チェック
        '------------------------------------------------------------
        If myUtil.CheckLength(maker_name, 25) = False Then
            ' Length checks run even when a required check has already failed, so a blank or
            ' overlong field adds its own message and all messages for the row are logged
            ' together.
            msgTxt = "商品情報マスタ情報：メーカー名称の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, msgTxt)
            IsSuccess = False
        End If
        ' Column 1 (fixture) is optional. It is only length-checked here, and it is registered in
        ' TBL_NAME only when it is not empty.
        kig = csvRecord(1)
        If myUtil.CheckLength(kig, 25) = False Then
            msgTxt = "商品情報マスタ情報：器具の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, msgTxt)
            IsSuccess = False
        End If
        If myUtil.CheckLength(p_name, 50) = False Then
            msgTxt = "商品情報マスタ情報：商品名の文字数が制限(50)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, msgTxt)
            IsSuccess = False
        End If
        If myUtil.CheckLength(product_number, 50) = False Then
            msgTxt = "商品情報マスタ情報：品番の文字数が制限(50)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, msgTxt)
            IsSuccess = False
        End If
        explanation = csvRecord(4)
        If myUtil.CheckLength(explanation, 200) = False Then
            msgTxt = "商品情報マスタ情報：簡易説明の文字数が制限(200)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, msgTxt)
            IsSuccess = False
        End If
        Dim size As String = csvRecord(5)
        If myUtil.CheckLength(size, 50) = False Then
            msgTxt = "商品情報マスタ情報：サイズの文字数が制限(50)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, msgTxt)
            IsSuccess = False
        End If
        ' Price stays text throughout. It is limited to 8 characters and written as a quoted
        ' string in the SQL below.
        price = csvRecord(6)
        If myUtil.CheckLength(price, 8) = False Then
            msgTxt = "商品情報マスタ情報：価格の文字数が制限(8)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, msgTxt)
            IsSuccess = False
        End If
        area = csvRecord(7)
        If myUtil.CheckLength(area, 25) = False Then
            msgTxt = "商品情報マスタ情報：エリア(部位)の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, msgTxt)
            IsSuccess = False
        End If

        '------------------------------------------------------------
        'フォーマットチェック
        '------------------------------------------------------------
        '価格
        If myUtil.CheckSubNum(price) = False Then
            ' The accepted price format is decided by Util.CheckSubNum. A failure here only sets
            ' the flag and logs a message, like every other check.
            msgTxt = "商品情報マスタ情報：価格のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, msgTxt)
            IsSuccess = False
        End If

        ' Check mode ends here without touching the database, so a whole file can be validated
        ' before anything is written.
        If IsCheck = True Then
            '入力チェックに終わります。
            If IsSuccess = False Then
                myList.Add("1")
            Else
                myList.Add("0")
            End If
            Return myList
        End If

        ' In insert mode, name rows are executed immediately through ExecSql, but the product
        ' statement is only returned. Maker, fixture and area entries are therefore created even
        ' if the returned SQL is never run.
        If IsSuccess = True Then
            'メーカー名
            Dim sql As String = " SELECT SEQ, NAME FROM TBL_NAME WHERE NAME_DIV = '" & myUtil.CheckTextEscape("MKA").ToString.Trim("""") & "' ORDER BY SEQ DESC "
            Dim ds1 As New DataSet
            sqlCn.SelectSql(sql, ds1)

            ' Empty maker category: the first entry gets SEQ 1.
            If ds1.Tables(0).Rows.Count = 0 Then
                sql = "  INSERT INTO "
                sql = sql & " TBL_NAME "
                sql = sql & " ( "
                sql = sql & " NAME_DIV, "
                sql = sql & " SEQ, "
                sql = sql & " DIV, "
                sql = sql & " NAME "
                sql = sql & " ) "
                sql = sql & " VALUES "
                sql = sql & " ( "
                sql = sql & " 'MKA', "
                sql = sql & " '1', "
                sql = sql & " 'メーカー', "
                sql = sql & " '" & myUtil.CheckTextEscape(maker_name).ToString.Trim("""") & "' "
                sql = sql & " ) "

                sqlCn.ExecSql(sql)
            Else
                ' The duplicate test runs in memory with DataTable.Select against the rows already
                ' fetched. The name is escaped and trimmed the same way as when it is stored, so
                ' the comparison matches the stored text.
                Dim rows() As DataRow = ds1.Tables(0).Select(" NAME = '" & myUtil.CheckTextEscape(maker_name).ToString.Trim("""") & "'")

                If rows.Length = 0 Then
                    sql = "  INSERT INTO "
                    sql = sql & " TBL_NAME "
                    sql = sql & " ( "
                    sql = sql & " NAME_DIV, "
                    sql = sql & " SEQ, "
                    sql = sql & " DIV, "
                    sql = sql & " NAME "
                    sql = sql & " ) "
                    sql = sql & " VALUES "
                    sql = sql & " ( "
                    sql = sql & " 'MKA', "
                    ' The new SEQ is the fetched maximum plus one. For example, if the highest
                    ' maker SEQ is 7, the new maker is stored with '8'.
                    sql = sql & " '" & CInt(ds1.Tables(0).Rows(0).Item("SEQ")) + 1 & "', "
                    sql = sql & " 'メーカー', "
                    sql = sql & " '" & myUtil.CheckTextEscape(maker_name).ToString.Trim("""") & "' "
                    sql = sql & " ) "

                    sqlCn.ExecSql(sql)
                End If
            End If

            '器具
            If myUtil.CheckTextEscape(kig).ToString.Trim("""").Length > 0 Then
                ' Same pattern as for makers, under category KIG: the highest SEQ comes first, SEQ
                ' 1 is used for an empty category, and otherwise a name not yet present gets the
                ' maximum plus one.
                sql = " SELECT SEQ, NAME FROM TBL_NAME WHERE NAME_DIV = '" & myUtil.CheckTextEscape("KIG").ToString.Trim("""") & "' ORDER BY SEQ DESC "
                Dim ds2 As New DataSet
                sqlCn.SelectSql(sql, ds2)

                If ds2.Tables(0).Rows.Count = 0 Then
                    sql = "  INSERT INTO "
                    sql = sql & " TBL_NAME "
                    sql = sql & " ( "
                    sql = sql & " NAME_DIV, "
                    sql = sql & " SEQ, "
                    sql = sql & " DIV, "
                    sql = sql & " NAME "
                    sql = sql & " ) "
                    sql = sql & " VALUES "
                    sql = sql & " ( "
                    sql = sql & " 'KIG', "
                    sql = sql & " '1', "
                    sql = sql & " '器具', "
                    sql = sql & " '" & myUtil.CheckTextEscape(kig).ToString.Trim("""") & "' "
                    sql = sql & " ) "

                    sqlCn.ExecSql(sql)
                Else
                    Dim rows() As DataRow = ds2.Tables(0).Select(" NAME = '" & myUtil.CheckTextEscape(kig).ToString.Trim("""") & "'")

                    If rows.Length = 0 Then
                        sql = "  INSERT INTO "
                        sql = sql & " TBL_NAME "
                        sql = sql & " ( "
                        sql = sql & " NAME_DIV, "
                        sql = sql & " SEQ, "
                        sql = sql & " DIV, "
                        sql = sql & " NAME "
                        sql = sql & " ) "
                        sql = sql & " VALUES "
                        sql = sql & " ( "
                        sql = sql & " 'KIG', "
                        sql = sql & " '" & CInt(ds2.Tables(0).Rows(0).Item("SEQ")) + 1 & "', "
                        sql = sql & " '器具', "
                        sql = sql & " '" & myUtil.CheckTextEscape(kig).ToString.Trim("""") & "' "
                        sql = sql & " ) "

                        sqlCn.ExecSql(sql)
                    End If
                End If
            End If

            '部位
            If myUtil.CheckTextEscape(area).ToString.Trim("""").Length > 0 Then
                sql = " SELECT SEQ, NAME FROM TBL_NAME WHERE NAME_DIV = '" & myUtil.CheckTextEscape("BUI").ToString.Trim("""") & "' ORDER BY SEQ DESC "
                Dim ds3 As New DataSet
                sqlCn.SelectSql(sql, ds3)

                ' No area entries yet, so this one starts the BUI numbering at 1.
                If ds3.Tables(0).Rows.Count = 0 Then
                    sql = "  INSERT INTO "
                    sql = sql & " TBL_NAME "
                    sql = sql & " ( "
                    sql = sql & " NAME_DIV, "
                    sql = sql & " SEQ, "
                    sql = sql & " DIV, "
                    sql = sql & " NAME "
                    sql = sql & " ) "
                    sql = sql & " VALUES "
                    sql = sql & " ( "
                    sql = sql & " 'BUI', "
                    sql = sql & " '1', "
                    sql = sql & " '部位', "
                    sql = sql & " '" & myUtil.CheckTextEscape(area).ToString.Trim("""") & "' "
                    sql = sql & " ) "

                    sqlCn.ExecSql(sql)
                Else
                    Dim rows() As DataRow = ds3.Tables(0).Select(" NAME = '" & myUtil.CheckTextEscape(area).ToString.Trim("""") & "'")

                    If rows.Length = 0 Then
                        sql = "  INSERT INTO "
                        sql = sql & " TBL_NAME "
                        sql = sql & " ( "
                        sql = sql & " NAME_DIV, "
                        sql = sql & " SEQ, "
                        sql = sql & " DIV, "
                        sql = sql & " NAME "
                        sql = sql & " ) "
                        sql = sql & " VALUES "
                        sql = sql & " ( "
                        sql = sql & " 'BUI', "
                        ' For example, if the highest BUI SEQ is 3, the new area is stored with
                        ' '4'.
                        sql = sql & " '" & CInt(ds3.Tables(0).Rows(0).Item("SEQ")) + 1 & "', "
                        sql = sql & " '部位', "
                        sql = sql & " '" & myUtil.CheckTextEscape(area).ToString.Trim("""") & "' "
                        sql = sql & " ) "

                        sqlCn.ExecSql(sql)
                    End If
                End If
            End If

            ' An existing product is matched on maker, product name and product number only;
            ' explanation, size, price, fixture and area play no part in the match.
            sql = " SELECT MAKER_NAME FROM TBL_MST_PRODUCT "
            sql = sql & " WHERE "
            sql = sql & " MAKER_NAME = '" & myUtil.CheckTextEscape(maker_name).ToString.Trim("""") & "' "
            sql = sql & " AND PRODUCT_NAME = '" & myUtil.CheckTextEscape(p_name).ToString.Trim("""") & "' "
            sql = sql & " AND PRODUCT_NUMBER = '" & myUtil.CheckTextEscape(product_number).ToString.Trim("""") & "' "

            Dim ds As New DataSet
            sqlCn.SelectSql(sql, ds)

            ' Existing product: only import_proc_type "2" produces an UPDATE. Every other type
            ' logs that the product is already registered and returns an empty list.
            If ds.Tables(0).Rows.Count > 0 Then
                If import_proc_type = "2" Then  '更新
                    ' Overwrites fixture, explanation, size, price and area. The three key columns
                    ' appear only in the WHERE clause and are never changed.
                    Dim strSQL As New Text.StringBuilder("")
                    strSQL.Append(" UPDATE TBL_MST_PRODUCT ")      '更新先テーブル
                    strSQL.Append(" SET ")

                    strSQL.Append(" KIG_NAME = '" & myUtil.CheckTextEscape(kig).ToString.Trim("""") & "'")
                    strSQL.Append(" ,EXPLANATION = '" & myUtil.CheckTextEscape(explanation).ToString.Trim("""") & "'")
                    strSQL.Append(" ,SIZE = '" & myUtil.CheckTextEscape(size).ToString.Trim("""") & "'")
                    strSQL.Append(" ,PRICE = '" & myUtil.CheckTextEscape(price).ToString.Trim("""") & "'")
                    strSQL.Append(" ,AREA = '" & myUtil.CheckTextEscape(area).ToString.Trim("""") & "'")

                    strSQL.Append(" WHERE ")
                    strSQL.Append(" MAKER_NAME = '" & myUtil.CheckTextEscape(maker_name).ToString.Trim("""") & "'")
                    strSQL.Append(" AND PRODUCT_NAME = '" & myUtil.CheckTextEscape(p_name).ToString.Trim("""") & "'")
                    strSQL.Append(" AND PRODUCT_NUMBER = '" & myUtil.CheckTextEscape(product_number).ToString.Trim("""") & "'")

                    ' The statement is returned, not executed; the caller decides when to run it.
                    myList.Add(strSQL.ToString)
                Else
                    msgTxt = "商品情報マスタ情報：商品情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
                    myLog.writeLog(logDir, msgTxt)
                End If
                Return myList
            Else
                '' Insert文
                Dim insertQuery As New Text.StringBuilder(" INSERT INTO TBL_MST_PRODUCT ")      '登録先テーブル
                ' No matching product: an INSERT of all eight columns in CSV order is returned,
                ' whatever import_proc_type is.
                insertQuery.Append(" (")

                insertQuery.Append(" MAKER_NAME,")
                insertQuery.Append(" KIG_NAME,")
                insertQuery.Append(" PRODUCT_NAME, ")
                insertQuery.Append(" PRODUCT_NUMBER, ")
                insertQuery.Append(" EXPLANATION, ")
                insertQuery.Append(" SIZE, ")
                insertQuery.Append(" PRICE, ")
                insertQuery.Append(" AREA ")
                insertQuery.Append(" )")

                insertQuery.Append(" VALUES ")
                insertQuery.Append(" (")
                insertQuery.Append(" '" & myUtil.CheckTextEscape(maker_name).ToString.Trim("""") & "',")

                insertQuery.Append(" '" & myUtil.CheckTextEscape(kig).ToString.Trim("""") & "',")

                insertQuery.Append(" '" & myUtil.CheckTextEscape(p_name).ToString.Trim("""") & "',")
                insertQuery.Append(" '" & myUtil.CheckTextEscape(product_number).ToString.Trim("""") & "',")
                insertQuery.Append(" '" & myUtil.CheckTextEscape(explanation).ToString.Trim("""") & "',")
                insertQuery.Append(" '" & myUtil.CheckTextEscape(size).ToString.Trim("""") & "',")
                insertQuery.Append(" '" & myUtil.CheckTextEscape(price).ToString.Trim("""") & "',")
                insertQuery.Append(" '" & myUtil.CheckTextEscape(area).ToString.Trim("""") & "'")
                insertQuery.Append(" )")

                myList.Add(insertQuery.ToString)

                Return myList

            End If
        Else
            ' A row that failed validation returns an empty list in insert mode, after its
            ' messages have been logged and before any TBL_NAME row is written.
            Return myList
        End If

    End Function
#End Region

#Region "共通コード作成処理"
    ''' <summary>
    ''' 汎用コードテーブルに登録する。
    ''' </summary>
    ''' <param name="sqlCn">データベースオブジェクト</param>
    ''' <param name="name_div">マスター種別</param>
    ''' <param name="str_div">種別名称</param>
    ''' <param name="name">名称</param>
    ''' <returns>
    ''' [-1]：同じデータは既に存在するため
    ''' [－1以外]:Seq
    ''' </returns>
    Private Function checkNameExists(ByRef sqlCn As BaseQuery, ByVal name_div As String, ByVal str_div As String, ByVal name As String) As Integer
        ' Returns -1 when the name already exists in the category. Otherwise it inserts the name
        ' and returns the SEQ it used: 1 for an empty category, or the highest SEQ plus one (a
        ' highest SEQ of 4 gives 5).
        Dim myUtil As New Util
        Dim ds As New DataSet
        Dim strSQL As String = "  SELECT "
        strSQL = strSQL & " SEQ, "
        strSQL = strSQL & " NAME "
        strSQL = strSQL & " FROM "
        strSQL = strSQL & " TBL_NAME "
        strSQL = strSQL & " WHERE "
        strSQL = strSQL & " NAME_DIV = '" & myUtil.CheckTextEscape(name_div).ToString.Trim("""") & "'"
        strSQL = strSQL & " ORDER BY SEQ DESC "

        sqlCn.SelectSql(strSQL, ds)

        If ds.Tables(0).Rows.Count > 0 Then
            ' The duplicate check runs against the fetched rows with DataTable.Select; no second
            ' query is sent.
            Dim rows() As DataRow = ds.Tables(0).Select(" NAME = '" & myUtil.CheckTextEscape(name).ToString.Trim("""") & "'")

            If rows.Length > 0 Then
                Return -1
            Else
                strSQL = "  INSERT INTO "
                strSQL = strSQL & " TBL_NAME "
                strSQL = strSQL & " ( "
                strSQL = strSQL & " NAME_DIV, "
                strSQL = strSQL & " SEQ, "
                strSQL = strSQL & " DIV, "
                strSQL = strSQL & " NAME "
                strSQL = strSQL & " ) "
                strSQL = strSQL & " VALUES "
                strSQL = strSQL & " ( "
                ' name_div and str_div are concatenated exactly as passed, while name goes through
                ' CheckTextEscape and the quote trimming.
                strSQL = strSQL & " '" & name_div & "', "
                strSQL = strSQL & " '" & CInt(ds.Tables(0).Rows(0).Item("SEQ")) + 1 & "', "
                strSQL = strSQL & " '" & str_div & "', "
                strSQL = strSQL & " '" & myUtil.CheckTextEscape(name).ToString.Trim("""") & "' "
                strSQL = strSQL & " ) "

                sqlCn.ExecSql(strSQL)

                ' Recomputed from the same fetched row as the INSERT, so the returned value equals
                ' the SEQ just written.
                Return CInt(ds.Tables(0).Rows(0).Item("SEQ")) + 1
            End If
        Else
            strSQL = "  INSERT INTO "
            strSQL = strSQL & " TBL_NAME "
            strSQL = strSQL & " ( "
            strSQL = strSQL & " NAME_DIV, "
            strSQL = strSQL & " SEQ, "
            strSQL = strSQL & " DIV, "
            strSQL = strSQL & " NAME "
            strSQL = strSQL & " ) "
            strSQL = strSQL & " VALUES "
            strSQL = strSQL & " ( "
            strSQL = strSQL & " '" & name_div & "', "
            strSQL = strSQL & " '1', "
            strSQL = strSQL & " '" & str_div & "', "
            strSQL = strSQL & " '" & myUtil.CheckTextEscape(name).ToString.Trim("""") & "' "
            strSQL = strSQL & " ) "

            sqlCn.ExecSql(strSQL)

            Return 1
        End If
    End Function
#End Region

    ''' <summary>
    ''' 顧客コードを取得する。
    ''' </summary>
    ''' <param name="sqlCn">データベースオブジェクト</param>
    ''' <param name="phone">電話番号</param>
    ''' <param name="customer_name">顧客名称</param>
    Private Function GetCustomerCd(ByRef sqlCn As BaseQuery, ByVal phone As String, ByVal customer_name As String) As String
        Dim myutil As New Util
        ' Matches on both phone and name; single quotes in the phone are doubled inside the SQL
        ' literal. If several customers match, the first row returned is used.
        Dim sql As String = " SELECT * FROM TBL_CUSTOMER WHERE PHONE='" & Replace(phone, "'", "''") & "' AND NAME = '" & myutil.CheckTextEscape(customer_name).ToString.Trim("""") & "'"
        Dim ds As New DataSet
        sqlCn.SelectSql(sql, ds)
        If ds.Tables(0).Rows.Count > 0 Then
            ' CUSTOMER_CD is returned as the function's String, converted from whatever type the
            ' column holds.
            Return ds.Tables(0).Rows(0).Item("CUSTOMER_CD")
        Else
            ' "0" signals that no customer has this phone and name pair.
            Return "0"
        End If
    End Function

    ''' <summary>
    ''' 現場コードを取得する。
    ''' </summary>
    ''' <param name="sqlCn">データベースオブジェクト</param>
    ''' <param name="phone">電話番号</param>
    ''' <param name="customerCd">顧客コード</param>
    Public Function GetHouseCd(ByRef sqlCn As BaseQuery, ByRef phone As String, ByRef customerCd As String) As String
        Dim sql As String
        ' Matches on phone and customer code together; the first HOUSE_CD found is returned. The
        ' ByRef arguments are read but not modified.
        sql = "SELECT * FROM TBL_HOUSE where PHONE='" & Replace(phone, "'", "''") & "' and CUSTOMER_CD='" & Replace(customerCd, "'", "''") & "'"
        Dim ds As New DataSet
        sqlCn.SelectSql(sql, ds)
        If ds.Tables(0).Rows.Count > 0 Then
            Return ds.Tables(0).Rows(0).Item("HOUSE_CD")
        Else
            ' "0" signals that no house matches this phone and customer code.
            Return "0"
        End If
    End Function

    ''' <summary>
    ''' 取引コードを取得する。
    ''' </summary>
    ''' <param name="sqlCn">データベースオブジェクト</param>
    ''' <param name="customerCd">顧客コード</param>
    ''' <param name="houseCd">現場コード</param>
    ''' <param name="constructionName">工事名称</param>
    ''' <param name="codes">取引コード</param>
    Private Function GetCodeBusiness(ByRef sqlCn As BaseQuery, ByRef customerCd As String, ByRef houseCd As String, ByRef constructionName As String, ByRef codes As ArrayList) As String
        ' A String initialised from the Integer 0, so the no-business case returns "0".
        Dim businessCd As String = 0
        Dim tmps As ArrayList
        Dim sql As String
        ' Collects every BUSINESS_CD recorded for this customer and house pair; each one is then
        ' checked for a matching estimate below.
        sql = "SELECT BUSINESS_CD FROM TBL_BUSINESS WHERE CUSTOMER_CD = '" & Replace(customerCd, "'", "''") & "' AND HOUSE_CD = '" & Replace(houseCd, "'", "''") & "'"
        Dim ds As New DataSet
        sqlCn.SelectSql(sql, ds)
        If ds.Tables(0).Rows.Count > 0 Then
            tmps = New ArrayList
            For Each dr As DataRow In ds.Tables(0).Rows
                tmps.Add(dr("BUSINESS_CD"))
            Next
        Else
            ' No business for the customer and house: returns "0", and codes is left untouched.
            Return businessCd
        End If

        ' From here the result is "-1" unless some business has an estimate with the given
        ' construction name, in which case it becomes "1". The Integer assignments are converted
        ' to the String return type.
        GetCodeBusiness = -1
        ' Each business code is queried separately, so codes can receive one entry per matching
        ' business. codes is owned by the caller and must already be an existing list.
        For Each businesscode1 As String In tmps
            businessCd = businesscode1
            sql = "SELECT BUSINESS_CD FROM TBL_ESTIMATE WHERE BUSINESS_CD = '" & Replace(businessCd, "'", "''") & "' AND CONSTRUCTION_NAME = '" & Replace(constructionName, "'", "''") & "'"
            ds = New DataSet
            sqlCn.SelectSql(sql, ds)
            If ds.Tables(0).Rows.Count > 0 Then
                ' Only the first matching estimate row of each business is added, so one business
                ' contributes at most one entry.
                codes.Add(ds.Tables(0).Rows(0).Item("BUSINESS_CD"))
                GetCodeBusiness = 1
            End If
        Next
    End Function


End Class
