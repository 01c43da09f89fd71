' Stand-in for Microsoft.SqlServer.Management.Smo.Wmi (SMO WMI service control): the local machine's only
' SQL Server service is MSSQL$SQLEXPRESS, the SQL Server stand-in (stubs/SqlServer). It counts as Running
' while the stand-in answers SQL Server Browser requests for SQLEXPRESS on UDP 1434. Stop and Start send the
' stand-in its service-control datagram there (0xF0/0xF1 + instance): stopped, it ends every client session and
' takes no new connection until started again.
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
        Send(&HF0)
    End Sub

    Public Sub Start()
        Send(&HF1)
    End Sub

    Public Sub Refresh()
        state = If(BrowserAnswers(), ServiceState.Running, ServiceState.Stopped)
    End Sub

    Private Sub Send(ByVal code As Byte)
        Using udp As New UdpClient()
            Dim req As Byte() = Encoding.ASCII.GetBytes(Chr(0) & instance & Chr(0))
            req(0) = code
            udp.Send(req, req.Length, New IPEndPoint(IPAddress.Loopback, 1434))
        End Using
    End Sub

    ' SQL Server Resolution Protocol: CLNT_UCAST_INST (0x04) + instance name; the answer is SVR_RESP (0x05).
    Private Function BrowserAnswers() As Boolean
        Try
            Using udp As New UdpClient()
                udp.Client.ReceiveTimeout = 250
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
