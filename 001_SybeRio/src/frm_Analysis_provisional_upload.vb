''' <summary>
''' 分析対象追加データの CSV 取込ダイアログ。OK のとき呼び出し元が一覧を更新する。
''' 形式は一覧のテンプレート（Shift_JIS、1 行目は見出し、15 列）。検査と登録値は個別登録（新規）と同じ。
''' 1 行でも誤りがあれば何も取り込まない。
''' </summary>
Public Class frm_Analysis_provisional_upload

    Private Sub btn_file_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_file.Click
        ' Choosing a file only fills the path box; nothing is read until the upload button is
        ' pressed.
        If ofd_csv.ShowDialog() = Windows.Forms.DialogResult.OK Then txt_file.Text = ofd_csv.FileName
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btn_upload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_upload.Click
        Try
            ' A typed path is checked here too, so a path edited by hand that does not exist stops
            ' the upload before any read.
            If txt_file.Text = "" OrElse Not IO.File.Exists(txt_file.Text) Then
                ErrMsgDialog("取り込むファイルを選択してください。")
                Exit Sub
            End If
            ' The whole file is decoded as Shift_JIS in one read. Index 0 holds the heading row.
            Dim lines() As String = IO.File.ReadAllLines(txt_file.Text, System.Text.Encoding.GetEncoding("Shift_JIS"))
            Dim rows As New List(Of String())
            Dim errMsg As String = ""
            For i As Integer = 1 To lines.Length - 1
                ' Blank lines are neither checked nor counted, so a trailing empty line adds no
                ' row and no error.
                If lines(i).Trim() = "" Then Continue For
                ' Fields are split on every comma and then trimmed, with no quote handling. A
                ' value that contains a comma therefore changes the column count and fails the
                ' 15-column check.
                Dim cols() As String = lines(i).Split(","c).Select(Function(c) c.Trim()).ToArray()
                ' Passing the rows already read lets CheckRow find key duplicates inside the same
                ' file.
                Dim msg As String = CheckRow(cols, rows)
                If msg <> "" Then errMsg &= (i + 1) & "行目：" & msg & vbCrLf
                ' A row is added even when it has errors, so later rows are still compared against
                ' it. Nothing is inserted unless every row passes.
                rows.Add(cols)
            Next
            ' A file with only the heading, or only blank lines after it, ends up here with no
            ' rows and is reported as empty.
            If errMsg = "" And rows.Count = 0 Then errMsg = "取り込むデータがありません。"
            txt_result.Text = errMsg
            If errMsg <> "" Then
                ErrMsgDialog("取り込めないデータがあります。結果を確認してください。")
                Exit Sub
            End If

            ' This point is reached only when no line produced a message, which keeps the
            ' all-or-nothing rule.
            InsertRows(rows)
            MsgBox(rows.Count & "件取り込みました。", MsgBoxStyle.Information, "分析対象追加データ取込")
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 1 行の検査（frm_Analysis_provisional_input の新規登録と同じ必須・形式・重複の検査）。誤りの文言を返す
    ''' 列：0 受付日 1 氏名 2 カナ 3 郵便番号 4 住所 5 マンション名など 6 電話番号1 7 工事名 8 引合区分 9 工事形態 10 部位
    '''     11 売上金額 12 原価金額 13 引き渡し完了日 14 担当者名
    ''' </summary>
    Friend Shared Function CheckRow(ByVal c() As String, ByVal earlier As List(Of String())) As String
        ' The count is checked first so that every index read below stays within the 15 columns.
        If c.Length <> 15 Then Return "項目の数が正しくありません。"
        Dim msg As String = ""
        If c(0) = "" Then
            msg &= "受付日を入力してください。"
        ElseIf Not IsDate(c(0)) Then
            msg &= "受付日が正しくありません。"
        End If
        If c(1) = "" Then msg &= "氏名を入力してください。"
        ' The split happens before the empty check. A value such as 03-1234-5678 gives three
        ' parts; any other number of hyphens fails.
        Dim phone() As String = c(6).Split("-"c)
        If c(6) = "" Then
            msg &= "電話番号1を入力してください。"
        ElseIf phone.Length <> 3 OrElse checkPhoneNumder(phone(0), phone(1), phone(2)) <> 0 OrElse phone.Any(Function(p) checkSuuji(p) <> 0) Then
            msg &= "電話番号1が正しくありません。"
        End If
        If c(7) = "" Then msg &= "工事名を入力してください。"
        If c(11) = "" Then
            msg &= "売上金額を入力してください。"
        ElseIf isNumericWithMinus(c(11)) <> 0 Then
            msg &= "売上金額が正しくありません。"
        End If
        ' Cost has no required check. InsertRows writes an empty cost as 0.
        If isNumericWithMinus(c(12)) <> 0 Then msg &= "原価が正しくありません。"
        If c(13) = "" Then
            msg &= "引き渡し日を入力してください。"
        ElseIf Not IsDate(c(13)) Then
            msg &= "引き渡し日が正しくありません。"
        End If
        ' The name is matched inside a DataTable.Select expression, where a single quote is
        ' doubled. An empty name passes this check and is later replaced by the placeholder
        ' person.
        If c(14) <> "" AndAlso getPersonList_sp().Tables(0).Select("NAME = '" & c(14).Replace("'", "''") & "'").Length = 0 Then
            msg &= "担当者名が登録されていません。"
        End If
        ' Field errors return before the key checks, because CDate(c(13)) below needs a valid
        ' delivery date.
        If msg <> "" Then Return msg

        ' キー（氏名、電話番号、工事名、引き渡し日）の重複：ファイル内、登録済み、本登録済み
        Dim delivery As Date = CDate(c(13))
        ' IsDate guards earlier rows, because rows that failed their checks are still in the list.
        ' Run is given Nothing here, so it opens and closes its own connection outside any
        ' transaction.
        If earlier.Any(Function(r) r(1) = c(1) And r(6) = c(6) And r(7) = c(7) AndAlso IsDate(r(13)) AndAlso CDate(r(13)) = delivery) OrElse _
           CInt(Run(Nothing, Nothing, "SELECT COUNT(*) FROM TBL_PROVISIONAL_DATA WHERE NAME = ? AND PHONE = ? AND CONSTRUCTION_NAME = ? AND DELIVERY_DATE = ?", _
                    c(1), c(6), c(7), delivery)) > 0 Then
            Return "キーが同じレコードが登録済みです。"
        End If
        Dim customerID As Integer = 0
        ' The check against fully registered data runs only when the customer lookup returns True.
        ' The delivery date is passed as yyyy/MM/dd text.
        If checkCustomerNameAndPhone(c(1), c(6), customerID) AndAlso checkInquiryAllHouse(customerID, c(7), delivery.ToString("yyyy/MM/dd")) Then
            Return "キーが同じレコードが本登録済みです。"
        End If
        Return ""
    End Function

    ''' <summary>
    ''' 全行を 1 トランザクションで登録する。空欄は個別登録と同じ既定値（カナ、000-0000、（住所）、その他、原価 0、（担当者））
    ''' </summary>
    Private Sub InsertRows(ByVal rows As List(Of String()))
        ' One connection and one transaction cover every row, so any failure undoes the whole
        ' import.
        Dim con As Odbc.OdbcConnection = New clsDB().connectODBC(DRIVER, DATABASE)
        Dim tran As Odbc.OdbcTransaction = con.BeginTransaction()
        Try
            For Each c As String() In rows
                Dim person As String = c(14)
                If person = "" Then
                    person = "（担当者）"
                    ' This is called for every row that has an empty person name. The existence
                    ' check inside it means the placeholder is inserted at most once per import.
                    AddPlaceholderPerson(con, tran)
                End If
                ' 表示順：同じ氏名・電話番号の行と同じ番号、なければ最大＋1
                Dim dispNo As Object = Run(con, tran, "SELECT MAX(DISP_NO) FROM TBL_PROVISIONAL_DATA WHERE NAME = ? AND PHONE = ?", c(1), c(6))
                ' A name and phone pair already in the table reuses its DISP_NO. Otherwise the
                ' table maximum plus 1 is used: with a maximum of 7, a new customer gets 8. A
                ' second row for that same customer in the file sees the first insert through the
                ' transaction and also gets 8.
                If IsDBNull(dispNo) Then dispNo = Run(con, tran, "SELECT COALESCE(MAX(DISP_NO), 0) + 1 FROM TBL_PROVISIONAL_DATA")
                ' Empty inquiry kind, construction form and part values become その他.
                Dim other As Func(Of String, String) = Function(v) If(v = "", "その他", v)
                ' The parameter values must follow the order of the column list, because each ? is
                ' bound by position.
                Run(con, tran, "INSERT INTO TBL_PROVISIONAL_DATA (DISP_NO, NAME, NAME_KANA, ZIP_CODE, ADDRESS1, ADDRESS2, PHONE, RECEPTIONIST_DATE, RECEPTIONIST_NAME," & _
                    " JNK_NAME, KJT_NAME, CONSTRUCTION_NAME, LAST_ORDER_MONEY, COST, DELIVERY_DATE, BUI_NAME) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", _
                    CInt(dispNo), c(1), If(c(2) = "", "カナ", c(2)), If(c(3) = "", "000-0000", c(3)), If(c(4) = "", "（住所）", c(4)), c(5), c(6), CDate(c(0)), person, _
                    other(c(8)), other(c(9)), c(7), CDec(c(11)), If(c(12) = "", 0D, CDec(c(12))), CDate(c(13)), other(c(10)))
            Next
            tran.Commit()
        Catch
            ' The rollback is followed by a rethrow, so the upload handler's Catch still logs the
            ' error and ends the program.
            tran.Rollback()
            Throw
        Finally
            ' The connection is closed whether the import commits or rolls back.
            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' 担当者名が空のときの担当者（（担当者）、グループ未設定）がなければ作る
    ''' </summary>
    Private Sub AddPlaceholderPerson(ByVal con As Odbc.OdbcConnection, ByVal tran As Odbc.OdbcTransaction)
        ' When the placeholder person already exists, nothing is added.
        If CInt(Run(con, tran, "SELECT COUNT(*) FROM TBL_MST_PERSON WHERE NAME = ?", "（担当者）")) > 0 Then Exit Sub
        ' MIN returns DBNull when no group has this name; in that case a group is created with the
        ' next code.
        Dim groupCd As Object = Run(con, tran, "SELECT MIN(GROUP_CD) FROM TBL_MST_GROUP WHERE GROUP_NAME = ?", "グループ未設定")
        If IsDBNull(groupCd) Then
            ' On an empty group table, COALESCE gives 0 + 1, so the first code is 1.
            groupCd = Run(con, tran, "SELECT COALESCE(MAX(GROUP_CD), 0) + 1 FROM TBL_MST_GROUP")
            Run(con, tran, "INSERT INTO TBL_MST_GROUP (GROUP_CD, GROUP_NAME) VALUES (?, ?)", CInt(groupCd), "グループ未設定")
        End If
        Dim personCd As Object = Run(con, tran, "SELECT COALESCE(MAX(PERSON_CD), 0) + 1 FROM TBL_MST_PERSON")
        Run(con, tran, "INSERT INTO TBL_MST_PERSON (PERSON_CD, NAME, GROUP_CD, GROUP_NAME, REGIST_NO, RETIREMENT_FLG) VALUES (?, ?, ?, ?, '0', 0)", _
            CInt(personCd), "（担当者）", CInt(groupCd), "グループ未設定")
    End Sub

    ''' <summary>
    ''' パラメータ付き SQL を実行し、最初の値を返す（con が Nothing なら接続を開いて閉じる）
    ''' </summary>
    Private Shared Function Run(ByVal con As Odbc.OdbcConnection, ByVal tran As Odbc.OdbcTransaction, ByVal sql As String, ByVal ParamArray values() As Object) As Object
        ' own records whether this call opened the connection. A connection passed in by the
        ' caller stays open for the caller's transaction.
        Dim own As Boolean = con Is Nothing
        If own Then con = New clsDB().connectODBC(DRIVER, DATABASE)
        Try
            Dim cmd As New Odbc.OdbcCommand(sql, con, tran)
            For Each v As Object In values
                ' ODBC binds ? markers by position, so the names @p0, @p1 and so on are only
                ' labels. The order of values is what counts.
                cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, v)
            Next
            ' ExecuteScalar returns the first column of the first row. For INSERT statements the
            ' callers ignore the return value.
            Return cmd.ExecuteScalar()
        Finally
            If own Then con.Close()
        End Try
    End Function

End Class
