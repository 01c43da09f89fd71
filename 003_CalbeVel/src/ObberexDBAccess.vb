' Holds a public import_proc_type string and two private code constants, "1" and "2".
Partial Public Class ObberexDBAccess
    Public import_proc_type As String

    Private Const IMPORT_PROC_TYPE_SKIP As String = "1"
    Private Const IMPORT_PROC_TYPE_OVERWRITE As String = "2"

End Class
