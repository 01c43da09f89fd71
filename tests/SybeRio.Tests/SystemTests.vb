' Log in, the menus, the system masters and the postal-code dictionary. Own data carries "SYST".
Friend Module SysTestUtil
    ''' <summary>Main window with the login screen, tcmsdata (keyword) beside the program as the installer leaves it.</summary>
    Friend Function SysStart() As MainWindow
        ' UseTestDatabase sets SERVER_NAME and PASSWORD from the environment, with defaults. It
        ' must run before the next line, because that line writes PASSWORD into tcmsdata.
        UseTestDatabase()
        ' The keyword goes into tcmsdata in the program folder, ended by a line feed. SysEnd
        ' deletes the file again, so each test starts from a fresh copy.
        IO.File.WriteAllText(IO.Path.Combine(Application.StartupPath, "tcmsdata"), PASSWORD & vbLf)
        ' StartMainWindow shows the window and pumps messages once, so the login screen is up
        ' before any field is filled.
        Return StartMainWindow()
    End Function

    ''' <summary>
    ''' Fills the login screen and clicks its button, the same way a user does. A Nothing server
    ''' falls back to SERVER_NAME. Tests pass a server only to try one that cannot be reached.
    ''' </summary>
    Friend Sub SysLogin(main As MainWindow, id As String, pw As String, Optional server As String = Nothing)
        main.frmLogin.txt_server_name.Text = If(server, SERVER_NAME)
        main.frmLogin.txt_login_id.Text = id
        main.frmLogin.txt_password.Text = pw
        ' PerformClick runs the login handler synchronously. DoEvents then lets the queued show
        ' and layout messages run, so the Visible checks that follow see the resulting screen.
        main.frmLogin.btn_login.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs from each test's Finally. A failed assertion still removes the window, tcmsdata and the
    ''' conf.ini written by a login. File.Delete does nothing for a file that is absent, so tests
    ''' that never log in can use it too.
    ''' </summary>
    Friend Sub SysEnd(main As MainWindow)
        main.Dispose()
        For Each f In {"tcmsdata", "conf.ini"}
            IO.File.Delete(IO.Path.Combine(Application.StartupPath, f))
        Next
    End Sub

    ''' <summary>System menu → one of its buttons, as the user does.</summary>
    Friend Sub SysOpen(main As MainWindow, menuButton As Func(Of frm_system_menu, Button))
        ' Opens the system menu through the main window's event method, with no login. The
        ' caller's lambda then picks the button on frmSystemMenu, so one helper reaches every
        ' master screen.
        main.Event_システム管理()
        menuButton(main.frmSystemMenu).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks the button cell of column col in the first row whose column keyCol shows key.</summary>
    Friend Sub SysClickCell(dg As DataGridView, col As String, keyCol As String, key As String)
        ' First throws when no row matches. The cell value is compared as a string, so key must be
        ' text exactly as the grid holds it, such as a code produced by ToString.
        Dim row = dg.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(keyCol).Value) = key).Index
        ' The protected OnCellContentClick of DataGridView raises CellContentClick for the given
        ' column and row. Every handler the form attached then runs, with no mouse position or hit
        ' test involved.
        GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(dg, {New DataGridViewCellEventArgs(dg.Columns(col).Index, row)})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row as an Integer. It also reads single values such as
    ''' ORD or SALES_4, not only counts. CInt throws on DBNull, for example a MAX over an empty
    ''' table.
    ''' </summary>
    Friend Function SysCount(sql As String) As Integer
        Return CInt(Query(sql).Rows(0)(0))
    End Function
End Module

Public Class SystemTests
    ''' <summary>
    ''' Logs in as kokyaku and checks the top menu, the rights, one new TBL_LOG row and conf.ini. It
    ''' then goes back to the login screen.
    ''' </summary>
    <Fact>
    Public Sub LoginOpensTopMenuWritesLogAndConfIni()
        Dim main = SysStart()
        Try
            ' The count is taken first, because TBL_LOG may already hold rows from earlier runs.
            ' JournalListsAndClearsLog also empties the table. The check is relative: one login
            ' adds exactly one row.
            Dim before = SysCount("SELECT COUNT(*) FROM TBL_LOG WHERE LOGIN_ID='kokyaku' AND TYPE='ログイン'")
            SysLogin(main, "kokyaku", "kokyaku")
            ' An empty error label means every login check passed. LoginErrorsStayOnLoginScreen
            ' covers the failing cases.
            Assert.Equal("", main.frmLogin.lbl_ErrMsg.Text)
            Assert.True(main.frmTop.Visible)
            ' kokyaku (ADMIN_FLAG 1) may use the system menu only
            Assert.False(main.frmTop.btn_customer_manager.Enabled)
            Assert.False(main.frmTop.btn_business_manager.Enabled)
            Assert.True(main.frmTop.lbl_attention.Visible)
            Assert.Equal(before + 1, SysCount("SELECT COUNT(*) FROM TBL_LOG WHERE LOGIN_ID='kokyaku' AND TYPE='ログイン'"))
            ' After the login, conf.ini holds a server= line with the server that was used. SysEnd
            ' deletes it.
            Assert.Contains("server=" & SERVER_NAME, IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "conf.ini")))
            ' back to the login screen: the one closed by the login is shown anew
            main.Event_ログイン画面へ()
            Assert.True(main.frmLogin.Visible)
            ' The window caption changes with the screen. After the return it begins with the
            ' login screen title.
            Assert.StartsWith("ログイン画面", main.Text)
        Finally
            SysEnd(main)
        End Try
    End Sub

    ''' <summary>
    ''' Registers, edits and deletes a group through the group screen. TBL_MST_GROUP is read after
    ''' each step.
    ''' </summary>
    <Fact>
    Public Sub GroupMasterRegistersUpdatesDeletes()
        Dim main = SysStart()
        Try
            SysOpen(main, Function(m) m.btn_group)
            Dim frm = main.frmGroupManager
            ' The code is read before registering, so it is the one the new row will get.
            ' NewCodesAreMaximumPlusOne shows it is MAX+1: with a highest GROUP_CD of 12, cd
            ' becomes "13".
            Dim cd = getGroupCd().ToString()
            frm.txt_group_name.Text = "SYSTグループ"
            frm.btn_regist.PerformClick()
            Assert.Equal("SYSTグループ", Query("SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_CD=" & cd).Rows(0)(0))

            ' The edit button loads that row into the form, so btn_update changes this group and
            ' no other.
            SysClickCell(frm.dg_list, "col_edit", "col_group_cd", cd)
            frm.txt_group_name.Text = "SYSTグループ改"
            frm.btn_update.PerformClick()
            Assert.Equal("SYSTグループ改", Query("SELECT GROUP_NAME FROM TBL_MST_GROUP WHERE GROUP_CD=" & cd).Rows(0)(0))

            ' With Answer left as None, ModalAnswerer presses the leftmost button of the
            ' confirmation box, which accepts the delete. Disposing stops its timer before the
            ' next step.
            Using answer As New ModalAnswerer()
                SysClickCell(frm.dg_list, "col_del", "col_group_cd", cd)
            End Using
            Assert.Equal(0, SysCount("SELECT COUNT(*) FROM TBL_MST_GROUP WHERE GROUP_CD=" & cd))
        Finally
            SysEnd(main)
        End Try
    End Sub

    ''' <summary>
    ''' Each row leaves the program on the login screen with its message. StartsWith allows text
    ''' after the message. The last row uses a server name that does not exist.
    ''' </summary>
    <Theory>
    <InlineData("", "kokyaku", Nothing, "ログインIDを入力してください。")>
    <InlineData("kokyaku", "", Nothing, "パスワードを入力してください。")>
    <InlineData("kokyaku", "wrong", Nothing, "ログインID、またはパスワードが不正です。")>
    <InlineData("kokyaku", "kokyaku", "nosuchserver-syst", "サーバーが見つかりません。")>
    Public Sub LoginErrorsStayOnLoginScreen(id As String, pw As String, server As String, message As String)
        Dim main = SysStart()
        Try
            ' In the first three rows server is Nothing, so SysLogin uses SERVER_NAME.
            SysLogin(main, id, pw, server)
            Assert.StartsWith(message, main.frmLogin.lbl_ErrMsg.Text)
            Assert.False(main.frmTop.Visible)
        Finally
            SysEnd(main)
        End Try
    End Sub

    ''' <summary>
    ''' Changes the database so that login must refuse, with a message box, then restores it.
    ''' restore writes the fixed value given in the row, not a value read before the change.
    ''' </summary>
    <Theory>
    <InlineData("UPDATE TBL_VERSION SET VERSION='Ver0.0.0000'", "UPDATE TBL_VERSION SET VERSION='Ver3.5.0000'", "バージョンが異なります")>
    <InlineData("UPDATE TBL_LINK_EXE SET PROC_FLG=0", "UPDATE TBL_LINK_EXE SET PROC_FLG=1", "結びつけ処理")>
    Public Sub LoginRefusedByServerVersionOrUnlinkedData(change As String, restore As String, message As String)
        Dim main = SysStart()
        Try
            ' The change runs before the login click, so the check made during login sees it.
            Call New clsSQL().SQLExec(change)
            ' The refusal comes as a modal message box. ModalAnswerer records its text and presses
            ' its first button, so the login click can return.
            Using answer As New ModalAnswerer()
                SysLogin(main, "kokyaku", "kokyaku")
                ' The predicate form passes if any recorded message contains the expected
                ' fragment, so other boxes shown during login do not matter.
                Assert.Contains(answer.Messages, Function(m) m.Contains(message))
            End Using
            Assert.False(main.frmTop.Visible)
        Finally
            ' Restoring in Finally keeps later tests able to log in even when an assertion above
            ' fails.
            Call New clsSQL().SQLExec(restore)
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub MenusNavigateAndExitAsks()
        Dim main = SysStart()
        Try
            SysLogin(main, "kokyaku", "kokyaku")
            ' The top menu's system button shows the system menu. btn_to_system_menu on that menu
            ' leads back to the top, as the next assertions check.
            main.frmTop.btn_system_manager.PerformClick()
            Assert.True(main.frmSystemMenu.Visible)
            main.frmSystemMenu.btn_to_system_menu.PerformClick()
            Assert.True(main.frmTop.Visible)
            main.Event_顧客情報管理()
            main.frmCustomerMenu.btn_customer_search.PerformClick()
            ' The search menu is reached through the default instance in My.Forms, not through a
            ' field of main.
            Assert.True(SybeRio.My.MyProject.Forms.frm_SearchMenu.Visible)
            SybeRio.My.MyProject.Forms.frm_SearchMenu.btn_top_to.PerformClick()
            Assert.True(main.frmCustomerMenu.Visible)
            main.frmCustomerMenu.btn_top_to.PerformClick()
            main.Event_営業情報メニューへ()
            main.fromBusinessMenu.btn_to_system_menu.PerformClick()
            Assert.True(main.frmTop.Visible)
            ' DialogResult.No closes the question box with No, so the exit is declined and the
            ' main window must stay visible.
            Using answer As New ModalAnswerer(DialogResult.No)
                main.frmTop.btnExit.PerformClick()
                ' On a list of strings, Contains needs one message equal to this text, not only
                ' containing it.
                Assert.Contains("終了しますか？", answer.Messages)
            End Using
            Assert.True(main.Visible)
        Finally
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub StaffMasterRegistersAndDeletes()
        Dim main = SysStart()
        Try
            ' Registers a staff member and then deletes them, reading TBL_MST_PERSON after each
            ' step.
            SysOpen(main, Function(m) m.btn_person)
            Dim frm = main.frmCharge_info
            ' Read before registering, so it is the PERSON_CD the new row receives (MAX+1).
            Dim cd = getPersonCd().ToString()
            frm.txt_name.Text = "試験　五郎SYST"
            frm.txt_name_kana.Text = "シケン　ゴロウ"
            ' A group is required; MasterScreensRefuseMissingInputWithMessages shows the message
            ' given without one.
            frm.cmb_group.SelectedIndex = 0
            frm.btn_regist.PerformClick()
            Dim row = Query("SELECT * FROM TBL_MST_PERSON WHERE PERSON_CD=" & cd).Rows(0)
            Assert.Equal("試験　五郎SYST", row("NAME"))
            ' A newly registered person is stored with RETIREMENT_FLG 0.
            Assert.Equal(0, CInt(row("RETIREMENT_FLG")))
            Using answer As New ModalAnswerer()
                SysClickCell(frm.dg_list, "col_del", "col_person_cd", cd)
            End Using
            Assert.Equal(0, SysCount("SELECT COUNT(*) FROM TBL_MST_PERSON WHERE PERSON_CD=" & cd))
        Finally
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub SubcontractorMasterRegistersThroughDialog()
        Dim main = SysStart()
        Try
            SysOpen(main, Function(m) m.btn_subcontractor)
            ' The registration dialog is modal, so the test cannot fill it after PerformClick. The
            ' timer hands every open modal form that is not a message box to onDialog, inside the
            ' dialog's own loop.
            Using answer As New ModalAnswerer(onDialog:=Sub(f)
                                                             ' DirectCast throws if some other modal form reaches
                                                             ' onDialog. Only the registration dialog is expected
                                                             ' here.
                                                             Dim d = DirectCast(f, frm_subcontractor_regist)
                                                             d.txt_name.Text = "SYST設備"
                                                             d.txt_name_kana.Text = "シス"
                                                             d.btn_regist.PerformClick()
                                                         End Sub)
                ' This call blocks until the dialog closes; the register click made inside
                ' onDialog ends it.
                main.frmSubcontractor.btn_regist.PerformClick()
            End Using
            Assert.Equal(1, SysCount("SELECT COUNT(*) FROM TBL_MST_SUBCONTRACTOR WHERE NAME='SYST設備'"))
            ' The new code is read back by name, because this screen gives no way to know it in
            ' advance.
            Dim cd = Query("SELECT SUBCONTRACTOR_CD FROM TBL_MST_SUBCONTRACTOR WHERE NAME='SYST設備'").Rows(0)(0).ToString()
            Using answer As New ModalAnswerer()
                SysClickCell(main.frmSubcontractor.dg_subcontractor, "col_del", "col_subcontractor_cd", cd)
            End Using
            Assert.Equal(0, SysCount("SELECT COUNT(*) FROM TBL_MST_SUBCONTRACTOR WHERE NAME='SYST設備'"))
        Finally
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub UserMasterRegistersAndDeletesThroughDialog()
        Dim main = SysStart()
        Try
            SysOpen(main, Function(m) m.btn_user)
            ' Same pattern as the subcontractor test. The dialog is filled from the timer, and the
            ' login id becomes the grid key used for the delete.
            Using answer As New ModalAnswerer(onDialog:=Sub(f)
                                                             Dim d = DirectCast(f, frm_user_regist)
                                                             d.txt_login_id.Text = "systuser"
                                                             d.txt_password.Text = "systpass"
                                                             d.txt_user_name.Text = "SYST利用者"
                                                             d.btn_regist.PerformClick()
                                                         End Sub)
                main.frmUserManager.btn_new.PerformClick()
            End Using
            ' The row is matched on both id and password, so the password must be stored exactly
            ' as typed.
            Assert.Equal(1, SysCount("SELECT COUNT(*) FROM TBL_MST_USER WHERE USER_ID='systuser' AND PASSWORD='systpass'"))
            Using answer As New ModalAnswerer()
                SysClickCell(main.frmUserManager.dg_list, "col_del", "col_login_id", "systuser")
            End Using
            Assert.Equal(0, SysCount("SELECT COUNT(*) FROM TBL_MST_USER WHERE USER_ID='systuser'"))
        Finally
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub StaffTargetRegistersThroughDialog()
        Dim main = SysStart()
        ' Read before insertPerson, so cd is the PERSON_CD that insertPerson gives the new person.
        Dim cd = getPersonCd().ToString()
        ' The person is created in the database before the screen opens, so the dialog's person
        ' list includes them. Finally removes them with deletePerson.
        insertPerson("目標　SYST", "1", "営業部", "", "モクヒョウ", 0)
        Try
            SysOpen(main, Function(m) m.btn_target)
            Using answer As New ModalAnswerer(onDialog:=Sub(f)
                                                             Dim d = DirectCast(f, frm_target_regist)
                                                             ' SelectedValue takes the numeric code, so cd is
                                                             ' converted back with CInt.
                                                             d.cb_person.SelectedValue = CInt(cd)
                                                             d.txt_sale4.Text = "1500"
                                                             d.btn_regist.PerformClick()
                                                         End Sub)
                main.frmTargetManager.btn_new.PerformClick()
            End Using
            Dim row = Query("SELECT * FROM TBL_MST_PERSONS_TARGET WHERE PERSON_CD=" & cd).Rows(0)
            ' The target is stored under the current year.
            Assert.Equal(Now.Year, CInt(row("TARGET_YEAR")))
            Assert.Equal(1500, CInt(row("SALES_4")))
            ' edit: the person box shows the row's person, so the save goes through (a refusal is closed)
            Using answer As New ModalAnswerer(onDialog:=Sub(f)
                                                             Dim d = DirectCast(f, frm_target_regist)
                                                             ' The timer ticks every 50 ms while the dialog is
                                                             ' open. Once the box holds 2500 the edit is done, so
                                                             ' a later tick closes the dialog instead of typing
                                                             ' and clicking again.
                                                             If d.txt_sale4.Text = "2500" Then d.Close() : Return
                                                             d.txt_sale4.Text = "2500"
                                                             ' BeginInvoke posts the click so it runs after this
                                                             ' Tick returns, from the dialog's message loop. Any
                                                             ' box the save raises is then answered by a later
                                                             ' tick.
                                                             d.BeginInvoke(Sub() d.btn_regist.PerformClick())
                                                         End Sub)
                SysClickCell(main.frmTargetManager.dg_list, "col_edit", "col_person_cd", cd)
            End Using
            ' SysCount here reads the SALES_4 value of the row, not a count.
            Assert.Equal(2500, SysCount("SELECT SALES_4 FROM TBL_MST_PERSONS_TARGET WHERE PERSON_CD=" & cd))
        Finally
            deletePerson(cd)
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub ProductMasterRegistersSearchesDeletes()
        Dim main = SysStart()
        Try
            SysOpen(main, Function(m) m.btn_product)
            Dim frm = main.frmProductManager
            ' A maker name not yet known is typed. Registering adds it to the name table, which
            ' selectChofukuNameCnt shows once. Finally removes that row under NAME_DIV 'MKA'.
            frm.cmb_edit_maker.Text = "SYSTメーカー"
            frm.cmb_edit_area.Text = "子供室"
            frm.txt_edit_product_num.Text = "SYST-001"
            frm.txt_edit_product_name.Text = "試験水栓"
            frm.txt_edit_price.Text = "12000"
            frm.btn_regist.PerformClick()
            ' The expected value is text, so PRICE comes back from the query as a string.
            Assert.Equal("12000", Query("SELECT PRICE FROM TBL_MST_PRODUCT WHERE PRODUCT_NUMBER='SYST-001'").Rows(0)(0))
            Assert.Equal(1, selectChofukuNameCnt("SYSTメーカー"))

            frm.cmb_maker_name.Text = "SYSTメーカー"
            frm.cmb_area.Text = "子供室"
            ' Only parts of the number and the name are given, yet exactly one row must come back.
            ' So the search matches part of a value, and only SYST-001 fits every condition.
            frm.txt_product_num.Text = "T-0"
            frm.txt_product_name.Text = "水栓"
            frm.btn_search.PerformClick()
            Assert.Equal(1, frm.dg_list.Rows.Count)
            ' The label shows the hits, then the total from getProductCount. One hit among 250
            ' products reads "1件／250件中".
            Assert.Equal("1件／" & getProductCount() & "件中", frm.lbl_count.Text)

            Using answer As New ModalAnswerer()
                SysClickCell(frm.dg_list, "col_del", "col_product_number", "SYST-001")
            End Using
            Assert.Equal(0, SysCount("SELECT COUNT(*) FROM TBL_MST_PRODUCT WHERE PRODUCT_NUMBER='SYST-001'"))
        Finally
            ' Removes the maker name that registering added; the product itself was deleted by the
            ' test.
            Call New clsSQL().SQLExec("DELETE FROM TBL_NAME WHERE NAME_DIV='MKA' AND NAME='SYSTメーカー'")
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub ProductCsvImportRegistersAndLogsBadRows()
        ' No window is needed, only the connection settings.
        UseTestDatabase()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "syst_import")
        IO.Directory.CreateDirectory(dir)
        Dim csv = IO.Path.Combine(dir, "products.csv")
        ' Two rows in Shift-JIS (code page 932). The first is complete. The second has non-numeric
        ' text where the price belongs.
        IO.File.WriteAllText(csv, "ＴＯＴＯ,SYST便器,SYST-CSV1,説明,小,30000,トイレ,便器,0" & vbCrLf &
                                  "ＴＯＴＯ,SYST便座,SYST-CSV2,説明,小,高い,トイレ,便器,0" & vbCrLf, Text.Encoding.GetEncoding(932))
        Try
            Dim proc, all As Integer
            ' The call is expected to return 1. proc is set to the rows imported (1) and all to
            ' the rows read (2).
            Assert.Equal(1, importProduct(New clsSQLEX, csv, proc, all))
            Assert.Equal({1, 2}, {proc, all})
            Assert.Equal("30000", Query("SELECT PRICE FROM TBL_MST_PRODUCT WHERE PRODUCT_NUMBER='SYST-CSV1'").Rows(0)(0))
            Assert.Equal(0, SysCount("SELECT COUNT(*) FROM TBL_MST_PRODUCT WHERE PRODUCT_NUMBER='SYST-CSV2'"))
            ' The bad row is written to a log in the CSV's folder. The log is named by the run
            ' date as yyyyMMdd plus .txt and is read back as Shift-JIS.
            Assert.Contains("価格のフォーマットに不備", IO.File.ReadAllText(IO.Path.Combine(dir, Now.ToString("yyyyMMdd") & ".txt"), Text.Encoding.GetEncoding(932)))
        Finally
            ' LIKE removes both products; the folder holds the CSV and the log, and is removed
            ' whole.
            Call New clsSQL().SQLExec("DELETE FROM TBL_MST_PRODUCT WHERE PRODUCT_NUMBER LIKE 'SYST-CSV%'")
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub RankMasterRegistersMovesUpAndDeletes()
        Dim main = SysStart()
        Try
            SysOpen(main, Function(m) m.btn_rank)
            Dim frm = main.frmRankManager
            ' Read before registering, so it is the RANK_CD of the new customer rank.
            Dim cd = getCustomerRankCd().ToString()
            frm.txt_customer_rank_name.Text = "SYST"
            frm.btn_customer_regist.PerformClick()
            ' The new rank is the last grid row. prevCd is the rank just above it, the one it will
            ' swap with.
            Dim last = frm.dg_customerRank.Rows.Count - 1
            Dim prevCd = CStr(frm.dg_customerRank.Rows(last - 1).Cells("col_customer_rank_cd").Value)
            Dim ord = SysCount("SELECT ORD FROM TBL_MST_CUSTOMER_RANK WHERE RANK_CD=" & cd)
            Dim prevOrd = SysCount("SELECT ORD FROM TBL_MST_CUSTOMER_RANK WHERE RANK_CD=" & prevCd)

            ' Moving up swaps ORD with the rank above: ord 7 and prevOrd 6 become 6 and 7. The
            ' grid is reloaded in that order, so cd moves to row last-1.
            SysClickCell(frm.dg_customerRank, "col_customer_up", "col_customer_rank_cd", cd)
            Assert.Equal(prevOrd, SysCount("SELECT ORD FROM TBL_MST_CUSTOMER_RANK WHERE RANK_CD=" & cd))
            Assert.Equal(ord, SysCount("SELECT ORD FROM TBL_MST_CUSTOMER_RANK WHERE RANK_CD=" & prevCd))
            Assert.Equal(cd, CStr(frm.dg_customerRank.Rows(last - 1).Cells("col_customer_rank_cd").Value))

            Using answer As New ModalAnswerer()
                SysClickCell(frm.dg_customerRank, "col_customer_del", "col_customer_rank_cd", cd)
            End Using
            Assert.Equal(0, SysCount("SELECT COUNT(*) FROM TBL_MST_CUSTOMER_RANK WHERE RANK_CD=" & cd))
        Finally
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub CustomerAttributeNameIsSaved()
        Dim main = SysStart()
        ' Read before Try, so Finally can write the old name back even if the form fails to open.
        Dim old = Query("SELECT ATTRIBUTE_NAME FROM TBL_MST_ATTRIBUTE WHERE ATTRIBUTE_KEY='3'").Rows(0)(0).ToString()
        Try
            SysOpen(main, Function(m) m.btn_rank)
            Dim frm = main.frmRankManager
            Assert.Equal(old, frm.txt_attribute3.Text)
            ' btn_edit3 enables the box. btn_modify3 saves it and disables the box again, as the
            ' last assertion checks.
            frm.btn_edit3.PerformClick()
            frm.txt_attribute3.Text = "SYST属性"
            frm.btn_modify3.PerformClick()
            Assert.Equal("SYST属性", Query("SELECT ATTRIBUTE_NAME FROM TBL_MST_ATTRIBUTE WHERE ATTRIBUTE_KEY='3'").Rows(0)(0))
            Assert.False(frm.txt_attribute3.Enabled)
        Finally
            Call New clsSQL().SQLExec("UPDATE TBL_MST_ATTRIBUTE SET ATTRIBUTE_NAME='" & old & "' WHERE ATTRIBUTE_KEY='3'")
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub CustomerAttributeWithApostropheIsASearchItem()
        Dim main = SysStart()
        Dim old = Query("SELECT ATTRIBUTE_NAME FROM TBL_MST_ATTRIBUTE WHERE ATTRIBUTE_KEY='3'").Rows(0)(0).ToString()
        Try
            SysOpen(main, Function(m) m.btn_rank)
            main.frmRankManager.btn_edit3.PerformClick()
            ' A name with an apostrophe checks that saving it and using it in the search screen
            ' both work.
            main.frmRankManager.txt_attribute3.Text = "SYST's"
            main.frmRankManager.btn_modify3.PerformClick()
            ' the conditional search offers the attribute and shows its input
            Using answer As New ModalAnswerer()
                main.Event_検索メニューへ()
                ' The search menu is found among the MDI children. Button2 opens the conditional
                ' search screen.
                main.MdiChildren.OfType(Of frm_SearchMenu)().First().Button2.PerformClick()
                Dim sc = main.frmSearchCondition
                sc.cmb_Common1.SelectedItem = "SYST's"
                ' Setting SelectedItem in code does not raise SelectionChangeCommitted. Only a
                ' user's choice does, so the protected method is invoked to run the form's
                ' handler.
                GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                    .Invoke(sc.cmb_Common1, {EventArgs.Empty})
                Assert.True(sc.cmb_attribute2_1.Visible)
            End Using
        Finally
            Call New clsSQL().SQLExec("UPDATE TBL_MST_ATTRIBUTE SET ATTRIBUTE_NAME='" & old & "' WHERE ATTRIBUTE_KEY='3'")
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub NameMasterAddsNameAndSecondName()
        Dim main = SysStart()
        Try
            SysOpen(main, Function(m) m.btn_name)
            Dim frm = main.frmNameManager
            ' The SMD division shows the column used to choose a parent for second names.
            frm.cb_name.SelectedValue = "SMD"
            Assert.True(frm.dg_list.Columns("col_select_2nd").Visible)
            ' The empty second argument asks for the SEQ the new first-level name will get.
            Dim seq = getNameSeq("SMD", "").ToString()
            frm.txt_name.Text = "SYST診断"
            frm.btn_regist.PerformClick()
            Assert.Equal("SYST診断", Query("SELECT NAME FROM TBL_NAME WHERE NAME_DIV='SMD' AND SEQ=" & seq).Rows(0)(0))

            ' Second names are stored under NAME_DIV 'SMS', with the parent's SEQ followed by "01"
            ' for the first child. Parent SEQ 5 gives SEQ 501.
            SysClickCell(frm.dg_list, "col_select_2nd", "col_seq", seq)
            frm.txt_second_name.Text = "SYST部位"
            frm.btn_second_regist.PerformClick()
            Assert.Equal("SYST部位", Query("SELECT NAME FROM TBL_NAME WHERE NAME_DIV='SMS' AND SEQ=" & seq & "01").Rows(0)(0))

            Using answer As New ModalAnswerer()
                SysClickCell(frm.dg_list, "col_del", "col_seq", seq)
            End Using
            ' LIKE 'SYST%' covers both names, so deleting the parent must have removed its second
            ' name too.
            Assert.Equal(0, SysCount("SELECT COUNT(*) FROM TBL_NAME WHERE NAME LIKE 'SYST%'"))
        Finally
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub JournalListsAndClearsLog()
        Dim main = SysStart()
        Try
            ' outLog writes a log row. The grid's first row must be this entry.
            outLog("syst", "ログイン", "")
            SysOpen(main, Function(m) m.btn_journal)
            Dim frm = main.frmJournalManager
            Assert.Equal("syst", CStr(frm.dg_list.Rows(0).Cells("col_login_id").Value))
            Using answer As New ModalAnswerer()
                ' Clearing empties all of TBL_LOG, not only test rows. This is why the login test
                ' counts relative to a value read first.
                frm.btn_clear_log.PerformClick()
            End Using
            Assert.Equal(0, SysCount("SELECT COUNT(*) FROM TBL_LOG"))
            Assert.Equal("0件", frm.lbl_count.Text)
        Finally
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub OwnCompanyEditSavesNameAndLogo()
        Dim main = SysStart()
        Dim old = Query("SELECT COMPANY_NAME FROM TBL_MST_COMPANY").Rows(0)(0).ToString()
        Dim png = IO.Path.Combine(IO.Path.GetTempPath(), "syst_logo.png")
        ' An 8x8 PNG written to the temp folder serves as the logo file.
        Using bmp As New Drawing.Bitmap(8, 8)
            bmp.Save(png, Drawing.Imaging.ImageFormat.Png)
        End Using
        Try
            SysOpen(main, Function(m) m.btn_own)
            Dim frm = main.frmOwnCompany
            Assert.Equal(old, frm.txt_company.Text)
            frm.btn_edit.PerformClick()
            frm.txt_company.Text = "SYST工務店"
            ' The field a file chooser would fill is set directly.
            frm.src_logo_file_name = png
            ' Saving stores only the file name in ROGO_FILE_NAME. It copies the file to the
            ' MyCompany folder of the SybeRio share on SERVER_NAME.
            frm.btn_modify.PerformClick()
            Dim row = Query("SELECT * FROM TBL_MST_COMPANY").Rows(0)
            Assert.Equal("SYST工務店", row("COMPANY_NAME"))
            Assert.Equal("syst_logo.png", row("ROGO_FILE_NAME"))
            Assert.True(IO.File.Exists("\\" & SERVER_NAME & "\SybeRio\MyCompany\syst_logo.png"))
            Assert.False(frm.txt_company.Enabled)
        Finally
            ' Puts back the old name and clears the logo name. The copied file stays on the share.
            Call New clsSQL().SQLExec("UPDATE TBL_MST_COMPANY SET COMPANY_NAME='" & old & "', ROGO_FILE_NAME=''")
            IO.File.Delete(png)
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub ZipDictionaryImportsLooksUpAndDeletesPrefecture()
        Dim main = SysStart()
        Dim csv = IO.Path.Combine(IO.Path.GetTempPath(), "syst_ken.csv")
        ' Two rows in the layout of the postal-code CSV, encoded as Shift-JIS, both for one
        ' prefecture.
        IO.File.WriteAllText(csv, "47999,""907  "",""9079991"",""ｵｷﾅﾜｹﾝ"",""ｼｹﾝｼ"",""ｲｶﾆｹｲｻｲｶﾞﾅｲﾊﾞｱｲ"",""沖縄県"",""試験市"",""以下に掲載がない場合"",0,0,0,0,0,0" & vbCrLf &
                                  "47999,""907  "",""9079992"",""ｵｷﾅﾜｹﾝ"",""ｼｹﾝｼ"",""ｺｳ"",""沖縄県"",""試験市"",""甲町"",0,0,0,0,0,0" & vbCrLf, Text.Encoding.GetEncoding(932))
        Try
            SysOpen(main, Function(m) m.btn_zip)
            Dim frm = main.frmZipManager
            ' A prefecture's checkbox is enabled only while that prefecture has rows in
            ' TBL_MST_ADDRESS.
            Dim okinawa = frm.grp_todoufuken.Controls.OfType(Of CheckBox)().First(Function(c) c.Text = "沖縄県")
            frm.txt_filename.Text = csv
            frm.btn_regist.PerformClick()
            Assert.Equal(2, SysCount("SELECT COUNT(*) FROM TBL_MST_ADDRESS WHERE TODOUFUKEN='沖縄県'"))
            Assert.True(okinawa.Enabled)

            ' the [〒] button of a form fills the address
            SysOpen(main, Function(m) m.btn_own)
            main.frmOwnCompany.btn_edit.PerformClick()
            ' 907 and 9992 together match the second CSV row. The address shown joins prefecture,
            ' city and town without spaces.
            main.frmOwnCompany.txt_zip_top.Text = "907"
            main.frmOwnCompany.txt_zip_bottom.Text = "9992"
            main.frmOwnCompany.btn_zip_search.PerformClick()
            Assert.Equal("沖縄県試験市甲町", main.frmOwnCompany.txt_address1.Text)
            ' Cancel drops the edit, so the company row stays as it was.
            main.frmOwnCompany.btn_cancel.PerformClick()

            SysOpen(main, Function(m) m.btn_zip)
            ' Ticking the prefecture selects its rows for the delete.
            okinawa.Checked = True
            Using answer As New ModalAnswerer()
                frm.btn_delete.PerformClick()
                ' a delete that worked (-1 from the library) shows no error
                Assert.DoesNotContain("住所・郵便番号削除エラー", answer.Messages)
            End Using
            Assert.Equal(0, SysCount("SELECT COUNT(*) FROM TBL_MST_ADDRESS WHERE TODOUFUKEN='沖縄県'"))
            Assert.False(okinawa.Enabled)
        Finally
            IO.File.Delete(csv)
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub MasterScreensRefuseMissingInputWithMessages()
        Dim main = SysStart()
        Try
            ' A single answerer records every box in order. Assert.Equal then checks the exact
            ' sequence and that there are exactly six.
            Using answer As New ModalAnswerer()
                SysOpen(main, Function(m) m.btn_group)
                main.frmGroupManager.btn_regist.PerformClick()
                SysOpen(main, Function(m) m.btn_person)
                main.frmCharge_info.btn_regist.PerformClick()
                SysOpen(main, Function(m) m.btn_rank)
                ' Updating with no rank chosen from the list is refused.
                main.frmRankManager.btn_update.PerformClick()
                SysOpen(main, Function(m) m.btn_name)
                main.frmNameManager.btn_regist.PerformClick()
                SysOpen(main, Function(m) m.btn_product)
                ' Text that is not a number. With maker, name and number also empty, the product
                ' screen gives four messages at once.
                main.frmProductManager.txt_edit_price.Text = "1万"
                main.frmProductManager.btn_regist.PerformClick()
                SysOpen(main, Function(m) m.btn_own)
                main.frmOwnCompany.btn_edit.PerformClick()
                ' Letters in the postal code make the save fail. Cancel then restores the stored
                ' value, which the final assertion checks.
                main.frmOwnCompany.txt_zip_top.Text = "ABC"
                main.frmOwnCompany.btn_modify.PerformClick()
                main.frmOwnCompany.btn_cancel.PerformClick()
                ' Messages that list several problems put each one on its own line with a trailing
                ' CrLf. The single-problem screens (group, rank, name) have none.
                Assert.Equal({"グループ名が入力されていません。",
                              "担当者名が入力されていません。" & vbCrLf & "グループを選択してください。" & vbCrLf,
                              "更新するランクを一覧から選択してください。",
                              "名称が入力されていません。",
                              "メーカーが入力されていません。" & vbCrLf & "商品名が入力されていません。" & vbCrLf & "品番が入力されていません。" & vbCrLf & "価格が正しくありません。" & vbCrLf,
                              "郵便番号が正しくありません。" & vbCrLf}, answer.Messages)
            End Using
            Assert.NotEqual("ABC", main.frmOwnCompany.txt_zip_top.Text)
        Finally
            SysEnd(main)
        End Try
    End Sub

    <Fact>
    Public Sub NewCodesAreMaximumPlusOne()
        UseTestDatabase()
        ' Every generator is MAX+1: a highest GROUP_CD of 12 gives 13. An empty table makes MAX
        ' NULL, so SysCount throws.
        Assert.Equal(SysCount("SELECT MAX(GROUP_CD) FROM TBL_MST_GROUP") + 1, getGroupCd())
        Assert.Equal(SysCount("SELECT MAX(PERSON_CD) FROM TBL_MST_PERSON") + 1, getPersonCd())
        Assert.Equal(SysCount("SELECT MAX(RANK_CD) FROM TBL_MST_RANK") + 1, getRankCd())
        Assert.Equal(SysCount("SELECT MAX(ORD) FROM TBL_MST_RANK") + 1, getRankORD())
        Assert.Equal(SysCount("SELECT MAX(RANK_CD) FROM TBL_MST_CUSTOMER_RANK") + 1, getCustomerRankCd())
        Assert.Equal(SysCount("SELECT MAX(ORD) FROM TBL_MST_CUSTOMER_RANK") + 1, getCustomerRankORD())
    End Sub

    <Fact>
    Public Sub RankMovesBeyondTheEndsChangeNothing()
        Dim main = SysStart()
        Try
            SysOpen(main, Function(m) m.btn_rank)
            Dim dg = main.frmRankManager.dg_list
            ' A string of RANK_CD:ORD pairs in code order, such as "1:1,2:2,3:3", compared before
            ' and after the clicks.
            Dim snapshot = Function() String.Join(",", Query("SELECT RANK_CD, ORD FROM TBL_MST_RANK ORDER BY RANK_CD").Rows.Cast(Of DataRow)().Select(Function(r) r(0) & ":" & r(1)))
            Dim before = snapshot()
            ' Moving the first rank up and the last rank down must each change nothing, so the two
            ' snapshots stay equal.
            SysClickCell(dg, "col_up", "col_rank_cd", CStr(dg.Rows(0).Cells("col_rank_cd").Value))
            SysClickCell(dg, "col_down", "col_rank_cd", CStr(dg.Rows(dg.Rows.Count - 1).Cells("col_rank_cd").Value))
            Assert.Equal(before, snapshot())
        Finally
            SysEnd(main)
        End Try
    End Sub
End Class
