' Starts the control's communication: Start builds a settings reader from the given path, creates
' the gateway on it, then sets up the link named by the interface type. For "TCP/IP" it connects a
' TCP client, opens a UDP client on the receive port and starts two background listener threads.
' It then starts four timers and a file watcher on the gateway's in-queue folder. Each step
' depends on the one before, and errors go to the shared error pointer.
Imports System.Math
Imports System.Net.Sockets
Imports System.Threading
Imports System.IO
Imports Rappo.WP34NP
Imports InterfacesAndClasses
Imports InterfacesAndClasses2.ModuleFilter
Imports System.IO.Ports
Imports Microsoft.VisualBasic

Partial Public Class RenleVexTS_Interface
    Inherits System.Windows.Forms.UserControl

    Implements InterfacesAndClasses2.ModuleFilter.IInterface

    Private HouseBaseAccess As InterfacesAndClasses.HouseBaseAccess

#Region "Shared Variables (Static)"
    'Static Variables that are the same in every class
    Private Shared ErrPointer As New ErrorPointer("Renlevex TS Interface", "Ein Fehler ist aufgetreten")
#End Region


#Region "Start"
    Public Sub Start(ByVal HouseBasePath As String, ByVal InterfaceType As String) Implements IInterface.Start
        Try
            ErrPointer.Start()

            ' Every later step reads settings through this object, so it must exist before the
            ' gateway and InitInterfaceType.
            HouseBaseAccess = New HouseBaseAccess(HouseBasePath)

            'Aus technischen Gründen wird der DirectGateway erst in Start initialisiert.
            DirectGateway = New InterfacesAndClasses.DirectGateway(HouseBaseAccess)

            InitInterfaceType(InterfaceType)

        Catch ex As Exception
            ErrPointer.RaiseError("Bei der Ausführung des Moduls ist ein Fehler aufgetreten", Err.Number, ex.ToString, ex.Source)
        End Try

    End Sub
    Private Sub StartTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles StartTimer.Tick
    End Sub
    Private Sub InitInterfaceType(ByVal InterfaceType As String)
        Try
            ' Matching is exact and case-sensitive. Any other value, including "RS232", opens no
            ' connection here but still starts the timers and watcher.
            Select Case InterfaceType
                Case "TCP/IP".ToUpper

                    TxPort.Text = HouseBaseAccess.ReadText("TCP-IP-Adresse", "") & "  " &
                        Val(HouseBaseAccess.ReadText("Port Senden", ""))

                    TcpClient = New System.Net.Sockets.TcpClient
                    ' If the connect throws, the catch below skips all the timer and watcher
                    ' setup.
                    TcpClient.Connect(HouseBaseAccess.ReadText("TCP-IP-Adresse", ""),
                                      Val(HouseBaseAccess.ReadText("Port Senden", "")))

                    NetworkStream = TcpClient.GetStream

                    ' An empty setting gives Val 0, which lets the system choose a free local
                    ' port.
                    UdpClient = New UdpClient(CInt(Val(HouseBaseAccess.ReadText("Port Empfangen", ""))))

                    ThreadTCPListen = New Thread(AddressOf GetDataFromSimulation)
                    ' Background threads do not keep the process alive after the form closes.
                    ThreadTCPListen.IsBackground = True
                    ThreadTCPListen.Start()

                    ThreadUDPClientListen = New Thread(AddressOf BCCommunication)
                    ThreadUDPClientListen.IsBackground = True
                    ThreadUDPClientListen.Start()

                Case "RS232".ToUpper

            End Select

            ' Intervals are in milliseconds, so the request timer fires twice a second.
            RequestTimer.Interval = 500
            RequestTimer.Start()

            DisplayTimer.Interval = 1000
            DisplayTimer.Start()

            InQueueTimer.Interval = 100
            InQueueTimer.Start()

            DirectGatewayTimer.Interval = 2000
            DirectGatewayTimer.Start()

            ' Relies on Start having created DirectGateway before this call.
            DG_FileSystemWatcher.Path = DirectGateway.GetInQueuePath
            DG_FileSystemWatcher.EnableRaisingEvents = True

        Catch ex As Exception
            ErrPointer.RaiseError("Bei der Ausführung des Moduls ist ein Fehler aufgetreten", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    Private DirectGateway As InterfacesAndClasses.DirectGateway


#Region "Kommunikationsschnittstelle"
    Dim TcpClient As TcpClient
    Dim NetworkStream As NetworkStream
    Dim UdpClient As UdpClient

    Dim ThreadTCPListen As Thread
    Dim ThreadUDPClientListen As Thread

#End Region
#End Region

End Class
