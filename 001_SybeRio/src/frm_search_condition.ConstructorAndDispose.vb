' Sets state flags and search mode to zero and creates empty lists before InitializeComponent
' builds the controls, then releases designer components on disposal.
Partial Public Class frm_search_condition

    Inherits System.Windows.Forms.Form

    Public Sub New()
        load_flg = 0
        mSearchMode = 0
        mCustomerIdList = New System.Collections.ArrayList()
        mSearchConditionListEn = New System.Collections.ArrayList()
        mSearchConditionListJp = New System.Collections.ArrayList()
        mSearchConditionNoList = New System.Collections.ArrayList()
        mInitFlg = False
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, so managed components are
        ' left alone.
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub


End Class
