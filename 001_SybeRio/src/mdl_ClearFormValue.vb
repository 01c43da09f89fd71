''' <summary>
''' Resets the customer screens of a MainWindow by removing rows from the DataTables behind its
''' grids and blanking its text and combo boxes. clearCustomerInfo runs the common-field, family,
''' pet, introducer and history clears in turn. Each of those works on its own controls, so any of
''' them can also be called alone. Removing rows leaves the columns and the grid binding in place.
''' </summary>
Module mdl_ClearFormValue
    ''' <summary>
    ''' 顧客検索一覧をクリアする
    ''' </summary>
    Public Sub clearSearchList(ByRef formX As MainWindow)

        If Not formX.frmCustomerSearch.dg_search.DataSource Is Nothing Then
            ' The cast throws if the grid is bound to anything other than a DataTable, such as a
            ' DataView.
            Dim dt As DataTable = CType(formX.frmCustomerSearch.dg_search.DataSource, DataTable)
            If Not dt Is Nothing Then
                dt.Clear()
            End If
        End If
    End Sub
    ''' <summary>
    ''' 顧客情報のすべてをクリアする
    ''' </summary>
    Public Sub clearCustomerInfo(ByRef formX As MainWindow)

        Call clearCustomerCommon(formX)
        Call clearCustomerFamily(formX)
        Call clearCustomerPet(formX)
        Call clearCustomerIntroducer(formX)
        Call clearCustomerHistory(formX)

    End Sub
    ''' <summary>
    ''' 共通項目をクリア
    ''' </summary>
    Public Sub clearCustomerCommon(ByRef formX As MainWindow)
        Dim ctl As Windows.Forms.Control
        ' Only direct children of the group box are visited, so controls inside a nested panel
        ' keep their values, as do other control types such as check boxes.
        For Each ctl In formX.frmCustomerInfo.grp_customer.Controls
            If TypeOf ctl Is Windows.Forms.TextBox Then
                ctl.Text = ""
            End If
            If TypeOf ctl Is Windows.Forms.ComboBox Then
                ctl.Text = ""
            End If
        Next

        For Each ctl In formX.frmCustomerInfo.grp_house.Controls
            If TypeOf ctl Is Windows.Forms.TextBox Then
                ctl.Text = ""
            End If
            If TypeOf ctl Is Windows.Forms.ComboBox Then
                ctl.Text = ""
            End If
        Next

    End Sub

    Public Sub clearCustomerFamily(ByRef formX As MainWindow)

        ' An unbound grid gives Nothing here, which the check below skips, while a source of any
        ' other type throws.
        Dim dtFamily As DataTable = CType(formX.frmCustomerInfo.dg_family.DataSource, DataTable)
        If Not IsNothing(dtFamily) Then
            dtFamily.Clear()
        End If
    End Sub

    Public Sub clearCustomerPet(ByRef formX As MainWindow)

        Dim dtPet As DataTable = CType(formX.frmCustomerInfo.dg_pet.DataSource, DataTable)
        If Not IsNothing(dtPet) Then
            dtPet.Clear()
        End If
    End Sub

    Public Sub clearCustomerIntroducer(ByRef formX As MainWindow)

        Dim dtIntro As DataTable = CType(formX.frmCustomerInfo.dg_intro.DataSource, DataTable)
        If Not IsNothing(dtIntro) Then
            dtIntro.Clear()
        End If
    End Sub

    Public Sub clearCustomerHistory(ByRef formX As MainWindow)

        Dim dtHistory As DataTable = CType(formX.frmCustomerInfo.dg_history.DataSource, DataTable)
        If Not IsNothing(dtHistory) Then
            dtHistory.Clear()
        End If
    End Sub


End Module
