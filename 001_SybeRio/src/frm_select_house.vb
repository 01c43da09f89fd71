''' <summary>
''' 顧客の物件の選択ダイアログ。Cancel 以外のとき呼び出し元が select_* を読む。
''' </summary>
Public Class frm_select_house

    ' 顧客コード
    Public customer_cd As String
    ' 戻り値
    Public select_house_cd As String
    ''' <summary>
    ''' All select_* fields stay Nothing until a row is chosen, so they are meaningful only after an
    ''' OK result.
    ''' </summary>
    Public select_house_name As String
    Public select_zip_code_top As String
    Public select_zip_code_bottom As String
    Public select_address1 As String
    Public select_address2 As String
    Public select_build_years As String
    Public select_phone_top As String
    Public select_phone_middle As String
    Public select_phone_bottom As String
    Public select_fax_top As String
    Public select_fax_middle As String
    Public select_fax_bottom As String
    Public select_memo As String
    Public select_possession As String
    Public select_building_type As String
    Public select_maker As String
    Public select_building_structure As String
    Public select_layout As String
    Public select_land_area As String
    Public select_land_unit As String
    Public select_building_area As String
    Public select_building_unit As String
    Public select_parking As String
    Public select_common_id As String

    Private Sub frm_select_house_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' customer_cd must be set before the form is shown, because Load reads it to run the
            ' search.
            dg_list.AutoGenerateColumns = False
            ' The first table of the result is bound. Its DataRowView rows are what selectRow
            ' casts back to DataRow.
            dg_list.DataSource = selectHouse(customer_cd).Tables(0)
        Catch ex As Exception
            ' Any load failure is logged and shown, and then End exits the whole application.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_select.Click
        ' CurrentRow is Nothing when the customer has no houses listed.
        If dg_list.CurrentRow Is Nothing Then
            ErrMsgDialog("一覧から選択してください。")
            Exit Sub
        End If
        selectRow(dg_list.CurrentRow.Index)
    End Sub

    Private Sub dg_list_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_list.CellDoubleClick
        ' Header double-clicks arrive with RowIndex -1 and are skipped.
        If e.RowIndex >= 0 Then
            selectRow(e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' 選択行の値を戻り値に入れる。郵便番号・電話・FAX は "-" で分けて返す
    ''' </summary>
    Private Sub selectRow(ByVal index As Integer)
        ' Every column named below must be present in the selectHouse result, or the lookup throws
        ' when a row is picked.
        Dim row As DataRow = CType(dg_list.Rows(index).DataBoundItem, DataRowView).Row
        Dim p() As String

        select_house_cd = convertDBNull(row("HOUSE_CD"))
        select_house_name = convertDBNull(row("HOUSE_NAME"))
        ' A value of "123-4567" gives "123" and "4567". An empty ZIP_CODE gives two empty parts.
        p = splitParts(convertDBNull(row("ZIP_CODE")), 2)
        select_zip_code_top = p(0) : select_zip_code_bottom = p(1)
        ' The ADDRESS column, not ADDRESS1, feeds select_address1.
        select_address1 = convertDBNull(row("ADDRESS"))
        select_address2 = convertDBNull(row("ADDRESS2"))
        ' Build years, areas, units and the other fields below are passed back as text, exactly as
        ' convertDBNull returns them, with no numeric conversion.
        select_build_years = convertDBNull(row("BUILD_YEARS"))
        ' A value of "03-1234-5678" fills top, middle and bottom. Extra hyphenated parts beyond
        ' three are dropped.
        p = splitParts(convertDBNull(row("PHONE")), 3)
        select_phone_top = p(0) : select_phone_middle = p(1) : select_phone_bottom = p(2)
        p = splitParts(convertDBNull(row("FAX")), 3)
        select_fax_top = p(0) : select_fax_middle = p(1) : select_fax_bottom = p(2)
        select_memo = convertDBNull(row("MEMO"))
        select_possession = convertDBNull(row("POSSESSION"))
        select_building_type = convertDBNull(row("BUILDING_TYPE"))
        select_maker = convertDBNull(row("MAKER"))
        select_building_structure = convertDBNull(row("BUILDING_STRUCTURE"))
        select_layout = convertDBNull(row("LAYOUT"))
        select_land_area = convertDBNull(row("LAND_AREA"))
        select_land_unit = convertDBNull(row("LAND_UNIT"))
        select_building_area = convertDBNull(row("BUILDING_AREA"))
        select_building_unit = convertDBNull(row("BUILDING_UNIT"))
        select_parking = convertDBNull(row("PARKING"))
        select_common_id = convertDBNull(row("COMMON_ID"))

        ' Setting DialogResult closes the modal form with OK, which tells the caller to read the
        ' select_* fields.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' "-" で分けて count 個にそろえる（足りない部分は空）
    ''' </summary>
    Private Function splitParts(ByVal value As String, ByVal count As Integer) As String()
        ' This works the same as splitParts in frm_selectCustomer, so a change to how values are
        ' split should be made in both. For example, "1-2" with count 3 gives "1", "2" and "".
        Dim parts() As String = value.Split("-"c)
        Dim result(count - 1) As String
        For i As Integer = 0 To count - 1
            result(i) = If(i < parts.Length, parts(i), "")
        Next
        Return result
    End Function

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' A cancel closes the dialog and leaves every select_* field unchanged.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
