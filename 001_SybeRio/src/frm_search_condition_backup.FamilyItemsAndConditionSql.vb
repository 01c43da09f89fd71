' Builds the family-member part of a search form: for each of three condition rows, one method
' fills the operator list and shows the input control for the chosen field, and the other reads
' that control and turns the row into a SQL fragment on the fami table. Both methods use the same
' two indexes. selectindex picks the field: 0 name, 1 name kana, 2 relation, 3 birthday, 4
' generation, 5 sex, 6 living. The operator's position in the condition combo becomes
' conditionindex, so each operator list must stay in the order setFamilyCond tests it. Controls
' are found by name inside grp_family with the row number appended, and any exception is logged,
' shown as message 90001 and ends the application.
Option Strict Off
Option Explicit On 

Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

#Region "method [setFamilyitems]"
    ''' <summary>
    ''' Rebuilds one condition row after its field changes: it refills that row's operator combo,
    ''' resets the operator to the first entry, and moves the field's own editor into the row with a
    ''' default value.
    ''' </summary>
    Private Sub setFamilyitems(ByVal itemNumber As Integer, ByVal selectindex As Integer)
        Try
            Dim cmbControl As ComboBox
            Dim curPoint As Point
            Dim heitghtToAdd As Integer
            ' Rows are 20 pixels apart, so every editor in row 1, 2 or 3 lands at Y 16, 36 or 56.
            ' Any other itemNumber keeps an offset of 0.
            Select Case itemNumber
                Case 1
                    heitghtToAdd = 0
                Case 2
                    heitghtToAdd = 20
                Case 3
                    heitghtToAdd = 40
            End Select
            curPoint = New Point
            ' The lookup goes by control name, so grp_family must hold cmb_Family_Condition1 to 3
            ' and matching editors per row; a missing name yields Nothing and the next call throws
            ' into the Catch.
            cmbControl = Me.grp_family.Controls("cmb_Family_Condition" & itemNumber)
            cmbControl.Items.Clear()
            ' Text fields get eight operators in the order setFamilyCond maps to indexes 0–7:
            ' contains, not contains, equals, not equals, starts with, does not start with, ends
            ' with, does not end with.
            If selectindex = 0 Or selectindex = 1 Then
                cmbControl.Items.Add("を含む")
                cmbControl.Items.Add("を含まない")
                cmbControl.Items.Add("である")
                cmbControl.Items.Add("でない")
                cmbControl.Items.Add("で始まる")
                cmbControl.Items.Add("で始まらない")
                cmbControl.Items.Add("で終わる")
                cmbControl.Items.Add("で終わらない")
            ElseIf selectindex = 3 Then
                ' Birthday gets equals, not equals, before and after, which setFamilyCond reads as
                ' conditionindex 0 to 3.
                cmbControl.Items.Add("である")
                cmbControl.Items.Add("でない")
                cmbControl.Items.Add("より前")
                cmbControl.Items.Add("より後")
            ElseIf selectindex = 2 Or selectindex = 4 Or selectindex = 5 Or selectindex = 6 Then
                cmbControl.Items.Add("である")
                cmbControl.Items.Add("でない")
            End If
            ' For a selectindex outside 0–6 the list stays empty, so this assignment throws and
            ' control passes to the Catch.
            cmbControl.SelectedIndex = 0
            ' Called with False for the whole row before a single editor for the chosen field is
            ' positioned and made visible below.
            Call setFamilyItemVisible(itemNumber, False)
            ' Single-control editors all sit at X 126 on the row's Y; text boxes and relation and
            ' generation combos start blank.
            If selectindex = 0 Then
                curPoint.X = 126
                curPoint.Y = 16 + heitghtToAdd
                Me.grp_family.Controls("txt_Family_name_" & itemNumber).Location = curPoint
                Me.grp_family.Controls("txt_Family_name_" & itemNumber).Text = ""
                Me.grp_family.Controls("txt_Family_name_" & itemNumber).Visible = True
            ElseIf selectindex = 1 Then
                curPoint.X = 126
                curPoint.Y = 16 + heitghtToAdd
                Me.grp_family.Controls("txt_Family_name_kana_" & itemNumber).Location = curPoint
                Me.grp_family.Controls("txt_Family_name_kana_" & itemNumber).Text = ""
                Me.grp_family.Controls("txt_Family_name_kana_" & itemNumber).Visible = True
            ElseIf selectindex = 2 Then
                curPoint.X = 126
                curPoint.Y = 16 + heitghtToAdd
                Me.grp_family.Controls("cmb_Family_relation_" & itemNumber).Location = curPoint
                Me.grp_family.Controls("cmb_Family_relation_" & itemNumber).Text = ""
                Me.grp_family.Controls("cmb_Family_relation_" & itemNumber).Visible = True
            ElseIf selectindex = 3 Then
                curPoint.X = 126
                curPoint.Y = 16 + heitghtToAdd
                ' The birthday editor is three combos each followed by a label, laid left to right
                ' at X 126, 178, 194, 233, 250 and 288 on the same row Y.
                Me.grp_family.Controls("cmb_Family_birthday_year_" & itemNumber).Location = curPoint
                ' Year, month and day default to today's date.
                Me.grp_family.Controls("cmb_Family_birthday_year_" & itemNumber).Text = CStr(Now.Year)
                Me.grp_family.Controls("cmb_Family_birthday_year_" & itemNumber).Visible = True
                curPoint.X = 178
                curPoint.Y = 16 + heitghtToAdd
                Me.grp_family.Controls("lbl_Family_birthday_year_" & itemNumber).Location = curPoint
                Me.grp_family.Controls("lbl_Family_birthday_year_" & itemNumber).Visible = True
                curPoint.X = 194
                curPoint.Y = 16 + heitghtToAdd
                Me.grp_family.Controls("cmb_Family_birthday_month_" & itemNumber).Location = curPoint
                ' Month and day are zero-padded to two digits, e.g. month 3 becomes "03" while 11
                ' stays "11".
                Me.grp_family.Controls("cmb_Family_birthday_month_" & itemNumber).Text = CStr(IIf(Now.Month < 10, "0" & CStr(Now.Month), Now.Month))
                Me.grp_family.Controls("cmb_Family_birthday_month_" & itemNumber).Visible = True
                curPoint.X = 233
                curPoint.Y = 16 + heitghtToAdd
                Me.grp_family.Controls("lbl_Family_birthday_month_" & itemNumber).Location = curPoint
                Me.grp_family.Controls("lbl_Family_birthday_month_" & itemNumber).Visible = True
                curPoint.X = 250
                curPoint.Y = 16 + heitghtToAdd
                Me.grp_family.Controls("cmb_Family_birthday_day_" & itemNumber).Location = curPoint
                Me.grp_family.Controls("cmb_Family_birthday_day_" & itemNumber).Text = CStr(IIf(Now.Day < 10, "0" & CStr(Now.Day), Now.Day))
                Me.grp_family.Controls("cmb_Family_birthday_day_" & itemNumber).Visible = True
                curPoint.X = 288
                curPoint.Y = 16 + heitghtToAdd
                Me.grp_family.Controls("lbl_Family_birthday_day_" & itemNumber).Location = curPoint
                Me.grp_family.Controls("lbl_Family_birthday_day_" & itemNumber).Visible = True
            ElseIf selectindex = 4 Then
                curPoint.X = 126
                curPoint.Y = 16 + heitghtToAdd
                Me.grp_family.Controls("cmb_Family_generation_" & itemNumber).Location = curPoint
                Me.grp_family.Controls("cmb_Family_generation_" & itemNumber).Text = ""
                Me.grp_family.Controls("cmb_Family_generation_" & itemNumber).Visible = True
            ElseIf selectindex = 5 Then
                curPoint.X = 126
                curPoint.Y = 16 + heitghtToAdd
                Me.grp_family.Controls("cmb_Family_sex_" & itemNumber).Location = curPoint
                ' Sex and living default to fixed first choices rather than blank text.
                Me.grp_family.Controls("cmb_Family_sex_" & itemNumber).Text = "男"
                Me.grp_family.Controls("cmb_Family_sex_" & itemNumber).Visible = True
            ElseIf selectindex = 6 Then
                curPoint.X = 126
                curPoint.Y = 16 + heitghtToAdd
                Me.grp_family.Controls("cmb_Family_living_" & itemNumber).Location = curPoint
                Me.grp_family.Controls("cmb_Family_living_" & itemNumber).Text = "有"
                Me.grp_family.Controls("cmb_Family_living_" & itemNumber).Visible = True
            End If
        Catch ex As Exception
            ' Errors are written to the log with their stack trace, reported with message code
            ' 90001, and then End stops the whole application.
            Dim objErrLog As clsLog = New clsLog
            objErrLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region

#Region "method [setFamilyCond]"
    ''' <summary>
    ''' Turns one condition row into a SQL fragment that starts with " AND ", written to searchSQL,
    ''' and returns the raw control text through inputValue. The return value is the empty errMsg
    ''' whenever the method completes.
    ''' </summary>
    Private Function setFamilyCond _
        (ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String

        Try
            Dim errMsg As String = ""
            ' conditionindex is a String compared with Integer literals. Option Strict Off
            ' converts it numerically, so "2" matches 2, and non-numeric text throws into the
            ' Catch. When no branch matches, searchSQL keeps whatever the caller passed in.
            If selectindex = 0 Then
                inputValue = Me.grp_family.Controls("txt_Family_name_" & itemNumber).Text
                If conditionindex = 0 Then
                    ' The placement of % decides the match. For example, "ab" gives '%ab%' for
                    ' contains, 'ab%' for starts with (4 and 5) and '%ab' for ends with (6 and 7).
                    ' ESCAPE '#' makes SQL read a character after '#' literally in the pattern
                    ' built by escapeStrForLikeSearch.
                    searchSQL = " AND fami.NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND fami.NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    ' Equality carries no wildcards, so the plain escapeStr is used instead of the
                    ' LIKE escaper.
                    searchSQL = " AND fami.NAME = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND fami.NAME <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND fami.NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND fami.NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND fami.NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND fami.NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 1 Then
                inputValue = Me.grp_family.Controls("txt_Family_name_kana_" & itemNumber).Text
                If conditionindex = 0 Then
                    ' Same eight-way mapping as the name branch, applied to NAME_KANA.
                    searchSQL = " AND fami.NAME_KANA LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND fami.NAME_KANA NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND fami.NAME_KANA = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND fami.NAME_KANA <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND fami.NAME_KANA LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND fami.NAME_KANA NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND fami.NAME_KANA LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND fami.NAME_KANA NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 2 Then
                inputValue = Me.grp_family.Controls("cmb_Family_relation_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND fami.RELATION = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND fami.RELATION <> '" & escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 3 Then
                Dim yearValue As String = Me.grp_family.Controls("cmb_Family_birthday_year_" & itemNumber).Text
                Dim mnthValue As String = Me.grp_family.Controls("cmb_Family_birthday_month_" & itemNumber).Text
                Dim dayAvlue As String = Me.grp_family.Controls("cmb_Family_birthday_day_" & itemNumber).Text

                ' The returned search type decides which part of BIRTHDAY is compared with
                ' inputValue, so partial dates such as year only can be searched.
                Dim datatype As Integer = getSearchType(yearValue, mnthValue, dayAvlue, inputValue)
                If conditionindex = 0 Then
                    Select Case datatype
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_Y_M_D
                            searchSQL = " AND fami.BIRTHDAY = '" & escapeStr(inputValue) & "'"
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_Y_M
                            ' CONVERT style 111 renders BIRTHDAY as yyyy/mm/dd, and SUBSTRING from
                            ' 0 for 8 keeps the first seven characters. For example, '1980/05/17'
                            ' becomes '1980/05'.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),fami.BIRTHDAY,111),0,8) = '" & escapeStr(inputValue) & "' "
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_M_D
                            ' Characters 6 to 10 of the yyyy/mm/dd text give the month and day,
                            ' e.g. '1980/05/17' becomes '05/17'.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),fami.BIRTHDAY,111),6,5) = '" & escapeStr(inputValue) & "' "
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_Y
                            searchSQL = " AND YEAR(fami.BIRTHDAY) = '" & escapeStr(inputValue) & "' "
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_M
                            ' CInt drops zero padding so the number matches MONTH(), e.g. "05"
                            ' becomes 5. Non-numeric text throws into the Catch.
                            searchSQL = " AND MONTH(fami.BIRTHDAY) = '" & CInt(inputValue) & "' "
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_D
                            searchSQL = " AND DAY(fami.BIRTHDAY) = '" & CInt(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 1 Then
                    Select Case datatype
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_Y_M_D
                            searchSQL = " AND fami.BIRTHDAY <> '" & escapeStr(inputValue) & "'"
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_Y_M
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),fami.BIRTHDAY,111),0,8) <> '" & escapeStr(inputValue) & "' "
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_M_D
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),fami.BIRTHDAY,111),6,5) <> '" & escapeStr(inputValue) & "' "
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_Y
                            searchSQL = " AND YEAR(fami.BIRTHDAY) <> '" & escapeStr(inputValue) & "' "
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_M
                            searchSQL = " AND MONTH(fami.BIRTHDAY) <> '" & CInt(inputValue) & "' "
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_D
                            searchSQL = " AND DAY(fami.BIRTHDAY) <> '" & CInt(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 2 Then
                    Select Case datatype
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_Y_M_D
                            ' Before and after are handled only for full date, year-month and
                            ' year. For the other search types searchSQL is left as passed in. The
                            ' string comparisons of yyyy/mm text order correctly because every
                            ' part is fixed width and zero-padded.
                            searchSQL = " AND fami.BIRTHDAY < '" & escapeStr(inputValue) & "'"
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_Y_M
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),fami.BIRTHDAY,111),0,8) < '" & escapeStr(inputValue) & "' "
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_Y
                            searchSQL = " AND YEAR(fami.BIRTHDAY) < '" & escapeStr(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 3 Then
                    Select Case datatype
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_Y_M_D
                            searchSQL = " AND fami.BIRTHDAY > '" & escapeStr(inputValue) & "'"
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_Y_M
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),fami.BIRTHDAY,111),0,8) > '" & escapeStr(inputValue) & "' "
                        Case clsComValue.enmDatetimeSearchType.SEARCH_FORMAT_Y
                            searchSQL = " AND YEAR(fami.BIRTHDAY) > '" & escapeStr(inputValue) & "' "
                    End Select
                End If
            ElseIf selectindex = 4 Then
                Dim cmb_tmp As ComboBox = Me.grp_family.Controls("cmb_Family_generation_" & itemNumber)
                inputValue = cmb_tmp.Text
                ' Each generation entry spans five years counting back from the current year Y.
                ' Index 0 gives Y to Y-4 and index 2 gives Y-10 to Y-14. With no selection (index
                ' -1) the span is Y+5 to Y+1.
                Dim fromYear As String = CStr(Now.Year - cmb_tmp.SelectedIndex * 5)
                Dim toYear As String = CStr(Now.Year - cmb_tmp.SelectedIndex * 5 - 4)
                If conditionindex = 0 Then
                    ' Equals keeps GENERATION within the inclusive span from toYear up to
                    ' fromYear. The comparison is between quoted strings.
                    searchSQL = " AND fami.GENERATION <= '" & fromYear & "'"
                    searchSQL = searchSQL & " AND fami.GENERATION >= '" & toYear & "'"
                ElseIf conditionindex = 1 Then
                    ' Not equals matches either side of the span, and the parentheses keep the OR
                    ' from escaping the surrounding chain of ANDs.
                    searchSQL = " AND (fami.GENERATION > '" & fromYear & "'"
                    searchSQL = searchSQL & " OR fami.GENERATION < '" & toYear & "')"
                End If
            ElseIf selectindex = 5 Then
                inputValue = Me.grp_family.Controls("cmb_Family_sex_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND fami.SEX = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND fami.SEX <> '" & escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 6 Then
                inputValue = Me.grp_family.Controls("cmb_Family_living_" & itemNumber).Text
                ' The living choice becomes a division code: "有" maps to "1" and "無" to "0". Any
                ' other text keeps the default "0".
                Dim valueCalc As String = "0"
                If inputValue = "無" Then
                    valueCalc = "0"
                ElseIf inputValue = "有" Then
                    valueCalc = "1"
                End If
                If conditionindex = 0 Then
                    searchSQL = " AND fami.LIVING_DIV = '" & valueCalc & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND fami.LIVING_DIV <> '" & valueCalc & "'"
                End If
            End If
            ' errMsg is never changed above, so a completed call always returns an empty string.
            Return errMsg
        Catch ex As Exception
            ' Same handling as in setFamilyitems: the error is logged, message 90001 is shown, and
            ' End terminates the application.
            Dim objErrLog As clsLog = New clsLog
            objErrLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function
#End Region
End Class
