' Turns two search conditions into a single Japanese summary line for dates, amounts and fiscal
' years, and fills the year and operator combo boxes on the search-condition tab. Each Disp*Range
' function reads conditions 1 and 2 from indices 1 and 2 of its arrays, with con holding an
' operator code per condition and -1 for an unchosen side. If either side is an equality test, it
' lists both conditions one after the other. Otherwise it orders the two values and joins them
' with "～" into an open or closed range. SetHiddenCombo fixes the operator codes through the order
' of its items, and SetComboFirst fills the year lists.
Option Explicit On

Imports System.Windows.Forms
Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード"

#End Region

    '------------------------------------------------------------------------------
    ' ﾒｿｯﾄﾞ名  :  DispDateRange
    ' 機能     :  「～から～まで」をセットする
    ' 戻り値   :  String        表示文字列
    ' 備考     :  con()        ｺﾝﾎﾞﾎﾞｯｸｽ選択項目のインデックスを格納してある - idx(0-2)
    '          <   item1()     条件1の年　　　　　　　　　　　　　　　 ″
    '          <   item2()     条件1の月　　　　　　　　　　　　　　　 ″
    '          <   item3()     条件1の日　　　　　　　　　　　　　　　 ″
    '------------------------------------------------------------------------------
    Private Function DispDateRange(ByVal con() As Integer, _
                                   ByVal item1() As String, _
                                   ByVal item2() As String, _
                                   ByVal item3() As String) As String


        ' ymd holds a sortable "year/month/day" key per condition and dateText the displayed 年月日
        ' text; index 0 of these and of every parameter array is never read.
        Dim ymd(2) As String
        Dim str As String
        Dim dateText(2) As String
        Dim fg As Boolean

        str = ""
        fg = False

        ' con codes follow the date combo order from SetHiddenCombo: 0 に等しい, 1 に等しくない, 2 以前, 3 以降,
        ' -1 nothing chosen. Either side being 0 or 1 lists both conditions in turn instead of
        ' building a range.
        If con(1) = 0 Or _
            con(1) = 1 Or _
            con(2) = 0 Or _
            con(2) = 1 Then
            '「に等しい」か「に等しくない」の場合

            For i As Integer = 1 To 2
                '年月日の表示処理
                If item1(i) <> "" Then
                    str = str & item1(i) & "年"
                    fg = True
                End If

                If item2(i) <> "" Then
                    str = str & item2(i) & "月"
                    fg = True
                End If

                If item3(i) <> "" Then
                    str = str & item3(i) & "日"
                    fg = True
                End If

                ' Only code 0 reads に等しい; every other code takes the second wording, and either
                ' label is added only when that condition has at least one date part.
                If con(i) = 0 Then
                    '「に等しい」の場合
                    If fg = True Then
                        '日付が何かセットされていれば
                        str = str & " に等しい"
                    End If

                Else
                    '「に等しくない」の場合
                    If fg = True Then
                        '日付が何かセットされていれば
                        str = str & " に等しくない"
                    End If
                End If

                ' fg is cleared so the second condition's label depends only on its own date
                ' parts.
                fg = False
            Next

        Else
            '「以前」か「以降」のどちらか一方または両方の場合

            Dim DispDate1 As Integer
            Dim DispDate2 As Integer
            ymd(1) = ""
            ymd(2) = ""
            dateText(1) = ""
            dateText(2) = ""

            '条件1のデータを所定の形に整形する
            '例： 年月日 → 2005/02/28　年月  → 2005/02/01　年 → 2005/01/01
            If con(1) <> -1 Then
                ' A missing month or day becomes "01" only for ordering. The shown text in dateText
                ' leaves them out, so year 2005 alone orders as "2005/01/01" but shows "2005年".
                ymd(1) = ymd(1) & item1(1) & "/"
                ymd(1) = ymd(1) & IIf(item2(1) = "", "01", item2(1)) & "/"
                ymd(1) = ymd(1) & IIf(item3(1) = "", "01", item3(1))

                dateText(1) = dateText(1) & item1(1) & "年"
                dateText(1) = dateText(1) & IIf(item2(1) = "", "", item2(1) & "月")
                dateText(1) = dateText(1) & IIf(item3(1) = "", "", item3(1) & "日")
            End If

            '条件2のデータを所定の形に整形する
            '例： 年月日 → 2005/02/28　年月  → 2005/02/01　年 → 2005/01/01
            If con(2) <> -1 Then
                ymd(2) = ymd(2) & item1(2) & "/"
                ymd(2) = ymd(2) & IIf(item2(2) = "", "01", item2(2)) & "/"
                ymd(2) = ymd(2) & IIf(item3(2) = "", "01", item3(2))

                dateText(2) = dateText(2) & item1(2) & "年"
                dateText(2) = dateText(2) & IIf(item2(2) = "", "", item2(2) & "月")
                dateText(2) = dateText(2) & IIf(item3(2) = "", "", item3(2) & "日")
            End If


            ' DispDate1 indexes the condition with the earlier key and DispDate2 the later one;
            ' with one side unchosen both point at the chosen side. Two 以前 conditions show only
            ' the later date, and two 以降 conditions show only the earlier one.
            If ymd(1) = "" Then
                '条件1のコンボが「-------」の場合
                DispDate1 = 2
                DispDate2 = 2
            ElseIf ymd(2) = "" Then
                '条件2のコンボが「-------」の場合
                DispDate1 = 1
                DispDate2 = 1

            Else
                '2つのコンボにデータが登録されている場合
                Dim strcompare As Integer
                Dim intcompare As Integer

                '文字列での比較処理
                strcompare = ymd(2).CompareTo(ymd(1))
                ' A positive result means condition 2 sorts after condition 1: condition 1
                ' "2005/02/01" with condition 2 "2006/01/01" gives DispDate1 = 1 and DispDate2 =
                ' 2.
                If strcompare = 0 Then
                    '条件1と条件2の日付が等しい場合は、
                    '優先順（「が以前」が先、「が以降」はその後）で日付の前後を決定する
                    intcompare = con(2).CompareTo(con(1))
                    ' Equal dates are ordered by operator code: con(1)=2 (以前) and con(2)=3 (以降)
                    ' give intcompare 1, so condition 2 goes first and the result is "2005年 ～
                    ' 2005年"; equal codes keep condition 1 first.
                    If intcompare <= 0 Then
                        '条件1と条件2が等しいか、条件1が条件2より優先順が高い場合
                        DispDate1 = 1
                        DispDate2 = 2
                    Else
                        '条件1が条件2より優先順が低い場合
                        DispDate1 = 2
                        DispDate2 = 1
                    End If
                ElseIf strcompare > 0 Then
                    '条件1の方が日付が小さい場合
                    DispDate1 = 1
                    DispDate2 = 2
                Else
                    '条件2の方が日付が小さい場合
                    DispDate1 = 2
                    DispDate2 = 1
                End If

            End If

            ' With a single condition, 以前 puts "～" before the date and 以降 puts it after, e.g. "～
            ' 2005年2月" or "2005年2月 ～" after Trim. When both sides are unchosen, dateText(2) is empty
            ' and the result is "".
            If con(1) = -1 Or con(2) = -1 Then
                'いずれかのコンボが「-------」の場合
                If con(DispDate1) = 2 Then
                    ' con(DispDate1) is the chosen side's code here, because both indices point at
                    ' it whenever one side is -1.
                    str = str & " ～ "
                End If

                str = str & IIf(con(1) = -1, dateText(2), dateText(1))

                If con(DispDate1) = 3 Then
                    str = str & " ～ "
                End If

            Else
                '2つのコンボに選択項目が格納されている場合
                If con(1) = 2 And con(2) = 2 Then
                    '2つの条件が共に「が以前」の場合
                    str = str & " ～ " & dateText(DispDate2) & ""

                ElseIf con(1) = 3 And con(2) = 3 Then
                    '2つの条件が共に「が以降」の場合
                    str = str & dateText(DispDate1) & " ～ "

                Else
                    '2つの条件の「が以降」と「が以前」の組み合わせの場合

                    If con(DispDate1) = 2 Then
                        ' Trace of a mixed pair: condition 1 2005年 以降 and condition 2 2006年 以前
                        ' give DispDate1 = 1. The text builds as "2005年 ～  ～ 2006年", and the
                        ' Replace below turns it into "2005年 ～ 2006年". The reverse pairing (2005年
                        ' 以前, 2006年 以降) yields "～ 2005年 2006年 ～" after Trim.
                        str = str & " ～ "
                    End If

                    str = str & dateText(DispDate1)

                    If con(DispDate1) = 3 Then
                        '日付大 - (条件優先順位高)が以降	
                        str = str & " ～ "
                    End If

                    If con(DispDate2) = 2 Then
                        str = str & " ～"
                    End If

                    '日付小 - (条件優先順位低)が以前	
                    str = str & " " & dateText(DispDate2)

                    If con(DispDate2) = 3 Then
                        '日付大より大きい
                        str = str & " ～ "
                    End If

                    '重複した「～」をまとめる
                    str = str.Replace(" ～  ～ ", " ～ ")

                End If
            End If

        End If

        ' Trim drops the spaces left when " ～ " opens or closes the text.
        Return str.Trim

    End Function

    '------------------------------------------------------------------------------
    ' ﾒｿｯﾄﾞ名  :  DispMoneyRange
    ' 機能     :  金額をセットする
    ' 戻り値   :  String        表示文字列
    ' 備考     :  con()        ｺﾝﾎﾞﾎﾞｯｸｽ選択項目のインデックスを格納してある
    '          <   item1()     条件1の金額　　　　　　　　　　　　　　　 ″
    '------------------------------------------------------------------------------
    Private Function DispMoneyRange(ByVal con() As Integer, _
                                    ByVal item1() As String) As String

        Dim str As String
        Dim fg As Boolean

        str = ""
        fg = False

        ' con codes follow the amount combo order from SetHiddenCombo: 0 以上, 1 以下, 2 に等しい, 3
        ' に等しくない, -1 nothing chosen. Either side being 2 or 3 lists both conditions separately.
        If con(1) = 2 Or _
            con(1) = 3 Or _
            con(2) = 2 Or _
            con(2) = 3 Then
            '「に等しい」か「に等しくない」の場合

            For i As Integer = 1 To 2
                '金額項目表示
                If item1(i) <> "" Then
                    str = str & item1(i) & " 円"
                    fg = True
                End If

                ' Code 2 gives に等しい and any other code に等しくない, each added only when that side has
                ' an amount.
                If con(i) = 2 Then
                    '「に等しい」の場合
                    If fg = True Then
                        '金額が何かセットされていれば
                        str = str & " に等しい"
                    End If

                Else
                    '「に等しくない」の場合
                    If fg = True Then
                        '金額が何かセットされていれば
                        str = str & " に等しくない"
                    End If
                End If

                fg = False
            Next

        Else
            '「以上」か「以下」のどちらか一方または両方の場合

            Dim DispDate1 As Integer
            Dim DispDate2 As Integer

            ' Ordering checks whether the amount texts are empty, not what con holds. DispDate1
            ' indexes the smaller amount and DispDate2 the larger, and equal amounts point both at
            ' condition 1.
            If item1(1) = "" Then
                '条件1のコンボが「-------」の場合
                DispDate1 = 2
                DispDate2 = 2
            ElseIf item1(2) = "" Then
                '条件2のコンボが「-------」の場合
                DispDate1 = 1
                DispDate2 = 1

            Else
                '2つのボックスにデータが登録されている場合
                Dim intaiso As Integer
                Dim intcompare As Integer

                '数値での比較処理
                intaiso = Integer.Parse(item1(2))
                ' Both amounts must parse as Integer, or Integer.Parse throws. Comparing numbers
                ' rather than text puts 900 below 1000.
                intcompare = intaiso.CompareTo(Integer.Parse(item1(1)))
                If intcompare = 0 Then
                    '条件1と条件2の金額が等しい場合（これは発生しないが一応チェック）
                    DispDate1 = 1
                    DispDate2 = 1
                ElseIf intcompare > 0 Then
                    '条件1の方が金額が小さい場合
                    DispDate1 = 1
                    DispDate2 = 2
                Else
                    '条件2の方が金額が小さい場合
                    DispDate1 = 2
                    DispDate2 = 1
                End If

            End If

            ' A lone condition puts "～" before the amount for 1 (以下) and after it for 0 (以上), so
            ' 5000 以下 alone gives "～ 5000 円". Two 以上 conditions show the larger amount open
            ' upward, and two 以下 conditions show the smaller amount open downward.
            If con(1) = -1 Or con(2) = -1 Then
                'いずれかのボックスが「-------」の場合

                If con(DispDate1) = 1 Then
                    str = str & " ～ "
                End If

                str = str & IIf(con(1) = -1, item1(2), item1(1)) & " 円"

                If con(DispDate1) = 0 Then
                    str = str & " ～ "
                End If

            Else
                '2つのボックスに金額が登録されている場合
                If con(1) = 0 And con(2) = 0 Then
                    '2つの条件が共に「が以上」の場合
                    str = str & item1(DispDate2) & " 円 ～ "

                ElseIf con(1) = 1 And con(2) = 1 Then
                    '2つの条件が共に「が以下」の場合
                    str = str & " ～ " & item1(DispDate1) & " 円"

                Else
                    '2つの条件の「が以上」と「が以下」の組み合わせの場合

                    If con(DispDate1) = 1 Then
                        ' Trace: condition 1 1000 以上 and condition 2 5000 以下 build "  1000 円 ～  ～
                        ' 5000 円". The Replace pattern, with three trailing spaces, matches
                        ' exactly that join and leaves "1000 円 ～ 5000 円" after Trim.
                        str = str & " ～ "
                    End If

                    str = str & "  " & item1(DispDate1) & " 円"

                    If con(DispDate1) = 0 Then
                        '大きい方よりも-->[ 小さい ]
                        str = str & " ～ "
                    End If

                    If con(DispDate2) = 1 Then
                        str = str & " ～ "
                    End If

                    '小さい方よりも-->[ 大きい ]
                    str = str & "  " & item1(DispDate2) & " 円"

                    If con(DispDate2) = 0 Then
                        '大きい方よりも-->[ 小さい ]
                        str = str & " ～ "
                    End If

                    '重複した「～」をまとめる
                    str = str.Replace(" ～  ～   ", " ～ ")

                End If
            End If

        End If


        ' Trim also removes the double space placed before the first amount.
        Return str.Trim

    End Function

    '------------------------------------------------------------------------------
    ' ﾒｿｯﾄﾞ名  :  DispNendoRange
    ' 機能     :  期（年度）をセットする
    ' 戻り値   :  String        表示文字列
    ' 備考     :  con()        ｺﾝﾎﾞﾎﾞｯｸｽ選択項目のインデックスを格納してある - idx(0-2)
    '          <   item1()     条件1の期（年度）　　　　　　　　　　　　　　　 ″
    '------------------------------------------------------------------------------
    Private Function DispNendoRange(ByVal con() As Integer, ByVal item1() As String) As String

        Dim str As String
        Dim fg As Boolean

        str = ""
        fg = False

        ' Codes follow the date combo order: 0 に等しい, 1 に等しくない, 2 以前, 3 以降, -1 nothing chosen; a 0
        ' or 1 on either side lists both years separately.
        If con(1) = 0 Or _
            con(1) = 1 Or _
            con(2) = 0 Or _
            con(2) = 1 Then
            '「に等しい」か「に等しくない」の場合

            For i As Integer = 1 To 2

                If item1(i) <> "" Then
                    str = str & item1(i) & "年度"
                    fg = True
                End If

                ' As in the date version, only code 0 reads に等しい, and a label appears only when
                ' that side has a year.
                If con(i) = 0 Then
                    '「に等しい」の場合
                    If fg = True Then
                        '年度が何かセットされていれば
                        str = str & " に等しい"
                    End If

                Else
                    '「に等しくない」の場合
                    If fg = True Then
                        '年度が何かセットされていれば
                        str = str & " に等しくない"
                    End If
                End If

                fg = False
            Next

        Else
            '「以前」か「以降」のどちらか一方または両方の場合

            Dim DispDate1 As Integer
            Dim DispDate2 As Integer

            ' As in the amount version, ordering checks for empty text; DispDate1 indexes the
            ' earlier year and DispDate2 the later one.
            If item1(1) = "" Then
                '条件1のコンボが「-------」の場合
                DispDate1 = 2
                DispDate2 = 2
            ElseIf item1(2) = "" Then
                '条件2のコンボが「-------」の場合
                DispDate1 = 1
                DispDate2 = 1

            Else
                '2つのコンボにデータが登録されている場合
                Dim strcompare As Integer

                '文字列での比較処理
                strcompare = item1(2).CompareTo(item1(1))
                ' Years compare as text, which matches numeric order for strings of equal length
                ' such as four-digit years: condition 1 "2005" and condition 2 "2006" give
                ' DispDate1 = 1.
                If strcompare = 0 Then
                    '条件1と条件2の年度が等しい場合  ex)'2006年度' と '2006年度' を比較
                    DispDate1 = 1
                    DispDate2 = 1
                ElseIf strcompare > 0 Then
                    '条件1の年度が小さい場合  ex)'2006年度' と '2005年度' を比較
                    DispDate1 = 1
                    DispDate2 = 2
                Else
                    '条件2の年度が小さい場合  ex)'2005年度' と '2006年度' を比較
                    DispDate1 = 2
                    DispDate2 = 1
                End If

            End If

            ' A lone condition puts "～" before the year for 2 (以前) and after it for 3 (以降), so
            ' 2006 以降 alone gives "2006年度 ～".
            If con(1) = -1 Or con(2) = -1 Then
                'いずれかのコンボが「-------」の場合

                If con(DispDate1) = 2 Then
                    str = str & " ～ "
                End If

                str = str & IIf(con(1) = -1, item1(2), item1(1)) & "年度"

                If con(DispDate1) = 3 Then
                    str = str & " ～ "
                End If

            Else
                '2つのコンボに選択項目が格納されている場合
                If con(1) = 2 And con(2) = 2 Then
                    '2つの条件が共に「が以前」の場合
                    str = str & " ～ " & item1(DispDate2) & "年度"

                ElseIf con(1) = 3 And con(2) = 3 Then
                    '2つの条件が共に「が以降」の場合
                    str = str & item1(DispDate1) & "年度 ～ "

                Else
                    '2つの条件の「が以降」と「が以前」の組み合わせの場合

                    If con(DispDate1) = 2 Then
                        '日付大 - (条件優先順位高)が以前	
                        str = str & " ～ "
                    End If

                    ' Trace: condition 1 2005 以降 and condition 2 2006 以前 build "  2005年度 ～  ～
                    ' 2006年度". The Replace collapses the join, and Trim then gives "2005年度 ～
                    ' 2006年度".
                    str = str & "  " & item1(DispDate1) & "年度"

                    If con(DispDate1) = 3 Then
                        '日付小より大きい
                        str = str & " ～ "
                    End If

                    If con(DispDate2) = 2 Then
                        str = str & " ～ "
                    End If

                    '日付小 - (条件優先順位低)が以降
                    str = str & "  " & item1(DispDate2) & "年度"

                    If con(DispDate2) = 3 Then
                        '日付大より小さい
                        str = str & " ～ "
                    End If

                    '重複した「～」をまとめる
                    str = str.Replace(" ～  ～   ", " ～ ")

                End If
            End If

        End If

        ' Trim removes the leading double space and any trailing " ～ ".
        Return str.Trim

    End Function

    '------------------------------------------------------------------------------
    ' ﾒｿｯﾄﾞ名  :  SetComboFirst
    ' 機能     :  各コンボボックスの初期処理（日付は西暦５年分作成）
    ' 戻り値   :  
    ' 備考     :  str        コントロール名のグループ名称
    '          :  str        コントロール名のコントロール名称
    '          <  strmoji    コントロール名の文字列
    '------------------------------------------------------------------------------
    Private Sub SetComboFirst(ByVal strGroup As String, ByVal strCtl As String, ByVal intState As Integer)

        ' Controls of the tp_search_condition tab page: strGroup names a container on it, and
        ' strCtl plus a number names each combo inside that container.
        Dim groupBox As TabPage.TabPageControlCollection = Me.tp_search_condition.Controls

        '20090728 仕様№162 update start
        Dim intmemory_year As Integer '西暦確認用
        Dim intmemory_minyear As Integer '西暦最小確認用
        '20090728 仕様№162 update end

        For i As Integer = 1 To 2

            '既存データのクリア
            DirectCast(groupBox(strGroup).Controls(strCtl & CStr(i + intState)), ComboBox).Items.Clear()

            '1項目目は空白を設定
            DirectCast(groupBox(strGroup).Controls(strCtl & CStr(i + intState)), ComboBox).Items.Add("")

            '20090728 仕様№162 update start
            Const intMin As Integer = START_YEAR

            ' Each pass fills one combo named strCtl & (i + intState). With intState 0 it fills
            ' strCtl1 and strCtl2, and with intState 2 it fills strCtl3 and strCtl4. Each list is
            ' cleared and starts with a blank entry.
            With Microsoft.VisualBasic.Now()

                ' The top year is the current year shifted by ADD_YEAR, read from the clock on
                ' each call.
                intmemory_year = .Year + ADD_YEAR

                ' Years are added newest first, down to START_YEAR inclusive; if START_YEAR is
                ' above the top year, Step -1 adds none. Years go in as Integer values after the
                ' blank String entry, so a chosen year sits at index 1 or higher.
                For intmemory_minyear = intmemory_year To intMin Step -1
                    DirectCast(groupBox(strGroup).Controls(strCtl & CStr(i + intState)), ComboBox).Items.Add(intmemory_minyear)
                Next intmemory_minyear

            End With
            '20090728 仕様№162 update end

        Next

    End Sub

    '------------------------------------------------------------------------------
    ' ﾒｿｯﾄﾞ名  :  SetHiddenCombo
    ' 機能     :  コンボボックスの設定（隠れ文字分のコンボ作成）
    ' 戻り値   :  
    ' 備考     :  ctl    コントロールを設定する
    '          :  dataKbn  ０：期，日付 １：金額
    '          :  ctlName  コントロール名
    '          :  intState 汎用カウンター
    '------------------------------------------------------------------------------
    Private Sub SetHiddenCombo(ByVal ctl As Control, _
                               ByVal dataKbn As Integer, _
                               ByVal ctlName As String, _
                               Optional ByVal intState As Integer = 0)

        ' This new instance is replaced on each pass by the existing combo named ctlName & (a +
        ' intState), and that combo is the one filled.
        Dim dynaCombo As New ComboBox       '隠れくん用コンボボックス

        '期，日付用隠れコンボ
        If dataKbn = 0 Then
            For a As Integer = 1 To 2
                With dynaCombo
                    dynaCombo = DirectCast(ctl.Controls(ctlName & (a + intState).ToString), ComboBox)
                    ' Clearing first stops the items from piling up on repeated calls. Their
                    ' positions 0 to 3 are the codes DispDateRange and DispNendoRange test in con.
                    dynaCombo.Items.Clear()
                    dynaCombo.Items.Add("に等しい")
                    dynaCombo.Items.Add("に等しくない")
                    dynaCombo.Items.Add("以前")
                    dynaCombo.Items.Add("以降")
                End With
            Next

            '金額用隠れコンボ
        Else
            For a As Integer = 1 To 2
                With dynaCombo
                    dynaCombo = DirectCast(ctl.Controls(ctlName & (a + intState).ToString), ComboBox)
                    ' The amount order differs: 0 以上, 1 以下, 2 に等しい, 3 に等しくない, which are the codes
                    ' DispMoneyRange tests.
                    dynaCombo.Items.Clear()
                    dynaCombo.Items.Add("以上")
                    dynaCombo.Items.Add("以下")
                    dynaCombo.Items.Add("に等しい")
                    ' After the items are added, the first combo starts on 以上 and the second with
                    ' no selection (index -1), which the display functions treat as the unchosen
                    ' side.
                    dynaCombo.Items.Add("に等しくない")
                    '2.0.0.7(2) update start
                    '応急処置
                    dynaCombo.SelectedIndex = CType(IIf(a = 1, 0, -1), Integer)
                    '2.0.0.7(2) update end
                End With
            Next
        End If

    End Sub

End Class
