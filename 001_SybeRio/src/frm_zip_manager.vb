' Imports postal-code address data from a chosen file and deletes it for selected prefectures or
' in one sweep, showing which prefectures hold data as checkboxes in grp_todoufuken. refreshStatus
' rebuilds those checkboxes from selectZipStatus, and the import and delete handlers call it after
' their mdl_Common work. Those handlers disable both group boxes and write progress text to
' StatusBar1 of the parent MainWindow while working, so the form must be an MDI child of
' MainWindow. Every handler logs an exception, shows error code "90001" and then ends the
' application.
Imports zip_code_search.mdl_systemSQL
Imports zip_code_search.mdl_Common
Imports zip_code_search.mdl_Err
Public Class frm_zip_manager

    ''' <summary>
    ''' Passes control to the parent window's system-management event; if MdiParent is not a
    ''' MainWindow, the cast or call fails and the catch block ends the application.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try

            ' 指定ノードのイベントに飛ばす
            CType(Me.MdiParent, MainWindow).Event_システム管理()

        Catch ex As Exception
            ' The message and stack trace are logged before the dialog, because the End that
            ' follows stops the process with no further chance to record the error.
            Dim objLogExe As New clsLog
            objLogExe.outErrLog(ex.Message & vbCrLf & ex.StackTrace)  'エラーログ

            ' 例外が発生した時に、メッセージボックスを表示する
            Call mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End ' アプリケーションの実行を終了する
        End Try

    End Sub


    '参照ボタン押下処理
    Private Sub btn_reference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_reference.Click

        Try

            ' The path is copied only on OK, so cancelling keeps whatever filename was already in
            ' the text box.
            If OpenFDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                txt_filename.Text = OpenFDlg.FileName
            End If

        Catch ex As Exception
            Dim objLogExe As New clsLog
            objLogExe.outErrLog(ex.Message & vbCrLf & ex.StackTrace)  'エラーログ

            ' 例外が発生した時に、メッセージボックスを表示する
            Call mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End ' アプリケーションの実行を終了する
        End Try

    End Sub

    Public Sub refreshStatus()

        Try

            Dim objCtrl As System.Windows.Forms.Control
            Dim chk As CheckBox
            Dim ds1 As DataSet

            'チェックボックスすべて無効化
            For Each objCtrl In grp_todoufuken.Controls

                If TypeOf objCtrl Is CheckBox Then

                    chk = CType(objCtrl, CheckBox)
                    chk.Enabled = False
                    chk.Checked = False

                End If

            Next

            '現在の登録状況取得
            ds1 = selectZipStatus()

            ' With no rows, every checkbox stays disabled, so nothing can be selected for
            ' deletion.
            If ds1.Tables(0).Rows.Count > 0 Then

                For i As Integer = 0 To ds1.Tables(0).Rows.Count - 1

                    ' 登録済みの都道府県のチェックボックスを有効化する
                    For Each objCtrl In grp_todoufuken.Controls

                        If TypeOf objCtrl Is CheckBox Then
                            chk = CType(objCtrl, CheckBox)
                            If chk.Text = ds1.Tables(0).Rows(i)("TODOUFUKEN").ToString Then
                                chk.Enabled = True
                            End If
                        End If

                    Next

                Next

            End If

        Catch ex As Exception
            Dim objLogExe As New clsLog
            objLogExe.outErrLog(ex.Message & vbCrLf & ex.StackTrace)  'エラーログ

            ' 例外が発生した時に、メッセージボックスを表示する
            Call mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End ' アプリケーションの実行を終了する
        End Try

    End Sub

    '選択した都道府県を削除ボタン押下処理
    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click

        Dim objCtrl As System.Windows.Forms.Control
        Dim chk As CheckBox
        Dim frmParent As MainWindow

        Try

            ' Only OK proceeds; Cancel leaves the data and the screen unchanged.
            If MsgBox("選択した都道府県の郵便番号データを削除します。" & vbCrLf & "よろしいですか？", _
                     vbOKCancel, "住所・郵便番号削除確認") = vbOK Then

                frmParent = CType(Me.MdiParent, MainWindow)
                ' Both groups are disabled so the selection and buttons cannot be used while the
                ' delete runs.
                grp_zip_regist.Enabled = False
                grp_todoufuken.Enabled = False
                frmParent.StatusBar1.Text = "削除中..."

                ' Each checked box triggers one deleteAddressDictionary call with its Text as the
                ' prefecture. Only enabled boxes can be checked, so only prefectures reported as
                ' registered are passed.
                For Each objCtrl In grp_todoufuken.Controls

                    If TypeOf objCtrl Is CheckBox Then
                        chk = CType(objCtrl, CheckBox)
                        If chk.Checked = True Then
                            mdl_Common.deleteAddressDictionary(chk.Text)
                        End If
                    End If

                Next

                ' The refresh runs before the groups are re-enabled, so the checkboxes already
                ' show the post-delete state when they become usable.
                refreshStatus()
                frmParent.StatusBar1.Text = ""
                grp_zip_regist.Enabled = True
                grp_todoufuken.Enabled = True
            End If

        Catch ex As Exception
            Dim objLogExe As New clsLog
            objLogExe.outErrLog(ex.Message & vbCrLf & ex.StackTrace)  'エラーログ

            ' 例外が発生した時に、メッセージボックスを表示する
            Call mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End ' アプリケーションの実行を終了する
        End Try

    End Sub

    '全都道府県を削除ボタン押下処理
    Private Sub btn_all_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_all_delete.Click

        Try

            If MsgBox("都道府県の郵便番号データをすべて削除します。" & vbCrLf & "よろしいですか？", _
                     vbOKCancel, "住所・郵便番号削除確認") = vbOK Then

                Dim frmParent As MainWindow = CType(Me.MdiParent, MainWindow)
                grp_zip_regist.Enabled = False
                grp_todoufuken.Enabled = False
                frmParent.StatusBar1.Text = "削除中..."

                ' Makes a single call with an empty prefecture argument and reads no checkbox,
                ' unlike the selected-prefecture delete.
                mdl_Common.deleteAddressDictionary("")

                refreshStatus()
                frmParent.StatusBar1.Text = ""
                grp_zip_regist.Enabled = True
                grp_todoufuken.Enabled = True
            End If


        Catch ex As Exception
            Dim objLogExe As New clsLog
            objLogExe.outErrLog(ex.Message & vbCrLf & ex.StackTrace)  'エラーログ

            ' 例外が発生した時に、メッセージボックスを表示する
            Call mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End ' アプリケーションの実行を終了する
        End Try

    End Sub

    '登録ボタン押下処理
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click

        Try

            Dim prg As New ToolStripProgressBar
            Dim frmParent As MainWindow = CType(Me.MdiParent, MainWindow)
            ' Both groups stay disabled while the import from the path in txt_filename runs.
            grp_zip_regist.Enabled = False
            grp_todoufuken.Enabled = False
            frmParent.StatusBar1.Text = "インポート中..."

            '住所マスタ登録
            mdl_Common.insertAddress(txt_filename.Text)
            frmParent.StatusBar1.Text = ""
            grp_zip_regist.Enabled = True
            grp_todoufuken.Enabled = True
            ' Refreshing after the import enables the checkboxes of the newly registered
            ' prefectures.
            refreshStatus()

        Catch ex As Exception
            Dim objLogExe As New clsLog
            objLogExe.outErrLog(ex.Message & vbCrLf & ex.StackTrace)  'エラーログ

            ' 例外が発生した時に、メッセージボックスを表示する
            Call mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End ' アプリケーションの実行を終了する
        End Try

    End Sub

    ''' <summary>
    ''' The filename box gets focus so the user can type or paste a path straight away.
    ''' </summary>
    Private Sub frm_zip_manager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'テキストボックスにフォーカスを設定
        Me.ActiveControl = txt_filename
    End Sub
End Class
