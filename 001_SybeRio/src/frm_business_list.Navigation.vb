' Two navigation buttons unbind all five business grids, then have the parent MDI window switch to
' either the top screen or the business information menu.
Partial Public Class frm_business_list
    Inherits System.Windows.Forms.Form

    Private Sub btn_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_top.Click

        ' Unbinding every grid first means none stays bound to its listing data once the form is
        ' left.
        dg_negotiations.DataSource = Nothing

        dg_order.DataSource = Nothing

        dg_delivery.DataSource = Nothing

        dg_cancel.DataSource = Nothing

        dg_all.DataSource = Nothing

        'トップへ処理イベント
        Dim Obj As MainWindow = CType(MdiParent, MainWindow)
        Obj.Event_topへ()
    End Sub

    Private Sub btn_to_business_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_to_business_menu.Click

        dg_negotiations.DataSource = Nothing

        dg_order.DataSource = Nothing

        dg_delivery.DataSource = Nothing

        dg_cancel.DataSource = Nothing

        dg_all.DataSource = Nothing

        ' The form must be an MDI child of MainWindow, or this cast or the next call fails.
        Dim Obj As MainWindow = CType(MdiParent, MainWindow)
        Obj.Event_営業情報メニューへ()
    End Sub
End Class
