Imports System.Text

Namespace PDU.Encoder

    ''' <summary>
    ''' A short message to send, as the phone takes it in PDU mode (AT+CMGF=0, AT+CMGS): an
    ''' SMS-SUBMIT of GSM 03.40 in hex text. The service-centre part is "00" (the phone's own
    ''' centre), the message reference is left to the phone, the number is written in semi-octets
    ''' (international with "+"), the validity period is relative and the text is packed 7 bits per
    ''' character. Characters go in as their own codes below 128 (where the GSM default alphabet
    ''' differs, the gateway puts in the ASCII character whose code GSM gives the letter it means, as
    ''' "~" for ü); any other character goes in as "?".
    ''' </summary>
    Public Class SMS

        ''' <summary>
        ''' TP-DCS, the data coding scheme.
        ''' </summary>
        Public Enum ENUM_TP_DCS
            DefaultAlphabet = &H0
        End Enum

        ''' <summary>
        ''' TP-SRR, the status-report request bit of the first octet.
        ''' </summary>
        Public Enum ENUM_TP_SRI
            No_SMS_Report = &H0
            Request_SMS_Report = &H20
        End Enum

        ''' <summary>
        ''' TP-VP in relative form: &amp;HFF is 63 weeks, the longest.
        ''' </summary>
        Public Enum ENUM_TP_VALID_PERIOD
            Maximum = &HFF
        End Enum

        ''' <summary>
        ''' The user data header in hex, without its length octet; empty for none.
        ''' </summary>
        Public UDH As String = ""
        Public SMSCInfo As ENUM_TP_SRI = ENUM_TP_SRI.No_SMS_Report
        ''' <summary>
        ''' The number to send to.
        ''' </summary>
        Public Address As String = ""
        Public Coding As ENUM_TP_DCS = ENUM_TP_DCS.DefaultAlphabet
        Public Validity As ENUM_TP_VALID_PERIOD = ENUM_TP_VALID_PERIOD.Maximum
        Public Message As String = ""

        Public Function GetPDU() As String
            Return BuildPDU(UDH, Message)
        End Function

        ''' <summary>
        ''' The SMS-SUBMIT of Text with the user data header Header (hex, without its length octet).
        ''' </summary>
        Protected Function BuildPDU(ByVal Header As String, ByVal Text As String) As String
            Header = If(Header, "")
            Dim Pdu As New StringBuilder("00")
            ' TP-MTI submit (1) and TP-VPF relative (&H10), TP-UDHI (&H40) with a header.
            Dim FirstOctet As Integer = &H1 Or &H10 Or SMSCInfo
            If Header <> "" Then FirstOctet = FirstOctet Or &H40
            Pdu.Append(FirstOctet.ToString("X2"))
            Pdu.Append("00")
            Pdu.Append(EncodeAddress(Address))
            Pdu.Append("00")
            Pdu.Append(CInt(Coding).ToString("X2"))
            Pdu.Append(CInt(Validity).ToString("X2"))

            ' The header (with its length octet) is padded to a whole number of septets, and TP-UDL
            ' counts those septets too.
            Dim HeaderOctets As Integer = If(Header = "", 0, Header.Length \ 2 + 1)
            Dim HeaderSeptets As Integer = (HeaderOctets * 8 + 6) \ 7
            Dim Septets() As Byte = ToSeptets(If(Text, ""))
            Pdu.Append((HeaderSeptets + Septets.Length).ToString("X2"))
            If HeaderOctets > 0 Then Pdu.Append((HeaderOctets - 1).ToString("X2")).Append(Header.ToUpper)
            Pdu.Append(Pack7Bit(Septets, HeaderSeptets * 7 - HeaderOctets * 8))
            Return Pdu.ToString
        End Function

        ''' <summary>
        ''' Address length (digits), type of address (&amp;H91 international, &amp;H81 unknown) and
        ''' the digits in semi-octets, swapped in pairs and padded with F.
        ''' </summary>
        Private Shared Function EncodeAddress(ByVal Number As String) As String
            Dim Digits As String = Number.Trim
            Dim TypeOfAddress As Integer = &H81
            If Digits.StartsWith("+") Then
                TypeOfAddress = &H91
                Digits = Digits.Substring(1)
            End If
            Dim Result As New StringBuilder(Digits.Length.ToString("X2") & TypeOfAddress.ToString("X2"))
            If Digits.Length Mod 2 = 1 Then Digits &= "F"
            For i = 0 To Digits.Length - 2 Step 2
                Result.Append(Digits(i + 1)).Append(Digits(i))
            Next
            Return Result.ToString
        End Function

        Private Shared Function ToSeptets(ByVal Text As String) As Byte()
            Dim Septets(Text.Length - 1) As Byte
            For i = 0 To Text.Length - 1
                Dim Code As Integer = AscW(Text(i))
                Septets(i) = CByte(If(Code < 128, Code, AscW("?"c)))
            Next
            Return Septets
        End Function

        ''' <summary>
        ''' The septets packed least significant bit first after FillBits zero bits, in hex.
        ''' </summary>
        Private Shared Function Pack7Bit(ByVal Septets() As Byte, ByVal FillBits As Integer) As String
            Dim Octets((FillBits + Septets.Length * 7 + 7) \ 8 - 1) As Byte
            Dim Bit As Integer = FillBits
            For Each Septet In Septets
                For i = 0 To 6
                    If ((Septet >> i) And 1) = 1 Then Octets(Bit \ 8) = Octets(Bit \ 8) Or CByte(1 << (Bit Mod 8))
                    Bit += 1
                Next
            Next
            Return BitConverter.ToString(Octets).Replace("-", "")
        End Function

    End Class

    ''' <summary>
    ''' A text longer than one short message, sent as several SMS-SUBMITs of up to 153 characters
    ''' each, joined again by the receiving phone through the concatenation header (information
    ''' element 0: reference, number of parts, part number).
    ''' </summary>
    Public Class ConcatenatedShortMessage
        Inherits SMS

        Private Shared LastReference As Integer

        ''' <summary>
        ''' 160 septets less the 7 the concatenation header takes.
        ''' </summary>
        Private Const PartLength As Integer = 153

        Public Function GetAllSMS() As String()
            Dim Reference As Integer = Threading.Interlocked.Increment(LastReference) And &HFF
            Dim Count As Integer = Math.Max(1, (Message.Length + PartLength - 1) \ PartLength)
            Dim Parts(Count - 1) As String
            For i = 0 To Count - 1
                Dim Header As String = "0003" & Reference.ToString("X2") & Count.ToString("X2") & (i + 1).ToString("X2") & UDH
                Parts(i) = BuildPDU(Header, Mid(Message, i * PartLength + 1, PartLength))
            Next
            Return Parts
        End Function

    End Class

End Namespace
