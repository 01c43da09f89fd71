Partial Public Class Custom

    '******************************************************
    '  機能：デモ用データのSQLをつくる（MakeMstSQLの後に続けて実行される）
    '  引数：work　マスタデータのSQL
    '  戻値：なし
    '******************************************************
    Private Sub getMakeDemoDataSql(ByVal work As System.Text.StringBuilder)
        '自社情報
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_COMPANY] ([ROGO_FILE_NAME],[COMPANY_NAME],[ZIP_CODE],[ADDRESS1],[ADDRESS2],[PHONE],[FAX],[MAIL],[TOLL_FREE],[REMODEL_CLUB_NO]) VALUES ('',N'デモ工務店','100-0001',N'東京都千代田区千代田',N'１－１','03-0000-0000','03-0000-0001','demo@example.com','0120-000-000','');")
        'グループと担当者
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_GROUP] ([GROUP_CD],[GROUP_NAME]) VALUES (1,N'営業部');")
        ' The person row repeats group code 1 and the group name from the group row above, and the
        ' customer and business rows below refer to this person and group by both code and name,
        ' so a change to any of these values has to be made in every copy.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_PERSON] ([PERSON_CD],[NAME],[NAME_KANA],[GROUP_CD],[GROUP_NAME],[RETIREMENT_FLG],[REGIST_NO]) VALUES (1,N'営業　太郎',N'エイギョウ　タロウ',1,N'営業部',0,'');")
        '顧客と物件
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_CUSTOMER] ([CUSTOMER_CD],[RECOGNITION_NUMBER],[NAME],[NAME_KANA],[SEX],[ZIP_CODE],[ADDRESS1],[ADDRESS2],[PHONE],[MOBILE],[FAX],[MAIL],[CORPORATION_KIND],[MEMO],[RANK],[ATTRIBUTE],[ATTRIBUTE1],[ATTRIBUTE2],[SALESMAN_CD],[SALESMAN_NAME],[SALESMAN_GROUP_CD],[SALESMAN_GROUP_NAME]) " & _
                    "VALUES (1,'',N'デモ　花子',N'デモ　ハナコ',N'女','100-0001',N'東京都千代田区千代田',N'２－２','03-1111-1111','--','--','@',N'個人',N'デモ用データ','A','','','',1,N'営業　太郎',1,N'営業部');")
        ' The house is keyed by customer 1 and house 1, the same pair the business row below uses.
        ' Each statement ends with a semicolon, so all the rows run as one batch after the master
        ' SQL.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_HOUSE] ([CUSTOMER_CD],[HOUSE_CD],[HOUSE_NAME],[ZIP_CODE],[ADDRESS],[ADDRESS2],[PHONE],[FAX],[LAND_UNIT],[BUILDING_UNIT],[MEMO]) VALUES (1,1,N'自宅','100-0001',N'東京都千代田区千代田',N'２－２','03-1111-1111','--',N'㎡',N'㎡','');")
        '営業（折衝中）と見積
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_BUSINESS] ([BUSINESS_CD],[CUSTOMER_CD],[HOUSE_CD],[STATUS],[RECEPTIONIST_DATE],[RECEPTIONIST_CD],[RECEPTIONIST_NAME],[RECEPTIONIST_GROUP_CD],[RECEPTIONIST_GROUP_NAME],[INQUIRY_DIV],[SALESMAN_CD],[SALESMAN_NAME],[SALESMAN_GROUP_CD],[SALESMAN_GROUP_NAME],[RANK],[CONSTRUCTION_FORM],[MEMO]) " & _
                    "VALUES (1,1,1,1,CONVERT(varchar(10),GETDATE(),111),1,N'営業　太郎',1,N'営業部',N'来店',1,N'営業　太郎',1,N'営業部','A',N'設備機器の取り替え',N'デモ用データ');")
        ' The amounts are stored literals, not computed: the gross margin 300000 is 1000000 minus
        ' 700000, and the rate 30.0 is 300000 / 1000000 × 100. Editing one means editing the
        ' others. CONVERT style 111 gives the server's current date as yyyy/mm/dd when the batch
        ' runs.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_ESTIMATE] ([BUSINESS_CD],[CONSTRUCTION_NAME],[ESTIMATE_DATE],[ESTIMATOR],[ESTIMATOR_GROUP_NAME],[ESTIMATE_MONEY],[COST],[GROSS_MARGIN],[GROSS_MARGIN_RATE],[MEMO]) VALUES (1,N'浴室改修',CONVERT(varchar(10),GETDATE(),111),N'営業　太郎',N'営業部',1000000,700000,300000,30.0,'');")
    End Sub

End Class
