Imports System.Text

Namespace PDU.Decoder

    ''' <summary>
    ''' What all received PDUs share (GSM 03.40, as the phone lists them in PDU mode: hex text
    ''' beginning with the service-centre part).
    ''' </summary>
    Public Class SMSBase

        ''' <summary>
        ''' TP-MTI of a message the phone received; the other kinds come back as their TP-MTI value
        ''' (1 submit report, 2 status report).
        ''' </summary>
        Public Enum SMSType
            SMS_RECEIVED = 0
        End Enum

        Public Shared Function GetSMSType(ByVal Pdu As String) As SMSType
            Dim Octets() As Byte = FromHex(Pdu)
            Return CType(Octets(Octets(0) + 1) And &H3, SMSType)
        End Function

        ''' <summary>
        ''' The text of Septets characters packed 7 bits each, least significant bit first, in the
        ''' hex text UserData; each character is the septet's own code.
        ''' </summary>
        Public Shared Function Decode7Bit(ByVal UserData As String, ByVal Septets As Integer) As String
            Dim Octets() As Byte = FromHex(UserData)
            Dim Text As New StringBuilder
            For k = 0 To Septets - 1
                Dim Bit As Integer = k * 7
                Dim Value As Integer = Octets(Bit \ 8) >> (Bit Mod 8)
                If Bit Mod 8 > 1 Then Value = Value Or (CInt(Octets(Bit \ 8 + 1)) << (8 - Bit Mod 8))
                Text.Append(ChrW(Value And &H7F))
            Next
            Return Text.ToString
        End Function

        Protected Shared Function FromHex(ByVal Hex As String) As Byte()
            Dim Octets(Hex.Length \ 2 - 1) As Byte
            For i = 0 To Octets.Length - 1
                Octets(i) = Convert.ToByte(Hex.Substring(i * 2, 2), 16)
            Next
            Return Octets
        End Function

    End Class

    ''' <summary>
    ''' A received message (SMS-DELIVER): its sender and its user data.
    ''' </summary>
    Public Class SMS_RECEIVED
        Inherits SMSBase

        ''' <summary>
        ''' The sender's number ("+" first when international), or its name when the sender is
        ''' alphanumeric.
        ''' </summary>
        Public SrcAddressValue As String
        ''' <summary>
        ''' TP-UD, the user data in hex.
        ''' </summary>
        Public TP_UD As String
        ''' <summary>
        ''' TP-UDL, the user data length (septets in the default alphabet).
        ''' </summary>
        Public TP_UDL As Integer

        Public Sub New(ByVal Pdu As String)
            Dim Octets() As Byte = FromHex(Pdu)
            ' Service-centre part, then the first octet.
            Dim Position As Integer = Octets(0) + 2
            ' TP-OA: number of digits, type of address, the digits in semi-octets.
            Dim Digits As Integer = Octets(Position)
            Dim TypeOfAddress As Integer = Octets(Position + 1)
            Dim AddressOctets As Integer = (Digits + 1) \ 2
            Dim Address As String = Pdu.Substring((Position + 2) * 2, AddressOctets * 2)
            If ((TypeOfAddress >> 4) And &H7) = &H5 Then
                SrcAddressValue = Decode7Bit(Address, Digits * 4 \ 7)
            Else
                Dim Number As New StringBuilder(If(((TypeOfAddress >> 4) And &H7) = &H1, "+", ""))
                For i = 0 To Address.Length - 2 Step 2
                    Number.Append(Address(i + 1)).Append(Address(i))
                Next
                SrcAddressValue = Number.ToString.TrimEnd("F"c, "f"c)
            End If
            ' TP-PID, TP-DCS and the 7 octets of TP-SCTS.
            Position += 2 + AddressOctets + 1 + 1 + 7
            TP_UDL = Octets(Position)
            TP_UD = Pdu.Substring((Position + 1) * 2)
        End Sub

    End Class

End Namespace
