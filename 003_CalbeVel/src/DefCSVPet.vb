''' <summary>
''' Names the four zero-based field positions of a pet CSV row and its PROC key.
''' </summary>
Public Class DefCSVPet
    Public Const PROC As String = "PET"
    Public Const CUSTOMER_NAME As Integer = 0           '01.顧客名
    Public Const CUSTOMER_PHONE As Integer = 1          '02.顧客電話番号
    Public Const KIND As Integer = 2                    '03.種類
    Public Const MEMO As Integer = 3                    '04.メモ
End Class
