''' <summary>
''' Defines field positions for the sales CSV layouts. DefCSVSales holds the 27 columns, 0 to 26,
''' that every stage shares. Each derived class inherits them and adds its own stage's columns from
''' index 27 on. Consts are Shared, so a derived class name also reaches the base columns; for
''' example, DefCSVSalesOrder.CUSTOMER_NAME is 0. Each class redeclares PROC, which shadows the base
''' value, so DefCSVSalesOrder.PROC is SALES_ORDER while DefCSVSales.PROC stays SALES.
''' </summary>
Public Class DefCSVSales
    Public Const PROC As String = "SALES"
    Public Const CUSTOMER_NAME As Integer = 0                   '01.顧客名
    Public Const CUSTOMER_PHONE As Integer = 1                  '02.顧客電話番号
    Public Const HOUSE_PHONE As Integer = 2                     '03.物件電話番号
    Public Const RECEPTIONIST_DATE As Integer = 3               '04.受付日
    Public Const RECEPTIONIST_NAME As Integer = 4               '05.受付人
    Public Const RECEPTIONIST_GROUP_NAME As Integer = 5         '06.受付グループ
    Public Const SALESMAN_NAME As Integer = 6                   '07.営業担当
    Public Const SALESMAN_GROUP_NAME As Integer = 7             '08.営業グループ
    Public Const INQUIRY_DIV As Integer = 8                     '09.引合区分
    Public Const RANK As Integer = 9                            '10.ランク
    Public Const CONSTRUCTION_FORM As Integer = 10              '11.工事形態
    Public Const MEMO As Integer = 11                           '12.メモ
    Public Const INVESTIGATION_DATE As Integer = 12             '13.調査日
    Public Const INVESTIGATION_PERSON As Integer = 13           '14.調査担当
    Public Const INVESTIGATION_GROUP_NAME As Integer = 14       '15.調査グループ
    Public Const INVESTIGATION_MEMO As Integer = 15             '16.調査メモ
    Public Const CONSTRUCTION_NAME As Integer = 16              '17.工事区分
    Public Const ESTIMATE_DATE As Integer = 17                  '18.見積依頼日
    Public Const ESTIMATOR As Integer = 18                      '19.見積担当者
    Public Const ESTIMATOR_GROUP_NAME As Integer = 19           '20.見積グループ
    Public Const ORDER_EXPECTED_DATE As Integer = 20            '21.受注予定日
    ''' <summary>
    ''' Column 21 here and EXPECTED_COMPLETION_DATE at 29 in the order layouts have the same label
    ''' but are separate fields, so select them by constant name, not by label.
    ''' </summary>
    Public Const COMPLETION_EXPECTED_DATE As Integer = 21       '22.完工予定日
    Public Const ESTIMATE_MONEY As Integer = 22                 '23.見積金額
    Public Const COST As Integer = 23                           '24.原価
    Public Const GROSS_MARGIN As Integer = 24                   '25.粗利額
    Public Const GROSS_MARGIN_RATE As Integer = 25              '26.粗利率
    ''' <summary>
    ''' ESTIMATE_MEMO at 26 is the last shared column, so derived layouts start at 27 to keep their
    ''' indexes from overlapping these.
    ''' </summary>
    Public Const ESTIMATE_MEMO As Integer = 26                  '27.見積メモ
End Class

''' <summary>
''' Order stage: columns 27 to 44 follow the shared 0 to 26, so a row has 45 fields, the count in
''' eColumns.TBL_BUSINESS2.
''' </summary>
Public Class DefCSVSalesOrder
    Inherits DefCSVSales
    Public Const PROC As String = "SALES_ORDER"
    Public Const ORDER_DATE As Integer = 27                     '28.受注日
    Public Const CONSTRUCTION_DATE As Integer = 28              '29.着工日
    Public Const EXPECTED_COMPLETION_DATE As Integer = 29       '30.完工予定日
    ''' <summary>
    ''' The five receipt slots alternate date then amount, so slot n has its date at 28 + 2n and its
    ''' amount at 29 + 2n; for n = 3 those are 34 and 35.
    ''' </summary>
    Public Const EXPECTED_RECEIPT_DATE1 As Integer = 30         '31.入金予定日1
    Public Const RECEIPT_MONEY1 As Integer = 31                 '32.入金額1
    Public Const EXPECTED_RECEIPT_DATE2 As Integer = 32         '33.入金予定日2
    Public Const RECEIPT_MONEY2 As Integer = 33                 '34.入金額2
    Public Const EXPECTED_RECEIPT_DATE3 As Integer = 34         '35.入金予定日3
    Public Const RECEIPT_MONEY3 As Integer = 35                 '36.入金額3
    Public Const EXPECTED_RECEIPT_DATE4 As Integer = 36         '37.入金予定日4
    Public Const RECEIPT_MONEY4 As Integer = 37                 '38.入金額4
    Public Const EXPECTED_RECEIPT_DATE5 As Integer = 38         '39.入金予定日5
    Public Const RECEIPT_MONEY5 As Integer = 39                 '40.入金額5
    Public Const LAST_ORDER_MONEY As Integer = 40               '41.最終受注金額
    ''' <summary>
    ''' ORDER_COST and the two margin constants after it are the order-stage counterparts of COST,
    ''' GROSS_MARGIN and GROSS_MARGIN_RATE at 23 to 25, read from later columns.
    ''' </summary>
    Public Const ORDER_COST As Integer = 41                     '42.原価
    Public Const ORDER_GROSS_MARGIN_MONEY As Integer = 42       '43.粗利額
    Public Const ORDER_GROSS_MARGIN_RATE As Integer = 43        '44.粗利率
    Public Const ORDER_MEMO As Integer = 44                     '45.受注メモ
End Class

''' <summary>
''' Delivery stage: this class inherits only DefCSVSales, so columns 27 to 44 repeat
''' DefCSVSalesOrder's values instead of inheriting them, and the two agree only while both lists
''' are edited together. DELIVERY_DATE and DELIVERY_MEMO at 45 and 46 make 47 fields, as in
''' TBL_BUSINESS3.
''' </summary>
Public Class DefCSVSalesDelivery
    Inherits DefCSVSales
    Public Const PROC As String = "SALES_DELIVERY"
    '   受注
    Public Const ORDER_DATE As Integer = 27                     '28.受注日
    Public Const CONSTRUCTION_DATE As Integer = 28              '29.着工日
    Public Const EXPECTED_COMPLETION_DATE As Integer = 29       '30.完工予定日
    Public Const EXPECTED_RECEIPT_DATE1 As Integer = 30         '31.入金予定日1
    Public Const RECEIPT_MONEY1 As Integer = 31                 '32.入金額1
    Public Const EXPECTED_RECEIPT_DATE2 As Integer = 32         '33.入金予定日2
    Public Const RECEIPT_MONEY2 As Integer = 33                 '34.入金額2
    Public Const EXPECTED_RECEIPT_DATE3 As Integer = 34         '35.入金予定日3
    Public Const RECEIPT_MONEY3 As Integer = 35                 '36.入金額3
    Public Const EXPECTED_RECEIPT_DATE4 As Integer = 36         '37.入金予定日4
    Public Const RECEIPT_MONEY4 As Integer = 37                 '38.入金額4
    Public Const EXPECTED_RECEIPT_DATE5 As Integer = 38         '39.入金予定日5
    Public Const RECEIPT_MONEY5 As Integer = 39                 '40.入金額5
    Public Const LAST_ORDER_MONEY As Integer = 40               '41.最終受注金額
    Public Const ORDER_COST As Integer = 41                     '42.原価
    Public Const ORDER_GROSS_MARGIN_MONEY As Integer = 42       '43.粗利額
    Public Const ORDER_GROSS_MARGIN_RATE As Integer = 43        '44.粗利率
    Public Const ORDER_MEMO As Integer = 44                     '45.受注メモ
    '   引渡
    Public Const DELIVERY_DATE As Integer = 45                  '46.引渡日
    Public Const DELIVERY_MEMO As Integer = 46                  '47.引渡メモ
End Class

''' <summary>
''' Stop/postpone stage: three columns at 27 to 29 follow the shared ones, 30 fields in all, equal
''' to TBL_BUSINESS5.
''' </summary>
Public Class DefCSVSalesStopPostpone
    Inherits DefCSVSales
    Public Const PROC As String = "SALES_STOP_POSTPONE"
    Public Const STATUS As Integer = 27                         '28.中断見送り種別
    Public Const STOP_POSTPONE_DATE As Integer = 28             '29.中断見送り日
    Public Const REASON As Integer = 29                         '30.中断見送り理由
End Class

''' <summary>
''' Cancellation slip layout: four columns at 27 to 30 follow the shared ones, 31 fields in all,
''' equal to TBL_BUSINESS4.
''' </summary>
Public Class DefCSVSalesSlip
    Inherits DefCSVSales
    Public Const PROC As String = "SALES_SLIP"
    Public Const CANCEL_KIND As Integer = 27                    '28.キャンセル種別
    Public Const CANCEL_DATE As Integer = 28                    '29.キャンセル日
    Public Const COMPETITION As Integer = 29                    '30.競合
    Public Const CANCEL_REASON As Integer = 30                  '31.キャンセル理由
End Class
