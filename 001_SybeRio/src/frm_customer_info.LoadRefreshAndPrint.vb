' Handles the actions of the customer detail form: adding family members with their job details,
' pets and contact history, reloading lists and house detail panes on the main window, printing a
' report, opening a map and going back to the search screen. Each add handler opens a modal input
' form and converts its fields to strings or codes. It then runs the inserts on one clsSQLEX
' transaction. On success it commits and reloads the matching list; on failure it rolls back,
' unlocks the customer and returns to the search form. Every method logs any exception, shows
' error "90001" and ends the application.
Imports System.Data.OleDb
Imports System.Environment

Partial Public Class frm_customer_info
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a family member and their job details as one unit. Both inserts share one transaction,
    ''' so a failed job insert also undoes the family row.
    ''' </summary>
    Private Sub btn_family_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_family_new.Click
        Try
            'フォーム呼び出し
            Dim frmFamily As New frm_customer_family
            ' Anything other than OK skips all database work, and the dialog is only closed below.
            If (frmFamily.ShowDialog() = Windows.Forms.DialogResult.OK) Then

                '生年月日変換
                Dim birthday As String = frmFamily.cmb_birthday_year.Text & "/" & _
                frmFamily.cmb_birthday_month.Text & "/" & frmFamily.cmb_birthday_day.Text

                '入力日(家族)変換
                Dim family_input_day As String = frmFamily.cmb_input_year.Text & "/" & _
                frmFamily.cmb_input_month.Text & "/" & frmFamily.cmb_input_day.Text

                '世代変換
                Dim generation As Integer
                ' Generation is stored as a year number, not as an index. For example, if the
                ' current year is Y, index 0 gives 0 (unknown), index 1 gives Y - 1, and index 3
                ' gives Y - (3 - 1) * 5 = Y - 10. Each later index steps back five more years.
                If (frmFamily.cmb_generation.SelectedIndex = 0) Then  '不明
                    generation = 0
                ElseIf (frmFamily.cmb_generation.SelectedIndex = 1) Then '子ども
                    generation = CInt(Today.ToString("yyyy")) - 1
                Else
                    generation = CInt(Today.ToString("yyyy")) - ((frmFamily.cmb_generation.SelectedIndex - 1) * 5)
                End If

                '同居変換
                Dim living As Integer
                ' Index 0 is stored as 99 and every later index moves down by one. For example,
                ' index 1 gives 0 and index 2 gives 1.
                If frmFamily.cmb_living.SelectedIndex = 0 Then
                    living = 99
                Else
                    living = frmFamily.cmb_living.SelectedIndex - 1
                End If

                Dim flag As Integer 'SQL実行結果格納用
                Dim SQLEX As New clsSQLEX  'SQL実行クラス
                ' The transaction is opened before getFamilyCd runs, so that lookup and both
                ' inserts use the same open transaction on this SQLEX instance.
                SQLEX.BeginTransaction()
                ' The code is read before insertFamily runs and is passed unchanged to
                ' insertJobInfo, which ties the job row to it.
                Dim familyCd As String = getFamilyCd(Me.txt_customer_cd.Text)
                ' The dates are passed as year/month/day strings joined from the combo texts. No
                ' date validation happens here, so an empty combo yields something like "//".
                flag = mdl_CunstomerSQL.insertFamily(SQLEX, _
                    Me.txt_customer_cd.Text, frmFamily.txt_name.Text, frmFamily.txt_name_kana.Text, frmFamily.cmb_relation.Text, birthday, generation, _
                    family_input_day, frmFamily.cmb_sex.Text, living, frmFamily.txt_family_memo.Text)
                '結果が1なら成功
                If (flag = 1) Then
                    '家族登録が成功したら職業情報を登録する
                    flag = mdl_CunstomerSQL.insertJobInfo(SQLEX, _
                    Me.txt_customer_cd.Text, familyCd, frmFamily.cmb_job.Text, frmFamily.txt_corp_name.Text, _
                    frmFamily.txt_section.Text, frmFamily.txt_post.Text, frmFamily.txt_job_zip_top.Text + "-" + frmFamily.txt_job_zip_bottom.Text, frmFamily.txt_job_address.Text, frmFamily.txt_job_address2.Text, _
                    frmFamily.txt_job_phone_top.Text + "-" + frmFamily.txt_job_phone_middle.Text + "-" + frmFamily.txt_job_phone_bottom.Text, _
                    frmFamily.txt_job_direct_top.Text + "-" + frmFamily.txt_job_direct_middle.Text + "-" + frmFamily.txt_job_direct_bottom.Text, _
                    frmFamily.txt_job_fax_top.Text + "-" + frmFamily.txt_job_fax_middle.Text + "-" + frmFamily.txt_job_fax_bottom.Text, _
                    frmFamily.txt_job_mail_top.Text + "@" + frmFamily.txt_job_mail_bottom.Text, frmFamily.txt_job_memo.Text)

                    ' Only a result of exactly 1 counts as success. Any other count, including 0,
                    ' is treated as failure.
                    If (flag = 1) Then
                        SQLEX.CommitTransaction()
                        ' The list is reloaded only after the commit, so it shows the new member.
                        refresh_family(Me.txt_customer_cd.Text())
                    Else
                        ' On failure the customer lock is released before leaving for the search
                        ' form, so the record is not left locked.
                        SQLEX.RollbackTransaction()
                        unLockCustomer()
                        back_searchForm()
                    End If
                Else
                    SQLEX.RollbackTransaction()
                    unLockCustomer()
                    back_searchForm()
                End If
            End If

            ' This runs on both the success and the failure path, because neither branch exits
            ' early here.
            frmFamily.Close()

            frmFamily = Nothing

        Catch ex As Exception
            ' This catch pattern repeats in every method. It writes the message and stack trace to
            ' the error log, shows message "90001", and then End stops the whole application.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the family list. The parent form is cast to MainWindow, because setFamilyList fills
    ''' controls on the main window rather than on this form.
    ''' </summary>
    Sub refresh_family(ByVal customer_cd As String)
        Try
            Dim frmX As MainWindow = Me.ParentForm

            Call setFamilyList(frmX, customer_cd)
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the pet list through the main window, in the same way as refresh_family.
    ''' </summary>
    Sub refresh_pet(ByVal customer_cd As String)
        Try
            Dim frmX As MainWindow = Me.ParentForm

            Call setPetList(frmX, customer_cd)
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub
    ''' <summary>
    ''' Reloads the introducer list through the main window, in the same way as refresh_family.
    ''' </summary>
    Sub refresh_intorducer(ByVal customer_cd As String)
        Try
            Dim frmX As MainWindow = Me.ParentForm

            Call setIntroducerList(frmX, customer_cd)
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the contact history through the main window, in the same way as refresh_family.
    ''' </summary>
    Sub refresh_history(ByVal customer_cd As String)
        Try
            Dim frmX As MainWindow = Me.ParentForm

            Call setHistoryInfo(frmX, customer_cd)
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Switches the tab control to owner drawing. After this, tab_customer_DrawItem paints every
    ''' tab header instead of the default renderer.
    ''' </summary>
    Private Sub frm_customer_info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' OwnerDraw属性にする
            Me.tab_customer.DrawMode = TabDrawMode.OwnerDrawFixed
            ' DrawItemイベントハンドラを追加する
            AddHandler tab_customer.DrawItem, AddressOf tab_customer_DrawItem
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub


    ''' <summary>
    ''' Adds a pet record in its own transaction. The result is checked the same way as for a family
    ''' insert.
    ''' </summary>
    Private Sub btn_pet_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pet_new.Click
        Try

            'フォーム呼び出し
            Dim frmPet As New frm_customer_pet
            If (frmPet.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                Dim flag As Integer 'SQL実行結果格納用
                Dim SQLEX As New clsSQLEX  'SQL実行クラス
                SQLEX.BeginTransaction()

                ' Only the kind and memo come from the dialog. The customer code ties the pet to
                ' the current customer.
                flag = mdl_CunstomerSQL.insertPet(SQLEX, Me.txt_customer_cd.Text, frmPet.txt_kind.Text, frmPet.txt_memo.Text)
                '結果が1なら成功
                If (flag = 1) Then

                    SQLEX.CommitTransaction()
                    refresh_pet(Me.txt_customer_cd.Text())
                Else
                    SQLEX.RollbackTransaction()
                    unLockCustomer()
                    back_searchForm()
                    ' Exit Sub leaves before the Close and Nothing steps below, so those run only
                    ' on success or when the dialog is cancelled.
                    Exit Sub
                End If

            End If


            frmPet.Close()

            frmPet = Nothing

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Fills the main window's house panel for one house of the current customer. It clears the
    ''' panel first, records which house is selected, copies one database row into the controls, and
    ''' finally makes the controls read-only.
    ''' </summary>
    Private Sub setHouseCommon(ByRef formX As MainWindow, ByVal house_cd As String)
        Try
            formX.frmHouseInfo.clearHouseInfo()
            formX.frmHouseInfo.select_house_cd = house_cd

            Dim ds As DataSet

            ' Only the first row is read. If the query returns no rows, Rows(0) throws, and the
            ' catch block ends the program.
            ds = selectHouse_Common(Me.txt_customer_cd.Text, house_cd)

            formX.frmHouseInfo.txt_object_name.Text = convertDBNull(ds.Tables(0).Rows(0)("HOUSE_NAME"))
            ' The stored ZIP code is split on "-". One part fills only the top box, and two parts
            ' fill the top and bottom boxes. Any other count leaves both boxes as clearHouseInfo
            ' left them. An empty value still gives one empty part.
            Dim zip_list() As String = convertDBNull(ds.Tables(0).Rows(0)("ZIP_CODE")).Split("-")
            If zip_list.Length = 1 Then
                formX.frmHouseInfo.txt_zip_top.Text = zip_list(0)
            End If
            If zip_list.Length = 2 Then
                formX.frmHouseInfo.txt_zip_top.Text = zip_list(0)
                formX.frmHouseInfo.txt_zip_bottom.Text = zip_list(1)
            End If

            formX.frmHouseInfo.txt_address.Text = convertDBNull(ds.Tables(0).Rows(0)("ADDRESS"))
            formX.frmHouseInfo.txt_address2.Text = convertDBNull(ds.Tables(0).Rows(0)("ADDRESS2"))
            ' Phone numbers are split on "-" into up to three boxes. For example, "012-345-6789"
            ' gives top "012", middle "345" and bottom "6789". A value with more than three parts
            ' fills none of the boxes.
            Dim phone_list() As String = convertDBNull(ds.Tables(0).Rows(0)("PHONE")).Split("-")
            If phone_list.Length = 1 Then
                formX.frmHouseInfo.txt_phone_top.Text = phone_list(0)
            End If
            If phone_list.Length = 2 Then
                formX.frmHouseInfo.txt_phone_top.Text = phone_list(0)
                formX.frmHouseInfo.txt_phone_middle.Text = phone_list(1)
            End If
            If phone_list.Length = 3 Then
                formX.frmHouseInfo.txt_phone_top.Text = phone_list(0)
                formX.frmHouseInfo.txt_phone_middle.Text = phone_list(1)
                formX.frmHouseInfo.txt_phone_bottom.Text = phone_list(2)
            End If

            ' The fax number follows the same split rule as the phone number.
            Dim fax_list() As String = convertDBNull(ds.Tables(0).Rows(0)("FAX")).Split("-")
            If fax_list.Length = 1 Then
                formX.frmHouseInfo.txt_fax_top.Text = fax_list(0)
            End If
            If fax_list.Length = 2 Then
                formX.frmHouseInfo.txt_fax_top.Text = fax_list(0)
                formX.frmHouseInfo.txt_fax_middle.Text = fax_list(1)
            End If
            If fax_list.Length = 3 Then
                formX.frmHouseInfo.txt_fax_top.Text = fax_list(0)
                formX.frmHouseInfo.txt_fax_middle.Text = fax_list(1)
                formX.frmHouseInfo.txt_fax_bottom.Text = fax_list(2)
            End If

            ' Combo boxes are set through Text, so a stored value that is not in the list still
            ' appears as typed text.
            formX.frmHouseInfo.cmb_Possession.Text = convertDBNull(ds.Tables(0).Rows(0)("POSSESSION"))
            formX.frmHouseInfo.cmb_building_type.Text = convertDBNull(ds.Tables(0).Rows(0)("BUILDING_TYPE"))
            formX.frmHouseInfo.cmb_maker.Text = convertDBNull(ds.Tables(0).Rows(0)("MAKER"))
            formX.frmHouseInfo.cmb_building_structure.Text = convertDBNull(ds.Tables(0).Rows(0)("BUILDING_STRUCTURE"))
            formX.frmHouseInfo.cmb_build_years.Text = convertDBNull(ds.Tables(0).Rows(0)("BUILD_YEARS"))
            formX.frmHouseInfo.cmb_layout.Text = convertDBNull(ds.Tables(0).Rows(0)("LAYOUT"))

            formX.frmHouseInfo.txt_land_area.Text = convertDBNull(ds.Tables(0).Rows(0)("LAND_AREA"))
            formX.frmHouseInfo.cmb_land_unit.Text = convertDBNull(ds.Tables(0).Rows(0)("LAND_UNIT"))
            formX.frmHouseInfo.txt_building_area.Text = convertDBNull(ds.Tables(0).Rows(0)("BUILDING_AREA"))
            formX.frmHouseInfo.cmb_building_unit.Text = convertDBNull(ds.Tables(0).Rows(0)("BUILDING_UNIT"))

            formX.frmHouseInfo.txt_parking.Text = convertDBNull(ds.Tables(0).Rows(0)("PARKING"))

            formX.frmHouseInfo.txt_house_memo.Text = convertDBNull(ds.Tables(0).Rows(0)("MEMO"))

            formX.frmHouseInfo.txt_common_id.Text = convertDBNull(ds.Tables(0).Rows(0)("COMMON_ID"))

            ' Runs last, so the panel opens read-only after every field is loaded.
            formX.frmHouseInfo.setEnable(False)


        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Binds the construction history grid for one house. AutoGenerateColumns is turned off before
    ''' the data source is set, so the grid shows only its predefined columns.
    ''' </summary>
    Private Sub setConstruction(ByRef formX As MainWindow, ByVal customer_cd As String, ByVal house_cd As String)
        Try
            Dim ds As DataSet

            ds = selectConstruction(customer_cd, house_cd, False)

            formX.frmHouseInfo.dg_history.AutoGenerateColumns = False
            formX.frmHouseInfo.dg_history.DataSource = ds.Tables(0)

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Binds the appliance grid for one house, in the same way as setConstruction.
    ''' </summary>
    Private Sub setAppliance(ByRef formX As MainWindow, ByVal customer_cd As String, ByVal house_cd As String)
        Try
            Dim ds As DataSet

            ds = selectApplianceList(customer_cd, house_cd)

            formX.frmHouseInfo.dg_appliance.AutoGenerateColumns = False
            formX.frmHouseInfo.dg_appliance.DataSource = ds.Tables(0)

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Binds the trader grid for one house, in the same way as setConstruction.
    ''' </summary>
    Private Sub setTrader(ByRef formX As MainWindow, ByVal customer_cd As String, ByVal house_cd As String)
        Try
            Dim ds As DataSet

            ds = selectTraderList(customer_cd, house_cd)

            formX.frmHouseInfo.dg_trader.AutoGenerateColumns = False
            formX.frmHouseInfo.dg_trader.DataSource = ds.Tables(0)

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Binds the diagnosis grid for one house, in the same way as setConstruction.
    ''' </summary>
    Private Sub setDiagnosisInfo(ByRef formX As MainWindow, ByVal customer_cd As String, ByVal house_cd As String)
        Try
            Dim ds As DataSet

            ds = selectDiagnosisInfo(customer_cd, house_cd)

            formX.frmHouseInfo.dg_diagnosis.AutoGenerateColumns = False
            formX.frmHouseInfo.dg_diagnosis.DataSource = ds.Tables(0)

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Exports the customer report to a file chosen by the user, after the user confirms that the
    ''' action is recorded.
    ''' </summary>
    Private Sub btn_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_print.Click
        Try
            Dim clsOutput_CustomerInfo As New clsOutput_CustomerInfo
            If MsgBox("この操作は記録されます。", vbExclamation + vbOKCancel, "帳票出力") = MsgBoxResult.Ok Then
                'フォームを開きファイル名を入力
                If SaveFDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'OKボタンの処理
                    If SaveFDlg.FileName <> "" Then
                        'OKボタンの処理
                        Dim i As Integer = clsOutput_CustomerInfo.outputCustomerinfo(Me.txt_customer_cd.Text, SaveFDlg.FileName)
                        ' A return value of 0 means the output succeeded. Any other value is
                        ' reported as a failure.
                        If i = 0 Then
                            MsgBox("ファイルの出力が完了しました。", vbInformation + MsgBoxStyle.OkOnly, "帳票出力完了")
                        Else
                            MsgBox("ファイルの出力が失敗しました。", vbInformation + MsgBoxStyle.OkOnly, "帳票出力失敗")
                        End If
                    Else
                        '空名の場合の処理
                        MsgBox("ファイル名を選択してください。")
                    End If
                    ' The operation is logged whenever the save dialog returns OK, even if the
                    ' file name was empty or the output failed. Cancelling either the confirmation
                    ' or the save dialog skips the log entry.
                    Call outLog(LOGIN_ID, "帳票出力", "顧客詳細情報帳票出力")
                End If
            End If

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Opens a map search for the customer's address. The address is URL-encoded, so spaces and
    ''' Japanese text survive inside the query string.
    ''' </summary>
    Private Sub btn_map_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_map.Click
        Try
            Dim encodeString = System.Web.HttpUtility.UrlEncode(txt_address.Text)
            ' openWithShell on a URL opens it in the default browser.
            openWithShell("http://maps.google.co.jp/maps?hl=ja" & "&q=" & encodeString)
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Returns to the search screen and rebuilds the previous result list. The steps run in order:
    ''' release the customer lock, show the search form, reset its conditions, clear the old list,
    ''' rerun the search that matches search_type, and restore the scroll position.
    ''' </summary>
    Private Sub btn_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_back.Click
        Try
            '顧客ロックのアンロック
            unLockCustomer()

            'フォームメインの取得
            Dim frmX As MainWindow = Me.MdiParent

            '検索フォームに表示
            frmX.Event_顧客の一発検索フォーム()

            '検索フォームの検索項目クリア
            frmX.frmCustomerSearch.refreshSearchCondition()

            'フォームのデータを一度クリア
            clearSearchList(frmX)

            '検索フォームのデータを再取得(検索条件に基づいたもの)
            If search_type = 1 Then
                '名前検索
                setCustomerSearchData_name(frmX)
            ElseIf search_type = 2 Then
                'フリガナ検索
                setCustomerSearchData_kana(frmX)
            ElseIf search_type = 3 Then
                '納品入力　契約日のみ
                setDeliverySearchData(frmX)
            ElseIf search_type = 4 Then
                '納品入力　確認日のみ
                setOrderMoneySearchData(frmX)

            ElseIf search_type = 5 Then
                'ワンクリック入力　表示データ取得
                setCustomerSearchData_2Week(frmX)
            ElseIf search_type = 6 Then
                'ワンクリック入力　表示データ取得
                setCustomerSearchData_RecognitionNumber(frmX)

            ElseIf search_type = 7 Then
                'ワンクリック入力　単一施工番号での検索
                setNotConstructSearchData(frmX)
            ElseIf search_type = 11 Then
                '抽出条件１
                setCustomerSearchOriginal(frmX, "1")
            ElseIf search_type = 12 Then
                '抽出条件２
                setCustomerSearchOriginal(frmX, "2")
            ElseIf search_type = 13 Then
                '抽出条件３
                setCustomerSearchOriginal(frmX, "3")
            ElseIf search_type = 14 Then
                '抽出条件４
                setCustomerSearchOriginal(frmX, "4")
            ElseIf search_type = 15 Then
                '抽出条件５
                setCustomerSearchOriginal(frmX, "5")
            Else
                ' Values 11 to 15 map to saved extraction conditions "1" to "5". Any other value,
                ' including 0, falls through to the condition with an empty key.
                setCustomerSearchOriginal(frmX, "")
            End If

            '前の位置へスクロール
            If (frmX.frmCustomerSearch.dg_search.RowCount > first_displayed_scrolling_row_index) And (first_displayed_scrolling_row_index >= 0) Then
                ' The scroll position is restored only when the saved row index lies between 0 and
                ' RowCount - 1. A shorter result list would otherwise make this assignment throw.
                frmX.frmCustomerSearch.dg_search.FirstDisplayedScrollingRowIndex = first_displayed_scrolling_row_index
            End If
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Records a contact history entry in one transaction. It follows the same success and failure
    ''' paths as the pet handler.
    ''' </summary>
    Private Sub btn_history_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_history_new.Click
        Try


            'フォーム呼び出し
            Dim frmHistory As New frm_customer_history
            ' A cancelled dialog skips the insert, and the form is then closed below.
            If (frmHistory.ShowDialog() = Windows.Forms.DialogResult.OK) Then

                ' The SQLEX instance is created before the date is built, but no database work
                ' starts until BeginTransaction.
                Dim SQLEX As New clsSQLEX  'SQL実行クラス
                Dim flag As Integer 'SQL実行結果格納用

                '実行日変換
                Dim execute_day As String = frmHistory.cmb_year.Text & "/" & frmHistory.cmb_month.Text & "/" & frmHistory.cmb_day.Text

                SQLEX.BeginTransaction()
                ' The salesperson is passed as the combo's SelectedValue rather than its text, so
                ' the bound key value is stored.
                flag = mdl_CunstomerSQL.insertHistory(SQLEX, Me.txt_customer_cd.Text, execute_day, _
                                                      frmHistory.cmb_kind.Text, frmHistory.txt_subject.Text, frmHistory.cmb_salesman.SelectedValue, frmHistory.txt_memo.Text)
                If (flag = 1) Then

                    SQLEX.CommitTransaction()
                    'データ再表示
                    refresh_history(Me.txt_customer_cd.Text())
                Else
                    SQLEX.RollbackTransaction()
                    unLockCustomer()
                    back_searchForm()
                    ' Leaving here skips the Close and Nothing steps below, as in the pet handler.
                    Exit Sub                '失敗で処理終了
                End If


            End If
            ' Reached only after a successful insert or a cancelled dialog.
            frmHistory.Close()
            frmHistory = Nothing
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub


End Class
