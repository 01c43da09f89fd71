Option Explicit On
Option Strict Off

''' <summary>
''' GARRIBEX DB初期化クラス
''' </summary>
''' <remarks></remarks>
Public Class GarribexDBInit

    ''' <summary>
    ''' TCMSサンプルにて使用されている全テーブルのデータをクリアする。
    ''' </summary>
    ''' <param name="sqlCn">SQL実行クラス</param>
    ''' <param name="progBar">プログレスバー</param>
    ''' <returns>True:処理完了 False:異常終了</returns>
    ''' <remarks></remarks>
    Public Function Init(ByRef sqlCn As BaseQuery, ByRef progBar As System.Windows.Forms.ProgressBar) As Boolean
        ' Init clears and reseeds the sample tables in one transaction. Either every statement
        ' below takes effect, or on any failure none of them do. The result is True only when the
        ' commit succeeds.
        Dim ret As Boolean = False
        ' index is both the position read from sqlList and, plus one, the value written to the
        ' bar, so the bar counts finished statements rather than started ones. It runs from 0 to
        ' 263 for the 264 entries, and nothing after the loop reads it.
        Dim index As Integer

        ' Statements run strictly in list order. Each INSERT comes after the DELETE of its own
        ' table. Moving an INSERT above that DELETE would wipe the seeded rows in the same run.
        Dim sqlList As New ArrayList

        ' Every later statement names [garribex_db] and [dbo] in full, so none of them depends on this
        ' switch of database.
        sqlList.Add("USE [garribex_db]")
        ' 顧客データ関連クリア
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_APPLIANCE]")
        ' The USE is at position 0 and TBL_APPLIANCE at 1, so this delete is at position 2. If it
        ' throws, the bar was last set after position 1 and shows 2 of 264, and everything is
        ' rolled back.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_BUSINESS]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_CANCEL]")
        ' TBL_CUSTOMER is emptied together with TBL_CUSTOMER_FAMILY, TBL_CUSTOMER_HISTORY and
        ' TBL_CUSTOMER_PET on the next three lines. No statement in this list inserts into any of
        ' the four, so all four are empty after a committed Init.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_CUSTOMER]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_CUSTOMER_FAMILY]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_CUSTOMER_HISTORY]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_CUSTOMER_PET]")
        ' TBL_DIAGNOSIS, TBL_ESTIMATE, TBL_FILE and TBL_HOUSE fill positions 8 to 11. Like every
        ' customer-side table cleared here, none of them gets seed rows later in this list.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_DIAGNOSIS]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_ESTIMATE]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_FILE]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_HOUSE]")
        ' TBL_INTRODUCER is cleared here at position 12, and TBL_REL_INTRODUCER much later at
        ' position 257. Both deletes belong to the one transaction, so no committed state has one
        ' of the two emptied and the other still full.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_INTRODUCER]")
        ' TBL_JOB at position 13 is the last customer-side delete before TBL_LOG at 14.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_JOB]")
        ' TBL_LOG is cleared here with DELETE inside the same transaction as everything else.
        ' DelJarnal clears the same table on its own.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_LOG]")
        ' TBL_MEMO at position 15 closes the customer-side block. From the master tables on, some
        ' deletes are followed at once by their seed rows, so the DELETE-before-INSERT order
        ' starts to matter.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_MEMO]")
        ' マスタデータ関連クリア
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_MST_ADDRESS]")
        ' The three TBL_MST_ATTRIBUTE rows below must stay after this DELETE. The two deletes
        ' between them touch other tables.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_MST_ATTRIBUTE]")
        ' The two analysis tables at positions 18 and 19 are only cleared. They sit between the
        ' attribute delete at 17 and the attribute inserts at 20 to 22, which is allowed because
        ' they name different tables.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_ANALYSIS_CONDITION]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_ANALYSIS_CPO]")
        ' ATTRIBUTE_KEY is given as quoted text '1' to '3', unlike the unquoted numeric codes used
        ' for the rank and status tables.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_ATTRIBUTE] ([ATTRIBUTE_KEY], [ATTRIBUTE_NAME]) VALUES ('1', 'ロイヤルカスタマー')")
        ' Attribute keys run '1', '2', '3' with no gap, and these three rows are the whole of
        ' TBL_MST_ATTRIBUTE after a committed Init.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_ATTRIBUTE] ([ATTRIBUTE_KEY], [ATTRIBUTE_NAME]) VALUES ('2', '判定基準１')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_ATTRIBUTE] ([ATTRIBUTE_KEY], [ATTRIBUTE_NAME]) VALUES ('3', '判定規準２')")
        ' TBL_MST_COMPANY at position 23 gets no insert in this list, so it is empty after Init.
        ' Its neighbours TBL_MST_CUSTOMER_RANK and TBL_MST_RANK are reseeded.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_MST_COMPANY]")
        ' This delete is at position 24, and its four seed rows follow at positions 25 to 28. A
        ' failure inside those rows leaves the bar between 25 and 28.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_MST_CUSTOMER_RANK]")
        ' For each of the four ranks A to D, RANK_CD and ORD are equal. The same four rows are
        ' seeded into TBL_MST_RANK below.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_CUSTOMER_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (1,'A','',1)")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_CUSTOMER_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (2,'B','',2)")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_CUSTOMER_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (3,'C','',3)")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_CUSTOMER_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (4,'D','',4)")
        ' TBL_MST_GROUP, TBL_MST_PERSON, TBL_MST_PERSONS_TARGET and TBL_MST_PRODUCT fill positions
        ' 29 to 32 with no seed rows after them. Code that reads these tables after Init must
        ' therefore handle them being empty.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_MST_GROUP]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_MST_PERSON]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_MST_PERSONS_TARGET]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_MST_PRODUCT]")
        ' The TBL_MST_RANK delete is at position 33, and its four rows take positions 34 to 37.
        ' Keeping these rows in step with TBL_MST_CUSTOMER_RANK has to be done by hand, because
        ' each VALUES list is a separate literal.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_MST_RANK]")
        ' These are the same four rows as TBL_MST_CUSTOMER_RANK above, with RANK_CD equal to ORD.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (1,'A','',1)")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (2,'B','',2)")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (3,'C','',3)")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (4,'D','',4)")
        ' The status delete is at position 38, and the six status rows follow at 39 to 44.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_MST_STATUS]")
        ' Status codes run 1 to 6 with no gap.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_STATUS] ([STATUS_CD],[STATUS_NAME]) VALUES (1,'折衝中')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_STATUS] ([STATUS_CD],[STATUS_NAME]) VALUES (2,'受注')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_STATUS] ([STATUS_CD],[STATUS_NAME]) VALUES (3,'引渡し')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_STATUS] ([STATUS_CD],[STATUS_NAME]) VALUES (4,'逸注')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_STATUS] ([STATUS_CD],[STATUS_NAME]) VALUES (5,'中止')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_STATUS] ([STATUS_CD],[STATUS_NAME]) VALUES (6,'延期')")
        ' TBL_MST_SUBCONTRACTOR at position 45 is a different table from TBL_SUBCONTRACTOR, which
        ' is cleared at position 260. Neither gets seed rows, so both are empty after Init.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_MST_SUBCONTRACTOR]")
        ' This delete at position 46 removes every user row, and the single insert at 47 puts one
        ' back. Any other row that existed before Init is gone once the commit succeeds.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_MST_USER]")
        ' After Init this is the only row in TBL_MST_USER, and it has ADMIN_FLAG 1.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_MST_USER] ([USER_ID],[PASSWORD],[NAME],[ADMIN_FLAG]) VALUES ('kokyaku','kokyaku','TOTO顧客データベース',1)")
        ' The TBL_NAME delete is at position 48, and 206 inserts follow at 49 to 254, the largest
        ' block in the list. A failure anywhere in it leaves the bar between 49 and 254 and also
        ' rolls back every master and customer delete before it.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_NAME]")
        ' Rows are grouped by NAME_DIV, and every NAME_DIV and SEQ pair in this list appears once.
        ' NameInit seeds a different version of this list, so the two are not interchangeable.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',1,'部位','子供室')")
        ' Within each NAME_DIV, every row repeats the same DIV label, for example '部位' for all 18
        ' BUI rows at SEQ 1 to 18. SMS is the only group where DIV varies from row to row.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',2,'部位','老人室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',3,'部位','寝室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',4,'部位','居間')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',5,'部位','食事室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',6,'部位','書斎')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',7,'部位','客間')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',8,'部位','娯楽室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',9,'部位','台所')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',10,'部位','浴室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',11,'部位','洗面所')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',12,'部位','トイレ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',13,'部位','収納ｽﾍﾟｰｽ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',14,'部位','車庫');")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',15,'部位','庭')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',16,'部位','平・垣根')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',17,'部位','給湯機')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',18,'部位','その他')")
        ' EGS runs SEQ 1 to 5. These five rows are identical in NameInit, so an EGS code keeps its
        ' meaning whichever of the two methods last rebuilt TBL_NAME.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',1,'販促種類','年賀状')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',2,'販促種類','ＤＭ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',3,'販促種類','挨拶状')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',4,'販促種類','機関紙')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',5,'販促種類','その他')")
        ' GYS runs SEQ 1 to 12 with no gap, at list positions 72 to 83. The same twelve rows
        ' appear in NameInit.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',1,'業種','土木')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',2,'業種','電気')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',3,'業種','左官')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',4,'業種','大工')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',5,'業種','管工')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',6,'業種','内装')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',7,'業種','設備')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',8,'業種','タイル')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',9,'業種','ガラス')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',10,'業種','ガス')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',11,'業種','ＵＢ組立')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',12,'業種','ＳＫ組立')")
        ' HMK gets a single row at SEQ 1 here, while NameInit seeds four HMK rows.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('HMK',1,'ハウスメーカー','')")
        ' JNK runs 1 to 6 and ends with its catch-all NAME at SEQ 6. MKA is different: there the
        ' catch-all sits in the middle of the range.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',1,'引合区分','チラシ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',2,'引合区分','ＤＭ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',3,'引合区分','来店')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',4,'引合区分','リピート')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',5,'引合区分','紹介')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',6,'引合区分','その他')")
        ' KIG runs 1 to 17. The 'その他の器具' rows at SEQ 3, 7, 11 and 13 each close the run for one
        ' room. Every SEQ is a typed literal, so a new fixture needs an unused KIG SEQ chosen by
        ' hand, and existing numbers do not move.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',1,'器具','システムキッチン')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',2,'器具','流し台')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',3,'器具','その他の器具<ｷｯﾁﾝ>')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',4,'器具','ユニットバス')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',5,'器具','気泡浴槽')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',6,'器具','一般浴槽')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',7,'器具','その他の器具<浴室>')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',8,'器具','腰掛便器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',9,'器具','便座')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',10,'器具','小便器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',11,'器具','その他の器具<ﾄｲﾚ>')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',12,'器具','化粧台')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',13,'器具','その他の器具<洗面所>')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',14,'器具','ガス給湯機')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',15,'器具','石油給湯機')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',16,'器具','電気温水器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',17,'器具','太陽熱温水器')")
        ' KJT runs 1 to 11 with its catch-all at 11, the same as in NameInit.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',1,'工事形態','増築')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',2,'工事形態','改築')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',3,'工事形態','内装の模様替え')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',4,'工事形態','間取りの変更')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',5,'工事形態','収納ｽﾍﾟｰｽの改善')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',6,'工事形態','建具の取り替え')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',7,'工事形態','設備機器の取り替え')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',8,'工事形態','屋根のふきかえ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',9,'工事形態','外壁の塗り替え')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',10,'工事形態','水廻り修理')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',11,'工事形態','その他')")
        ' KKT runs 1 to 4 and has no catch-all row. KKZ, on the next lines, runs 1 to 6 and has
        ' one at 6.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKT',1,'建築形態','戸建て')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKT',2,'建築形態','マンション')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKT',3,'建築形態','アパート')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKT',4,'建築形態','店舗')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',1,'建築構造','木造')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',2,'建築構造','ツーバイフォー')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',3,'建築構造','プレハブ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',4,'建築構造','Ｓ造')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',5,'建築構造','ＲＣ造')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',6,'建築構造','その他')")
        ' MDR runs 1 to 5 at positions 129 to 133. In the TBL_NAME block, the groups from BUI up
        ' to here match NameInit except for HMK, and the next group that differs is MKA.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',1,'間取り','２ＤＫ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',2,'間取り','２ＬＤＫ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',3,'間取り','３ＬＤＫ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',4,'間取り','４ＬＤＫ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',5,'間取り','１Ｋ')")
        ' MKA numbering differs from NameInit. Here SEQ 2 and 3 hold two makers that NameInit does
        ' not seed, so from ＩＮＡＸ onward every maker sits two higher. For example, ＩＮＡＸ is SEQ 4
        ' here and 2 after NameInit, and 三菱 is 29 here and 27 there.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',1,'メーカー','ＴＯＴＯ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',2,'メーカー','ＤＡＩＫＥＮ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',3,'メーカー','ＹＫＫ　ＡＰ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',4,'メーカー','ＩＮＡＸ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',5,'メーカー','松下電工')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',6,'メーカー','サンウェーブ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',7,'メーカー','タカラ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',8,'メーカー','松下電産')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',9,'メーカー','ヤマハ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',10,'メーカー','ノーリツ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',11,'メーカー','リンナイ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',12,'メーカー','パロマ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',13,'メーカー','セキスイ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',14,'メーカー','日立化成')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',15,'メーカー','トステム')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',16,'メーカー','クリナップ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',17,'メーカー','ナス')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',18,'メーカー','ミカド')")
        ' The MKA catch-all is SEQ 19 here and is not the last maker: ten more follow at 20 to 29.
        ' Code that takes the highest MKA SEQ as the catch-all would get SEQ 29 instead.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',19,'メーカー','その他')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',20,'メーカー','エモト')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',21,'メーカー','ホクサン')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',22,'メーカー','ハーマン')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',23,'メーカー','ガスター')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',24,'メーカー','ユメックス')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',25,'メーカー','パーパス')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',26,'メーカー','長府')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',27,'メーカー','コロナ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',28,'メーカー','中機')")
        ' The last MKA row is SEQ 29 at list position 162. MKA SEQ 28 and 29 have no row after
        ' NameInit, which stops at 27.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',29,'メーカー','三菱')")
        ' SMD SEQ starts at 11, not 1, because the SMS rows below build their SEQ from it.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',11,'診断','外壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',12,'診断','屋根')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',13,'診断','外部建具')")
        ' The SMD rows run 11 to 25 with no gap, 15 in all, at positions 163 to 177.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',14,'診断','門、塀')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',15,'診断','玄関')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',16,'診断','リビング')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',17,'診断','ダイニング')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',18,'診断','和室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',19,'診断','その他、部屋')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',20,'診断','トイレ１Ｆ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',21,'診断','トイレ２Ｆ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',22,'診断','浴室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',23,'診断','洗面所１Ｆ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',24,'診断','洗面所２Ｆ')")
        ' SMD 25 is the last SMD row. Its eleven items, SMS 2501 to 2511, form the longest SMS
        ' run.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',25,'診断','キッチン')")
        ' Each SMS SEQ is the SMD SEQ times 100 plus an item number, and DIV repeats the NAME of
        ' that SMD row. For example, SMD 20 'トイレ１Ｆ' owns SMS 2001 to 2007, each with DIV 'トイレ１Ｆ'.
        ' New items must keep both parts in step with the SMD list.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1101,'外壁','外壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1201,'屋根','屋根')")
        ' SMD 13 owns two items, 1301 and 1302. Item numbers restart at 01 under each SMD, so the
        ' last two digits never carry across groups.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1301,'外部建具','下駄箱')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1302,'外部建具','インターホン')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1401,'門、塀','ドア')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1402,'門、塀','照明')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1501,'玄関','壁、床')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1502,'玄関','土間タイル')")
        ' SMD 11, 12, 16, 17, 18 and 19 each own one item numbered 01 whose NAME equals its DIV,
        ' for example 1601 under 'リビング'.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1601,'リビング','リビング')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1701,'ダイニング','ダイニング')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1801,'和室','和室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1901,'その他、部屋','その他、部屋')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2001,'トイレ１Ｆ','天井')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2002,'トイレ１Ｆ','壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2003,'トイレ１Ｆ','入口木部')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2004,'トイレ１Ｆ','給排水設備')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2005,'トイレ１Ｆ','床')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2006,'トイレ１Ｆ','手洗い器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2007,'トイレ１Ｆ','便器・タンク・ウォシュレット')")
        ' The 2101 to 2107 rows under 'トイレ２Ｆ' repeat the NAMEs of 2001 to 2007 under 'トイレ１Ｆ' in
        ' the same order, so the two floors pair off by their last two digits.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2101,'トイレ２Ｆ','天井')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2102,'トイレ２Ｆ','壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2103,'トイレ２Ｆ','入口木部')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2104,'トイレ２Ｆ','給排水設備')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2105,'トイレ２Ｆ','床')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2106,'トイレ２Ｆ','手洗い器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2107,'トイレ２Ｆ','便器・タンク・ウォシュレット')")
        ' SMD 22 owns ten items, 2201 to 2210. Only SMD 25, with eleven, has more.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2201,'浴室','天井')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2202,'浴室','壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2203,'浴室','蛇口')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2204,'浴室','浴槽まわりコーキング')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2205,'浴室','給湯機')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2206,'浴室','鏡')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2207,'浴室','浴槽の周囲壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2208,'浴室','入口木部及び額縁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2209,'浴室','給排水設備')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2210,'浴室','床')")
        ' SMD 23 and 24 own eight items each. 2301 to 2308 and 2401 to 2408 carry the same NAMEs
        ' in the same order.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2301,'洗面所１Ｆ','天井')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2302,'洗面所１Ｆ','蛇口')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2303,'洗面所１Ｆ','洗濯パン')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2304,'洗面所１Ｆ','給排水設備')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2305,'洗面所１Ｆ','収納キャビネット')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2306,'洗面所１Ｆ','壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2307,'洗面所１Ｆ','カウンター洗面器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2308,'洗面所１Ｆ','床')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2401,'洗面所２Ｆ','天井')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2402,'洗面所２Ｆ','蛇口')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2403,'洗面所２Ｆ','洗濯パン')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2404,'洗面所２Ｆ','給排水設備')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2405,'洗面所２Ｆ','収納キャビネット')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2406,'洗面所２Ｆ','壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2407,'洗面所２Ｆ','カウンター洗面器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2408,'洗面所２Ｆ','床')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2501,'キッチン','キャビネット')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2502,'キッチン','換気扇')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2503,'キッチン','流しまわりタイル')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2504,'キッチン','シンク・カウンター')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2505,'キッチン','給排水設備')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2506,'キッチン','サイズ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2507,'キッチン','天井')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2508,'キッチン','壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2509,'キッチン','水切りコーキング')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2510,'キッチン','蛇口')")
        ' SMS ends at 2511, list position 240. The 63 SMS rows fill positions 178 to 240, which is
        ' 1 + 1 + 2 + 2 + 2 + 1 + 1 + 1 + 1 + 7 + 7 + 10 + 8 + 8 + 11 items across the 15 SMD
        ' rows.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2511,'キッチン','床')")
        ' SKG (1 to 3), SKT (1 to 2) and TTN (1 to 2) are small groups with no catch-all row. All
        ' three are identical in NameInit.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKG',1,'職種','自営業')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKG',2,'職種','公務員')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKG',3,'職種','会社員')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKT',1,'所有形態','自己所有')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKT',2,'所有形態','借地')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('TTN',1,'土地単位','㎡')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('TTN',2,'土地単位','坪')")
        ' Within a group, SEQ and not NAME tells rows apart. ZKG 4 and ZKG 6 carry the same NAME,
        ' so a lookup by NAME alone returns two rows.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',1,'続柄','親')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',2,'続柄','妻')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',3,'続柄','夫')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',4,'続柄','親戚')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',5,'続柄','子供')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',6,'続柄','親戚')")
        ' ZKG SEQ 7 is the last TBL_NAME row, at list position 254.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',7,'続柄','その他')")

        ' The seven deletes from here to TBL_PROVISIONAL_DATA run at positions 255 to 261, after
        ' all the seed rows. A failure in any of them still rolls back the 206 TBL_NAME rows and
        ' every other earlier statement.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_ORDER]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_POSTPONEMENT]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_REL_INTRODUCER]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_SEARCH_CONDITION]")
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_STOP]")
        ' TBL_SUBCONTRACTOR at position 260 is separate from TBL_MST_SUBCONTRACTOR at position 45.
        ' Both end up empty.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_SUBCONTRACTOR]")
        ' TBL_PROVISIONAL_DATA at position 261 is the last table that is cleared and not reseeded.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_PROVISIONAL_DATA]")

        ' TBL_LAYER_SAMPLE_CONDITION is left with exactly one row, id 1.
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_LAYER_SAMPLE_CONDITION]")
        ' This insert is the final statement, at position 263. The bar reaches 264 only when it
        ' succeeds, and Commit follows straight after. Like every insert here it names its
        ' columns, so it does not depend on the table's column order.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_LAYER_SAMPLE_CONDITION] ([id],[R_YEAR],[R_MONTH],[F_54],[F_3],[F_2],[F_1],[M]) VALUES (1,3,0,4,3,2,1,30)")

        ' Maximum is set to the statement count before the loop, so Value = index + 1 reaches
        ' exactly Maximum on the last statement. With the 264 statements listed, the last pass
        ' sets Value to 264, and adding or removing statements needs no change here.
        progBar.Maximum = sqlList.Count

        ' A failure at any statement ends the loop. The remaining statements are not run, and the
        ' Catch rolls back those already run.
        Try
            ' The list is built and progBar.Maximum is set outside the Try. An exception there,
            ' such as one from a Nothing progBar, leaves the method before Open with no message
            ' box and no Catch. Open itself is inside the Try, so a failure to open goes to the
            ' Catch.
            sqlCn.Open()
            ' The transaction starts before position 0, so the USE also runs inside it. Value is
            ' first set to 1, so a bar whose Minimum is above 1 would throw on the first pass and
            ' send control to the Catch.
            sqlCn.StartTransaction()

            ' The bar is updated after each statement, not before. On a failure at index k it is
            ' left at k, the number of statements that succeeded, and is not reset.
            For index = 0 To sqlList.Count - 1

                ' SQLを実行する
                sqlCn.ExecSql(CStr(sqlList(index)))
                ' プログレスバーを更新する
                progBar.Value = index + 1

            Next

            ' コミット
            sqlCn.Commit()

            ' 処理が成功
            ret = True

        Catch ex As Exception
            ' ロールバック
            sqlCn.RollBack()
            ' エラーメッセージを表示
            MsgBox("エラー発生！！！！")
            ' エラーメッセージを表示
            MsgBox(ex.Message)
        Finally
            ' Close runs on both paths, after Commit or after RollBack.
            sqlCn.Close()
        End Try
        ' False means the transaction was rolled back and both message boxes have already been
        ' shown.
        Return ret
    End Function

    ''' <summary>
    ''' TCMSサンプルにて使用されている名称マスタをテストデータにより初期化する
    ''' </summary>
    ''' <param name="sqlCn">SQL実行クラス</param>
    ''' <param name="progBar">プログレスバー</param>
    ''' <returns>True:処理完了 False:異常終了</returns>
    ''' <remarks></remarks>
    Public Function NameInit(ByRef sqlCn As BaseQuery, ByRef progBar As System.Windows.Forms.ProgressBar) As Boolean
        ' NameInit rebuilds only TBL_NAME in one transaction: it deletes all rows, then inserts
        ' the list below. Other tables are untouched. The result is True only when the commit
        ' succeeds.
        Dim ret As Boolean = False
        ' As in Init, index is the list position and index + 1 is the bar value, here from 0 to
        ' 207.
        Dim index As Integer

        ' Unlike Init, this list has no USE statement, so each statement must keep naming
        ' [garribex_db] in full.
        Dim sqlList As New ArrayList

        ' 名称マスタ関連クリア
        sqlList.Add("DELETE FROM [garribex_db].[dbo].[TBL_NAME]")
        ' This list differs from the TBL_NAME rows in Init. HMK has four named rows instead of
        ' one, and MKA has 27 rows instead of 29 with different SEQ numbers. So the maker held
        ' under a given MKA SEQ changes when switching between the two methods.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',1,'部位','子供室')")
        ' These BUI rows match Init's row for row. Only their positions differ: 1 to 18 here
        ' against 49 to 66 in Init, because this list starts with the TBL_NAME delete at 0.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',2,'部位','老人室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',3,'部位','寝室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',4,'部位','居間')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',5,'部位','食事室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',6,'部位','書斎')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',7,'部位','客間')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',8,'部位','娯楽室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',9,'部位','台所')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',10,'部位','浴室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',11,'部位','洗面所')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',12,'部位','トイレ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',13,'部位','収納ｽﾍﾟｰｽ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',14,'部位','車庫');")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',15,'部位','庭')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',16,'部位','平・垣根')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',17,'部位','給湯機')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',18,'部位','その他')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',1,'販促種類','年賀状')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',2,'販促種類','ＤＭ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',3,'販促種類','挨拶状')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',4,'販促種類','機関紙')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',5,'販促種類','その他')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',1,'業種','土木')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',2,'業種','電気')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',3,'業種','左官')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',4,'業種','大工')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',5,'業種','管工')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',6,'業種','内装')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',7,'業種','設備')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',8,'業種','タイル')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',9,'業種','ガラス')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',10,'業種','ガス')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',11,'業種','ＵＢ組立')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',12,'業種','ＳＫ組立')")
        ' HMK runs 1 to 4 here, while Init seeds only SEQ 1.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('HMK',1,'ハウスメーカー','ミサワホーム')")
        ' HMK 2 to 4 exist only after NameInit. After Init, HMK 1 is the only HMK row, so a stored
        ' HMK SEQ of 2 to 4 then refers to no row in TBL_NAME.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('HMK',2,'ハウスメーカー','ＮＫホーム')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('HMK',3,'ハウスメーカー','セキスイハイム')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('HMK',4,'ハウスメーカー','一条工務店')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',1,'引合区分','チラシ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',2,'引合区分','ＤＭ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',3,'引合区分','来店')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',4,'引合区分','リピート')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',5,'引合区分','紹介')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',6,'引合区分','その他')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',1,'器具','システムキッチン')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',2,'器具','流し台')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',3,'器具','その他の器具<ｷｯﾁﾝ>')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',4,'器具','ユニットバス')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',5,'器具','気泡浴槽')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',6,'器具','一般浴槽')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',7,'器具','その他の器具<浴室>')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',8,'器具','腰掛便器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',9,'器具','便座')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',10,'器具','小便器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',11,'器具','その他の器具<ﾄｲﾚ>')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',12,'器具','化粧台')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',13,'器具','その他の器具<洗面所>')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',14,'器具','ガス給湯機')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',15,'器具','石油給湯機')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',16,'器具','電気温水器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',17,'器具','太陽熱温水器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',1,'工事形態','増築')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',2,'工事形態','改築')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',3,'工事形態','内装の模様替え')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',4,'工事形態','間取りの変更')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',5,'工事形態','収納ｽﾍﾟｰｽの改善')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',6,'工事形態','建具の取り替え')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',7,'工事形態','設備機器の取り替え')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',8,'工事形態','屋根のふきかえ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',9,'工事形態','外壁の塗り替え')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',10,'工事形態','水廻り修理')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',11,'工事形態','その他')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKT',1,'建築形態','戸建て')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKT',2,'建築形態','マンション')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKT',3,'建築形態','アパート')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKT',4,'建築形態','店舗')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',1,'建築構造','木造')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',2,'建築構造','ツーバイフォー')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',3,'建築構造','プレハブ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',4,'建築構造','Ｓ造')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',5,'建築構造','ＲＣ造')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',6,'建築構造','その他')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',1,'間取り','２ＤＫ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',2,'間取り','２ＬＤＫ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',3,'間取り','３ＬＤＫ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',4,'間取り','４ＬＤＫ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',5,'間取り','１Ｋ')")
        ' MKA runs 1 to 27 here. From ＩＮＡＸ onward each maker's SEQ is two lower than in Init; for
        ' example, パロマ is 10 here and 12 in Init.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',1,'メーカー','ＴＯＴＯ')")
        ' This SEQ 2 row has the NAME that Init places at SEQ 4. The makers Init keeps at SEQ 2
        ' and 3 have no row in this list.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',2,'メーカー','ＩＮＡＸ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',3,'メーカー','松下電工')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',4,'メーカー','サンウェーブ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',5,'メーカー','タカラ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',6,'メーカー','松下電産')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',7,'メーカー','ヤマハ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',8,'メーカー','ノーリツ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',9,'メーカー','リンナイ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',10,'メーカー','パロマ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',11,'メーカー','セキスイ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',12,'メーカー','日立化成')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',13,'メーカー','トステム')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',14,'メーカー','クリナップ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',15,'メーカー','ナス')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',16,'メーカー','ミカド')")
        ' The MKA catch-all is SEQ 17 here, with ten makers after it at 18 to 27, the same layout
        ' as in Init shifted down by two.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',17,'メーカー','その他')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',18,'メーカー','エモト')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',19,'メーカー','ホクサン')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',20,'メーカー','ハーマン')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',21,'メーカー','ガスター')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',22,'メーカー','ユメックス')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',23,'メーカー','パーパス')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',24,'メーカー','長府')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',25,'メーカー','コロナ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',26,'メーカー','中機')")
        ' The last MKA row is SEQ 27 at list position 115, and SMD begins at 116. Init's MKA SEQ
        ' 28 and 29 are missing after NameInit runs.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',27,'メーカー','三菱')")
        ' As in Init, SMD SEQ starts at 11 because the SMS SEQ values below are built from it.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',11,'診断','外壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',12,'診断','屋根')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',13,'診断','外部建具')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',14,'診断','門、塀')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',15,'診断','玄関')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',16,'診断','リビング')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',17,'診断','ダイニング')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',18,'診断','和室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',19,'診断','その他、部屋')")
        ' SMD here matches Init exactly: 15 rows, SEQ 11 to 25, at positions 116 to 130.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',20,'診断','トイレ１Ｆ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',21,'診断','トイレ２Ｆ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',22,'診断','浴室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',23,'診断','洗面所１Ｆ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',24,'診断','洗面所２Ｆ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',25,'診断','キッチン')")
        ' Each SMS SEQ is the SMD SEQ times 100 plus an item number, and DIV repeats the SMD NAME.
        ' For example, SMD 25 'キッチン' owns SMS 2501 to 2511.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1101,'外壁','外壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1201,'屋根','屋根')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1301,'外部建具','下駄箱')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1302,'外部建具','インターホン')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1401,'門、塀','ドア')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1402,'門、塀','照明')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1501,'玄関','壁、床')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1502,'玄関','土間タイル')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1601,'リビング','リビング')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1701,'ダイニング','ダイニング')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1801,'和室','和室')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1901,'その他、部屋','その他、部屋')")
        ' The SMS rows fill positions 131 to 193 here. A failure inside them leaves the bar
        ' between 131 and 193, and the rollback restores the rows TBL_NAME held before the DELETE
        ' at position 0.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2001,'トイレ１Ｆ','天井')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2002,'トイレ１Ｆ','壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2003,'トイレ１Ｆ','入口木部')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2004,'トイレ１Ｆ','給排水設備')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2005,'トイレ１Ｆ','床')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2006,'トイレ１Ｆ','手洗い器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2007,'トイレ１Ｆ','便器・タンク・ウォシュレット')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2101,'トイレ２Ｆ','天井')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2102,'トイレ２Ｆ','壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2103,'トイレ２Ｆ','入口木部')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2104,'トイレ２Ｆ','給排水設備')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2105,'トイレ２Ｆ','床')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2106,'トイレ２Ｆ','手洗い器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2107,'トイレ２Ｆ','便器・タンク・ウォシュレット')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2201,'浴室','天井')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2202,'浴室','壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2203,'浴室','蛇口')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2204,'浴室','浴槽まわりコーキング')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2205,'浴室','給湯機')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2206,'浴室','鏡')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2207,'浴室','浴槽の周囲壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2208,'浴室','入口木部及び額縁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2209,'浴室','給排水設備')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2210,'浴室','床')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2301,'洗面所１Ｆ','天井')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2302,'洗面所１Ｆ','蛇口')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2303,'洗面所１Ｆ','洗濯パン')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2304,'洗面所１Ｆ','給排水設備')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2305,'洗面所１Ｆ','収納キャビネット')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2306,'洗面所１Ｆ','壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2307,'洗面所１Ｆ','カウンター洗面器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2308,'洗面所１Ｆ','床')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2401,'洗面所２Ｆ','天井')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2402,'洗面所２Ｆ','蛇口')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2403,'洗面所２Ｆ','洗濯パン')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2404,'洗面所２Ｆ','給排水設備')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2405,'洗面所２Ｆ','収納キャビネット')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2406,'洗面所２Ｆ','壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2407,'洗面所２Ｆ','カウンター洗面器')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2408,'洗面所２Ｆ','床')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2501,'キッチン','キャビネット')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2502,'キッチン','換気扇')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2503,'キッチン','流しまわりタイル')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2504,'キッチン','シンク・カウンター')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2505,'キッチン','給排水設備')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2506,'キッチン','サイズ')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2507,'キッチン','天井')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2508,'キッチン','壁')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2509,'キッチン','水切りコーキング')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2510,'キッチン','蛇口')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2511,'キッチン','床')")
        ' SKG, SKT, TTN and ZKG, at positions 194 to 207, match Init row for row.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKG',1,'職種','自営業')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKG',2,'職種','公務員')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKG',3,'職種','会社員')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKT',1,'所有形態','自己所有')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKT',2,'所有形態','借地')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('TTN',1,'土地単位','㎡')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('TTN',2,'土地単位','坪')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',1,'続柄','親')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',2,'続柄','妻')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',3,'続柄','夫')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',4,'続柄','親戚')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',5,'続柄','子供')")
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',6,'続柄','親戚')")
        ' ZKG SEQ 7 is the last statement, at position 207. The bar reaches 208 only when it
        ' succeeds, and Commit follows.
        sqlList.Add("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',7,'続柄','その他')")

        ' Here there is one DELETE and 207 INSERTs, so Maximum is 208 and the last pass sets Value
        ' to 208.
        progBar.Maximum = sqlList.Count

        ' Only Open, the transaction, the loop and Commit are inside the Try. The DELETE and all
        ' 207 inserts either commit together or leave TBL_NAME unchanged, and a failure to open is
        ' also caught silently.
        Try
            sqlCn.Open()
            ' Only TBL_NAME is touched in this transaction, so Init's other seeded tables, such as
            ' the rank, status and user tables, keep whatever they held before this call.
            sqlCn.StartTransaction()

            ' A failure at any statement stops the loop and rolls back everything, including the
            ' DELETE. TBL_NAME then keeps its previous rows.
            For index = 0 To sqlList.Count - 1

                ' SQLを実行する
                sqlCn.ExecSql(CStr(sqlList(index)))
                ' プログレスバーを更新する
                progBar.Value = index + 1

            Next

            ' コミット
            sqlCn.Commit()

            ' 処理が成功
            ret = True

        Catch ex As Exception
            ' ロールバック
            sqlCn.RollBack()
        Finally
            ' Each of the three methods calls Open, then Close in its Finally, within one call.
            ' Running Init and then NameInit therefore uses two transactions, and a failed
            ' NameInit cannot undo an Init that already committed.
            sqlCn.Close()
        End Try
        ' Unlike Init, no message is shown on failure. The caller learns of it only through the
        ' False return.
        Return ret
    End Function

    ''' <summary>
    ''' TBL_LOGのデータを全て削除する。
    ''' </summary>
    ''' <param name="sqlCn">SQL実行クラス</param>
    ''' <param name="progBar">プログレスバー</param>
    ''' <returns>True:処理完了 False:異常終了</returns>
    ''' <remarks></remarks>
    Public Function DelJarnal(ByRef sqlCn As BaseQuery, ByRef progBar As System.Windows.Forms.ProgressBar) As Boolean
        ' DelJarnal empties TBL_LOG with TRUNCATE inside a transaction and touches no other table.
        ' The result is True only when the commit succeeds.
        Dim ret As Boolean = False
        ' index takes only the values 0 and 1 here, so the bar is set to 1 after the USE and to 2
        ' after the TRUNCATE.
        Dim index As Integer

        ' The list holds two statements run in order. The USE must stay first because the TRUNCATE
        ' that follows names its table without a database.
        Dim sqlList As New ArrayList

        ' This USE is needed, unlike in the other lists, because the TRUNCATE names TBL_LOG
        ' without database or schema. Without it, TBL_LOG would be looked up in the connection's
        ' current database.
        sqlList.Add("USE [garribex_db]")
        ' ログ情報クリア
        sqlList.Add("truncate table TBL_LOG")

        ' This method does not set progBar.Maximum, and the loop sets Value to 1 and then 2. The
        ' caller must therefore leave Maximum at 2 or more. A ProgressBar throws
        ' ArgumentOutOfRangeException when Value exceeds Maximum, and here that lands in the
        ' Catch, which rolls back the TRUNCATE.
        Try
            ' Open is inside the Try, so a failure to connect ends in the Catch and a False
            ' return, with no message and with TBL_LOG unchanged.
            sqlCn.Open()
            ' Because the TRUNCATE runs inside this explicit transaction, SQL Server can still
            ' undo it when the Catch calls RollBack, for example after the bar assignment throws.
            sqlCn.StartTransaction()

            ' Two passes: position 0 runs the USE, and position 1 runs the TRUNCATE. If the USE
            ' fails, the bar keeps whatever value the caller left on it.
            For index = 0 To sqlList.Count - 1

                ' SQLを実行する
                sqlCn.ExecSql(CStr(sqlList(index)))
                ' プログレスバーを更新する
                progBar.Value = index + 1

            Next

            ' コミット
            sqlCn.Commit()

            ' 処理が成功
            ret = True

        Catch ex As Exception
            ' ロールバック
            sqlCn.RollBack()
        Finally
            ' Close runs after Commit or RollBack, so TBL_LOG is either fully emptied or left as
            ' it was. Other tables are not touched on either path.
            sqlCn.Close()
        End Try
        ' As in NameInit, failure is reported only by the False return, with no message shown.
        Return ret
    End Function

End Class
