''' <summary>
''' 物件の機器情報の登録・修正ダイアログ。OK のとき呼び出し元が入力値を読む。
''' 工事名コンボは物件の工事（selectConstruction）で、SelectedValue が業務コード。
''' </summary>
Public Class frm_appliance

    ''' <summary>
    ''' These codes are set by the caller before ShowDialog and are read in Load.
    ''' </summary>
    Public select_customer_cd As String
    Public select_house_cd As String
    Public select_business_cd As String
    ' 連番（修正時のみ）
    Public select_sequence_num As String

    Private Sub frm_appliance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim comName As New clsCommonName

            ' The construction combo shows the name and carries the business code as its value.
            cmb_construction_name.DataSource = selectConstruction(select_customer_cd, select_house_cd).Tables(0)
            cmb_construction_name.DisplayMember = "CONSTRUCTION_NAME"
            cmb_construction_name.ValueMember = "BUSINESS_CD"

            cmb_part.DataSource = comName.getPart().Tables(0)
            cmb_part.DisplayMember = "NAME"
            cmb_appliance.DataSource = comName.getAppliance().Tables(0)
            cmb_appliance.DisplayMember = "NAME"
            cmb_maker.DataSource = comName.getMaker().Tables(0)
            cmb_maker.DisplayMember = "NAME"
            ' The product and article number lists are loaded with an empty filter.
            cmb_product_name.DataSource = comName.getProduct("").Tables(0)
            cmb_product_name.DisplayMember = "PRODUCT_NAME"
            cmb_article_num.DataSource = selectProduct("").Tables(0)
            cmb_article_num.DisplayMember = "PRODUCT_NUMBER"

            ' Both codes must be set for edit mode; And evaluates both tests.
            If select_business_cd <> "" And select_sequence_num <> "" Then
                '修正：登録内容を表示
                Dim constructions As DataTable = cmb_construction_name.DataSource
                ' If no business code matches, the combo keeps its default selection.
                For i As Integer = 0 To constructions.Rows.Count - 1
                    If CStr(constructions.Rows(i)("BUSINESS_CD")) = select_business_cd Then
                        cmb_construction_name.SelectedIndex = i
                    End If
                Next
                Dim ds As DataSet = selectAppliance(select_business_cd, select_sequence_num)
                If ds.Tables(0).Rows.Count <> 0 Then
                    Dim row As DataRow = ds.Tables(0).Rows(0)
                    cmb_part.Text = convertDBNull(row("PART"))
                    cmb_appliance.Text = convertDBNull(row("APPLIANCE"))
                    cmb_maker.Text = convertDBNull(row("MAKER"))
                    ' The selection is cleared first so that the first bound item is not left
                    ' selected before the stored text is set.
                    cmb_product_name.SelectedIndex = -1
                    cmb_product_name.Text = convertDBNull(row("ARTICLE_NAME"))
                    cmb_article_num.SelectedIndex = -1
                    cmb_article_num.Text = convertDBNull(row("ARTICLE_NUM"))
                    txt_color.Text = convertDBNull(row("COLOR"))
                    txt_memo.Text = convertDBNull(row("MEMO"))
                End If
            End If
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        ' 機器は工事（業務コード）にひもづくので、工事名が必須
        If cmb_construction_name.SelectedValue Is Nothing Then
            ' SelectedValue is Nothing when the property has no constructions.
            ErrMsgDialog("見積情報から工事名を登録してください。")
            Exit Sub
        End If
        ' Setting DialogResult closes the dialog, and the caller then reads the entered values.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
