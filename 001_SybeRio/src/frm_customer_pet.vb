''' <summary>
''' Shows and edits one pet's kind and memo for a customer. The caller sets pet_cd and customer_cd
''' before the form loads. When pet_cd is non-empty, the load handler fills the text boxes from the
''' first row that selectPet returns for that customer and pet. Register sets DialogResult to OK
''' only when the kind box is not empty; otherwise it shows a message and keeps the form open.
''' Cancel hides the form and sets DialogResult to Cancel. In both load and register, any exception
''' is logged with its stack trace and shown as message 90001, and then End stops the whole
''' application.
''' </summary>
Public Class frm_customer_pet
    ''ペットコード
    Public pet_cd As String

    ''お客様コード
    Public customer_cd As String


    ''-----------------------------------------------------------------------------
    ''　機能：キャンセルボタン押下時処理
    ''　説明：ペット情報登録画面を閉じる
    ''-----------------------------------------------------------------------------
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.Hide()

        '処理中断
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''-----------------------------------------------------------------------------
    ''　機能：登録ボタン押下
    ''　説明：ペット情報の入力チェック
    ''-----------------------------------------------------------------------------
    Private Sub btn_Regist_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles btn_Regist.Click
        Try
            Dim wAlert As String = ""

            '種類チェック
            If txt_kind.Text = "" Then
                ' The message is kept in wAlert, so a blank kind is reported before OK can be set.
                wAlert = "種類を入力してください。"
            End If

            If wAlert <> "" Then
                ErrMsgDialog(wAlert)
                Exit Sub
            End If

            ' For a form shown with ShowDialog, setting OK closes the dialog and returns OK to the
            ' caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    '''　機能：フォームロード
    '''　説明：編集の場合、ペット情報を画面に表示
    ''' -----------------------------------------------------------------------------
    Private Sub frm_customer_pet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            '編集の場合
            If Me.pet_cd <> "" Then

                Dim clsSQL As New clsSQL  '新しいオブジェクト作成

                Dim ds As DataSet
                ' Only the first returned row is used, and an empty result leaves both boxes
                ' unchanged.
                ds = selectPet(customer_cd, pet_cd)

                '取得件数チェック
                If ds.Tables(0).Rows.Count() <> 0 Then

                    '取得した情報を画面に表示
                    txt_kind.Text = ds.Tables(0).Rows(0).Item("KIND")
                    txt_memo.Text = ds.Tables(0).Rows(0).Item("MEMO")

                End If
            End If
        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

   
End Class
