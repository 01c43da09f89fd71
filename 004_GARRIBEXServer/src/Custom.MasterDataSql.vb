Imports System.IO.Ports
Imports System.Configuration.Install
Imports System.Windows.Forms
Imports System.Security.AccessControl

Partial Public Class Custom
    Inherits System.Configuration.Install.Installer

    '******************************************************
    '  機能：マスタデータのSQLをつくる
    '  引数：なし
    '  戻値：SQL文字列
    'SQLファイルから直接実行しない理由は、データベース名を直接さすと
    'サーバが再起動するため
    '******************************************************
    Private Function MakeMstSQL() As String
        ' Builds the seed script as one string for the caller to run as a single batch. Nothing
        ' here checks for existing rows, so a second run inserts every row again or stops at the
        ' first key conflict, depending on the keys each table defines.
        Dim work As New System.Text.StringBuilder

        ' Only the user insert on the next line relies on this USE. Every later statement names
        ' [garribex_db].[dbo] in full, so those inserts reach that database whatever the current one
        ' is.
        work.Append("USE [garribex_db]" & vbCrLf)
        ' This seeds the default login with ADMIN_FLAG '1', written as a string literal. The
        ' display name uses an N'' literal, so it is stored as Unicode text.
        work.Append("INSERT INTO TBL_MST_USER (USER_ID,PASSWORD,NAME,ADMIN_FLAG) values('kokyaku','kokyaku',N'TOTO顧客データベース','1');")

        ' Status codes 1 to 6 are fixed literals. Data that stores a STATUS_CD only matches these
        ' rows if the numbers stay the same.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_STATUS] ([STATUS_CD],[STATUS_NAME]) VALUES (1,N'折衝中');")
        ' Each status statement ends with a semicolon, and the builder adds no line break between
        ' statements. After the USE line, the whole script is one long line of SQL, and the
        ' semicolons are the only visible boundaries between these inserts.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_STATUS] ([STATUS_CD],[STATUS_NAME]) VALUES (2,N'受注');")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_STATUS] ([STATUS_CD],[STATUS_NAME]) VALUES (3,N'引渡し');")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_STATUS] ([STATUS_CD],[STATUS_NAME]) VALUES (4,N'逸注');")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_STATUS] ([STATUS_CD],[STATUS_NAME]) VALUES (5,N'中止');")
        ' Code 6 is the highest status written here. A new status needs the next free code, 7,
        ' appended by hand, because this method derives no codes and reads nothing back from the
        ' table.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_STATUS] ([STATUS_CD],[STATUS_NAME]) VALUES (6,N'延期');")

        ' ATTRIBUTE_KEY values 1 to 3 are fixed literals, and the names use N'' literals like the
        ' status rows.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_ATTRIBUTE] ([ATTRIBUTE_KEY], [ATTRIBUTE_NAME]) VALUES (1, N'ロイヤルカスタマー');")
        ' Keys 2 and 3 share one name stem and differ only by the full-width digit at the end.
        ' Read back, they are told apart reliably by ATTRIBUTE_KEY, not by the name text.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_ATTRIBUTE] ([ATTRIBUTE_KEY], [ATTRIBUTE_NAME]) VALUES (2, N'判定基準１');")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_ATTRIBUTE] ([ATTRIBUTE_KEY], [ATTRIBUTE_NAME]) VALUES (3, N'判定基準２');")

        ' RANK_CD and ORD are equal in every row, and EXPLANATION is left empty. If a rank is
        ' added, it needs both a new code and an ORD value.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (1,'A','',1);")
        ' RANK_NAME values are single ASCII letters, so the missing N prefix changes nothing for
        ' them. EXPLANATION is given an empty string, so these rows hold '' rather than NULL in
        ' that column.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (2,'B','',2);")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (3,'C','',3);")
        ' Sorting by ORD or by RANK_CD gives the same order. For example, rank 'C' has code 3 and
        ' ORD 3, and rank 'D' has code 4 and ORD 4, so either column yields A, B, C, D. That holds
        ' only while the two values are kept equal.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (4,'D','',4);")

        ' These rows repeat the TBL_MST_RANK rows exactly. Each table is seeded separately, so a
        ' change to one does not reach the other.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_CUSTOMER_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (1,'A','',1);")
        ' Both rank tables get the same four codes, so code 2 read from either table resolves to
        ' 'B'. That match lasts only while the two blocks are edited together.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_CUSTOMER_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (2,'B','',2);")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_CUSTOMER_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (3,'C','',3);")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_MST_CUSTOMER_RANK] ([RANK_CD],[RANK_NAME],[EXPLANATION],[ORD]) VALUES (4,'D','',4);")

        ' Each TBL_NAME row holds a NAME_DIV group code, a SEQ within that group, the group label
        ' in DIV and the item text in NAME. The key for an item is the NAME_DIV and SEQ pair.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',1,'部位','子供室')")
        ' From here on, most TBL_NAME statements have no trailing semicolon, unlike the master
        ' tables above. The next INSERT starts right after the closing parenthesis, and T-SQL
        ' reads that as a new statement because its terminator is optional.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',2,'部位','老人室')")
        ' The DIV and NAME literals lack the N prefix that the status and attribute names use. SQL
        ' Server therefore reads them through the database's default code page before storing
        ' them, so the Japanese text keeps its form only where that code page can represent it.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',3,'部位','寝室')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',4,'部位','居間')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',5,'部位','食事室')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',6,'部位','書斎')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',7,'部位','客間')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',8,'部位','娯楽室')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',9,'部位','台所')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',10,'部位','浴室')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',11,'部位','洗面所')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',12,'部位','トイレ')")
        ' This NAME uses half-width katakana, while most other names use full-width characters.
        ' The text is stored exactly as written, so any code or search that matches on NAME must
        ' use the same width.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',13,'部位','収納ｽﾍﾟｰｽ')")
        ' This row is the only BUI statement that ends with a semicolon. The BUI rows before and
        ' after it run on without one, and T-SQL accepts both forms in the same batch.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',14,'部位','車庫');")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',15,'部位','庭')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',16,'部位','平・垣根')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',17,'部位','給湯機')")
        ' In this group, as in EGS, JNK, KJT, KKZ and ZKG, その他 takes the highest SEQ. Here that is
        ' 18, so a new room added after it would push the catch-all out of last place when rows
        ' are sorted by SEQ.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('BUI',18,'部位','その他')")
        ' Groups are written in alphabetical order of NAME_DIV. SQL Server does not need that
        ' order, but it keeps each group together here.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',1,'販促種類','年賀状')")
        ' EGS item 2 and JNK item 2 have the same NAME text (ＤＭ), and その他 occurs in several
        ' groups. A lookup by NAME alone is therefore ambiguous, and callers must also filter on
        ' NAME_DIV.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',2,'販促種類','ＤＭ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',3,'販促種類','挨拶状')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',4,'販促種類','機関紙')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('EGS',5,'販促種類','その他')")
        ' Within most groups, SEQ runs from 1 with no gaps, in the order the rows are written.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',1,'業種','土木')")
        ' GYS numbers its twelve trades from 1 to 12. Each SEQ is only meaningful together with
        ' 'GYS', because SEQ 1 through 12 also occur in other groups with different names.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',2,'業種','電気')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',3,'業種','左官')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',4,'業種','大工')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',5,'業種','管工')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',6,'業種','内装')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',7,'業種','設備')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',8,'業種','タイル')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',9,'業種','ガラス')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',10,'業種','ガス')")
        ' Items 11 and 12 are written in full-width Latin letters. Input typed with half-width
        ' letters matches them only if the column's collation ignores width.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',11,'業種','ＵＢ組立')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('GYS',12,'業種','ＳＫ組立')")
        ' This group gets a single row whose NAME is left empty.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('HMK',1,'ハウスメーカー','')")
        ' SEQ starts again at 1 for JNK. A value such as 2 appears in many groups and names a
        ' different item in each, so SEQ alone never identifies a row.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',1,'引合区分','チラシ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',2,'引合区分','ＤＭ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',3,'引合区分','来店')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',4,'引合区分','リピート')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',5,'引合区分','紹介')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('JNK',6,'引合区分','その他')")
        ' Fixtures are listed in blocks by room, and each block ends with its own "other fixtures"
        ' entry. Inserting a row in the middle means renumbering the SEQ values after it.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',1,'器具','システムキッチン')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',2,'器具','流し台')")
        ' The angle brackets and half-width katakana are part of the stored text. Only a single
        ' quote would need doubling inside these literals, and none of the rows in this method
        ' contains one.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',3,'器具','その他の器具<ｷｯﾁﾝ>')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',4,'器具','ユニットバス')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',5,'器具','気泡浴槽')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',6,'器具','一般浴槽')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',7,'器具','その他の器具<浴室>')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',8,'器具','腰掛便器')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',9,'器具','便座')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',10,'器具','小便器')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',11,'器具','その他の器具<ﾄｲﾚ>')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',12,'器具','化粧台')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',13,'器具','その他の器具<洗面所>')")
        ' Items 14 to 17 close the KIG group with no trailing "other fixtures" entry, unlike the
        ' room blocks before them. A new item after 17 would take SEQ 18 without renumbering
        ' anything.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',14,'器具','ガス給湯機')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',15,'器具','石油給湯機')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',16,'器具','電気温水器')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KIG',17,'器具','太陽熱温水器')")
        ' KJT follows KIG directly and numbers its eleven items 1 to 11, ending with その他 at 11.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',1,'工事形態','増築')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',2,'工事形態','改築')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',3,'工事形態','内装の模様替え')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',4,'工事形態','間取りの変更')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',5,'工事形態','収納ｽﾍﾟｰｽの改善')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',6,'工事形態','建具の取り替え')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',7,'工事形態','設備機器の取り替え')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',8,'工事形態','屋根のふきかえ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',9,'工事形態','外壁の塗り替え')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',10,'工事形態','水廻り修理')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KJT',11,'工事形態','その他')")
        ' KKT has four building types, SEQ 1 to 4. It has no その他 row, so a value outside these
        ' four cannot be chosen from this group.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKT',1,'建築形態','戸建て')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKT',2,'建築形態','マンション')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKT',3,'建築形態','アパート')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKT',4,'建築形態','店舗')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',1,'建築構造','木造')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',2,'建築構造','ツーバイフォー')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',3,'建築構造','プレハブ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',4,'建築構造','Ｓ造')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',5,'建築構造','ＲＣ造')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('KKZ',6,'建築構造','その他')")
        ' SEQ does not follow room count in MDR. The one-room layout at SEQ 5 comes after the
        ' four-room layout at SEQ 4, so a list sorted by SEQ shows it last.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',1,'間取り','２ＤＫ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',2,'間取り','２ＬＤＫ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',3,'間取り','３ＬＤＫ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',4,'間取り','４ＬＤＫ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MDR',5,'間取り','１Ｋ')")
        ' SEQ follows the order of insertion, not alphabetical order. The その他 entry sits at 19,
        ' and entries 20 to 29 come after it.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',1,'メーカー','ＴＯＴＯ')")
        ' Maker names mix full-width Latin letters, katakana and kanji, and each is stored exactly
        ' as written. Other data that points to a maker can rely on the NAME_DIV and SEQ pair, not
        ' on matching the spelling.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',2,'メーカー','ＤＡＩＫＥＮ')")
        ' ChrW(12288) is U+3000, the full-width ideographic space. It puts a full-width space
        ' between the two full-width words of this name.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',3,'メーカー','ＹＫＫ" & ChrW(12288) & "ＡＰ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',4,'メーカー','ＩＮＡＸ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',5,'メーカー','松下電工')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',6,'メーカー','サンウェーブ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',7,'メーカー','タカラ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',8,'メーカー','松下電産')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',9,'メーカー','ヤマハ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',10,'メーカー','ノーリツ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',11,'メーカー','リンナイ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',12,'メーカー','パロマ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',13,'メーカー','セキスイ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',14,'メーカー','日立化成')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',15,'メーカー','トステム')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',16,'メーカー','クリナップ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',17,'メーカー','ナス')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',18,'メーカー','ミカド')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',19,'メーカー','その他')")
        ' A new maker would take SEQ 30, the next after 29. Reusing 19 or any lower number would
        ' give two rows with the same NAME_DIV and SEQ pair.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',20,'メーカー','エモト')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',21,'メーカー','ホクサン')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',22,'メーカー','ハーマン')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',23,'メーカー','ガスター')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',24,'メーカー','ユメックス')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',25,'メーカー','パーパス')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',26,'メーカー','長府')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',27,'メーカー','コロナ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',28,'メーカー','中機')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('MKA',29,'メーカー','三菱')")
        ' SMD numbering starts at 11, not 1. Each SMD SEQ is the prefix of the SMS codes below it,
        ' so renumbering one group means renumbering the other too.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',11,'診断','外壁')")
        ' SMD holds fifteen rooms, SEQ 11 to 25. Each SEQ is used as the two-digit prefix of SMS
        ' codes, so it has to stay between 10 and 99 for SEQ × 100 + item to give four-digit
        ' codes. For example, 25 × 100 + 11 = 2511, and the highest possible is 99 × 100 + 99 =
        ' 9999.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',12,'診断','屋根')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',13,'診断','外部建具')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',14,'診断','門、塀')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',15,'診断','玄関')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',16,'診断','リビング')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',17,'診断','ダイニング')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',18,'診断','和室')")
        ' The 、 inside this NAME is part of the text, not a separator. SMS row 1901 repeats the
        ' same text in both its DIV and NAME.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',19,'診断','その他、部屋')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',20,'診断','トイレ１Ｆ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',21,'診断','トイレ２Ｆ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',22,'診断','浴室')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',23,'診断','洗面所１Ｆ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',24,'診断','洗面所２Ｆ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMD',25,'診断','キッチン')")
        ' In every SMS row, SEQ equals the matching SMD SEQ times 100 plus an item number, and DIV
        ' repeats that SMD NAME. For example, 2003 = 20 (トイレ１Ｆ) × 100 + 3 (入口木部), and 2203 = 22
        ' (浴室) × 100 + 3 (蛇口).
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1101,'外壁','外壁')")
        ' Rooms 11, 12 and 16 to 19 each get a single SMS row with item 01, and its NAME repeats
        ' the room name. For example, 1201 has DIV and NAME both set to 屋根.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1201,'屋根','屋根')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1301,'外部建具','下駄箱')")
        ' Room 13 has items 1301 and 1302, so its next item would be 1303. Any item from 01 to 99
        ' stays within 1301 to 1399 and never reaches room 14's 1401.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1302,'外部建具','インターホン')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1401,'門、塀','ドア')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1402,'門、塀','照明')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1501,'玄関','壁、床')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1502,'玄関','土間タイル')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1601,'リビング','リビング')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1701,'ダイニング','ダイニング')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1801,'和室','和室')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',1901,'その他、部屋','その他、部屋')")
        ' Both toilet rooms list the same seven items in the same order, so 2001 to 2007 pair with
        ' 2101 to 2107.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2001,'トイレ１Ｆ','天井')")
        ' DIV carries the full-width floor suffix exactly as SMD 20 spells it. Joining SMS DIV to
        ' SMD NAME works only while the two texts match character for character.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2002,'トイレ１Ｆ','壁')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2003,'トイレ１Ｆ','入口木部')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2004,'トイレ１Ｆ','給排水設備')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2005,'トイレ１Ｆ','床')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2006,'トイレ１Ｆ','手洗い器')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2007,'トイレ１Ｆ','便器・タンク・ウォシュレット')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2101,'トイレ２Ｆ','天井')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2102,'トイレ２Ｆ','壁')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2103,'トイレ２Ｆ','入口木部')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2104,'トイレ２Ｆ','給排水設備')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2105,'トイレ２Ｆ','床')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2106,'トイレ２Ｆ','手洗い器')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2107,'トイレ２Ｆ','便器・タンク・ウォシュレット')")
        ' The bathroom has ten items, so its codes run from 2201 to 2210. With two digits per
        ' room, the scheme allows up to 99 items in each room.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2201,'浴室','天井')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2202,'浴室','壁')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2203,'浴室','蛇口')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2204,'浴室','浴槽まわりコーキング')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2205,'浴室','給湯機')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2206,'浴室','鏡')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2207,'浴室','浴槽の周囲壁')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2208,'浴室','入口木部及び額縁')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2209,'浴室','給排水設備')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2210,'浴室','床')")
        ' Both washrooms list the same eight items in the same order, so 2301 to 2308 pair with
        ' 2401 to 2408.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2301,'洗面所１Ｆ','天井')")
        ' The same part can have a different item number in different rooms. For example, 壁 is
        ' 2002 in the first-floor toilet, 2202 in the bathroom, 2306 here and 2508 in the kitchen.
        ' The last two digits alone therefore do not identify the part.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2302,'洗面所１Ｆ','蛇口')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2303,'洗面所１Ｆ','洗濯パン')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2304,'洗面所１Ｆ','給排水設備')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2305,'洗面所１Ｆ','収納キャビネット')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2306,'洗面所１Ｆ','壁')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2307,'洗面所１Ｆ','カウンター洗面器')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2308,'洗面所１Ｆ','床')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2401,'洗面所２Ｆ','天井')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2402,'洗面所２Ｆ','蛇口')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2403,'洗面所２Ｆ','洗濯パン')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2404,'洗面所２Ｆ','給排水設備')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2405,'洗面所２Ｆ','収納キャビネット')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2406,'洗面所２Ｆ','壁')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2407,'洗面所２Ｆ','カウンター洗面器')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2408,'洗面所２Ｆ','床')")
        ' The kitchen has the most items, eleven, running from 2501 to 2511.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2501,'キッチン','キャビネット')")
        ' Kitchen items start with cabinet and fan fixtures and end with ceiling, wall, tap and
        ' floor at 2507 to 2511. This differs from the rooms above, where 天井 comes first, so item
        ' positions cannot be copied from one room to another.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2502,'キッチン','換気扇')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2503,'キッチン','流しまわりタイル')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2504,'キッチン','シンク・カウンター')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2505,'キッチン','給排水設備')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2506,'キッチン','サイズ')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2507,'キッチン','天井')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2508,'キッチン','壁')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2509,'キッチン','水切りコーキング')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2510,'キッチン','蛇口')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SMS',2511,'キッチン','床')")
        ' SKG and SKT come after SMS in this listing. The position of a group in the batch has no
        ' effect on its keys, so a new group can be appended at any point in this method.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKG',1,'職種','自営業')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKG',2,'職種','公務員')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKG',3,'職種','会社員')")
        ' SKT has only two ownership types, SEQ 1 and 2, with no その他 row.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKT',1,'所有形態','自己所有')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('SKT',2,'所有形態','借地')")
        ' Land units are kept as a lookup group, so an area is stored together with the SEQ of its
        ' unit: 1 for ㎡, 2 for 坪.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('TTN',1,'土地単位','㎡')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('TTN',2,'土地単位','坪')")
        ' Each relationship row has SEQ 1 to 6, with その他 at 6.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',1,'続柄','親')")
        ' The two spouse entries get separate SEQ values, 2 and 3, so each relationship maps to
        ' exactly one code in this group.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',2,'続柄','妻')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',3,'続柄','夫')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',4,'続柄','子供')")
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',5,'続柄','親戚')")
        ' This is the last TBL_NAME row. The version row, the initial link row stamped by the
        ' server's GETDATE(), and then the demo statements from getMakeDemoDataSql follow it in
        ' the same builder.
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_NAME] ([NAME_DIV],[SEQ],[DIV],[NAME]) VALUES ('ZKG',6,'続柄','その他')")

        '履歴テーブル用にバージョン情報をinsertする
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_VERSION] ([VERSION]) VALUES ('Ver3.4.0000')")

        Dim ImpDateTime As String = Format(Now, "yyyy/MM/dd HH:mm:ss")

        '初期の連係確認テーブルを入れておく
        work.Append("INSERT INTO [garribex_db].[dbo].[TBL_LINK_EXE] ([PROC_FLG],[PROC_DATE]) VALUES (1,GETDATE())")

        'デモ用データの挿入SQL取得メソッドコール（Demo.vb）
        getMakeDemoDataSql(work)

        ' The demo statements are appended to the same builder after all master rows. When the
        ' string runs as one batch, they execute after the master data has been inserted.
        Return work.ToString()
    End Function

End Class
