' Turns one row of the house search panel into an AND-prefixed SQL condition on the house table.
' setHouseCond reads the row's controls from grp_house by a name prefix plus the row number. It
' picks the column from selectindex and the operator from conditionindex. It writes the clause to
' searchSQL and a display form of the entered value to inputValue, both by reference. Its return
' value is the hyphen pattern built for zip, phone and fax rows, and is empty for the other
' columns. Option Strict Off lets the String conditionindex be compared with integer literals
' throughout, converting it to a number at each comparison.
Option Strict Off

Partial Public Class frm_search_condition_backup

#Region "内部関連"
    ''' <summary>
    ''' 検索用SQL内部住宅文字列部品生成処理
    ''' </summary>
    ''' <param name="itemNumber">情報番号</param>
    ''' <param name="selectindex">選択したコンボボックス</param>
    ''' <param name="conditionindex">選択した条件コンボボックス</param>
    ''' <param name="inputValue">検索文字列</param>
    ''' <param name="searchSQL">検索文字列</param>
    ''' <returns>検索用SQL内部顧客文字列部品</returns>
    ''' <remarks></remarks>
    Private Function setHouseCond(ByVal itemNumber As Integer, _
                                  ByVal selectindex As Integer, _
                                  ByVal conditionindex As String, _
                                  ByRef inputValue As String, _
                                  ByRef searchSQL As String _
                                  ) As String

        ' Every failure inside goes to the Catch below, which ends the application rather than
        ' returning. That includes a missing control and a non-numeric conditionindex that cannot
        ' be converted for the comparisons.
        Try
            ' Only the zip, phone and fax branches fill this pattern. It becomes the function's
            ' return value, so for every other column the caller receives an empty string.
            Dim condWrk As String   'モジュール内検索用文字列
            Dim zipCond As String   '郵便番号検索用文字列
            Dim telCond As String   '電話番号検索用文字列
            Dim faxCond As String   'FAX番号検索用文字列
            ' These hold the texts of the land and floor area unit combo boxes. Each is used both
            ' in the unit clause and in the display value.
            Dim land_area_unit_Wrk As String
            Dim building_area_unit_Wrk As String

            ' Starting empty matters because the address1 branch prefixes condWrk to its value and
            ' the final return reads it. Both rely on it being empty unless a zip, phone or fax
            ' branch filled it.
            condWrk = ""
            ' selectindex picks the column, 0 to 15; any other value matches no branch, leaving
            ' searchSQL and inputValue as passed and returning an empty string. Controls(name)
            ' looks only at direct children of grp_house and gives Nothing for an unknown name
            ' such as txt_house_name_3 when itemNumber is 3; the following .Text then throws into
            ' the Catch.
            If selectindex = 0 Then
                '文字列同士のケース
                inputValue = grp_house.Controls("txt_house_name_" & itemNumber).Text '物件名
                If conditionindex = 0 Then
                    ' For text columns, conditions 0 to 7 are: contains, not contains, equals, not
                    ' equals, starts with, not starts with, ends with, not ends with. All but the
                    ' equals pair run the value through escapeStrForLikeSearch.
                    searchSQL = " AND house.HOUSE_NAME LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.HOUSE_NAME NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    ' The equality pair quotes the value with escapeStr and adds no ESCAPE clause,
                    ' since = does no wildcard matching.
                    searchSQL = " AND house.HOUSE_NAME = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.HOUSE_NAME <> '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.HOUSE_NAME LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND house.HOUSE_NAME NOT LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND house.HOUSE_NAME LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND house.HOUSE_NAME NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 1 Then
                '文字列同士のケース
                inputValue = grp_house.Controls("txt_house_zip_top_" & itemNumber).Text
                ' The zip display value keeps a hyphen between the halves, so 123 and 4567 give
                ' "123-4567". The phone and fax parts below are joined with no separator.
                inputValue = inputValue & "-"
                inputValue = inputValue & grp_house.Controls("txt_house_zip_bottom_" & itemNumber).Text

                zipCond = ""

                'モジュール内用文字列生成
                condWrk = grp_house.Controls("txt_house_zip_top_" & itemNumber).Text
                ' With 123 and 4567, conditions 0 and 1 build "123%-%4567", 2 and 3 build
                ' "123-4567", and 4 builds "123%-4567". Any other condition gets no separator, so
                ' the halves run together as "1234567".
                If conditionindex = 0 Or conditionindex = 1 Then '含むのケース
                    condWrk = condWrk & "%-%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Then '　イコールの場合
                    condWrk = condWrk & "-"
                ElseIf conditionindex = 4 Then '　は含むの場合
                    condWrk = condWrk & "%-"
                End If
                condWrk = condWrk & grp_house.Controls("txt_house_zip_bottom_" & itemNumber).Text

                zipCond = condWrk

                ' Unlike the text columns, these branches call escapeStr and add no ESCAPE clause;
                ' condition 0 with 123 and 4567 yields LIKE '%123%-%4567%'. Only conditions 0 to 4
                ' exist here, and a higher index leaves searchSQL unassigned.
                If conditionindex = 0 Then
                    searchSQL = " AND house.ZIP_CODE LIKE '%" & mdl_Common.escapeStr(zipCond) & "%'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.ZIP_CODE NOT LIKE '%" & mdl_Common.escapeStr(zipCond) & "%'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.ZIP_CODE = '" & mdl_Common.escapeStr(zipCond) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.ZIP_CODE <> '" & mdl_Common.escapeStr(zipCond) & "'"
                ElseIf conditionindex = 4 Then
                    ' Condition 4 anchors the start: "123%-4567" becomes LIKE '123%-4567%',
                    ' matching values that begin with 123 and contain -4567 later.
                    searchSQL = " AND house.ZIP_CODE LIKE '" & mdl_Common.escapeStr(zipCond) & "%'"
                End If
            ElseIf selectindex = 2 Then
                '文字列同士のケース
                inputValue = condWrk & grp_house.Controls("txt_house_address1_" & itemNumber).Text '住所1
                ' condWrk is still empty here, since only the zip, phone and fax branches set it.
                ' The address1 value is therefore the text box alone.
                If conditionindex = 0 Then
                    searchSQL = " AND house.ADDRESS LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.ADDRESS NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.ADDRESS = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.ADDRESS <> '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.ADDRESS LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND house.ADDRESS NOT LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND house.ADDRESS LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND house.ADDRESS NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 3 Then
                '文字列同士のケース
                inputValue = grp_house.Controls("txt_house_address2_" & itemNumber).Text '住所2
                ' ADDRESS2 takes the same eight operators and LIKE escaping as the name and
                ' address1 branches.
                If conditionindex = 0 Then
                    searchSQL = " AND house.ADDRESS2 LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.ADDRESS2 NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.ADDRESS2 = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.ADDRESS2 <> '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.ADDRESS2 LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND house.ADDRESS2 NOT LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND house.ADDRESS2 LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND house.ADDRESS2 NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 4 Then
                '文字列同士のケース
                inputValue = grp_house.Controls("txt_house_phone_top_" & itemNumber).Text
                ' Phone parts are joined with an empty separator, so 03, 1234 and 5678 give the
                ' display value "0312345678". The SQL pattern built below keeps hyphens.
                inputValue = inputValue & ""
                inputValue = inputValue & grp_house.Controls("txt_house_phone_middle_" & itemNumber).Text
                inputValue = inputValue & ""
                inputValue = inputValue & grp_house.Controls("txt_house_phone_bottom_" & itemNumber).Text

                telCond = ""

                'モジュール内用文字列生成
                condWrk = grp_house.Controls("txt_house_phone_top_" & itemNumber).Text
                ' The zip separator rule is applied twice, once after the top part and once after
                ' the middle part. With 03, 1234 and 5678, condition 0 or 1 builds
                ' "03%-%1234%-%5678", 2 or 3 builds "03-1234-5678", and 4 builds "03%-1234%-5678".
                If conditionindex = 0 Or conditionindex = 1 Then '含むのケース
                    condWrk = condWrk & "%-%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Then '　イコールの場合
                    condWrk = condWrk & "-"
                ElseIf conditionindex = 4 Then '　は含むの場合
                    condWrk = condWrk & "%-"
                End If
                condWrk = condWrk & grp_house.Controls("txt_house_phone_middle_" & itemNumber).Text
                If conditionindex = 0 Or conditionindex = 1 Then '含むのケース
                    condWrk = condWrk & "%-%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Then '　イコールの場合
                    condWrk = condWrk & "-"
                ElseIf conditionindex = 4 Then '　は含むの場合
                    condWrk = condWrk & "%-"
                End If
                condWrk = condWrk & grp_house.Controls("txt_house_phone_bottom_" & itemNumber).Text

                telCond = condWrk

                ' Condition 0 wraps the pattern, giving LIKE '%03%-%1234%-%5678%'. Equality
                ' compares against the hyphenated "03-1234-5678", so it matches only values stored
                ' in that form. Indexes above 4 leave searchSQL untouched.
                If conditionindex = 0 Then
                    searchSQL = " AND house.PHONE LIKE '%" & mdl_Common.escapeStr(telCond) & "%'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.PHONE NOT LIKE '%" & mdl_Common.escapeStr(telCond) & "%'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.PHONE = '" & mdl_Common.escapeStr(telCond) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.PHONE <> '" & mdl_Common.escapeStr(telCond) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.PHONE LIKE '" & mdl_Common.escapeStr(telCond) & "%'"
                End If
            ElseIf selectindex = 5 Then
                '文字列同士のケース
                inputValue = grp_house.Controls("txt_house_fax_top_" & itemNumber).Text
                ' The fax display value and pattern are built exactly as for phone, from the three
                ' fax text boxes.
                inputValue = inputValue & ""
                inputValue = inputValue & grp_house.Controls("txt_house_fax_middle_" & itemNumber).Text
                inputValue = inputValue & ""
                inputValue = inputValue & grp_house.Controls("txt_house_fax_bottom_" & itemNumber).Text

                faxCond = ""

                'モジュール内用文字列生成
                condWrk = grp_house.Controls("txt_house_fax_top_" & itemNumber).Text
                If conditionindex = 0 Or conditionindex = 1 Then '含むのケース
                    condWrk = condWrk & "%-%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Then '　イコールの場合
                    condWrk = condWrk & "-"
                ElseIf conditionindex = 4 Then '　は含むの場合
                    condWrk = condWrk & "%-"
                End If
                condWrk = condWrk & grp_house.Controls("txt_house_fax_middle_" & itemNumber).Text
                If conditionindex = 0 Or conditionindex = 1 Then '含むのケース
                    condWrk = condWrk & "%-%"
                ElseIf conditionindex = 2 Or conditionindex = 3 Then '　イコールの場合
                    condWrk = condWrk & "-"
                ElseIf conditionindex = 4 Then '　は含むの場合
                    condWrk = condWrk & "%-"
                End If
                condWrk = condWrk & grp_house.Controls("txt_house_fax_bottom_" & itemNumber).Text

                faxCond = condWrk

                ' FAX takes the same five operators as phone, with the same escapeStr quoting and
                ' no ESCAPE clause.
                If conditionindex = 0 Then
                    searchSQL = " AND house.FAX LIKE '%" & mdl_Common.escapeStr(faxCond) & "%'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.FAX NOT LIKE '%" & mdl_Common.escapeStr(faxCond) & "%'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.FAX = '" & mdl_Common.escapeStr(faxCond) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.FAX <> '" & mdl_Common.escapeStr(faxCond) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.FAX LIKE '" & mdl_Common.escapeStr(faxCond) & "%'"
                End If
            ElseIf selectindex = 6 Then
                '物件所有区分
                inputValue = grp_house.Controls("cmb_house_Possession_" & itemNumber).Text
                ' The combo box rows for ownership, building type, structure and layout offer only
                ' equals and not equals. Each compares the column with the selected text quoted as
                ' a string.
                If conditionindex = 0 Then
                    searchSQL = " AND house.POSSESSION = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.POSSESSION <> '" & mdl_Common.escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 7 Then
                '建物種類
                inputValue = grp_house.Controls("cmb_house_building_type_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND house.BUILDING_TYPE = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.BUILDING_TYPE <> '" & mdl_Common.escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 8 Then
                'メーカー
                inputValue = grp_house.Controls("cmb_house_maker_" & itemNumber).Text
                ' Although the maker comes from a combo box, it gets the full eight text operators
                ' with LIKE escaping, so part of a maker name can be matched.
                If conditionindex = 0 Then
                    searchSQL = " AND house.MAKER LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.MAKER NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.MAKER = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.MAKER <> '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.MAKER LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND house.MAKER NOT LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND house.MAKER LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND house.MAKER NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 9 Then
                '建物区分
                inputValue = grp_house.Controls("cmb_house_building_structure_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND house.BUILDING_STRUCTURE = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.BUILDING_STRUCTURE <> '" & mdl_Common.escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 10 Then
                '築年
                inputValue = grp_house.Controls("cmb_house_build_years_" & itemNumber).Text
                ' For build years, 2 means less than and 3 greater than. Both compare the column
                ' with a quoted literal, so the ordering is whatever the database applies to that
                ' column against a string.
                If conditionindex = 0 Then
                    searchSQL = " AND house.BUILD_YEARS = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.BUILD_YEARS <> '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.BUILD_YEARS < '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.BUILD_YEARS > '" & mdl_Common.escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 11 Then
                '間取り
                inputValue = grp_house.Controls("cmb_house_layout_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND house.LAYOUT = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.LAYOUT <> '" & mdl_Common.escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 12 Then
                '敷地面積
                inputValue = grp_house.Controls("txt_house_land_area_" & itemNumber).Text
                ' Area operators are ordered differently from text ones: 0 is at least, 1 at most,
                ' 2 equals and 3 not equals. The trailing CRLF only adds whitespace inside the
                ' SQL.
                If conditionindex = 0 Then
                    searchSQL = " AND house.LAND_AREA  >= '" & mdl_Common.escapeStr(inputValue) & "'" & Chr(13) & Chr(10)
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.LAND_AREA  <= '" & mdl_Common.escapeStr(inputValue) & "'" & Chr(13) & Chr(10)
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.LAND_AREA  = '" & mdl_Common.escapeStr(inputValue) & "'" & Chr(13) & Chr(10)
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.LAND_AREA  <> '" & mdl_Common.escapeStr(inputValue) & "'" & Chr(13) & Chr(10)
                End If
                ' The unit clause is appended after the operator branch in every case, so an area
                ' search also requires LAND_UNIT to equal the chosen unit. With 100 and condition
                ' 0, searchSQL holds LAND_AREA >= '100' plus that unit clause, and inputValue
                ' becomes 100 followed by the unit text. For a condition outside 0 to 3, the unit
                ' clause is appended to whatever searchSQL already held.
                land_area_unit_Wrk = grp_house.Controls("cmb_house_land_unit_" & itemNumber).Text
                inputValue = inputValue & land_area_unit_Wrk
                searchSQL = searchSQL & " AND house.LAND_UNIT = '" & mdl_Common.escapeStr(land_area_unit_Wrk) & "'"
            ElseIf selectindex = 13 Then
                '延べ床面積
                inputValue = grp_house.Controls("txt_house_building_area_" & itemNumber).Text
                ' Floor area follows the land area pattern, using BUILDING_AREA and its own unit
                ' combo box.
                If conditionindex = 0 Then
                    searchSQL = " AND house.BUILDING_AREA  >= '" & mdl_Common.escapeStr(inputValue) & "'" & Chr(13) & Chr(10)
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.BUILDING_AREA  <= '" & mdl_Common.escapeStr(inputValue) & "'" & Chr(13) & Chr(10)
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.BUILDING_AREA  = '" & mdl_Common.escapeStr(inputValue) & "'" & Chr(13) & Chr(10)
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.BUILDING_AREA  <> '" & mdl_Common.escapeStr(inputValue) & "'" & Chr(13) & Chr(10)
                End If
                building_area_unit_Wrk = grp_house.Controls("cmb_house_building_unit_" & itemNumber).Text
                inputValue = inputValue & building_area_unit_Wrk
                ' As with land area, the BUILDING_UNIT clause is added whatever operator was
                ' chosen, and the unit text is appended to the display value.
                searchSQL = searchSQL & " AND house.BUILDING_UNIT = '" & mdl_Common.escapeStr(building_area_unit_Wrk) & "'"
            ElseIf selectindex = 14 Then
                '駐車台数
                inputValue = grp_house.Controls("txt_house_parking_" & itemNumber).Text
                ' Parking uses the area ordering (0 at least, 1 at most) but adds no unit clause
                ' and no CRLF.
                If conditionindex = 0 Then
                    searchSQL = " AND house.PARKING >= '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.PARKING <= '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.PARKING = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.PARKING <> '" & mdl_Common.escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 15 Then
                '共同光ID
                inputValue = grp_house.Controls("txt_common_id_" & itemNumber).Text
                ' COMMON_ID takes the full eight text operators with LIKE escaping, like the name
                ' branch.
                If conditionindex = 0 Then
                    searchSQL = " AND house.COMMON_ID LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND house.COMMON_ID NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND house.COMMON_ID = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND house.COMMON_ID <> '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND house.COMMON_ID LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND house.COMMON_ID NOT LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND house.COMMON_ID LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND house.COMMON_ID NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            End If
            ' Callers get the hyphen pattern for zip, phone and fax rows, such as
            ' "03%-%1234%-%5678", and an empty string otherwise. The SQL itself goes back only
            ' through searchSQL.
            setHouseCond = condWrk
        Catch ex As Exception
            'エラーログ書込み
            Dim clsLogObj As New clsLog
            ' The message and stack trace are logged before the dialog. End then stops the whole
            ' application, so no caller ever sees an exception or a return value from a failed
            ' call.
            clsLogObj.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            'メッセージ表示
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function
#End Region
End Class
