Imports System.Text.RegularExpressions
Public Class clsUtil

    ''' <summary>
    ''' True when str has at most length characters; "abcd" with length 3 gives False.
    ''' </summary>
    Public Function CheckLength(ByRef str As String, ByRef length As Integer) As Boolean
        If str.Length > length Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Function CheckSubNum(ByRef num As String) As Boolean

        If num = "" Then
            Return True
        End If

        ' Empty input counts as valid above; otherwise only digits are accepted, so "12a" fails.
        Dim regex As Regex = New Regex("\A[0-9]+\Z", RegexOptions.IgnoreCase)
        Dim result As Match = regex.Match(num)

        If Not result.Success Then
            Return False

        Else
            Return True

        End If

    End Function

    Public Function CheckTextEscape(ByRef dataString As String) As String
        'シングルクォート'→''にする
        Dim OldString As String
        Dim NewString As String


        OldString = dataString
        ' Doubles each single quote for use inside an SQL string literal: O'Neil becomes O''Neil.
        NewString = OldString.Replace("'", "''")


        Return NewString

    End Function

    Public Function CheckSubZipCodeFormat(ByRef zipCode As String) As Boolean

        ' Empty passes; otherwise three digits, a hyphen and four digits, as in 123-4567.
        Dim zipCodePattern As String = "^\d{3}-\d{4}$"

        If zipCode = "" Then
            Return True
        End If

        If System.Text.RegularExpressions.Regex.IsMatch(zipCode, zipCodePattern) Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function CheckPhoneFormat(ByRef phone As String) As Boolean

        '固定電話番号/FAX/携帯電話番号を許容する
        Dim phonePattern As String = "^\d{2,5}-\d{1,5}-\d{4}$"

        If phone = "" Then
            Return True
        End If

        If System.Text.RegularExpressions.Regex.IsMatch(phone, phonePattern) Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function CheckSubDateFormat(ByRef dateData As String) As Boolean

        Dim datePattern As String = "^\d{4}/\d{1,2}/\d{1,2}$"

        If dateData = "" Then
            Return True
        End If

        If System.Text.RegularExpressions.Regex.IsMatch(dateData, datePattern) Then

            ' The pattern alone accepts impossible values such as month 13, so IsDate must also
            ' confirm a real date.
            If IsDate(dateData) = True Then

                Return True

            Else
                Return False
            End If

        Else
            Return False

        End If

    End Function

End Class
