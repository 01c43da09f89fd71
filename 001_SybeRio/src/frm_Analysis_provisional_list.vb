''' <summary>
''' Lists the provisional analysis records from TBL_PROVISIONAL_DATA in a grid and lets the user
''' edit one, delete one or the checked rows, or promote checked rows into customer, house, inquiry,
''' estimate, order and delivery records. After each change, refreshAnalysisList rebinds the grid to
''' a fresh query. Batch registration works in steps: btn_regist_Click reads each checked row's ID,
''' GetDispData fetches the full record, regist_Inquiry writes it inside one clsSQLEX transaction,
''' and on success DeleteProvisional removes the source record by grid row index. The isBusy flag is
''' shared between the batch loops and Activated. It keeps the grid binding fixed while a loop still
''' relies on its row indexes.
''' </summary>
Public Class frm_Analysis_provisional_list

#Region "プロパティ"
    Public all_count As Integer 'コンディションにあったデータ全件
    ''' <summary>
    ''' Set only by btn_regist_Click and btn_delete_Click and cleared in their Finally blocks.
    ''' Closing a message box during a loop can reactivate this form, and a reload at that moment
    ''' would rebind the grid and shift the row indexes the loop is still using.
    ''' </summary>
    Private isBusy As Boolean = False '一括処理中は再読込しない
    Private Sub frm_Analysis_provisional_list_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        '自分自身を呼び出し
        Try
            ' Each activation re-reads the list from the database, except while a register or
            ' delete loop is running. The radio button choice is kept.
            If isBusy Then Exit Sub
            refreshAnalysisList()
        Catch ex As Exception
            ' Any exception is logged with its stack trace and shown, and then End terminates the
            ' whole application, not just this form.
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region

#Region "イベントプロセス"
    Private Sub frm_Analysis_provisional_list_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '仮登録データ一覧
            rdo_Both.Checked = True
            ' Both is the default choice, so batch registration runs regist_Inquiry in mode 1 (the
            ' full chain) unless the user picks rdo_One.
            refreshAnalysisList()
        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_top.Click
        ' Detaches the bound table before the MDI parent switches screens; a later Activated or
        ' Load rebinds it.
        dg_provisional.DataSource = Nothing

        Dim mdiForm As MainWindow = CType(Me.MdiParent, MainWindow)
        mdiForm.Event_topへ()

    End Sub

    Private Sub btn_to_business_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_to_business_menu.Click
        dg_provisional.DataSource = Nothing

        Dim mdiForm As MainWindow = CType(Me.MdiParent, MainWindow)
        mdiForm.Event_営業情報メニューへ()
    End Sub
    Private Sub btn_check_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_check.Click
        Dim dt As DataTable
        Dim i As Integer = 0

        ' The loop takes its count from the bound table and sets the column at index 0 in each
        ' grid row, so it relies on one grid row per table row.
        dt = DirectCast(dg_provisional.DataSource, DataTable)
        For i = 0 To dt.Rows.Count - 1
            dg_provisional.Item(0, i).Value = True
        Next
    End Sub
    Private Sub btn_uncheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_uncheck.Click
        Dim dt As DataTable
        Dim i As Integer = 0

        dt = DirectCast(dg_provisional.DataSource, DataTable)
        For i = 0 To dt.Rows.Count - 1
            dg_provisional.Item(0, i).Value = False
        Next
    End Sub
    Private Sub btn_download_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_download.Click
        Try
            Dim fSEncoding As System.Text.Encoding
            Dim myFilePath As String
            Dim sWriter As System.IO.StreamWriter

            myFilePath = ""
            ' Cancelling the dialog or getting an empty file name ends the method without writing
            ' anything.
            If SaveFDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                myFilePath = SaveFDlg.FileName
                If myFilePath = "" Then
                    ErrMsgDialog("ファイルが指定されていません。")
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            ' Writes only a header row, with no data and no trailing newline, as a template.
            ' Shift_JIS keeps the Japanese column names readable, and the ※ marks are kept as part
            ' of the header text.
            fSEncoding = System.Text.Encoding.GetEncoding("Shift_JIS")
            ' The False argument overwrites any existing file at that path instead of appending.
            sWriter = New System.IO.StreamWriter(myFilePath, False, fSEncoding)

            sWriter.Write("受付日※,")
            sWriter.Write("氏名※,")
            sWriter.Write("カナ,")
            sWriter.Write("郵便番号,")
            sWriter.Write("住所,")
            sWriter.Write("マンション名など,")
            sWriter.Write("電話番号1※,")
            sWriter.Write("工事名※,")
            sWriter.Write("引合区分,")
            sWriter.Write("工事形態,")
            sWriter.Write("部位,")
            sWriter.Write("売上金額※,")
            sWriter.Write("原価金額,")
            sWriter.Write("引き渡し完了日※,")
            sWriter.Write("担当者名")
            sWriter.Close()

        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '画面から一覧に個別登録押下時
    Private Sub btn_Input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Input.Click
        '分析対象追加データ登録画面
        Dim obj As New frm_Analysis_provisional_input

        ' Mode 0 opens the input dialog for a new record; DisplayInput uses mode 1 together with
        ' RowNum to edit an existing one.
        obj.mode = 0

        ' Only an OK result reloads the grid, so a cancelled dialog leaves the current list and
        ' checkbox states as they were.
        If obj.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            'ダイアログの戻り値がOKの場合
            ' 戻り地=OKの場合
            refreshAnalysisList()

        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' explicitly.
        obj.Dispose()

    End Sub

    'CSVから一覧に一括登録押下時
    Private Sub btn_Csv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Csv.Click
        '分析対象追加データ登録(CSV)画面
        Dim obj As New frm_Analysis_provisional_upload

        If obj.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' 戻り地=OKの場合
            refreshAnalysisList()
        End If
        obj.Dispose()

    End Sub

    Private Sub dg_provisional_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_provisional.CellContentClick
        Try
            ' RowIndex >= 0 filters out clicks on the column header row, which raises this event
            ' with row index -1.
            If (dg_provisional.Columns(e.ColumnIndex).Name = "col_update") And (e.RowIndex >= 0) Then
                '修正ボタンをクリックしたとき
                DisplayInput(e.RowIndex)
            ElseIf (dg_provisional.Columns(e.ColumnIndex).Name = "col_del") And (e.RowIndex >= 0) Then
                Dim strTitle As String

                strTitle = "分析対象追加データ削除確認"
                If MsgBox("分析対象追加データを削除します。よろしいでしょうか？" _
                       , MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, strTitle) = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                '登録対象を削除する場合
                DeleteProvisional(e.RowIndex)
                ' The grid is reloaded right after the single delete so that later clicks map to
                ' current rows.
                refreshAnalysisList()

                strTitle = "分析対象追加データ削除完了"
                MsgBox("分析対象追加データを削除しました。", vbInformation, strTitle)
            ElseIf (dg_provisional.Columns(e.ColumnIndex).Name = "col_regist") And (e.RowIndex >= 0) Then
                ' Single-row registration does not call regist_Inquiry here; it hands the record
                ' to a separate registration screen.
                DisplayRegist(e.RowIndex)
            End If
        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

#End Region

#Region "ロジック処理"

    Private Sub refreshAnalysisList()
        Try

            ' With automatic column generation off, only the designer columns appear, and they
            ' pick their data from the query result.
            dg_provisional.AutoGenerateColumns = False

            Dim ds As DataSet = selectAnalysisList()

            ' If a DataSet comes back with no tables, the previous binding is left in place; only
            ' a Nothing result clears the grid.
            If Not IsNothing(ds) Then
                If ds.Tables.Count > 0 Then
                    dg_provisional.DataSource = ds.Tables(0)
                End If
            Else
                dg_provisional.DataSource = Nothing
            End If

        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Passes the row's col_id value as RowNum so the input dialog can load that record, and
    ''' reloads the list only if the dialog returns OK.
    ''' </summary>
    Private Function DisplayInput(ByVal rowIndex As Integer) As Boolean

        Dim obj As New frm_Analysis_provisional_input

        obj.mode = 1
        obj.RowNum = dg_provisional.Rows(rowIndex).Cells("col_id").Value

        If obj.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            'ダイアログの戻り値がOKの場合
            ' 戻り地=OKの場合
            refreshAnalysisList()

        End If
        obj.Dispose()

    End Function

    Private Function DisplayRegist(ByVal rowIndex As Integer) As Boolean
        Try

            '登録対象追加（受注）一覧画面表示イベントをコール
            Dim mdiForm As MainWindow = DirectCast(Me.MdiParent, MainWindow)
            Dim clsName As New clsCommonName
            Dim ds As DataSet
            Dim id As Integer

            ' Reads the record ID from the clicked row and fetches the full record again. Each
            ' column then passes through convertDBNull into matching properties of the
            ' registration form that the MDI parent holds.
            id = dg_provisional.Rows(rowIndex).Cells("col_id").Value
            ds = GetDispData(id)

            ' The properties are filled only when the record still exists; the scroll position and
            ' the display event below run in either case.
            If ds.Tables(0).Rows.Count > 0 Then

                mdiForm.frmAnalysisProvisionalRegist.ID = id
                mdiForm.frmAnalysisProvisionalRegist.RECEPTIONIST_DATE = convertDBNull(ds.Tables(0).Rows(0)("RECEPTIONIST_DATE"))
                mdiForm.frmAnalysisProvisionalRegist.CUST_NAME = convertDBNull(ds.Tables(0).Rows(0)("NAME"))
                mdiForm.frmAnalysisProvisionalRegist.CUST_NAME_KANA = convertDBNull(ds.Tables(0).Rows(0)("NAME_KANA"))
                mdiForm.frmAnalysisProvisionalRegist.ZIP_CODE = convertDBNull(ds.Tables(0).Rows(0)("ZIP_CODE"))
                mdiForm.frmAnalysisProvisionalRegist.ADDRESS1 = convertDBNull(ds.Tables(0).Rows(0)("ADDRESS1"))
                mdiForm.frmAnalysisProvisionalRegist.ADDRESS2 = convertDBNull(ds.Tables(0).Rows(0)("ADDRESS2"))
                mdiForm.frmAnalysisProvisionalRegist.PHONE = convertDBNull(ds.Tables(0).Rows(0)("PHONE"))
                mdiForm.frmAnalysisProvisionalRegist.CONSTRUCTION_NAME = convertDBNull(ds.Tables(0).Rows(0)("CONSTRUCTION_NAME"))
                mdiForm.frmAnalysisProvisionalRegist.JNK_NAME = convertDBNull(ds.Tables(0).Rows(0)("JNK_NAME"))
                mdiForm.frmAnalysisProvisionalRegist.KJT_NAME = convertDBNull(ds.Tables(0).Rows(0)("KJT_NAME"))
                mdiForm.frmAnalysisProvisionalRegist.BUI_NAME = convertDBNull(ds.Tables(0).Rows(0)("BUI_NAME"))
                mdiForm.frmAnalysisProvisionalRegist.LAST_ORDER_MONEY = convertDBNull(ds.Tables(0).Rows(0)("LAST_ORDER_MONEY"))
                mdiForm.frmAnalysisProvisionalRegist.COST = convertDBNull(ds.Tables(0).Rows(0)("COST"))
                mdiForm.frmAnalysisProvisionalRegist.DELIVERY_DATE = convertDBNull(ds.Tables(0).Rows(0)("DELIVERY_DATE"))
                mdiForm.frmAnalysisProvisionalRegist.RECEPTIONIST_NAME = convertDBNull(ds.Tables(0).Rows(0)("RECEPTIONIST_NAME"))

            End If

            '呼び出し元となった行を保持
            mdiForm.frmAnalysisProvisionalRegist.first_displayed_scrolling_row_index = dg_provisional.FirstDisplayedScrollingRowIndex

            ' Raised after all properties are set, so the registration form opens with this row's
            ' values and the saved scroll position.
            mdiForm.Event_分析データ本登録フォーム()
        Catch ex As Exception
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

    ''' <summary>
    ''' The parameter receives a record ID (the col_id value), not a grid index, and the call
    ''' returns the ID match as Tables(0).
    ''' </summary>
    Private Function GetDispData(ByVal rownum As Integer) As DataSet
        Dim clsSQL As New clsSQL
        Dim strSQL As String

        '分析対象追加データテーブルから、本登録に必要なデータを取得

        strSQL = ""
        strSQL = strSQL & " SELECT "
        strSQL = strSQL & "   DISP_NO"
        strSQL = strSQL & " , NAME"
        strSQL = strSQL & " , NAME_KANA"
        strSQL = strSQL & " , ZIP_CODE"
        strSQL = strSQL & " , ADDRESS1"
        strSQL = strSQL & " , ADDRESS2"
        strSQL = strSQL & " , PHONE"
        ' SQL Server style 111 turns the date into yyyy/mm/dd text, so receipt and delivery dates
        ' reach the registration code as strings.
        strSQL = strSQL & " , CONVERT(VARCHAR,RECEPTIONIST_DATE,111) AS RECEPTIONIST_DATE"
        strSQL = strSQL & " , RECEPTIONIST_NAME"
        strSQL = strSQL & " , JNK_SEQ"
        strSQL = strSQL & " , JNK_NAME"
        strSQL = strSQL & " , KJT_SEQ"
        strSQL = strSQL & " , KJT_NAME"
        strSQL = strSQL & " , CONSTRUCTION_NAME"
        strSQL = strSQL & " , LAST_ORDER_MONEY"
        strSQL = strSQL & " , COST"
        strSQL = strSQL & " , CONVERT(VARCHAR,DELIVERY_DATE,111) AS DELIVERY_DATE"
        strSQL = strSQL & " , BUI_SEQ"
        strSQL = strSQL & " , BUI_NAME"
        strSQL = strSQL & " FROM TBL_PROVISIONAL_DATA "
        strSQL = strSQL & " WHERE ID = " & rownum
        Return clsSQL.SQLQuerys(strSQL)

    End Function

    ''' <summary>
    ''' Takes a grid row index and deletes the record whose ID sits in that row, so the grid must
    ''' still hold the same rows as when the index was chosen.
    ''' </summary>
    Private Sub DeleteProvisional(ByVal rowIndex As Integer)
        Dim clsSQL As New clsSQL
        Dim id As Integer = 0
        Dim strSQl As String

        id = dg_provisional.Rows(rowIndex).Cells("col_ID").Value
        strSQl = "" & _
               " DELETE FROM TBL_PROVISIONAL_DATA WHERE ID = " & id

        ' Runs through its own clsSQL call, outside the clsSQLEX transaction that regist_Inquiry
        ' commits.
        clsSQL.SQLExec(strSQl)

    End Sub


    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click

        Dim checkCount As Integer = 0
        Dim i As Integer = 0
        Dim ds As DataSet
        Dim rtn As Boolean


        '一覧にチェックがついているデータがない場合
        For i = 0 To dg_provisional.Rows.Count - 1
            ' This first pass only checks whether any row is checked; it keeps scanning after a
            ' match and does not count rows.
            If dg_provisional.Rows(i).Cells("col_check").Value = True Then
                checkCount = 1
            End If
        Next

        If checkCount = 0 Then
            ErrMsgDialog("出力する分析対象データにチェックを入れてください。")
            Exit Sub
        End If
        isBusy = True
        Try
            For i = 0 To dg_provisional.Rows.Count - 1
                If dg_provisional.Rows(i).Cells("col_check").Value = True Then
                    ds = GetDispData(dg_provisional.Rows(i).Cells("col_id").Value)
                    ' A checked row whose record no longer exists in the table is skipped without
                    ' a message.
                    If ds.Tables(0).Rows.Count = 0 Then
                        Continue For
                    End If
                    ' Mode 1 (rdo_Both) runs the full registration chain; mode 2 (rdo_One) stops
                    ' after the customer and house records.
                    If rdo_Both.Checked Then
                        rtn = regist_Inquiry(1, ds.Tables(0).Rows(0))
                    ElseIf rdo_One.Checked Then
                        rtn = regist_Inquiry(2, ds.Tables(0).Rows(0))
                    End If
                    If rtn Then
                        ' Grid index i still points to the same record because isBusy stops any
                        ' reload during the loop. The delete runs after regist_Inquiry has
                        ' committed, so rows that are skipped or fail stay in the list.
                        DeleteProvisional(i)
                    End If
                End If
            Next
        Finally
            isBusy = False
        End Try

        ' One reload after the whole batch, once isBusy is cleared, shows which rows were
        ' consumed.
        refreshAnalysisList()
    End Sub

#End Region

    ''' <summary>
    ''' Errors from the On Error handler and any insert result other than 1 all lead to Err_Renamed,
    ''' which rolls back and returns False. True means the transaction was committed in mode 2 or in
    ''' the full chain.
    ''' </summary>
    Public Function regist_Inquiry(ByVal mode As Integer, ByVal dr As DataRow) As Boolean
        On Error GoTo Err_Renamed
        Dim i As Integer
        Dim regist As New clsSQLEX

        Dim checkCustomerCdFlg As Boolean = False
        Dim checkHouseCdFlg As Boolean = False

        Dim customerCd As Integer = 0
        Dim houseCd As Integer = 0
        Dim InquiryNo As Integer = 0


        '工事が登録されてるかをチェック チェックされているときは、　登録実行せず中断
        checkCustomerCdFlg = checkCustomerNameAndPhone( _
                                convertDBNull(dr("NAME")), convertDBNull(dr("PHONE")), customerCd)
        ' Duplicates are checked step by step. First the customer is matched by name and phone,
        ' then the house under that customer by name & " 様邸" and phone, then the inquiry by
        ' construction name and delivery date. The record is skipped only when all three match. If
        ' the customer matches but the house does not, the flow goes on and adds a new house under
        ' the existing customer.
        If checkCustomerCdFlg Then
            checkHouseCdFlg = checkHouseNameAndPhone( _
                                    customerCd, convertDBNull(dr("NAME")) & " 様邸", convertDBNull(dr("PHONE")), houseCd)
            If checkHouseCdFlg Then
                If checkInquiry(customerCd, houseCd, convertDBNull(dr("CONSTRUCTION_NAME")), convertDBNull(dr("DELIVERY_DATE"))) Then
                    '工事が登録されている
                    ErrMsgDialog("工事「" & convertDBNull(dr("CONSTRUCTION_NAME")) & "」は登録済みのためスキップします。")
                    Return False
                End If
            End If
        End If


        '工事が登録されていないとき  登録実行
        '登録完了した場合、登録対象テーブルの当該データレコードを削除する
        regist.BeginTransaction()

        '顧客情報登録
        If Not checkCustomerCdFlg Then

            ' A new customer code goes into insertCommon as a string, and the string's value
            ' afterwards is copied back into customerCd for the following inserts.
            customerCd = getCustomerCd()
            Dim customerCdStr As String = customerCd
            '顧客が登録されていないとき
            i = insertCommon(regist, customerCdStr, "", convertDBNull(dr("NAME")), convertDBNull(dr("NAME_KANA")), "", "", convertDBNull(dr("ZIP_CODE")), convertDBNull(dr("ADDRESS1")), convertDBNull(dr("ADDRESS2")), convertDBNull(dr("PHONE")), "", "", "", "", "", "", "", "", "", "")
            customerCd = customerCdStr
            ' Each insert helper reports success as 1; every other value leads to the rollback
            ' label.
            Select Case i
                Case 1
                Case Else
                    GoTo Err_Renamed

            End Select

            'データ作業履歴なし
            i = insertJobInfo(regist, customerCd, "0", "", "", "", "", "", "", "", "", "", "", "", "")
            Select Case i
                Case 1
                Case Else
                    GoTo Err_Renamed

            End Select
        ElseIf checkLockCustomer(customerCd) Then
            ErrMsgDialog("顧客「" & convertDBNull(dr("NAME")) & "」は他のユーザが変更中です。")
            regist.RollbackTransaction()
            Return False
        End If

        '物件情報登録

        If Not checkHouseCdFlg Then

            ' houseCd is obtained here for the new house and later passed to insertInquiry.
            houseCd = getHouseCd(customerCd)
            '（仮）継続の場合、都度インクリメント
            i = insertHouse_Common(regist, customerCd, convertDBNull(dr("NAME")) & " 様邸", convertDBNull(dr("ZIP_CODE")), convertDBNull(dr("ADDRESS1")), convertDBNull(dr("ADDRESS2")), convertDBNull(dr("PHONE")), "", "", "", "", "", "", "", "", "㎡", "", "㎡", "", "", "")
            Select Case i
                Case 1
                Case Else
                    GoTo Err_Renamed


            End Select

        End If

        ' In mode 2 the customer and house writes are committed and the inquiry chain is skipped,
        ' and True still lets the caller delete the provisional record.
        If mode = 2 Then
            '顧客情報登録のみの場合
            regist.CommitTransaction()
            Return True
        End If

        'フォーム上データ設定
        Dim strPersonCd As String
        Dim personCd As Integer

        ' Looks up PERSON_CD by exact name match in the person list, doubling single quotes for
        ' the DataTable.Select filter. If no person matches, indexing (0) raises an error, and On
        ' Error sends that to the rollback.
        personCd = (getPersonList_spAddName(convertDBNull(dr("RECEPTIONIST_NAME"))).Tables(0).Select("NAME = '" & Replace(convertDBNull(dr("RECEPTIONIST_NAME")), "'", "''") & "'")(0)("PERSON_CD"))


        '引合登録
        strPersonCd = InquiryNo
        ' strPersonCd starts from InquiryNo (0) and is passed into insertInquiry; its value
        ' afterwards serves as the inquiry number for the appliance, estimate, order and delivery
        ' inserts.
        i = insertInquiry(regist, strPersonCd, customerCd, houseCd, convertDBNull(dr("RECEPTIONIST_DATE")), personCd, convertDBNull(dr("JNK_NAME")), 1, personCd, "A", "", convertDBNull(dr("KJT_NAME")))
        InquiryNo = strPersonCd

        Select Case i
            Case 1
            Case Else
                GoTo Err_Renamed

        End Select

        '使用機器１　登録
        i = insertAppliance(regist, strPersonCd, convertDBNull(dr("BUI_NAME")), "", "", "", "", "", "")
        Select Case i
            Case 1
            Case Else
                GoTo Err_Renamed

        End Select


        '見積登録
        i = insertEstimate(regist, strPersonCd, convertDBNull(dr("CONSTRUCTION_NAME")), convertDBNull(dr("RECEPTIONIST_DATE")), personCd, convertDBNull(dr("RECEPTIONIST_NAME")), "", "", convertDBNull(dr("LAST_ORDER_MONEY")), convertDBNull(dr("COST")), "", "", "")
        Select Case i
            Case 1
            Case Else
                GoTo Err_Renamed

        End Select

        '受注処理	登録
        i = insertOrder(regist, strPersonCd, convertDBNull(dr("RECEPTIONIST_DATE")), "", "", "", "", "", "", "", "", "", "", "", "", convertDBNull(dr("LAST_ORDER_MONEY")), convertDBNull(dr("COST")), "", "", "")
        Select Case i
            Case 1
            Case Else
                GoTo Err_Renamed

        End Select


        '納品　＜未納品より＞	登録
        i = updateInquiryDelivery(regist, strPersonCd, personCd, personCd, convertDBNull(dr("RECEPTIONIST_DATE")), convertDBNull(dr("DELIVERY_DATE")), "", STATUS_DELIVERY)
        Select Case i
            Case 1
            Case Else
                GoTo Err_Renamed

        End Select

        regist.CommitTransaction()

        Return True


' Reached through GoTo from a failed insert or through On Error from a runtime error anywhere in
' the function.
Err_Renamed:
        regist.RollbackTransaction()
        Return False

    End Function

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Dim i As Integer = 0
        Dim rowCount As Integer
        Dim strTitle As String

        rowCount = 0
        '一覧にチェックがついているデータがない場合
        For i = 0 To dg_provisional.Rows.Count - 1
            If dg_provisional.Rows(i).Cells("col_check").Value = True Then
                rowCount = 1
            End If
        Next

        If rowCount = 0 Then
            ErrMsgDialog("削除する分析対象データにチェックを入れてください。")
            Exit Sub
        End If

        ' isBusy is set before the confirmation prompt. Cancelling exits through Finally, which
        ' clears the flag, and skips the reload.
        isBusy = True
        Try
            strTitle = "分析対象追加データ削除確認"
            If MsgBox("分析対象追加データを削除します。よろしいでしょうか？" _
                   , MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, strTitle) = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            ' Each checked row is deleted by its grid index. The list is reloaded only after the
            ' loop, so the indexes stay valid while the rows are deleted.
            For i = 0 To dg_provisional.Rows.Count - 1
                '登録対象を削除する場合
                If dg_provisional.Rows(i).Cells("col_check").Value = True Then
                    DeleteProvisional(i)
                End If
            Next
        Finally
            isBusy = False
        End Try
        refreshAnalysisList()

    End Sub
End Class
