''' <summary>
''' Names the zero-based field positions of a family-member CSV row and its PROC key. Fields 0 and 1
''' identify the customer, 2 to 10 describe the family member, and 11 to 22 hold that member's work
''' details.
''' </summary>
Public Class DefCSVFamily
    Public Const PROC As String = "FAMILY"
    Public Const CUSTOMER_NAME As Integer = 0           '01.顧客名
    Public Const CUSTOMER_PHONE As Integer = 1          '02.顧客電話番号
    ''' <summary>
    ''' NAME and NAME_KANA are the family member's own name, a different field from CUSTOMER_NAME at
    ''' index 0.
    ''' </summary>
    Public Const NAME As Integer = 2                    '03.名前
    Public Const NAME_KANA As Integer = 3               '04.名前フリガナ
    Public Const RELATION As Integer = 4                '05.続柄
    Public Const BIRTHDAY As Integer = 5                '06.生年月日
    Public Const GENERATION As Integer = 6              '07.年代
    Public Const INPUT_DATE As Integer = 7              '08.入力日
    Public Const SEX As Integer = 8                     '09.性別
    Public Const LIVING_DIV As Integer = 9              '10.同居区分
    Public Const FAMILY_MEMO As Integer = 10            '11.家族メモ
    ''' <summary>
    ''' The work block starts at index 11 and runs to JOB_MEMO at 22, giving 23 fields, the count in
    ''' eColumns.TBL_CUSTOMER_FAMILY.
    ''' </summary>
    Public Const OCCUPATION As Integer = 11             '12.職業
    Public Const COMPANY_NAME As Integer = 12           '13.会社名
    Public Const SECTION As Integer = 13                '14.部署
    Public Const POST As Integer = 14                   '15.役職
    Public Const ZIP_CODE As Integer = 15               '16.郵便番号
    Public Const JOB_ADDRESS1 As Integer = 16           '17.住所1
    Public Const JOB_ADDRESS2 As Integer = 17           '18.住所2
    Public Const JOB_PHONE As Integer = 18              '19.TEL
    Public Const JOB_DIRECT_PHONE As Integer = 19       '20.直通電話
    Public Const JOB_FAX As Integer = 20                '21.FAX
    Public Const JOB_MAIL As Integer = 21               '22.E-mail
    Public Const JOB_MEMO As Integer = 22               '23.仕事メモ
End Class
