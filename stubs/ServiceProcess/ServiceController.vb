' STAND-IN for the Windows service control manager, which Mono on Linux does not have
' (System.ServiceProcess.ServiceController.Status throws NotImplementedException there). Setup
' references this library only when it is not built on Windows. A SQL Server service
' MSSQL$<instance> is Running when that instance answers the SQL Browser query on UDP
' 127.0.0.1:1434, and Stopped when it does not.
Imports System.Net
Imports System.Net.Sockets
Imports System.ServiceProcess
Imports System.Text

Namespace Global.ServiceProcess
    Public Class ServiceController
        Private ReadOnly serviceName As String

        Public Sub New(name As String)
            serviceName = name
        End Sub

        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                Dim instance = serviceName.Substring(serviceName.IndexOf("$"c) + 1)
                Using udp As New UdpClient()
                    udp.Client.ReceiveTimeout = 1000
                    Dim request = Encoding.ASCII.GetBytes(Chr(4) & instance & Chr(0))
                    Try
                        udp.Send(request, request.Length, New IPEndPoint(IPAddress.Loopback, 1434))
                        Dim from As New IPEndPoint(IPAddress.Any, 0)
                        If udp.Receive(from)(0) = 5 Then Return ServiceControllerStatus.Running
                    Catch ex As SocketException
                    End Try
                End Using
                Return ServiceControllerStatus.Stopped
            End Get
        End Property
    End Class
End Namespace
