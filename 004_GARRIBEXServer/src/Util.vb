' Accepts only 4 to 20 ASCII letters, e.g. "abcd" passes and "abc1" fails; Nothing makes
' Regex.IsMatch throw.
Imports System.Text.RegularExpressions

Public Class Util

    Public Function CheckInputData(ByRef inputData As String) As Boolean
        Dim checkText As String = "^[a-zA-Z]{4,20}$"

        If Regex.IsMatch(inputData, checkText) Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
