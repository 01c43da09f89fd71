' zip_code_search against the SQL Server stand-in (GARRIBEX_SERVER, GARRIBEX_KEYWORD). Each test uses its own made-up prefecture.
Public Class ZipCodeSearchTests
    ''' <summary>
    ''' xUnit builds a new class instance for each test, so each test gets its own search object;
    ''' the server name and password come from the environment, with local defaults when they are
    ''' unset.
    ''' </summary>
    Private ReadOnly zip As New zip_code_search.zip_code_search("Driver={SQL Server};SERVER=" & If(Environment.GetEnvironmentVariable("GARRIBEX_SERVER"), "localhost") &
        "\SQLEXPRESS;DATABASE=garribex_db;UID=garribex;PWD=" & If(Environment.GetEnvironmentVariable("GARRIBEX_KEYWORD"), "testkey") & ";")

    ''' <summary>A cp932 CSV in the KEN_ALL layout: each row is (zip, prefecture, city, town, flag of column 13).</summary>
    Private Function KenAll(ParamArray rows As String()()) As String
        ' The temporary file belongs to the caller, and every test deletes it in its Finally
        ' block.
        Dim file = IO.Path.GetTempFileName()
        ' Each row fills only the columns that were chosen: r(0) becomes the zip column, r(1) to
        ' r(3) the prefecture, city and town, and r(4) column 13. Every other field is a fixed
        ' filler, and the file is written as code page 932.
        IO.File.WriteAllLines(file, rows.Select(Function(r) $"99999,""999  "",""{r(0)}"",""ｶﾅ"",""ｶﾅ"",""ｶﾅ"",""{r(1)}"",""{r(2)}"",""{r(3)}"",0,0,0,{r(4)},0,0"), Text.Encoding.GetEncoding(932))
        Return file
    End Function

    ''' <summary>
    ''' A fresh list on each call keeps results from an earlier search out of the next assertion.
    ''' The DataSet output is thrown away, and the return code is passed straight back.
    ''' </summary>
    Private Function Search(code As String, ByRef addresses As ArrayList) As Integer
        Dim ds As DataSet = Nothing
        addresses = New ArrayList
        Return zip.searchAddressFromZipCode(code, addresses, ds)
    End Function

    <Fact>
    Public Sub RegistersSearchesAndDeletesAPrefecture()
        Dim file = KenAll({"9990101", "試験県Ａ", "試験市", "甲町", "0"})
        Dim found As ArrayList = Nothing
        Try
            Assert.Equal(0, zip.registZipCodeDictionary(file))
            Assert.Equal(0, Search("9990101", found))
            Assert.Equal({"試験県Ａ試験市甲町"}, found.Cast(Of String)())
            zip.deleteAddressFromKenmei("試験県Ａ")
            ' Once the prefecture is deleted, its zip matches nothing and the search returns -3.
            Assert.Equal(-3, Search("9990101", found))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub ContinuationRowsJoinTownAndPlaceholdersBecomeEmpty()
        ' The first row checks that a placeholder town adds nothing. The second checks that a
        ' parenthesised note is dropped. The last two share a zip and split one parenthesis across
        ' rows, and they must merge into a single address.
        Dim file = KenAll({"9990201", "試験県Ｂ", "試験市", "以下に掲載がない場合", "0"},
                          {"9990202", "試験県Ｂ", "試験市", "乙町（次のビルを除く）", "0"},
                          {"9990203", "試験県Ｂ", "試験市", "丙町（一番地", "0"},
                          {"9990203", "試験県Ｂ", "試験市", "、二番地）", "0"})
        Dim found As ArrayList = Nothing
        Try
            zip.registZipCodeDictionary(file)
            Search("9990201", found)
            Assert.Equal("試験県Ｂ試験市", found(0))
            Search("9990202", found)
            Assert.Equal("試験県Ｂ試験市乙町", found(0))
            Search("9990203", found)
            Assert.Equal({"試験県Ｂ試験市丙町（一番地、二番地）"}, found.Cast(Of String)())
        Finally
            ' Cleanup sits in Finally so a failed assertion doesn't leave this prefecture's rows
            ' for later runs.
            zip.deleteAddressFromKenmei("試験県Ｂ")
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub OneZipForSeveralTownsGivesSeveralAddresses()
        ' Two towns share one zip with flag 1, and both must come back in file order.
        Dim file = KenAll({"9990301", "試験県Ｃ", "試験市", "甲", "1"}, {"9990301", "試験県Ｃ", "試験市", "乙", "1"})
        Dim found As ArrayList = Nothing
        Try
            zip.registZipCodeDictionary(file)
            Assert.Equal(0, Search("9990301", found))
            Assert.Equal({"試験県Ｃ試験市甲", "試験県Ｃ試験市乙"}, found.Cast(Of String)())
        Finally
            zip.deleteAddressFromKenmei("試験県Ｃ")
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub AnEmptyFileLeavesTheNextRegistrationWorking()
        Dim empty = KenAll()
        Dim file = KenAll({"9990401", "試験県Ｄ", "試験市", "甲町", "0"})
        Dim found As ArrayList = Nothing
        Try
            ' An empty file returns -2, and the registration after it must still succeed.
            Assert.Equal(-2, zip.registZipCodeDictionary(empty))
            Assert.Equal(0, zip.registZipCodeDictionary(file))
            Assert.Equal(0, Search("9990401", found))
        Finally
            zip.deleteAddressFromKenmei("試験県Ｄ")
            IO.File.Delete(empty)
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub ReturnCodesForBadArguments()
        Dim found As ArrayList = Nothing
        ' A blank path and a missing file both return -1.
        Assert.Equal(-1, zip.registZipCodeDictionary(""))
        Assert.Equal(-1, zip.registZipCodeDictionary("/nonexistent/ken_all.csv"))
        ' A blank zip returns -1, while a well-formed zip with no rows returns -3.
        Assert.Equal(-1, Search("", found))
        Assert.Equal(-3, Search("0000000", found))
    End Sub
End Class
