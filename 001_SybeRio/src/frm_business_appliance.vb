''' <summary>
''' Dialog for entering or editing one appliance line of a business record, picked by
''' select_business_cd and select_sequence_num. On load it shows the construction name and fills the
''' part, appliance and maker lists. When both keys are set, it also loads the stored line and
''' builds the cascading product-name and article-number lists from it. Each change handler builds a
''' filter fragment from the maker, appliance and product-name texts, rebinds the combos below it
''' and puts back the text the user had typed. The two search buttons add a contains filter.
''' Register checks only the construction name before closing with OK. Every handler ends the
''' application on any exception.
''' </summary>
Public Class frm_business_appliance
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' 機能：フォームロードイベント
    ' 引数：sender - オブジェクト
    '       e - イベント
    ' 備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public select_business_cd As String
    ''' <summary>
    ''' Sequence number of the appliance line. When it or select_business_cd is empty, Load treats
    ''' the dialog as a new entry and shows unfiltered product lists.
    ''' </summary>
    Public select_sequence_num As String

    ''' <summary>
    ''' Lists are filled parent first. Maker and appliance texts must be in place before product
    ''' names are filtered, and the product name before article numbers, because each where fragment
    ''' is built from the text just placed in the control above it.
    ''' </summary>
    Private Sub frm_business_appliance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim cls_common_name As New clsCommonName

            Dim ds As DataSet = selectConstruction(select_business_cd)

            ' Row 0 is read without checking the row count, so if selectConstruction returns no
            ' rows the exception reaches the Catch block, which ends the application.
            txt_construction_name.Text = convertDBNull(ds.Tables(0).Rows(0).Item("CONSTRUCTION_NAME"))
            ' Disabled so the name can only come from the construction record; btn_regist_Click
            ' refuses to close with OK while it is empty.
            txt_construction_name.Enabled = False

            cmb_part.DataSource = cls_common_name.getPart().Tables(0)
            cmb_part.DisplayMember = "NAME"
            cmb_appliance.DataSource = cls_common_name.getAppliance().Tables(0)
            cmb_appliance.DisplayMember = "NAME"
            cmb_maker.DataSource = cls_common_name.getMaker().Tables(0)
            cmb_maker.DisplayMember = "NAME"
            ' Only the maker list sets a ValueMember, so cmb_maker.SelectedValue is the SEQ of the
            ' chosen row, while the part and appliance SelectedValue is the bound row item itself.
            cmb_maker.ValueMember = "SEQ"

            ' Both keys must be non-empty to load a stored line; if either is empty, the Else
            ' branch binds unfiltered lists instead.
            If select_business_cd <> "" And select_sequence_num <> "" Then
                Dim ds2 As DataSet
                ds2 = selectAppliance(select_business_cd, select_sequence_num)

                ' When no stored line matches, every field stays blank and the product-name and
                ' article-number combos are left without a data source.
                If ds2.Tables(0).Rows.Count <> 0 Then
                    txt_sequence_num.Text = select_sequence_num
                    cmb_part.Text = convertDBNull(ds2.Tables(0).Rows(0).Item("PART"))
                    cmb_appliance.Text = convertDBNull(ds2.Tables(0).Rows(0).Item("APPLIANCE"))
                    cmb_maker.Text = convertDBNull(ds2.Tables(0).Rows(0).Item("MAKER"))
                    ' Each condition starts with " AND " so any subset can be chained. For maker M
                    ' and an empty appliance, the fragment is " AND MAKER_NAME='" plus
                    ' escapeStr(M) plus "'". An empty string adds no filter.
                    Dim where_str As String = ""
                    If cmb_maker.Text <> "" Then
                        where_str = where_str & " AND MAKER_NAME='" & escapeStr(cmb_maker.Text) & "'"
                    End If
                    If cmb_appliance.Text <> "" Then
                        where_str = where_str & " AND KIG_NAME='" & escapeStr(cmb_appliance.Text) & "'"
                    End If
                    cmb_product_name.DataSource = cls_common_name.getProduct(where_str).Tables(0)
                    cmb_product_name.DisplayMember = "PRODUCT_NAME"
                    ' Binding a DataSource selects the first row automatically. Clearing the
                    ' selection before writing the stored name keeps that first product from
                    ' showing when the stored name is empty or absent from the list.
                    cmb_product_name.SelectedIndex = -1
                    cmb_product_name.Text = convertDBNull(ds2.Tables(0).Rows(0).Item("ARTICLE_NAME"))
                    ' The product name is appended only after the product list is bound, so the
                    ' article-number list is narrowed by maker, appliance and the stored product
                    ' name together.
                    If cmb_product_name.Text <> "" Then
                        where_str = where_str & " AND PRODUCT_NAME='" & escapeStr(cmb_product_name.Text) & "'"
                    End If
                    ' Article numbers come from selectProduct, while product names come from
                    ' clsCommonName.getProduct; both receive the same fragment format.
                    cmb_article_num.DataSource = selectProduct(where_str).Tables(0)
                    cmb_article_num.DisplayMember = "PRODUCT_NUMBER"
                    cmb_article_num.SelectedIndex = -1
                    cmb_article_num.Text = convertDBNull(ds2.Tables(0).Rows(0).Item("ARTICLE_NUM"))
                    txt_color.Text = convertDBNull(ds2.Tables(0).Rows(0).Item("COLOR"))
                    txt_memo.Text = convertDBNull(ds2.Tables(0).Rows(0).Item("MEMO"))
                End If
            Else
                ' New entry: both lists are bound with an empty fragment, so no maker, appliance
                ' or product filter applies.
                cmb_product_name.DataSource = cls_common_name.getProduct("").Tables(0)
                cmb_product_name.DisplayMember = "PRODUCT_NAME"
                cmb_article_num.DataSource = selectProduct("").Tables(0)
                cmb_article_num.DisplayMember = "PRODUCT_NUMBER"
            End If

        Catch ex As Exception
            'ログ出力
            Dim clsLog As New clsLog
            ' Every handler's Catch does the same three things: it logs the message and stack
            ' trace, shows error 90001 through ErrMsgDialog_2, and runs End, which terminates the
            ' whole application rather than closing just this form.
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            'エラーMSG設定
            ErrMsgDialog_2(getErrMsg("90001", ex))

            End
        End Try
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' 機能：キャンセルボタン
    ' 引数：sender - オブジェクト
    '       e - イベント
    ' 備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        'キャンセル処理
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' 機能：登録ボタン
    ' 引数：sender - オブジェクト
    '       e - イベント
    ' 備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            ' Messages are collected into one string so more checks can append lines; only the
            ' construction name is checked.
            Dim error_msg As String = ""
            If txt_construction_name.Text = "" Then
                ' Tells the user to register the construction name from the estimate information
                ' first.
                error_msg = error_msg & "見積情報から工事名を登録してください。" & vbCrLf
            End If
            If error_msg <> "" Then
                ErrMsgDialog(error_msg)
                Exit Sub
            End If

            ' Setting DialogResult on a modally shown form closes it, and the entered values
            ' remain in the controls for the caller to read.
            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            'ログ出力
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            'エラーMSG設定
            ErrMsgDialog_2(getErrMsg("90001", ex))

            End
        End Try
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' 機能：メーカー変更後時イベント
    ' 引数：sender - オブジェクト
    '       e - イベント
    ' 備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub cmb_maker_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_maker.SelectionChangeCommitted
        Try
            Dim cls_common_name As New clsCommonName
            Dim tmp_product_num_cmd As String
            Dim tmp_product_name As String

            ' SelectedValue is Nothing when no list item is selected, so text typed without
            ' choosing an item does not trigger a rebuild.
            If IsNothing(cmb_maker.SelectedValue) = False Then
                Dim where_str As String = ""
                If cmb_maker.Text = "" Then
                    where_str = where_str & ""
                Else
                    where_str = where_str & " AND MAKER_NAME='" & escapeStr(cmb_maker.Text) & "'"
                End If
                If cmb_appliance.Text = "" Then
                    where_str = where_str & ""
                Else
                    where_str = where_str & " AND KIG_NAME='" & escapeStr(cmb_appliance.Text) & "'"
                End If
                ' The typed product text is saved before rebinding because assigning a DataSource
                ' replaces the displayed text; it is written back after the selection is cleared.
                tmp_product_name = cmb_product_name.Text
                cmb_product_name.DataSource = cls_common_name.getProduct(where_str).Tables(0)
                cmb_product_name.DisplayMember = "PRODUCT_NAME"
                cmb_product_name.SelectedIndex = -1
                cmb_product_name.Text = tmp_product_name
                ' The restored product name narrows the article-number list even when it is not
                ' among the new product choices.
                If cmb_product_name.Text = "" Then
                    where_str = where_str & ""
                Else
                    where_str = where_str & " AND PRODUCT_NAME='" & escapeStr(cmb_product_name.Text) & "'"
                End If
                ' The article number is kept the same way, so a value already entered survives a
                ' maker change even if it no longer matches the new filter.
                tmp_product_num_cmd = cmb_article_num.Text
                cmb_article_num.DataSource = selectProduct(where_str).Tables(0)
                cmb_article_num.DisplayMember = "PRODUCT_NUMBER"
                cmb_article_num.SelectedIndex = -1
                cmb_article_num.Text = tmp_product_num_cmd
            End If
        Catch ex As Exception
            'ログ出力
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            'エラーMSG設定

            ErrMsgDialog_2(getErrMsg("90001", ex))

            End
        End Try
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' 機能：器具変更時イベント
    ' 引数：sender - オブジェクト
    '       e - イベント
    ' 備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub cmb_appliance_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_appliance.SelectionChangeCommitted
        Try
            Dim cls_common_name As New clsCommonName
            Dim tmp_product_num_cmd As String
            Dim tmp_product_name As String

            ' Same rebuild as the maker handler, triggered by the appliance. The appliance list
            ' has no ValueMember, so SelectedValue here is the bound row and is Nothing only when
            ' no item is selected.
            If IsNothing(cmb_appliance.SelectedValue) = False Then

                Dim where_str As String = ""
                If cmb_maker.Text = "" Then
                    where_str = where_str & ""
                Else
                    where_str = where_str & " AND MAKER_NAME='" & escapeStr(cmb_maker.Text) & "'"
                End If
                If cmb_appliance.Text = "" Then
                    where_str = where_str & ""
                Else
                    where_str = where_str & " AND KIG_NAME='" & escapeStr(cmb_appliance.Text) & "'"
                End If
                tmp_product_name = cmb_product_name.Text
                cmb_product_name.DataSource = cls_common_name.getProduct(where_str).Tables(0)
                cmb_product_name.DisplayMember = "PRODUCT_NAME"
                cmb_product_name.SelectedIndex = -1
                cmb_product_name.Text = tmp_product_name
                If cmb_product_name.Text = "" Then
                    where_str = where_str & ""
                Else
                    where_str = where_str & " AND PRODUCT_NAME='" & escapeStr(cmb_product_name.Text) & "'"
                End If
                tmp_product_num_cmd = cmb_article_num.Text
                cmb_article_num.DataSource = selectProduct(where_str).Tables(0)
                cmb_article_num.DisplayMember = "PRODUCT_NUMBER"
                cmb_article_num.SelectedIndex = -1
                cmb_article_num.Text = tmp_product_num_cmd
            End If
        Catch ex As Exception
            'ログ出力
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            'エラーMSG設定

            ErrMsgDialog_2(getErrMsg("90001", ex))

            End
        End Try
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' 機能：商品変更後時イベント
    ' 引数：sender - オブジェクト
    '       e - イベント
    ' 備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub cmb_product_name_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_product_name.LostFocus
        ' Runs on every focus loss, whether the name was typed or picked. It rebuilds only the
        ' article-number list and leaves the product-name list unchanged.
        Try
            Dim tmp_product_num_cmd As String
            Dim where_str As String = ""
            If cmb_maker.Text = "" Then
                where_str = where_str & ""
            Else
                where_str = where_str & " AND MAKER_NAME='" & escapeStr(cmb_maker.Text) & "'"
            End If
            If cmb_appliance.Text = "" Then
                where_str = where_str & ""
            Else
                where_str = where_str & " AND KIG_NAME='" & escapeStr(cmb_appliance.Text) & "'"
            End If
            ' Example: an empty maker, appliance A and product P give " AND KIG_NAME='…' AND
            ' PRODUCT_NAME='…'", with escapeStr applied to A and P.
            If cmb_product_name.Text = "" Then
                where_str = where_str & ""
            Else
                where_str = where_str & " AND PRODUCT_NAME='" & escapeStr(cmb_product_name.Text) & "'"
            End If

            ' The typed article number is restored after rebinding, so leaving the product box
            ' never overwrites it with the first list entry.
            tmp_product_num_cmd = cmb_article_num.Text
            cmb_article_num.DataSource = selectProduct(where_str).Tables(0)
            cmb_article_num.DisplayMember = "PRODUCT_NUMBER"
            cmb_article_num.SelectedIndex = -1
            cmb_article_num.Text = tmp_product_num_cmd
        Catch ex As Exception
            'ログ出力
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            'エラーMSG設定
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' 機能：品番変更後時イベント
    ' 引数：sender - オブジェクト
    '       e - イベント
    ' 備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub cmb_article_num_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_article_num.LostFocus
        ' Works in the reverse direction from the other handlers: a known article number fills in
        ' the maker, appliance and product name from its product record.
        Try
            Dim cls_common_name As New clsCommonName
            Dim tmp_title_cmd As String
            ' An empty article number, or one that selectProduct_where does not find, leaves every
            ' control as it is.
            If cmb_article_num.Text <> "" Then
                tmp_title_cmd = ""
                tmp_title_cmd = " AND PRODUCT_NUMBER='" & escapeStr(cmb_article_num.Text) & "'"
                Dim ds As DataSet = selectProduct_where(tmp_title_cmd)
                If ds.Tables(0).Rows.Count > 0 Then
                    ' The fragment is cleared after the lookup, so the rebuilt lists are filtered
                    ' by the found record's maker and appliance rather than by the article number.
                    tmp_title_cmd = ""
                    ' Setting Text in code does not raise SelectionChangeCommitted, which fires
                    ' only for a user selection, so the maker and appliance handlers do not also
                    ' run here.
                    cmb_maker.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MAKER_NAME"))
                    cmb_appliance.Text = convertDBNull(ds.Tables(0).Rows(0).Item("KIG_NAME"))
                    If cmb_maker.Text = "" Then
                        tmp_title_cmd = tmp_title_cmd & ""
                    Else
                        tmp_title_cmd = tmp_title_cmd & " AND MAKER_NAME='" & escapeStr(cmb_maker.Text) & "'"
                    End If
                    If cmb_appliance.Text = "" Then
                        tmp_title_cmd = tmp_title_cmd & ""
                    Else
                        tmp_title_cmd = tmp_title_cmd & " AND KIG_NAME='" & escapeStr(cmb_appliance.Text) & "'"
                    End If
                    cmb_product_name.DataSource = cls_common_name.getProduct(tmp_title_cmd).Tables(0)
                    cmb_product_name.DisplayMember = "PRODUCT_NAME"
                    cmb_product_name.SelectedIndex = -1
                    ' The product name comes from the looked-up record, not from what the user had
                    ' typed before.
                    cmb_product_name.Text = convertDBNull(ds.Tables(0).Rows(0).Item("PRODUCT_NAME"))
                    If cmb_product_name.Text = "" Then
                        tmp_title_cmd = tmp_title_cmd & ""
                    Else
                        tmp_title_cmd = tmp_title_cmd & " AND PRODUCT_NAME='" & escapeStr(cmb_product_name.Text) & "'"
                    End If

                    ' Kept and restored so the article list is rebound around the entered number
                    ' instead of showing its first entry.
                    Dim tmp_article_num As String = cmb_article_num.Text
                    cmb_article_num.DataSource = selectProduct(tmp_title_cmd).Tables(0)
                    cmb_article_num.DisplayMember = "PRODUCT_NUMBER"
                    cmb_article_num.SelectedIndex = -1
                    cmb_article_num.Text = tmp_article_num
                End If
            End If
        Catch ex As Exception
            'ログ出力
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            'エラーMSG設定
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' 機能：商品検索ボタン
    ' 引数：sender - オブジェクト
    '       e - イベント
    ' 備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub btn_search_product_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search_product.Click
        ' Product search narrows only the product-name list; the article-number list is refreshed
        ' later, when the product combo loses focus.
        Try
            Dim cls_common_name As New clsCommonName

            Dim where_str As String = ""
            If cmb_maker.Text = "" Then
                where_str = where_str & ""
            Else
                where_str = where_str & " AND MAKER_NAME = '" & escapeStr(cmb_maker.Text) & "'"
            End If
            If cmb_appliance.Text = "" Then
                where_str = where_str & ""
            Else
                where_str = where_str & " AND KIG_NAME = '" & escapeStr(cmb_appliance.Text) & "'"
            End If
            Dim tmp_product_name As String = cmb_product_name.Text
            ' An empty search box adds no LIKE condition, so the button then lists every product
            ' for the current maker and appliance.
            If txt_product_name.Text <> "" Then
                ' The term is wrapped in % on both sides for a contains match, and ESCAPE '#'
                ' declares # as the escape character for the string escapeStrForLikeSearch
                ' returns.
                where_str = where_str & " AND PRODUCT_NAME LIKE '%" & escapeStrForLikeSearch(txt_product_name.Text) & "%' ESCAPE '#'"
            End If
            cmb_product_name.DataSource = cls_common_name.getProduct(where_str).Tables(0)
            cmb_product_name.DisplayMember = "PRODUCT_NAME"
            cmb_product_name.SelectedIndex = -1
            ' The previous product text is put back, so a search changes only the choices, not the
            ' current value.
            cmb_product_name.Text = tmp_product_name
        Catch ex As Exception
            'ログ出力
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            'エラーMSG設定
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' 機能：品番検索ボタン
    ' 引数：sender - オブジェクト
    '       e - イベント
    ' 備考：
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub btn_search_article_num_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search_article_num.Click
        ' Same pattern as the product search one level down: maker, appliance and an exact product
        ' name filter first, then the search box adds a contains match on the article number.
        Try

            Dim where_str As String = ""
            If cmb_maker.Text = "" Then
                where_str = where_str & ""
            Else
                where_str = where_str & " AND MAKER_NAME='" & escapeStr(cmb_maker.Text) & "'"
            End If
            If cmb_appliance.Text = "" Then
                where_str = where_str & ""
            Else
                where_str = where_str & " AND KIG_NAME='" & escapeStr(cmb_appliance.Text) & "'"
            End If
            If cmb_product_name.Text = "" Then
                where_str = where_str & ""
            Else
                where_str = where_str & " AND PRODUCT_NAME='" & escapeStr(cmb_product_name.Text) & "'"
            End If

            Dim tmp_article_num As String = cmb_article_num.Text
            If txt_article_num.Text <> "" Then
                where_str = where_str & " AND PRODUCT_NUMBER LIKE '%" & escapeStrForLikeSearch(txt_article_num.Text) & "%' ESCAPE '#'"
            End If
            cmb_article_num.DataSource = selectProduct(where_str).Tables(0)
            cmb_article_num.DisplayMember = "PRODUCT_NUMBER"
            cmb_article_num.SelectedIndex = -1
            ' The current article number stays in the box even when the search result no longer
            ' contains it.
            cmb_article_num.Text = tmp_article_num
        Catch ex As Exception
            'ログ出力
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            'エラーMSG設定
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
End Class
