''' <summary>
''' Top menu form hosted in the MainWindow MDI parent. Each menu button stores its own code in the
''' shared Pub_Proc_type, then casts MdiParent to MainWindow and calls that button's menu method on
''' it. Any exception in these handlers is logged, shown as message 90001, and ends the application.
''' </summary>
Public Class frm_Top

    Private Sub btn_customer_manager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_manager.Click

        '顧客管理ボタン押下時（ＳＱＬ該当メニューへ遷移する）
        Try
            ' The code is stored before the call, so Pub_Proc_type already holds "0" while the
            ' MainWindow method runs.
            Pub_Proc_type = CStr(0)

            ' With no MDI parent the cast yields Nothing, so the next call throws and lands in the
            ' Catch.
            Dim MainWin_obj As MainWindow = CType(MdiParent, MainWindow)
            MainWin_obj.Event_顧客情報管理()



        Catch ex As Exception

            ' End stops the process at once, so logging and the dialog must come first.
            Dim log As New clsLog

            'エラーログ出
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            'エラーメッセージ表示
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            'アプリケーション停止
            End

        End Try

    End Sub

   
    Private Sub btn_business_manager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_business_manager.Click

        '営業管理ボタン押下時（ＳＱＬ該当メニューへ遷移する）
        Try
            Pub_Proc_type = CStr(1)

            Dim MainWin_obj As MainWindow = CType(MdiParent, MainWindow)
            MainWin_obj.Event_営業情報メニューへ()

        Catch ex As Exception

            Dim log As New clsLog

            'エラーログ出
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            'エラーメッセージ表示
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            'アプリケーション停止
            End

        End Try

    End Sub

    Private Sub btn_system_manager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_system_manager.Click

        'システム管理ボタン押下時（ＳＱＬ該当メニューへ遷移する）
        Try
            Pub_Proc_type = CStr(2)

            Dim MainWin_obj As MainWindow = CType(MdiParent, MainWindow)
            MainWin_obj.Event_システム管理()

        Catch ex As Exception

            Dim log As New clsLog

            'エラーログ出
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            'エラーメッセージ表示
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            'アプリケーション停止
            End

        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        '終了ボタン押下時（アプリケーション停止）
        Dim MainWin_obj As MainWindow = CType(MdiParent, MainWindow)
        ' With no Try here, an exception from the cast or from Close is not logged through clsLog.
        MainWin_obj.Close()

    End Sub
End Class
