''' <summary>
''' Duplicate checks run before registering customers, sites and inquiries. Each function builds a
''' SELECT with the user's text quoted by doubling single quotes, runs it through a new clsSQL, and
''' reports whether the first result table has any row. The customer code returned by reference from
''' the customer check is the input of the site check, and the site code it returns is the input of
''' checkInquiry.
''' </summary>
Module mdl_CunstomerSQL

    ''' <summary>
    ''' 顧客情報登録チェク
    ''' </summary>
    Public Function checkCustomerNameAndPhone(ByVal customer_name As String, ByVal phone As String, ByRef customer_cd As Integer) As Boolean
        Dim clsSQL As New clsSQL
        Dim ds As DataSet
        Dim sql_str As String
        Dim row_count As Integer

        ' Doubling each single quote keeps it inside the literal, so O'Neil is sent as 'O''Neil'.
        ' Name and phone must both match for a row to count.
        sql_str = " SELECT CUSTOMER_CD FROM TBL_CUSTOMER WHERE NAME = '" & Replace(customer_name, "'", "''") & "' AND PHONE = '" & Replace(phone, "'", "''") & "'"

        ds = clsSQL.SQLQuerys(sql_str)

        row_count = ds.Tables(0).Rows.Count

        ' With several matches only the first row's code is taken; with no match, customer_cd
        ' keeps the value the caller passed in.
        If row_count >= 1 Then
            customer_cd = CInt(ds.Tables(0).Rows(0).Item("CUSTOMER_CD"))
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' 現場名（物件名）登録チェク
    ''' </summary>
    Public Function checkHouseNameAndPhone(ByVal customer_cd As Integer, ByVal house_name As String, ByVal phone As String, ByRef house_cd As Integer) As Boolean
        Dim clsSQL As New clsSQL
        Dim ds As DataSet
        Dim sql_str As String
        Dim row_count As Integer

        ' The site is looked up only under the given customer, so the same site name and phone
        ' under another customer is not a duplicate.
        sql_str = "SELECT HOUSE_CD FROM TBL_HOUSE WHERE CUSTOMER_CD = " & customer_cd & " AND HOUSE_NAME = '" & Replace(house_name, "'", "''") & "' AND PHONE = '" & Replace(phone, "'", "''") & "'"

        ds = clsSQL.SQLQuerys(sql_str)

        row_count = ds.Tables(0).Rows.Count

        If row_count >= 1 Then
            ' house_cd is written only on a match; otherwise the caller's value is left as it was.
            house_cd = CInt(ds.Tables(0).Rows(0).Item("HOUSE_CD"))
            Return True
        Else
            Return False
        End If

    End Function
    Public Function checkInquiry(ByVal customer_cd As Integer, ByVal house_cd As Integer, ByVal construction_name As String, ByVal delivery_date As String) As Boolean
        Dim clsSQL As New clsSQL
        Dim ds As DataSet
        Dim sql_str As String
        Dim row_count As Integer

        ' A duplicate is a business row and a joined estimate row that share customer, site,
        ' construction name and delivery date. The date is passed as a quoted text literal, not a
        ' typed value.
        sql_str = "SELECT * FROM TBL_BUSINESS INNER JOIN TBL_ESTIMATE ON TBL_BUSINESS.BUSINESS_CD = TBL_ESTIMATE.BUSINESS_CD WHERE TBL_BUSINESS.CUSTOMER_CD = " & customer_cd & " AND TBL_BUSINESS.HOUSE_CD = " & house_cd & " AND TBL_ESTIMATE.CONSTRUCTION_NAME = '" & Replace(construction_name, "'", "''") & "' AND TBL_BUSINESS.DELIVERY_DATE = '" & Replace(delivery_date, "'", "''") & "'"

        ds = clsSQL.SQLQuerys(sql_str)

        row_count = ds.Tables(0).Rows.Count

        If row_count >= 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    Public Function checkInquiryAllHouse(ByVal customer_cd As Integer, ByVal construction_name As String, ByVal delivery_date As String) As Boolean
        Dim clsSQL As New clsSQL
        Dim ds As DataSet
        Dim sql_str As String
        Dim row_count As Integer

        ' Same test as checkInquiry without the site condition, so a match under any of the
        ' customer's sites returns True.
        sql_str = "SELECT * FROM TBL_BUSINESS INNER JOIN TBL_ESTIMATE ON TBL_BUSINESS.BUSINESS_CD = TBL_ESTIMATE.BUSINESS_CD WHERE TBL_BUSINESS.CUSTOMER_CD = " & customer_cd & " AND TBL_ESTIMATE.CONSTRUCTION_NAME = '" & Replace(construction_name, "'", "''") & "' AND TBL_BUSINESS.DELIVERY_DATE = '" & Replace(delivery_date, "'", "''") & "'"

        ds = clsSQL.SQLQuerys(sql_str)

        row_count = ds.Tables(0).Rows.Count

        If row_count >= 1 Then
            Return True
        Else
            Return False
        End If

    End Function

End Module
