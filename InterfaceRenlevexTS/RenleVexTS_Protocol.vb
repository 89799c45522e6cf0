''' <summary>
''' The callback a module hands the interface with each register it registers: called with the
''' register type, the register number and the register's new value. Returns True when taken.
''' </summary>
Public Delegate Function RecDeleg(ByVal Registertype As RenleVexTS_Interface.e_Regtype, ByVal Address As Integer, ByVal Value As UInt16) As Boolean

''' <summary>
''' One register write command as WriteRegister builds it (telegram without STX, CRC and ETX),
''' waiting in Cmd_FIFO_IN for the send queue.
''' </summary>
Public Class StructFifo
    Public Data As Byte()

    Public Sub New(ByVal Data As Byte())
        Me.Data = Data
    End Sub
End Class

''' <summary>
''' One telegram (without STX, CRC and ETX) in the send queue of the TCP link.
''' </summary>
Public Class SendEntry
    Public Telegram As Byte()

    Public Sub New(ByVal Telegram As Byte())
        Me.Telegram = Telegram
    End Sub
End Class

''' <summary>
''' One register value received from the device, waiting to be handed to the modules that
''' registered it. Source is the key they registered under (block prefix and register number).
''' </summary>
Public Class QueueValues_Class
    Public Source As String
    Public Registertype As RenleVexTS_Interface.e_Regtype
    Public Address As Integer
    Public Value As UInt16

    Public Sub New(ByVal Source As String, ByVal Registertype As RenleVexTS_Interface.e_Regtype, ByVal Address As Integer, ByVal Value As UInt16)
        Me.Source = Source
        Me.Registertype = Registertype
        Me.Address = Address
        Me.Value = Value
    End Sub
End Class
