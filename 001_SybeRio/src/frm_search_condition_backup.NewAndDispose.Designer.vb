Partial Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    Public Sub New()
        load_flg = 0
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
