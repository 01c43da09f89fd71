''' <summary>
''' Names the zero-based field positions of an appliance CSV row, with PROC as that row kind's text
''' key; each trailing comment gives the same field's 1-based number.
''' </summary>
Public Class DefCSVAppliance
    Public Const PROC As String = "SALES_APPLICANCE"
    Public Const CUSTOMER_NAME As Integer = 0           '01.顧客名
    Public Const CUSTOMER_PHONE As Integer = 1          '02.顧客電話番号
    Public Const HOUSE_PHONE As Integer = 2             '03.物件電話番号
    Public Const CONSTRUCTION_NAME As Integer = 3       '04.工事区分
    Public Const PART As Integer = 4                    '05.部位
    Public Const MAKER As Integer = 5                   '06.メーカー
    Public Const APPLIANCE As Integer = 6               '07.器具
    Public Const ARTICLE_NAME As Integer = 7            '08.商品名
    Public Const ARTICLE_NUM As Integer = 8             '09.品番
    Public Const COLOR As Integer = 9                   '10.色
    ''' <summary>
    ''' MEMO at index 10 makes 11 fields, the same count as DefForImportCsv.eColumns.TBL_APPLIANCE.
    ''' </summary>
    Public Const MEMO As Integer = 10                   '11.メモ
End Class
