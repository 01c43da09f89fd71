''' <summary>
''' Names the zero-based field positions of a customer-job CSV row, with PROC as that row kind's
''' text key; the trailing numbers count from 1, so field 01 is index 0.
''' </summary>
Public Class DefCSVCustomerJob
    Public Const PROC As String = "CUSTOMER_JOB"
    Public Const CUSTOMER_NAME As Integer = 0           '01.顧客名
    Public Const CUSTOMER_PHONE As Integer = 1          '02.顧客電話番号
    Public Const OCCUPATION As Integer = 2              '03.職業
    Public Const COMPANY_NAME As Integer = 3            '04.会社名
    Public Const SECTION As Integer = 4                 '05.部署
    Public Const POST As Integer = 5                    '06.役職
    Public Const ZIP_CODE As Integer = 6                '07.郵便番号
    Public Const ADDRESS1 As Integer = 7                '08.住所1
    Public Const ADDRESS2 As Integer = 8                '09.住所2
    Public Const PHONE As Integer = 9                   '10.TEL
    Public Const DIRECT_PHONE As Integer = 10           '11.直通電話
    Public Const FAX As Integer = 11                    '12.FAX
    Public Const MAIL As Integer = 12                   '13.E-mail
    ''' <summary>
    ''' MEMO at index 13 gives 14 fields, matching eColumns.TBL_JOB.
    ''' </summary>
    Public Const MEMO As Integer = 13                   '14.お仕事メモ
End Class
