''' <summary>
''' 日付検索の形式。値は getSearchType の戻り値（DATE_SEARCH_TYPE と同じ）。
''' </summary>
Public Class clsComValue
    ''' <summary>
    ''' Values 1 to 3 name one date part and 4 to 6 name combinations; no member is 0.
    ''' </summary>
    Public Enum enmDatetimeSearchType
        SEARCH_FORMAT_Y = 1
        SEARCH_FORMAT_M = 2
        SEARCH_FORMAT_D = 3
        SEARCH_FORMAT_Y_M = 4
        SEARCH_FORMAT_M_D = 5
        SEARCH_FORMAT_Y_M_D = 6
    End Enum
End Class
