' Application-wide settings and constants shared across the modules: database connection defaults,
' Excel file-type codes, status and search-type numbers, report template names, master-table name
' codes with their display labels, and numbers for the system management menu. Members declared as
' plain Public fields rather than Const can be changed at run time; mdl_Common reads DATABASE,
' DBUSER and PASSWORD afresh each time it builds a zip-code connection string. Values used by both
' modules must stay in step: STATUS_* with the name array in getStatusName, the Excel constants
' with getExcelFileType, and ESCAPECHAR with escapeStrForLikeSearch.
Imports System.Data.Odbc

''' <summary>
''' Module members can be used without qualification, which is how mdl_Common refers to DATABASE or
''' STATUS_ORDER directly.
''' </summary>
Module mdl_Constant

    Public Pub_Proc_type As String = "0" '0:通常　1:出力

    Public CONFIG_FILE As String = "conf.ini"
    Public DRIVER As String = "SQL Server"
    ''' <summary>
    ''' DATABASE, DBUSER and PASSWORD are variables rather than constants, so code can overwrite
    ''' them, and the change applies to the next connection string mdl_Common builds.
    ''' </summary>
    Public DATABASE As String = "garribex_db"

    Public DBUSER As String = "garribex"
    Public PASSWORD As String = ""

    ''' <summary>
    ''' The versions fall into two groups that share one value each: 2000 through 2003, and 2007
    ''' through 2016. Callers of getExcelFileType can only tell these two groups apart. Excel_2008
    ''' is never returned by getExcelFileType.
    ''' </summary>
    Public Const EXCEL_2000 As Integer = 43
    Public Const EXCEL_2002 As Integer = 43
    Public Const Excel_2003 As Integer = 43
    Public Const Excel_2007 As Integer = 56
    Public Const Excel_2008 As Integer = 56
    Public Const Excel_2010 As Integer = 56
    Public Const Excel_2013 As Integer = 56
    Public Const Excel_2016 As Integer = 56

    ''' <summary>
    ''' ログタイプ定数
    ''' </summary>
    Public Const LOG_TYPE_LOGIN As String = "ログイン"

    Public Const LOG_TYPE_OUT_REPORT As String = "帳票出力"

    ''' <summary>
    ''' デフォルト検索種類定数
    ''' </summary>

    Public Const SEARCH_TYPE_DEFOULT_1 As Integer = 1

    ''' <summary>
    ''' デフォルト検索種類定数
    ''' </summary>
    Public Const SEARCH_TYPE_DEFOULT_2 As Integer = 2

    ''' <summary>
    ''' デフォルト検索種類定数
    ''' </summary>
    Public Const SEARCH_TYPE_DEFOULT_3 As Integer = 3

    ''' <summary>
    ''' デフォルト検索種類定数
    ''' </summary>
    Public Const SEARCH_TYPE_DEFOULT_4 As Integer = 4

    ''' <summary>
    ''' デフォルト検索種類定数
    ''' </summary>
    Public Const SEARCH_TYPE_DEFOULT_5 As Integer = 5

    ''' <summary>
    ''' デフォルト検索種類定数
    ''' </summary>
    Public Const SEARCH_TYPE_DEFOULT_6 As Integer = 6

    ''' <summary>
    ''' デフォルト検索種類定数
    ''' </summary>
    Public Const SEARCH_TYPE_DEFOULT_7 As Integer = 7

    ''' <summary>
    ''' オリジナル検索種類定数
    ''' </summary>
    Public Const SEARCH_TYPE_ORIGINAL_1 As Integer = 11

    ''' <summary>
    ''' オリジナル検索種類定数
    ''' </summary>
    Public Const SEARCH_TYPE_ORIGINAL_2 As Integer = 12

    ''' <summary>
    ''' オリジナル検索種類定数
    ''' </summary>
    Public Const SEARCH_TYPE_ORIGINAL_3 As Integer = 13

    ''' <summary>
    ''' オリジナル検索種類定数
    ''' </summary>
    Public Const SEARCH_TYPE_ORIGINAL_4 As Integer = 14

    ''' <summary>
    ''' オリジナル検索種類定数
    ''' </summary>
    Public Const SEARCH_TYPE_ORIGINAL_5 As Integer = 15

    Public Const START_YEAR As Integer = 1900
    Public Const ADD_YEAR As Integer = 5

    ''' <summary>
    ''' No values are given, so the members run 0 to 6 in the order listed, with NOT_DEF = 0.
    ''' </summary>
    Public Enum DATE_SEARCH_TYPE

        NOT_DEF

        YEAR

        MONTH

        DAY
        YEAR_MONTH
        MONTH_DAY
        YEAR_MONTH_DAY


    End Enum


    ''' <summary>
    ''' INSERT is 0 and UPDATE is 1 by declaration order.
    ''' </summary>
    Public Enum INPUT_MODE
        INSERT
        UPDATE
    End Enum
    ''' <summary>
    ''' These numbers are the array positions in getStatusName and the results of getStatusCode; 0
    ''' is left for a blank or unknown status, so renumbering one of them breaks that pairing.
    ''' </summary>
    Public Const STATUS_NEGOTIATIONS As Integer = 1
    Public Const STATUS_ORDER As Integer = 2
    Public Const STATUS_DELIVERY As Integer = 3
    Public Const STATUS_CANCEL As Integer = 4
    Public Const STATUS_STOP As Integer = 5
    Public Const STATUS_DEFERMENT As Integer = 6

    ''' <summary>
    ''' 営業ステータス。CLOSE は引渡し済み（TBL_MST_STATUS の 3）。
    ''' </summary>
    Public Enum eBSTATUS
        CLOSE = STATUS_DELIVERY
    End Enum

    Public Const ANALYSIS_DIV1_TANTOUSYA As Integer = 0
    Public Const ANALYSIS_DIV1_TUKI As Integer = 1
    Public Const ANALYSIS_DIV1_HIKIAIKUBUN As Integer = 2

    Public Const ANALYSIS_DIV2_URIAGE As Integer = 0
    Public Const ANALYSIS_DIV2_ARARI As Integer = 1
    Public Const ANALYSIS_DIV2_JYUTYUU As Integer = 2

    Public Const EXCEL_TEMPLATE_DIR As String = "Excel_Template"
    Public Const EXCEL_TEMPLATE_CUSTOMER_INFO As String = "顧客情報.xlt"
    Public Const EXCEL_TEMPLATE_CUSTOMER_LIST As String = "顧客一覧.xlt"
    Public Const EXCEL_TEMPLATE_BUSINESS_LIST As String = "営業一覧.xlt"
    Public Const EXCEL_TEMPLATE_BUSINESS_LIST_MEMO As String = "営業一覧メモあり.xlt"
    Public Const EXCEL_TEMPLATE_OB_REPORT As String = "年度別OB率.xlt"
    Public Const EXCEL_TEMPLATE_ALL_REPET As String = "年度別顧客リピート率.xlt"
    '20180501要求：_ワンランク上の提案！(2)T&Sの拡販に繋がる提案_ver5 №2 start
    Public Const EXCEL_TEMPLATE_ALL_CPO As String = "年度別CPO.xlt"
    '20180501要求：_ワンランク上の提案！(2)T&Sの拡販に繋がる提案_ver5 №2 end
    Public Const EXCEL_TEMPLATE_RFM As String = "RFM分析.xlt"
    Public Const EXCEL_TEMPLATE_LAYER_SAMPLE As String = "サンプル層別事例.xlt"

    Public Const DOC_FILES_PATH As String = "SybeRio\DOC_FILES"
    Public Const COMPANY_FILES_PATH As String = "SybeRio\MyCompany"

    Public Const MAPURL As String = "http://maps.google.co.jp/maps?hl=ja&q="
    Public Const SEND_DATA_HTML_URL As String = "send_data.htm"


    Public Const VIEW_ROW_NUM As Integer = 1000000

    Public PROC_MODE As String = ""
    ''' <summary>
    ''' The same character escapeStrForLikeSearch inserts before %, _ and #; a LIKE clause on its
    ''' output has to name this character in its ESCAPE clause.
    ''' </summary>
    Public Const ESCAPECHAR As String = "#"

    Public COLOR_COL_EVEN As Color = Color.White
    ''' <summary>
    ''' Even and odd rows get the same color, so there is no visible striping.
    ''' </summary>
    Public COLOR_COL_ODD As Color = Color.White
    Public ENABLED_BACK_COLOR As Color = Color.FromArgb(180, 180, 180)

    '診断連携type
    Public Const NAME_DIV_SMD As String = "SMD"
    ''' <summary>
    ''' NAME_DIV_SMD and NAME_DIV_SMS have the same values as NAME_SMD and NAME_SMS further down.
    ''' </summary>
    Public Const NAME_DIV_SMS As String = "SMS"


    Public Const VERSION_PREFIX As String = "Ver"


    Public Const COMMON_ID_LENGTH As Integer = 32

    '部位
    Public Const NAME_BUI As String = "BUI"

    '販促種類
    Public Const NAME_EGS As String = "EGS"

    '業種
    Public Const NAME_GYS As String = "GYS"

    'ハウスメーカー
    Public Const NAME_HMK As String = "HMK"

    '引合区分
    Public Const NAME_JNK As String = "JNK"

    '器具
    Public Const NAME_KIG As String = "KIG"

    '工事形態
    Public Const NAME_KJT As String = "KJT"

    '建築形態
    Public Const NAME_KKT As String = "KKT"

    '建築構造
    Public Const NAME_KKZ As String = "KKZ"

    '家族形態
    Public Const NAME_KZK As String = "KZK"

    '間取り
    Public Const NAME_MDR As String = "MDR"

    'メーカー
    Public Const NAME_MKA As String = "MKA"

    '職種
    Public Const NAME_SKG As String = "SKG"

    '所有形態
    Public Const NAME_SKT As String = "SKT"

    '診断
    Public Const NAME_SMD As String = "SMD"

    '診断器具
    Public Const NAME_SMS As String = "SMS"

    '土地単位
    Public Const NAME_TTN As String = "TTN"

    '続柄
    Public Const NAME_ZKG As String = "ZKG"


    '部位
    Public Const STR_NAME_BUI As String = "部位"

    '販促種類
    Public Const STR_NAME_EGS As String = "販促種類"

    '業種
    Public Const STR_NAME_GYS As String = "業種"

    'ハウスメーカー
    Public Const STR_NAME_HMK As String = "ハウスメーカー"

    '引合区分
    Public Const STR_NAME_JNK As String = "引合区分"

    '器具
    Public Const STR_NAME_KIG As String = "器具"

    '工事形態
    Public Const STR_NAME_KJT As String = "工事形態"

    '建築形態
    Public Const STR_NAME_KKT As String = "建築形態"

    '建築構造
    Public Const STR_NAME_KKZ As String = "建築構造"

    '家族形態
    Public Const STR_NAME_KZK As String = "家族形態"

    '間取り
    Public Const STR_NAME_MDR As String = "間取り"

    'メーカー
    Public Const STR_NAME_MKA As String = "メーカー"

    '職種
    Public Const STR_NAME_SKG As String = "職種"

    '所有形態
    Public Const STR_NAME_SKT As String = "所有形態"

    '診断
    Public Const STR_NAME_SMD As String = "診断"

    '診断器具
    Public Const STR_NAME_SMS As String = "診断器具"

    '土地単位
    Public Const STR_NAME_TTN As String = "土地単位"

    '続柄
    Public Const STR_NAME_ZKG As String = "続柄"

    'システム管理メニューで使う番号・コード
    Public Const TABLE_NO_0 As Integer = 0
    Public Const ROW_NO_0 As Integer = 0
    Public Const ATTRIBUTE_FIELD_NO_0 As Integer = 0
    Public Const DATAGRIDVIEW_TARGET_FILED_NO_3 As Integer = 3
    ''' <summary>
    ''' The error code for which getErrMsg adds the exception message and no timestamp.
    ''' </summary>
    Public Const ERR_LEVEL_CODE_90001 As String = "90001"
    Public Const NON_AUTO_GENERATE_COLUMNS As Boolean = False

End Module
