''' <summary>
''' zip_code_search の使用例：日本郵便 KEN_ALL 形式（cp932）の CSV を登録し、郵便番号から住所を引き、都道府県ごと削除する。
''' 使い方: ZipExample.exe サーバー名 パスワード [CSVファイル] [郵便番号] [都道府県]
''' </summary>
Module Program
    ''' <summary>
    ''' Runs one register, search and delete pass against the database and prints each returned
    ''' status code. Without both a server and a password it prints the usage line and exits with 1.
    ''' </summary>
    Function Main(ByVal args As String()) As Integer
        If args.Length < 2 Then
            Console.WriteLine("ZipExample.exe <server> <password> [csv=sample_ken_all.csv] [zip=9990001] [prefecture=見本県]")
            Return 1
        End If
        ' Optional arguments are read by position, so a zip code can only be given after a CSV
        ' path. With no CSV given, the path defaults to the sample file next to the executable.
        Dim csv As String = If(args.Length > 2, args(2), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sample_ken_all.csv"))
        Dim zipCode As String = If(args.Length > 3, args(3), "9990001")
        Dim prefecture As String = If(args.Length > 4, args(4), "見本県")
        ' The server argument gets the named-instance suffix appended, and the password is placed
        ' straight into the ODBC connection string.
        Dim zip As New zip_code_search.zip_code_search("Driver={SQL Server};SERVER=" & args(0) & "\SQLEXPRESS;DATABASE=garribex_db;UID=garribex;PWD=" & args(1) & ";")

        ' 登録（0=成功 -1=ファイルなし -2=読込・DBエラー）
        Console.WriteLine("regist " & csv & " : " & zip.registZipCodeDictionary(csv))

        ' 検索（0=あり -3=該当なし）：住所は 都道府県＋市区町村＋町域
        Dim addresses As New ArrayList
        ' ds goes in as Nothing, and the loop prints whatever strings the call left in addresses.
        Dim ds As DataSet = Nothing
        Console.WriteLine("search " & zipCode & " : " & zip.searchAddressFromZipCode(zipCode, addresses, ds))
        For Each address As String In addresses
            Console.WriteLine("  " & address)
        Next

        ' 都道府県の削除（"" はすべて削除。-1=成功 0=失敗）
        Console.WriteLine("delete " & prefecture & " : " & zip.deleteAddressFromKenmei(prefecture))
        ' Returns 0 whatever status codes were printed above. Only the missing-argument case
        ' returns non-zero.
        Return 0
    End Function
End Module
