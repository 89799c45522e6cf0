Imports System.Reflection
Imports eHomeServer
Imports eHomeServer.PDU.Decoder
Imports InterfacesAndClasses

''' <summary>
''' The PDU-mode phone gateway: what it queues for the phone to send a text (GSM 03.40 SMS-SUBMIT:
''' semi-octet numbers, 7-bit packed text), and how it reads a received PDU. No phone is on the
''' serial port, so the commands stay queued.
''' </summary>
<Collection("X display")>
Public Class PduTests
    Inherits GatewayTest

    ''' <summary>
    ''' Sends Text to +46708251358 as the gateway does and gives the queued AT+CMGS commands, each
    ''' with the PDU after it.
    ''' </summary>
    Private Function Send(ByVal Text As String) As List(Of Tuple(Of String, String))
        Dim Gateway = Add(New eHomeServer_HandyGateway_StdPDU)
        Gateway.Start()
        Dim Kind = GetType(eHomeServer_HandyGateway_StdPDU)
        Kind.GetMethod("SendePDU", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Gateway, {"+46708251358", Text})
        Dim Buffer = CType(Kind.GetField("SendBuffer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Gateway), ArrayList).Cast(Of String)().ToList()
        Return Enumerable.Range(0, Buffer.Count).Where(Function(i) Buffer(i).StartsWith("AT+CMGS=")).
            Select(Function(i) Tuple.Create(Buffer(i), Buffer(i + 1))).ToList()
    End Function

    <Fact>
    Public Sub AShortTextIsOneSubmitWithItsOctetCount()
        ' First octet 11 (submit, relative validity), 11 digits international, "hellohello" packed.
        Assert.Equal({Tuple.Create("AT+CMGS=23" & vbCr, "0011000B916407281553F80000FF0AE8329BFD4697D9EC37" & Chr(26))}, Send("hellohello"))
    End Sub

    <Fact>
    Public Sub ALongTextIsSplitIntoConcatenatedParts()
        Dim Text = String.Concat(Enumerable.Repeat("Das Fenster im Bad ist offen. ", 7)).Substring(0, 200)

        Dim Sent = Send(Text)

        ' 153 characters and 47: each part carries the 6-octet concatenation header (7 septets with
        ' its fill bit) and sets the header flag (51).
        Assert.Equal({"AT+CMGS=154" & vbCr, "AT+CMGS=62" & vbCr}, Sent.Select(Function(s) s.Item1))
        Assert.StartsWith("0051000B916407281553F80000FFA0050003", Sent(0).Item2)
        Assert.Equal("0201", Sent(0).Item2.Substring(38, 4))
        Assert.StartsWith("0051000B916407281553F80000FF36050003", Sent(1).Item2)
        Assert.Equal("0202", Sent(1).Item2.Substring(38, 4))
        Assert.Equal(Text, String.Concat(Sent.Select(Function(s) SMSBase.Decode7Bit(s.Item2.Substring(30).TrimEnd(Chr(26)), Convert.ToInt32(s.Item2.Substring(28, 2), 16)).Substring(7))))
    End Sub

    <Fact>
    Public Sub AQueuedMessageWithoutTextDoesNotHoldUpTheOthers()
        ' Number and text, one line each; "A" has no text.
        Dim Queue As New HouseBaseAccess(Root & "\eHomeServer\Gateways\eHomeServer_HandyGateway\Templates\eHomeServer_HandyGateway_StdPDU")
        Queue.WriteText("A", "0170123")
        Queue.WriteText("B", "0170456" & vbCrLf & "Licht an")
        Dim Gateway = Add(New eHomeServer_HandyGateway_StdPDU)
        Gateway.Start()
        CType(Find(Gateway, "CBSim"), CheckBox).Checked = True

        Timer(Gateway, "SenderTimer").Interval = 100
        PumpUntil(Function() Directory.GetFiles(Queue.HauseBasePath).Length = 0, 5)

        Assert.Empty(Directory.GetFiles(Queue.HauseBasePath))
        Assert.Contains("0170456 auszusenden :Licht an", Find(Gateway, "TxLastOut").Text)
    End Sub

    <Fact>
    Public Sub AReceivedPduGivesTheSenderAndTheText()
        ' Service centre +27381000015, sender 27838890001 (national), "hellohello".
        Dim National As New SMS_RECEIVED("07917283010010F5040BC87238880900F10000993092516195800AE8329BFD4697D9EC37")
        ' No service centre, sender +491701234567 (international), "Tor auf".
        Dim International As New SMS_RECEIVED("00040C9194711032547600005221510100000007D4B71C14AE9B01")

        Assert.Equal(SMSBase.SMSType.SMS_RECEIVED, SMSBase.GetSMSType("07917283010010F5040BC87238880900F10000993092516195800AE8329BFD4697D9EC37"))
        Assert.NotEqual(SMSBase.SMSType.SMS_RECEIVED, SMSBase.GetSMSType("0006"))
        Assert.Equal("27838890001", National.SrcAddressValue)
        Assert.Equal("hellohello", SMSBase.Decode7Bit(National.TP_UD, National.TP_UDL))
        Assert.Equal("+491701234567", International.SrcAddressValue)
        Assert.Equal("Tor auf", SMSBase.Decode7Bit(International.TP_UD, International.TP_UDL))
    End Sub

End Class
