''' <summary>
''' RFM分析 層別一覧。MainWindow が param_* を設定してから initForm を呼ぶ。
''' </summary>
Public Class frm_customer_layer_sample

    ' 顧客層名
    Public param_customer_name As String
    ' 層の条件
    Public param_r As Integer
    Public param_f As Integer
    Public param_m As Integer
    Public param_r_year As Integer
    Public param_r_month As Integer
    Public param_r_type As Integer
    Public param_f_num_min As Integer
    Public param_f_num_max As Integer
    Public param_f_type As Integer
    Public param_m_money As Integer
    Public param_m_type As Integer

    ''' <summary>
    ''' 画面の初期表示（MainWindow が表示のたびに呼ぶ）
    ''' </summary>
    Public Sub initForm()
    End Sub

End Class
