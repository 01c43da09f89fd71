' Stand-in for Microsoft.SqlServer.Management.Smo.Wmi (SMO WMI service control): the local machine's only
' SQL Server service is MSSQL$SQLEXPRESS, the SQL Server stand-in (stubs/SqlServer). It counts as Running
' while the stand-in answers SQL Server Browser requests for SQLEXPRESS on UDP 1434 and was not stopped here.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Enum ServiceState
    Unknown = 0
    Stopped = 1
    Running = 4
End Enum

Public Enum ServiceStartMode
    Auto = 2
    Manual = 3
    Disabled = 4
End Enum

Public Class ManagedComputer
    Public ReadOnly Property Services As New ServiceCollection
End Class

Public Class ServiceCollection
    Default Public ReadOnly Property Item(ByVal name As String) As Service
        Get
            If String.Equals(name, "MSSQL$SQLEXPRESS", StringComparison.OrdinalIgnoreCase) Then Return New Service("SQLEXPRESS")
            Return Nothing
        End Get
    End Property
End Class

Public Class Service
    ' Stop/Start act on the service for the whole process, as a real service's state is shared.
    Private Shared stoppedHere As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly instance As String
    Private state As ServiceState

    Friend Sub New(ByVal instanceName As String)
        instance = instanceName
        Refresh()
    End Sub

    Public ReadOnly Property StartMode As ServiceStartMode
        Get
            Return ServiceStartMode.Auto
        End Get
    End Property

    Public ReadOnly Property ServiceState As ServiceState
        Get
            Return state
        End Get
    End Property

    Public Sub [Stop]()
        SyncLock stoppedHere
            stoppedHere.Add(instance)
        End SyncLock
    End Sub

    Public Sub Start()
        SyncLock stoppedHere
            stoppedHere.Remove(instance)
        End SyncLock
    End Sub

    Public Sub Refresh()
        Dim stopped As Boolean
        SyncLock stoppedHere
            stopped = stoppedHere.Contains(instance)
        End SyncLock
        state = If(Not stopped AndAlso BrowserAnswers(), ServiceState.Running, ServiceState.Stopped)
    End Sub

    ' SQL Server Resolution Protocol: CLNT_UCAST_INST (0x04) + instance name; the answer is SVR_RESP (0x05).
    Private Function BrowserAnswers() As Boolean
        Try
            Using udp As New UdpClient()
                udp.Client.ReceiveTimeout = 1000
                Dim req As Byte() = Encoding.ASCII.GetBytes(Chr(4) & instance & Chr(0))
                udp.Send(req, req.Length, New IPEndPoint(IPAddress.Loopback, 1434))
                Dim from As New IPEndPoint(IPAddress.Any, 0)
                Dim resp As Byte() = udp.Receive(from)
                Return resp.Length > 3 AndAlso resp(0) = 5
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function
End Class
