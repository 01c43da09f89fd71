' Builds the subcontractor part of a search form, where up to four checkbox rows each pick a field
' (construction name, gyousyu, trader, person or phone), a match condition and a value. Each
' checked row becomes a readable condition line and an SQL AND fragment. setSubcontractoritems
' rebuilds a row's condition list and shows only the editor for the chosen field, and
' checkSubcontractor reports whether that editor holds a value. setSubcontractorCondition passes
' the checked rows through setSubcontractorCond and appends the results to txt_SearchCondition and
' txt_searchSQL. Field and condition indexes must stay aligned between setSubcontractoritems and
' setSubcontractorCond, and the diagnosis checkbox handlers enable or disable their rows.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports ActiveReports.Document
Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    ' UPDATE 2014/01/24 START
    Private Sub setSubcontractorItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        ' Enables or disables every editor of row itemNumber at once, including editors for fields
        ' not currently chosen, so a row's hidden controls also follow its checkbox. Controls are
        ' found by name inside grp_subcontractor; a name that is not there yields Nothing, the
        ' assignment then throws, and control lands in the Catch below.
        Try
            Me.grp_subcontractor.Controls("txt_subcontractor_construction_" & itemNumber).Enabled = value
            Me.grp_subcontractor.Controls("cmb_subcontractor_gyousyu_" & itemNumber).Enabled = value
            Me.grp_subcontractor.Controls("cmb_subcontractor_trader_" & itemNumber).Enabled = value
            Me.grp_subcontractor.Controls("txt_subcontractor_person_" & itemNumber).Enabled = value
            Me.grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Enabled = value
            Me.grp_subcontractor.Controls("lbl_subcontractor_phone_top_" & itemNumber).Enabled = value
            Me.grp_subcontractor.Controls("txt_subcontractor_phone_middle_" & itemNumber).Enabled = value
            Me.grp_subcontractor.Controls("lbl_subcontractor_phone_middle_" & itemNumber).Enabled = value
            Me.grp_subcontractor.Controls("txt_subcontractor_phone_bottom_" & itemNumber).Enabled = value

        Catch ex As Exception
            ' A failure is logged with its stack trace and reported with message code 90001, and
            ' then End stops the whole application, so the caller never gets control back.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 検索SQL作成処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setSubcontractorCondition()
        ' Handles rows 1 to 4 in order; each checked row appends one display line and one SQL
        ' line, so the two text boxes grow in step.
        Try
            Dim sSearchCondValue As String
            Dim sBindDate As String
            Dim sSQLValue As String

            ' These buffers are shared by all four rows, and setSubcontractorCond overwrites
            ' inputValue and searchSQL through ByRef on each call.
            sSearchCondValue = ""
            sSQLValue = ""
            sBindDate = ""

            If chk_subcontractor1.Checked = True Then
                ' The function's return value is dropped here and only the ByRef outputs are used:
                ' sSearchCondValue receives the entered value and sSQLValue the AND fragment.
                Call setSubcontractorCond(1, cmb_subcontractor1.SelectedIndex, cmb_subcontractor_Condition1.SelectedIndex, sSearchCondValue, sSQLValue)

                ' The display line is the prefix, the field combo text, the entered value and the
                ' condition text; for example, entered value ABC with condition を含む gives a line
                ' ending in ABCを含む plus a line break.
                sBindDate = "協力会社情報：" & cmb_subcontractor1.Text & sSearchCondValue & cmb_subcontractor_Condition1.Text & vbCrLf
                ' If the exact same display line is already present, neither box changes, so the
                ' same condition added twice appears only once in both the display and the SQL.
                If InStr(Me.txt_SearchCondition.Text, sBindDate) = 0 Then
                    Me.txt_SearchCondition.Text = Me.txt_SearchCondition.Text & sBindDate
                    ' Each fragment starts with " AND", so the lines can follow an existing WHERE
                    ' clause, and the line break keeps one fragment per line.
                    Me.txt_searchSQL.Text = Me.txt_searchSQL.Text & sSQLValue & vbCrLf
                End If
            End If

            ' Rows 2 to 4 repeat row 1 with their own checkbox and combos; the duplicate check
            ' also covers lines added by earlier rows.
            If chk_subcontractor2.Checked = True Then
                Call setSubcontractorCond(2, cmb_subcontractor2.SelectedIndex, cmb_subcontractor_Condition2.SelectedIndex, sSearchCondValue, sSQLValue)

                sBindDate = "協力会社情報：" & cmb_subcontractor2.Text & sSearchCondValue & cmb_subcontractor_Condition2.Text & vbCrLf
                If InStr(Me.txt_SearchCondition.Text, sBindDate) = 0 Then
                    Me.txt_SearchCondition.Text = Me.txt_SearchCondition.Text & sBindDate
                    Me.txt_searchSQL.Text = Me.txt_searchSQL.Text & sSQLValue & vbCrLf
                End If
            End If

            If chk_subcontractor3.Checked = True Then
                Call setSubcontractorCond(3, cmb_subcontractor3.SelectedIndex, cmb_subcontractor_Condition3.SelectedIndex, sSearchCondValue, sSQLValue)

                sBindDate = "協力会社情報：" & cmb_subcontractor3.Text & sSearchCondValue & cmb_subcontractor_Condition3.Text & vbCrLf
                If InStr(Me.txt_SearchCondition.Text, sBindDate) = 0 Then
                    Me.txt_SearchCondition.Text = Me.txt_SearchCondition.Text & sBindDate
                    Me.txt_searchSQL.Text = Me.txt_searchSQL.Text & sSQLValue & vbCrLf
                End If
            End If

            If chk_subcontractor4.Checked = True Then
                Call setSubcontractorCond(4, cmb_subcontractor4.SelectedIndex, cmb_subcontractor_Condition4.SelectedIndex, sSearchCondValue, sSQLValue)

                sBindDate = "協力会社情報：" & cmb_subcontractor4.Text & sSearchCondValue & cmb_subcontractor_Condition4.Text & vbCrLf
                If InStr(Me.txt_SearchCondition.Text, sBindDate) = 0 Then
                    Me.txt_SearchCondition.Text = Me.txt_SearchCondition.Text & sBindDate
                    Me.txt_searchSQL.Text = Me.txt_searchSQL.Text & sSQLValue & vbCrLf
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
    ''' 検索SQL作成処理
    ''' </summary>
    ''' <param name="itemNumber">項目Index</param>
    ''' <param name="selectindex">項目の選択</param>
    ''' <param name="conditionindex">項目の条件のIndex</param>
    ''' <param name="inputValue">入力された検索文字</param>
    ''' <param name="searchSQL">検索SQL</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function setSubcontractorCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, _
                                       ByRef inputValue As String, ByRef searchSQL As String) As String
        ' Maps the field index (0 construction name, 1 gyousyu, 2 trader, 3 person, 4 phone) and
        ' the condition index to one SQL fragment in searchSQL, and puts the value read from that
        ' row's editor in inputValue. The condition indexes follow the order in which
        ' setSubcontractoritems adds items to the condition combo.
        Try
            Dim sConcatInputValue As String

            sConcatInputValue = ""

            ' For text fields, conditions 0 to 7 are pairs of positive and negated forms:
            ' contains, equals, starts with and ends with. The LIKE forms add % on each side that
            ' is open.
            If selectindex = 0 Then
                inputValue = Me.grp_subcontractor.Controls("txt_subcontractor_construction_" & itemNumber).Text
                If conditionindex = 0 Then
                    ' LIKE values go through escapeStrForLikeSearch and carry ESCAPE '#', which
                    ' makes '#' the escape character in the pattern; the = and <> forms use
                    ' escapeStr instead.
                    searchSQL = " AND est.CONSTRUCTION_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    ' An exact match compares the whole column, so value ABC must equal
                    ' est.CONSTRUCTION_NAME completely.
                    searchSQL = " AND est.CONSTRUCTION_NAME = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    ' Starts with: the escaped value is followed by %, so only the beginning of
                    ' the column has to match.
                    searchSQL = " AND est.CONSTRUCTION_NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    ' Ends with: % comes before the escaped value, so only the end of the column
                    ' has to match.
                    searchSQL = " AND est.CONSTRUCTION_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 1 Then
                ' Gyousyu is read from the combo's Text, so a typed value counts as well as a
                ' picked one. It supports only equals (0) and not equals (1), matching the two
                ' items setSubcontractoritems lists for this field.
                inputValue = Me.grp_subcontractor.Controls("cmb_subcontractor_gyousyu_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND subcon.GYOUSYU = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND subcon.GYOUSYU <> '" & escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 2 Then
                ' The trader value also comes from a combo's Text and uses the same eight
                ' conditions, against subcon.SUBCONTRACTOR_NAME.
                inputValue = Me.grp_subcontractor.Controls("cmb_subcontractor_trader_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 3 Then
                ' Person uses the same eight text conditions, against subcon.PERSON.
                inputValue = Me.grp_subcontractor.Controls("txt_subcontractor_person_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND subcon.PERSON LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND subcon.PERSON NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND subcon.PERSON = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND subcon.PERSON <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND subcon.PERSON LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND subcon.PERSON NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND subcon.PERSON LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND subcon.PERSON NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 4 Then
                ' For phone, inputValue is the three parts joined by hyphens; for example, 03,
                ' 1234 and 5678 give 03-1234-5678, which is what the display line shows.
                inputValue = Me.grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Text
                inputValue = inputValue & "-"
                inputValue = inputValue & Me.grp_subcontractor.Controls("txt_subcontractor_phone_middle_" & itemNumber).Text
                inputValue = inputValue & "-"
                inputValue = inputValue & Me.grp_subcontractor.Controls("txt_subcontractor_phone_bottom_" & itemNumber).Text

                Dim sPhone As String
                sPhone = ""
                ' sConcatInputValue becomes the phone pattern: the three parts joined by a
                ' separator that depends on the condition.
                sConcatInputValue = Me.grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Text
                ' Contains and not contains (0, 1) use %-% so each part may sit among other
                ' digits: 03, 1234, 5678 give 03%-%1234%-%5678. Equals and not equals (2, 3) use a
                ' plain hyphen, giving 03-1234-5678, and starts with (4) uses %-, giving
                ' 03%-1234%-5678.
                If conditionindex = 0 Or conditionindex = 1 Then
                    sConcatInputValue = sConcatInputValue & "%-%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Then
                    sConcatInputValue = sConcatInputValue & "-"
                ElseIf conditionindex = 4 Then
                    sConcatInputValue = sConcatInputValue & "%-"
                End If

                sConcatInputValue = sConcatInputValue & Me.grp_subcontractor.Controls("txt_subcontractor_phone_middle_" & itemNumber).Text
                If conditionindex = 0 Or conditionindex = 1 Then
                    sConcatInputValue = sConcatInputValue & "%-%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Then
                    sConcatInputValue = sConcatInputValue & "-"
                ElseIf conditionindex = 4 Then
                    sConcatInputValue = sConcatInputValue & "%-"
                End If

                sConcatInputValue = sConcatInputValue & Me.grp_subcontractor.Controls("txt_subcontractor_phone_bottom_" & itemNumber).Text
                ' Single quotes are doubled so the value stays inside the SQL string literal; the
                ' phone fragments carry no ESCAPE clause.
                sPhone = Replace(sConcatInputValue, "'", "''")

                ' Condition 0 wraps the pattern in % at both ends, so 03%-%1234%-%5678 becomes
                ' LIKE '%03%-%1234%-%5678%'. Condition 4 adds % only at the end: LIKE
                ' '03%-1234%-5678%'.
                If conditionindex = 0 Then
                    searchSQL = " AND subcon.PHONE LIKE '%" & sPhone & "%'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND subcon.PHONE NOT LIKE '%" & sPhone & "%'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND subcon.PHONE = '" & sPhone & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND subcon.PHONE <> '" & sPhone & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND subcon.PHONE LIKE '" & sPhone & "%'"
                End If
            End If

            ' The return value is the phone pattern for field 4 and an empty string for the other
            ' fields.
            setSubcontractorCond = sConcatInputValue
            Exit Function

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

    ''' <summary>
    ''' 条件項目設定処理
    ''' </summary>
    ''' <param name="itemNumber">項目のIndex</param>
    ''' <param name="selectindex">項目の選択</param>
    ''' <remarks></remarks>
    Private Sub setSubcontractoritems(ByVal itemNumber As Integer, ByVal selectindex As Integer)
        ' Rebuilds the condition combo of row itemNumber to fit the chosen field, then shows only
        ' that field's editor, cleared and placed at the row's position.
        Dim cmb_condition As ComboBox
        Dim intAddItemNo As Integer
        Dim point As New Point

        Try
            ' Rows are 20 pixels apart: row 1 sits at Y 16 and row 3 at 16 + 40 = 56. Only rows 1
            ' to 4 get an offset.
            If itemNumber = 1 Then
                intAddItemNo = 0
            ElseIf itemNumber = 2 Then
                intAddItemNo = 20
            ElseIf itemNumber = 3 Then
                intAddItemNo = 40
            ElseIf itemNumber = 4 Then
                intAddItemNo = 60
            End If

            ' Controls returns a Control, and assigning it to a ComboBox compiles only because
            ' Option Strict is Off; the conversion happens at run time.
            cmb_condition = Me.grp_subcontractor.Controls("cmb_subcontractor_Condition" & itemNumber)

            'Conditionの設定
            With cmb_condition
                ' Clearing first leaves only the current field's conditions, and the order in
                ' which they are added must match the condition branches in setSubcontractorCond.
                .Items.Clear()

                ' Construction name, trader and person share the eight text conditions. Gyousyu
                ' lists only equals and not equals (indexes 0 and 1) and phone lists the first
                ' five (0 to 4), matching what setSubcontractorCond handles for them. Setting
                ' SelectedIndex to 0 resets every field change to the first condition.
                If selectindex = 0 Or selectindex = 3 Or selectindex = 2 Then
                    'テキストの場合
                    .Items.Add("を含む")
                    .Items.Add("を含まない")
                    .Items.Add("である")
                    .Items.Add("でない")
                    .Items.Add("で始まる")
                    .Items.Add("で始まらない")
                    .Items.Add("で終わる")
                    .Items.Add("で終わらない")
                    .SelectedIndex = 0
                ElseIf selectindex = 1 Then
                    .Items.Add("である")
                    .Items.Add("でない")
                    .SelectedIndex = 0
                ElseIf selectindex = 4 Then
                    .Items.Add("を含む")
                    .Items.Add("を含まない")
                    .Items.Add("である")
                    .Items.Add("でない")
                    .Items.Add("で始まる")
                    .SelectedIndex = 0
                End If

            End With

            ' The row's editors are first passed to setSubcontractorItemVisible with False. Then
            ' only the chosen field's editor is placed at X 126 and shown, so all field editors of
            ' a row share one spot.
            Call setSubcontractorItemVisible(itemNumber, False)

            If selectindex = 0 Then
                point.X = 126
                point.Y = 16 + intAddItemNo
                Me.grp_subcontractor.Controls("txt_subcontractor_construction_" & itemNumber).Location = point
                ' The text is cleared so a value typed for one field does not carry over when the
                ' row switches to another field.
                Me.grp_subcontractor.Controls("txt_subcontractor_construction_" & itemNumber).Text = ""
                Me.grp_subcontractor.Controls("txt_subcontractor_construction_" & itemNumber).Visible = True

            ElseIf selectindex = 1 Then
                point.X = 126
                point.Y = 16 + intAddItemNo
                Me.grp_subcontractor.Controls("cmb_subcontractor_gyousyu_" & itemNumber).Location = point
                Me.grp_subcontractor.Controls("cmb_subcontractor_gyousyu_" & itemNumber).Text = ""
                Me.grp_subcontractor.Controls("cmb_subcontractor_gyousyu_" & itemNumber).Visible = True

            ElseIf selectindex = 2 Then
                point.X = 126
                point.Y = 16 + intAddItemNo
                Me.grp_subcontractor.Controls("cmb_subcontractor_trader_" & itemNumber).Location = point
                Me.grp_subcontractor.Controls("cmb_subcontractor_trader_" & itemNumber).Text = ""
                Me.grp_subcontractor.Controls("cmb_subcontractor_trader_" & itemNumber).Visible = True

            ElseIf selectindex = 3 Then
                point.X = 126
                point.Y = 16 + intAddItemNo
                Me.grp_subcontractor.Controls("txt_subcontractor_person_" & itemNumber).Location = point
                Me.grp_subcontractor.Controls("txt_subcontractor_person_" & itemNumber).Text = ""
                Me.grp_subcontractor.Controls("txt_subcontractor_person_" & itemNumber).Visible = True

            ElseIf selectindex = 4 Then
                ' Phone layout: three text boxes at X 126, 190 and 254, 64 pixels apart, with
                ' separator labels at 174 and 238 between them, all on the row's Y.
                point.X = 126
                point.Y = 16 + intAddItemNo
                Me.grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Location = point
                Me.grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Text = ""
                Me.grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Visible = True
                point.X = 174
                point.Y = 16 + intAddItemNo
                Me.grp_subcontractor.Controls("lbl_subcontractor_phone_top_" & itemNumber).Location = point
                Me.grp_subcontractor.Controls("lbl_subcontractor_phone_top_" & itemNumber).Visible = True
                point.X = 190
                point.Y = 16 + intAddItemNo
                Me.grp_subcontractor.Controls("txt_subcontractor_phone_middle_" & itemNumber).Location = point
                Me.grp_subcontractor.Controls("txt_subcontractor_phone_middle_" & itemNumber).Text = ""
                Me.grp_subcontractor.Controls("txt_subcontractor_phone_middle_" & itemNumber).Visible = True
                point.X = 238
                point.Y = 16 + intAddItemNo
                Me.grp_subcontractor.Controls("lbl_subcontractor_phone_middle_" & itemNumber).Location = point
                Me.grp_subcontractor.Controls("lbl_subcontractor_phone_middle_" & itemNumber).Visible = True
                point.X = 254
                point.Y = 16 + intAddItemNo
                Me.grp_subcontractor.Controls("txt_subcontractor_phone_bottom_" & itemNumber).Location = point
                Me.grp_subcontractor.Controls("txt_subcontractor_phone_bottom_" & itemNumber).Text = ""
                Me.grp_subcontractor.Controls("txt_subcontractor_phone_bottom_" & itemNumber).Visible = True
            End If
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 入力チェック処理
    ''' </summary>
    ''' <param name="itemNumber">項目のIndex</param>
    ''' <param name="selectindex">項目の選択</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function checkSubcontractor(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String
        ' Returns an empty string when the chosen field's editor has a value; otherwise it returns
        ' a one-line message naming the field and ending in a line break, so messages from several
        ' rows can be joined.
        Try
            Dim sReturnValue As String

            sReturnValue = ""

            If selectindex = 0 Then
                If Me.grp_subcontractor.Controls("txt_subcontractor_construction_" & itemNumber).Text = "" Then
                    sReturnValue = sReturnValue & "工事名" & "が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 1 Then
                If Me.grp_subcontractor.Controls("cmb_subcontractor_gyousyu_" & itemNumber).Text = "" Then
                    sReturnValue = sReturnValue & "業種" & "が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 2 Then
                If Me.grp_subcontractor.Controls("cmb_subcontractor_trader_" & itemNumber).Text = "" Then
                    sReturnValue = sReturnValue & "施工業者" & "が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 3 Then
                If Me.grp_subcontractor.Controls("txt_subcontractor_person_" & itemNumber).Text = "" Then
                    sReturnValue = sReturnValue & "施工担当者" & "が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 4 Then
                ' Phone counts as missing only when all three parts are empty, so one filled part
                ' passes; for example, only 03 with contains gives the pattern 03%-%%-%.
                If Me.grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Text = "" And _
                    Me.grp_subcontractor.Controls("txt_subcontractor_phone_middle_" & itemNumber).Text = "" And _
                    Me.grp_subcontractor.Controls("txt_subcontractor_phone_bottom_" & itemNumber).Text = "" Then
                    sReturnValue = sReturnValue & "電話番号" & "が入力されていません。" & vbCrLf
                End If

            End If

            checkSubcontractor = sReturnValue
            Exit Function

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function
    ' UPDATE 2014/01/24 END

    ' UPDATE 2010.04.02 START
    Private Sub chk_diagnosis1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_diagnosis1.CheckedChanged
        ' Each diagnosis checkbox enables or disables its row's field combo and condition combo,
        ' and passes the same state with its row number to setDiagnosisItemEnable; rows 2 to 4
        ' below repeat this.
        cmb_diagnosis1.Enabled = chk_diagnosis1.Checked
        cmb_diagnosis_Condition1.Enabled = chk_diagnosis1.Checked
        Call setDiagnosisItemEnable(1, chk_diagnosis1.Checked)
    End Sub

    Private Sub chk_diagnosis2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_diagnosis2.CheckedChanged
        cmb_diagnosis2.Enabled = chk_diagnosis2.Checked
        cmb_diagnosis_Condition2.Enabled = chk_diagnosis2.Checked
        Call setDiagnosisItemEnable(2, chk_diagnosis2.Checked)
    End Sub

    Private Sub chk_diagnosis3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_diagnosis3.CheckedChanged
        cmb_diagnosis3.Enabled = chk_diagnosis3.Checked
        cmb_diagnosis_Condition3.Enabled = chk_diagnosis3.Checked
        Call setDiagnosisItemEnable(3, chk_diagnosis3.Checked)
    End Sub

    Private Sub chk_diagnosis4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_diagnosis4.CheckedChanged
        cmb_diagnosis4.Enabled = chk_diagnosis4.Checked
        cmb_diagnosis_Condition4.Enabled = chk_diagnosis4.Checked
        Call setDiagnosisItemEnable(4, chk_diagnosis4.Checked)
    End Sub
    ' UPDATE 2010.04.02 END

End Class
