' Builds one condition fragment for the house-property search from the numbered rows of controls
' inside grp_house. setHouseCond takes a row number (itemNumber) that picks which set of controls
' to read, a field selector (selectindex, 0 to 15) and an operator code (conditionindex). It reads
' that row's control text into inputValue and writes an " AND house.COLUMN ..." fragment into
' searchSQL; both are ByRef, so the caller gets both back. Free-text fields offer contains,
' equals, starts-with and ends-with matches. Possession, type, structure and layout offer only
' equal or not equal, while build years, areas and parking add ordered comparisons. The returned
' string is the raw zip, phone or fax text and is empty for every other field.
Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

#Region "  Windows フォーム デザイナによって生成されたコード  "

#End Region


#Region "住宅物件検索条件"
    ''' <summary>
    ''' When selectindex matches no branch, or conditionindex matches none of its branch's codes,
    ''' inputValue and searchSQL keep whatever the caller passed in. The area branches still append
    ''' their unit clause to that prior searchSQL. conditionindex is a String tested against integer
    ''' literals, so VB converts it to a number at each test, and a non-numeric value throws into
    ''' the Catch below.
    ''' </summary>
    Private Function setHouseCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String
        Try
            ' develop_company_id is the return value. It starts empty on every call, and only the
            ' zip, phone and fax branches assign it, using the same text they put into inputValue.
            Dim develop_company_id As String = ""
            ' land_mane holds the land-area unit text that the land-area branch reads and appends
            ' to both inputValue and searchSQL.
            Dim land_mane As String
            Dim land_number As String
            Dim land_unit As String
            Dim building_unit As String
            ' Each branch looks up its control by a fixed name prefix plus itemNumber; for
            ' example, itemNumber 2 with selectindex 0 reads txt_house_name_2. If no control has
            ' that name, Controls returns Nothing, and reading .Text throws into the Catch.
            If selectindex = 0 Then
                '----------------- 物件名
                inputValue = grp_house.Controls("txt_house_name_" & itemNumber).Text
                ' Each even code is a match and the odd code after it is that match negated. The
                ' same eight-code pattern is repeated below for ADDRESS, ADDRESS2, MAKER and
                ' COMMON_ID.
                If conditionindex = 0 Then
                    ' The contains (0, 1), prefix (4, 5) and suffix (6, 7) forms go through
                    ' escapeStrForLikeSearch with ESCAPE '#'. The equality forms (2, 3) use escapeStr.
                    searchSQL = " AND house.HOUSE_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    ' A NOT LIKE fragment needs the same escaping as its LIKE partner so that the
                    ' negation covers exactly the rows the match would exclude.
                    searchSQL = " AND house.HOUSE_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.HOUSE_NAME = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.HOUSE_NAME <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.HOUSE_NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND house.HOUSE_NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND house.HOUSE_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND house.HOUSE_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 1 Then
                '----------------- 郵便番号
                inputValue = grp_house.Controls("txt_house_zip_top_" & itemNumber).Text

                Dim zip_code As String = ""
                ' Assigning the zip text here is what makes it the function's return value;
                ' zip_code then holds the same text for building the fragment.
                develop_company_id = grp_house.Controls("txt_house_zip_top_" & itemNumber).Text
                zip_code = develop_company_id

                ' Zip supports only codes 0 to 4 (contains, not contains, equals, not equals,
                ' starts with), so higher codes leave searchSQL as passed in. These LIKE patterns
                ' use escapeStr and carry no ESCAPE clause, unlike the name and address branches.
                If conditionindex = 0 Then
                    searchSQL = " AND house.ZIP_CODE LIKE '%" & escapeStr(zip_code) & "%'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.ZIP_CODE NOT LIKE '%" & escapeStr(zip_code) & "%'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.ZIP_CODE = '" & escapeStr(zip_code) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.ZIP_CODE <> '" & escapeStr(zip_code) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.ZIP_CODE LIKE '" & escapeStr(zip_code) & "%'"
                End If
            ElseIf selectindex = 2 Then
                '----------------- 住所
                inputValue = develop_company_id & grp_house.Controls("txt_house_address1_" & itemNumber).Text
                ' The address is matched against the inputValue built just above.
                ' develop_company_id is still empty at this point, since only zip, phone and fax
                ' assign it, so that value is exactly the address1 control's text.
                If conditionindex = 0 Then
                    searchSQL = " AND house.ADDRESS LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.ADDRESS NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.ADDRESS = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.ADDRESS <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.ADDRESS LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND house.ADDRESS NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND house.ADDRESS LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND house.ADDRESS NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 3 Then
                '----------------- 住所2
                inputValue = grp_house.Controls("txt_house_address2_" & itemNumber).Text
                ' ADDRESS2 reads its own control (txt_house_address2_ plus itemNumber) and uses
                ' the same eight codes and escaping as the name field.
                If conditionindex = 0 Then
                    searchSQL = " AND house.ADDRESS2 LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.ADDRESS2 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.ADDRESS2 = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.ADDRESS2 <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.ADDRESS2 LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND house.ADDRESS2 NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND house.ADDRESS2 LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND house.ADDRESS2 NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 4 Then
                '----------------- 電話番号
                inputValue = grp_house.Controls("txt_house_phone_top_" & itemNumber).Text

                Dim phone As String = ""
                ' As with zip, the phone text becomes the return value as well as the filter
                ' value.
                develop_company_id = grp_house.Controls("txt_house_phone_top_" & itemNumber).Text
                phone = develop_company_id

                ' Phone follows the zip scheme: codes 0 to 4 only, with LIKE patterns escaped by
                ' escapeStr and no ESCAPE clause.
                If conditionindex = 0 Then
                    searchSQL = " AND house.PHONE LIKE '%" & escapeStr(phone) & "%'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.PHONE NOT LIKE '%" & escapeStr(phone) & "%'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.PHONE = '" & escapeStr(phone) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.PHONE <> '" & escapeStr(phone) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.PHONE LIKE '" & escapeStr(phone) & "%'"
                End If
            ElseIf selectindex = 5 Then
                '----------------- FAX番号
                inputValue = grp_house.Controls("txt_house_fax_top_" & itemNumber).Text

                Dim fax As String = ""
                ' The fax text is likewise returned to the caller through develop_company_id.
                develop_company_id = grp_house.Controls("txt_house_fax_top_" & itemNumber).Text
                fax = develop_company_id

                ' Fax has the same five codes as zip and phone; codes 5 and above produce no
                ' fragment.
                If conditionindex = 0 Then
                    searchSQL = " AND house.FAX LIKE '%" & escapeStr(fax) & "%'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.FAX NOT LIKE '%" & escapeStr(fax) & "%'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.FAX = '" & escapeStr(fax) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.FAX <> '" & escapeStr(fax) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.FAX LIKE '" & escapeStr(fax) & "%'"
                End If
            ElseIf selectindex = 6 Then
                '----------------- 所有権
                inputValue = grp_house.Controls("cmb_house_Possession_" & itemNumber).Text
                ' Possession is compared as a whole value: code 0 is equal and code 1 is not
                ' equal. Any other code leaves searchSQL unchanged.
                If conditionindex = 0 Then
                    searchSQL = " AND house.POSSESSION = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.POSSESSION <> '" & escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 7 Then
                '----------------- 種別
                inputValue = grp_house.Controls("cmb_house_building_type_" & itemNumber).Text
                ' Building type uses the same two-code equal or not-equal scheme as possession.
                If conditionindex = 0 Then
                    searchSQL = " AND house.BUILDING_TYPE = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.BUILDING_TYPE <> '" & escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 8 Then
                '----------------- メーカー名
                inputValue = grp_house.Controls("cmb_house_maker_" & itemNumber).Text
                ' Maker reads a combo box yet offers all eight text operators, so the LIKE forms
                ' apply to whatever text the box shows.
                If conditionindex = 0 Then
                    searchSQL = " AND house.MAKER LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.MAKER NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.MAKER = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.MAKER <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.MAKER LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND house.MAKER NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND house.MAKER LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND house.MAKER NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 9 Then
                '----------------- 構造
                inputValue = grp_house.Controls("cmb_house_building_structure_" & itemNumber).Text
                ' Structure has only equal (0) and not equal (1).
                If conditionindex = 0 Then
                    searchSQL = " AND house.BUILDING_STRUCTURE = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.BUILDING_STRUCTURE <> '" & escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 10 Then
                '----------------- 築年数
                inputValue = grp_house.Controls("cmb_house_build_years_" & itemNumber).Text
                ' Build years adds ordering: code 2 keeps rows whose BUILD_YEARS is below the
                ' chosen value and code 3 keeps rows above it. The value is written as a quoted
                ' literal, like every other value in this method.
                If conditionindex = 0 Then
                    searchSQL = " AND house.BUILD_YEARS = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.BUILD_YEARS <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.BUILD_YEARS < '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.BUILD_YEARS > '" & escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 11 Then
                '----------------- 間取り
                inputValue = grp_house.Controls("cmb_house_layout_" & itemNumber).Text
                ' Layout has only equal (0) and not equal (1).
                If conditionindex = 0 Then
                    searchSQL = " AND house.LAYOUT = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.LAYOUT <> '" & escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 12 Then
                '----------------- 土地面積
                inputValue = grp_house.Controls("txt_house_land_area_" & itemNumber).Text
                ' Land-area codes are 0 at least, 1 at most, 2 equal and 3 not equal. Each
                ' fragment ends with vbNewLine, so the unit clause appended below starts on its
                ' own line.
                If conditionindex = 0 Then
                    searchSQL = " AND house.LAND_AREA  >= '" & escapeStr(inputValue) & "'" & vbNewLine
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.LAND_AREA  <= '" & escapeStr(inputValue) & "'" & vbNewLine
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.LAND_AREA  = '" & escapeStr(inputValue) & "'" & vbNewLine
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.LAND_AREA  <> '" & escapeStr(inputValue) & "'" & vbNewLine
                End If

                ' The unit is read after the comparison and always ANDed on, so an area filter
                ' matches only rows stored with the same unit text.
                land_mane = grp_house.Controls("cmb_house_land_unit_" & itemNumber).Text
                ' inputValue becomes the number followed by the unit; area 100 with unit text U
                ' gives 100U.
                inputValue = inputValue & land_mane
                ' This appends rather than assigns. For example, area 100, unit U and code 0 give
                ' " AND house.LAND_AREA  >= '100'", a newline, then " AND house.LAND_UNIT = 'U'".
                searchSQL = searchSQL & " AND house.LAND_UNIT = '" & escapeStr(land_mane) & "'"
            ElseIf selectindex = 13 Then
                '----------------- 建物面積
                inputValue = grp_house.Controls("txt_house_building_area_" & itemNumber).Text
                ' Building area mirrors land area: the same four codes, a trailing vbNewLine, and
                ' a unit clause appended afterwards.
                If conditionindex = 0 Then
                    searchSQL = " AND house.BUILDING_AREA  >= '" & escapeStr(inputValue) & "'" & vbNewLine
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.BUILDING_AREA  <= '" & escapeStr(inputValue) & "'" & vbNewLine
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.BUILDING_AREA  = '" & escapeStr(inputValue) & "'" & vbNewLine
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.BUILDING_AREA  <> '" & escapeStr(inputValue) & "'" & vbNewLine
                End If

                ' The building unit is appended to inputValue and ANDed onto searchSQL just as the
                ' land unit is, whether or not a comparison was built.
                building_unit = grp_house.Controls("cmb_house_building_unit_" & itemNumber).Text
                inputValue = inputValue & building_unit
                searchSQL = searchSQL & " AND house.BUILDING_UNIT = '" & escapeStr(building_unit) & "'"
            ElseIf selectindex = 14 Then
                '----------------- 駐車場
                inputValue = grp_house.Controls("txt_house_parking_" & itemNumber).Text
                ' Parking uses the four area codes (at least, at most, equal, not equal) but has
                ' no unit clause.
                If conditionindex = 0 Then
                    searchSQL = " AND house.PARKING >= '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.PARKING <= '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.PARKING = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.PARKING <> '" & escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 15 Then
                '----------------- 物件管理番号
                inputValue = grp_house.Controls("txt_common_id_" & itemNumber).Text
                ' The management number accepts all eight text operators, with the LIKE forms
                ' escaped for the '#' ESCAPE clause.
                If conditionindex = 0 Then
                    searchSQL = " AND house.COMMON_ID LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.COMMON_ID NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.COMMON_ID = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.COMMON_ID <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.COMMON_ID LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND house.COMMON_ID NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND house.COMMON_ID LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND house.COMMON_ID NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            End If
            ' Only the zip, phone and fax branches reach this point with a non-empty value; every
            ' other field returns an empty string.
            Return develop_company_id
        Catch ex As Exception
            ' Any exception here, such as a missing control, a non-numeric conditionindex, or one
            ' raised inside the escape helpers, is logged with its stack trace and shown using
            ' message 90001. End then terminates the whole application, so a failed call never
            ' returns to its caller.
            Dim log As New clsLog : log.outErrLog(ex.Message & vbNewLine & ex.StackTrace) : ErrMsgDialog_2(getErrMsg("90001", ex)) : End
        End Try
    End Function
#End Region

End Class
