''' <summary>
''' 販売履歴の登録・修正ダイアログ。OK のとき呼び出し元が入力値を読む。
''' </summary>
Public Class frm_customer_history

    ' 顧客コード
    Public customer_cd As String
    ' 履歴コード（修正時のみ）
    Public history_cd As String = ""

    ''' <summary>
    ''' 選択肢を設定し、修正時は selectHistory から該当履歴を表示する。新規は本日の日付
    ''' </summary>
    Private Sub frm_customer_history_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim comName As New clsCommonName

            cmb_year.Items.Clear()
            ' Years are listed newest first, from ADD_YEAR years after the current year down to
            ' START_YEAR; if START_YEAR is later than that upper bound, the list stays empty.
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_year.Items.Add(CStr(i))
            Next
            ' Today's date is the default; in edit mode it is replaced by the stored date.
            cmb_year.Text = Now.ToString("yyyy")
            cmb_month.Text = Now.ToString("MM")
            cmb_day.Text = Now.ToString("dd")

            cmb_kind.DataSource = comName.getSalesKind_sp().Tables(0)
            cmb_kind.DisplayMember = "NAME"
            cmb_salesman.DataSource = getPersonList_sp().Tables(0)
            cmb_salesman.DisplayMember = "NAME"
            ' ValueMember makes SelectedValue return the person code while the list shows names.
            cmb_salesman.ValueMember = "PERSON_CD"

            ' An empty history_cd means a new entry, so only the defaults are shown.
            If history_cd <> "" Then
                '修正：顧客の履歴から該当の履歴コードを探す
                For Each row As DataRow In selectHistory(customer_cd).Tables(0).Rows
                    If CStr(row("HISTORY_CD")) = history_cd Then
                        If Not IsDBNull(row("BUSINESS_DATE")) Then
                            splitDate(CDate(row("BUSINESS_DATE")).ToString("yyyy/MM/dd"), cmb_year.Text, cmb_month.Text, cmb_day.Text)
                        End If
                        cmb_kind.Text = convertDBNull(row("BUSINESS_KIND"))
                        txt_subject.Text = convertDBNull(row("SUBJECT"))
                        ' The salesman is chosen by display text, not by the stored code.
                        cmb_salesman.Text = convertDBNull(row("SALESMAN"))
                        txt_memo.Text = convertDBNull(row("MEMO"))
                    End If
                Next
            End If
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 入力チェック後、OK で閉じる
    ''' </summary>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            Dim strErr As String = ""

            ' Or does not short-circuit, so checkDate also runs when a part is empty; any non-zero
            ' result counts as invalid.
            If cmb_year.Text = "" Or cmb_month.Text = "" Or cmb_day.Text = "" Or checkDate(cmb_year.Text, cmb_month.Text, cmb_day.Text) <> 0 Then
                strErr = strErr & "日付が正しくありません。" & vbCrLf
            End If
            If txt_subject.Text = "" Then
                strErr = strErr & "件名を入力してください。" & vbCrLf
            End If

            ' All messages are shown together, and the dialog stays open for correction.
            If strErr <> "" Then
                ErrMsgDialog(strErr)
                Exit Sub
            End If

            ' Setting DialogResult closes the modal dialog, and the caller then reads the entered
            ' values.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
