''' <summary>担当者情報クラス。</summary>
Public Class clsPerson
    ''' <summary>
    ''' Every backing field starts as an empty string, so a new instance reads "" rather than
    ''' Nothing until a value is assigned.
    ''' </summary>
    Private _person_cd As String = ""
    ''' <summary>
    ''' The properties are plain pass-through accessors, with no validation, trimming or change
    ''' notification.
    ''' </summary>
    Public Property person_cd() As String
        Get
            Return _person_cd
        End Get
        Set(ByVal value As String)
            _person_cd = value
        End Set
    End Property

    Private _person_name As String = ""
    Public Property person_name() As String
        Get
            Return _person_name
        End Get
        Set(ByVal value As String)
            _person_name = value
        End Set
    End Property

    Private _group_cd As String = ""
    Public Property group_cd() As String
        Get
            Return _group_cd
        End Get
        Set(ByVal value As String)
            _group_cd = value
        End Set
    End Property

    Private _group_name As String = ""
    Public Property group_name() As String
        Get
            Return _group_name
        End Get
        Set(ByVal value As String)
            _group_name = value
        End Set
    End Property

    Private _regist_no As String = ""
    Public Property regist_no() As String
        Get
            Return _regist_no
        End Get
        Set(ByVal value As String)
            _regist_no = value
        End Set
    End Property

End Class
