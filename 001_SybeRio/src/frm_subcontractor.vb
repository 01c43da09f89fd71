''' <summary>
''' Lists subcontractors in the dg_subcontractor grid and handles registering, editing and deleting
''' them, plus returning to the system management screen through the MDI parent window. Registering
''' and editing both open frm_subcontractor_regist as a modal dialog and read its text boxes after
''' it returns OK. Each database change runs in its own clsSQLEX transaction: it is committed only
''' when the operation returns 1, and the grid is then reloaded from selectSubcontractor. Any
''' exception is logged, shown through the mdl_Err error dialog with code 90001, and then ends the
''' application.
''' </summary>
Public Class frm_subcontractor

    ''' <summary>
    ''' システム管理フォームに戻る
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim mdi As MainWindow = MdiParent

            ' MdiParent is assigned to a MainWindow variable, so if the form is not an MDI child,
            ' mdi is Nothing and this call throws into the Catch below.
            mdi.Event_システム管理()
        Catch ex As Exception
            Dim log As New clsLog

            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' After the error dialog, the End statement terminates the whole application rather
            ' than just closing this form.
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 協力業者新規作成作成画面へ遷移
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            Using detail As New frm_subcontractor_regist

            ' An empty code is passed here, while the edit path passes the clicked row's code.
            detail.select_subcontractor_cd = ""

            If detail.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim sqlEx As New clsSQLEX
                ' The transaction is opened before the insert so the row can be kept or discarded
                ' depending on the returned count.
                sqlEx.BeginTransaction()

                Dim intResult As Integer

                Dim name As String = detail.txt_name.Text
                Dim name_kana As String = detail.txt_name_kana.Text
                ' Split fields are joined with separators, so "123" and "4567" become "123-4567".
                ' Blank fields still yield "-", and blank phone, fax or mobile fields yield "--".
                Dim zip_code As String = detail.txt_zip_top.Text & "-" & detail.txt_zip_bottom.Text
                Dim address1 As String = detail.txt_address1.Text
                Dim address2 As String = detail.txt_address2.Text
                Dim phone As String = detail.txt_phone_top.Text & "-" & detail.txt_phone_middle.Text & "-" & _
                    detail.txt_phone_bottom.Text
                Dim fax As String = detail.txt_fax_top.Text & "-" & detail.txt_fax_middle.Text & "-" & _
                    detail.txt_fax_bottom.Text
                Dim mobile As String = detail.txt_mobile_top.Text & "-" & detail.txt_mobile_middle.Text & "-" & _
                    detail.txt_mobile_bottom.Text
                ' The two mail halves are joined with "@", so empty halves give just "@".
                Dim mail As String = detail.txt_mail_top.Text & "@" & detail.txt_mail_bottom.Text

                intResult = insertSubcontractor(sqlEx, name, name_kana, zip_code, address1, address2, phone, fax, _
                                                mobile, mail)

                ' Only a result of exactly 1 commits. Zero or any other value rolls the insert
                ' back and leaves the grid unchanged.
                If intResult = 1 Then
                    sqlEx.CommitTransaction()

                    ' The grid is rebound to a fresh query only after a commit, so it shows the
                    ' new row.
                    dg_subcontractor.DataSource = selectSubcontractor.Tables(0)
                Else
                    sqlEx.RollbackTransaction()

                End If

            End If
            End Using

        Catch ex As Exception
            Dim log As New clsLog

            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' CELLクリック時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dg_subcontractor_CellContentClick(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_subcontractor.CellContentClick

        Try
            ' The RowIndex check skips header clicks, which report a row index of -1.
            If dg_subcontractor.Columns(e.ColumnIndex).Name = "col_edit" And _
                e.RowIndex >= 0 Then

                ' The cell value is converted implicitly to Integer and then handed to the dialog,
                ' which uses it as the code of the record being edited.
                Dim subcontractor_cd As Integer = dg_subcontractor.Rows(e.RowIndex).Cells( _
                    "col_subcontractor_cd").Value

                Using detail As New frm_subcontractor_regist
                detail.select_subcontractor_cd = subcontractor_cd

                If detail.ShowDialog = Windows.Forms.DialogResult.OK Then

                    Dim sqlEx As New clsSQLEX
                    sqlEx.BeginTransaction()

                    Dim intResult As Integer

                    ' The integer code is converted back to a string for updateSubcontractor.
                    Dim subcontractor_cd_str As String = subcontractor_cd
                    Dim name As String = detail.txt_name.Text
                    Dim name_kana As String = detail.txt_name_kana.Text
                    Dim zip_code As String = detail.txt_zip_top.Text & "-" & detail.txt_zip_bottom.Text
                    Dim address1 As String = detail.txt_address1.Text
                    Dim address2 As String = detail.txt_address2.Text
                    Dim phone As String = detail.txt_phone_top.Text & "-" & detail.txt_phone_middle.Text & "-" & _
                        detail.txt_phone_bottom.Text
                    Dim fax As String = detail.txt_fax_top.Text & "-" & detail.txt_fax_middle.Text & "-" & _
                        detail.txt_fax_bottom.Text
                    Dim mobile As String = detail.txt_mobile_top.Text & "-" & detail.txt_mobile_middle.Text & "-" & _
                        detail.txt_mobile_bottom.Text
                    Dim mail As String = detail.txt_mail_top.Text & "@" & detail.txt_mail_bottom.Text

                    ' Apart from the code, the update gets the same joined strings as the insert
                    ' path.
                    intResult = updateSubcontractor(sqlEx, subcontractor_cd_str, name, name_kana, zip_code, address1, _
                                                    address2, phone, fax, mobile, mail)

                    If intResult = 1 Then
                        sqlEx.CommitTransaction()

                        dg_subcontractor.DataSource = selectSubcontractor.Tables(0)
                    Else
                        sqlEx.RollbackTransaction()

                    End If

                End If
                End Using

            ElseIf dg_subcontractor.Columns(e.ColumnIndex).Name = "col_del" And _
                e.RowIndex >= 0 Then

                Dim subcontractor_cd As Integer = dg_subcontractor.Rows(e.RowIndex).Cells( _
                    "col_subcontractor_cd").Value

                ' The confirmation names the subcontractor from the col_name cell. Only OK
                ' proceeds, and Cancel leaves the data untouched.
                If MsgBox(dg_subcontractor.Rows(e.RowIndex).Cells("col_name").Value & _
                    "を削除します。よろしいですか？", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel Or _
                    MsgBoxStyle.Critical, "協力業者情報削除確認") = MsgBoxResult.Ok Then

                    Dim sqlEx As New clsSQLEX
                    sqlEx.BeginTransaction()

                    Dim intResult As Integer

                    ' The code passed here is read straight from the cell again, not from the
                    ' converted subcontractor_cd variable.
                    intResult = deleteSubcontractor(sqlEx, dg_subcontractor.Rows(e.RowIndex).Cells( _
                    "col_subcontractor_cd").Value)

                    ' As with insert and update, a delete is committed only when the result is
                    ' exactly 1, and the grid is then refreshed.
                    If intResult = 1 Then
                        sqlEx.CommitTransaction()

                        dg_subcontractor.DataSource = selectSubcontractor.Tables(0)
                    Else
                        sqlEx.RollbackTransaction()

                    End If

                End If

            End If

        Catch ex As Exception
            Dim log As New clsLog

            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' Any failure in the edit or delete path is handled the same way: it is logged, shown
            ' to the user, and the program ends.
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try


    End Sub
    

End Class
