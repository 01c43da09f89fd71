''' <summary>
''' 顧客（紹介者）の選択ダイアログ。Cancel 以外のとき呼び出し元が select_* を読む。
''' 検索条件（コード・カナ・氏名のどれか一つ）で呼び出し元と同じ検索をして一覧にする。
''' 営業画面（from_name = "frm_inquiry_new"）は紹介者コード付きの検索、それ以外は顧客の検索。
''' </summary>
Public Class frm_selectCustomer

    ' 検索条件
    Public customer_search_name As String = ""
    Public customer_search_kana As String = ""
    Public customer_search_code As String = ""
    ' 呼び出し元フォーム名
    Public from_name As String = ""
    ' 戻り値（紹介者コード 0 は紹介者なし）
    Public select_introducer_cd As Integer
    ''' <summary>
    ''' The select_* string fields stay Nothing, and select_introducer_cd stays 0, until a row is
    ''' picked. A caller should read them only after an OK result.
    ''' </summary>
    Public select_customer_cd As String
    Public select_name As String
    Public select_name_kana As String
    Public select_zip_code_top As String
    Public select_zip_code_bottom As String
    Public select_address1 As String
    Public select_address2 As String
    Public select_phone_top As String
    Public select_phone_middle As String
    Public select_phone_bottom As String
    Public select_mobile_top As String
    Public select_mobile_middle As String
    Public select_mobile_bottom As String
    Public select_fax_top As String
    Public select_fax_middle As String
    Public select_fax_bottom As String
    Public select_memo As String

    Private Sub frm_selectCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim ds As DataSet
            ' Only an exact match on from_name selects the introducer-code searches. Any other
            ' value, including "", gets the plain customer searches.
            Dim business As Boolean = (from_name = "frm_inquiry_new")

            ' The code field wins over kana and kana wins over name, so only the first non-empty
            ' condition is searched. If all three are empty, the name search still runs with "".
            If customer_search_code <> "" Then
                lbl_search.Text = "顧客コード：" & customer_search_code
                ds = If(business, selectCustomerFromIntroducerCode(customer_search_code), selectCustomer_from_code(customer_search_code))
            ElseIf customer_search_kana <> "" Then
                lbl_search.Text = "フリガナ：" & customer_search_kana
                ds = If(business, selectCustomerFromIntroducerKana(customer_search_kana), selectCustomer_from_kana(customer_search_kana))
            Else
                lbl_search.Text = "氏名：" & customer_search_name
                ds = If(business, selectCustomerFromIntroducerName(customer_search_name), selectCustomer_from_name(customer_search_name))
            End If

            dg_list.AutoGenerateColumns = False
            ' Only the first table of the returned DataSet is shown. Each grid row is then backed
            ' by a DataRowView, which selectRow relies on.
            dg_list.DataSource = ds.Tables(0)
        Catch ex As Exception
            ' On any failure while loading, the error is logged and shown, and then End terminates
            ' the whole application, not just this dialog.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_select.Click
        ' CurrentRow is Nothing when the search returned no rows, so this guards selectRow against
        ' an empty list.
        If dg_list.CurrentRow Is Nothing Then
            ErrMsgDialog("一覧から選択してください。")
            Exit Sub
        End If
        selectRow(dg_list.CurrentRow.Index)
    End Sub

    Private Sub dg_list_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_list.CellDoubleClick
        ' A double-click on the column header gives RowIndex -1, which is ignored.
        If e.RowIndex >= 0 Then
            selectRow(e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' 選択行の値を戻り値に入れる。郵便番号・電話番号は区切りで分けて返す
    ''' </summary>
    Private Sub selectRow(ByVal index As Integer)
        ' Columns are read by name from the bound row, so both search variants must return every
        ' column used below, including INTRODUCER_CD. A missing column throws here.
        Dim row As DataRow = CType(dg_list.Rows(index).DataBoundItem, DataRowView).Row
        Dim p() As String

        select_customer_cd = convertDBNull(row("CUSTOMER_CD"))
        ' Val reads the leading number and gives 0 for "" or non-numeric text. For example, "12"
        ' becomes 12 and "" becomes 0, which means no introducer.
        select_introducer_cd = CInt(Val(convertDBNull(row("INTRODUCER_CD"))))
        select_name = convertDBNull(row("NAME"))
        select_name_kana = convertDBNull(row("NAME_KANA"))
        ' A value of "123-4567" gives "123" and "4567". A value without a hyphen goes wholly into
        ' the top part and leaves the bottom empty.
        p = splitParts(convertDBNull(row("ZIP_CODE")), 2)
        select_zip_code_top = p(0) : select_zip_code_bottom = p(1)
        select_address1 = convertDBNull(row("ADDRESS1"))
        select_address2 = convertDBNull(row("ADDRESS2"))
        ' A value of "03-1234-5678" fills all three parts. A value of "0312345678" gives
        ' "0312345678", "" and "".
        p = splitParts(convertDBNull(row("PHONE")), 3)
        select_phone_top = p(0) : select_phone_middle = p(1) : select_phone_bottom = p(2)
        p = splitParts(convertDBNull(row("MOBILE")), 3)
        select_mobile_top = p(0) : select_mobile_middle = p(1) : select_mobile_bottom = p(2)
        p = splitParts(convertDBNull(row("FAX")), 3)
        select_fax_top = p(0) : select_fax_middle = p(1) : select_fax_bottom = p(2)
        select_memo = convertDBNull(row("MEMO"))

        ' Setting DialogResult on a modal form closes it and makes ShowDialog return OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' "-" で分けて count 個にそろえる（足りない部分は空）
    ''' </summary>
    Private Function splitParts(ByVal value As String, ByVal count As Integer) As String()
        ' Parts beyond count are dropped: "1-2-3-4" with count 3 gives "1", "2" and "3". An empty
        ' value splits into one empty element, so every part is "".
        Dim parts() As String = value.Split("-"c)
        Dim result(count - 1) As String
        For i As Integer = 0 To count - 1
            result(i) = If(i < parts.Length, parts(i), "")
        Next
        Return result
    End Function

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' After a cancel, the select_* fields keep whatever they held before.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
