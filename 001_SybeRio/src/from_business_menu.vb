''' <summary>
''' Menu screen whose buttons switch the MDI parent window to the business list, the analysis screen
''' or the top menu. Before the list is shown, the list button clears every search input, total,
''' count, paging control and grid on the parent's list form, so that form reopens blank with the
''' negotiations tab selected. The handlers reach the other forms only through Me.MdiParent cast to
''' MainWindow, so the menu has to be shown as a child of that window.
''' </summary>
Public Class from_business_menu

    Private Sub btn_inquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_inquiry.Click

        Try

            ' The parent holds the list form and reuses it, so the form still carries the previous
            ' search until the steps below reset it.
            Dim mForm As MainWindow = Me.MdiParent
            ' SearchControlをいったん初期化する
            For Each ctl As Control In mForm.frmBusinessList.grp_search.Controls
                ' テキストボックス
                If TypeOf ctl Is TextBox Then ctl.Text = ""
                ' Only direct children of grp_search are reset; a combo box goes back to its first
                ' item, and an empty one is skipped because setting SelectedIndex to 0 on it would
                ' throw.
                If TypeOf ctl Is ComboBox Then
                    Dim cmb As ComboBox = ctl
                    If cmb.Items.Count > 0 Then cmb.SelectedIndex = 0
                End If
            Next
            mForm.frmBusinessList.lbl_SearchString.Text = ""
            mForm.frmBusinessList.lbl_estimate_total.Text = ""
            mForm.frmBusinessList.lbl_order_total.Text = ""
            mForm.frmBusinessList.tab_search_list.SelectedTab = mForm.frmBusinessList.tab_negotiations
            ' The paging buttons of all five tabs are disabled and hidden, along with the
            ' view-range labels and the labels next to them.
            mForm.frmBusinessList.btn_negotiations_next.Enabled = False
            mForm.frmBusinessList.btn_negotiations_back.Enabled = False
            mForm.frmBusinessList.btn_order_next.Enabled = False
            mForm.frmBusinessList.btn_order_back.Enabled = False
            mForm.frmBusinessList.btn_delivery_next.Enabled = False
            mForm.frmBusinessList.btn_delivery_back.Enabled = False
            mForm.frmBusinessList.btn_cancel_next.Enabled = False
            mForm.frmBusinessList.btn_cancel_back.Enabled = False
            mForm.frmBusinessList.btn_all_next.Enabled = False
            mForm.frmBusinessList.btn_all_back.Enabled = False
            ' These two lines must run after the tab change above, because switching tabs calls
            ' btnEnable, which can turn both buttons back on while the old grid data is still
            ' bound.
            mForm.frmBusinessList.btn_output_list.Enabled = False
            mForm.frmBusinessList.btn_upd_rank.Enabled = False
            mForm.frmBusinessList.btn_negotiations_next.Visible = False
            mForm.frmBusinessList.btn_negotiations_back.Visible = False
            mForm.frmBusinessList.btn_order_next.Visible = False
            mForm.frmBusinessList.btn_order_back.Visible = False
            mForm.frmBusinessList.btn_delivery_next.Visible = False
            mForm.frmBusinessList.btn_delivery_back.Visible = False
            mForm.frmBusinessList.btn_cancel_next.Visible = False
            mForm.frmBusinessList.btn_cancel_back.Visible = False
            mForm.frmBusinessList.btn_all_next.Visible = False
            mForm.frmBusinessList.btn_all_back.Visible = False
            mForm.frmBusinessList.Label13.Visible = False
            mForm.frmBusinessList.lbl_nego_view_range.Visible = False
            mForm.frmBusinessList.Label16.Visible = False
            mForm.frmBusinessList.lbl_order_view_range.Visible = False
            mForm.frmBusinessList.Label18.Visible = False
            mForm.frmBusinessList.lbl_delivery_view_range.Visible = False
            mForm.frmBusinessList.Label20.Visible = False
            mForm.frmBusinessList.lbl_cancel_view_range.Visible = False
            mForm.frmBusinessList.Label24.Visible = False
            mForm.frmBusinessList.lbl_all_view_range.Visible = False
            ' Each result count is set back to zero, and its count label is cleared below.
            mForm.frmBusinessList.negotiations_count = 0                     '商談客数
            mForm.frmBusinessList.order_count = 0                            '受注件数
            mForm.frmBusinessList.delivery_count = 0                         '納品件数
            mForm.frmBusinessList.cancel_count = 0                           'キャンセル件数
            mForm.frmBusinessList.all_count = 0                              '全件数
            mForm.frmBusinessList.lbl_nego_search_count.Text = ""
            mForm.frmBusinessList.lbl_order_search_count.Text = ""
            mForm.frmBusinessList.lbl_delivery_search_count.Text = ""
            mForm.frmBusinessList.lbl_cancel_search_count.Text = ""
            mForm.frmBusinessList.lbl_all_search_count.Text = ""
            ' Unbinding each grid drops the previous results, so btnEnable sees zero rows on any
            ' tab until a new search binds data.
            mForm.frmBusinessList.dg_negotiations.DataSource = Nothing
            mForm.frmBusinessList.dg_order.DataSource = Nothing
            mForm.frmBusinessList.dg_delivery.DataSource = Nothing
            mForm.frmBusinessList.dg_cancel.DataSource = Nothing
            mForm.frmBusinessList.dg_all.DataSource = Nothing

            ' The parent is asked to show the list form only after every reset above has run.
            mForm.Event_営業情報一覧フォーム()

        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_analysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_analysis.Click

        Try
            Dim mForm As MainWindow = Me.MdiParent
            mForm.Event_営業情報分析フォーム()
            ' initForm runs only after the parent has switched to the analysis form.
            mForm.frmAnalysis.initForm()

        Catch ex As Exception
            ' Failures are logged with their stack trace and reported as error 90001, and then End
            ' stops the application.
            Dim clsLog As New clsLog

            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try

    End Sub

    Private Sub btn_to_system_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_to_system_menu.Click

        ' This handler has no Try block, so an exception here is not logged or reported by this
        ' form.
        Dim mw As MainWindow = Me.MdiParent
        mw.Event_topへ()

    End Sub

End Class
