Imports System.Windows
Imports System.Windows.Forms
Imports System.ComponentModel

''' <summary>
''' TextBox that rejects typed and pasted characters the current LmitType does not allow. WndProc
''' catches the character and paste messages, and OnChar and OnPaste then decide each character
''' through HasPermitChars. Only single characters are checked, so no overall layout such as a zip
''' or phone format is enforced.
''' </summary>
<TypeConverter(GetType(PropertyDisplayConverter))> _
Public Class LimitTextBox
    Inherits TextBox

    '--------------------------------------------------------------------
    'プロパティ
    '--------------------------------------------------------------------
    ' 制限タイプの定数定義
    Enum num_LmitType As Integer
        NONE = 0            '' 制限無し
        NUMERIC = 1         '' 数字のみ
        ALPHANUM = 2        '' 英数字
        ZENKAKU_KANA = 3    '' 全角カナ
        MAIL = 4            '' メールアドレス
        DECIMAL_NUM = 5     '' 小数点数
        ZIP = 6             '' 郵便番号
        PHONE = 7           '' 電話番号
        FAX = 8             '' FAX
        MAIL_NO_SPAR = 9    '' メールアドレス(@無し)
    End Enum
    ''制限タイプの変数
    Private _LmitType As Integer
    ''制限タイプのプロパティ定義
    <PropertyDisplayName("制限タイプ")> _
    Public Property LmitType() As num_LmitType
        Get
            Return _LmitType
        End Get
        Set(ByVal value As num_LmitType)
            ' The field starts at 0, which is NONE, so nothing is filtered until a type is set.
            ' The setter keeps any value it is given. A number outside 0 to 9 makes HasPermitChars
            ' reject every printable character.
            _LmitType = value
        End Set
    End Property

    '--------------------------------------------------------------------
    'イベント定義
    'WM_CHAR イベントを無効化するためにウィンドウメッセージをフックする。
    '--------------------------------------------------------------------
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Messages are inspected before the base TextBox sees them; returning early is what
        ' suppresses the default behaviour.
        Select Case m.Msg
            Case &H102  'WM_CHAR
                Dim e As KeyPressEventArgs = New KeyPressEventArgs(ChrW(m.WParam.ToInt32))
                Me.OnChar(e)
                ' A rejected character is dropped by skipping MyBase.WndProc; an accepted one
                ' falls through to the base call below and is inserted normally.
                If e.Handled Then
                    ''抑止する場合は何もしない。
                    Return
                End If
            Case &H302  'WM_PASTE
                ' The paste message always returns here, so the base TextBox never pastes the raw
                ' clipboard text; OnPaste inserts the filtered version itself.
                Me.OnPaste(EventArgs.Empty)
                Return
        End Select

        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Control characters such as backspace pass unchecked, so editing keys keep working under
    ''' every limit type.
    ''' </summary>
    Protected Overridable Sub OnChar(ByVal e As KeyPressEventArgs)
        ' 制御文字やキーからの入力なら無条件にそのまま
        If Char.IsControl(e.KeyChar) Then
            ' 何もしない
        ElseIf Not HasPermitChars(_LmitType, e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Protected Overridable Sub OnPaste(ByVal e As System.EventArgs)

        Dim strTemp As String = CStr(Clipboard.GetData(DataFormats.Text))
        If Not strTemp Is Nothing Then
            ' Assigning SelectedText inserts at the caret and replaces any selection. With PHONE
            ' and clipboard "12a-3", 1 and 2 pass, a is dropped, and - and 3 pass, giving "12-3".
            ' If every character is dropped, the selection is simply removed.
            Me.SelectedText = GetPermitedString(_LmitType, strTemp)
        End If
    End Sub

    '--------------------------------------------------------------------
    ' 文字制限タイプを判定
    '--------------------------------------------------------------------
    Private Shared Function HasPermitChars(ByVal limitType As Integer, ByVal chTarget As Char) As Boolean
        ' Each limit type has its own block, and a character no block accepts ends at the final
        ' False.
        If limitType = num_LmitType.NONE Then
            ' 制限無し のとき
            Return True
        End If

        If limitType = num_LmitType.NUMERIC Then
            ' 0-9 のとき
            If chTarget >= "0"c And chTarget <= "9"c Then
                Return True
            End If
        End If

        If limitType = num_LmitType.DECIMAL_NUM Then
            ' 小数点数 のとき
            If chTarget >= "0"c And chTarget <= "9"c Or chTarget = "."c Then
                Return True
            End If
        End If

        If limitType = num_LmitType.ALPHANUM Then
            ' 英数字 のとき
            If chTarget >= "a"c And chTarget <= "z"c Or _
                chTarget >= "A"c And chTarget <= "Z"c Or _
                chTarget >= "0"c And chTarget <= "9"c Then
                Return True
            End If
        End If

        ' Accepts one contiguous range of full-width katakana code points plus four single code
        ' points.
        If limitType = num_LmitType.ZENKAKU_KANA Then
            ' 全角カナ のとき
            If chTarget >= ChrW(&H30A2) And chTarget <= ChrW(&H30F3) Or _
                chTarget = ChrW(&H3000) Or _
                chTarget = ChrW(&H30FC) Or _
                chTarget = ChrW(&H30A1) Or _
                chTarget = ChrW(&H30F4) Then
                Return True
            End If
        End If

        ' Only lowercase letters are allowed, here and in the next block. This block rejects @,
        ' while the MAIL_NO_SPAR block below accepts it.
        If limitType = num_LmitType.MAIL Then
            ' メールアドレス のとき
            If chTarget >= "a"c And chTarget <= "z"c Or _
               chTarget >= "0"c And chTarget <= "9"c Or _
               chTarget = "_"c Or chTarget = "-"c Or chTarget = "."c Then
                Return True
            End If
        End If

        If limitType = num_LmitType.MAIL_NO_SPAR Then
            ' メールアドレス のとき
            If chTarget >= "a"c And chTarget <= "z"c Or _
               chTarget >= "0"c And chTarget <= "9"c Or _
               chTarget = "_"c Or chTarget = "-"c Or chTarget = "."c Or _
               chTarget = "@"c Then
                Return True
            End If
        End If

        ' Zip, phone and fax share one character set: digits and hyphen.
        If limitType = num_LmitType.FAX _
            Or limitType = num_LmitType.ZIP _
            Or limitType = num_LmitType.PHONE _
            Then
            ' 郵便番号、電話番号、FAX
            If chTarget >= "0"c And chTarget <= "9"c _
                Or chTarget = "-"c Then
                Return True
            Else
            End If
        Else
        End If

        Return False
    End Function
    ''' <summary>
    ''' Appends each accepted character in order; empty input returns empty. With ALPHANUM, "a-b1"
    ''' gives "ab1".
    ''' </summary>
    Private Shared Function GetPermitedString(ByVal limitType As Integer, ByVal stTarget As String) As String
        Dim newString As String = String.Empty

        For Each ch As Char In stTarget
            If HasPermitChars(limitType, ch) Then
                newString += ch
            End If
        Next ch

        Return newString
    End Function
End Class
