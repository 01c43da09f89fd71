''' <summary>
''' Names the zero-based field positions of an introducer CSV row and its PROC key. The customer is
''' at 0 and 1, the introducing customer's code at 2, personal details at 3 to 11, and work details
''' at 12 to 23.
''' </summary>
Public Class DefCSVIntroducer
    Public Const PROC As String = "INTRODUCER"
    Public Const CUSTOMER_NAME As Integer = 0           '01.顧客名
    Public Const CUSTOMER_PHONE As Integer = 1          '02.顧客電話番号
    Public Const INTRODUCER_CUSTOMER_CD As Integer = 2  '03.紹介元顧客コード
    Public Const NAME As Integer = 3                    '04.名前(漢字)
    Public Const NAME_KANA As Integer = 4               '05.名前(カナ)
    Public Const ZIP_CODE As Integer = 5                '06.郵便番号
    Public Const ADDRESS1 As Integer = 6                '07.住所1
    Public Const ADDRESS2 As Integer = 7                '08.住所2
    Public Const PHONE As Integer = 8                   '09.TEL
    Public Const MOBILE As Integer = 9                  '10.携帯
    Public Const FAX As Integer = 10                    '11.FAX
    Public Const MEMO As Integer = 11                   '12.メモ
    ''' <summary>
    ''' The work block starts at 12; its zip, address, phone, fax and mail fields carry JOB_
    ''' prefixes because names in one class must differ from the personal fields at 5 to 10.
    ''' </summary>
    Public Const JOB_OCCUPATION As Integer = 12         '13.職業
    Public Const COMPANY_NAME As Integer = 13           '14.会社名
    Public Const SECTION As Integer = 14                '15.部署
    Public Const POST As Integer = 15                   '16.役職
    Public Const JOB_ZIP_CODE As Integer = 16           '17.郵便番号
    Public Const JOB_ADDRESS1 As Integer = 17           '18.住所1
    Public Const JOB_ADDRESS2 As Integer = 18           '19.住所2
    Public Const JOB_PHONE As Integer = 19              '20.TEL
    Public Const JOB_DIRECT_PHONE As Integer = 20       '21.直通電話
    Public Const JOB_FAX As Integer = 21                '22.FAX
    Public Const JOB_MAIL As Integer = 22               '23.E-mail
    ''' <summary>
    ''' JOB_MEMO at 23 makes 24 fields, as in eColumns.TBL_INTRODUCER.
    ''' </summary>
    Public Const JOB_MEMO As Integer = 23               '24.仕事メモ
End Class
