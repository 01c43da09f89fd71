''' <summary>
''' Dialog form for entering or editing one subcontractor entry for a construction job. Before
''' showing it, the caller sets select_business_cd and select_sequence_num, because the Load handler
''' reads them. Load fills the read-only job name and the industry and subcontractor combo boxes. If
''' both keys are non-empty, it then overwrites the fields with the saved entry. Choosing a
''' subcontractor in the combo, or finding one by kana search, fills the three phone boxes by
''' splitting the stored number on "-". Register only validates and returns OK, and any exception is
''' logged, shown, and ends the application through End.
''' </summary>
Public Class frm_business_trader
    ''' <summary>
    ''' Job key set by the caller before the form loads. It is used for the job name lookup, and
    ''' together with select_sequence_num it decides whether a saved entry is loaded. An unset
    ''' (Nothing) value compares equal to "" in VB, so leaving it unset skips the saved-entry
    ''' lookup.
    ''' </summary>
    Public select_business_cd As String
    ''' <summary>
    ''' Sequence key of the saved entry to edit; when it is empty the form opens with only list
    ''' defaults.
    ''' </summary>
    Public select_sequence_num As String

    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click

        Try

            Dim err As String = ""

            ' An empty job name blocks registration, since the name only comes from the database
            ' in Load and the box is disabled.
            If (txt_construction_name.Text = "") Then
                err &= "見積情報から工事名を登録してください。" & vbCrLf
            End If

            ' The digit checks on each part only run when the whole-number check returns False.
            ' Because of this, one bad number can add up to three copies of the same message, one
            ' per failing part.
            If checkPhoneNumder(txt_phone_top.Text, txt_phone_middle.Text, txt_phone_bottom.Text) Then
                err &= "電話番号が正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_phone_top.Text) Then
                    err &= "電話番号が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_phone_middle.Text) Then
                    err &= "電話番号が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_phone_bottom.Text) Then
                    err &= "電話番号が正しくありません。" & vbCrLf
                End If
            End If

            ' 半角数字チェック
            If isNumericWithMinus(Me.txt_order_money.Text) Then
                '数値ではない場合
                err &= "発注金額が正しくありません。" & vbCrLf
            End If

            ' All messages are collected first and shown together in one dialog. The form stays
            ' open because DialogResult is not set.
            If (err <> "") Then
                ErrMsgDialog(err)
                Exit Sub
            End If

            ' Setting DialogResult on a modal form closes it. Nothing is saved here, so the caller
            ' must read the entered values from the form's controls.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Dim clslog As New clsLog()
            clslog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    '初期表示
    Private Sub frm_business_trader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            '工事名
            Dim ds_construction As DataSet = selectConstruction(select_business_cd)
            ' Takes row 0 without a row count check. An empty result therefore throws and goes to
            ' the catch block, which ends the application.
            txt_construction_name.Text = convertDBNull(ds_construction.Tables(0).Rows(0).Item("CONSTRUCTION_NAME"))
            txt_construction_name.Enabled = False

            '業種
            ''CLASSセット
            Dim clsCommonName As New clsCommonName()

            'コンボボックスの設定
            cmb_gyousyu.DataSource = clsCommonName.getTypeOfIndustry().Tables(0)
            cmb_gyousyu.DisplayMember = "NAME"

            '協力業者
            ''業者リストを取得
            Dim ds_trader As DataSet = selectSubcontractorList("")

            'コンボボックスの設定
            cmb_trader.DataSource = ds_trader.Tables(0)
            cmb_trader.DisplayMember = "NAME"
            cmb_trader.ValueMember = "SUBCONTRACTOR_CD"

            ''一覧がある場合は最初の値を初期表示する
            If (ds_trader.Tables(0).Rows.Count > 0) Then
                ' Splits a stored number such as "03-1234-5678" into "03", "1234" and "5678". A
                ' number with no "-" fills only the top box, and four or more parts leave all
                ' boxes untouched.
                Dim phone() As String = convertDBNull(ds_trader.Tables(0).Rows(0).Item("PHONE")).Split("-")
                If (phone.Length = 1) Then
                    Me.txt_phone_top.Text = phone(0)
                ElseIf (phone.Length = 2) Then
                    Me.txt_phone_top.Text = phone(0)
                    Me.txt_phone_middle.Text = phone(1)
                ElseIf (phone.Length = 3) Then
                    Me.txt_phone_top.Text = phone(0)
                    Me.txt_phone_middle.Text = phone(1)
                    Me.txt_phone_bottom.Text = phone(2)
                End If
            End If

            '工事CD、シーケンス
            If (select_business_cd <> "" And select_sequence_num <> "") Then
                Dim ds_trader_info As DataSet = selectTraderInfo(select_business_cd, select_sequence_num)
                If (ds_trader_info.Tables(0).Rows.Count > 0) Then
                    ' Sets the combo boxes by display text rather than by value, so the saved
                    ' names must match entries in the lists loaded above.
                    Me.cmb_gyousyu.Text = convertDBNull(ds_trader_info.Tables(0).Rows(0).Item("GYOUSYU"))
                    Me.cmb_trader.Text = convertDBNull(ds_trader_info.Tables(0).Rows(0).Item("SUBCONTRACTOR_NAME"))

                    ' Clears the boxes filled from the first list row, so that a shorter saved
                    ' number, such as one with two parts, does not keep a stale third part.
                    Me.txt_phone_top.Text = ""
                    Me.txt_phone_middle.Text = ""
                    Me.txt_phone_bottom.Text = ""
                    Dim phone() As String = convertDBNull(ds_trader_info.Tables(0).Rows(0).Item("PHONE")).Split("-")
                    If (phone.Length = 1) Then
                        Me.txt_phone_top.Text = phone(0)
                    ElseIf (phone.Length = 2) Then
                        Me.txt_phone_top.Text = phone(0)
                        Me.txt_phone_middle.Text = phone(1)
                    ElseIf (phone.Length = 3) Then
                        Me.txt_phone_top.Text = phone(0)
                        Me.txt_phone_middle.Text = phone(1)
                        Me.txt_phone_bottom.Text = phone(2)
                    End If

                    Me.txt_person.Text = convertDBNull(ds_trader_info.Tables(0).Rows(0).Item("PERSON"))
                    Me.txt_memo.Text = convertDBNull(ds_trader_info.Tables(0).Rows(0).Item("MEMO"))
                    Me.txt_order_money.Text = convertDBNull(ds_trader_info.Tables(0).Rows(0).Item("ORDER_MONEY"))

                End If
            End If
        Catch ex As Exception
            Dim clslog As New clsLog()
            clslog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    Private Sub cmb_trader_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_trader.SelectionChangeCommitted
        '決定後初期表示
        Try

            ' SelectedValue is SUBCONTRACTOR_CD because ValueMember was set in Load. This event
            ' fires only for user selections, not for changes made in code.
            Dim ds_trader As DataSet = selectSubcontractor(cmb_trader.SelectedValue)

            ''一覧がある場合は最初の値を初期表示する
            If (ds_trader.Tables(0).Rows.Count > 0) Then
                Dim phone() As String = convertDBNull(ds_trader.Tables(0).Rows(0).Item("PHONE")).Split("-")
                ' Unlike the first fill in Load, unused parts are blanked here because earlier
                ' values may already be in the boxes.
                If (phone.Length = 1) Then
                    Me.txt_phone_top.Text = phone(0)
                    Me.txt_phone_middle.Text = ""
                    Me.txt_phone_bottom.Text = ""
                ElseIf (phone.Length = 2) Then
                    Me.txt_phone_top.Text = phone(0)
                    Me.txt_phone_middle.Text = phone(1)
                    Me.txt_phone_bottom.Text = ""
                ElseIf (phone.Length = 3) Then
                    Me.txt_phone_top.Text = phone(0)
                    Me.txt_phone_middle.Text = phone(1)
                    Me.txt_phone_bottom.Text = phone(2)
                End If
            End If
        Catch ex As Exception
            Dim clslog As New clsLog()
            clslog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' The picker is created before the input check, so the early exit below must dispose
            ' it too.
            Dim frm_select_trader As New frm_select_subcontractor()

            '入力がない場合
            If (txt_name_kana.Text = "") Then
                ErrMsgDialog("業者カナ検索文字を入力して検索ボタンを押してください。")
                frm_select_trader.Dispose()
                Exit Sub
            End If

            Dim trader_list As DataSet = selectSubcontractorList(txt_name_kana.Text)
            ''検索対象がいない場合
            If (trader_list.Tables(0).Rows.Count = 0) Then
                ErrMsgDialog("業者が見つかりませんでした。")
            ''１件のみの場合
            ElseIf (trader_list.Tables(0).Rows.Count = 1) Then
                cmb_trader.Text = convertDBNull(trader_list.Tables(0).Rows(0).Item("NAME"))
                Dim phone() As String = convertDBNull(trader_list.Tables(0).Rows(0).Item("PHONE")).Split("-")
                If (phone.Length = 1) Then
                    Me.txt_phone_top.Text = phone(0)
                    Me.txt_phone_middle.Text = ""
                    Me.txt_phone_bottom.Text = ""
                ElseIf (phone.Length = 2) Then
                    Me.txt_phone_top.Text = phone(0)
                    Me.txt_phone_middle.Text = phone(1)
                    Me.txt_phone_bottom.Text = ""
                ElseIf (phone.Length = 3) Then
                    Me.txt_phone_top.Text = phone(0)
                    Me.txt_phone_middle.Text = phone(1)
                    Me.txt_phone_bottom.Text = phone(2)
                End If
            ElseIf (trader_list.Tables(0).Rows.Count > 1) Then
                ' With several matches, the picker gets the same kana text and this form's
                ' background colour. Its chosen name and phone are used only when it returns OK.
                frm_select_trader.BackColor = BackColor
                frm_select_trader.subcontractor_search_name_kana = txt_name_kana.Text
                If frm_select_trader.ShowDialog = Windows.Forms.DialogResult.OK Then
                    cmb_trader.Text = frm_select_trader.subcontractor_name
                    Dim phone() As String = frm_select_trader.subcontractor_phone.Split("-")
                    If (phone.Length = 1) Then
                        Me.txt_phone_top.Text = phone(0)
                        Me.txt_phone_middle.Text = ""
                        Me.txt_phone_bottom.Text = ""
                    ElseIf (phone.Length = 2) Then
                        Me.txt_phone_top.Text = phone(0)
                        Me.txt_phone_middle.Text = phone(1)
                        Me.txt_phone_bottom.Text = ""
                    ElseIf (phone.Length = 3) Then
                        Me.txt_phone_top.Text = phone(0)
                        Me.txt_phone_middle.Text = phone(1)
                        Me.txt_phone_bottom.Text = phone(2)
                    End If
                End If
            End If
            ' Reached for the zero, one and many match cases alike, so the picker is always
            ' released after a search.
            frm_select_trader.Dispose()

        Catch ex As Exception
            Dim clslog As New clsLog()
            clslog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
End Class
