''' <summary>
''' A modal dialog for entering one person's monthly gross-margin and sales targets. On load it
''' fills the person combo from selectPerson(). If the three public key fields are all set, it locks
''' the combo and copies the first selectTarget row into the 24 month boxes. Register validates the
''' person and every box together, fills in the group code if it is missing, and closes with OK. The
''' form writes nothing to the database itself and only reports OK or Cancel through DialogResult.
''' </summary>
Public Class frm_target_regist
    ''' <summary>
    ''' Set these three fields before the form is shown. When all three are non-empty, Load treats
    ''' the form as editing an existing target; select_group_cd may also be filled by the register
    ''' handler.
    ''' </summary>
    Public select_group_cd As String
    Public select_person_cd As String
    Public select_year As String

    '*****************************************************************************
    '　機能：登録処理
    '　引数：なし
    '　戻値：なし
    '*****************************************************************************
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        ' Every check appends to msg instead of stopping, so the user sees all errors in one
        ' dialog. For example, an empty person and a bad May margin give two lines.
        Try
            'エラーメッセージ初期化
            Dim msg As String = ""

            If cb_person.Text = "" Then
                msg = msg & "担当者名を選択してください。" & vbCrLf
            End If

            ' checkSuuji returning 0 means the text is accepted, and any other value counts as an
            ' error. The checks run in fiscal order from April to March, so the messages appear in
            ' that order.
            If Not checkSuuji(txt_gross4.Text) = 0 Then
                msg = msg & "粗利額４月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_gross5.Text) = 0 Then
                msg = msg & "粗利額５月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_gross6.Text) = 0 Then
                msg = msg & "粗利額６月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_gross7.Text) = 0 Then
                msg = msg & "粗利額７月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_gross8.Text) = 0 Then
                msg = msg & "粗利額８月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_gross9.Text) = 0 Then
                msg = msg & "粗利額９月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_gross10.Text) = 0 Then
                msg = msg & "粗利額１０月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_gross11.Text) = 0 Then
                msg = msg & "粗利額１１月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_gross12.Text) = 0 Then
                msg = msg & "粗利額１２月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_gross1.Text) = 0 Then
                msg = msg & "粗利額１月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_gross2.Text) = 0 Then
                msg = msg & "粗利額２月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_gross3.Text) = 0 Then
                msg = msg & "粗利額３月が正しくありません。" & vbCrLf
            End If

            ' The sales boxes are checked after all twelve margin boxes, so sales errors are
            ' always listed after margin errors.
            If Not checkSuuji(txt_sale4.Text) = 0 Then
                msg = msg & "売上額４月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_sale5.Text) = 0 Then
                msg = msg & "売上額５月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_sale6.Text) = 0 Then
                msg = msg & "売上額６月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_sale7.Text) = 0 Then
                msg = msg & "売上額７月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_sale8.Text) = 0 Then
                msg = msg & "売上額８月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_sale9.Text) = 0 Then
                msg = msg & "売上額９月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_sale10.Text) = 0 Then
                msg = msg & "売上額１０月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_sale11.Text) = 0 Then
                msg = msg & "売上額１１月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_sale12.Text) = 0 Then
                msg = msg & "売上額１２月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_sale1.Text) = 0 Then
                msg = msg & "売上額１月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_sale2.Text) = 0 Then
                msg = msg & "売上額２月が正しくありません。" & vbCrLf
            End If
            If Not checkSuuji(txt_sale3.Text) = 0 Then
                msg = msg & "売上額３月が正しくありません。" & vbCrLf
            End If
            '****************入力エラーチェック****************
            If Not msg = "" Then
                ' On any error the dialog stays open with DialogResult unchanged, so the user can
                ' correct the input and press register again.
                ErrMsgDialog(msg)
                Exit Sub
            End If

            ' In new-entry mode no group code was supplied, so it is read from the GROUP_CD of the
            ' selected person's first row. If selectPerson returns no rows, Rows(0) throws and the
            ' Catch block runs.
            If select_group_cd = "" Then
                Dim ds As DataSet = selectPerson(CStr(cb_person.SelectedValue))
                select_group_cd = CStr(ds.Tables(0).Rows(0).Item("GROUP_CD"))
            End If
            ' This is the only path that closes with OK, and it is reached only after all 25
            ' checks pass.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception 'エラー時処理
            ' Log the message and stack trace, show error 90001, then use End, which terminates
            ' the whole program rather than just this form.
            Dim err As New clsLog()
            err.outErrLog(ex.Message & vbCrLf & ex.StackTrace)                'エラーログ出力
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '*****************************************************************************
    '　機能：キャンセルボタン押下時処理
    '　引数：なし
    '　戻値：なし
    '*****************************************************************************
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' Cancel skips validation entirely and leaves the public fields as they were.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '*****************************************************************************
    '　機能：フォームロード時処理
    '　引数：なし
    '　戻値：なし
    '*****************************************************************************
    Private Sub frm_target_regist_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            '各コントロールにデータセット
            Dim ds As DataSet = selectPerson()
            ' The combo shows NAME and uses PERSON_CD as its value, which the register lookup
            ' later passes back to selectPerson.
            cb_person.DataSource = ds.Tables(0)
            cb_person.DisplayMember = "NAME"
            cb_person.ValueMember = "PERSON_CD"

            ' In VB an unset (Nothing) string compares equal to "", so a field that was never
            ' assigned also keeps the form in new-entry mode.
            If Not select_group_cd = "" And Not select_person_cd = "" And Not select_year = "" Then
                ' The code is converted with CInt before selection, so a non-numeric person code
                ' throws and ends the program through the Catch block. The combo is then disabled
                ' so the key cannot change while editing.
                cb_person.SelectedValue = CInt(select_person_cd)
                cb_person.Enabled = False
                Dim dsTarget As DataSet = selectTarget(select_group_cd, select_person_cd, select_year)
                ' If no target row exists for this group, person and year, the boxes stay empty
                ' while the person stays locked.
                If dsTarget.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = dsTarget.Tables(0).Rows(0)
                    ' Column suffixes 1 to 12 map directly to the box of the same month, and each
                    ' value passes through convertDBNull before display.
                    txt_gross1.Text = convertDBNull(dr("GROSS_MARGIN_1"))
                    txt_gross2.Text = convertDBNull(dr("GROSS_MARGIN_2"))
                    txt_gross3.Text = convertDBNull(dr("GROSS_MARGIN_3"))
                    txt_gross4.Text = convertDBNull(dr("GROSS_MARGIN_4"))
                    txt_gross5.Text = convertDBNull(dr("GROSS_MARGIN_5"))
                    txt_gross6.Text = convertDBNull(dr("GROSS_MARGIN_6"))
                    txt_gross7.Text = convertDBNull(dr("GROSS_MARGIN_7"))
                    txt_gross8.Text = convertDBNull(dr("GROSS_MARGIN_8"))
                    txt_gross9.Text = convertDBNull(dr("GROSS_MARGIN_9"))
                    txt_gross10.Text = convertDBNull(dr("GROSS_MARGIN_10"))
                    txt_gross11.Text = convertDBNull(dr("GROSS_MARGIN_11"))
                    txt_gross12.Text = convertDBNull(dr("GROSS_MARGIN_12"))

                    txt_sale1.Text = convertDBNull(dr("SALES_1"))
                    txt_sale2.Text = convertDBNull(dr("SALES_2"))
                    txt_sale3.Text = convertDBNull(dr("SALES_3"))
                    txt_sale4.Text = convertDBNull(dr("SALES_4"))
                    txt_sale5.Text = convertDBNull(dr("SALES_5"))
                    txt_sale6.Text = convertDBNull(dr("SALES_6"))
                    txt_sale7.Text = convertDBNull(dr("SALES_7"))
                    txt_sale8.Text = convertDBNull(dr("SALES_8"))
                    txt_sale9.Text = convertDBNull(dr("SALES_9"))
                    txt_sale10.Text = convertDBNull(dr("SALES_10"))
                    txt_sale11.Text = convertDBNull(dr("SALES_11"))
                    txt_sale12.Text = convertDBNull(dr("SALES_12"))
                End If
            End If
            'フォーカス設定
            Me.ActiveControl = cb_person

        Catch ex As Exception 'エラー時処理
            ' Load failures are handled the same way as register failures: log, show error 90001,
            ' then end the program.
            Dim err As New clsLog()
            err.outErrLog(ex.Message & vbCrLf & ex.StackTrace)                'エラーログ出力
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
End Class
