''' <summary>
''' 家族情報の登録・修正ダイアログ。OK のとき呼び出し元が入力値を読む。
''' 世代コンボ：0=不明、n=年代（getGenerationStr の５歳刻み）。同居コンボ：0=未選択(99)、1=無(0)、2=有(1)。
''' </summary>
Public Class frm_customer_family

    ' 顧客コード
    Public customer_cd As String
    ' 家族コード（修正時のみ）
    Public family_cd As String = ""

    ''' <summary>
    ''' 選択肢を設定し、修正時は selectFamilyInfo で家族・勤務先情報を表示する
    ''' </summary>
    Private Sub frm_customer_family_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller must assign customer_cd and family_cd before the form loads, because Load
        ' reads them once to choose between new-entry defaults and loading an existing record.
        Try
            Dim comName As New clsCommonName

            ' Only DisplayMember is set, so these combos hold the name text, and the text values
            ' are what get matched when an existing record is loaded.
            cmb_relation.DataSource = comName.getRelation().Tables(0)
            cmb_relation.DisplayMember = "NAME"
            cmb_job.DataSource = comName.getOccupation().Tables(0)
            cmb_job.DisplayMember = "NAME"

            '年リスト（現在年+5～1900）
            cmb_birthday_year.Items.Clear()
            cmb_input_year.Items.Clear()
            cmb_birthday_year.Items.Add("")
            cmb_input_year.Items.Add("")
            ' Years run downward from the current year plus ADD_YEAR to START_YEAR, and the
            ' leading "" entry lets the year be left blank.
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_birthday_year.Items.Add(CStr(i))
                cmb_input_year.Items.Add(CStr(i))
            Next

            '世代リスト
            cmb_generation.Items.Clear()
            cmb_generation.Items.Add("不明")
            ' The loop produces 14 entries after "不明" (indexes 0 to 14); entry i is based on the
            ' year Now.Year - (i - 1) * 5, so i = 3 uses the year ten years ago.
            For i As Integer = 1 To 14
                cmb_generation.Items.Add(getGenerationStr(Now.Year - (i - 1) * 5))
            Next
            ' Index 0 is the unknown or unselected choice, so new records start there and loaded
            ' records keep it unless a stored value maps elsewhere.
            cmb_generation.SelectedIndex = 0
            cmb_living.SelectedIndex = 0
            cmb_sex.SelectedIndex = 0

            If family_cd = "" Then
                '新規：入力日は本日
                cmb_input_year.Text = Now.ToString("yyyy")
                cmb_input_month.Text = Now.ToString("MM")
                cmb_input_day.Text = Now.ToString("dd")
                Exit Sub
            End If

            '修正：登録内容を表示
            Dim ds As DataSet = selectFamilyInfo(customer_cd, family_cd)
            ' If the record is missing, the form stays blank, and the input date also stays empty
            ' because the set-to-today branch above has already been skipped.
            If ds.Tables(0).Rows.Count = 0 Then
                Exit Sub
            End If
            Dim row As DataRow = ds.Tables(0).Rows(0)

            txt_name.Text = convertDBNull(row("FAMILY_NAME"))
            txt_name_kana.Text = convertDBNull(row("FAMILY_NAME_KANA"))
            cmb_relation.Text = convertDBNull(row("FAMILY_RELATION"))
            cmb_sex.Text = convertDBNull(row("FAMILY_SEX"))
            splitDate(toDateText(row("FAMILY_BIRTHDAY")), cmb_birthday_year.Text, cmb_birthday_month.Text, cmb_birthday_day.Text)
            splitDate(toDateText(row("FAMILY_INPUT_DATE")), cmb_input_year.Text, cmb_input_month.Text, cmb_input_day.Text)

            ' 世代は年で保存されている（0 は不明）。getGenerationCode が年をコンボの位置に変える
            Dim generation As Integer = CInt(Val(convertDBNull(row("FAMILY_GENERATION"))))
            If generation <> 0 Then
                ' Math.Min caps the index at the last item, so a generation older than the list
                ' covers selects the oldest entry instead of failing with an out-of-range index.
                cmb_generation.SelectedIndex = Math.Min(getGenerationCode(generation), cmb_generation.Items.Count - 1)
            End If
            Dim living As Integer = CInt(Val(convertDBNull(row("FAMILY_LIVING_DIV"))))
            ' A stored 0 maps to index 1 and a stored 1 maps to index 2; any other value, such as
            ' 99, leaves index 0 selected.
            If living = 0 Or living = 1 Then
                cmb_living.SelectedIndex = living + 1
            End If
            txt_family_memo.Text = convertDBNull(row("FAMILY_MEMO"))

            '勤務先
            cmb_job.Text = convertDBNull(row("JOB_OCCUPATION"))
            txt_corp_name.Text = convertDBNull(row("JOB_COMPANY_NAME"))
            txt_section.Text = convertDBNull(row("JOB_SECTION"))
            txt_post.Text = convertDBNull(row("JOB_POST"))
            ' For example, "123-4567" puts "123" in the top box and "4567" in the bottom box.
            setParts(convertDBNull(row("JOB_ZIP_CODE")), "-", txt_job_zip_top, txt_job_zip_bottom)
            txt_job_address.Text = convertDBNull(row("JOB_ADDRESS1"))
            txt_job_address2.Text = convertDBNull(row("JOB_ADDRESS2"))
            setParts(convertDBNull(row("JOB_PHONE")), "-", txt_job_phone_top, txt_job_phone_middle, txt_job_phone_bottom)
            setParts(convertDBNull(row("JOB_DIRECT_TEL")), "-", txt_job_direct_top, txt_job_direct_middle, txt_job_direct_bottom)
            setParts(convertDBNull(row("JOB_FAX")), "-", txt_job_fax_top, txt_job_fax_middle, txt_job_fax_bottom)
            setParts(convertDBNull(row("JOB_MAIL")), "@", txt_job_mail_top, txt_job_mail_bottom)
            txt_job_memo.Text = convertDBNull(row("JOB_MEMO"))

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 日付列を yyyy/MM/dd の文字列にする（NULL は空）
    ''' </summary>
    Private Function toDateText(ByVal value As Object) As String
        ' The empty-string check comes before CDate because CDate cannot convert "" to a date.
        If IsDBNull(value) OrElse CStr(value) = "" Then
            Return ""
        End If
        Return CDate(value).ToString("yyyy/MM/dd")
    End Function

    ''' <summary>
    ''' 区切り文字で分けて各テキストボックスに入れる（足りない部分は空）
    ''' </summary>
    Private Sub setParts(ByVal value As String, ByVal separator As String, ByVal ParamArray boxes() As TextBox)
        ' Parts beyond the number of boxes are dropped, and missing parts clear their boxes; for
        ' example, a phone number with no "-" goes entirely into the first box and the other two
        ' become empty.
        Dim parts() As String = value.Split(separator)
        For i As Integer = 0 To boxes.Length - 1
            boxes(i).Text = If(i < parts.Length, parts(i), "")
        Next
    End Sub

    ''' <summary>
    ''' 入力チェック後、OK で閉じる
    ''' </summary>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            Dim strErr As String = ""

            If txt_name.Text = "" Then
                strErr = strErr & "氏名を入力してください。" & vbCrLf
            End If
            If checkZenkakuKana(txt_name_kana.Text) <> 0 Then
                strErr = strErr & "フリガナが正しくありません。" & vbCrLf
            End If
            If checkDate(cmb_birthday_year.Text, cmb_birthday_month.Text, cmb_birthday_day.Text) <> 0 Then
                strErr = strErr & "生年月日が正しくありません。" & vbCrLf
            End If
            If checkDate(cmb_input_year.Text, cmb_input_month.Text, cmb_input_day.Text) <> 0 Then
                strErr = strErr & "入力日が正しくありません。" & vbCrLf
            End If
            ' All eleven zip, phone, direct-line and fax boxes are checked; the loop stops at the
            ' first failure so this message is added only once.
            For Each box As TextBox In New TextBox() {txt_job_zip_top, txt_job_zip_bottom, txt_job_phone_top, txt_job_phone_middle, txt_job_phone_bottom, _
                                                     txt_job_direct_top, txt_job_direct_middle, txt_job_direct_bottom, txt_job_fax_top, txt_job_fax_middle, txt_job_fax_bottom}
                If checkSuuji(box.Text) <> 0 Then
                    strErr = strErr & "勤務先の郵便番号・電話番号・FAXが正しくありません。" & vbCrLf
                    Exit For
                End If
            Next
            ' Each side of the address around "@" is validated on its own, and a failure on either
            ' side fails the whole address.
            If checkMail(txt_job_mail_top.Text) <> 0 Or checkMail(txt_job_mail_bottom.Text) <> 0 Then
                strErr = strErr & "勤務先メールアドレスが正しくありません。" & vbCrLf
            End If

            If strErr <> "" Then
                ErrMsgDialog(strErr)
                Exit Sub
            End If

            ' Nothing is saved here; setting DialogResult closes the modal dialog, and the caller
            ' reads the inputs.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' 勤務先の郵便番号から住所を検索
    ''' </summary>
    Private Sub btn_job_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_job_zip_search.Click
        Try
            searchAddress(txt_job_zip_top.Text, txt_job_zip_bottom.Text, txt_job_address.Text)
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
