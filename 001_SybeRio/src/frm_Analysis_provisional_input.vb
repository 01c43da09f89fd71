''' <summary>
''' Lets the user create or edit one row of TBL_PROVISIONAL_DATA: mode 0 inserts a new row, and mode
''' 1 edits the row whose ID is RowNum. Set both fields before the form is shown. On load, the form
''' styles the labels blue and bold for the fields that CheckInput requires in the current mode. It
''' then fills the combo boxes and, in edit mode, copies the stored row into the controls. The
''' register button runs CheckInput, rejects key duplicates in the provisional table and in
''' registered data, and passes the save to RegistData. RegistData wraps InsertInputData or
''' UpdateInputData in one clsSQLEX transaction and then sets the dialog result to OK.
''' </summary>
Public Class frm_Analysis_provisional_input

    ' 動作モード 0:新規登録 1:編集
    Public mode As Integer
    ' 行番号
    Public RowNum As Integer


#Region "イベント"

    ''' <summary>
    ''' フォームロードイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frm_Analysis_provisional_input_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every handler on this form uses the same pattern: the exception is logged with its stack
        ' trace, error code 90001 is shown, and End then stops the whole application, not just
        ' this form.
        Try

            ' Only a value of exactly 0 gets the new-entry styling; every other value takes the
            ' Else branch. In mode 0 the six blue labels match the six fields CheckInput always
            ' requires, and the rest are reset to black and regular.
            If mode = 0 Then

                '色の設定
                Me.lbl_RECEPTIONIST_DATE.ForeColor = Color.Blue
                Me.lbl_name.ForeColor = Color.Blue
                Me.lbl_phone.ForeColor = Color.Blue
                Me.lbl_construction_name.ForeColor = Color.Blue
                Me.lbl_order_money.ForeColor = Color.Blue
                Me.lbl_delivery.ForeColor = Color.Blue

                Me.lbl_name_Kana.ForeColor = Color.Black
                Me.lbl_zip.ForeColor = Color.Black
                Me.lbl_address1.ForeColor = Color.Black
                Me.lbl_address2.ForeColor = Color.Black
                Me.lbl_JNK.ForeColor = Color.Black
                Me.lbl_KJT.ForeColor = Color.Black
                Me.lbl_BUI.ForeColor = Color.Black
                Me.lbl_cost.ForeColor = Color.Black
                Me.lbl_receptionist_name.ForeColor = Color.Black

                ' New Font(font, style) makes a copy whose style is replaced by the given value,
                ' so any earlier italic or underline on the label is dropped.
                Me.lbl_RECEPTIONIST_DATE.Font = New Font(Me.lbl_RECEPTIONIST_DATE.Font, FontStyle.Bold)
                Me.lbl_name.Font = New Font(Me.lbl_name.Font, FontStyle.Bold)
                Me.lbl_phone.Font = New Font(Me.lbl_phone.Font, FontStyle.Bold)
                Me.lbl_construction_name.Font = New Font(Me.lbl_construction_name.Font, FontStyle.Bold)
                Me.lbl_order_money.Font = New Font(Me.lbl_order_money.Font, FontStyle.Bold)
                Me.lbl_delivery.Font = New Font(Me.lbl_delivery.Font, FontStyle.Bold)

                Me.lbl_name_Kana.Font = New Font(Me.lbl_name_Kana.Font, FontStyle.Regular)
                Me.lbl_zip.Font = New Font(Me.lbl_zip.Font, FontStyle.Regular)
                Me.lbl_address1.Font = New Font(Me.lbl_address1.Font, FontStyle.Regular)
                Me.lbl_address2.Font = New Font(Me.lbl_address2.Font, FontStyle.Regular)
                Me.lbl_JNK.Font = New Font(Me.lbl_JNK.Font, FontStyle.Regular)
                Me.lbl_KJT.Font = New Font(Me.lbl_KJT.Font, FontStyle.Regular)
                Me.lbl_BUI.Font = New Font(Me.lbl_BUI.Font, FontStyle.Regular)
                Me.lbl_cost.Font = New Font(Me.lbl_cost.Font, FontStyle.Regular)
                Me.lbl_receptionist_name.Font = New Font(Me.lbl_receptionist_name.Font, FontStyle.Regular)

            Else
                '色の設定
                Me.lbl_RECEPTIONIST_DATE.ForeColor = Color.Blue
                Me.lbl_name.ForeColor = Color.Blue
                Me.lbl_name_Kana.ForeColor = Color.Blue
                Me.lbl_zip.ForeColor = Color.Blue
                Me.lbl_address1.ForeColor = Color.Blue

                Me.lbl_phone.ForeColor = Color.Blue
                Me.lbl_construction_name.ForeColor = Color.Blue
                Me.lbl_JNK.ForeColor = Color.Blue
                Me.lbl_KJT.ForeColor = Color.Blue
                Me.lbl_BUI.ForeColor = Color.Blue
                Me.lbl_order_money.ForeColor = Color.Blue
                Me.lbl_cost.ForeColor = Color.Blue

                Me.lbl_delivery.ForeColor = Color.Blue
                Me.lbl_receptionist_name.ForeColor = Color.Blue
                Me.lbl_address2.ForeColor = Color.Black

                '太字にする
                Me.lbl_RECEPTIONIST_DATE.Font = New Font(Me.lbl_RECEPTIONIST_DATE.Font, FontStyle.Bold)
                Me.lbl_name.Font = New Font(Me.lbl_name.Font, FontStyle.Bold)
                Me.lbl_name_Kana.Font = New Font(Me.lbl_name_Kana.Font, FontStyle.Bold)
                Me.lbl_zip.Font = New Font(Me.lbl_zip.Font, FontStyle.Bold)
                Me.lbl_address1.Font = New Font(Me.lbl_address1.Font, FontStyle.Bold)

                Me.lbl_phone.Font = New Font(Me.lbl_phone.Font, FontStyle.Bold)
                Me.lbl_construction_name.Font = New Font(Me.lbl_construction_name.Font, FontStyle.Bold)
                Me.lbl_JNK.Font = New Font(Me.lbl_JNK.Font, FontStyle.Bold)
                Me.lbl_KJT.Font = New Font(Me.lbl_KJT.Font, FontStyle.Bold)
                Me.lbl_BUI.Font = New Font(Me.lbl_BUI.Font, FontStyle.Bold)
                Me.lbl_order_money.Font = New Font(Me.lbl_order_money.Font, FontStyle.Bold)
                Me.lbl_cost.Font = New Font(Me.lbl_cost.Font, FontStyle.Bold)

                Me.lbl_delivery.Font = New Font(Me.lbl_delivery.Font, FontStyle.Bold)
                Me.lbl_receptionist_name.Font = New Font(Me.lbl_receptionist_name.Font, FontStyle.Bold)
                ' ADDRESS2 is optional in both modes, so its label stays black and regular.
                Me.lbl_address2.Font = New Font(Me.lbl_address2.Font, FontStyle.Regular)
            End If

            ' コンボボックス設定
            SetCombo()

            ' SetCombo runs first so the bound combos already hold their lists when DisplayData
            ' sets their Text. Only mode 1 loads the stored row; other non-zero modes get the edit
            ' styling but start with empty controls.
            If Me.mode = 1 Then
                ' 表示データ取得
                DisplayData()
            End If


        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' 登録ボタンクリック
    ''' </summary>
    ''' <param name="sender">Object型</param>
    ''' <param name="e">EventArgs型</param>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click

        ' Order of checks: input validation, then duplicates in the provisional table, then
        ' duplicates among registered data, then the save. Each check returns early with a
        ' message, so nothing is written unless all of them pass.
        Try

            Dim errMsg As String
            Dim ret As Boolean
            Dim customerID As Integer

            ' 入力チェック
            errMsg = Me.CheckInput()
            ' CheckInput returns all failing rules joined by line breaks. An empty string means
            ' every rule passed, and one dialog shows all the messages together.
            If errMsg <> "" Then    'エラーの場合
                ErrMsgDialog(errMsg)    'メッセージ表示

            Else

                ' 電話番号
                Dim phone As String = Me.txt_phone_top.Text + "-" + Me.txt_phone_middle.Text + "-" + Me.txt_phone_bottom.Text

                ' 引き渡し日付
                Dim delivery_date As String = Me.cmb_delivery_year.Text + "/" + Me.cmb_delivery_month.Text + "/" + Me.cmb_delivery_day.Text

                ' キー情報を取得する
                Dim ds As DataSet = GetProvisionalDataAllKey(Me.txt_name.Text, phone, Me.txt_construction_name.Text, delivery_date)

                ' New entry: any existing row with the same name, combined phone, construction
                ' name and delivery date blocks the save.
                If mode = 0 Then

                    If ds.Tables(0).Rows.Count >= 1 Then
                        ErrMsgDialog("キーが同じレコードが登録済みです。")
                        Exit Sub
                    End If
                Else
                    ' 該当しないレコードはすべて重複レコードとする
                    Dim dr As DataRow
                    ' Edit: the query may return the edited row itself, because its stored keys
                    ' can equal the entered ones. Only rows with a different ID count as
                    ' duplicates. For example, when editing ID 7, a result holding IDs 7 and 12 is
                    ' rejected because of 12, while a result holding only 7 passes.
                    For Each dr In ds.Tables(0).Rows
                        If dr("ID") <> Me.RowNum Then
                            ErrMsgDialog("キーが同じレコードが登録済みです。")
                            Exit Sub
                        End If
                    Next
                End If

                '氏名と電話番号正確性のチェック
                customerID = 0
                ' customerID starts at 0. Whatever value it holds after checkCustomerNameAndPhone
                ' is the value passed to checkInquiryAllHouse below.
                ret = False
                ret = checkCustomerNameAndPhone(Me.txt_name.Text, phone, customerID)

                ' The registered-data check runs only when checkCustomerNameAndPhone returns True.
                ' A False result goes straight on to saving.
                If ret = True Then

                    '顧客が存在し、同じキーの本登録済みデータが存在する場合
                    If checkInquiryAllHouse(customerID, Me.txt_construction_name.Text, delivery_date) = True Then

                        ErrMsgDialog("キーが同じレコードが本登録済みです。")
                        Exit Sub
                    End If
                End If

                'データ登録
                Call RegistData()

                'Dialogに戻り値
                Me.DialogResult = Windows.Forms.DialogResult.OK

            End If


        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' キャンセルボタンクリック
    ''' </summary>
    ''' <param name="sender">Object型</param>
    ''' <param name="e">EventArgs型</param>
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        'Dialogに戻り値
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


#End Region

#Region "郵便番号検索ボタンを押した時"
    ''' <summary>
    ''' 郵便番号検索ボタンを押した時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_customer_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_zip_search.Click

        Try

            ' Passes the two zip parts and the current address1 text to searchAddress.
            Call searchAddress(Me.txt_zip_top.Text, Me.txt_zip_bottom.Text, Me.txt_address1.Text)

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub
#End Region

#Region "プライベートメソッド"
    ''' <summary>
    ''' コンボボックスの設定
    ''' </summary>
    Private Sub SetCombo()

        Dim sysYear As Integer

        ' 年を設定 5年後から1900年まで
        Me.cmb_receptionist_year.Items.Clear()
        ' The leading blank item lets a year stay unselected; CheckInput treats an empty Text as
        ' missing.
        Me.cmb_receptionist_year.Items.Add("")

        Me.cmb_delivery_year.Items.Clear()
        Me.cmb_delivery_year.Items.Add("")

        ' The list starts at the current year plus ADD_YEAR and counts down to START_YEAR
        ' inclusive, newest year first. If the start year were already below START_YEAR, each list
        ' would hold only the blank item.
        sysYear = Now.Year + ADD_YEAR

        ' Both year combos get the same items, one year added to each per pass.
        While sysYear >= START_YEAR
            Me.cmb_receptionist_year.Items.Add(sysYear)
            Me.cmb_delivery_year.Items.Add(sysYear)

            sysYear -= 1
        End While

        ' 引き合い区分セット
        Dim cls As New clsCommonName
        ' The lists are bound with NAME as display text and SEQ as value. The save code writes
        ' each combo's Text, not its SelectedValue, so the stored JNK_NAME, KJT_NAME and BUI_NAME
        ' columns hold display names. DisplayData reloads them by Text in the same way.
        Me.cmb_JNK.DataSource = cls.getCourse_sp.Tables(0)
        Me.cmb_JNK.DisplayMember = "NAME"
        Me.cmb_JNK.ValueMember = "SEQ"

        ' 工事形態セット
        Me.cmb_KJT.DataSource = cls.getConstruction_sp.Tables(0)
        Me.cmb_KJT.DisplayMember = "NAME"
        Me.cmb_KJT.ValueMember = "SEQ"

        ' 部位セット
        Me.cmb_BUI.DataSource = cls.getPart.Tables(0)
        Me.cmb_BUI.DisplayMember = "NAME"
        Me.cmb_BUI.ValueMember = "SEQ"

        ' 担当者名
        Me.cmb_receptionist_name.DataSource = getPersonList_sp.Tables(0)
        Me.cmb_receptionist_name.DisplayMember = "NAME"
        Me.cmb_receptionist_name.ValueMember = "PERSON_CD"

    End Sub

#Region "入力チェック"

    ''' <summary>
    ''' 入力チェック
    ''' </summary>
    ''' <returns>String型(エラーメッセージ)</returns>
    ''' <remarks></remarks>
    Private Function CheckInput() As String

        ' Starts empty; each failed rule appends one line, so several problems with one field can
        ' produce several lines.
        CheckInput = ""
        ' [受付日]
        If Me.cmb_receptionist_year.Text = "" Or _
           Me.cmb_receptionist_month.Text = "" Or _
           Me.cmb_receptionist_day.Text = "" Then

            CheckInput += "受付日を入力してください。" + vbCrLf

        End If

        ' 日付の確認
        If checkDate(Me.cmb_receptionist_year.Text, _
                     Me.cmb_receptionist_month.Text, _
                     Me.cmb_receptionist_day.Text) <> 0 Then
            CheckInput += "受付日が正しくありません。" + vbCrLf
        End If

        ' [氏名]
        If Me.txt_name.Text = "" Then
            CheckInput += "氏名を入力してください。" + vbCrLf
        End If

        ' [電話番号1]
        If Me.txt_phone_top.Text = "" And _
           Me.txt_phone_middle.Text = "" And _
           Me.txt_phone_bottom.Text = "" Then

            CheckInput += "電話番号1を入力してください。" + vbCrLf

        End If

        ' 電話番号の確認
        If checkPhoneNumder(Me.txt_phone_top.Text, _
                            Me.txt_phone_middle.Text, _
                            Me.txt_phone_bottom.Text) <> 0 Then

            ' The per-box digit checks run only when checkPhoneNumder returns 0. Each failing box
            ' appends the same message, so up to three identical lines can appear.
            CheckInput += "電話番号1が正しくありません。" + vbCrLf

        Else
            ' 各TextBox数字の確認

            '　1つめのテキストボックス
            If checkSuuji(Me.txt_phone_top.Text) <> 0 Then
                CheckInput += "電話番号1が正しくありません。" + vbCrLf
            End If
            '　2つめのテキストボックス
            If checkSuuji(Me.txt_phone_middle.Text) <> 0 Then
                CheckInput += "電話番号1が正しくありません。" + vbCrLf
            End If
            '　3つめのテキストボックス
            If checkSuuji(Me.txt_phone_bottom.Text) <> 0 Then
                CheckInput += "電話番号1が正しくありません。" + vbCrLf
            End If
        End If

        ' [工事名]
        If Me.txt_construction_name.Text = "" Then
            CheckInput += "工事名を入力してください。" + vbCrLf
        End If


        ' [売上金額]
        If Me.txt_order_money.Text = "" Then
            CheckInput += "売上金額を入力してください。" + vbCrLf
        End If

        ' 数値チェック
        If isNumericWithMinus(Me.txt_order_money.Text) <> 0 Then
            CheckInput += "売上金額が正しくありません。" + vbCrLf
        End If

        ' [引き渡し日付]
        If Me.cmb_delivery_year.Text = "" Or _
           Me.cmb_delivery_month.Text = "" Or _
           Me.cmb_delivery_day.Text = "" Then

            CheckInput += "引き渡し日を入力してください。" + vbCrLf

        End If

        ' 日付の確認
        If checkDate(Me.cmb_delivery_year.Text, _
                     Me.cmb_delivery_month.Text, _
                     Me.cmb_delivery_day.Text) <> 0 Then
            CheckInput += "引き渡し日が正しくありません。" + vbCrLf
        End If

        ' [原価] 新規モードでは任意入力だが、入力された場合は数値チェック
        If mode = 0 AndAlso Me.txt_cost.Text <> "" AndAlso isNumericWithMinus(Me.txt_cost.Text) <> 0 Then
            ' When cost is left blank in new mode, InsertInputData writes 0.
            CheckInput += "原価が正しくありません。" + vbCrLf
        End If

        ' Edit mode requires the fields that new mode may leave blank. In new mode,
        ' InsertInputData substitutes placeholder text or 0 for these fields. UpdateInputData
        ' writes the controls' text as entered, so they must be filled here.
        If mode = 1 Then

            ' [氏名(カナ)] 
            If Me.txt_name_Kana.Text = "" Then
                CheckInput += "氏名(カナ)を入力してください。" + vbCrLf
            Else
                '全角カナをチェック
                If checkZenkakuKana(Me.txt_name_Kana.Text) <> 0 Then
                    CheckInput += "氏名(カナ)が正しくありません。" + vbCrLf
                End If
            End If

            ' [郵便番号]
            If Me.txt_zip_top.Text = "" Or Me.txt_zip_bottom.Text = "" Then
                CheckInput += "郵便番号を入力してください。" + vbCrLf
            Else
                ' 郵便番号の確認
                If checkSuuji(Me.txt_zip_top.Text) <> 0 Then
                    CheckInput += "郵便番号が正しくありません。" + vbCrLf
                End If
                If checkSuuji(Me.txt_zip_bottom.Text) <> 0 Then
                    CheckInput += "郵便番号が正しくありません。" + vbCrLf
                End If
            End If

            ' [住所]
            If Me.txt_address1.Text = "" Then
                CheckInput += "住所を入力してください。" + vbCrLf
            End If


            ' [アンケート]引き合い区分
            If Me.cmb_JNK.Text = "" Then
                CheckInput += "引き合い区分を設定してください。" + vbCrLf
            End If
            ' [アンケート]工事形態
            If Me.cmb_KJT.Text = "" Then
                CheckInput += "工事形態を設定してください。" + vbCrLf
            End If
            ' [アンケート]部位
            If Me.cmb_BUI.Text = "" Then
                CheckInput += "部位を設定してください。" + vbCrLf
            End If

            ' [原価]
            If Me.txt_cost.Text = "" Then
                CheckInput += "原価を入力してください。" + vbCrLf
            End If

            ' 数値チェック
            If isNumericWithMinus(Me.txt_cost.Text) <> 0 Then
                CheckInput += "原価が正しくありません。" + vbCrLf
            End If

            ' [担当者名]
            If Me.cmb_receptionist_name.Text = "" Then
                CheckInput += "担当者名を入力してください。" + vbCrLf
            End If
        End If

    End Function

#End Region

    ''' <summary>
    ''' データ表示
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function DisplayData() As Boolean

        ' 表示データ取得
        Dim ds As DataSet = GetDispData()

        ' Only the first row is used. When no row has ID RowNum, the controls keep the state
        ' SetCombo left them in.
        If ds.Tables(0).Rows.Count > 0 Then

            '日付
            Dim tmpDateList() As String
            ' GetDispData formats this date with CONVERT style 111, which gives yyyy/mm/dd.
            ' Splitting on "/" therefore gives the year, month and day parts in order.
            tmpDateList = convertDBNull(ds.Tables(0).Rows(0)("RECEPTIONIST_DATE")).Split("/")     '受付日を年月日で分割

            Me.cmb_receptionist_year.Text = tmpDateList(0)
            Me.cmb_receptionist_month.Text = tmpDateList(1)
            Me.cmb_receptionist_day.Text = tmpDateList(2)

            '氏名
            Me.txt_name.Text = convertDBNull(ds.Tables(0).Rows(0)("NAME"))

            'カナ
            Me.txt_name_Kana.Text = convertDBNull(ds.Tables(0).Rows(0)("NAME_KANA"))

            '郵便番号
            ' ハイフンで分割
            Me.txt_zip_top.Text = ""
            ' Both halves are cleared first, so a stored value with two or more hyphens leaves
            ' both boxes blank.
            Me.txt_zip_bottom.Text = ""

            ' For example, "111-2222" gives top "111" and bottom "2222". "1112222" with no hyphen
            ' goes entirely into the top box.
            Dim arrZip() As String = convertDBNull(ds.Tables(0).Rows(0)("ZIP_CODE")).Split("-")
            If arrZip.Length = 1 Then
                ' ハイフンがない場合
                Me.txt_zip_top.Text = arrZip(0)
            ElseIf arrZip.Length = 2 Then
                ' ハイフンがある場合
                Me.txt_zip_top.Text = arrZip(0)
                Me.txt_zip_bottom.Text = arrZip(1)
            End If

            '住所1
            Me.txt_address1.Text = convertDBNull(ds.Tables(0).Rows(0)("ADDRESS1"))

            '住所2
            Me.txt_address2.Text = convertDBNull(ds.Tables(0).Rows(0)("ADDRESS2"))

            '電話番号
            ' ハイフンで分割
            Me.txt_phone_top.Text = ""
            ' The boxes are cleared first, so a value with more than three parts leaves all three
            ' boxes blank.
            Me.txt_phone_middle.Text = ""
            Me.txt_phone_bottom.Text = ""

            ' The save code always joins the three boxes with hyphens, even when some are empty.
            ' For example, only "11" in the top box is saved as "11--", which splits into "11", ""
            ' and "" here.
            Dim arrPhone() As String = convertDBNull(ds.Tables(0).Rows(0)("PHONE")).Split("-")
            If arrPhone.Length = 1 Then
                Me.txt_phone_top.Text = arrPhone(0)
            ElseIf arrPhone.Length = 2 Then
                Me.txt_phone_top.Text = arrPhone(0)
                Me.txt_phone_middle.Text = arrPhone(1)
            ElseIf arrPhone.Length = 3 Then
                Me.txt_phone_top.Text = arrPhone(0)
                Me.txt_phone_middle.Text = arrPhone(1)
                Me.txt_phone_bottom.Text = arrPhone(2)
            End If

            '工事名
            Me.txt_construction_name.Text = convertDBNull(ds.Tables(0).Rows(0)("CONSTRUCTION_NAME"))

            '引き合い区分
            Me.cmb_JNK.Text = convertDBNull(ds.Tables(0).Rows(0)("JNK_NAME"))

            '工事形態
            Me.cmb_KJT.Text = convertDBNull(ds.Tables(0).Rows(0)("KJT_NAME"))

            '部位
            Me.cmb_BUI.Text = convertDBNull(ds.Tables(0).Rows(0)("BUI_NAME"))

            '売上金額
            Me.txt_order_money.Text = convertDBNull(ds.Tables(0).Rows(0)("LAST_ORDER_MONEY"))

            '原価
            Me.txt_cost.Text = convertDBNull(ds.Tables(0).Rows(0)("COST"))

            '引き渡し日
            ' 年月日で分割
            Dim arrDeliveryData() As String = convertDBNull(ds.Tables(0).Rows(0)("DELIVERY_DATE")).Split("/")
            ' The delivery date uses the same yyyy/mm/dd format as the reception date, so indexes
            ' 0 to 2 are year, month and day.
            Me.cmb_delivery_year.Text = arrDeliveryData(0)
            Me.cmb_delivery_month.Text = arrDeliveryData(1)
            Me.cmb_delivery_day.Text = arrDeliveryData(2)

            '担当者名
            Me.cmb_receptionist_name.Text = convertDBNull(ds.Tables(0).Rows(0)("RECEPTIONIST_NAME"))


        End If


    End Function

    ''' <summary>
    ''' データ登録
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RegistData() As Boolean

        ' The insert or update and any staff or group master rows that InsertInputData creates
        ' share this one transaction. A rollback undoes all of them together.
        Dim csql As New clsSQLEX
        csql.BeginTransaction()

        Dim err As Boolean
        ' The insert and update helpers return True on failure; that result chooses between
        ' rollback and commit.
        If Me.mode = 0 Then     ' 新規の場合
            err = InsertInputData(csql)
            If err = True Then  ' エラー
                csql.RollbackTransaction()  ' ロールバック
                Exit Function
            Else
                csql.CommitTransaction() ' コミット

            End If
        Else    '更新の場合
            err = UpdateInputData(csql)
            If err = True Then  ' エラー
                csql.RollbackTransaction()  ' ロールバック
                Exit Function
            Else
                csql.CommitTransaction() ' コミット
            End If
        End If

    End Function

    ''' <summary>
    ''' 表示データの取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetDispData() As DataSet

        ' This read uses a plain clsSQL outside any transaction. RowNum is an Integer, so it is
        ' concatenated into the WHERE clause as a number.
        Dim csql As New clsSQL

        Dim sqlstr As String = ""
        sqlstr = sqlstr + " SELECT "
        sqlstr = sqlstr + "   DISP_NO"
        sqlstr = sqlstr + " , NAME"
        sqlstr = sqlstr + " , NAME_KANA"
        sqlstr = sqlstr + " , ZIP_CODE"
        sqlstr = sqlstr + " , ADDRESS1"
        sqlstr = sqlstr + " , ADDRESS2"
        sqlstr = sqlstr + " , PHONE"
        ' Style 111 turns the datetime into yyyy/mm/dd text; DisplayData relies on that format
        ' when it splits on "/".
        sqlstr = sqlstr + " , CONVERT(VARCHAR,RECEPTIONIST_DATE,111) AS RECEPTIONIST_DATE"
        sqlstr = sqlstr + " , RECEPTIONIST_NAME"
        sqlstr = sqlstr + " , JNK_SEQ"
        sqlstr = sqlstr + " , JNK_NAME"
        sqlstr = sqlstr + " , KJT_SEQ"
        sqlstr = sqlstr + " , KJT_NAME"
        sqlstr = sqlstr + " , CONSTRUCTION_NAME"
        sqlstr = sqlstr + " , LAST_ORDER_MONEY"
        sqlstr = sqlstr + " , COST"
        sqlstr = sqlstr + " , CONVERT(VARCHAR,DELIVERY_DATE,111) AS DELIVERY_DATE"
        sqlstr = sqlstr + " , BUI_SEQ"
        sqlstr = sqlstr + " , BUI_NAME"
        sqlstr = sqlstr + " FROM TBL_PROVISIONAL_DATA "
        sqlstr = sqlstr + " WHERE ID = " & Me.RowNum

        Return csql.SQLQuerys(sqlstr)

    End Function
#End Region

#Region "表示順の取得"

    ''' <summary>
    ''' 表示順の取得
    ''' </summary>
    ''' <returns>Integer型</returns>
    ''' <remarks></remarks>
    Private Function GetDispNum() As Integer

        ' Works out DISP_NO for the row being saved. A customer with the same name and combined
        ' phone reuses an existing number; otherwise the row gets the next number after the table
        ' maximum. The queries use clsSQL with NOLOCK, outside the save transaction.
        Dim csql As New clsSQL
        Dim ds As DataSet = New DataSet
        Dim sqlstr As String
        Dim phone As String = Me.txt_phone_top.Text + "-" + Me.txt_phone_middle.Text + "-" + Me.txt_phone_bottom.Text

        sqlstr = ""
        sqlstr = sqlstr + " SELECT MAX(DISP_NO) AS DISP_NO "
        sqlstr = sqlstr + " FROM    TBL_PROVISIONAL_DATA (NOLOCK) "
        sqlstr = sqlstr + " WHERE NAME = '" & escapeStr(Me.txt_name.Text) & "'"
        sqlstr = sqlstr + " AND      PHONE = '" & escapeStr(phone) & "'"
        ' The query filters by name and phone but groups by four columns, so it returns one
        ' maximum per construction and delivery pair. With no ORDER BY, Rows(0) below is whichever
        ' group the server returns first.
        sqlstr = sqlstr + " GROUP BY NAME, PHONE, CONSTRUCTION_NAME, DELIVERY_DATE "

        'SQL実行
        ds = csql.SQLQuerys(sqlstr)

        ' No row with this name and phone, so a new number is taken. For example, a table maximum
        ' of 41 gives 42, and an empty table gives COALESCE(NULL, 0) + 1 = 1.
        If ds Is Nothing Or ds.Tables(0).Rows.Count = 0 Then

            sqlstr = ""
            sqlstr = sqlstr + " SELECT COALESCE(MAX(DISP_NO), 0) + 1 AS DISP_NO"
            sqlstr = sqlstr + " FROM TBL_PROVISIONAL_DATA (NOLOCK)"

            'SQL実行
            ds = csql.SQLQuerys(sqlstr)

            ' Returns 1 when the second query returns no rows.
            If (ds IsNot Nothing AndAlso ds.Tables(0).Rows.Count <> 0) = False Then
                Return 1
            Else
                Return ds.Tables(0).Rows(0).Item("DISP_NO")
            End If

        Else
            ' 同じレコードは同じ表示順にする
            Return ds.Tables(0).Rows(0).Item("DISP_NO")
        End If

    End Function

#End Region

#Region "データの登録"

    ''' <summary>
    ''' データの登録(INSERT)
    ''' </summary>
    ''' <returns>Boolean型</returns>
    Private Function InsertInputData(ByVal csql As clsSQLEX) As Boolean

        ' The result stays True (failure) until SQLExec has inserted the row. RegistData rolls back on
        ' True.
        InsertInputData = True

        Dim sqlstr As String
        sqlstr = ""
        sqlstr = sqlstr + " INSERT INTO TBL_PROVISIONAL_DATA" & vbCrLf
        sqlstr = sqlstr + " ( DISP_NO"
        sqlstr = sqlstr + " , NAME"
        sqlstr = sqlstr + " , NAME_KANA"
        sqlstr = sqlstr + " , ZIP_CODE"
        sqlstr = sqlstr + " , ADDRESS1"
        sqlstr = sqlstr + " , ADDRESS2"
        sqlstr = sqlstr + " , PHONE"
        sqlstr = sqlstr + " , RECEPTIONIST_DATE"
        sqlstr = sqlstr + " , RECEPTIONIST_NAME"
        sqlstr = sqlstr + " , JNK_NAME"
        sqlstr = sqlstr + " , KJT_NAME"
        sqlstr = sqlstr + " , CONSTRUCTION_NAME"
        sqlstr = sqlstr + " , LAST_ORDER_MONEY"
        sqlstr = sqlstr + " , COST"
        sqlstr = sqlstr + " , DELIVERY_DATE"
        sqlstr = sqlstr + " , BUI_NAME"
        sqlstr = sqlstr + " ) " & vbCrLf
        sqlstr = sqlstr + " VALUES "
        sqlstr = sqlstr + " ("

        ' [表示順]
        sqlstr = sqlstr & GetDispNum()

        ' [氏名]
        sqlstr = sqlstr + " , '" & escapeStr(Me.txt_name.Text) & "'"

        ' [カナ]
        If Me.txt_name_Kana.Text = "" Then
            ' New mode allows a blank kana, so fixed placeholder text is stored instead.
            sqlstr = sqlstr + " , '" & "カナ" & "'"
        Else
            sqlstr = sqlstr + " , '" & escapeStr(Me.txt_name_Kana.Text) & "'"
        End If

        ' [郵便番号]
        If Me.txt_zip_top.Text = "" Or Me.txt_zip_bottom.Text = "" Then
            ' If either zip half is blank, the placeholder is stored and any half that was entered
            ' is discarded.
            sqlstr = sqlstr + " , '" & "000-0000" & "'"
        Else
            sqlstr = sqlstr + " , '" & escapeStr(Me.txt_zip_top.Text + "-" + Me.txt_zip_bottom.Text) & "'"
        End If

        ' [住所]
        If Me.txt_address1.Text = "" Then
            sqlstr = sqlstr + " , '（住所）'"
        Else
            sqlstr = sqlstr + " , '" & escapeStr(Me.txt_address1.Text) & "'"
        End If

        ' [住所2]
        sqlstr = sqlstr + " , '" & escapeStr(Me.txt_address2.Text) & "'"

        ' [電話番号]
        sqlstr = sqlstr + " , '" & escapeStr(Me.txt_phone_top.Text + "-" + Me.txt_phone_middle.Text + "-" + Me.txt_phone_bottom.Text) & "'"

        ' [受付日]
        sqlstr = sqlstr + " , '" & escapeStr(Me.cmb_receptionist_year.Text + "/" + Me.cmb_receptionist_month.Text + "/" + Me.cmb_receptionist_day.Text) & "'"

        ' [担当者名]
        If Me.cmb_receptionist_name.Text = "" Then
            ' When no staff member is chosen, the row stores the placeholder staff name. That name
            ' is also created in TBL_MST_PERSON if missing. Its group is looked up or created
            ' first, because the person row needs the group code.
            Dim ds As DataSet = GetPerson(csql, "（担当者）")
            If ds.Tables(0).Rows.Count = 0 Then
                Dim groupCD As Integer
                Dim ds_m_g As DataSet = GetGroup(csql, "グループ未設定")
                If ds_m_g.Tables(0).Rows.Count = 0 Then
                    ' The new group code is the current maximum plus one, read inside the same
                    ' transaction as the insert that follows.
                    groupCD = GetGroupCD(csql)
                    InsertGroup(csql, groupCD, "グループ未設定")

                Else
                    groupCD = ds_m_g.Tables(0).Rows(0)("GROUP_CD")
                End If
                ' The person code is assigned the same way, as the current maximum PERSON_CD plus
                ' one.
                Dim personCD As Integer = GetPersonCD(csql)
                InsertPerson(csql, personCD, "（担当者）", groupCD, "グループ未設定")
            End If
            sqlstr = sqlstr + " , '" & "（担当者）" & "'"
        Else
            sqlstr = sqlstr + " , '" & escapeStr(Me.cmb_receptionist_name.Text) & "'"
        End If

        ' [引き合い区分]
        If Me.cmb_JNK.Text = "" Then
            ' A blank survey combo is stored as a fixed fallback name; construction type and body
            ' part below work the same way.
            sqlstr = sqlstr + " , '" & "その他" & "'"
        Else
            sqlstr = sqlstr + " , '" & escapeStr(Me.cmb_JNK.Text) & "'"
        End If

        ' [工事形態]
        If Me.cmb_KJT.Text = "" Then
            sqlstr = sqlstr + " , '" & "その他" & "'"
        Else
            sqlstr = sqlstr + " , '" & escapeStr(Me.cmb_KJT.Text) & "'"
        End If

        ' [工事名]
        sqlstr = sqlstr + " , '" & escapeStr(Me.txt_construction_name.Text) & "'"


        ' [売上金額]
        sqlstr = sqlstr + " , " & ToSqlNumber(Me.txt_order_money.Text)

        ' [原価]
        If Me.txt_cost.Text = "" Then
            ' A blank cost is stored as 0, because ToSqlNumber cannot parse an empty string.
            sqlstr = sqlstr + " , 0"
        Else
            sqlstr = sqlstr + " , " & ToSqlNumber(Me.txt_cost.Text)
        End If

        ' [引き渡し日付]
        sqlstr = sqlstr + " , '" & escapeStr(Me.cmb_delivery_year.Text + "/" + Me.cmb_delivery_month.Text + "/" + Me.cmb_delivery_day.Text) & "'"

        ' [部位]
        If Me.cmb_BUI.Text = "" Then
            sqlstr = sqlstr + " , '" & "その他" & "'"
        Else
            sqlstr = sqlstr + " , '" & escapeStr(Me.cmb_BUI.Text) & "'"
        End If

        ' The column order of these values must match the column list above it, one value per
        ' column, starting with DISP_NO.
        sqlstr = sqlstr + " ) "

        'SQL実行

        If csql.SQLExec(sqlstr) = 0 Then Exit Function

        ' This line is reached only when SQLExec returned a nonzero value; a return of 0 exits
        ' early with True, and the caller then rolls back.
        InsertInputData = False

    End Function

    ''' <summary>
    ''' データの登録(UPDATE)
    ''' </summary>
    ''' <returns>Boolean型</returns>
    Private Function UpdateInputData(ByVal csql As clsSQLEX) As Boolean

        ' This uses the same convention as InsertInputData: True until SQLExec returns nonzero.
        UpdateInputData = True

        Dim sqlstr As String
        sqlstr = ""
        sqlstr = sqlstr + " UPDATE TBL_PROVISIONAL_DATA"
        sqlstr = sqlstr + " SET "

        ' [表示順]
        sqlstr = sqlstr + "    DISP_NO = " & GetDispNum()

        ' [氏名]
        sqlstr = sqlstr + " , NAME = '" & escapeStr(Me.txt_name.Text) & "'"

        ' [カナ]
        sqlstr = sqlstr + " , NAME_KANA = '" & escapeStr(Me.txt_name_Kana.Text) & "'"

        ' [郵便番号]
        sqlstr = sqlstr + " , ZIP_CODE = '" & escapeStr(Me.txt_zip_top.Text + "-" + Me.txt_zip_bottom.Text) & "'"

        ' [住所]
        sqlstr = sqlstr + " , ADDRESS1 =  '" & escapeStr(Me.txt_address1.Text) & "'"

        ' [住所2]
        sqlstr = sqlstr + " , ADDRESS2 = '" & escapeStr(Me.txt_address2.Text) & "'"

        ' [電話番号]
        sqlstr = sqlstr + " , PHONE = '" & escapeStr(Me.txt_phone_top.Text + "-" + Me.txt_phone_middle.Text + "-" + Me.txt_phone_bottom.Text) & "'"

        ' [受付日]
        sqlstr = sqlstr + " , RECEPTIONIST_DATE = '" & escapeStr(Me.cmb_receptionist_year.Text + "/" + Me.cmb_receptionist_month.Text + "/" + Me.cmb_receptionist_day.Text) & "'"

        ' [担当者名]
        sqlstr = sqlstr + " , RECEPTIONIST_NAME = '" & escapeStr(Me.cmb_receptionist_name.Text) & "'"

        ' [引き合い区分]
        sqlstr = sqlstr + " , JNK_NAME = '" & escapeStr(Me.cmb_JNK.Text) & "'"

        ' [工事形態]
        sqlstr = sqlstr + " , KJT_NAME = '" & escapeStr(Me.cmb_KJT.Text) & "'"

        ' [工事名]
        sqlstr = sqlstr + " , CONSTRUCTION_NAME = '" & escapeStr(Me.txt_construction_name.Text) & "'"


        ' [売上金額]
        sqlstr = sqlstr + " , LAST_ORDER_MONEY = " & ToSqlNumber(Me.txt_order_money.Text)

        ' [原価]
        sqlstr = sqlstr + " , COST = " & ToSqlNumber(Me.txt_cost.Text)

        ' [引き渡し日付]
        sqlstr = sqlstr + " , DELIVERY_DATE = '" & escapeStr(Me.cmb_delivery_year.Text + "/" + Me.cmb_delivery_month.Text + "/" + Me.cmb_delivery_day.Text) & "'"

        ' [部位]
        sqlstr = sqlstr + " , BUI_NAME = '" & escapeStr(Me.cmb_BUI.Text) & "'"

        ' Only the row loaded into the form is changed. The text values are written as entered,
        ' with none of the placeholders the insert uses.
        sqlstr = sqlstr + " WHERE ID = " & Me.RowNum

        'SQL実行
        If csql.SQLExec(sqlstr) = 0 Then Exit Function

        UpdateInputData = False

    End Function

    ''' <summary>
    ''' 数値文字列をSQL用の数値表記に変換
    ''' </summary>
    Private Function ToSqlNumber(ByVal value As String) As String
        ' NumberStyles.Number accepts a sign, thousands separators and a decimal point in the
        ' current culture. The invariant output has no grouping and uses "." as decimal point, so
        ' "1,234.5" in a comma-grouping culture becomes 1234.5. Blank or non-numeric text makes
        ' Decimal.Parse throw.
        Return Decimal.Parse(value, Globalization.NumberStyles.Number).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region

#Region "新規登録前にすべてキーチェック"

    ''' <summary>
    ''' 新規登録前にすべてキーチェック
    ''' </summary>
    ''' <param name="name"></param>
    ''' <param name="phone"></param>
    ''' <param name="construction_name"></param>
    ''' <param name="delivery_date"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetProvisionalDataAllKey(ByVal name As String, ByVal phone As String, _
                                              ByVal construction_name As String, _
                                              ByVal delivery_date As String) As DataSet

        Dim csql As New clsSQL
        Dim sqlstr As String


        ' Finds rows matching all four duplicate keys. The delivery text is converted to datetime
        ' on the server before comparing, and the query runs outside the save transaction.
        sqlstr = "SELECT * FROM TBL_PROVISIONAL_DATA WHERE " & _
                 "NAME = '" & escapeStr(name) & "' " & _
                 "AND PHONE = '" & escapeStr(phone) & "' " & _
                 "AND CONSTRUCTION_NAME = '" & escapeStr(construction_name) & "' " & _
                 "AND DELIVERY_DATE = CONVERT(datetime, '" & escapeStr(delivery_date) & "')"

        Return csql.SQLQuerys(sqlstr)

    End Function

#End Region

#Region "担当者"

    ''' <summary>
    ''' Looks up staff by exact name through the transaction, so it sees rows inserted earlier in
    ''' the same uncommitted save.
    ''' </summary>
    Private Function GetPerson(ByVal cSql As clsSQLEX, ByVal name As String) As DataSet

        Dim sqlstr As String
        sqlstr = "SELECT * FROM TBL_MST_PERSON WHERE NAME = '" & escapeStr(name) & "'"

        'SQL実行
        Return cSql.SQLQuerysByTransaction(sqlstr)

    End Function

    ''' <summary>
    ''' Next code is the maximum PERSON_CD plus one; for example, a maximum of 15 gives 16, and
    ''' COALESCE makes an empty table give 1.
    ''' </summary>
    Private Function GetPersonCD(ByVal cSql As clsSQLEX) As Integer

        Dim ds As DataSet = New DataSet
        Dim sqlstr As String
        sqlstr = "SELECT COALESCE(MAX(PERSON_CD), 0) + 1 AS PERSON_CD FROM TBL_MST_PERSON"

        'SQL実行
        ds = cSql.SQLQuerysByTransaction(sqlstr)

        If ds.Tables(0).Rows.Count = 0 Then
            Return 1
        Else
            Return ds.Tables(0).Rows(0)("PERSON_CD")
        End If

    End Function

    ''' <summary>
    ''' New person rows get REGIST_NO '0' and RETIREMENT_FLG 0. The SQLExec result is not checked.
    ''' </summary>
    Private Sub InsertPerson(ByVal cSql As clsSQLEX, ByVal personCD As Integer, ByVal name As String, ByVal groupCD As Integer, ByVal groupName As String)

        Dim sqlstr As String
        sqlstr = "INSERT INTO TBL_MST_PERSON(PERSON_CD, NAME, GROUP_CD, GROUP_NAME, REGIST_NO, RETIREMENT_FLG) VALUES(" & _
                    personCD & ", '" & escapeStr(name) & "', " & groupCD & ", '" & escapeStr(groupName) & "', '" & "0" & "', 0)"

        'SQL実行
        cSql.SQLExec(sqlstr)

    End Sub

#End Region

#Region "グループ"

    ''' <summary>
    ''' Looks up a group by exact name inside the transaction, in the same way GetPerson looks up
    ''' staff.
    ''' </summary>
    Private Function GetGroup(ByVal cSql As clsSQLEX, ByVal groupName As String) As DataSet

        Dim sqlstr As String
        sqlstr = "SELECT * FROM TBL_MST_GROUP WHERE GROUP_NAME = '" & escapeStr(groupName) & "'"

        'SQL実行
        Return cSql.SQLQuerysByTransaction(sqlstr)

    End Function

    ''' <summary>
    ''' Next code is the maximum GROUP_CD plus one; an empty table gives 1.
    ''' </summary>
    Private Function GetGroupCD(ByVal cSql As clsSQLEX) As Integer

        Dim ds As DataSet = New DataSet
        Dim sqlstr As String
        sqlstr = "SELECT COALESCE(MAX(GROUP_CD), 0) + 1 AS GROUP_CD FROM TBL_MST_GROUP"

        'SQL実行
        ds = cSql.SQLQuerysByTransaction(sqlstr)

        If ds.Tables(0).Rows.Count = 0 Then
            Return 1
        Else
            Return ds.Tables(0).Rows(0)("GROUP_CD")
        End If

    End Function

    ''' <summary>
    ''' Inserts only the code and name. Like InsertPerson, it ignores the SQLExec result, so the
    ''' caller's transaction decides the outcome.
    ''' </summary>
    Private Sub InsertGroup(ByVal cSql As clsSQLEX, ByVal groupCD As Integer, ByVal groupName As String)

        Dim sqlstr As String
        sqlstr = "INSERT INTO TBL_MST_GROUP(GROUP_CD, GROUP_NAME) VALUES(" & _
                    groupCD & ", '" & escapeStr(groupName) & "')"

        'SQL実行
        cSql.SQLExec(sqlstr)

    End Sub

#End Region

End Class
