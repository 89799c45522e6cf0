' Drains commands from DirectGateway, taking one per DirectGatewayTimer tick, and turns each into
' a register write. The node name holds the register kind in its first two letters and the address
' in the text after them. The string value is recorded back on the gateway as a number, then
' written with a limit of 65535. General-register addresses are routed by checking them against
' six configured ranges.
Imports InterfacesAndClasses
Imports InterfacesAndClasses2
Imports System.Math

Partial Public Class RenleVexTS_Interface
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IInterface

#Region "DirectInterface"

    ''' <summary>
    ''' Nothing happens when GetOutCommand returns Nothing.
    ''' </summary>
    Private Sub DirectOut(ByVal sender As Object, ByVal e As EventArgs) Handles DirectGatewayTimer.Tick
        Dim Temp As DirectGateway.C_Command
        Dim b As Integer
        Dim Command As String

        Temp = DirectGateway.GetOutCommand
        If Not Temp Is Nothing Then
            ' CInt raises an exception for a StrValue that cannot be converted, before any
            ' register is written.
            DirectGateway.InNumValue(Temp.NodeName, CInt(Temp.StrValue))

            ' The prefix is upper-cased, so "gr12" and "GR12" match alike. Val stops at the first
            ' non-digit, so "IR7x" gives address 7 and a name with no digits gives 0.
            Command = Mid(Temp.NodeName, 1, 2).ToUpper
            If Command = "IP" Then
                WriteRegister(e_Regtype.Reg_IP, Val(Mid(Temp.NodeName, 3)), Temp.NumValue, 65535)
            ElseIf Command = "IR" Then
                WriteRegister(e_Regtype.Reg_IR, Val(Mid(Temp.NodeName, 3)), Temp.NumValue, 65535)
            ElseIf Command = "OR" Then
                WriteRegister(e_Regtype.Reg_OR, Val(Mid(Temp.NodeName, 3)), Temp.NumValue, 65535)
            ElseIf Command = "TR" Then
                WriteRegister(e_Regtype.Reg_TR, Val(Mid(Temp.NodeName, 3)), Temp.NumValue, 65535)
            ElseIf Command = "GR" Then
                ' Each range containing b gets its own write, so overlapping ranges write one
                ' address to several register types. An address that falls in no range is dropped.
                b = Val(Mid(Temp.NodeName, 3))
                If b >= GRStart And b <= GREnd Then WriteRegister(e_Regtype.Reg_GR, Val(Mid(Temp.NodeName, 3)), Temp.NumValue, 65535)
                If b >= GR2Start And b <= GR2End Then WriteRegister(e_Regtype.Reg_GR2, Val(Mid(Temp.NodeName, 3)), Temp.NumValue, 65535)
                If b >= GR3Start And b <= GR3End Then WriteRegister(e_Regtype.Reg_GR3, Val(Mid(Temp.NodeName, 3)), Temp.NumValue, 65535)
                If b >= GR4Start And b <= GR4End Then WriteRegister(e_Regtype.Reg_GR4, Val(Mid(Temp.NodeName, 3)), Temp.NumValue, 65535)
                If b >= GR5Start And b <= GR5End Then WriteRegister(e_Regtype.Reg_GR5, Val(Mid(Temp.NodeName, 3)), Temp.NumValue, 65535)
                If b >= GR6Start And b <= GR6End Then WriteRegister(e_Regtype.Reg_GR6, Val(Mid(Temp.NodeName, 3)), Temp.NumValue, 65535)
            End If
        End If
    End Sub


#End Region

    ''' <summary>
    ''' Members take values 0 to 10 in declared order, so Reg_IR is 6.
    ''' </summary>
    Enum e_Regtype
        NoReg
        Reg_OR
        Reg_TR
        Reg_GR
        Reg_GR2
        Reg_GR3
        Reg_IR
        Reg_GR4
        Reg_GR5
        Reg_GR6
        Reg_IP
    End Enum
    Private Class RegisterEntry
        Public Name As String
        Public RegType As e_Regtype
        Public Address As Integer
        Public Value As UShort
        Public Sub New(ByVal name As String, ByVal regType As e_Regtype, ByVal address As Integer, ByVal value As UShort)
            Me.Name = name
            Me.RegType = regType
            Me.Address = address
            Me.Value = value
        End Sub
    End Class
    Private Class ByteBuffer
        Public Data As Byte()
        Public Sub New(ByVal data As Byte())
            Me.Data = data
        End Sub
    End Class
#Region "Private variables1"

#End Region


End Class
