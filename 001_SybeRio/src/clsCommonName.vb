''' <summary>
''' Reads selection lists from TBL_NAME, picking rows by a NAME_DIV category code, and returns them
''' as DataSets for bound choice controls. Each public getter passes one private category constant
''' to one of three private query helpers. The plain helper returns every row of the category. The
''' _space helper drops rows with an empty NAME and inserts a blank first row. The two-argument
''' overload limits SEQ to one block of a hundred. getProduct applies the same blank-first-row step
''' to TBL_MST_PRODUCT, and getRelationText turns the relation list into a Hashtable keyed by SEQ.
''' Every query creates its own clsSQL, so calls share no state and need no order.
''' </summary>
Public Class clsCommonName


    ''' <summary>
    ''' Each constant is a NAME_DIV value in TBL_NAME, and each getter below chooses one of them.
    ''' </summary>
    Private Const NAME_BUI As String = "BUI"
    Private Const NAME_EGS As String = "EGS"
    Private Const NAME_GYS As String = "GYS"
    Private Const NAME_HMK As String = "HMK"
    Private Const NAME_JNK As String = "JNK"
    Private Const NAME_KIG As String = "KIG"
    Private Const NAME_KJT As String = "KJT"
    Private Const NAME_KKT As String = "KKT"
    Private Const NAME_KKZ As String = "KKZ"
    Private Const NAME_KZK As String = "KZK"
    Private Const NAME_MDR As String = "MDR"
    Private Const NAME_MKA As String = "MKA"
    Private Const NAME_SKG As String = "SKG"
    Private Const NAME_SKT As String = "SKT"
    Private Const NAME_SMD As String = "SMD"
    Private Const NAME_SMS As String = "SMS"
    Private Const NAME_TTN As String = "TTN"
    Private Const NAME_ZKG As String = "ZKG"
    Private Const NAME_RFM As String = "RFM" 'テレビリモコン動作確認用UP詳細マスタ


    ''' <summary>
    ''' 共通名称の取得（sw）
    ''' 
    ''' </summary>
    ''' <param name="name_div">共通名称区分</param>
    ''' <returns>DataSet</returns>
    Private Function selectName(ByVal name_div As String) As DataSet

        Dim clsSql As New clsSQL
        Dim strSQL As String
        ' Returns all rows of the category, including rows whose NAME is empty, and adds no
        ' placeholder row.
        strSQL = "SELECT * FROM TBL_NAME WHERE NAME_DIV = '" & name_div & "'"
        Return clsSql.SQLQuerys(strSQL)

    End Function

    ''' <summary>
    ''' 共通名称の取得（先頭に名称の空白を設けます）
    ''' </summary>
    ''' <param name="name_div">共通名称区分</param>
    ''' <returns>DataSet</returns>
    Private Function selectName_space(ByVal name_div As String) As DataSet

        Dim clsSql As New clsSQL
        Dim ds As New DataSet
        Dim strSQL As String
        ' Rows with an empty NAME are filtered out here, so the only empty choice in the result is
        ' the one inserted below.
        strSQL = "SELECT * FROM TBL_NAME WHERE NAME_DIV='" & name_div & "' AND NAME<>''"
        ds = clsSql.SQLQuerys(strSQL)

        '先頭に空白を入れる
        Dim dt As DataTable
        ' Tables(0) must exist; if the query result holds no table, this line raises an exception
        ' before anything is returned.
        dt = ds.Tables(0)
        Dim dr As DataRow
        dr = dt.NewRow
        ' The placeholder's first column gets 0, and after insertion its NAME is blanked and its
        ' SEQ is set to 0, so the result must have NAME and SEQ columns.
        dr(0) = 0
        ' InsertAt(…, 0) places the blank row ahead of every queried row, so a bound list shows an
        ' empty choice at index 0 whatever order the query returns.
        dt.Rows.InsertAt(dr, 0)
        dt.Rows(0)("NAME") = ""
        dt.Rows(0)("SEQ") = 0

        Return ds

    End Function

    ''' <summary>
    ''' 共通名称の取得（sw）
    ''' </summary>
    ''' <param name="name_div">共通名称区分</param>
    ''' <param name="seq">共通名称順</param>
    ''' <returns>DataSet</returns>
    Private Function selectName(ByVal name_div As String, ByVal seq As String) As DataSet


        Dim clsSql As New clsSQL
        Dim strSQL As String

        ' seq works as a hundreds prefix: for example, seq "12" yields SEQ >=1200 AND SEQ<=1299,
        ' which keeps only that block of codes.
        strSQL = "SELECT * FROM TBL_NAME WHERE NAME_DIV='" & name_div & "' AND SEQ >=" & seq & _
            "00 AND SEQ<=" & seq & "99"

        Return clsSql.SQLQuerys(strSQL)

    End Function



    ''' <summary>
    ''' 部位の選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getPart() As DataSet

        Return selectName_space(NAME_BUI)

    End Function

    ''' <summary>
    ''' 営業種別選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getSalesKind() As DataSet

        Return selectName(NAME_EGS)

    End Function

    ''' <summary>
    ''' 営業種別選択肢取得（先頭に空白あり）
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getSalesKind_sp() As DataSet

        Return selectName_space(NAME_EGS)

    End Function

    ''' <summary>
    ''' 業種の選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getTypeOfIndustry() As DataSet

        Return selectName_space(NAME_GYS)

    End Function

    ''' <summary>
    ''' メーカー名取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getHouseMaker() As DataSet

        Return selectName_space(NAME_HMK)

    End Function

    ''' <summary>
    ''' Returns the course list with no blank first row; getCourse_sp returns the same list with
    ''' one.
    ''' </summary>
    Public Function getCourse() As DataSet
        Return selectName(NAME_JNK)
    End Function
    ''' <summary>
    ''' コースの選択肢取得（先頭に空白あり）
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getCourse_sp() As DataSet
        Return selectName_space(NAME_JNK)
    End Function

    ''' <summary>
    ''' 建設種別の選択肢取得（先頭に空白あり）
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getConstruction_sp() As DataSet

        Return selectName_space(NAME_KJT)

    End Function

    ''' <summary>
    ''' 設置された家電の選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getAppliance() As DataSet

        Return selectName_space(NAME_KIG)

    End Function

    'Ver3.5
    ''' <summary>
    ''' 製品マスタから製品名を取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getProduct(ByVal strWhere As String) As DataSet
        Dim clsSql As New clsSQL
        Dim ds As New DataSet
        Dim strSQL As String
        ' strWhere is appended after the fixed condition, so a caller's text must begin with a
        ' connective such as AND, or with a clause such as ORDER BY.
        strSQL = "SELECT * FROM TBL_MST_PRODUCT WHERE PRODUCT_NAME<>'' " & strWhere
        ds = clsSql.SQLQuerys(strSQL)

        '先頭に空白を入れる
        Dim dt As DataTable
        dt = ds.Tables(0)
        Dim dr As DataRow
        dr = dt.NewRow
        ' Same placeholder step as selectName_space, but only PRODUCT_NAME is blanked; no SEQ
        ' value is set.
        dr(0) = 0
        dt.Rows.InsertAt(dr, 0)
        dt.Rows(0)("PRODUCT_NAME") = ""

        Return ds
    End Function


    ''' <summary>
    ''' 建設種別の選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getConstruction(Optional ByVal IsAddSpace As Boolean = True) As DataSet

        ' The default True gives a blank first choice with empty-name rows removed; False returns
        ' the raw category, empty names included.
        If IsAddSpace = True Then
            Return selectName_space(NAME_KJT)
        End If
        Return selectName(NAME_KJT)

    End Function
    ''' <summary>
    ''' 建物形態の選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getBuildingForm() As DataSet

        Return selectName_space(NAME_KKT)

    End Function

    ''' <summary>
    ''' 建物構造の選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getBuildingStructure() As DataSet

        Return selectName_space(NAME_KKZ)

    End Function

    ''' <summary>
    ''' 世帯構成の選択肢
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getFamilyForm() As DataSet

        Return selectName(NAME_KZK)

    End Function

    ''' <summary>
    ''' 間取りの選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getLayout() As DataSet

        Return selectName_space(NAME_MDR)

    End Function

    ''' <summary>
    ''' メーカーの選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getMaker() As DataSet

        Return selectName_space(NAME_MKA)

    End Function

    ''' <summary>
    ''' 職業の選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getOccupation() As DataSet

        Return selectName_space(NAME_SKG)

    End Function

    ''' <summary>
    ''' 所有形態の選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getLandholdingForm() As DataSet

        Return selectName_space(NAME_SKT)

    End Function

    ''' <summary>
    ''' 水診断の選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getWaterDiagnosis() As DataSet
        Return selectName(NAME_SMD)
    End Function

    ''' <summary>
    ''' 水関連商品の選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getWaterAppliance(ByVal div As String) As DataSet
        ' div is passed on as the SEQ block prefix, so div "3" returns SEQ 300 to 399.
        Return selectName(NAME_SMS, div)
    End Function

    ''' <summary>
    ''' 土地単位の選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getLandUnit() As DataSet

        Return selectName(NAME_TTN)

    End Function

    ''' <summary>
    ''' 続柄の選択肢取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getRelation() As DataSet

        Return selectName_space(NAME_ZKG)

    End Function


    ''' <summary>
    ''' 家族構成情報取得（ハッシュテーブル）
    ''' </summary>
    ''' <returns>ハッシュテーブル</returns>
    Public Function getRelationText() As Hashtable
        Dim htRelation As New Hashtable
        Dim cls As New clsCommonName
        Dim ds As DataSet = cls.getRelation()
        For Index As Integer = 0 To ds.Tables(0).Rows.Count - 1
            ' Keys are SEQ converted to text and values are the NAME column, so the inserted blank
            ' row adds key "0" with an empty value. A duplicate SEQ would make Hashtable.Add
            ' throw.
            htRelation.Add(CStr(ds.Tables(0).Rows(Index).Item("SEQ")), ds.Tables(0).Rows(Index).Item("name"))
        Next
        Return htRelation
    End Function

    ''' <summary>
    ''' テレビリモコン動作確認用UP詳細マスタ情報取得
    ''' </summary>
    ''' <returns>選択肢データ</returns>
    Public Function getRFMInfo() As DataSet
        Return selectName_space(NAME_RFM)
    End Function

End Class
