''' <summary>
''' Names the zero-based field positions of a subcontractor CSV row and its PROC key; the first four
''' fields hold the same positions as the first four in DefCSVAppliance.
''' </summary>
Public Class DefCSVSubContractor
    Public Const PROC As String = "SUBCONTRACTOR"
    Public Const CUSTOMER_NAME As Integer = 0                   '01.顧客名
    Public Const CUSTOMER_PHONE As Integer = 1                  '02.顧客電話番号
    Public Const HOUSE_PHONE As Integer = 2                     '03.物件電話番号
    Public Const CONSTRUCTION_NAME As Integer = 3               '04.工事区分
    Public Const GYOUSYU As Integer = 4                         '05.業種コード
    Public Const SUBCONTRACTOR_NAME As Integer = 5              '06.業者名
    Public Const PERSON As Integer = 6                          '07.担当者
    Public Const PHONE As Integer = 7                           '08.直通電話
    Public Const ORDER_MONEY As Integer = 8                     '09.発注金額
    ''' <summary>
    ''' MEMO at 9 gives 10 fields, as in eColumns.TBL_SUBCONTRACTOR.
    ''' </summary>
    Public Const MEMO As Integer = 9                            '10.業者メモ
End Class
