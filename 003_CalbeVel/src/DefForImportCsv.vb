''' <summary>
''' Holds the layout constants for CSV import. eColumns gives the expected field count for each
''' import target, the e...Col enums give zero-based field positions for each layout, and the
''' PROC_TYPE_ strings name each import kind. Each column enum's documented column number is one
''' more than its value, so column 01 is index 0. Where a column enum exists, its member count
''' equals the matching eColumns value. The PROC_TYPE_ constants follow the same order as the
''' eColumns members, one for each, and all are lowercase keys beginning with rb_.
''' </summary>
Public Class DefForImportCsv

    '   |=========================================================================================
    '   |   CSVインポートで使用する定数群
    '   |=========================================================================================
#Region "パラメータの設定値を識別するための定数宣言"
    ''' <summary>
    ''' Each value is a field count, not an identifier. Several members share a value: TBL_MST_RANK
    ''' and TBL_MST_PERSON are both 5, TBL_MST_USER and TBL_NAME both 3, and TBL_BUSINESS1 and
    ''' TBL_MST_PERSONS_TARGET both 27. So turning a value back into a member name, or a Select Case
    ''' on these values, cannot tell those tables apart. The business counts 27, 45, 47, 31 and 30
    ''' equal the field counts of DefCSVSales, DefCSVSalesOrder, DefCSVSalesDelivery,
    ''' DefCSVSalesSlip and DefCSVSalesStopPostpone.
    ''' </summary>
    Public Enum eColumns As Integer
        ''' <summary>マスタパーソンズ・ターゲットテーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_MST_PERSONS_TARGET = 27
        ''' <summary>商品マスタテーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_MST_PRODUCT = 8
        ''' <summary>マスタランクテーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_MST_RANK = 5
        ''' <summary>マスタ担当者テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_MST_PERSON = 5
        ''' <summary>マスタ協力業者テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_MST_SUBCONTRACTOR = 9
        ''' <summary>マスタグループテーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_MST_GROUP = 1
        ''' <summary>会社情報マスタテーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_MST_COMPANY = 10
        ''' <summary>マスタ作業者テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_MST_USER = 3
        ''' <summary>名前テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_NAME = 3
        ''' <summary>メモテーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_MEMO = 7
        ''' <summary>協力業者テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_SUBCONTRACTOR = 10
        ''' <summary>家電テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_APPLIANCE = 11
        ''' <summary>添付ファイルテーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_FILE = 6
        ''' <summary>ビジネス5テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_BUSINESS5 = 30
        ''' <summary>ビジネス4テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_BUSINESS4 = 31
        ''' <summary>ビジネス3テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_BUSINESS3 = 47
        ''' <summary>ビジネス2テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_BUSINESS2 = 45
        ''' <summary>ビジネス1テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_BUSINESS1 = 27
        ''' <summary>診断テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_DIAGNOSIS = 9
        ''' <summary>営業履歴テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_CUSTOMER_HISTORY = 8
        ''' <summary>紹介者テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_INTRODUCER = 24
        ''' <summary>お客様ペットテーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_CUSTOMER_PET = 4
        ''' <summary>家族テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_CUSTOMER_FAMILY = 23
        ''' <summary>お客様仕事テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_JOB = 14
        ''' <summary>CSV建築履歴テーブルの項目数</summary>
        ''' <remarks></remarks>
        TBL_CUS_HOUSE = 39
    End Enum
#End Region

#Region "項目位置を識別するための定数宣言"
    ''' <summary>
    ''' Sales-history rows start with the customer's name and phone at 0 and 1, like the other
    ''' per-customer layouts, and then give the business date, kind, subject, group, salesman and
    ''' memo. MEMO = 7 is the eighth and last column, which gives TBL_CUSTOMER_HISTORY = 8.
    ''' </summary>
    Public Enum eCustomerHistoryCol As Integer
        ''' <summary>CSVの01列目「顧客名」</summary>
        ''' <remarks></remarks>
        CUSTOMER_NAME = 0

        ''' <summary>CSVの02列目「顧客電話番号」</summary>
        ''' <remarks></remarks>
        CUSTOMER_PHONE = 1

        ''' <summary>CSVの03列目「業務日時」</summary>
        ''' <remarks></remarks>
        BUSINESS_DATE = 2

        ''' <summary>CSVの04列目「業務種別」</summary>
        ''' <remarks></remarks>
        BUSINESS_KIND = 3

        ''' <summary>CSVの05列目「件名」</summary>
        ''' <remarks></remarks>
        SUBJECT = 4

        ''' <summary>CSVの06列目「営業グループ」</summary>
        ''' <remarks></remarks>
        SALESMAN_GROUP_NAME = 5

        ''' <summary>CSVの07列目「営業者」</summary>
        ''' <remarks></remarks>
        SALESMAN = 6

        ''' <summary>CSVの08列目「メモ」</summary>
        ''' <remarks></remarks>
        MEMO = 7
    End Enum

    ''' <summary>
    ''' Positions 0 to 2 (customer name, customer phone, house phone) are the same opening fields
    ''' used by eFileCol and eMemoCol. The diagnosis fields follow from 3 to CONTENTS at 8, nine
    ''' columns in all, equal to TBL_DIAGNOSIS.
    ''' </summary>
    Public Enum eDiagnosisCol As Integer
        ''' <summary>CSVの01列目「顧客名」</summary>
        ''' <remarks></remarks>
        CUSTOMER_NAME = 0

        ''' <summary>CSVの02列目「顧客電話番号」</summary>
        ''' <remarks></remarks>
        CUSTOMER_PHONE = 1

        ''' <summary>CSVの03列目「物件電話番号」</summary>
        ''' <remarks></remarks>
        HOUSE_PHONE = 2

        ''' <summary>CSVの04列目「診断日」</summary>
        ''' <remarks></remarks>
        DIAGNOSIS_DATE = 3

        ''' <summary>CSVの05列目「診断グループ」</summary>
        ''' <remarks></remarks>
        DIAGNOSIS_GROUP_NAME = 4

        ''' <summary>CSVの06列目「診断担当」</summary>
        ''' <remarks></remarks>
        DIAGNOSIS_PERSON = 5

        ''' <summary>CSVの07列目「種類」</summary>
        ''' <remarks></remarks>
        TOP_CLASS = 6

        ''' <summary>CSVの08列目「部位」</summary>
        ''' <remarks></remarks>
        BOTTOM_CLASS = 7

        ''' <summary>CSVの09列目「診断内容」</summary>
        ''' <remarks></remarks>
        CONTENTS = 8
    End Enum

    ''' <summary>
    ''' Shares positions 0 to 3 with eMemoCol (customer name, customer phone, house phone,
    ''' construction name), then holds the file name at 4 and BUSINESS_CD at 5. A row therefore
    ''' needs at least 6 fields, the TBL_FILE count, before index 5 can be read.
    ''' </summary>
    Public Enum eFileCol As Integer
        ''' <summary>CSVの01列目「顧客名」</summary>
        ''' <remarks></remarks>
        CUSTOMER_NAME = 0

        ''' <summary>CSVの02列目「顧客電話番号」</summary>
        ''' <remarks></remarks>
        CUSTOMER_PHONE = 1

        ''' <summary>CSVの03列目「物件電話番号」</summary>
        ''' <remarks></remarks>
        HOUSE_PHONE = 2

        ''' <summary>CSVの04列目「工事区分」</summary>
        ''' <remarks></remarks>
        CONSTRUCTION_NAME = 3

        ''' <summary>CSVの05列目「ファイル名」</summary>
        ''' <remarks></remarks>
        FILE_NAME = 4

        ''' <summary>CSVの06列目「写真区分」</summary>
        ''' <remarks></remarks>
        BUSINESS_CD = 5
    End Enum

    ''' <summary>
    ''' Has the same four opening positions as eFileCol. The memo fields are INPUT_DATE at 4, MEMO
    ''' at 5 and NEXT_ACTION at 6, which gives TBL_MEMO its 7 columns.
    ''' </summary>
    Public Enum eMemoCol As Integer
        ''' <summary>CSVの01列目「顧客名」</summary>
        ''' <remarks></remarks>
        CUSTOMER_NAME = 0

        ''' <summary>CSVの02列目「顧客電話番号」</summary>
        ''' <remarks></remarks>
        CUSTOMER_PHONE = 1

        ''' <summary>CSVの03列目「物件電話番号」</summary>
        ''' <remarks></remarks>
        HOUSE_PHONE = 2

        ''' <summary>CSVの04列目「工事区分」</summary>
        ''' <remarks></remarks>
        CONSTRUCTION_NAME = 3

        ''' <summary>CSVの05列目「入力日」</summary>
        ''' <remarks></remarks>
        INPUT_DATE = 4

        ''' <summary>CSVの06列目「メモ」</summary>
        ''' <remarks></remarks>
        MEMO = 5

        ''' <summary>CSVの07列目「次回行動」</summary>
        ''' <remarks></remarks>
        NEXT_ACTION = 6
    End Enum

    ''' <summary>
    ''' Unlike the per-customer layouts, company master rows carry no customer name or phone.
    ''' Position 0 is the logo file name and COMPANY_NAME is at 1. REMODEL_CLUB_NO = 9 is the tenth
    ''' and last column, matching TBL_MST_COMPANY = 10.
    ''' </summary>
    Public Enum eMstCompanyCol As Integer
        ''' <summary>CSVの01列目「会社情報定型ロゴファイル名」</summary>
        ''' <remarks></remarks>
        ROGO_FILE_NAME = 0

        ''' <summary>CSVの02列目「会社情報会社名」</summary>
        ''' <remarks></remarks>
        COMPANY_NAME = 1

        ''' <summary>CSVの03列目「会社情報郵便番号」</summary>
        ''' <remarks></remarks>
        ZIP_CODE = 2

        ''' <summary>CSVの04列目「会社情報住所１」</summary>
        ''' <remarks></remarks>
        ADDRESS1 = 3

        ''' <summary>CSVの05列目「会社情報住所２」</summary>
        ''' <remarks></remarks>
        ADDRESS2 = 4

        ''' <summary>CSVの06列目「会社情報電話番号」</summary>
        ''' <remarks></remarks>
        PHONE = 5

        ''' <summary>CSVの07列目「会社情報ＦＡＸ」</summary>
        ''' <remarks></remarks>
        FAX = 6

        ''' <summary>CSVの08列目「会社情報メールアドレス」</summary>
        ''' <remarks></remarks>
        MAIL = 7

        ''' <summary>CSVの09列目「会社情報フリーダイアルNo」</summary>
        ''' <remarks></remarks>
        TOLL_FREE = 8

        ''' <summary>CSVの10列目「会社情報リモデルクラブNo」</summary>
        ''' <remarks></remarks>
        REMODEL_CLUB_NO = 9
    End Enum

    ''' <summary>
    ''' A group master row has a single field, so GROUP_NAME is at 0 and TBL_MST_GROUP is 1.
    ''' eMstPersonCol puts its group name at the same position 0, while eMstPersonsTargetCol puts it
    ''' at 2.
    ''' </summary>
    Public Enum eMstGroupCol As Integer
        ''' <summary>CSVの01列目「グループ名」</summary>
        ''' <remarks></remarks>
        GROUP_NAME = 0
    End Enum

    ''' <summary>
    ''' Layout for the name table, counted by TBL_NAME rather than a TBL_MST_ member. NAME_DIV comes
    ''' first at 0, followed by NAME and NAME2, three columns in all; TBL_MST_USER has the same
    ''' count 3.
    ''' </summary>
    Public Enum eMstNameCol As Integer
        ''' <summary>CSVの01列目「名前区分」</summary>
        ''' <remarks></remarks>
        NAME_DIV = 0

        ''' <summary>CSVの02列目「名前」</summary>
        ''' <remarks></remarks>
        NAME = 1

        ''' <summary>CSVの03列目「名前２」</summary>
        ''' <remarks></remarks>
        NAME2 = 2
    End Enum

    ''' <summary>
    ''' A person row starts with the group name at 0, the same position as eMstGroupCol.GROUP_NAME.
    ''' The name, kana name, retirement flag and registration number follow, and REGIST_NO at 4
    ''' completes the 5 columns of TBL_MST_PERSON.
    ''' </summary>
    Public Enum eMstPersonCol As Integer
        ''' <summary>CSVの01列目「グループ名」</summary>
        ''' <remarks></remarks>
        GROUP_NAME = 0

        ''' <summary>CSVの02列目「名前」</summary>
        ''' <remarks></remarks>
        NAME = 1

        ''' <summary>CSVの03列目「名前カナ」</summary>
        ''' <remarks></remarks>
        NAME_KANA = 2

        ''' <summary>CSVの04列目「退職フラグ」</summary>
        ''' <remarks></remarks>
        RETIREMENT_FLG = 3

        ''' <summary>CSVの05列目「登録番号」</summary>
        ''' <remarks></remarks>
        REGIST_NO = 4
    End Enum

    ''' <summary>
    ''' After three key fields, the months run in April-to-March order: twelve gross-margin columns,
    ''' then twelve sales columns. For month m, the gross-margin position is 3 + ((m + 8) Mod 12)
    ''' and the sales position is that plus 12. For example, m = 4 gives 3 and 15, m = 1 gives 12
    ''' and 24, and m = 3 gives 14 and 26. SALES_3 = 26 is the last position, so a row has 27
    ''' fields, as in TBL_MST_PERSONS_TARGET.
    ''' </summary>
    Public Enum eMstPersonsTargetCol As Integer
        ''' <summary>CSVの01列目「ターゲット年」</summary>
        ''' <remarks></remarks>
        TARGET_YEAR = 0

        ''' <summary>CSVの02列目「担当者名」</summary>
        ''' <remarks></remarks>
        PERSON_NAME = 1

        ''' <summary>CSVの03列目「営業グループ名」</summary>
        ''' <remarks></remarks>
        GROUP_NAME = 2

        ''' <summary>CSVの04列目「粗利4月」</summary>
        ''' <remarks></remarks>
        GROSS_MARGIN_4 = 3

        ''' <summary>CSVの05列目「粗利5月」</summary>
        ''' <remarks></remarks>
        GROSS_MARGIN_5 = 4

        ''' <summary>CSVの06列目「粗利6月」</summary>
        ''' <remarks></remarks>
        GROSS_MARGIN_6 = 5

        ''' <summary>CSVの07列目「粗利7月」</summary>
        ''' <remarks></remarks>
        GROSS_MARGIN_7 = 6

        ''' <summary>CSVの08列目「粗利8月」</summary>
        ''' <remarks></remarks>
        GROSS_MARGIN_8 = 7

        ''' <summary>CSVの09列目「粗利9月」</summary>
        ''' <remarks></remarks>
        GROSS_MARGIN_9 = 8

        ''' <summary>CSVの10列目「粗利10月」</summary>
        ''' <remarks></remarks>
        GROSS_MARGIN_10 = 9

        ''' <summary>CSVの11列目「粗利11月」</summary>
        ''' <remarks></remarks>
        GROSS_MARGIN_11 = 10

        ''' <summary>CSVの12列目「粗利12月」</summary>
        ''' <remarks></remarks>
        GROSS_MARGIN_12 = 11

        ''' <summary>CSVの13列目「粗利1月」</summary>
        ''' <remarks></remarks>
        GROSS_MARGIN_1 = 12

        ''' <summary>CSVの14列目「粗利2月」</summary>
        ''' <remarks></remarks>
        GROSS_MARGIN_2 = 13

        ''' <summary>CSVの15列目「粗利3月」</summary>
        ''' <remarks></remarks>
        GROSS_MARGIN_3 = 14

        ''' <summary>CSVの16列目「売上4月」</summary>
        ''' <remarks></remarks>
        SALES_4 = 15

        ''' <summary>CSVの17列目「売上5月」</summary>
        ''' <remarks></remarks>
        SALES_5 = 16

        ''' <summary>CSVの18列目「売上6月」</summary>
        ''' <remarks></remarks>
        SALES_6 = 17

        ''' <summary>CSVの19列目「売上7月」</summary>
        ''' <remarks></remarks>
        SALES_7 = 18

        ''' <summary>CSVの20列目「売上8月」</summary>
        ''' <remarks></remarks>
        SALES_8 = 19

        ''' <summary>CSVの21列目「売上9月」</summary>
        ''' <remarks></remarks>
        SALES_9 = 20

        ''' <summary>CSVの22列目「売上10月」</summary>
        ''' <remarks></remarks>
        SALES_10 = 21

        ''' <summary>CSVの23列目「売上11月」</summary>
        ''' <remarks></remarks>
        SALES_11 = 22

        ''' <summary>CSVの24列目「売上12月」</summary>
        ''' <remarks></remarks>
        SALES_12 = 23

        ''' <summary>CSVの25列目「売上1月」</summary>
        ''' <remarks></remarks>
        SALES_1 = 24

        ''' <summary>CSVの26列目「売上2月」</summary>
        ''' <remarks></remarks>
        SALES_2 = 25

        ''' <summary>CSVの27列目「売上3月」</summary>
        ''' <remarks></remarks>
        SALES_3 = 26
    End Enum

    ''' <summary>
    ''' Product rows carry no customer fields. MAKER_NAME, KIG_NAME, PRODUCT_NAME and PRODUCT_NUMBER
    ''' fill 0 to 3, in the same order as MAKER, APPLIANCE, ARTICLE_NAME and ARTICLE_NUM at 5 to 8
    ''' in DefCSVAppliance, shifted by 5. AREA = 7 gives TBL_MST_PRODUCT its 8 columns.
    ''' </summary>
    Public Enum eMstProductCol As Integer
        ''' <summary>CSVの01列目「メーカー名」</summary>
        ''' <remarks></remarks>
        MAKER_NAME = 0

        ''' <summary>CSVの02列目「器具名」</summary>
        ''' <remarks></remarks>
        KIG_NAME = 1

        ''' <summary>CSVの03列目「商品名」</summary>
        ''' <remarks></remarks>
        PRODUCT_NAME = 2

        ''' <summary>CSVの04列目「品番」</summary>
        ''' <remarks></remarks>
        PRODUCT_NUMBER = 3

        ''' <summary>CSVの05列目「説明」</summary>
        ''' <remarks></remarks>
        EXPLANATION = 4

        ''' <summary>CSVの06列目「サイズ」</summary>
        ''' <remarks></remarks>
        SIZE = 5

        ''' <summary>CSVの07列目「値段」</summary>
        ''' <remarks></remarks>
        PRICE = 6

        ''' <summary>CSVの08列目「想定面積」</summary>
        ''' <remarks></remarks>
        AREA = 7
    End Enum

    ''' <summary>
    ''' Rank rows end with ORD at 4, the last of TBL_MST_RANK's 5 columns. TBL_MST_PERSON has the
    ''' same count, so the field count alone does not identify this layout.
    ''' </summary>
    Public Enum eMstRankCol As Integer
        ''' <summary>CSVの01列目「自由項目種別」</summary>
        ''' <remarks></remarks>
        RANK_TYPE = 0

        ''' <summary>CSVの02列目「属性」</summary>
        ''' <remarks></remarks>
        ATTRIBUTE = 1

        ''' <summary>CSVの03列目「ランク名」</summary>
        ''' <remarks></remarks>
        RANK_NAME = 2

        ''' <summary>CSVの04列目「説明」</summary>
        ''' <remarks></remarks>
        EXPLANATION = 3

        ''' <summary>CSVの05列目「並び順」</summary>
        ''' <remarks></remarks>
        ORD = 4
    End Enum

    ''' <summary>
    ''' Subcontractor master rows, unlike DefCSVSubContractor's per-customer rows, start directly
    ''' with the subcontractor's name at 0. MAIL = 8 closes the 9 columns of TBL_MST_SUBCONTRACTOR,
    ''' one fewer than TBL_SUBCONTRACTOR's 10.
    ''' </summary>
    Public Enum eMstSubcontractorCol As Integer
        ''' <summary>CSVの01列目「業者名」</summary>
        ''' <remarks></remarks>
        NAME = 0

        ''' <summary>CSVの02列目「業者名カナ」</summary>
        ''' <remarks></remarks>
        NAME_KANA = 1

        ''' <summary>CSVの03列目「郵便番号」</summary>
        ''' <remarks></remarks>
        ZIP_CODE = 2

        ''' <summary>CSVの04列目「住所１」</summary>
        ''' <remarks></remarks>
        ADDRESS1 = 3

        ''' <summary>CSVの05列目「住所２」</summary>
        ''' <remarks></remarks>
        ADDRESS2 = 4

        ''' <summary>CSVの06列目「電話」</summary>
        ''' <remarks></remarks>
        PHONE = 5

        ''' <summary>CSVの07列目「ＦＡＸ」</summary>
        ''' <remarks></remarks>
        FAX = 6

        ''' <summary>CSVの08列目「携帯」</summary>
        ''' <remarks></remarks>
        MOBILE = 7

        ''' <summary>CSVの09列目「メールアドレス」</summary>
        ''' <remarks></remarks>
        MAIL = 8
    End Enum

    ''' <summary>
    ''' User rows have the name at 0, USER_ID at 1 and PASSWORD at 2. That is three columns, as in
    ''' TBL_MST_USER, which shares the value 3 with TBL_NAME.
    ''' </summary>
    Public Enum eMstUserCol As Integer
        ''' <summary>CSVの01列目「作業者名」</summary>
        ''' <remarks></remarks>
        NAME = 0

        ''' <summary>CSVの02列目「ユーザーID」</summary>
        ''' <remarks></remarks>
        USER_ID = 1

        ''' <summary>CSVの03列目「パスワード」</summary>
        ''' <remarks></remarks>
        PASSWORD = 2
    End Enum

#End Region

#Region "処理タイプを識別するための定数宣言"
    ''' <summary>処理タイプ(マスタパーソンズ・ターゲットテーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_MST_PERSONS_TARGET As String = "rb_tbl_mst_persons_target"

    ''' <summary>処理タイプ(商品マスタテーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_MST_PRODUCT As String = "rb_tbl_mst_product"

    ''' <summary>処理タイプ(マスタランクテーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_MST_RANK As String = "rb_tbl_mst_rank"

    ''' <summary>処理タイプ(マスタ担当者テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_MST_PERSON As String = "rb_tbl_mst_person"

    ''' <summary>処理タイプ(マスタ協力業者テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_MST_SUBCONTRACTOR As String = "rb_tbl_mst_subcontractor"

    ''' <summary>処理タイプ(マスタグループテーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_MST_GROUP As String = "rb_tbl_mst_group"

    ''' <summary>処理タイプ(会社情報マスタテーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_MST_COMPANY As String = "rb_tbl_mst_company"

    ''' <summary>処理タイプ(マスタ作業者テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_MST_USER As String = "rb_tbl_mst_user"

    ''' <summary>処理タイプ(名前テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_NAME As String = "rb_tbl_name"

    ''' <summary>処理タイプ(メモテーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_MEMO As String = "rb_tbl_memo"

    ''' <summary>処理タイプ(協力業者テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_SUBCONTRACTOR As String = "rb_tbl_subcontractor"

    ''' <summary>処理タイプ(家電テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_APPLIANCE As String = "rb_tbl_appliance"

    ''' <summary>処理タイプ(添付ファイルテーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_FILE As String = "rb_tbl_file"

    ''' <summary>処理タイプ(ビジネス5テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_BUSINESS5 As String = "rb_tbl_business5"

    ''' <summary>処理タイプ(ビジネス4テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_BUSINESS4 As String = "rb_tbl_business4"

    ''' <summary>処理タイプ(ビジネス3テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_BUSINESS3 As String = "rb_tbl_business3"

    ''' <summary>処理タイプ(ビジネス2テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_BUSINESS2 As String = "rb_tbl_business2"

    ''' <summary>処理タイプ(ビジネス1テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_BUSINESS1 As String = "rb_tbl_business1"

    ''' <summary>処理タイプ(診断テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_DIAGNOSIS As String = "rb_tbl_diagnosis"

    ''' <summary>処理タイプ(営業履歴テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_CUSTOMER_HISTORY As String = "rb_tbl_customer_history"

    ''' <summary>処理タイプ(紹介者テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_INTRODUCER As String = "rb_tbl_introducer"

    ''' <summary>処理タイプ(お客様ペットテーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_CUSTOMER_PET As String = "rb_tbl_customer_pet"

    ''' <summary>処理タイプ(家族テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_CUSTOMER_FAMILY As String = "rb_tbl_customer_family"

    ''' <summary>処理タイプ(お客様仕事テーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_TBL_JOB As String = "rb_tbl_job"

    ''' <summary>処理タイプ(建築履歴マスタテーブル)</summary>
    ''' <remarks></remarks>
    Public Const PROC_TYPE_CUS_HOUSE As String = "rb_cus_house"

#End Region

End Class
