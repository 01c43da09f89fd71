''' <summary>
''' Dialog for entering a start and end search condition for one item: a date, an amount or a 年度
''' year, chosen by mDataKbn. The caller fills the public fields before showing it. Load shows the
''' matching panel, SetCombo fills the year and condition lists, and then the initial indexes are
''' applied. On 登録, a Before*Regist routine first tidies inconsistent or duplicate rows, and the
''' matching CheckRange* function builds an error text. Only when that text is empty are the row
''' values copied into mItem1–mItem3 and mCondition and DialogResult set to OK; any exception is
''' logged, shown and ends the application.
''' </summary>
Public Class frm_search_condition_range

    ''' <summary>
    ''' Selects the mode: 0 shows the date panel, 1 the amount panel and any other value the 年度
    ''' panel. It must be set before the form loads, because Load and SetCombo branch on it.
    ''' </summary>
    Public mDataKbn As Integer
    Public mItemName As String                          '項目名
    ''' <summary>
    ''' The code reads index 0 for the start row and index 1 for the end row. The value is a combo
    ''' index, where 0 is the blank entry and 1 the newest year in the list SetCombo builds. In 年度
    ''' mode this array also drives the 年度 combos.
    ''' </summary>
    Public mInitYearIndex(1) As Integer                 '年の初期表示値(開始１：終了２）
    Public mInitMonthIndex(1) As Integer                '月の初期表示値（開始１：終了２）
    Public mInitDayIndex(1) As Integer                  '日の初期表示値（開始１：終了２）
    ''' <summary>
    ''' Also used for the 年度 condition combos. On load, a start value of -1 is replaced with 0,
    ''' while -1 for the end leaves that row without a condition.
    ''' </summary>
    Public mInitDateConditionIndex(1) As Integer        '日付条件の初期表示値（開始１：終了２）
    Public mInitOrderMoney(1) As String                 '金額の初期表示値（開始１：終了２）
    ''' <summary>
    ''' Indexes into the amount list, whose order (以上, 以下, に等しい, に等しくない) differs from the date and
    ''' 年度 list.
    ''' </summary>
    Public mInitMoneyConditionIndex(1) As Integer       '金額条件の初期表示値（開始１：終了２）

    '汎用処理用配列
    Public mItem1(2) As String                         '項目1格納用
    ''' <summary>
    ''' Output read by the caller after OK: index 1 holds the start row and index 2 the end row. In
    ''' date mode mItem1/mItem2/mItem3 get year, month and day text; in amount and 年度 mode only
    ''' mItem1 is written.
    ''' </summary>
    Public mItem2(2) As String                         '項目2格納用
    Public mItem3(2) As String                         '項目3格納用
    ''' <summary>
    ''' Receives each row's condition SelectedIndex, or -1 when the row was left empty. The meaning
    ''' of 0–3 depends on the list order set in SetCombo for the current mode.
    ''' </summary>
    Public mCondition(2) As Integer                     '条件格納用

    '==================================================
    '   概要：フォームロード時処理
    '   機能：フォームを表示データの内容で初期表示する
    '--------------------------------------------------
    '   戻り値：
    '   引数：
    '--------------------------------------------------
    '   備考：
    '==================================================
    Private Sub frm_search_condition_range_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '画面項目設定
        lbl_ItemName.Text = mItemName
        ' Only one panel is visible, and every handler below looks up its controls by name inside
        ' that mode's panel.
        If mDataKbn = 0 Then
            pnl_Date.Visible = True
            pnl_Money.Visible = False
            pnl_Nendo.Visible = False
        ElseIf mDataKbn = 1 Then
            pnl_Date.Visible = False
            pnl_Money.Visible = True
            pnl_Nendo.Visible = False
        Else
            pnl_Date.Visible = False
            pnl_Money.Visible = False
            pnl_Nendo.Visible = True
        End If
        ' SetCombo must run before the indexes are applied, since the year and condition combos
        ' are empty until it fills them, and setting SelectedIndex beyond the item count throws.
        Call SetCombo()
        If mDataKbn = 0 Then
            cmb_year_1.SelectedIndex = mInitYearIndex(0)
            cmb_month_1.SelectedIndex = mInitMonthIndex(0)
            cmb_day_1.SelectedIndex = mInitDayIndex(0)
            ' IIf turns -1 into 0, so the start row always opens with に等しい selected; the end row
            ' keeps -1 and stays blank.
            cmb_Date_Condition1.SelectedIndex = IIf(mInitDateConditionIndex(0) = -1, 0, mInitDateConditionIndex(0))
            cmb_year_2.SelectedIndex = mInitYearIndex(1)
            cmb_month_2.SelectedIndex = mInitMonthIndex(1)
            cmb_day_2.SelectedIndex = mInitDayIndex(1)
            cmb_Date_Condition2.SelectedIndex = mInitDateConditionIndex(1)
        ElseIf mDataKbn = 1 Then
            txt_order_money_1.Text = mInitOrderMoney(0)
            ' Same default as dates, but index 0 in the amount list is 以上.
            cmb_Money_Condition1.SelectedIndex = IIf(mInitMoneyConditionIndex(0) = -1, 0, mInitMoneyConditionIndex(0))
            txt_order_money_2.Text = mInitOrderMoney(1)
            cmb_Money_Condition2.SelectedIndex = mInitMoneyConditionIndex(1)
        Else
            ' 年度 mode reuses the date-mode year and condition index arrays for its own combos.
            cmb_nendo_1.SelectedIndex = mInitYearIndex(0)
            cmb_Nendo_Condition1.SelectedIndex = IIf(mInitDateConditionIndex(0) = -1, 0, mInitDateConditionIndex(0))
            cmb_nendo_2.SelectedIndex = mInitYearIndex(1)
            cmb_Nendo_Condition2.SelectedIndex = mInitDateConditionIndex(1)
        End If

    End Sub
    '==================================================
    '   概要：項目に応じたコンボボックスの初期化
    '   機能：項目に応じたコンボボックスの初期化
    '--------------------------------------------------
    '   戻り値：
    '   引数：
    '--------------------------------------------------
    '   備考：
    '==================================================
    Private Sub SetCombo()
        ' cmb is reassigned to each condition combo found by name in the loops below.
        Dim cmb As New ComboBox
        If mDataKbn = 0 Then
            '{項目」が生年月日のとき
            'コンボボックスのアイテムクリア
            cmb_year_1.Items.Clear()
            '年コンボボックス設定
            cmb_year_1.Items.Add("")
            ' The list runs newest first. After the blank at index 0, index k holds Now.Year +
            ' ADD_YEAR - (k - 1) down to START_YEAR, so index 1 is Now.Year + ADD_YEAR and index 2
            ' one year less. Because the list depends on the clock, a stored index points at a
            ' different year once Now.Year changes.
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_year_1.Items.Add(i)
            Next
            cmb_year_2.Items.Clear()
            '年コンボボックス設定
            cmb_year_2.Items.Add("")
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_year_2.Items.Add(i)
            Next
            '日付条件コンボボックス設定
            For i As Integer = 1 To 2
                ' The combo is found by name. If no control has that name, Controls returns
                ' Nothing and the Items call on the next line throws.
                cmb = CType(pnl_Date.Controls("cmb_Date_Condition" & i), ComboBox)
                cmb.Items.Clear()
                ' Order matters: indices 0–1 are the equality tests and 2–3 are before/after,
                ' which CheckRangeDate relies on and which is what mCondition later carries.
                cmb.Items.Add("に等しい")
                cmb.Items.Add("に等しくない")
                cmb.Items.Add("以前")
                cmb.Items.Add("以降")
                ' The start row preselects the first entry and the end row none; Load overwrites
                ' both afterwards.
                cmb.SelectedIndex = IIf(i = 1, 0, -1)
            Next
        ElseIf mDataKbn = 1 Then
            '金額条件コンボボックス設定
            For i As Integer = 1 To 2
                ' The amount list puts 以上/以下 first, so its equality tests sit at indices 2–3,
                ' matching the range tested in CheckRangeKingaku.
                cmb = CType(pnl_Money.Controls("cmb_Money_Condition" & i), ComboBox)
                cmb.Items.Clear()
                cmb.Items.Add("以上")
                cmb.Items.Add("以下")
                cmb.Items.Add("に等しい")
                cmb.Items.Add("に等しくない")
                cmb.SelectedIndex = IIf(i = 1, 0, -1)
            Next
        Else
            'コンボボックスのアイテムクリア
            cmb_nendo_1.Items.Clear()
            '年コンボボックス設定
            cmb_nendo_1.Items.Add("")
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_nendo_1.Items.Add(i)
            Next
            cmb_nendo_2.Items.Clear()
            '年コンボボックス設定
            cmb_nendo_2.Items.Add("")
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_nendo_2.Items.Add(i)
            Next
            '年度条件コンボボックス設定
            For i As Integer = 1 To 2
                ' Same order as the date list, so CheckRangeNendo can use the same 0–1 equality
                ' range as CheckRangeDate.
                cmb = CType(pnl_Nendo.Controls("cmb_Nendo_Condition" & i), ComboBox)
                cmb.Items.Clear()
                cmb.Items.Add("に等しい")
                cmb.Items.Add("に等しくない")
                cmb.Items.Add("以前")
                cmb.Items.Add("以降")
                cmb.SelectedIndex = IIf(i = 1, 0, -1)
            Next

        End If
    End Sub

    '==================================================
    '   概要：登録処理
    '   機能：登録処理実行
    '--------------------------------------------------
    '   戻り値：なし
    '   引数：
    '--------------------------------------------------
    '   備考：
    '==================================================
    Private Sub btn_regist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        ' i walks the rows 1 (start) and 2 (end) in the copy loop below.
        Dim i As Integer
        Try
            Dim ErrMsg As String = ""
            i = 1
            ' Normalisation must come before validation. It clears values without a condition,
            ' conditions without a value and an end row identical to the start row, so the checks
            ' see only rows whose value and condition agree.
            If mDataKbn = 0 Then
                Call BeforeDateRegist()
                ErrMsg = CheckRangeDate()
            ElseIf mDataKbn = 1 Then
                Call BeforeKingakuRegist()
                ErrMsg = CheckRangeKingaku()
            Else
                Call BeforeNendoRegist()
                ErrMsg = CheckRangeNendo()
            End If
            ' A non-empty text means a failed check: the dialog stays open and no output field is
            ' changed.
            If ErrMsg <> "" Then
                '入力チェックエラーメッセージダイアログ表示
                ErrMsgDialog(ErrMsg)
                Exit Sub
            End If

            '=================================================
            'データの受け渡し
            '-------------------------------------------------
            '  戻り値：
            '  引数  ：
            '-------------------------------------------------
            '  備考：
            '=================================================
            Do While i < 3
                'i=1:開始、i=2:終了
                Select Case mDataKbn
                    Case 0
                        ' Values are copied as control text, so the caller receives year, month
                        ' and day strings, possibly empty, rather than combo indexes.
                        mItem1(i) = pnl_Date.Controls("cmb_year_" & CStr(i)).Text
                        mItem2(i) = pnl_Date.Controls("cmb_month_" & CStr(i)).Text
                        mItem3(i) = pnl_Date.Controls("cmb_day_" & CStr(i)).Text
                        ' The raw SelectedIndex is stored; it is -1 when normalisation cleared the
                        ' row.
                        mCondition(i) = CType(pnl_Date.Controls("cmb_Date_Condition" & CStr(i)), ComboBox).SelectedIndex
                    Case 1
                        mItem1(i) = pnl_Money.Controls("txt_order_money_" & CStr(i)).Text
                        mCondition(i) = CType(pnl_Money.Controls("cmb_Money_Condition" & CStr(i)), ComboBox).SelectedIndex
                    ' Case 2 covers the 年度 panel; only the values 0, 1 and 2 copy any data here.
                    Case 2
                        mItem1(i) = pnl_Nendo.Controls("cmb_nendo_" & CStr(i)).Text
                        mCondition(i) = CType(pnl_Nendo.Controls("cmb_Nendo_Condition" & CStr(i)), ComboBox).SelectedIndex
                End Select
                i = i + 1
            Loop
            ' Setting DialogResult closes a modally shown form and tells the caller that
            ' mItem1–mItem3 and mCondition now hold the entered rows.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' After the message and stack trace are logged and error 90001 is shown, End stops the
            ' whole application, so the caller never receives a result.
            Dim clsLog As New clsLog
            '例外情報が存在する場合はメッセージダイアログを表示し、アプリケーションを終了する
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '==================================================
    '   キャンセルボタン押下処理
    '   機能：キャンセルボタン押下処理実行
    '--------------------------------------------------
    '   戻り値：なし
    '   引数：
    '--------------------------------------------------
    '   備考：
    '==================================================
    Private Sub btn_cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Try
            ' Cancel leaves mItem1–mItem3 and mCondition as they were, so they are meaningful only
            ' after OK.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            Dim clsLog As New clsLog
            '例外情報が存在する場合はメッセージダイアログを表示し、アプリケーションを終了する
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    '==================================================
    '   概要：登録前処理(日付）
    '   機能：登録前処理(日付）
    '
    '--------------------------------------------------
    '   戻り値：なし
    '
    '--------------------------------------------------
    '   備考：
    '==================================================
    Private Sub BeforeDateRegist()
        ' Each row is made consistent. If any of year, month or day is set but no condition is
        ' chosen, all three are cleared; if none is set but a condition is chosen, the condition
        ' is unselected.
        Dim i As Integer = 1
        Dim day_1 As String = ""
        Dim day_2 As String = ""
        Do While i < 3
            'i = 1:開始、i = 2:終了
            If pnl_Date.Controls("cmb_year_" & CStr(i)).Text <> "" Or pnl_Date.Controls("cmb_month_" & CStr(i)).Text <> "" Or pnl_Date.Controls("cmb_day_" & CStr(i)).Text <> "" Then
                '年月日のうち、どれか1つでも入力されている場合は、条件も選択されているかチェックする
                If CType(pnl_Date.Controls("cmb_Date_Condition" & CStr(i)), ComboBox).SelectedIndex = -1 Then
                    '条件が未入力の場合、年月日に入力された内容を消去する
                    CType(pnl_Date.Controls("cmb_year_" & CStr(i)), ComboBox).SelectedIndex = -1
                    CType(pnl_Date.Controls("cmb_month_" & CStr(i)), ComboBox).SelectedIndex = -1
                    CType(pnl_Date.Controls("cmb_day_" & CStr(i)), ComboBox).SelectedIndex = -1
                End If
            Else
                ' A lookup by key in ControlCollection ignores case, so "cmb_Date_condition" finds
                ' the same combo as "cmb_Date_Condition".
                If CType(pnl_Date.Controls("cmb_Date_condition" & CStr(i)), ComboBox).SelectedIndex <> -1 Then
                    '年月日がすべて存在しない場合、条件に選択されている内容を消去する
                    CType(pnl_Date.Controls("cmb_Date_condition" & CStr(i)), ComboBox).SelectedIndex = -1
                End If
            End If
            i = i + 1
        Loop
        ' Each row is flattened into year, month and day text plus the condition index. If both
        ' rows give the same string, the end row repeats the start row and is cleared, leaving a
        ' single condition. Two empty rows both give "-1" and are left empty.
        day_1 = pnl_Date.Controls("cmb_year_1").Text & pnl_Date.Controls("cmb_month_1").Text & pnl_Date.Controls("cmb_day_1").Text & CType(pnl_Date.Controls("cmb_Date_Condition1"), ComboBox).SelectedIndex
        day_2 = pnl_Date.Controls("cmb_year_2").Text & pnl_Date.Controls("cmb_month_2").Text & pnl_Date.Controls("cmb_day_2").Text & CType(pnl_Date.Controls("cmb_Date_Condition2"), ComboBox).SelectedIndex
        If day_1 = day_2 Then
            CType(pnl_Date.Controls("cmb_year_2"), ComboBox).SelectedIndex = -1
            CType(pnl_Date.Controls("cmb_month_2"), ComboBox).SelectedIndex = -1
            CType(pnl_Date.Controls("cmb_day_2"), ComboBox).SelectedIndex = -1
            CType(pnl_Date.Controls("cmb_Date_condition2"), ComboBox).SelectedIndex = -1
        End If
    End Sub

    '==================================================
    '   概要：登録前処理(金額）
    '   機能：登録前処理(金額）
    '
    '--------------------------------------------------
    '   戻り値：なし
    '
    '--------------------------------------------------
    '   備考：
    '==================================================
    Private Sub BeforeKingakuRegist()
        ' Same rule as the date version, with one text box per row. Text without a condition is
        ' emptied, and a condition without text is unselected.
        Dim i As Integer = 1
        Do While i < 3
            '文字列の有無チェック
            If pnl_Money.Controls("txt_order_money_" & CStr(i)).Text <> "" Then
                '金額が入力されている場合、条件が選択されているかチェック
                If CType(pnl_Money.Controls("cmb_Money_Condition" & CStr(i)), ComboBox).SelectedIndex = -1 Then
                    '選択されていない場合、入力データを未選択とする
                    pnl_Money.Controls("txt_order_money_" & CStr(i)).Text = ""
                End If
            Else
                '金額が入力されていない場合、データが選択されているかチェック
                If CType(pnl_Money.Controls("cmb_Money_Condition" & CStr(i)), ComboBox).SelectedIndex <> -1 Then
                    '選択されている場合、入力データをクリアする
                    CType(pnl_Money.Controls("cmb_Money_Condition" & CStr(i)), ComboBox).SelectedIndex = -1
                End If
            End If
            i = i + 1
        Loop
        '開始金額と終了金額が等しいかを判定する。
        If pnl_Money.Controls("txt_order_money_1").Text = pnl_Money.Controls("txt_order_money_2").Text And CType(pnl_Money.Controls("cmb_Money_Condition1"), ComboBox).SelectedIndex = CType(pnl_Money.Controls("cmb_Money_Condition2"), ComboBox).SelectedIndex Then
            ' After the tidy-up, an end row with the same text and condition as the start row is
            ' dropped. For example, "1000" with 以上 (index 0) in both rows leaves only the start
            ' row.
            pnl_Money.Controls("txt_order_money_2").Text = ""
            CType(pnl_Money.Controls("cmb_Money_Condition2"), ComboBox).SelectedIndex = -1
        End If
    End Sub

    '==================================================
    '   概要：登録前処理(年度)
    '   機能：登録前処理(年度)
    '
    '--------------------------------------------------
    '   戻り値：なし
    '
    '--------------------------------------------------
    '   備考：
    '==================================================
    Private Sub BeforeNendoRegist()
        ' Same row rule for the 年度 combo: a year without a condition is unselected, and a
        ' condition without a year is cleared.
        Dim i As Integer = 1
        Dim day_1 As String = ""
        Dim day_2 As String = ""
        Do While i < 3
            'i = 1:開始、i = 2:終了
            If pnl_Nendo.Controls("cmb_nendo_" & CStr(i)).Text <> "" Then
                If CType(pnl_Nendo.Controls("cmb_Nendo_Condition" & CStr(i)), ComboBox).SelectedIndex = -1 Then
                    '条件が未入力の場合、年度に入力された内容を消去する
                    CType(pnl_Nendo.Controls("cmb_nendo_" & CStr(i)), ComboBox).SelectedIndex = -1
                End If
            Else
                If CType(pnl_Nendo.Controls("cmb_Nendo_Condition" & CStr(i)), ComboBox).SelectedIndex <> -1 Then
                    '年度が存在しない場合、条件に選択されている内容を消去する
                    CType(pnl_Nendo.Controls("cmb_Nendo_Condition" & CStr(i)), ComboBox).SelectedIndex = -1
                End If
            End If
            i = i + 1
        Loop
        ' An end row equal to the start row in both year text and condition is cleared. Here the
        ' year is blanked through Text rather than SelectedIndex.
        If pnl_Nendo.Controls("cmb_nendo_1").Text = pnl_Nendo.Controls("cmb_nendo_2").Text And CType(pnl_Nendo.Controls("cmb_Nendo_Condition1"), ComboBox).SelectedIndex = CType(pnl_Nendo.Controls("cmb_Nendo_Condition2"), ComboBox).SelectedIndex Then
            pnl_Nendo.Controls("cmb_nendo_2").Text = ""
            CType(pnl_Nendo.Controls("cmb_Nendo_Condition2"), ComboBox).SelectedIndex = -1
        End If
    End Sub

    '==================================================
    '   概要：日付入力チェック処理
    '   機能：日付入力チェック処理実行
    '--------------------------------------------------
    '   戻り値：エラーメッセージ
    '   引数：
    '--------------------------------------------------
    '   備考：
    '==================================================
    Private Function CheckRangeDate() As String
        ' Returns "" when the rows pass and otherwise the collected messages. Some failures return
        ' at once, while the partial-date checks append and let the loop continue.
        Dim ErrMsg As String = ""
        Dim i As Integer = 1
        Dim Order(0) As Integer
        ' flg_Error counts rows without a usable date or condition. The first such row only sets
        ' it, and the second adds "not entered", so that error needs both rows to be unusable.
        Dim flg_Error As Boolean = False
        Do While i < 3
            ' ReDim Preserve grows Order to indices 0..2, so Order(1) and Order(2) line up with
            ' the row numbers.
            ReDim Preserve Order(i)
            Order(i) = CType(pnl_Date.Controls("cmb_Date_Condition" & CStr(i)), ComboBox).SelectedIndex
            '入力値のチェックを行う
            If pnl_Date.Controls("cmb_year_" & CStr(i)).Text <> "" And pnl_Date.Controls("cmb_month_" & CStr(i)).Text <> "" And pnl_Date.Controls("cmb_day_" & CStr(i)).Text <> "" Then
                '年月日による日付指定も行われている場合
                '条件が選択されているか以外のチェックを行う
                If Order(i) <> -1 Then
                    ' checkDate is called only for fully entered rows. A non-zero return rejects
                    ' the date and returns at once, without checking the other row.
                    If checkDate(pnl_Date.Controls("cmb_year_" & CStr(i)).Text, pnl_Date.Controls("cmb_month_" & CStr(i)).Text, pnl_Date.Controls("cmb_day_" & CStr(i)).Text) <> 0 Then
                        ErrMsg = ErrMsg & mItemName & "が正しくありません。" & vbCrLf
                        Return ErrMsg
                    End If
                Else
                    'エラー時に不要なエラーメッセージを表示させないための処理
                    If flg_Error = False Then
                        flg_Error = True
                    Else
                        ErrMsg = ErrMsg & mItemName & "が入力されていません。" & vbCrLf
                        Return ErrMsg
                    End If
                End If
            Else
                '年月日による指定を行っていない時
                If pnl_Date.Controls("cmb_year_" & CStr(i)).Text = "" And pnl_Date.Controls("cmb_month_" & CStr(i)).Text = "" And pnl_Date.Controls("cmb_day_" & CStr(i)).Text = "" Then
                    '選択されていない場合、エラー
                    If flg_Error = False Then
                        flg_Error = True
                    Else
                        ErrMsg = ErrMsg & mItemName & "が入力されていません。" & vbCr
                        Return ErrMsg
                    End If
                ElseIf Order(i) <> -1 Then
                    '条件が選択されている場合条件が選択できる条件かどうかをチェックする
                    If pnl_Date.Controls("cmb_year_" & CStr(i)).Text <> "" And pnl_Date.Controls("cmb_day_" & CStr(i)).Text <> "" Then
                        ' Year and day without a month is rejected whatever the condition. These
                        ' messages do not return, so the second row and the equality check can add
                        ' more text.
                        ErrMsg = ErrMsg & mItemName & "が正しくありません。" & vbCrLf
                    ElseIf pnl_Date.Controls("cmb_month_" & CStr(i)).Text <> "" And pnl_Date.Controls("cmb_day_" & CStr(i)).Text <> "" Then
                        '月日のみ指定している場合、以前・以降を選択しているとエラー
                        If CType(pnl_Date.Controls("cmb_Date_Condition" & CStr(i)), ComboBox).SelectedIndex > 1 Then
                            ' For month and day, month only or day only, 以前/以降 (indices 2–3) is
                            ' rejected and an equality test is accepted. Year with month, or year
                            ' alone, matches none of these branches and is accepted with any
                            ' condition.
                            ErrMsg = ErrMsg & mItemName & "が正しくありません。" & vbCrLf
                        End If
                    ElseIf pnl_Date.Controls("cmb_year_" & CStr(i)).Text = "" And pnl_Date.Controls("cmb_day_" & CStr(i)).Text = "" Then
                        '月のみ指定している場合、以前・以降を選択しているとエラー
                        If CType(pnl_Date.Controls("cmb_Date_Condition" & CStr(i)), ComboBox).SelectedIndex > 1 Then
                            ErrMsg = ErrMsg & mItemName & "が正しくありません。" & vbCrLf
                        End If
                    ElseIf pnl_Date.Controls("cmb_year_" & CStr(i)).Text = "" And pnl_Date.Controls("cmb_month_" & CStr(i)).Text = "" Then
                        '日のみ指定している場合、以前・以降を選択しているとエラー
                        If CType(pnl_Date.Controls("cmb_Date_Condition" & CStr(i)), ComboBox).SelectedIndex > 1 Then
                            ErrMsg = ErrMsg & mItemName & "が正しくありません。" & vbCrLf
                        End If
                    End If
                Else
                    '条件がない場合
                    If flg_Error = False Then
                        flg_Error = True
                    Else
                        ErrMsg = ErrMsg & mItemName & "が入力されていません。" & vbCr
                        Return ErrMsg
                    End If
                End If
            End If
            i += 1
        Loop
        '開始と終了のそれぞれの条件がともに選択されている場合、等しい(等しくない)は選択できない。
        If ((Order(1) >= 0 And Order(1) <= 1 And Order(2) <> -1) Or (Order(2) >= 0 And Order(2) <= 1 And Order(1) <> -1)) Then
            ' The rows may be combined only when neither uses an equality test. For example,
            ' Order(1)=2 (以前) with Order(2)=3 (以降) passes, while Order(1)=0 with Order(2)=3 adds
            ' this message; a row at -1 never triggers it.
            ErrMsg &= "「等しい(等しくない)」を選択した場合は、" & vbCrLf & "いずれか1つのみ指定してください。"
            Return ErrMsg
        Else
            Return ErrMsg
        End If

    End Function


    '==================================================
    '   概要：金額入力チェック処理
    '   機能：金額入力チェック処理実行
    '--------------------------------------------------
    '   戻り値：エラーメッセージ
    '   引数：
    '--------------------------------------------------
    '   備考：
    '==================================================
    Private Function CheckRangeKingaku() As String
        Dim ErrMsg As String = ""
        Dim i As Integer = 1
        Dim Order(0) As Integer
        ' Here flg_Error means at least one amount was typed, so "not entered" is added only when
        ' both boxes are empty.
        Dim flg_Error As Boolean = False
        Do While i < 3
            ReDim Preserve Order(i)
            Order(i) = CType(pnl_Money.Controls("cmb_Money_Condition" & CStr(i)), ComboBox).SelectedIndex
            '入力値のチェックを行う
            If pnl_Money.Controls("txt_order_money_" & CStr(i)).Text <> "" Then
                '文字列に数値以外の文字がある場合エラー
                flg_Error = True
                ' A non-zero result from isNumericWithMinus rejects the text. The message names
                ' 受注金額累計 instead of mItemName, and checking continues, so both rows can add it.
                If isNumericWithMinus(pnl_Money.Controls("txt_order_money_" & CStr(i)).Text) <> 0 Then
                    ErrMsg &= "受注金額累計は半角数字のみ入力可能です。" & vbCrLf
                End If
            End If
            i += 1
        Loop
        If flg_Error = False Then
            ErrMsg = ErrMsg & mItemName & "が入力されていません。" & vbCr
        End If
        '開始と終了のそれぞれの条件がともに選択されている場合、等しい(等しくない)は選択できない。
        If ((Order(1) >= 2 And Order(1) <= 3 And Order(2) <> -1) Or (Order(2) >= 2 And Order(2) <= 3 And Order(1) <> -1)) Then
            ' Equality entries are at 2–3 in the amount list, so this test uses 2..3 where the
            ' date and 年度 checks use 0..1.
            ErrMsg &= "「等しい(等しくない)」を選択した場合は、" & vbCrLf & "いずれか1つのみ指定してください。"
            Return ErrMsg
        Else
            Return ErrMsg
        End If

    End Function

    '==================================================
    '   概要：年度入力チェック処理
    '   機能：年度入力チェック処理実行
    '--------------------------------------------------
    '   戻り値：エラーメッセージ
    '   引数：
    '--------------------------------------------------
    '   備考：
    '==================================================
    Private Function CheckRangeNendo() As String
        Dim ErrMsg As String = ""
        Dim i As Integer = 1
        Dim Order(0) As Integer
        Dim flg_Error As Boolean = False
        Do While i < 3
            ReDim Preserve Order(i)
            Order(i) = CType(pnl_Nendo.Controls("cmb_Nendo_Condition" & CStr(i)), ComboBox).SelectedIndex
            '入力値のチェックを行う
            If pnl_Nendo.Controls("cmb_nendo_" & CStr(i)).Text <> "" Then
                ' 年度 values come from the fixed year list, so only presence is checked; at least
                ' one row must have a year.
                flg_Error = True
            End If
            i += 1
        Loop
        If flg_Error = False Then
            ErrMsg = ErrMsg & mItemName & "が入力されていません。" & vbCr
        End If
        '開始と終了のそれぞれの条件がともに選択されている場合、等しい(等しくない)は選択できない。
        If ((Order(1) >= 0 And Order(1) <= 1 And Order(2) <> -1) Or (Order(2) >= 0 And Order(2) <= 1 And Order(1) <> -1)) Then
            ' Same rule as dates, with 0..1 as the equality entries. For example, Order(1)=1
            ' (に等しくない) with Order(2)=2 (以前) adds the message.
            ErrMsg &= "「等しい(等しくない)」を選択した場合は、" & vbCrLf & "いずれか1つのみ指定してください。"
            Return ErrMsg
        Else
            Return ErrMsg
        End If
    End Function

End Class
