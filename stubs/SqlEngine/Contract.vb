' SQL Server stand-in (stubs/SqlServer): the types that join the TDS front end (Tds*.vb, Program.vb)
' to the engine that runs T-SQL on SQLite (Engine*.vb, Dialect*.vb).  Not SQL Server; a small
' working replacement so that the suite's database code runs on this machine.

''' <summary>The SQL Server type a result column or parameter carries.</summary>
Public Enum SqlType
    Int
    BigInt
    SmallInt
    TinyInt
    Bit
    [Decimal]
    Money
    Float
    Real
    DateTime
    VarChar
    NVarChar
    [Char]
    NChar
    Text
    NText
    VarBinary
End Enum

Public Class ColumnInfo
    Public Name As String
    Public Type As SqlType
    Public Length As Integer = 8000     ' character length for (n)varchar/(n)char; 0 = max
    Public Precision As Byte = 18
    Public Scale As Byte = 0
    Public Nullable As Boolean = True
End Class

Public Class SqlParam
    Public Name As String               ' with the leading @
    Public Type As SqlType
    Public Value As Object              ' DBNull.Value for NULL
End Class

Public Class SqlError
    Public Number As Integer
    Public State As Byte = 1
    Public Severity As Byte = 16
    Public Message As String
    Public LineNumber As Integer = 1
    Public Sub New(number As Integer, severity As Byte, message As String)
        Me.Number = number : Me.Severity = severity : Me.Message = message
    End Sub
End Class

''' <summary>What one statement of a batch gave back, in order.</summary>
Public Class StatementResult
    Public Columns As List(Of ColumnInfo)           ' Nothing when the statement returns no rows
    Public Rows As New List(Of Object())            ' values: Integer, Long, Short, Byte, Boolean, Decimal, Double, Single, Date, String, Byte(), DBNull
    Public RowCount As Integer = -1                 ' rows affected or returned; -1 when it has no count
    Public [Error] As SqlError                      ' Nothing when it ran
    Public NewDatabase As String                    ' set when USE (or login) changed the database
End Class

''' <summary>The engine: one per server, owning the data folder (master and one SQLite file a database).</summary>
Public Interface ISqlEngine
    ''' <summary>Checks a sign-in. integrated = Windows sign-in (accepted without a check). Returns Nothing and the session, or the error (18456 for a failed SQL login, 4060 for a database it cannot open).</summary>
    Function Login(user As String, password As String, integrated As Boolean, database As String, ByRef session As ISqlSession) As SqlError
End Interface

''' <summary>One connection's state: current database, open transaction, locks held.</summary>
Public Interface ISqlSession
    ReadOnly Property Database As String
    ReadOnly Property UserName As String
    ''' <summary>Runs a batch (several statements, with or without separators); params from sp_executesql.</summary>
    Function Execute(sql As String, params As List(Of SqlParam)) As List(Of StatementResult)
    ReadOnly Property InTransaction As Boolean
    ''' <summary>Transaction-manager requests (SqlClient's BeginTransaction/Commit/Rollback).</summary>
    Sub BeginTransaction()
    Sub Commit()
    Sub Rollback()
    ''' <summary>Attention: stop what runs now, if anything.</summary>
    Sub Cancel()
    ''' <summary>Connection closed: roll back and release the locks.</summary>
    Sub Close()
End Interface
