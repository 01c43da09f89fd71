' Fills an inquiry form's read-only customer and house panels from the database when it loads, and
' lets the user pick an introducer by name or kana search. On Load, selectCustomer_from_cd and
' selectHouse are queried with select_customer_cd and select_house_cd, and each column of the
' first row is copied into its box, with zip, phone, fax, mobile, mail and birthday split across
' several boxes. The two introducer search handlers query by the typed text. When exactly one row
' matches, setIntroducerSearchData fills the introducer panel from it; when several match,
' frm_selectCustomer opens and the chosen person's values are copied back. Every Catch block here
' logs the error, shows a dialog and then ends the whole program.
Option Strict Off
Option Explicit On

Partial Public Class frm_house_inquiry_new
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies row 0 of table 0 into the introducer boxes, passing each column through convertDBNull
    ''' first. The two search handlers call it only when the result holds exactly one row. Only the
    ''' table count is checked, so a table with no rows would still reach Rows(0), throw, and fall
    ''' into the Catch.
    ''' </summary>
    Private Sub setIntroducerSearchData(ByVal ds As DataSet)
        Try
            Dim strMobiles() As String
            Dim strMobile As String
            Dim strPhones() As String
            Dim strPhone As String
            Dim strFaxs() As String
            Dim strFax As String
            Dim strZips() As String
            Dim strZip As String

            If ds.Tables.Count > 0 Then
                ' OrElse short-circuits, so the comparison with 0 is made only for a non-null
                ' value. A code of 0 shows as an empty box, just like a missing one.
                If IsDBNull(ds.Tables(0).Rows(0).Item("INTRODUCER_CD")) OrElse ds.Tables(0).Rows(0).Item("INTRODUCER_CD") = 0 Then
                    txt_introducer_cd.Text = ""
                Else
                    ' A nonzero code is written into the box as text, which Option Strict Off
                    ' allows without an explicit conversion.
                    txt_introducer_cd.Text = convertDBNull(ds.Tables(0).Rows(0).Item("INTRODUCER_CD"))
                End If
                txt_customer_code.Text = convertDBNull(ds.Tables(0).Rows(0).Item("CUSTOMER_CD"))
                txt_intr_name.Text = convertDBNull(ds.Tables(0).Rows(0).Item("NAME"))
                txt_intr_name_kana.Text = convertDBNull(ds.Tables(0).Rows(0).Item("NAME_KANA"))

                'Zip
                strZip = convertDBNull(ds.Tables(0).Rows(0).Item("ZIP_CODE"))
                ' The zip is split at the hyphen, so "123-4567" puts "123" in the top box and
                ' "4567" in the bottom box. A value with no hyphen, including an empty one, goes
                ' whole into the top box and clears the bottom box. A value with two or more
                ' hyphens matches no branch, and both boxes keep their earlier text.
                strZips = strZip.Split("-")
                If strZips.Length = 1 Then
                    txt_intr_zip_top.Text = strZips(0)
                    txt_intr_zip_bottom.Text = ""
                ElseIf strZips.Length = 2 Then
                    txt_intr_zip_top.Text = strZips(0)
                    txt_intr_zip_bottom.Text = strZips(1)
                End If
                txt_intr_address1.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS1"))
                txt_intr_address2.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ADDRESS2"))

                'Phone
                strPhone = convertDBNull(ds.Tables(0).Rows(0).Item("PHONE"))
                ' The phone is split into up to three parts, so "03-1234-5678" gives top "03",
                ' middle "1234" and bottom "5678". A shorter value clears the middle or bottom
                ' box, so no text from an earlier introducer stays.
                strPhones = strPhone.Split("-")
                If strPhones.Length = 1 Then
                    txt_intr_phone_top.Text = strPhones(0)
                    txt_intr_phone_middle.Text = ""
                    txt_intr_phone_bottom.Text = ""
                ElseIf strPhones.Length = 2 Then
                    txt_intr_phone_top.Text = strPhones(0)
                    txt_intr_phone_middle.Text = strPhones(1)
                    txt_intr_phone_bottom.Text = ""
                ElseIf strPhones.Length = 3 Then
                    txt_intr_phone_top.Text = strPhones(0)
                    txt_intr_phone_middle.Text = strPhones(1)
                    txt_intr_phone_bottom.Text = strPhones(2)
                End If

                'Fax 
                strFax = convertDBNull(ds.Tables(0).Rows(0).Item("FAX"))
                ' The fax follows the same rule as the phone.
                strFaxs = strFax.Split("-")
                If strFaxs.Length = 1 Then
                    txt_intr_fax_top.Text = strFaxs(0)
                    txt_intr_fax_middle.Text = ""
                    txt_intr_fax_bottom.Text = ""
                ElseIf strFaxs.Length = 2 Then
                    txt_intr_fax_top.Text = strFaxs(0)
                    txt_intr_fax_middle.Text = strFaxs(1)
                    txt_intr_fax_bottom.Text = ""
                ElseIf strFaxs.Length = 3 Then
                    txt_intr_fax_top.Text = strFaxs(0)
                    txt_intr_fax_middle.Text = strFaxs(1)
                    txt_intr_fax_bottom.Text = strFaxs(2)
                End If

                'Mobile 
                strMobile = convertDBNull(ds.Tables(0).Rows(0).Item("MOBILE"))
                ' The mobile follows the same rule as the phone.
                strMobiles = strMobile.Split("-")
                If strMobiles.Length = 1 Then
                    txt_intr_mobile_top.Text = strMobiles(0)
                    txt_intr_mobile_middle.Text = ""
                    txt_intr_mobile_bottom.Text = ""
                ElseIf strMobiles.Length = 2 Then
                    txt_intr_mobile_top.Text = strMobiles(0)
                    txt_intr_mobile_middle.Text = strMobiles(1)
                    txt_intr_mobile_bottom.Text = ""
                ElseIf strMobiles.Length = 3 Then
                    txt_intr_mobile_top.Text = strMobiles(0)
                    txt_intr_mobile_middle.Text = strMobiles(1)
                    txt_intr_mobile_bottom.Text = strMobiles(2)
                End If

                ' Every introducer box is overwritten on each call, so nothing from an earlier
                ' search is left behind except the zip case noted above.
                txt_intr_memo.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MEMO"))
            End If
        Catch ex As Exception
            ' Any failure is written to the log with its stack trace and reported in a dialog
            ' under message code 90001. End then stops the whole application at once, so the
            ' caller never sees the exception and nothing after it runs.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    
    ''' <summary>
    ''' Runs when the form loads and reads select_customer_cd and select_house_cd, so both must hold
    ''' values before the form is shown. If either query returns no row, Rows(0) throws and the
    ''' Catch ends the program.
    ''' </summary>
    Private Sub frm_inquiry_new_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim strZips() As String
            Dim strZip As String
            Dim strFaxs() As String
            Dim strFax As String
            Dim strMobiles() As String
            Dim strMobile As String
            Dim strMails() As String
            Dim strMail As String
            Dim strPhones() As String
            Dim strPhone As String
            Dim strYear As String

            Dim dsCustomer As DataSet
            ' The customer row is looked up by select_customer_cd, and the code box just below
            ' shows that value itself rather than a column from the result.
            dsCustomer = selectCustomer_from_cd(select_customer_cd)

            'display Customer
            txt_cust_customer_cd.Text = select_customer_cd

            txt_cust_recognition.Text = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("RECOGNITION_NUMBER"))
            txt_cust_name.Text = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("NAME"))
            txt_cust_name_kana.Text = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("NAME_KANA"))
            'Zip
            strZip = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("ZIP_CODE"))
            strZips = strZip.Split("-")
            ' Unlike the introducer fill, a zip with no hyphen sets only the top box and leaves
            ' the bottom box as it was. "123-4567" fills both boxes, and two or more hyphens
            ' change neither.
            If strZips.Length = 1 Then
                txt_cust_zip_top.Text = strZips(0)
            ElseIf strZips.Length = 2 Then
                txt_cust_zip_top.Text = strZips(0)
                txt_cust_zip_bottom.Text = strZips(1)
            End If
            txt_cust_address1.Text = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("ADDRESS1"))
            txt_cust_address2.Text = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("ADDRESS2"))
            'Phone
            strPhone = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("PHONE"))
            strPhones = strPhone.Split("-")
            ' A value with fewer than three parts leaves the unused boxes unchanged. For example,
            ' "090-1234" sets top "090" and middle "1234" but does not touch bottom, and four or
            ' more parts set nothing. The mobile and fax blocks below follow the same rule.
            If strPhones.Length = 1 Then
                txt_cust_phone_top.Text = strPhones(0)
            ElseIf strPhones.Length = 2 Then
                txt_cust_phone_top.Text = strPhones(0)
                txt_cust_phone_middle.Text = strPhones(1)
            ElseIf strPhones.Length = 3 Then
                txt_cust_phone_top.Text = strPhones(0)
                txt_cust_phone_middle.Text = strPhones(1)
                txt_cust_phone_bottom.Text = strPhones(2)
            End If


            'Mobile 
            strMobile = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("MOBILE"))
            strMobiles = strMobile.Split("-")
            If strMobiles.Length = 1 Then
                txt_cust_mobile_top.Text = strMobiles(0)
            ElseIf strMobiles.Length = 2 Then
                txt_cust_mobile_top.Text = strMobiles(0)
                txt_cust_mobile_middle.Text = strMobiles(1)
            ElseIf strMobiles.Length = 3 Then
                txt_cust_mobile_top.Text = strMobiles(0)
                txt_cust_mobile_middle.Text = strMobiles(1)
                txt_cust_mobile_bottom.Text = strMobiles(2)
            End If

            'Fax 
            strFax = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("FAX"))
            strFaxs = strFax.Split("-")
            If strFaxs.Length = 1 Then
                txt_cust_fax_top.Text = strFaxs(0)
            ElseIf strFaxs.Length = 2 Then
                txt_cust_fax_top.Text = strFaxs(0)
                txt_cust_fax_middle.Text = strFaxs(1)
            ElseIf strFaxs.Length = 3 Then
                txt_cust_fax_top.Text = strFaxs(0)
                txt_cust_fax_middle.Text = strFaxs(1)
                txt_cust_fax_bottom.Text = strFaxs(2)
            End If

            'mail
            strMail = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("MAIL"))
            ' The address is split at "@", so "abc@def" puts "abc" in the top box and "def" in the
            ' bottom box. A value with two or more "@" matches no branch and changes neither box.
            strMails = strMail.Split("@")
            If strMails.Length = 1 Then
                txt_cust_mail_top.Text = strMails(0)
            ElseIf strMails.Length = 2 Then
                txt_cust_mail_top.Text = strMails(0)
                txt_cust_mail_bottom.Text = strMails(1)
            End If
            'Birth day
            strYear = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("BIRTHDAY"))
            ' The birthday is split at "/" into the year, month and day combos, reusing the phone
            ' array. For example, "1980/5/12" gives year "1980", month "5" and day "12", and a
            ' value with four or more parts sets none of them.
            strPhones = strYear.Split("/")

            If strPhones.Length = 1 Then
                cmb_year.Text = strPhones(0)
            ElseIf strPhones.Length = 2 Then
                cmb_year.Text = strPhones(0)
                cmb_month.Text = strPhones(1)
            ElseIf strPhones.Length = 3 Then
                cmb_year.Text = strPhones(0)
                cmb_month.Text = strPhones(1)
                cmb_day.Text = strPhones(2)
            End If

            ' These combos get their Text set directly from the column value rather than through a
            ' selected index.
            cmb_sex.Text = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("SEX"))
            cmb_kind.Text = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("CORPORATION_KIND"))
            txt_customer_memo.Text = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("MEMO"))

            cmb_attribute.Text = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("Attribute"))
            cmb_attribute1.Text = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("Attribute1"))
            cmb_attribute2.Text = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("Attribute2"))
            cmb_cus_rank.Text = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("RANK"))
            cmb_cus_salesman.Text = convertDBNull(dsCustomer.Tables(0).Rows(0).Item("SALESMAN_NAME"))

            'House 
            Dim dsHouse As DataSet
            ' The house row is found by both the customer code and the house code. Its zip, phone
            ' and fax are split the same way as the customer's, leaving unused boxes unchanged.
            dsHouse = selectHouse(select_customer_cd, select_house_cd)
            'house cd
            txt_house_cd.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("HOUSE_CD"))
            'House Name
            txt_house_name.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("HOUSE_NAME"))
            'Zip
            strZip = convertDBNull(dsHouse.Tables(0).Rows(0).Item("ZIP_CODE"))
            strZips = strZip.Split("-")
            If strZips.Length = 1 Then
                txt_house_zip_top.Text = strZips(0)
            ElseIf strZips.Length = 2 Then
                txt_house_zip_top.Text = strZips(0)
                txt_house_zip_bottom.Text = strZips(1)
            End If
            ' The first address line of a house comes from the ADDRESS column, not ADDRESS1 as for
            ' customers and introducers.
            txt_house_address1.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("ADDRESS"))
            txt_house_address2.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("ADDRESS2"))
            'Fiscal year
            cmb_fiscal_year.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("BUILD_YEARS"))
            'Phone
            strPhone = convertDBNull(dsHouse.Tables(0).Rows(0).Item("PHONE"))
            strPhones = strPhone.Split("-")
            If strPhones.Length = 1 Then
                txt_house_phone_top.Text = strPhones(0)
            ElseIf strPhones.Length = 2 Then
                txt_house_phone_top.Text = strPhones(0)
                txt_house_phone_middle.Text = strPhones(1)
            ElseIf strPhones.Length = 3 Then
                txt_house_phone_top.Text = strPhones(0)
                txt_house_phone_middle.Text = strPhones(1)
                txt_house_phone_bottom.Text = strPhones(2)
            End If
            'Fax
            strFax = convertDBNull(dsHouse.Tables(0).Rows(0).Item("FAX"))
            strFaxs = strFax.Split("-")
            If strFaxs.Length = 1 Then
                txt_house_fax_top.Text = strFaxs(0)
            ElseIf strFaxs.Length = 2 Then
                txt_house_fax_top.Text = strFaxs(0)
                txt_house_fax_middle.Text = strFaxs(1)
            ElseIf strFaxs.Length = 3 Then
                txt_house_fax_top.Text = strFaxs(0)
                txt_house_fax_middle.Text = strFaxs(1)
                txt_house_fax_bottom.Text = strFaxs(2)
            End If

            'memo
            txt_house_memo.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("MEMO"))

            cmb_Possession.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("POSSESSION"))
            cmb_building_type.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("BUILDING_TYPE"))
            cmb_maker.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("MAKER"))
            cmb_building_structure.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("BUILDING_STRUCTURE"))
            cmb_layout.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("LAYOUT"))
            txt_land_area.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("LAND_AREA"))
            cmb_land_unit.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("LAND_UNIT"))
            txt_building_area.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("BUILDING_AREA"))
            cmb_building_unit.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("BUILDING_UNIT"))
            txt_parking.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("PARKING"))
            txt_common_id.Text = convertDBNull(dsHouse.Tables(0).Rows(0).Item("COMMON_ID"))

            ' With the data in place, the customer and house text and combo boxes are disabled so
            ' the form only displays them. SetIntroducerControlEnabled changes nothing, so the
            ' introducer panel stays editable for the searches below.
            setCusControlEnabled(False)
            setHouControlEnabled(False)
            SetIntroducerControlEnabled(False)

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' Setting DialogResult on a form shown with ShowDialog closes it and returns Cancel to
        ' whoever opened it.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btn_intr_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_intr_zip_search.Click
        Try
            ' Hands the introducer zip parts and first address line to searchAddress. If that
            ' routine takes the address ByRef, VB copies the result back into the Text property
            ' after the call.
            searchAddress(txt_intr_zip_top.Text, txt_intr_zip_bottom.Text, txt_intr_address1.Text)
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Resets every direct child of the introducer group. Text boxes are emptied and combos go back
    ''' to their first item, so a new search starts from a blank panel.
    ''' </summary>
    Public Sub clearIntroducerValue()
        Try
            Dim crlTmp As Control
            ' Only direct children of grp_introducer are visited, so controls inside a nested
            ' container would not be cleared.
            For Each crlTmp In grp_introducer.Controls
                If TypeOf crlTmp Is TextBox Then
                    crlTmp.Text = ""
                End If
                If TypeOf crlTmp Is ComboBox Then
                    Dim cmbTmp As ComboBox
                    cmbTmp = CType(crlTmp, ComboBox)
                    ' A combo with no items is left alone, because setting SelectedIndex to 0 on
                    ' an empty list throws.
                    If cmbTmp.Items.Count > 0 Then
                        cmbTmp.SelectedIndex = 0
                    End If
                End If
            Next
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    Private Sub btn_intr_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_intr_clear.Click
        clearIntroducerValue()
    End Sub
    ''' <summary>
    ''' Only TextBox and ComboBox children of grp_customer change state. Labels, buttons and any
    ''' nested containers keep theirs.
    ''' </summary>
    Public Sub setCusControlEnabled(ByVal value As Boolean)
        Dim crlTmp As Control
        For Each crlTmp In grp_customer.Controls
            If TypeOf crlTmp Is TextBox Then
                crlTmp.Enabled = value
            End If
            If TypeOf crlTmp Is ComboBox Then
                crlTmp.Enabled = value
            End If
        Next
    End Sub
    ''' <summary>
    ''' Visits each introducer control but changes none of them. Calling it with either value
    ''' therefore leaves the panel's enabled state as it was.
    ''' </summary>
    Public Sub SetIntroducerControlEnabled(ByVal value As Boolean)
        Dim crlTmp As Control
        For Each crlTmp In grp_introducer.Controls
            If TypeOf crlTmp Is TextBox Then
                'Skip
            End If
            If TypeOf crlTmp Is ComboBox Then
                'Skip
            End If
        Next
    End Sub
    ''' <summary>
    ''' Works like setCusControlEnabled but on grp_house. Load calls it with False so the house
    ''' details can't be edited here.
    ''' </summary>
    Public Sub setHouControlEnabled(ByVal value As Boolean)
        Dim crlTmp As Control
        For Each crlTmp In grp_house.Controls
            If TypeOf crlTmp Is TextBox Then
                crlTmp.Enabled = value
            End If
            If TypeOf crlTmp Is ComboBox Then
                crlTmp.Enabled = value
            End If
        Next
    End Sub

    ''' <summary>
    ''' Handles two buttons, and whichever was clicked it searches by the text in
    ''' txt_intr_customer_name. An empty box shows a message and returns before any query is made.
    ''' </summary>
    Private Sub btn_cus_search_name_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cus_search_name.Click, btn_intr_search_serch.Click
        Try
            Dim ds As DataSet
            Dim frm As New frm_selectCustomer

            frm.BackColor = Color.FromArgb(200, 240, 255)

            If txt_intr_customer_name.Text = "" Then
                Call ErrMsgDialog("紹介者氏名を入力して紹介者氏名検索ボタンを押してください。")
                Exit Sub
            End If

            ds = selectCustomerFromIntroducerName(txt_intr_customer_name.Text)
            ' Zero rows shows a message and leaves the introducer boxes unchanged. One row is
            ' copied straight in through setIntroducerSearchData, and more than one opens the
            ' picker.
            If ds.Tables(0).Rows.Count = 0 Then
                Call ErrMsgDialog("紹介者が見つかりませんでした。")
            ElseIf ds.Tables(0).Rows.Count = 1 Then
                setIntroducerSearchData(ds)
            ElseIf ds.Tables(0).Rows.Count > 1 Then
                ' The picker receives the search text and this form's name through its properties
                ' before it is shown modally.
                frm.customer_search_name = txt_intr_customer_name.Text
                frm.from_name = "frm_inquiry_new"
                ' Cancel keeps the boxes as they were. Any other result copies the picker's
                ' select_ values back, with zip, phone, mobile and fax given as separate parts.
                If frm.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Else
                    ' As in setIntroducerSearchData, an introducer code of 0 is shown as an empty
                    ' box.
                    If frm.select_introducer_cd = 0 Then
                        txt_introducer_cd.Text = ""
                    Else
                        txt_introducer_cd.Text = frm.select_introducer_cd
                    End If

                    txt_customer_code.Text = frm.select_customer_cd
                    txt_intr_name.Text = frm.select_name
                    txt_intr_name_kana.Text = frm.select_name_kana
                    txt_intr_zip_top.Text = frm.select_zip_code_top
                    txt_intr_zip_bottom.Text = frm.select_zip_code_bottom
                    txt_intr_address1.Text = frm.select_address1
                    txt_intr_address2.Text = frm.select_address2
                    txt_intr_phone_top.Text = frm.select_phone_top
                    txt_intr_phone_middle.Text = frm.select_phone_middle
                    txt_intr_phone_bottom.Text = frm.select_phone_bottom
                    txt_intr_mobile_top.Text = frm.select_mobile_top
                    txt_intr_mobile_middle.Text = frm.select_mobile_middle
                    txt_intr_mobile_bottom.Text = frm.select_mobile_bottom
                    txt_intr_fax_top.Text = frm.select_fax_top
                    txt_intr_fax_middle.Text = frm.select_fax_middle
                    txt_intr_fax_bottom.Text = frm.select_fax_bottom
                    txt_intr_memo.Text = frm.select_memo
                End If
            End If
            ' The picker is disposed after any of the three row-count outcomes, including a
            ' cancelled dialog.
            frm.Dispose()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the name search but queries through selectCustomerFromIntroducerKana with the text
    ''' in txt_intr_customer_kana, and passes that text to the picker as customer_search_kana. Both
    ''' buttons it handles search by that kana box.
    ''' </summary>
    Private Sub btn_cus_search_kana_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cus_search_kana.Click, btn_intr_search_kana.Click
        Try
            Dim ds As DataSet
            Dim frm As New frm_selectCustomer

            frm.BackColor = Color.FromArgb(200, 240, 255)
            If txt_intr_customer_kana.Text = "" Then
                Call ErrMsgDialog("紹介者氏名を入力して紹介者カナ検索ボタンを押してください。")
                Exit Sub
            End If
            ds = selectCustomerFromIntroducerKana(txt_intr_customer_kana.Text)

            ' The same three outcomes apply as in the name search: a message for no match, a
            ' direct fill for one, and the picker for several.
            If ds.Tables(0).Rows.Count = 0 Then
                Call ErrMsgDialog("紹介者が見つかりませんでした。")
            ElseIf ds.Tables(0).Rows.Count = 1 Then
                setIntroducerSearchData(ds)
            ElseIf ds.Tables(0).Rows.Count > 1 Then
                frm.customer_search_kana = txt_intr_customer_kana.Text
                frm.from_name = "frm_inquiry_new"
                ' A cancelled picker leaves the introducer boxes untouched. Otherwise every
                ' introducer box, including the code and memo, is overwritten with the picker's
                ' selection.
                If frm.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Else
                    If frm.select_introducer_cd = 0 Then
                        txt_introducer_cd.Text = ""
                    Else
                        txt_introducer_cd.Text = frm.select_introducer_cd
                    End If
                    txt_customer_code.Text = frm.select_customer_cd
                    txt_intr_name.Text = frm.select_name
                    txt_intr_name_kana.Text = frm.select_name_kana
                    txt_intr_zip_top.Text = frm.select_zip_code_top
                    txt_intr_zip_bottom.Text = frm.select_zip_code_bottom
                    txt_intr_address1.Text = frm.select_address1
                    txt_intr_address2.Text = frm.select_address2
                    txt_intr_phone_top.Text = frm.select_phone_top
                    txt_intr_phone_middle.Text = frm.select_phone_middle
                    txt_intr_phone_bottom.Text = frm.select_phone_bottom
                    txt_intr_mobile_top.Text = frm.select_mobile_top
                    txt_intr_mobile_middle.Text = frm.select_mobile_middle
                    txt_intr_mobile_bottom.Text = frm.select_mobile_bottom
                    txt_intr_fax_top.Text = frm.select_fax_top
                    txt_intr_fax_middle.Text = frm.select_fax_middle
                    txt_intr_fax_bottom.Text = frm.select_fax_bottom
                    txt_intr_memo.Text = frm.select_memo
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
End Class
