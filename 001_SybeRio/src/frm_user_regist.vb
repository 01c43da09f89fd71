''' <summary>
''' Shows a dialog for entering a user's name, login ID and password, in either new or edit mode
''' depending on select_login_id. On load in edit mode, it fills the ID and name fields from
''' selectUser. On register, it validates every field, shows any messages together, and otherwise
''' closes with OK without saving anything itself. Any exception is logged and ends the program.
''' </summary>
Public Class frm_user_regist

    ''' <summary>
    ''' Set before the form loads: empty means a new user, while any other value loads that user and
    ''' skips the duplicate-ID check.
    ''' </summary>
    Public select_login_id As String

    Private Sub frm_user_regist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'フォームの初期化

        Try
            If select_login_id <> "" Then
                Dim dt As DataSet = selectUser(select_login_id)
                ' Only the first row of the first table is read, so an empty result throws and is
                ' handled by the Catch below.
                Me.txt_login_id.Text = dt.Tables(0).Rows(0)("USER_ID")
                Me.txt_user_name.Text = dt.Tables(0).Rows(0)("NAME")
            End If
        Catch ex As Exception
            'LOG出力
            Dim clsl As New clsLog
            clsl.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            'エラーメッセージボックスの表示
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            ' Each failed check appends a line, so an empty name and an empty password produce two
            ' messages in one dialog.
            Dim msg As String = ""
            If txt_user_name.Text = "" Then
                msg &= "ユーザ名を入力してください。" & vbCrLf
            End If
            If txt_login_id.Text = "" Then
                msg &= "ログインIDを入力してください。" & vbCrLf
            Else
                If Not checkEisuu(txt_login_id.Text) Then
                    msg &= "ログインIDが正しくありません。" & vbCrLf
                End If
            End If
            If txt_password.Text = "" Then
                msg &= "パスワードを入力してください。" & vbCrLf
            Else
                If Not checkEisuu(txt_password.Text) Then
                    msg &= "パスワードが正しくありません。" & vbCrLf
                End If
            End If
            ' The duplicate check runs only for a new user.
            If select_login_id = "" Then
                Dim check As Boolean = checkRegistUser(txt_login_id.Text)
                If check Then
                    msg &= "すでに同じログインIDのユーザが存在します。"
                End If
            End If

            If msg <> "" Then
                'エラーメッセージボックスの表示
                ErrMsgDialog(msg)
            Else

                'ユーザー登録処理
                Me.DialogResult = DialogResult.OK
                Me.Close()

            End If
        Catch ex As Exception
            'LOG出力
            Dim clsl As New clsLog
            clsl.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            'エラーメッセージボックスの表示
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click

        ' On a form shown with ShowDialog, setting DialogResult closes it.
        Me.DialogResult = DialogResult.Cancel

    End Sub
End Class
