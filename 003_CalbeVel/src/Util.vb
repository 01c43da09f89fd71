' Stateless helpers for screen and import code: format checks for zip codes, phone numbers, dates,
' mail, numbers and fixed choice lists, plus year arithmetic and conversions from DataRow columns
' that turn DBNull into defaults or placeholders. Most Sub checks accept a blank string, so
' optional fields pass, while the non-Sub variants are stricter. CheckTextEscape is the quoting
' step that GetNameByDataCheck uses to build SQL literals. Each method creates its own Regex or
' reads only its arguments, so calls need no set order.
Imports System.Text.RegularExpressions
Public Class Util
    Public Function GetPassword() As String
        ' The file is looked up relative to the current working directory, so a missing file fails
        ' with this exception rather than with an IO error from the reader.
        If Not IO.File.Exists("tcmsdata") Then _
            Throw New ApplicationException("パスワードがありません。")

        ' The file is read as UTF-16 (Encoding.Unicode), and only its first line is returned. The
        ' Using block closes the reader even when ReadLine throws.
        Using myFile As New IO.StreamReader("tcmsdata", System.Text.Encoding.Unicode)

            Dim xPass As String = myFile.ReadLine

            Return xPass
        End Using
    End Function
    ''' <summary>
    ''' 指定された桁で切り捨てを行う
    ''' </summary>
    ''' <param name="dValue">[IN]対象の数値</param>
    ''' <param name="iDigits">[IN]桁数</param>
    ''' <returns>切り捨てられた値</returns>
    ''' <remarks></remarks>
    Public Function ToRoundDown(ByVal dValue As Double, ByVal iDigits As Integer) As Double
        ' Scales the value so the digit to keep sits just left of the decimal point, cuts off the
        ' rest, then scales back.
        Dim dCoef As Double = System.Math.Pow(10, iDigits)

        ' dCoef can only be 0 when Pow underflows for a very negative iDigits, and then 0 is
        ' returned rather than dividing by zero.
        If dCoef = 0 Then Return 0

        ' Floor for positives and Ceiling for the rest both move toward zero. For example, 1.2345
        ' with 2 digits gives Floor(123.45)/100 = 1.23, and -1.2345 gives Ceiling(-123.45)/100 =
        ' -1.23.
        If dValue > 0 Then
            Return System.Math.Floor(dValue * dCoef) / dCoef
        Else
            Return System.Math.Ceiling(dValue * dCoef) / dCoef
        End If
    End Function

    ''' <summary>
    ''' 郵便番号のチェック（NULL,0 文字チェック）
    ''' </summary>
    ''' <param name="zipCode">[IN]文字列</param>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function CheckZipCodeFormat(ByRef zipCode As String, ByVal IsRequire As Boolean) As Boolean
        ' A blank passes only when the field is optional. When IsRequire is True, a blank reaches
        ' the regex and fails it.
        If IsRequire = False Then
            ' 必須でない場合は、ブランクはOKとする
            If zipCode = "" Then Return True
        End If

        ' Exactly three digits, a hyphen and four digits, such as "123-4567"; "1234567" without
        ' the hyphen fails.
        Dim checkString As String = "^\d{3}-\d{4}$"

        If Regex.IsMatch(zipCode, checkString) Then
            Return True
        End If
        Return False
    End Function
    Public Function CheckSubZipCodeFormat(ByRef zipCode As String) As Boolean
        Dim checkString As String = "^\d{3}-\d{4}$"

        ' ブランクはOKとする
        If zipCode = "" Then Return True
        If Regex.IsMatch(zipCode, checkString) Then
            Return True
        End If
        Return False
    End Function
    Public Function CheckSubMailFormat(ByRef mail As String) As Boolean
        ' This only checks for 1 to 50 characters on each side of an "@". It does not check the
        ' domain or the allowed characters.
        Dim checkString As String = "^.{1,50}@.{1,50}$"
        ' ブランクはOKとする
        If mail = "" Then Return True
        If Regex.IsMatch(mail, checkString) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' 日付のフォーマットチェック（NULL,0 文字チェック）
    ''' </summary>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function CheckDateFormat(ByRef dateData As String) As Boolean
        ' The pattern only fixes the shape year/month/day. A string with month 13 matches it, so
        ' IsDate then decides whether the value is a real calendar date.
        Dim checkString As String = "^\d{4}/\d{1,2}/\d{1,2}$"

        If Regex.IsMatch(dateData, checkString) Then
            If IsDate(dateData) = True Then
                Return True
            End If
            ' Unlike CheckSubDateFormat, a blank string fails here, because it never matches the
            ' pattern.
            Return False
        End If
        Return False
    End Function
    Public Function CheckSubDateFormat(ByRef dateData As String) As Boolean
        Dim checkString As String = "^\d{4}/\d{1,2}/\d{1,2}$"

        ' ブランクはOKとする
        If dateData = "" Then Return True
        If Regex.IsMatch(dateData, checkString) Then
            If IsDate(dateData) = True Then
                Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' 会社電話番号の検証
    ''' </summary>
    ''' <param name="phone">[IN]文字列</param>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function CheckCompanyPhoneFormat(ByRef phone As String) As Boolean
        ' For company numbers the last group may have 3 or 4 digits, so "03-123-456" passes here
        ' but fails CheckPhoneFormat.
        Dim checkString As String = "^\d{2,5}-\d{1,4}-\d{3,4}$"
        ' ブランクはOKとする
        If phone = "" Then Return True
        If Regex.IsMatch(phone, checkString) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' 電話番号の検証
    ''' </summary>
    ''' <param name="phone">[IN]文字列</param>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function CheckPhoneFormat(ByRef phone As String) As Boolean
        ' The middle group takes 1 to 5 digits and the last group exactly 4, for example
        ' "090-1234-5678".
        Dim checkString As String = "^\d{2,5}-\d{1,5}-\d{4}$"

        ' ブランクはOKとする
        If phone = "" Then Return True
        If Regex.IsMatch(phone, checkString) Then
            Return True
        End If
        Return False
    End Function
    Public Function CheckSubPhoneFormat(ByRef phone As String) As Boolean
        ' Same pattern and blank rule as CheckPhoneFormat, so both give the same result for every
        ' input.
        Dim checkString As String = "^\d{2,5}-\d{1,5}-\d{4}$"

        ' ブランクはOKとする
        If phone = "" Then Return True
        If Regex.IsMatch(phone, checkString) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' 性別の検証
    ''' </summary>
    ''' <param name="sex">[IN]文字列</param>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function CheckSubSex(ByRef sex As String) As Boolean
        ' Only an exact match passes. Surrounding spaces or other spellings fail, because there is
        ' no trim or normalisation.
        If sex = "" Then Return True
        If sex = "男" Then Return True
        If sex = "女" Then Return True
        Return False
    End Function
    Public Function CheckSubCorporationKind(ByRef corporationKind As String) As Boolean
        If corporationKind = "" Then Return True
        If corporationKind = "個人" Then Return True
        If corporationKind = "法人" Then Return True
        Return False
    End Function
    ''' <summary>
    ''' プルダウンの検証
    ''' </summary>
    ''' <param name="attribute">[IN]文字列</param>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function CheckSubAttribute(ByRef attribute As String) As Boolean
        If attribute = "" Then Return True
        If attribute = "1" Then Return True
        If attribute = "0" Then Return True
        Return False
    End Function
    ''' <summary>
    ''' プルダウンの検証
    ''' </summary>
    ''' <param name="livingDiv">[IN]文字列</param>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function CheckSubLivingDiv(ByRef livingDiv As String) As Boolean
        If livingDiv = "" Then Return True
        If livingDiv = "1" Then Return True
        If livingDiv = "0" Then Return True
        ' Same as CheckSubAttribute, with "99" as a third allowed code.
        If livingDiv = "99" Then Return True
        Return False
    End Function
    ''' <summary>
    ''' 数値の検証
    ''' </summary>
    ''' <param name="num">[IN]文字列</param>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function CheckSubNum(ByRef num As String) As Boolean
        If num = "" Then Return True
        ' \A and \Z anchor the whole string, so "12a" fails and only unsigned digits pass. A minus
        ' sign or decimal point is rejected.
        Dim expression As New Regex("\A[0-9]+\Z", RegexOptions.IgnoreCase)
        Dim m As Match = expression.Match(num)

        If Not m.Success Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' 小数点つき正数の検証（12.05）
    ''' </summary>
    ''' <param name="flow">[IN]文字列</param>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function CheckSubFlowNum(ByRef flow As String) As Boolean
        If flow = "" Then Return True
        ' Digits are optional on both sides of the single point, so "12.05", "12" and ".5" pass,
        ' while "1.2.3" and "-1" fail.
        Dim expression As New Regex("^[0-9]*(\.[0-9]*)?$", RegexOptions.IgnoreCase)
        Dim m As Match = expression.Match(flow)

        If Not m.Success Then
            Return False
        End If
        Return True
    End Function
    Public Function CheckSubMinusNum(ByRef num As String) As Boolean
        If num = "" Then Return True
        ' Allows one optional leading minus followed only by digits, so "-15" and "15" pass, while
        ' "1-5" and "+15" fail.
        Dim expression As New Regex("^[-]?[1-9]*[0-9]*$")
        Dim m As Match = expression.Match(num)

        If Not m.Success Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' 敷地面積の検証
    ''' </summary>
    ''' <param name="unit">[IN]文字列</param>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function CheckSubUnit(ByRef unit As String) As Boolean
        If unit = "" Then Return True
        If unit = "坪" Then Return True
        If unit = "㎡" Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Unlike the Sub checks, a blank value fails, so one of the four reasons must be chosen.
    ''' </summary>
    Public Function CheckCencelKind(ByRef cencelKind As String) As Boolean
        If cencelKind = "価格" Then Return True
        If cencelKind = "提案内容" Then Return True
        If cencelKind = "工期(納期)" Then Return True
        If cencelKind = "その他" Then Return True
        Return False
    End Function
    Public Function CheckStopPostpone(ByRef stopPostpone As String) As Boolean
        If stopPostpone = "中止" Then Return True
        If stopPostpone = "延期" Then Return True
        Return False
    End Function
    Public Function CheckGeneration(ByRef generation As String) As String
        Dim CureentTime As String = Now.Year
        Dim retString As Integer

        ' A numeric non-zero value is taken as the year itself. "0" and non-numeric input fall
        ' back to the previous year, so with current year Y, "abc" gives Y-1.
        If IsNumeric(generation) Then
            If generation = "0" Then
                retString = CInt(CureentTime) - 1
            Else
                ' IsNumeric also accepts values like "12.5", which CInt rounds to the nearest
                ' integer before the value is returned.
                retString = CInt(generation)
            End If
        Else
            retString = CInt(CureentTime) - 1
        End If

        Return retString.ToString()
    End Function
    Public Function GetGeneration(ByRef nendai As String) As String
        Dim CureentTime As String = Now.Year
        Dim retString As Integer
        If IsNumeric(nendai) Then
            If nendai = "0" Then
                retString = CInt(CureentTime) - 1
            Else
                ' Here the input is an age span subtracted from the current year. With current
                ' year Y, "30" gives Y-30, while "0" or non-numeric input still gives Y-1.
                retString = CInt(CureentTime) - CInt(nendai)
            End If
        Else
            retString = CInt(CureentTime) - 1
        End If

        Return retString.ToString()
    End Function
    Public Function CheckLength(ByRef str As String, ByRef length As Integer) As Boolean
        ' Counts UTF-16 characters, not bytes, so a full-width character counts as one. A Nothing
        ' str throws here.
        If str.Length > length Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Function ConvertNullToInt(ByRef tr As DataRow, ByRef fieldName As String) As Integer
        If tr.IsNull(fieldName) Then
            Return 0
        Else
            ' Non-null values are converted by the implicit late-bound conversion, so a column
            ' that holds non-numeric text throws instead of returning 0.
            Return tr.Item(fieldName)
        End If
    End Function
    Public Function ConvertNullToString(ByRef tr As DataRow, ByRef fieldName As String) As String
        If tr.IsNull(fieldName) Then
            Return ""
        Else
            Return tr.Item(fieldName)
        End If
    End Function

    ''' <summary>
    ''' Returns the date as a string in the current culture's format, or "" for DBNull, so callers
    ''' can show it directly.
    ''' </summary>
    Public Function ConvertNullToDate(ByRef tr As DataRow, ByRef fieldName As String) As String
        If tr.IsNull(fieldName) Then
            Return ""
        Else
            Return tr.Item(fieldName)
        End If
    End Function
    Public Function ConvertNullToBoolean(ByRef tr As DataRow, ByRef fieldName As String) As Boolean
        If tr.IsNull(fieldName) Then
            Return False
        Else
            Return tr.Item(fieldName)
        End If
    End Function
    ''' <summary>
    ''' フリガナ（文字列：必須項目）がNULLの場合、ミニュウリョクを入れる
    ''' </summary>
    ''' <param name="tr">[IN]バインド行</param>
    ''' <param name="fieldName">[IN]フィールド名</param>
    ''' <returns>返還後の文字列</returns>
    ''' <remarks></remarks>
    Public Function CheckMustKanaFromOld(ByRef tr As DataRow, ByRef fieldName As String) As String
        ' Both DBNull and an empty string become the placeholder, so a required kana field read
        ' from existing data is never blank.
        If tr.IsNull(fieldName) Then
            Return "ミニュウリョク"
        Else
            If tr.Item(fieldName) = "" Then
                Return "ミニュウリョク"
            Else
                Return tr.Item(fieldName)
            End If
        End If
    End Function
    ''' <summary>
    ''' 郵便（文字列：必須項目）がNULLの場合、000-0000を入れる
    ''' </summary>
    ''' <param name="tr">[IN]バインド行</param>
    ''' <param name="fieldName">[IN]フィールド名</param>
    ''' <returns>返還後の文字列</returns>
    ''' <remarks></remarks>
    Public Function CheckMustZipFromOld(ByRef tr As DataRow, ByRef fieldName As String) As String
        ' The placeholder "000-0000" matches the pattern in CheckZipCodeFormat, so rows filled
        ' this way pass the required zip check later.
        If tr.IsNull(fieldName) Then
            Return "000-0000"
        Else
            If tr.Item(fieldName) = "" Then
                Return "000-0000"
            Else
                Return tr.Item(fieldName)
            End If
        End If
    End Function
    ''' <summary>
    ''' 文字列（文字列：必須項目）がNULLの場合、未入力を入れる
    ''' </summary>
    ''' <param name="tr">[IN]バインド行</param>
    ''' <param name="fieldName">[IN]フィールド名</param>
    ''' <returns>返還後の文字列</returns>
    ''' <remarks></remarks>
    Public Function CheckMustStringItemFromOld(ByRef tr As DataRow, ByRef fieldName As String) As String
        If tr.IsNull(fieldName) Then
            Return "未入力"
        Else
            If tr.Item(fieldName) = "" Then
                Return "未入力"
            Else
                Return tr.Item(fieldName)
            End If
        End If
    End Function
    ''' <summary>
    ''' 電話番号（文字列：必須項目）がNULLの場合、00-0000-0000を入れる
    ''' </summary>
    ''' <param name="tr">[IN]バインド行</param>
    ''' <param name="fieldName">[IN]フィールド名</param>
    ''' <returns>返還後の文字列</returns>
    ''' <remarks></remarks>
    Public Function CheckMustPhoneFromOld(ByRef tr As DataRow, ByRef fieldName As String) As String
        If tr.IsNull(fieldName) Then
            ' The placeholder "00-0000-0000" matches both phone patterns, so filled rows pass
            ' CheckPhoneFormat and CheckCompanyPhoneFormat.
            Return "00-0000-0000"
        Else
            If tr.Item(fieldName) = "" Then
                Return "00-0000-0000"
            Else
                Return tr.Item(fieldName)
            End If
        End If
    End Function
    ''' <summary>
    ''' 文字列のエスケープ処理
    ''' </summary>
    ''' <param name="dataString">[IN]文字列</param>
    ''' <returns>エスケープ後の文字列</returns>
    ''' <remarks></remarks>
    Public Function CheckTextEscape(ByRef dataString As String) As String
        ' Doubling each single quote lets the value sit inside a '...' SQL literal, so "O'Neil"
        ' becomes "O''Neil". No other characters are changed.
        Return dataString.Replace("'", "''")
    End Function
    Public Function checkEisuu(ByVal chTarget As String) As Boolean
        ' 半角英数のみかどうかを調べる
        If chTarget <> "" Then
            ' Only ASCII letters and digits pass. Full-width letters, spaces and symbols fail, and
            ' an empty string skips the check and returns True.
            Dim expression As New Regex("^[0-9A-Za-z]+$")
            Dim m As Match = expression.Match(chTarget)
            If m.Success = False Then
                Return False
            End If
        End If
        Return True
    End Function
    Public Function checkZenkakuKana(ByVal chTarget As String) As Boolean
        If chTarget <> "" Then
            ' Mid is 1-based, so i runs from 1 to Len. Each character is tested alone, and the
            ' first one that fails ends the loop with False.
            For i As Integer = 1 To Len(chTarget)
                Dim stKanaData As String = Mid(chTarget, i, 1)
                ' Because of the alternation, a one-character string passes if it falls in the
                ' range ァ to ー or is a full-width space. A half-width space or hiragana fails.
                If Regex.IsMatch(stKanaData, "^[ァ-ー]|[　]+$") = False Then
                    Return False
                End If
            Next i
        End If
        Return True
    End Function
End Class
