''' <summary>
''' Dialog for entering or editing one water-equipment diagnosis: its date, the person responsible,
''' a two-level classification and free-text contents. On load it fills the date, person and
''' top-level lists, then binds the second-level list to the appliances of the selected top class.
''' That second list is rebuilt again whenever the user commits a new top-level choice. If the
''' caller set a sequence number before showing the form, the stored record is read and copied into
''' the controls. Register only checks that the required fields are filled and closes with OK;
''' nothing here writes to the database.
''' </summary>
Public Class frm_water

    Public select_customer_cd As String
    Public select_house_cd As String
    ''' <summary>
    ''' Set by the opener before Load. An empty string, or Nothing (which VB compares equal to ""),
    ''' means a new entry; any other value makes Load read the stored diagnosis for these three
    ''' keys.
    ''' </summary>
    Public select_sequence_num As String

    Private Sub frm_water_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim common As clsCommonName = New clsCommonName
            Dim single_value As String
            Dim ds As DataSet

            'コンボボックス:年をセット（現在年+5～1900）
            cmb_year.Items.Clear()
            ' Years are added newest first, counting down from the current year plus ADD_YEAR to
            ' START_YEAR.
            For cnt As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_year.Items.Add(cnt)
            Next
            cmb_year.Text = Now.Year '現在年月日をセット
            single_value = Now.Month
            ' Month and day are padded to two digits, so 3 becomes "03".
            cmb_month.Text = single_value.PadLeft(2, "0")
            single_value = Now.Day
            cmb_day.Text = single_value.PadLeft(2, "0")

            '担当者名
            cmb_person.DataSource = getPersonList.Tables(0)
            cmb_person.DisplayMember = "NAME"
            cmb_person.ValueMember = "PERSON_CD"

            '診断項目１：大分類コンボセット
            ds = common.getWaterDiagnosis()
            '第1分類の設定
            cmb_div1.DataSource = ds.Tables(0)
            cmb_div1.DisplayMember = "NAME"
            cmb_div1.ValueMember = "SEQ"

            '第1商品コンボボックスをセット
            If 0 < ds.Tables(0).Rows.Count Then
                '水機器の情報を取得
                Dim ds_ware As DataSet
                ' The second list is seeded from the first row's SEQ because that row is the top
                ' class shown by default. With no top-level rows, cmb_div2 stays unbound.
                ds_ware = common.getWaterAppliance(ds.Tables(0).Rows(0).Item("SEQ"))

                cmb_div2.DataSource = ds_ware.Tables(0)
                '表示項目をセット
                cmb_div2.DisplayMember = "NAME"
                cmb_div2.ValueMember = "SEQ"
            End If

            '更新時
            If "" <> select_sequence_num Then

                '診断情報テーブルから再度情報を取得する
                Dim ds_diagnosis_info As DataSet = selectDiagnosisInfo(select_customer_cd, select_house_cd, select_sequence_num)

                '存在する場合
                If 0 <> ds_diagnosis_info.Tables(0).Rows.Count Then

                    '診断日かセット
                    splitDate(convertDBNull(ds_diagnosis_info.Tables(0).Rows(0).Item("DIAGNOSIS_DATE")), cmb_year.Text, cmb_month.Text, cmb_day.Text)
                    If Not IsDBNull(ds_diagnosis_info.Tables(0).Rows(0).Item("DIAGNOSIS_PERSON")) Then
                        cmb_person.Text = ds_diagnosis_info.Tables(0).Rows(0).Item("DIAGNOSIS_PERSON")
                    Else
                        cmb_person.Text = ""
                    End If
                    If Not IsDBNull(ds_diagnosis_info.Tables(0).Rows(0).Item("TOP_CLASS")) Then
                        ' The top class must be set before the rebuild, so the SelectedValue read
                        ' on the next line is the stored class. The BOTTOM_CLASS text is then
                        ' matched against the rebuilt list.
                        cmb_div1.Text = ds_diagnosis_info.Tables(0).Rows(0).Item("TOP_CLASS")

                        '第1商品コンボボックスをセット
                        Dim ds_ware As DataSet = common.getWaterAppliance(cmb_div1.SelectedValue)
                        cmb_div2.DataSource = ds_ware.Tables(0)
                        '表示項目をセット
                        cmb_div2.DisplayMember = "NAME"
                        cmb_div2.ValueMember = "SEQ"
                    Else
                        cmb_div1.Text = ""
                    End If

                    If Not IsDBNull(ds_diagnosis_info.Tables(0).Rows(0).Item("BOTTOM_CLASS")) Then
                        cmb_div2.Text = ds_diagnosis_info.Tables(0).Rows(0).Item("BOTTOM_CLASS")
                    Else
                        cmb_div2.Text = ""
                    End If

                    If Not IsDBNull(ds_diagnosis_info.Tables(0).Rows(0).Item("CONTENTS")) Then
                        txt_contents.Text = ds_diagnosis_info.Tables(0).Rows(0).Item("CONTENTS")
                    Else
                        txt_contents.Text = ""
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any load failure logs the message and stack trace, shows error 90001, and End stops
            ' the whole application rather than just this form.
            Dim log As clsLog = New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click

        Try
            Dim errmsg As String = ""

            ' Messages accumulate, so every missing field is reported in one dialog instead of one
            ' at a time.
            If cmb_year.Text = "" Or cmb_month.Text = "" Or cmb_day.Text = "" Then
                errmsg = "診断日を入力してください。" & vbCrLf
            End If

            If cmb_person.Text = "" Then
                errmsg = errmsg & "診断担当者を選択してください。" & vbCrLf
            End If

            If cmb_div1.Text = "" Then
                errmsg = errmsg & "診断項目1を入力してください。" & vbCrLf
            End If
            If cmb_div2.Text = "" Then
                errmsg = errmsg & "診断項目2を入力してください。" & vbCrLf
            End If

            'エラー情報が存在する場合
            If errmsg <> "" Then
                ErrMsgDialog(errmsg)
                Exit Sub
            End If

            ' Setting DialogResult closes a form shown modally and hands OK back to its opener.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim log As clsLog = New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' Cancel closes the dialog without any validation.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user's choice and not when Load assigns Text. This
    ''' is why Load rebuilds cmb_div2 itself.
    ''' </summary>
    Private Sub cmb_div1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_div1.SelectionChangeCommitted
        Try
            Dim common As clsCommonName = New clsCommonName

            '第1商品コンボボックスをセット
            Dim ds_ware As DataSet = common.getWaterAppliance(cmb_div1.SelectedValue)
            cmb_div2.DataSource = ds_ware.Tables(0)
            '表示項目をセット
            cmb_div2.DisplayMember = "NAME"
            cmb_div2.ValueMember = "SEQ"
        Catch ex As Exception
            Dim log As clsLog = New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub
End Class
