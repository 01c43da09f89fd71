' Checks one imported CSV row of customer and property data for required fields, and builds an
' optional lookup table from Japanese category labels to three-letter codes. The check reads fixed
' column positions, strips surrounding double quotes, and writes one log line per empty field. It
' keeps checking after a failure, so a row missing several fields produces several log lines. It
' only ever sets the caller's ret to False, so the caller must set ret to True before the call and
' read it afterwards.
Partial Public Class ErrCheck

#Region "フィールド"

    ''' <summary>
    ''' Stays Nothing unless the Boolean constructor is called with True, so any use of this table
    ''' must first check for Nothing.
    ''' </summary>
    Private mNameDivHashtable As Hashtable

#Region "定数"

    Private Const IMPORT_PROC_TYPE_SKIP As String = "1"
    Private Const IMPORT_PROC_TYPE_OVERWRITE As String = "2"

#End Region


#End Region


#Region "コンストラクタ"

    ''' <summary>
    ''' Leaves the label-to-code table as Nothing.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal IsNameMaster As Boolean)

        If IsNameMaster = True Then

            ' Hashtable.Add throws ArgumentException on a duplicate key, so every label added
            ' below must stay unique. Keys are matched as exact, case-sensitive strings.
            mNameDivHashtable = New Hashtable

            mNameDivHashtable.Add("部位", "BUI")
            mNameDivHashtable.Add("販促種類", "EGS")
            mNameDivHashtable.Add("業種", "GYS")
            mNameDivHashtable.Add("ハウスメーカー", "HMK")
            mNameDivHashtable.Add("引合区分", "JNK")
            mNameDivHashtable.Add("器具", "KIG")
            mNameDivHashtable.Add("工事形態", "KJT")
            mNameDivHashtable.Add("建築形態", "KKT")
            mNameDivHashtable.Add("建築構造", "KKZ")
            mNameDivHashtable.Add("家族形態", "KZK")
            mNameDivHashtable.Add("間取り", "MDR")
            mNameDivHashtable.Add("メーカー", "MKA")
            mNameDivHashtable.Add("職種", "SKG")
            mNameDivHashtable.Add("所有形態", "SKT")
            mNameDivHashtable.Add("診断", "SMD")
            mNameDivHashtable.Add("診断器具", "SMS")
            mNameDivHashtable.Add("土地単位", "TTN")
            mNameDivHashtable.Add("続柄", "ZKG")

        End If

    End Sub

#End Region

#Region "顧客物件情報 チェック"
    ''' <summary>
    ''' 顧客物件情報 チェック
    ''' </summary>
    ''' <param name="csvRecord">取込CSVレコード</param>
    ''' <param name="myLog">ログ作成オブジェクト</param>
    ''' <param name="logDir">ログファイル保存先のパス</param>
    ''' <param name="rowNumber">取込行番号</param>
    ''' <param name="ret">チェック結果</param>
    ''' <remarks></remarks>
    Public Sub CheckMstCustmerHouse(ByRef csvRecord As String(), ByRef myLog As Log, _
                                    ByRef logDir As String, ByRef rowNumber As Integer, ByRef ret As Boolean)


        '■取込レコードの必須チェック 顧客物件情報
        '必須チェックを行い、不正が見つかった場合はログを出力する
        '氏名
        Dim tmpName As String = csvRecord(1).ToString()
        ' Trim removes only double-quote characters from both ends, not spaces. A quoted value
        ' such as "山田" becomes 山田, and "" becomes empty and fails the check. A field holding only
        ' spaces passes.
        Dim name As String = tmpName.Trim(""""c)
        If name = "" Then
            Dim logStr As String
            ' The row shown in the log is rowNumber + 1, so zero-based row 4 is reported as [5].
            ' TimeString adds the current time.
            logStr = "顧客物件情報：氏名が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, logStr)
            ' The method does not return here, so the remaining fields are still checked and
            ' logged for the same row.
            ret = False
        End If
        '氏名（カナ）
        Dim tmpKana As String = csvRecord(2).ToString()
        Dim kana As String = tmpKana.Trim(""""c)
        If kana = "" Then
            Dim logStr As String
            logStr = "顧客物件情報：氏名(カナ)が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, logStr)
            ret = False
        End If
        '郵便番号
        Dim tmpZip1 As String = csvRecord(3).ToString()
        Dim zip1 As String = tmpZip1.Trim(""""c)
        If zip1 = "" Then
            Dim logStr As String
            logStr = "顧客物件情報：郵便番号が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, logStr)
            ret = False
        End If
        '住所
        Dim tmpAddress As String = csvRecord(4).ToString()
        Dim address As String = tmpAddress.Trim(""""c)
        If address = "" Then
            Dim logStr As String
            logStr = "顧客物件情報：顧客住所が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, logStr)
            ret = False
        End If
        '電話番号1
        Dim tmpTelNo1_1 As String = csvRecord(6).ToString()
        Dim telNo1_1 As String = tmpTelNo1_1.Trim(""""c)
        If telNo1_1 = "" Then
            Dim logStr As String
            logStr = "顧客物件情報：電話番号1が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, logStr)
            ret = False
        End If
        '物件名
        Dim tmpPropertyName As String = csvRecord(20).ToString()
        Dim propertyName As String = tmpPropertyName.Trim(""""c)
        If propertyName = "" Then
            Dim logStr As String
            logStr = "顧客物件情報：物件名が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, logStr)
            ret = False
        End If
        '物件郵便番号
        Dim tmpPropertyZip As String = csvRecord(21).ToString()
        Dim propertyZip As String = tmpPropertyZip.Trim(""""c)
        If propertyZip = "" Then
            Dim logStr As String
            logStr = "顧客物件情報：物件郵便番号が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, logStr)
            ret = False
        End If
        '物件住所
        Dim tmpPropertyAddress As String = csvRecord(22).ToString()
        Dim propertyAddress As String = tmpPropertyAddress.Trim(""""c)
        If propertyAddress = "" Then
            Dim logStr As String
            logStr = "顧客物件情報：物件住所が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, logStr)
            ret = False
        End If
        '物件電話番号
        Dim tmpPropertyTelNo1 As String = csvRecord(24).ToString()
        ' Only the first property telephone column, index 24, is required.
        Dim propertyTelNo1 As String = tmpPropertyTelNo1.Trim(""""c)
        If propertyTelNo1 = "" Then
            Dim logStr As String
            logStr = "顧客物件情報：物件電話番号が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, logStr)
            ret = False
        End If
        '土地面積単位
        Dim tmpTTunit As String = csvRecord(33).ToString()
        Dim TTunit As String = tmpTTunit.Trim(""""c)
        If TTunit = "" Then
            Dim logStr As String
            logStr = "顧客物件情報：土地面積単位が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, logStr)
            ret = False
        End If
        '建築面積単位
        Dim tmpKKunit As String = csvRecord(35).ToString()
        Dim KKunit As String = tmpKKunit.Trim(""""c)
        ' An empty building-area unit is the last check, so ret reflects every required field by
        ' the time the method returns.
        If KKunit = "" Then
            Dim logStr As String
            logStr = "顧客物件情報：建築面積単位が入力されていません。登録をスキップしました。[" + (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, logStr)
            ret = False
        End If

    End Sub
#End Region

End Class
