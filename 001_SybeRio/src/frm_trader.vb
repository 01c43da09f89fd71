''' <summary>
''' Dialog for entering or editing one trader (subcontractor) entry against a construction job; the
''' caller sets the four public select_ fields, shows the form modally and gets DialogResult OK only
''' after validation passes. Load fills the construction, industry and trader lists and, when all
''' four keys are given, loads the existing record for editing. The trader can be picked from the
''' list or found by a kana search, and each route splits the trader's stored phone on "-" into the
''' three phone boxes. Any exception is logged, shown, and then the whole program stops with End.
''' </summary>
Public Class frm_trader

    ''' <summary>
    ''' Keys set by the caller before showing the form; a Nothing value compares equal to "" in VB,
    ''' so an unset key counts as empty when Load decides whether to enter edit mode.
    ''' </summary>
    Public select_customer_cd As String
    Public select_house_cd As String
    Public select_business_cd As String
    Public select_sequence_num As String
    ''' <summary>
    ''' Collects every validation message into one string and shows them together, so the user sees
    ''' all problems at once; the form only closes with OK when nothing was collected.
    ''' </summary>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            Dim err_str As String = ""

            If cmb_construction.Text = "" Then
                err_str = err_str & "工事名を選択してください。" & vbCrLf
            End If


            ' A True result from these helpers is treated as invalid. When the combined check
            ' fails, only one phone message is added and the per-part checks are skipped;
            ' otherwise each part is checked on its own, so two bad parts give the same message
            ' twice.
            If checkPhoneNumder(txt_phone_top.Text, txt_phone_middle.Text, txt_phone_bottom.Text) Then
                err_str = err_str & "電話番号が正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_phone_top.Text) Then
                    err_str = err_str & "電話番号が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_phone_middle.Text) Then
                    err_str = err_str & "電話番号が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_phone_bottom.Text) Then
                    err_str = err_str & "電話番号が正しくありません。" & vbCrLf
                End If
            End If

            ' As with the phone helpers, True here means the amount is rejected.
            If isNumericWithMinus(txt_order_money.Text) Then
                err_str = err_str & "発注金額が正しくありません。" & vbCrLf
            End If

            If err_str <> "" Then
                ErrMsgDialog(err_str)
            Else
                ' Setting DialogResult on a modal form closes it and returns OK to the caller.
                Me.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            ' Logs message and stack trace, shows the error, then End ends the application rather
            ' than returning to the form.
            Dim oLog As New clsLog
            oLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frm_trader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim dsResult As DataSet
            Dim dsResult2 As DataSet


            ' Job list for the given customer and house; BUSINESS_CD is the value, which edit mode
            ' later selects.
            cmb_construction.DataSource = selectConstruction(select_customer_cd, select_house_cd, True).Tables(0)
            cmb_construction.DisplayMember = "CONSTRUCTION_NAME"
            cmb_construction.ValueMember = "BUSINESS_CD"

            '業種
            Dim oCmn As New clsCommonName
            cmb_gyousyu.DataSource = oCmn.getTypeOfIndustry.Tables(0)
            cmb_gyousyu.DisplayMember = "NAME"


            ' An empty search string loads the full trader list, and the first trader's phone is
            ' prefilled because that row is shown as selected.
            dsResult = selectSubcontractorList("")
            cmb_trader.DataSource = dsResult.Tables(0)
            cmb_trader.DisplayMember = "NAME"
            cmb_trader.ValueMember = "SUBCONTRACTOR_CD"

            If dsResult.Tables(0).Rows.Count > 0 Then
                ' "03-1234-5678" gives three parts, one per box; a value without "-" goes wholly
                ' into the top box; four or more parts match no branch and the boxes are left as
                ' they were.
                Dim ss() As String = convertDBNull(dsResult.Tables(0).Rows(0).Item("PHONE")).Split("-"c)
                If ss.Length = 1 Then
                    txt_phone_top.Text = ss(0)
                ElseIf ss.Length = 2 Then
                    txt_phone_top.Text = ss(0)
                    txt_phone_middle.Text = ss(1)
                ElseIf ss.Length = 3 Then
                    txt_phone_top.Text = ss(0)
                    txt_phone_middle.Text = ss(1)
                    txt_phone_bottom.Text = ss(2)
                End If
            End If

            ' Edit mode only when all four keys are non-empty; the stored record then overrides
            ' the defaults set above.
            If select_customer_cd <> "" And select_house_cd <> "" And select_business_cd <> "" And select_sequence_num <> "" Then
                dsResult2 = selectTraderInfo(select_business_cd, select_sequence_num)
                If dsResult2.Tables(0).Rows.Count > 0 Then
                    cmb_construction.SelectedValue = CInt(select_business_cd)
                    cmb_gyousyu.Text = convertDBNull(dsResult2.Tables(0).Rows(0).Item("GYOUSYU"))
                    cmb_trader.Text = convertDBNull(dsResult2.Tables(0).Rows(0).Item("SUBCONTRACTOR_NAME"))
                    ' Boxes are cleared first so a stored phone with fewer parts, or more than
                    ' three, does not keep digits from the prefill.
                    txt_phone_top.Text = ""
                    txt_phone_middle.Text = ""
                    txt_phone_bottom.Text = ""
                    Dim ss() As String = convertDBNull(dsResult2.Tables(0).Rows(0).Item("PHONE")).Split("-"c)
                    If ss.Length = 1 Then
                        txt_phone_top.Text = ss(0)
                    ElseIf ss.Length = 2 Then
                        txt_phone_top.Text = ss(0)
                        txt_phone_middle.Text = ss(1)
                    ElseIf ss.Length = 3 Then
                        txt_phone_top.Text = ss(0)
                        txt_phone_middle.Text = ss(1)
                        txt_phone_bottom.Text = ss(2)
                    End If
                    txt_person.Text = convertDBNull(dsResult2.Tables(0).Rows(0).Item("PERSON"))
                    txt_memo.Text = convertDBNull(dsResult2.Tables(0).Rows(0).Item("MEMO"))
                    txt_order_money.Text = convertDBNull(dsResult2.Tables(0).Rows(0).Item("ORDER_MONEY"))
                End If
            End If


        Catch ex As Exception
            Dim oLog As New clsLog
            oLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Fires only on a selection by the user, so each pick looks up that trader by its code and
    ''' refreshes the phone boxes.
    ''' </summary>
    Private Sub cmb_trader_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_trader.SelectionChangeCommitted
        Try
            Dim dsResult As DataSet
            dsResult = selectSubcontractor(CStr(cmb_trader.SelectedValue))
            If dsResult.Tables(0).Rows.Count > 0 Then
                Dim ss() As String = convertDBNull(dsResult.Tables(0).Rows(0).Item("PHONE")).Split("-"c)
                ' Unused boxes are blanked here so a shorter number does not keep parts of the
                ' previous trader's phone.
                If ss.Length = 1 Then
                    txt_phone_top.Text = ss(0)
                    txt_phone_middle.Text = ""
                    txt_phone_bottom.Text = ""
                ElseIf ss.Length = 2 Then
                    txt_phone_top.Text = ss(0)
                    txt_phone_middle.Text = ss(1)
                    txt_phone_bottom.Text = ""
                ElseIf ss.Length = 3 Then
                    txt_phone_top.Text = ss(0)
                    txt_phone_middle.Text = ss(1)
                    txt_phone_bottom.Text = ss(2)
                End If
            End If
        Catch ex As Exception
            Dim oLog As New clsLog
            oLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Kana search: no match shows a message, one match fills the name and phone directly, several
    ''' matches open a picker dialog.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            ' Created before the empty-input check, so that early exit disposes it too.
            Dim sub_new As frm_select_subcontractor = New frm_select_subcontractor

            If txt_name_kana.Text = "" Then
                ErrMsgDialog("業者カナ検索文字を入力して検索ボタンを押してください。")
                sub_new.Dispose()
                Exit Sub
            End If

            Dim ds As DataSet

            ds = selectSubcontractorList(txt_name_kana.Text)

            If ds.Tables(0).Rows.Count = 0 Then
                ErrMsgDialog("業者が見つかりませんでした。")
            ElseIf ds.Tables(0).Rows.Count = 1 Then
                ' Setting Text by code does not raise SelectionChangeCommitted, so the phone is
                ' filled here explicitly.
                cmb_trader.Text = convertDBNull(ds.Tables(0).Rows(0).Item("NAME"))
                Dim ss() As String = convertDBNull(ds.Tables(0).Rows(0).Item("PHONE")).Split("-"c)
                If ss.Length = 1 Then
                    txt_phone_top.Text = ss(0)
                    txt_phone_middle.Text = ""
                    txt_phone_bottom.Text = ""
                ElseIf ss.Length = 2 Then
                    txt_phone_top.Text = ss(0)
                    txt_phone_middle.Text = ss(1)
                    txt_phone_bottom.Text = ""
                ElseIf ss.Length = 3 Then
                    txt_phone_top.Text = ss(0)
                    txt_phone_middle.Text = ss(1)
                    txt_phone_bottom.Text = ss(2)
                End If
            ElseIf ds.Tables(0).Rows.Count > 1 Then
                ' The picker runs the same kana search itself and hands back the chosen name and
                ' phone; nothing changes if it is not closed with OK.
                sub_new.BackColor = Me.BackColor
                sub_new.subcontractor_search_name_kana = txt_name_kana.Text
                If sub_new.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    cmb_trader.Text = sub_new.subcontractor_name
                    Dim ss() As String = sub_new.subcontractor_phone.Split("-"c)
                    If ss.Length = 1 Then
                        txt_phone_top.Text = ss(0)
                        txt_phone_middle.Text = ""
                        txt_phone_bottom.Text = ""
                    ElseIf ss.Length = 2 Then
                        txt_phone_top.Text = ss(0)
                        txt_phone_middle.Text = ss(1)
                        txt_phone_bottom.Text = ""
                    ElseIf ss.Length = 3 Then
                        txt_phone_top.Text = ss(0)
                        txt_phone_middle.Text = ss(1)
                        txt_phone_bottom.Text = ss(2)
                    End If
                End If
            End If
            ' Reached on every non-exception path after the input check, releasing the picker
            ' whether or not it was shown.
            sub_new.Dispose()
        Catch ex As Exception
            Dim oLog As New clsLog
            oLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
End Class
