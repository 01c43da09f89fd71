''' <summary>
''' Address labels and postcards: a person and a company put in the database are found by the name
''' search, checked in the search grid and printed through frm_customer_print.print in each layout (through
''' the ActiveReports stand-in, stubs/ActiveReports); the PDF's text is read back with pdftotext.
''' </summary>
Public Class ReportTests

    ' code, name, corporation kind, zip code, address lines, and the honorific the label adds
    Private Shared ReadOnly Customers As Object()() = {
        New Object() {9801, "宛名太郎", "個人", "150-0001", "東京都渋谷区神宮前", "１－２－３", "様"},
        New Object() {9802, "宛名商事", "株式会社", "530-0001", "大阪府大阪市北区梅田", "４－５－６", "御中"}}

    Public Sub New()
        UseTestDatabase()
        For Each c As Object() In Customers
            Exec("DELETE FROM TBL_CUSTOMER WHERE CUSTOMER_CD = ?", c(0))
            Exec("INSERT INTO TBL_CUSTOMER (CUSTOMER_CD, NAME, CORPORATION_KIND, ZIP_CODE, ADDRESS1, ADDRESS2) VALUES (?, ?, ?, ?, ?, ?)", c.Take(6).ToArray())
        Next
    End Sub

    ''' <summary>Prints the customers found by the name search in the chosen layout; returns the PDF's text without spaces and line breaks.</summary>
    Private Shared Function Print(ByVal layout As Func(Of frm_customer_print, RadioButton)) As String
        ' The grid is filled as setCustomerSearchData_name fills it, and every row is checked for output.
        Dim search As New frm_customer_search
        search.Show()
        search.dg_search.AutoGenerateColumns = False
        search.dg_search.DataSource = mdl_CunstomerSQL.selectCustomer_from_name("宛名").Tables(0)
        For Each r As DataGridViewRow In search.dg_search.Rows
            r.Cells("Column1").Value = True
        Next

        Dim form As New frm_customer_print
        form.m_dg = search.dg_search
        layout(form).Checked = True
        Dim pdf As String = IO.Path.Combine(IO.Path.GetTempPath(), "labels.pdf")
        IO.File.Delete(pdf)
        form.SaveFDlg.FileName = pdf
        ' The save dialog is accepted with that name, as a user pressing Save.
        Using New ModalAnswerer(onDialog:=Sub(dlg) dlg.AcceptButton.PerformClick())
            Assert.True(form.print())
        End Using
        form.Dispose()
        search.Close()

        Dim p As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout -enc UTF-8 """ & pdf & """ -") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
        Dim pages As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return pages.Replace(" ", "").Replace("　", "").Replace(vbLf, "")
    End Function

    Private Shared Sub AssertBoth(ByVal text As String)
        ' Labels side by side share the extracted lines, so each of a label's lines is looked for on its own.
        For Each c As Object() In Customers
            For Each line As String In {"〒" & c(3), c(4), c(5), c(1) & c(6)}
                Assert.Contains(line, text)
            Next
        Next
    End Sub

    <Fact>
    Public Sub Labels12Blank()
        AssertBoth(Print(Function(f) f.rb_12a))
    End Sub

    <Fact>
    Public Sub Labels12NotBlank()
        AssertBoth(Print(Function(f) f.rb_12b))
    End Sub

    <Fact>
    Public Sub Labels14()
        AssertBoth(Print(Function(f) f.rb_14))
    End Sub

    <Fact>
    Public Sub Labels18()
        AssertBoth(Print(Function(f) f.rb_18))
    End Sub

    <Fact>
    Public Sub PostcardsOnePagePerCustomer()
        Dim text As String = Print(Function(f) f.rb_letter)
        AssertBoth(text)
        Assert.Equal(2, text.Split(ChrW(12)).Count(Function(page) page <> ""))
    End Sub

End Class
