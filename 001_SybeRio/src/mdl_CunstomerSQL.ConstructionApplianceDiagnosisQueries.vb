Option Strict Off
Option Explicit On

Partial Module mdl_CunstomerSQL
	'-------------------------------------------------------------------------------
	' 関数名 : checkChohukuHouse
	' 機能 : 申込原簿が重複しているかチェックする
	' 返り値 : 重複する物件のHOUSE_CD、なければ0
	'-------------------------------------------------------------------------------
	Public Function checkChohukuHouse(ByVal CUSTOMER_CD As String, ByVal HOUSE_NAME As String) As Integer
		Dim csql As clsSQL
		Dim sSql As String
		Dim ds As DataSet
		
		
		csql = New clsSQL
		
		' The match is exact on both customer code and house name, so a name that differs only by
		' spacing or width counts as a different house.
		sSql = "SELECT HOUSE_CD FROM TBL_HOUSE "
		sSql = sSql & " WHERE CUSTOMER_CD='" & CUSTOMER_CD & "'"
		sSql = sSql & " AND HOUSE_NAME='" & escapeStr(HOUSE_NAME) & "'"
		
		ds = csql.SQLQuerys(sSql)
		
		' A HOUSE_CD is returned only when exactly one row matches. No match, or two or more
		' matches, both return 0.
		If ds.Tables(0).Rows.Count = 1 Then
			' With Option Strict Off, the cell value is converted to Integer implicitly.
			Return ds.Tables(0).Rows(0).Item(0)
		Else
			Return 0
		End If
		
	End Function
	
	'-------------------------------------------------------------------------------
	' 関数名 : getHouseCd
	' 機能 : HouseCd振り
	' 返り値 : 新しいHOUSE_CD
	'-------------------------------------------------------------------------------
	Public Function getHouseCd(ByVal CUSTOMER_CD As String) As Integer
		Dim csql As clsSQL
		Dim sSql As String
		Dim ds As DataSet
		csql = New clsSQL
		
		' The next number is counted per customer. For example, existing houses 1, 2 and 5 give 6.
		' With no houses, MAX is NULL and the result is handled below.
		sSql = "SELECT MAX(HOUSE_CD) + 1 as MAX FROM TBL_HOUSE WHERE CUSTOMER_CD='" & CUSTOMER_CD & "'"
		ds = csql.SQLQuerys(sSql)
		
		' NULL means this customer has no house yet, so numbering starts at 1.
		If Not IsDBNull(ds.Tables(0).Rows(0).Item("MAX")) Then
			getHouseCd = ds.Tables(0).Rows(0).Item("MAX")
		Else
			getHouseCd = 1
		End If
		
	End Function
	'--------------------------------------------------------------------------
	' 業務テーブル　Select
	'--------------------------------------------------------------------------
	Public Function selectConstruction(ByVal CUSTOMER_CD As String, ByVal HOUSE_CD As String, Optional ByVal IsCheckConstructionName As Boolean = True) As DataSet
		Dim csql As clsSQL
		Dim sSql As String
		Dim ds As DataSet
		csql = New clsSQL
		
		sSql = "  SELECT "
		sSql = sSql & " busi.BUSINESS_CD,"
		sSql = sSql & " busi.CUSTOMER_CD,"
		sSql = sSql & " busi.HOUSE_CD,"
		sSql = sSql & " busi.RECEPTIONIST_DATE,"
		sSql = sSql & " busi.INQUIRY_DIV,"
		sSql = sSql & " busi.STATUS,"
		sSql = sSql & " status.STATUS_NAME,"
		sSql = sSql & " busi.RANK,"
		sSql = sSql & " est.CONSTRUCTION_NAME,"
		sSql = sSql & " est.ESTIMATE_DATE,"
		sSql = sSql & " est.ESTIMATE_MONEY,"
		sSql = sSql & " ord.ORDER_DATE,"
		sSql = sSql & " ord.CONSTRUCTION_DATE,"
		sSql = sSql & " ord.LAST_ORDER_MONEY,"
		sSql = sSql & " ord.COST,"
		sSql = sSql & " busi.INVESTIGATION_DATE,"
		sSql = sSql & " busi.DELIVERY_DATE,"
		sSql = sSql & " busi.CONSTRUCTION_MEMO, "
		sSql = sSql & " house.HOUSE_NAME, "
		sSql = sSql & " busi.CONSTRUCTION_FORM "
		sSql = sSql & " FROM TBL_BUSINESS busi "
		' The inner join to TBL_HOUSE drops businesses that have no matching house row. Status,
		' estimate and order are left joins, so a business still appears with NULLs in those
		' columns when they are missing.
		sSql = sSql & " INNER JOIN TBL_HOUSE house ON busi.CUSTOMER_CD = house.CUSTOMER_CD AND busi.HOUSE_CD = house.HOUSE_CD "
		sSql = sSql & " LEFT JOIN TBL_MST_STATUS status ON status.STATUS_CD = busi.STATUS"
		sSql = sSql & " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
		sSql = sSql & " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
		sSql = sSql & " WHERE "
		sSql = sSql & " busi.CUSTOMER_CD='" & CUSTOMER_CD & "'"
		
		' An empty HOUSE_CD lists the businesses of every house of the customer.
		If HOUSE_CD <> "" Then
			sSql = sSql & " AND busi.HOUSE_CD='" & HOUSE_CD & "'"
		End If
		
		' A NULL CONSTRUCTION_NAME from the left join fails the <> comparison. With the default
		' True, businesses without an estimate, or with an empty construction name, are therefore
		' excluded. Pass False to list them as well.
		If IsCheckConstructionName Then
			sSql = sSql & " AND est.CONSTRUCTION_NAME<>''"
		End If
		
		Return csql.SQLQuerys(sSql)
	End Function
	'--------------------------------------------------------------------------
	' 業務テーブル　Select
	'--------------------------------------------------------------------------
	Public Function selectConstruction(ByVal BUSINESS_CD As String) As DataSet
		Dim csql As clsSQL
		Dim sSql As String
		Dim ds As DataSet
		csql = New clsSQL
		
		' This selects the same columns as the customer/house overload except HOUSE_NAME and
		' CONSTRUCTION_FORM. There is no house join, so a business is returned even without a
		' house row.
		sSql = "SELECT "
		sSql = sSql & "busi.BUSINESS_CD,"
		sSql = sSql & "busi.CUSTOMER_CD,"
		sSql = sSql & "busi.HOUSE_CD,"
		sSql = sSql & "busi.RECEPTIONIST_DATE,"
		sSql = sSql & "busi.INQUIRY_DIV,"
		sSql = sSql & "busi.STATUS,"
		sSql = sSql & "status.STATUS_NAME,"
		sSql = sSql & "busi.RANK,"
		sSql = sSql & "est.CONSTRUCTION_NAME,"
		sSql = sSql & "est.ESTIMATE_DATE,"
		sSql = sSql & "est.ESTIMATE_MONEY,"
		sSql = sSql & "ord.ORDER_DATE,"
		sSql = sSql & "ord.CONSTRUCTION_DATE,"
		sSql = sSql & "ord.LAST_ORDER_MONEY,"
		sSql = sSql & "ord.COST,"
		sSql = sSql & "busi.INVESTIGATION_DATE,"
		sSql = sSql & "busi.DELIVERY_DATE,"
		sSql = sSql & "busi.CONSTRUCTION_MEMO"
		sSql = sSql & " FROM TBL_BUSINESS busi "
		sSql = sSql & " LEFT JOIN TBL_MST_STATUS status ON status.STATUS_CD = busi.STATUS"
		sSql = sSql & " LEFT JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
		sSql = sSql & " LEFT JOIN TBL_ORDER ord ON ord.BUSINESS_CD = busi.BUSINESS_CD "
		' One business is looked up by its code. The left joins keep it in the result even when it
		' has no status, estimate or order.
		sSql = sSql & " WHERE busi.BUSINESS_CD='" & BUSINESS_CD & "'"
		
		Return csql.SQLQuerys(sSql)
		
	End Function
	
	'-------------------------------------------------------------------------------
	' 関数名 : getConstructionCd
	' 機能 : 工事CD振り
	' 返り値 : 新しい工事CD
	'-------------------------------------------------------------------------------
    Private Function getConstructionCd(ByVal CUSTOMER_CD As String, ByVal HOUSE_CD As String) As String
        Dim csql As clsSQL
        Dim sSql As String
        Dim ds As DataSet
        csql = New clsSQL

        ' The next construction number is counted per customer and house pair. For example,
        ' existing 1 and 3 give 4. The numeric result is returned as a String.
        sSql = "SELECT MAX(CONSTRUCTION_CD) + 1 as MAX FROM TBL_CUSTOMER_CONSTRUCTION "
        sSql = sSql & " WHERE CUSTOMER_CD='" & CUSTOMER_CD & "'"
        sSql = sSql & " AND HOUSE_CD='" & HOUSE_CD & "'"

        ds = csql.SQLQuerys(sSql)
        ' NULL means no construction exists yet for this pair, so the first one gets 1.
        If Not IsDBNull(ds.Tables(0).Rows(0).Item("MAX")) Then
            getConstructionCd = ds.Tables(0).Rows(0).Item("MAX")
        Else
            getConstructionCd = 1
        End If

    End Function
	'==========================================================================
	' 器具テーブル　Insert
	'--------------------------------------------------------------------------
    Public Function insertAppliance(ByRef csql As clsSQLEX, ByVal BUSINESS_CD As String, ByVal PART As String, ByVal APPLIANCE As String, ByVal MAKER As String, ByVal ARTICLE_NUM As String, ByVal COLOR As String, ByVal MEMO As String, ByVal ARTICLE_NAME As String) As Integer
        Dim sSql As String
        Dim clog As clsLog
        Dim SEQUENCE_NUM As String

        ' The sequence is read by getSequenceNum through its own clsSQL object, not through the
        ' csql passed in. It is MAX+1 within this business.
        SEQUENCE_NUM = getSequenceNum(BUSINESS_CD)

        ' The column list and the VALUES below must stay in the same order: business, sequence,
        ' then the seven descriptive fields.
        sSql = "INSERT INTO TBL_APPLIANCE( "
        sSql = sSql & "BUSINESS_CD,"
        sSql = sSql & "SEQUENCE_NUM,"
        sSql = sSql & "PART,"
        sSql = sSql & "APPLIANCE,"
        sSql = sSql & "MAKER,"
        sSql = sSql & "ARTICLE_NUM,"
        sSql = sSql & "COLOR,"
        sSql = sSql & "MEMO,"
        sSql = sSql & "ARTICLE_NAME"
        sSql = sSql & ")"

        sSql = sSql & "VALUES('" & BUSINESS_CD & "',"
        sSql = sSql & "'" & SEQUENCE_NUM & "',"
        sSql = sSql & "'" & escapeStr(PART) & "',"
        sSql = sSql & "'" & escapeStr(APPLIANCE) & "',"
        sSql = sSql & "'" & escapeStr(MAKER) & "',"
        sSql = sSql & "'" & escapeStr(ARTICLE_NUM) & "',"
        sSql = sSql & "'" & escapeStr(COLOR) & "',"
        sSql = sSql & "'" & escapeStr(MEMO) & "',"
        sSql = sSql & "'" & escapeStr(ARTICLE_NAME) & "')"

        insertAppliance = csql.SQLExec(sSql)
        
        ' Any result other than 1 is logged together with the full statement. The raw result is
        ' still returned, so the caller decides whether to roll back or continue.
        If insertAppliance <> 1 Then
            clog = New clsLog
			clog.outErrLog("[器具情報登録エラー] " & sSql)
		End If
		
	End Function
	
	'-------------------------------------------------------------------------------
	' 関数名 : getSequenceNum
	' 機能 : シーケンス採番
	' 返り値 : 新しいシーケンス番号
	'-------------------------------------------------------------------------------
	Public Function getSequenceNum(ByVal BUSINESS_CD As String) As Integer
		Dim csql As clsSQL
		Dim sSql As String
		Dim ds As DataSet
		csql = New clsSQL
		
		' The number is counted per business. For example, sequences 1 and 2 give 3. A business
		' with no appliances yields NULL, which becomes 1.
		sSql = "SELECT MAX(SEQUENCE_NUM) + 1 as MAX FROM TBL_APPLIANCE "
		sSql = sSql & " WHERE BUSINESS_CD='" & BUSINESS_CD & "'"
		
		ds = csql.SQLQuerys(sSql)
		If Not IsDBNull(ds.Tables(0).Rows(0).Item("MAX")) Then
			getSequenceNum = ds.Tables(0).Rows(0).Item("MAX")
		Else
			getSequenceNum = 1
		End If
		
	End Function
	'==========================================================================
	' 器具テーブル　Update
	'--------------------------------------------------------------------------
    Public Function updateAppliance(ByRef csql As clsSQLEX, ByVal BUSINESS_CD As String, ByVal SEQUENCE_NUM As String, ByVal PART As String, ByVal APPLIANCE As String, ByVal MAKER As String, ByVal ARTICLE_NUM As String, ByVal COLOR As String, ByVal MEMO As String, ByVal ARTICLE_NAME As String) As Integer
        Dim sSql As String
        Dim clog As clsLog

        ' Every descriptive column is overwritten, so callers must pass all current values, not
        ' just the ones that changed. Passing an empty string clears a field.
        sSql = "UPDATE TBL_APPLIANCE SET "
        sSql = sSql & "PART='" & escapeStr(PART) & "',"
        sSql = sSql & "APPLIANCE='" & escapeStr(APPLIANCE) & "',"
        sSql = sSql & "MAKER='" & escapeStr(MAKER) & "',"
        sSql = sSql & "ARTICLE_NUM='" & escapeStr(ARTICLE_NUM) & "',"
        sSql = sSql & "COLOR='" & escapeStr(COLOR) & "',"
        sSql = sSql & "MEMO='" & escapeStr(MEMO) & "',"
        sSql = sSql & "ARTICLE_NAME='" & escapeStr(ARTICLE_NAME) & "'"
        ' The row is identified by business and sequence number, and neither key column is
        ' modified.
        sSql = sSql & " WHERE "
        sSql = sSql & " BUSINESS_CD='" & BUSINESS_CD & "'"
        sSql = sSql & " AND SEQUENCE_NUM='" & SEQUENCE_NUM & "'"

        updateAppliance = csql.SQLExec(sSql)
        ' Any result other than 1, including 0 when no row has that key, is logged with the
        ' statement and returned unchanged.
        If updateAppliance <> 1 Then
            clog = New clsLog
			clog.outErrLog("[器具情報更新エラー] " & sSql)
		End If
		
	End Function
	'--------------------------------------------------------------------------
	' 器具テーブル　Select
	'--------------------------------------------------------------------------
	Public Function selectApplianceList(ByVal BUSINESS_CD As String) As DataSet
		Dim csql As clsSQL
		Dim sSql As String
		Dim ds As DataSet
		csql = New clsSQL
		
		' The inner join to TBL_ESTIMATE returns a business's appliances only when an estimate row
		' exists for it. Each row carries all appliance columns plus the estimate's construction
		' name.
		sSql = "SELECT arrli.*, est.CONSTRUCTION_NAME "
        sSql = sSql & " FROM "
        sSql = sSql & " TBL_BUSINESS busi "
        sSql = sSql & " INNER JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        sSql = sSql & " INNER JOIN TBL_APPLIANCE arrli ON arrli.BUSINESS_CD = busi.BUSINESS_CD "
        sSql = sSql & " WHERE busi.BUSINESS_CD='" & BUSINESS_CD & "'"

        selectApplianceList = csql.SQLQuerys(sSql)

    End Function

    Public Function selectApplianceList(ByVal CUSTOMER_CD As String, ByVal HOUSE_CD As String) As DataSet
        Dim csql As clsSQL
        Dim sSql As String
        Dim ds As DataSet
        csql = New clsSQL

        ' This uses the same joins as the single-business overload, but gathers appliances across
        ' every business of one customer's house.
        sSql = "SELECT arrli.*, est.CONSTRUCTION_NAME "
        sSql = sSql & " FROM "
        sSql = sSql & " TBL_BUSINESS busi "
        sSql = sSql & " INNER JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = busi.BUSINESS_CD "
        sSql = sSql & " INNER JOIN TBL_APPLIANCE arrli ON arrli.BUSINESS_CD = busi.BUSINESS_CD "
        sSql = sSql & " WHERE CUSTOMER_CD='" & CUSTOMER_CD & "'"
        sSql = sSql & " AND HOUSE_CD='" & HOUSE_CD & "'"

        selectApplianceList = csql.SQLQuerys(sSql)

    End Function

    Public Function selectAppliance(ByVal BUSINESS_CD As String, ByVal SEQUENCE_NUM As String) As DataSet
		Dim csql As clsSQL
		Dim sSql As String
		Dim ds As DataSet
		csql = New clsSQL
		
		' The query starts from TBL_APPLIANCE and inner-joins the estimate, so an appliance whose
		' business has no estimate yields an empty table.
		sSql = "SELECT arrli.*, est.CONSTRUCTION_NAME "
        sSql = sSql & "FROM TBL_APPLIANCE arrli"
        sSql = sSql & " INNER JOIN TBL_ESTIMATE est ON est.BUSINESS_CD = arrli.BUSINESS_CD "
        sSql = sSql & " WHERE arrli.BUSINESS_CD='" & BUSINESS_CD & "'"
		sSql = sSql & " AND arrli.SEQUENCE_NUM='" & SEQUENCE_NUM & "'"

        selectAppliance = csql.SQLQuerys(sSql)

    End Function

    Public Function deleteAppliance(ByVal BUSINESS_CD As String, ByVal SEQUENCE_NUM As String) As Integer
        Dim csql As clsSQL
        Dim sSql As String

        csql = New clsSQL
		
		sSql = "DELETE TBL_APPLIANCE WHERE BUSINESS_CD='" & BUSINESS_CD & "'"

        ' An empty SEQUENCE_NUM deletes every appliance of the business. Otherwise only that one
        ' row is deleted.
        If SEQUENCE_NUM <> "" Then
            sSql = sSql & " AND SEQUENCE_NUM='" & SEQUENCE_NUM & "'"
        End If

        ' The result of SQLExec is returned without a check or log, unlike the insert and update.
        deleteAppliance = csql.SQLExec(sSql)
    End Function

    Public Function deleteApplianceAll(ByVal CUSTOMER_CD As String, ByVal HOUSE_CD As String) As Integer
        Dim csql As clsSQL
        Dim sSql As String

        csql = New clsSQL

        ' Appliances are removed for every business of the customer, through a subquery on
        ' TBL_BUSINESS, narrowed to one house when HOUSE_CD is given.
        sSql = "DELETE TBL_APPLIANCE "
        sSql = sSql & " WHERE BUSINESS_CD in (SELECT BUSINESS_CD FROM TBL_BUSINESS "
        sSql = sSql & " WHERE CUSTOMER_CD=" & CUSTOMER_CD

        ' Each branch closes the subquery's parenthesis itself, so editing either branch must keep
        ' its closing ")".
        If HOUSE_CD <> "" Then
            sSql = sSql & " AND HOUSE_CD=" & HOUSE_CD & ")"
        Else
            sSql = sSql & " )"
        End If

        deleteApplianceAll = csql.SQLExec(sSql)
    End Function

    Public Function selectDiagnosisInfo(ByVal CUSTOMER_CD As String, ByVal HOUSE_CD As String) As DataSet
		Dim sSql As String
		Dim ds As DataSet
		Dim csql As New clsSQL
		
		sSql = "SELECT  "
		' CLASS joins the top and bottom class with a single space. For example, "Roof" and "Leak"
		' give "Roof Leak".
		sSql = sSql & "CUSTOMER_CD, HOUSE_CD, SEQUENCE_NUM, TOP_CLASS + ' ' + BOTTOM_CLASS as CLASS,"
		sSql = sSql & "DIAGNOSIS_DATE, CONTENTS, DIAGNOSIS_PERSON "
		sSql = sSql & " FROM TBL_DIAGNOSIS "
		' All diagnoses of one customer's house are listed, in no explicit order.
		sSql = sSql & " WHERE CUSTOMER_CD='" & CUSTOMER_CD & "'"
		sSql = sSql & " AND HOUSE_CD='" & HOUSE_CD & "'"
		
		Return csql.SQLQuerys(sSql)
		
	End Function
	
	Public Function selectDiagnosisInfo(ByVal CUSTOMER_CD As String, ByVal HOUSE_CD As String, ByVal SEQUENCE_NUM As String) As DataSet
		Dim sSql As String
		Dim ds As DataSet
		Dim csql As New clsSQL
		
		' This returns every column of one diagnosis, keeping TOP_CLASS and BOTTOM_CLASS separate
		' rather than combined as in the list overload.
		sSql = "SELECT * FROM TBL_DIAGNOSIS "
		sSql = sSql & " WHERE CUSTOMER_CD='" & CUSTOMER_CD & "'"
		sSql = sSql & " AND HOUSE_CD='" & HOUSE_CD & "'"
		sSql = sSql & " AND SEQUENCE_NUM='" & SEQUENCE_NUM & "'"
		
		Return csql.SQLQuerys(sSql)
		
	End Function
	Public Function insertDiagnosisInfo(ByRef csql As clsSQLEX, ByVal CUSTOMER_CD As String, ByVal HOUSE_CD As String, ByVal DIAGNOSIS_DATE As String, ByVal TOP_CLASS As String, ByVal BOTTOM_CLASS As String, ByVal CONTENTS As String, ByVal DIAGNOSIS_PERSON As String) As Integer
		
		Dim sSql As String
		Dim ds As DataSet
		Dim person As clsPerson
		Dim sSEQUENCE_NUM As String
		
		
		
		' The DIAGNOSIS_PERSON argument is only a lookup key. The group name and person name taken
		' from the returned clsPerson are what get stored.
		person = getPersonInfo(DIAGNOSIS_PERSON)
		
		' The sequence is MAX+1 within this customer and house, read before the insert is built.
		sSEQUENCE_NUM = getDiagnosisSeq(CUSTOMER_CD, HOUSE_CD)
		
		
		sSql = "INSERT INTO TBL_DIAGNOSIS( CUSTOMER_CD,HOUSE_CD,SEQUENCE_NUM,"
		sSql = sSql & "DIAGNOSIS_DATE,TOP_CLASS,BOTTOM_CLASS,"
		sSql = sSql & "CONTENTS,DIAGNOSIS_GROUP_NAME,DIAGNOSIS_PERSON)"
		
		sSql = sSql & "VALUES('" & CUSTOMER_CD & "',"
		sSql = sSql & "'" & HOUSE_CD & "',"
		sSql = sSql & "'" & sSEQUENCE_NUM & "',"
		' An empty date or the exact text "//" both store NULL. Any other text is written as given
		' and left to the database to parse.
		If DIAGNOSIS_DATE = "" Or DIAGNOSIS_DATE = "//" Then
			sSql = sSql & "null,"
		Else
			sSql = sSql & "'" & escapeStr(DIAGNOSIS_DATE) & "',"
		End If
		
		sSql = sSql & "'" & escapeStr(TOP_CLASS) & "',"
		sSql = sSql & "'" & escapeStr(BOTTOM_CLASS) & "',"
		sSql = sSql & "'" & escapeStr(CONTENTS) & "',"
		sSql = sSql & "'" & escapeStr(person.group_name) & "',"
		sSql = sSql & "'" & escapeStr(person.person_name) & "')"
		
		insertDiagnosisInfo = csql.SQLExec(sSql)
		
		' Any result other than 1 is logged with the statement, and the value is still returned to
		' the caller.
		If insertDiagnosisInfo <> 1 Then
			Dim clog As New clsLog
			clog.outErrLog("[診断情報登録エラー] " & sSql)
		End If
		
	End Function
	
	'-------------------------------------------------------------------------------
	' 関数名 : getDiagnosisSeq
	' 機能 : 診断情報のシーケンスを払い出す
	' 返り値 : 新しいシーケンス番号
	'-------------------------------------------------------------------------------
	Private Function getDiagnosisSeq(ByVal CUSTOMER_CD As String, ByVal HOUSE_CD As String) As String
		Dim csql As clsSQL
		Dim sSql As String
		Dim ds As DataSet
		
		csql = New clsSQL
		
		' The number is counted per customer and house. For example, existing 1 and 2 give 3. With
		' no diagnoses, MAX is NULL and the result is 1.
		sSql = "SELECT MAX(SEQUENCE_NUM) + 1 as MAX FROM TBL_DIAGNOSIS "
		sSql = sSql & " WHERE CUSTOMER_CD='" & CUSTOMER_CD & "'"
		sSql = sSql & " AND HOUSE_CD='" & HOUSE_CD & "'"
		
		ds = csql.SQLQuerys(sSql)
		If Not IsDBNull(ds.Tables(0).Rows(0).Item("MAX")) Then
			getDiagnosisSeq = ds.Tables(0).Rows(0).Item("MAX")
		Else
			getDiagnosisSeq = 1
		End If
		
	End Function
	
	Public Function updateDiagnosisInfo(ByRef csql As clsSQLEX, ByVal CUSTOMER_CD As String, ByVal HOUSE_CD As String, ByVal SEQUENCE_NUM As String, ByVal DIAGNOSIS_DATE As String, ByVal TOP_CLASS As String, ByVal BOTTOM_CLASS As String, ByVal CONTENTS As String, ByVal DIAGNOSIS_PERSON As String) As Integer
		
		Dim sSql As String
		Dim person As clsPerson
		' As in the insert, the stored group and person names come from the looked-up clsPerson,
		' not from the raw argument.
		person = mdl_businessSQL.getPersonInfo(DIAGNOSIS_PERSON)
		
		
		sSql = "UPDATE TBL_DIAGNOSIS SET "
		' The same date rule as the insert applies: empty or "//" sets DIAGNOSIS_DATE to NULL, and
		' anything else is written as text.
		If DIAGNOSIS_DATE <> "" And DIAGNOSIS_DATE <> "//" Then
			sSql = sSql & "DIAGNOSIS_DATE='" & escapeStr(DIAGNOSIS_DATE) & "',"
		Else
			sSql = sSql & "DIAGNOSIS_DATE=null,"
		End If
		sSql = sSql & "TOP_CLASS='" & escapeStr(TOP_CLASS) & "',"
		sSql = sSql & "BOTTOM_CLASS='" & escapeStr(BOTTOM_CLASS) & "',"
		sSql = sSql & "CONTENTS='" & escapeStr(CONTENTS) & "',"
		sSql = sSql & "DIAGNOSIS_GROUP_NAME='" & escapeStr(person.group_name) & "',"
		sSql = sSql & "DIAGNOSIS_PERSON='" & escapeStr(person.person_name) & "'"
		' The row is located by all three keys, and none of the keys is changed.
		sSql = sSql & " WHERE "
		sSql = sSql & " CUSTOMER_CD='" & CUSTOMER_CD & "'"
		sSql = sSql & " AND HOUSE_CD='" & HOUSE_CD & "'"
		sSql = sSql & " AND SEQUENCE_NUM='" & SEQUENCE_NUM & "'"
		
		
		updateDiagnosisInfo = csql.SQLExec(sSql)
		
		If updateDiagnosisInfo <> 1 Then
			Dim clog As New clsLog
			clog.outErrLog("[診断情報変更エラー] " & sSql)
		End If
		
	End Function
	
	Public Function deleteDiagnosis(ByVal CUSTOMER_CD As String, ByVal HOUSE_CD As String, ByVal SEQUENCE_NUM As String) As Boolean
		
		Dim csql As clsSQL
		Dim sSql As String
		
		csql = New clsSQL
		
		' Each empty argument widens the delete. With HOUSE_CD and SEQUENCE_NUM both empty, every
		' diagnosis of the customer is removed. With only SEQUENCE_NUM empty, all diagnoses of
		' that house are removed.
		sSql = "DELETE TBL_DIAGNOSIS WHERE CUSTOMER_CD='" & CUSTOMER_CD & "'"
		
		If HOUSE_CD <> "" Then
			sSql = sSql & " AND HOUSE_CD='" & HOUSE_CD & "'"
		End If
		
		If SEQUENCE_NUM <> "" Then
			sSql = sSql & " AND SEQUENCE_NUM='" & SEQUENCE_NUM & "'"
		End If
		
		' The Integer from SQLExec is converted to Boolean, so any non-zero result gives True and
		' zero gives False.
		Return csql.SQLExec(sSql)
		
	End Function
	
	'-------------------------------------------------------------------------------
	' 関数名 : getIntroducerCd
	' 機能 : 紹介者CD振り
	' 返り値 : 新しい紹介者CD
	'-------------------------------------------------------------------------------
    Private Function getIntroducerCd() As Integer
        Dim csql As clsSQL
        Dim sSql As String
        Dim ds As DataSet
        csql = New clsSQL

        ' Numbering runs over the whole TBL_INTRODUCER table, not per customer. For example, a
        ' highest code of 41 gives 42, and an empty table gives NULL and therefore 1.
        sSql = "SELECT MAX(INTRODUCER_CD) + 1 as MAX FROM TBL_INTRODUCER "

        ds = csql.SQLQuerys(sSql)
        If Not IsDBNull(ds.Tables(0).Rows(0).Item("MAX")) Then
            getIntroducerCd = ds.Tables(0).Rows(0).Item("MAX")
        Else
            getIntroducerCd = 1
        End If

    End Function

    '--------------------------------------------------------------------------
    ' 紹介者テーブル　Insert
    '--------------------------------------------------------------------------
    Public Function insertIntroducer(ByRef cSql As clsSQLEX, ByRef introducer_cd As String, ByVal INTRODUCER_CUSTOMER_CD As String, ByVal NAME As String, ByVal NAME_KANA As String, ByVal ZIP_CODE As String, ByVal ADDRESS1 As String, ByVal ADDRESS2 As String, ByVal PHONE As String, ByVal MOBILE As String, ByVal FAX As String, ByVal MEMO As String) As Integer
        Dim sSql As String
        Dim clog As clsLog
        Dim csqlQuery As clsSQL

        Dim ds As DataSet
        Dim iRet As Integer
        csqlQuery = New clsSQL()
        ' There are three outcomes: an introducer already linked to this customer code is reused;
        ' otherwise one with the same name and phone is reused and linked; otherwise a new row is
        ' inserted. Every branch sets the ByRef introducer_cd for the caller.
        sSql = " SELECT INTRODUCER_CD FROM TBL_INTRODUCER WHERE INTRODUCER_CUSTOMER_CD = '" & INTRODUCER_CUSTOMER_CD & "'"
        ' Lookups go through the separate clsSQL object csqlQuery, while all writes go through the
        ' cSql passed in.
        ds = csqlQuery.SQLQuerys(sSql)

        If ds.Tables(0).Rows.Count > 0 Then
            ' The first match is taken if several exist. Nothing is written, yet 1 is returned, so
            ' the caller sees the same value as a successful insert.
            introducer_cd = ds.Tables(0).Rows(0).Item("INTRODUCER_CD")
            insertIntroducer = 1
        Else
            ' The match is exact on both NAME and PHONE. The other values passed in are not
            ' compared.
            sSql = " SELECT INTRODUCER_CD FROM TBL_INTRODUCER WHERE NAME = '" & escapeStr(NAME) & "' AND PHONE = '" & escapeStr(PHONE) & "'"
            ds = csqlQuery.SQLQuerys(sSql)
            If ds.Tables(0).Rows.Count > 0 Then
                introducer_cd = ds.Tables(0).Rows(0).Item("INTRODUCER_CD")
                ' Only the customer code of the matched row is changed. The kana, address, mobile,
                ' fax and memo passed in are not written.
                sSql = " UPDATE TBL_INTRODUCER SET INTRODUCER_CUSTOMER_CD = '" & INTRODUCER_CUSTOMER_CD & "' WHERE INTRODUCER_CD = '" & introducer_cd & "'"
                iRet = cSql.SQLExec(sSql)
                If iRet <> 1 Then
                    clog = New clsLog
                    clog.outErrLog("[紹介者情報登録エラー] " & sSql)
                End If
                insertIntroducer = iRet
            Else
                ' A new code is computed only when neither lookup matched, so reuse never advances
                ' the numbering.
                introducer_cd = getIntroducerCd()

                sSql = "INSERT INTO TBL_INTRODUCER ("
                sSql = sSql & "INTRODUCER_CD,INTRODUCER_CUSTOMER_CD,"
                sSql = sSql & "NAME,NAME_KANA,ZIP_CODE,ADDRESS1,ADDRESS2,"
                sSql = sSql & "PHONE,MOBILE,FAX,MEMO) "

                sSql = sSql & "VALUES("
                sSql = sSql & "'" & introducer_cd & "',"
                sSql = sSql & "'" & INTRODUCER_CUSTOMER_CD & "',"
                sSql = sSql & "'" & escapeStr(NAME) & "',"
                sSql = sSql & "'" & escapeStr(NAME_KANA) & "',"
                sSql = sSql & "'" & escapeStr(ZIP_CODE) & "',"
                sSql = sSql & "'" & escapeStr(ADDRESS1) & "',"
                sSql = sSql & "'" & escapeStr(ADDRESS2) & "',"
                sSql = sSql & "'" & escapeStr(PHONE) & "',"
                sSql = sSql & "'" & escapeStr(MOBILE) & "',"
                sSql = sSql & "'" & escapeStr(FAX) & "',"
                sSql = sSql & "'" & escapeStr(MEMO) & "'"
                sSql = sSql & ")"

                iRet = cSql.SQLExec(sSql)
                insertIntroducer = iRet

                If iRet <> 1 Then
                    clog = New clsLog
                    clog.outErrLog("[紹介者情報登録エラー] " & sSql)
                End If
            End If
        End If
    End Function
    Public Function insertIntroducer(ByRef cSql As clsSQLEX, ByRef introducer_cd As String, ByVal INTRODUCER_CUSTOMER_CD As String, ByVal NAME As String, ByVal NAME_KANA As String, ByVal ZIP_CODE As String, ByVal ADDRESS1 As String, ByVal ADDRESS2 As String, ByVal PHONE As String, ByVal MOBILE As String, ByVal FAX As String, ByVal MEMO As String, ByVal JOB_OCCUPATION As String, ByVal JOB_COMPANY_NAME As String, ByVal JOB_SECTION As String, ByVal JOB_POST As String, ByVal JOB_ZIP_CODE As String, ByVal JOB_ADDRESS1 As String, ByVal JOB_ADDRESS2 As String, ByVal JOB_PHONE As String, ByVal JOB_DIRECT_TEL As String, ByVal JOB_FAX As String, ByVal JOB_MAIL As String, ByVal JOB_MEMO As String) As Integer
        Dim sSql As String
        Dim clog As clsLog
        Dim csqlQuery As clsSQL

        Dim ds As DataSet
        Dim iRet As Integer
        csqlQuery = New clsSQL()
        sSql = " SELECT INTRODUCER_CD FROM TBL_INTRODUCER WHERE INTRODUCER_CUSTOMER_CD = '" & INTRODUCER_CUSTOMER_CD & "'"
        ds = csqlQuery.SQLQuerys(sSql)

        ' This follows the same three-way match as the shorter overload. The JOB_* values reach
        ' the table only in the new-row branch; both reuse branches leave the existing job columns
        ' as they are.
        If ds.Tables(0).Rows.Count > 0 Then
            introducer_cd = ds.Tables(0).Rows(0).Item("INTRODUCER_CD")
            insertIntroducer = 1
        Else
            sSql = " SELECT INTRODUCER_CD FROM TBL_INTRODUCER WHERE NAME = '" & escapeStr(NAME) & "' AND PHONE = '" & escapeStr(PHONE) & "'"
            ds = csqlQuery.SQLQuerys(sSql)
            If ds.Tables(0).Rows.Count > 0 Then
                introducer_cd = ds.Tables(0).Rows(0).Item("INTRODUCER_CD")
                ' Only the customer code is changed on the introducer found by name and phone. The
                ' personal and job values passed in are not written.
                sSql = " UPDATE TBL_INTRODUCER SET INTRODUCER_CUSTOMER_CD = '" & INTRODUCER_CUSTOMER_CD & "' WHERE INTRODUCER_CD = '" & introducer_cd & "'"
                iRet = cSql.SQLExec(sSql)
                If iRet <> 1 Then
                    clog = New clsLog
                    clog.outErrLog("[紹介者情報登録エラー] " & sSql)
                End If
                insertIntroducer = iRet
            Else
                introducer_cd = getIntroducerCd()

                sSql = "INSERT INTO TBL_INTRODUCER ("
                sSql = sSql & "INTRODUCER_CD,INTRODUCER_CUSTOMER_CD,"
                sSql = sSql & "NAME,NAME_KANA,ZIP_CODE,ADDRESS1,ADDRESS2,"
                ' The column list and VALUES must stay aligned: eleven base columns, then twelve
                ' JOB_* columns, twenty-three in all.
                sSql = sSql & "PHONE,MOBILE,FAX,MEMO, "
                sSql = sSql & "JOB_OCCUPATION,JOB_COMPANY_NAME,JOB_SECTION,"
                sSql = sSql & "JOB_POST,JOB_ZIP_CODE,JOB_ADDRESS1,JOB_ADDRESS2,"
                sSql = sSql & "JOB_PHONE,JOB_DIRECT_TEL,JOB_FAX,JOB_MAIL,JOB_MEMO"
                sSql = sSql & ") "

                sSql = sSql & " VALUES("
                sSql = sSql & "'" & introducer_cd & "',"
                sSql = sSql & "'" & INTRODUCER_CUSTOMER_CD & "',"
                sSql = sSql & "'" & escapeStr(NAME) & "',"
                sSql = sSql & "'" & escapeStr(NAME_KANA) & "',"
                sSql = sSql & "'" & escapeStr(ZIP_CODE) & "',"
                sSql = sSql & "'" & escapeStr(ADDRESS1) & "',"
                sSql = sSql & "'" & escapeStr(ADDRESS2) & "',"
                sSql = sSql & "'" & escapeStr(PHONE) & "',"
                sSql = sSql & "'" & escapeStr(MOBILE) & "',"
                sSql = sSql & "'" & escapeStr(FAX) & "',"
                sSql = sSql & "'" & escapeStr(MEMO) & "',"
                sSql = sSql & "'" & escapeStr(JOB_OCCUPATION) & "',"
                sSql = sSql & "'" & escapeStr(JOB_COMPANY_NAME) & "',"
                sSql = sSql & "'" & escapeStr(JOB_SECTION) & "',"
                sSql = sSql & "'" & escapeStr(JOB_POST) & "',"
                sSql = sSql & "'" & escapeStr(JOB_ZIP_CODE) & "',"
                sSql = sSql & "'" & escapeStr(JOB_ADDRESS1) & "',"
                sSql = sSql & "'" & escapeStr(JOB_ADDRESS2) & "',"
                sSql = sSql & "'" & escapeStr(JOB_PHONE) & "',"
                sSql = sSql & "'" & escapeStr(JOB_DIRECT_TEL) & "',"
                sSql = sSql & "'" & escapeStr(JOB_FAX) & "',"
                sSql = sSql & "'" & escapeStr(JOB_MAIL) & "',"
                sSql = sSql & "'" & escapeStr(JOB_MEMO) & "'"
                sSql = sSql & ")"

                iRet = cSql.SQLExec(sSql)
                insertIntroducer = iRet

                If iRet <> 1 Then
                    clog = New clsLog
                    clog.outErrLog("[紹介者情報登録エラー] " & sSql)
                End If
            End If
        End If
    End Function
    '-------------------------------------------------------------------------------
    ' 関数名 : checkIntroducerRelation
	' 機能 : 顧客と紹介者のリレーションが登録済みかチェックする
	' 返り値 : 登録件数
	'-------------------------------------------------------------------------------
	Public Function checkIntroducerRelation(ByVal CUSTOMER_CD As String, ByVal INTRODUCER_CD As String) As Integer
		Dim csql As clsSQL
		Dim sSql As String
		Dim ds As DataSet
		
		
		csql = New clsSQL
		
		' COUNT(*) without GROUP BY yields exactly one row, so the value returned is the number of
		' links for the pair, 0 when it is not linked.
		sSql = "SELECT COUNT(*) FROM TBL_REL_INTRODUCER "
		sSql = sSql & " WHERE CUSTOMER_CD='" & CUSTOMER_CD & "'"
		sSql = sSql & " AND INTRODUCER_CD='" & INTRODUCER_CD & "'"
		
		ds = csql.SQLQuerys(sSql)
		
		If ds.Tables(0).Rows.Count = 1 Then
			Return ds.Tables(0).Rows(0).Item(0)
		Else
			Return 0
		End If
		
	End Function
	
    '--------------------------------------------------------------------------
    ' 紹介者リレーションテーブル　Insert
    '--------------------------------------------------------------------------
    Public Function insertIntroducerRelation(ByRef cSql As clsSQLEX, ByVal CUSTOMER_CD As String, ByVal INTRODUCER_CD As String) As Integer
        Dim sSql As String
        Dim clog As clsLog
        Dim csqlQuery As clsSQL

        Dim ds As DataSet
        Dim iRet As Integer
        csqlQuery = New clsSQL()
        ' The lookup runs through csqlQuery, separate from the cSql used for the insert.
        sSql = " SELECT CUSTOMER_CD FROM TBL_REL_INTRODUCER WHERE CUSTOMER_CD = '" & CUSTOMER_CD & "' AND INTRODUCER_CD = '" & INTRODUCER_CD & "'"
        ds = csqlQuery.SQLQuerys(sSql)

        ' An existing pair counts as success. 1 is returned without inserting, so calling again
        ' for the same pair never adds a duplicate link.
        If ds.Tables(0).Rows.Count > 0 Then
            insertIntroducerRelation = 1
        Else

            sSql = "INSERT INTO TBL_REL_INTRODUCER "
            sSql = sSql & "( CUSTOMER_CD, INTRODUCER_CD )"
            sSql = sSql & " VALUES("
            sSql = sSql & "'" & CUSTOMER_CD & "',"
            sSql = sSql & "'" & INTRODUCER_CD & "')"

            ' Any result other than 1 is logged with the statement and returned to the caller.
            iRet = cSql.SQLExec(sSql)
            insertIntroducerRelation = iRet
            If iRet <> 1 Then
                clog = New clsLog
                clog.outErrLog("[紹介者リレーション情報登録エラー] " & sSql)
            End If
        End If
    End Function
End Module
