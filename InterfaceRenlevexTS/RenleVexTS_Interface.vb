' Declares the private state of a Windows Forms user control that implements IInterface. It holds
' the current unit, module and variant names, two lookup tables, a TCP client with its stream, and
' a UDP client with a connected flag. There are ten word blocks, byte and cycle counters, an input
' queue and an output queue, a receive thread and a send thread, and a set of broadcast lines.
' Every block repeats the same seven-field shape, so a layout change to one block must be made to
' all ten to keep them parallel.
Imports System.Net.Sockets

Imports InterfacesAndClasses

Imports InterfacesAndClasses2.ModuleFilter

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RenleVexTS_Interface
    Inherits System.Windows.Forms.UserControl
    Implements IInterface

    'Wird vom Windows Form-Designer benötigt.

    Private ActHouse_UnitName As String
    Private ActHouse_ModulName As String
    Private ActHouse_Variante As String

    ''' <summary>
    ''' Non-generic Hashtables store keys and values as Object, so every lookup result needs a cast
    ''' back to its real type.
    ''' </summary>
    Private CommandGuidTable As System.Collections.Hashtable
    Private ConnectionGuidTable As System.Collections.Hashtable

    ' Zuweisung aus dem IInterface
    '=============================
    Private IHByte As InterfacesAndClasses.HouseBaseAccess
    Private DGByte As InterfacesAndClasses.DirectGateway

    Private module_filter_gateway_name As String

    Private TcpLink As TcpClient
    Private TcpStream As NetworkStream
    Private UdpLinkClient As UdpClient
    Private UdpConnected As Boolean
    Private ReceiveTable As System.Collections.Hashtable

    ''' <summary>
    ''' Each block has one lock object for its input side and another for its output side. These
    ''' fields start as Nothing until assigned, and SyncLock on Nothing throws at run time.
    ''' </summary>
    Private Block1InLock As Object
    Private Block1OutLock As Object
    ''' <summary>
    ''' No array length is fixed here, so each word array is Nothing until it is created with a
    ''' size.
    ''' </summary>
    Private Block1InputWords As UShort()
    Private Block1OutputWords As UShort()
    Private Block1LastWords As UShort()
    Private Block1Changed As Boolean()
    Private Block1Active As Boolean

    Private Block2InLock As Object
    Private Block2OutLock As Object
    Private Block2InputWords As UShort()
    Private Block2OutputWords As UShort()
    Private Block2LastWords As UShort()
    Private Block2Changed As Boolean()
    Private Block2Active As Boolean

    Private Block3InLock As Object
    Private Block3OutLock As Object
    Private Block3InputWords As UShort()
    Private Block3OutputWords As UShort()
    Private Block3LastWords As UShort()
    Private Block3Changed As Boolean()
    Private Block3Active As Boolean

    Private Block4InLock As Object
    Private Block4OutLock As Object
    Private Block4InputWords As UShort()
    Private Block4OutputWords As UShort()
    Private Block4LastWords As UShort()
    Private Block4Changed As Boolean()
    Private Block4Active As Boolean

    Private Block5InLock As Object
    Private Block5OutLock As Object
    Private Block5InputWords As UShort()
    Private Block5OutputWords As UShort()
    Private Block5LastWords As UShort()
    Private Block5Changed As Boolean()
    Private Block5Active As Boolean

    Private Block6InLock As Object
    Private Block6OutLock As Object
    Private Block6InputWords As UShort()
    Private Block6OutputWords As UShort()
    Private Block6LastWords As UShort()
    Private Block6Changed As Boolean()
    Private Block6Active As Boolean

    Private Block7InLock As Object
    Private Block7OutLock As Object
    Private Block7InputWords As UShort()
    Private Block7OutputWords As UShort()
    Private Block7LastWords As UShort()
    Private Block7Changed As Boolean()
    Private Block7Active As Boolean

    Private Block8InLock As Object
    Private Block8OutLock As Object
    Private Block8InputWords As UShort()
    Private Block8OutputWords As UShort()
    Private Block8LastWords As UShort()
    Private Block8Changed As Boolean()
    Private Block8Active As Boolean

    Private Block9InLock As Object
    Private Block9OutLock As Object
    Private Block9InputWords As UShort()
    Private Block9OutputWords As UShort()
    Private Block9LastWords As UShort()
    Private Block9Changed As Boolean()
    Private Block9Active As Boolean

    Private Block10InLock As Object
    Private Block10OutLock As Object
    Private Block10InputWords As UShort()
    Private Block10OutputWords As UShort()
    Private Block10LastWords As UShort()
    Private Block10Changed As Boolean()
    Private Block10Active As Boolean

    ''' <summary>
    ''' These counters are declared as Long, which gives 64-bit room before they overflow.
    ''' </summary>
    Private BytesWritten As Long
    Private BytesRead As Long
    Private CycleCount As Long

    ''' <summary>
    ''' ArrayList items are typed as Object, so queued entries must be cast when they are taken out.
    ''' </summary>
    Private InputQueue As System.Collections.ArrayList
    Private OutputQueue As System.Collections.ArrayList

    ''' <summary>
    ''' Thread fields stay Nothing until a Thread is created and assigned to them.
    ''' </summary>
    Private ReceiveThread As System.Threading.Thread
    Private SendThread As System.Threading.Thread

    Private BroadcastLines As String()

End Class
