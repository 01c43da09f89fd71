<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class report_A4_18
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Public Sub New()
        MyBase.New()
        '
        ' この呼び出しは、デザイナーで必要です。
        '
        InitializeComponent()
        '
        ' InitializeComponent() 呼び出しの後で初期化操作を追加します。
        '
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            '
            ' 必要に応じて、直接破棄するために、フォーム デザイナで管理されているオブジェクトを破棄します。
            '
        End If
        MyBase.Dispose(disposing)
    End Sub

    'メモ: 以下のプロシージャはアクティブ レポート デザイナに必要です。
    'アクティブ レポート デザイナを使用して変更できます。
    'コード エディタを使用して、ここで変更するようにしてください。
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(report_A4_18))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox7 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox8 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox9 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox10 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox11 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox12 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox13 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox14 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox15 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox16 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox17 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox18 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox19 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox20 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox21 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox22 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox23 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox24 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox25 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox26 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox27 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox28 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox29 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox30 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox31 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox32 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox33 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox34 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox35 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox36 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox37 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox38 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox39 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox40 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox41 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox42 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox43 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox44 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox45 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox46 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox47 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox48 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox49 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox50 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox51 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox52 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox53 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox54 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox55 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox56 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox57 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox58 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox59 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox60 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox61 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox62 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox63 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox64 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox65 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox66 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox67 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox68 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox69 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox70 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox71 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox72 = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.25!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.TextBox10, Me.TextBox11, Me.TextBox12, Me.TextBox13, Me.TextBox14, Me.TextBox15, Me.TextBox16, Me.TextBox17, Me.TextBox18, Me.TextBox19, Me.TextBox20, Me.TextBox21, Me.TextBox22, Me.TextBox23, Me.TextBox24, Me.TextBox25, Me.TextBox26, Me.TextBox27, Me.TextBox28, Me.TextBox29, Me.TextBox30, Me.TextBox31, Me.TextBox32, Me.TextBox33, Me.TextBox34, Me.TextBox35, Me.TextBox36, Me.TextBox37, Me.TextBox38, Me.TextBox39, Me.TextBox40, Me.TextBox41, Me.TextBox42, Me.TextBox43, Me.TextBox44, Me.TextBox45, Me.TextBox46, Me.TextBox47, Me.TextBox48, Me.TextBox49, Me.TextBox50, Me.TextBox51, Me.TextBox52, Me.TextBox53, Me.TextBox54, Me.TextBox55, Me.TextBox56, Me.TextBox57, Me.TextBox58, Me.TextBox59, Me.TextBox60, Me.TextBox61, Me.TextBox62, Me.TextBox63, Me.TextBox64, Me.TextBox65, Me.TextBox66, Me.TextBox67, Me.TextBox68, Me.TextBox69, Me.TextBox70, Me.TextBox71, Me.TextBox72})
        Me.Detail.Height = 9.99!
        Me.Detail.Name = "Detail"
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Height = 0.188!
        Me.TextBox1.Left = 0.15!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox1.Text = "〒123-4567"
        Me.TextBox1.Top = 0.3!
        Me.TextBox1.Width = 2.45!
        '
        'TextBox2
        '
        Me.TextBox2.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Height = 0.188!
        Me.TextBox2.Left = 0.2!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox2.Text = "東京都架空市見本町"
        Me.TextBox2.Top = 0.55!
        Me.TextBox2.Width = 2.45!
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Height = 0.188!
        Me.TextBox3.Left = 0.25!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox3.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox3.Top = 0.7375!
        Me.TextBox3.Width = 2.45!
        '
        'TextBox4
        '
        Me.TextBox4.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Height = 0.25!
        Me.TextBox4.Left = 0.2!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox4.Text = "見本商事　様"
        Me.TextBox4.Top = 1.05!
        Me.TextBox4.Width = 2.45!
        '
        'TextBox5
        '
        Me.TextBox5.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Height = 0.188!
        Me.TextBox5.Left = 2.906!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox5.Text = "〒765-4321"
        Me.TextBox5.Top = 0.3!
        Me.TextBox5.Width = 2.45!
        '
        'TextBox6
        '
        Me.TextBox6.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Height = 0.188!
        Me.TextBox6.Left = 2.956!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox6.Text = "サンプル県見本市見本町"
        Me.TextBox6.Top = 0.55!
        Me.TextBox6.Width = 2.45!
        '
        'TextBox7
        '
        Me.TextBox7.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox7.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox7.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox7.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox7.Height = 0.188!
        Me.TextBox7.Left = 3.006!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox7.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox7.Top = 0.7375!
        Me.TextBox7.Width = 2.45!
        '
        'TextBox8
        '
        Me.TextBox8.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox8.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox8.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox8.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox8.Height = 0.25!
        Me.TextBox8.Left = 2.956!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox8.Text = "山田 太郎　様"
        Me.TextBox8.Top = 1.05!
        Me.TextBox8.Width = 2.45!
        '
        'TextBox9
        '
        Me.TextBox9.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox9.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox9.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox9.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox9.Height = 0.188!
        Me.TextBox9.Left = 5.662!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox9.Text = "〒123-4567"
        Me.TextBox9.Top = 0.3!
        Me.TextBox9.Width = 2.45!
        '
        'TextBox10
        '
        Me.TextBox10.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox10.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox10.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox10.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox10.Height = 0.188!
        Me.TextBox10.Left = 5.712!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox10.Text = "東京都架空市見本町"
        Me.TextBox10.Top = 0.55!
        Me.TextBox10.Width = 2.45!
        '
        'TextBox11
        '
        Me.TextBox11.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox11.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox11.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox11.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox11.Height = 0.188!
        Me.TextBox11.Left = 5.762!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox11.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox11.Top = 0.7375!
        Me.TextBox11.Width = 2.45!
        '
        'TextBox12
        '
        Me.TextBox12.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox12.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox12.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox12.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox12.Height = 0.25!
        Me.TextBox12.Left = 5.712!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox12.Text = "見本商事　様"
        Me.TextBox12.Top = 1.05!
        Me.TextBox12.Width = 2.45!
        '
        'TextBox13
        '
        Me.TextBox13.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox13.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox13.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox13.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox13.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox13.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox13.Height = 0.188!
        Me.TextBox13.Left = 0.15!
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox13.Text = "〒765-4321"
        Me.TextBox13.Top = 1.965!
        Me.TextBox13.Width = 2.45!
        '
        'TextBox14
        '
        Me.TextBox14.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox14.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox14.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox14.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox14.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox14.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox14.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox14.Height = 0.188!
        Me.TextBox14.Left = 0.2!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox14.Text = "サンプル県見本市見本町"
        Me.TextBox14.Top = 2.215!
        Me.TextBox14.Width = 2.45!
        '
        'TextBox15
        '
        Me.TextBox15.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox15.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox15.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox15.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox15.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox15.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox15.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox15.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox15.Height = 0.188!
        Me.TextBox15.Left = 0.25!
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox15.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox15.Top = 2.4025!
        Me.TextBox15.Width = 2.45!
        '
        'TextBox16
        '
        Me.TextBox16.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox16.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox16.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox16.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox16.Height = 0.25!
        Me.TextBox16.Left = 0.2!
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox16.Text = "山田 太郎　様"
        Me.TextBox16.Top = 2.715!
        Me.TextBox16.Width = 2.45!
        '
        'TextBox17
        '
        Me.TextBox17.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox17.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox17.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox17.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox17.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox17.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox17.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox17.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox17.Height = 0.188!
        Me.TextBox17.Left = 2.906!
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox17.Text = "〒123-4567"
        Me.TextBox17.Top = 1.965!
        Me.TextBox17.Width = 2.45!
        '
        'TextBox18
        '
        Me.TextBox18.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox18.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox18.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox18.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox18.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox18.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox18.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox18.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox18.Height = 0.188!
        Me.TextBox18.Left = 2.956!
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox18.Text = "東京都架空市見本町"
        Me.TextBox18.Top = 2.215!
        Me.TextBox18.Width = 2.45!
        '
        'TextBox19
        '
        Me.TextBox19.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox19.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox19.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox19.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox19.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox19.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox19.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox19.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox19.Height = 0.188!
        Me.TextBox19.Left = 3.006!
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox19.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox19.Top = 2.4025!
        Me.TextBox19.Width = 2.45!
        '
        'TextBox20
        '
        Me.TextBox20.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox20.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox20.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox20.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox20.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox20.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox20.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox20.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox20.Height = 0.25!
        Me.TextBox20.Left = 2.956!
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox20.Text = "見本商事　様"
        Me.TextBox20.Top = 2.715!
        Me.TextBox20.Width = 2.45!
        '
        'TextBox21
        '
        Me.TextBox21.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox21.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox21.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox21.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox21.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox21.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox21.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox21.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox21.Height = 0.188!
        Me.TextBox21.Left = 5.662!
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox21.Text = "〒765-4321"
        Me.TextBox21.Top = 1.965!
        Me.TextBox21.Width = 2.45!
        '
        'TextBox22
        '
        Me.TextBox22.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox22.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox22.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox22.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox22.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox22.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox22.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox22.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox22.Height = 0.188!
        Me.TextBox22.Left = 5.712!
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox22.Text = "サンプル県見本市見本町"
        Me.TextBox22.Top = 2.215!
        Me.TextBox22.Width = 2.45!
        '
        'TextBox23
        '
        Me.TextBox23.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox23.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox23.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox23.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox23.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox23.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox23.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox23.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox23.Height = 0.188!
        Me.TextBox23.Left = 5.762!
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox23.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox23.Top = 2.4025!
        Me.TextBox23.Width = 2.45!
        '
        'TextBox24
        '
        Me.TextBox24.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox24.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox24.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox24.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox24.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox24.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox24.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox24.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox24.Height = 0.25!
        Me.TextBox24.Left = 5.712!
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox24.Text = "山田 太郎　様"
        Me.TextBox24.Top = 2.715!
        Me.TextBox24.Width = 2.45!
        '
        'TextBox25
        '
        Me.TextBox25.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox25.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox25.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox25.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox25.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox25.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox25.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox25.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox25.Height = 0.188!
        Me.TextBox25.Left = 0.15!
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox25.Text = "〒123-4567"
        Me.TextBox25.Top = 3.63!
        Me.TextBox25.Width = 2.45!
        '
        'TextBox26
        '
        Me.TextBox26.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox26.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox26.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox26.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox26.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox26.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox26.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox26.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox26.Height = 0.188!
        Me.TextBox26.Left = 0.2!
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox26.Text = "東京都架空市見本町"
        Me.TextBox26.Top = 3.88!
        Me.TextBox26.Width = 2.45!
        '
        'TextBox27
        '
        Me.TextBox27.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox27.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox27.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox27.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox27.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox27.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox27.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox27.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox27.Height = 0.188!
        Me.TextBox27.Left = 0.25!
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox27.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox27.Top = 4.0675!
        Me.TextBox27.Width = 2.45!
        '
        'TextBox28
        '
        Me.TextBox28.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox28.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox28.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox28.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox28.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox28.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox28.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox28.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox28.Height = 0.25!
        Me.TextBox28.Left = 0.2!
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox28.Text = "見本商事　様"
        Me.TextBox28.Top = 4.38!
        Me.TextBox28.Width = 2.45!
        '
        'TextBox29
        '
        Me.TextBox29.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox29.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox29.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox29.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox29.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox29.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox29.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox29.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox29.Height = 0.188!
        Me.TextBox29.Left = 2.906!
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox29.Text = "〒765-4321"
        Me.TextBox29.Top = 3.63!
        Me.TextBox29.Width = 2.45!
        '
        'TextBox30
        '
        Me.TextBox30.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox30.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox30.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox30.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox30.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox30.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox30.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox30.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox30.Height = 0.188!
        Me.TextBox30.Left = 2.956!
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox30.Text = "サンプル県見本市見本町"
        Me.TextBox30.Top = 3.88!
        Me.TextBox30.Width = 2.45!
        '
        'TextBox31
        '
        Me.TextBox31.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox31.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox31.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox31.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox31.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox31.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox31.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox31.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox31.Height = 0.188!
        Me.TextBox31.Left = 3.006!
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox31.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox31.Top = 4.0675!
        Me.TextBox31.Width = 2.45!
        '
        'TextBox32
        '
        Me.TextBox32.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox32.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox32.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox32.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox32.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox32.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox32.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox32.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox32.Height = 0.25!
        Me.TextBox32.Left = 2.956!
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox32.Text = "山田 太郎　様"
        Me.TextBox32.Top = 4.38!
        Me.TextBox32.Width = 2.45!
        '
        'TextBox33
        '
        Me.TextBox33.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox33.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox33.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox33.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox33.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox33.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox33.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox33.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox33.Height = 0.188!
        Me.TextBox33.Left = 5.662!
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox33.Text = "〒123-4567"
        Me.TextBox33.Top = 3.63!
        Me.TextBox33.Width = 2.45!
        '
        'TextBox34
        '
        Me.TextBox34.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox34.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox34.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox34.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox34.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox34.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox34.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox34.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox34.Height = 0.188!
        Me.TextBox34.Left = 5.712!
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox34.Text = "東京都架空市見本町"
        Me.TextBox34.Top = 3.88!
        Me.TextBox34.Width = 2.45!
        '
        'TextBox35
        '
        Me.TextBox35.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox35.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox35.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox35.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox35.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox35.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox35.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox35.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox35.Height = 0.188!
        Me.TextBox35.Left = 5.762!
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox35.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox35.Top = 4.0675!
        Me.TextBox35.Width = 2.45!
        '
        'TextBox36
        '
        Me.TextBox36.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox36.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox36.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox36.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox36.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox36.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox36.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox36.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox36.Height = 0.25!
        Me.TextBox36.Left = 5.712!
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox36.Text = "見本商事　様"
        Me.TextBox36.Top = 4.38!
        Me.TextBox36.Width = 2.45!
        '
        'TextBox37
        '
        Me.TextBox37.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox37.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox37.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox37.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox37.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox37.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox37.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox37.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox37.Height = 0.188!
        Me.TextBox37.Left = 0.15!
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox37.Text = "〒765-4321"
        Me.TextBox37.Top = 5.295!
        Me.TextBox37.Width = 2.45!
        '
        'TextBox38
        '
        Me.TextBox38.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox38.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox38.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox38.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox38.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox38.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox38.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox38.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox38.Height = 0.188!
        Me.TextBox38.Left = 0.2!
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox38.Text = "サンプル県見本市見本町"
        Me.TextBox38.Top = 5.545!
        Me.TextBox38.Width = 2.45!
        '
        'TextBox39
        '
        Me.TextBox39.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox39.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox39.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox39.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox39.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox39.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox39.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox39.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox39.Height = 0.188!
        Me.TextBox39.Left = 0.25!
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox39.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox39.Top = 5.7325!
        Me.TextBox39.Width = 2.45!
        '
        'TextBox40
        '
        Me.TextBox40.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox40.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox40.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox40.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox40.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox40.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox40.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox40.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox40.Height = 0.25!
        Me.TextBox40.Left = 0.2!
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox40.Text = "山田 太郎　様"
        Me.TextBox40.Top = 6.045!
        Me.TextBox40.Width = 2.45!
        '
        'TextBox41
        '
        Me.TextBox41.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox41.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox41.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox41.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox41.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox41.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox41.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox41.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox41.Height = 0.188!
        Me.TextBox41.Left = 2.906!
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox41.Text = "〒123-4567"
        Me.TextBox41.Top = 5.295!
        Me.TextBox41.Width = 2.45!
        '
        'TextBox42
        '
        Me.TextBox42.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox42.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox42.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox42.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox42.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox42.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox42.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox42.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox42.Height = 0.188!
        Me.TextBox42.Left = 2.956!
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox42.Text = "東京都架空市見本町"
        Me.TextBox42.Top = 5.545!
        Me.TextBox42.Width = 2.45!
        '
        'TextBox43
        '
        Me.TextBox43.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox43.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox43.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox43.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox43.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox43.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox43.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox43.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox43.Height = 0.188!
        Me.TextBox43.Left = 3.006!
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox43.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox43.Top = 5.7325!
        Me.TextBox43.Width = 2.45!
        '
        'TextBox44
        '
        Me.TextBox44.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox44.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox44.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox44.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox44.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox44.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox44.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox44.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox44.Height = 0.25!
        Me.TextBox44.Left = 2.956!
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox44.Text = "見本商事　様"
        Me.TextBox44.Top = 6.045!
        Me.TextBox44.Width = 2.45!
        '
        'TextBox45
        '
        Me.TextBox45.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox45.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox45.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox45.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox45.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox45.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox45.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox45.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox45.Height = 0.188!
        Me.TextBox45.Left = 5.662!
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox45.Text = "〒765-4321"
        Me.TextBox45.Top = 5.295!
        Me.TextBox45.Width = 2.45!
        '
        'TextBox46
        '
        Me.TextBox46.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox46.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox46.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox46.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox46.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox46.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox46.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox46.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox46.Height = 0.188!
        Me.TextBox46.Left = 5.712!
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox46.Text = "サンプル県見本市見本町"
        Me.TextBox46.Top = 5.545!
        Me.TextBox46.Width = 2.45!
        '
        'TextBox47
        '
        Me.TextBox47.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox47.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox47.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox47.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox47.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox47.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox47.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox47.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox47.Height = 0.188!
        Me.TextBox47.Left = 5.762!
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox47.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox47.Top = 5.7325!
        Me.TextBox47.Width = 2.45!
        '
        'TextBox48
        '
        Me.TextBox48.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox48.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox48.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox48.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox48.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox48.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox48.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox48.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox48.Height = 0.25!
        Me.TextBox48.Left = 5.712!
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox48.Text = "山田 太郎　様"
        Me.TextBox48.Top = 6.045!
        Me.TextBox48.Width = 2.45!
        '
        'TextBox49
        '
        Me.TextBox49.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox49.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox49.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox49.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox49.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox49.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox49.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox49.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox49.Height = 0.188!
        Me.TextBox49.Left = 0.15!
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox49.Text = "〒123-4567"
        Me.TextBox49.Top = 6.96!
        Me.TextBox49.Width = 2.45!
        '
        'TextBox50
        '
        Me.TextBox50.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox50.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox50.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox50.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox50.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox50.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox50.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox50.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox50.Height = 0.188!
        Me.TextBox50.Left = 0.2!
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox50.Text = "東京都架空市見本町"
        Me.TextBox50.Top = 7.21!
        Me.TextBox50.Width = 2.45!
        '
        'TextBox51
        '
        Me.TextBox51.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox51.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox51.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox51.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox51.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox51.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox51.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox51.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox51.Height = 0.188!
        Me.TextBox51.Left = 0.25!
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox51.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox51.Top = 7.3975!
        Me.TextBox51.Width = 2.45!
        '
        'TextBox52
        '
        Me.TextBox52.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox52.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox52.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox52.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox52.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox52.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox52.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox52.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox52.Height = 0.25!
        Me.TextBox52.Left = 0.2!
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox52.Text = "見本商事　様"
        Me.TextBox52.Top = 7.71!
        Me.TextBox52.Width = 2.45!
        '
        'TextBox53
        '
        Me.TextBox53.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox53.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox53.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox53.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox53.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox53.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox53.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox53.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox53.Height = 0.188!
        Me.TextBox53.Left = 2.906!
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox53.Text = "〒765-4321"
        Me.TextBox53.Top = 6.96!
        Me.TextBox53.Width = 2.45!
        '
        'TextBox54
        '
        Me.TextBox54.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox54.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox54.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox54.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox54.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox54.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox54.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox54.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox54.Height = 0.188!
        Me.TextBox54.Left = 2.956!
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox54.Text = "サンプル県見本市見本町"
        Me.TextBox54.Top = 7.21!
        Me.TextBox54.Width = 2.45!
        '
        'TextBox55
        '
        Me.TextBox55.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox55.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox55.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox55.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox55.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox55.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox55.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox55.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox55.Height = 0.188!
        Me.TextBox55.Left = 3.006!
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox55.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox55.Top = 7.3975!
        Me.TextBox55.Width = 2.45!
        '
        'TextBox56
        '
        Me.TextBox56.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox56.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox56.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox56.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox56.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox56.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox56.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox56.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox56.Height = 0.25!
        Me.TextBox56.Left = 2.956!
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox56.Text = "山田 太郎　様"
        Me.TextBox56.Top = 7.71!
        Me.TextBox56.Width = 2.45!
        '
        'TextBox57
        '
        Me.TextBox57.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox57.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox57.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox57.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox57.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox57.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox57.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox57.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox57.Height = 0.188!
        Me.TextBox57.Left = 5.662!
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox57.Text = "〒123-4567"
        Me.TextBox57.Top = 6.96!
        Me.TextBox57.Width = 2.45!
        '
        'TextBox58
        '
        Me.TextBox58.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox58.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox58.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox58.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox58.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox58.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox58.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox58.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox58.Height = 0.188!
        Me.TextBox58.Left = 5.712!
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox58.Text = "東京都架空市見本町"
        Me.TextBox58.Top = 7.21!
        Me.TextBox58.Width = 2.45!
        '
        'TextBox59
        '
        Me.TextBox59.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox59.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox59.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox59.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox59.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox59.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox59.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox59.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox59.Height = 0.188!
        Me.TextBox59.Left = 5.762!
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox59.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox59.Top = 7.3975!
        Me.TextBox59.Width = 2.45!
        '
        'TextBox60
        '
        Me.TextBox60.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox60.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox60.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox60.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox60.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox60.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox60.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox60.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox60.Height = 0.25!
        Me.TextBox60.Left = 5.712!
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox60.Text = "見本商事　様"
        Me.TextBox60.Top = 7.71!
        Me.TextBox60.Width = 2.45!
        '
        'TextBox61
        '
        Me.TextBox61.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox61.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox61.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox61.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox61.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox61.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox61.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox61.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox61.Height = 0.188!
        Me.TextBox61.Left = 0.15!
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox61.Text = "〒765-4321"
        Me.TextBox61.Top = 8.625!
        Me.TextBox61.Width = 2.45!
        '
        'TextBox62
        '
        Me.TextBox62.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox62.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox62.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox62.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox62.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox62.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox62.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox62.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox62.Height = 0.188!
        Me.TextBox62.Left = 0.2!
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox62.Text = "サンプル県見本市見本町"
        Me.TextBox62.Top = 8.875!
        Me.TextBox62.Width = 2.45!
        '
        'TextBox63
        '
        Me.TextBox63.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox63.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox63.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox63.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox63.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox63.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox63.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox63.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox63.Height = 0.188!
        Me.TextBox63.Left = 0.25!
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox63.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox63.Top = 9.0625!
        Me.TextBox63.Width = 2.45!
        '
        'TextBox64
        '
        Me.TextBox64.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox64.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox64.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox64.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox64.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox64.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox64.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox64.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox64.Height = 0.25!
        Me.TextBox64.Left = 0.2!
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox64.Text = "山田 太郎　様"
        Me.TextBox64.Top = 9.375!
        Me.TextBox64.Width = 2.45!
        '
        'TextBox65
        '
        Me.TextBox65.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox65.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox65.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox65.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox65.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox65.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox65.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox65.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox65.Height = 0.188!
        Me.TextBox65.Left = 2.906!
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox65.Text = "〒123-4567"
        Me.TextBox65.Top = 8.625!
        Me.TextBox65.Width = 2.45!
        '
        'TextBox66
        '
        Me.TextBox66.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox66.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox66.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox66.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox66.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox66.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox66.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox66.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox66.Height = 0.188!
        Me.TextBox66.Left = 2.956!
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox66.Text = "東京都架空市見本町"
        Me.TextBox66.Top = 8.875!
        Me.TextBox66.Width = 2.45!
        '
        'TextBox67
        '
        Me.TextBox67.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox67.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox67.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox67.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox67.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox67.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox67.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox67.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox67.Height = 0.188!
        Me.TextBox67.Left = 3.006!
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox67.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox67.Top = 9.0625!
        Me.TextBox67.Width = 2.45!
        '
        'TextBox68
        '
        Me.TextBox68.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox68.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox68.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox68.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox68.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox68.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox68.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox68.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox68.Height = 0.25!
        Me.TextBox68.Left = 2.956!
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox68.Text = "見本商事　様"
        Me.TextBox68.Top = 9.375!
        Me.TextBox68.Width = 2.45!
        '
        'TextBox69
        '
        Me.TextBox69.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox69.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox69.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox69.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox69.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox69.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox69.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox69.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox69.Height = 0.188!
        Me.TextBox69.Left = 5.662!
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox69.Text = "〒765-4321"
        Me.TextBox69.Top = 8.625!
        Me.TextBox69.Width = 2.45!
        '
        'TextBox70
        '
        Me.TextBox70.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox70.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox70.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox70.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox70.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox70.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox70.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox70.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox70.Height = 0.188!
        Me.TextBox70.Left = 5.712!
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox70.Text = "サンプル県見本市見本町"
        Me.TextBox70.Top = 8.875!
        Me.TextBox70.Width = 2.45!
        '
        'TextBox71
        '
        Me.TextBox71.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox71.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox71.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox71.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox71.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox71.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox71.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox71.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox71.Height = 0.188!
        Me.TextBox71.Left = 5.762!
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Style = "font-size: 9.75pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox71.Text = "１－２－３サンプルハイツ１０１"
        Me.TextBox71.Top = 9.0625!
        Me.TextBox71.Width = 2.45!
        '
        'TextBox72
        '
        Me.TextBox72.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox72.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox72.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox72.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox72.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox72.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox72.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox72.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox72.Height = 0.25!
        Me.TextBox72.Left = 5.712!
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Style = "font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; "
        Me.TextBox72.Text = "山田 太郎　様"
        Me.TextBox72.Top = 9.375!
        Me.TextBox72.Width = 2.45!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.25!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'report_A4_18
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Duplex = System.Drawing.Printing.Duplex.Simplex
        Me.PageSettings.Margins.Bottom = 0.35!
        Me.PageSettings.Margins.Left = 0!
        Me.PageSettings.Margins.Right = 0!
        Me.PageSettings.Margins.Top = 0.35!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 8.267!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; col" & _
                    "or: Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox7 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox8 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox13 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox14 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox15 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox16 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox17 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox18 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox19 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox20 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox21 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox22 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox23 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox24 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox25 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox26 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox27 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox28 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox29 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox30 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox31 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox32 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox33 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox34 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox35 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox36 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox37 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox38 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox39 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox40 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox41 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox42 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox43 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox44 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox45 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox46 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox47 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox48 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox49 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox50 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox51 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox52 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox53 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox54 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox55 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox56 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox57 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox58 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox59 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox60 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox61 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox62 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox63 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox64 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox65 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox66 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox67 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox68 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox69 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox70 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox71 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox72 As DataDynamics.ActiveReports.TextBox
End Class
