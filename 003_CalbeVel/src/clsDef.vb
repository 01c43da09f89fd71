''' <summary>
''' Collects constants shared across the program: the server name, storage folder paths,
''' three-letter tag codes with their display strings, the business-group label and the estimate
''' status values.
''' </summary>
Public Class clsDef
#Region "定数宣言"
    '   サーバー名
    Public Const SERVER_NAME As String = "127.0.0.1"

    '   会社フォルダパス
    Public Const COMPANY_FILES_PATH As String = "SybeRio\MyCompany"
    '   文書ファイルフォルダパス
    Public Const DOC_FILES_PATH As String = "SybeRio\DOC_FILES"
#Region "付箋名"
    '   付箋コード定数
    Public Const NAME_BUI As String = "BUI"                 '部位
    ''' <summary>
    ''' The codes are listed alphabetically, and each has a display string below with the same
    ''' suffix, so NAME_EGS pairs with STR_NAME_EGS. A new code needs an entry in both lists to keep
    ''' that pairing.
    ''' </summary>
    Public Const NAME_EGS As String = "EGS"                 '販促種類
    Public Const NAME_GYS As String = "GYS"                 '業種
    Public Const NAME_HMK As String = "HMK"                 'ハウスメーカー
    Public Const NAME_JNK As String = "JNK"                 '引合区分
    Public Const NAME_KIG As String = "KIG"                 '器具
    Public Const NAME_KJT As String = "KJT"                 '工事形態
    Public Const NAME_KKT As String = "KKT"                 '建築形態
    Public Const NAME_KKZ As String = "KKZ"                 '建築構造
    Public Const NAME_KZK As String = "KZK"                 '家族形態
    Public Const NAME_MDR As String = "MDR"                 '間取り
    Public Const NAME_MKA As String = "MKA"                 'メーカー
    Public Const NAME_SKG As String = "SKG"                 '職種
    Public Const NAME_SKT As String = "SKT"                 '所有形態
    Public Const NAME_SMD As String = "SMD"                 '診断
    Public Const NAME_SMS As String = "SMS"                 '診断器具
    Public Const NAME_TTN As String = "TTN"                 '土地単位
    Public Const NAME_ZKG As String = "ZKG"                 '続柄
    '   付箋名文字列定数
    Public Const STR_NAME_BUI As String = "部位"
    ''' <summary>
    ''' The strings follow the same order as the codes above, one per code.
    ''' </summary>
    Public Const STR_NAME_EGS As String = "販促種類"
    Public Const STR_NAME_GYS As String = "業種"
    Public Const STR_NAME_HMK As String = "ハウスメーカー"
    Public Const STR_NAME_JNK As String = "引合区分"
    Public Const STR_NAME_KIG As String = "器具"
    Public Const STR_NAME_KJT As String = "工事形態"
    Public Const STR_NAME_KKT As String = "建築形態"
    Public Const STR_NAME_KKZ As String = "建築構造"
    Public Const STR_NAME_KZK As String = "家族形態"
    Public Const STR_NAME_MDR As String = "間取り"
    Public Const STR_NAME_MKA As String = "メーカー"
    Public Const STR_NAME_SKG As String = "職種"
    Public Const STR_NAME_SKT As String = "所有形態"
    Public Const STR_NAME_SMD As String = "診断"
    Public Const STR_NAME_SMS As String = "診断器具"
    Public Const STR_NAME_TTN As String = "土地単位"
    Public Const STR_NAME_ZKG As String = "続柄"
#End Region
    Public Const BUSINESS_GROUP_NAME As String = "営業グループ"
    '   見積種別
    Public Enum eStatus As Integer
        ''' <summary>
        ''' Values start at 1, so an eStatus variable that was never assigned holds 0 and matches no
        ''' member. Negotiation, order and delivery are 1 to 3, and cancel, stop and deferment are 4
        ''' to 6.
        ''' </summary>
        STATUS_NEGOTIATIONS = 1     '商談中
        STATUS_ORDER = 2            '受注
        STATUS_DELIVERY = 3         '引渡済み
        STATUS_CANCEL = 4           'キャンセル
        STATUS_STOP = 5             '中断
        STATUS_DEFERMENT = 6        '見送り
    End Enum

#End Region
End Class
