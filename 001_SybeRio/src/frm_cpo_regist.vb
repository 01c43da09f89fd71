''' <summary>
''' A dialog for entering or editing one CPO entry: a year, a promotion memo, and a new and an OB
''' amount. Load fills the year list and, when select_cpo_id is nonzero, copies that row of
''' TBL_ANALYSIS_CPO into the controls. The register button only validates and sets DialogResult;
''' nothing in the form writes to the database. Any exception is logged, shown, and ends the
''' application.
''' </summary>
Public Class frm_cpo_regist
    ''' <summary>
    ''' 0 means a new entry; it must be set before the form is shown, because Load reads it.
    ''' </summary>
    Public select_cpo_id As Integer = 0

    ''' -------------------------------------------------------
    ''' <summary>
    '''     戻るボタン押下 </summary>
    ''' -------------------------------------------------------
    Private Sub btn_close_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles btn_close.Click

        ' Cancel marks the dialog as abandoned, as opposed to the OK set after validation.
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    ''' -------------------------------------------------------
    ''' <summary>
    '''     フォーム表示処理 </summary>
    ''' -------------------------------------------------------
    Private Sub frm_select_house_Load(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) _
                                      Handles MyBase.Load
        Try
            Dim yearStart As Integer       ' 表示する年（西暦20XX年）

            ' For example, in 2025 the list runs from 2027 down to START_YEAR; if START_YEAR is
            ' larger, the loop adds nothing.
            yearStart = Now.Year + 2

            cmb_year.Items.Clear()
            ' The blank first item lets the year be left empty, which registration then rejects.
            cmb_year.Items.Add("")
            For i As Integer = yearStart To START_YEAR Step -1
                cmb_year.Items.Add(i)
            Next

            If select_cpo_id <> 0 Then

                'SQL生成
                Dim strSQL As String

                'インスタンス生成
                Dim clsDb = New clsSQL
                Dim ds As DataSet

                strSQL = "  SELECT "
                strSQL += " * "
                strSQL += " FROM "
                strSQL += " TBL_ANALYSIS_CPO "
                ' The id is concatenated into a quoted literal rather than passed as a parameter.
                strSQL += " WHERE CPO_ID = '" & select_cpo_id & "' "

                '戻り値データセットにSQL問合せ結果を返す
                ds = clsDb.SQLQuerys(strSQL)

                ' Only the first matching row is used.
                If ds.Tables(0).Rows.Count > 0 Then
                    Me.cmb_year.Text = ds.Tables(0).Rows(0)("CPO_YEAR")
                    Me.txt_memo.Text = ds.Tables(0).Rows(0)("MEMO")
                    Me.txt_new_money.Text = ds.Tables(0).Rows(0)("NEW_MONEY")
                    Me.txt_ob_money.Text = ds.Tables(0).Rows(0)("OB_MONEY")
                Else

                    ' If the requested id has no row, the form closes as cancelled during Load.
                    DialogResult = DialogResult.Cancel
                    Me.Close()

                End If
            End If

        Catch ex As Exception
            Dim cLog = New clsLog
            ' The log keeps the stack trace, while the dialog shows message 90001.
            cLog.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            errMsgDialog_2(getErrMsg("90001", ex))
            'アプリケーション終了させる
            End
        End Try
    End Sub


    ''' -------------------------------------------------------
    ''' <summary>
    '''     登録ボタン押下 </summary>
    ''' -------------------------------------------------------
    Private Sub btn_cpo_report_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) _
                                      Handles btn_cpo_report.Click
        Try
            '------------------------------------------------------
            ' 入力項目チェック
            '------------------------------------------------------
            Dim checkStr As String = ""

            If Me.cmb_year.Text = "" Then
                checkStr &= "年度を入力してください。" & vbNewLine
            End If
            If Me.txt_memo.Text = "" Then
                checkStr &= "販促内容を入力してください。" & vbNewLine
            End If
            If Me.txt_new_money.Text = "" Then
                checkStr &= "金額（新規）を入力してください。" & vbNewLine
            Else
                ' checkSuuji returning True means the text is not acceptable and adds the error.
                If checkSuuji(Me.txt_new_money.Text) Then
                    checkStr &= "金額（新規）が正しくありません。" & vbNewLine
                End If
            End If
            If Me.txt_ob_money.Text = "" Then
                checkStr &= "金額（ＯＢ）を入力してください。" & vbNewLine
            Else
                If checkSuuji(Me.txt_ob_money.Text) Then
                    checkStr &= "金額（ＯＢ）が正しくありません。" & vbNewLine
                End If

            End If

            ' All failures are shown together, and the form stays open for correction.
            If checkStr <> "" Then
                errMsgDialog(checkStr)
            Else
                ' OK is set only when all four fields pass, and the entered values remain in the
                ' controls.
                DialogResult = DialogResult.OK
                Me.Close()
            End If

        Catch ex As Exception
            Dim cLog = New clsLog
            cLog.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            errMsgDialog_2(getErrMsg("90001", ex))
            'アプリケーション終了させる
            End
        End Try
    End Sub
End Class
