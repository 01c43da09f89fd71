''' <summary>
''' サンプル層別事例
''' </summary>
Public Class frm_layer_sample

    ' 層ごとの条件（r_year, r_month, r_type, f_num_min, f_num_max, f_type, m_money, m_type）
    Private layers As New List(Of Integer())

    ''' <summary>
    ''' 画面の初期表示（MainWindow が表示のたびに呼ぶ）
    ''' </summary>
    Public Sub initForm()
        Try
            dg_list.AutoGenerateColumns = False
            ' GetLayerList clears and refills layers in the same order it adds grid rows, so
            ' layers(n) holds the conditions of grid row n; the cell click handler relies on this
            ' pairing.
            dg_list.DataSource = GetLayerList(layers)
            ' Only the first row of the condition table is read; if it has no rows, Rows(0) throws
            ' and the Catch below ends the program.
            With getLayerSampleCondition().Tables(0).Rows(0)
                lbl_condition.Text = "R：" & .Item("R_YEAR") & "年" & .Item("R_MONTH") & "ヶ月以内／以前　F：" & _
                    .Item("F_54") & "回以上・" & .Item("F_3") & "回・" & .Item("F_2") & "回・" & .Item("F_1") & "回　M：" & .Item("M") & "万円以上／未満"
            End With
        Catch ex As Exception
            ' Every failure is logged with its stack trace, shown as error 90001, and then End
            ' terminates the whole application rather than just this form.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 10 の層（R 2段階×F 4段階＋M 未満）と各層の人数。層の順と名前は TBL_LAYER_SAMPLE_CUSTOMER_NAME の id 順
    ''' （SelectLayerSampleCustomerXls の CASE と同じ並び）。conditions に各層の条件を返す
    ''' </summary>
    Friend Shared Function GetLayerList(ByVal conditions As List(Of Integer())) As DataTable
        Dim dt As New DataTable
        For Each c As String In {"LAYER", "R", "F", "M", "CUSTOMER_NAME", "CNT"}
            dt.Columns.Add(c)
        Next
        ' Clearing first stops repeated calls from initForm piling up entries, which keeps indexes
        ' 0 to 9 aligned with the rows of the returned table.
        conditions.Clear()
        Dim cond As DataRow = getLayerSampleCondition().Tables(0).Rows(0)
        Dim names As DataTable = getLayerSampleCustomerName().Tables(0)
        ' F の境界：F_54 以上、F_3～F_54 未満、F_2～F_3 未満、F_1～F_2 未満
        Dim fb() As Integer = {0, CInt(cond("F_1")), CInt(cond("F_2")), CInt(cond("F_3")), CInt(cond("F_54"))}
        ' Rows 0 to 4 use r_type 1 and rows 5 to 9 use r_type 2; within each half, k runs 0 to 4,
        ' covering the four F bands and then the M-under layer.
        For i As Integer = 0 To 9
            Dim r_type As Integer = If(i < 5, 1, 2)
            Dim k As Integer = i Mod 5
            Dim f As Integer = 4 - k    ' k = 4 は F を問わない（M 未満の層）
            ' VB's If operator evaluates only the branch it picks, so fb(f + 1), which would be
            ' fb(5) when k = 0, is never read. Example i = 6: r_type 2, k = 1, f = 3, c = {R_YEAR,
            ' R_MONTH, 2, F_3, F_54, 2, M, 1}.
            Dim c() As Integer = {CInt(cond("R_YEAR")), CInt(cond("R_MONTH")), r_type, _
                                  If(k = 4, 0, fb(f)), If(k = 0 Or k = 4, 0, fb(f + 1)), If(k = 0, 1, If(k = 4, 3, 2)), _
                                  CInt(cond("M")), If(k = 4, 2, 1)}
            conditions.Add(c)
            ' The layer's headcount is the number of rows the customer query returns for these
            ' eight conditions.
            Dim cnt As Integer = SelectLayerSampleCustomer(c(0), c(1), c(2), c(3), c(4), c(5), c(6), c(7)).Tables(0).Rows.Count
            ' Displayed R is 3 for r_type 1 and 2 for r_type 2; F is the rank as text, blank for
            ' the M-under layer; M is 1 for that layer and 2 otherwise. The names table must have
            ' at least 10 rows.
            dt.Rows.Add(i + 1, If(r_type = 1, 3, 2), If(k = 4, "", CStr(f)), If(k = 4, 1, 2), names.Rows(i)("customer_name"), cnt)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' 層の顧客一覧を開く
    ''' </summary>
    Private Sub dg_list_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_list.CellContentClick
        Try
            ' Header clicks (row index -1) and clicks on any column other than the show button are
            ' ignored.
            If e.RowIndex < 0 OrElse dg_list.Columns(e.ColumnIndex).Name <> "col_show" Then Exit Sub
            Dim row As DataGridViewRow = dg_list.Rows(e.RowIndex)
            ' Assumes initForm has already filled layers; the row index picks the matching
            ' condition set.
            Dim c() As Integer = layers(e.RowIndex)
            Dim mdi As MainWindow = MdiParent
            ' Val turns the blank F cell of the M-under layer into 0 before CInt, where CInt("")
            ' alone would throw.
            mdi.Event_RFM分析層別一覧フォーム(CStr(row.Cells("col_customer_name").Value), CInt(row.Cells("col_r").Value), _
                                      CInt(Val(row.Cells("col_f").Value)), CInt(row.Cells("col_m").Value), _
                                      c(0), c(1), c(2), c(3), c(4), c(5), c(6), c(7))
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 全層の顧客を Excel 出力（R・F・M・層名は各行の値）
    ''' </summary>
    Private Sub btn_output_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_output.Click
        ' The lambda receives the chosen file path and writes every layer's customers, taken from
        ' a single query, to that file.
        frm_Analysis.OutputReport(Me, sfd_output, "サンプル層別事例", _
            Function(file As String) New clsOutput_LayerSample().outputLayerSampleList(SelectLayerSampleCustomerXls().Tables(0), file))
    End Sub

    Private Sub btn_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_back.Click
        ' The form is shown as an MDI child, so MdiParent is the MainWindow that switches screens.
        Dim mdi As MainWindow = MdiParent
        mdi.Event_営業情報分析フォーム()
    End Sub

End Class
