''' <summary>
''' The constants the gateways share; the part's own constants module is not in the tree. The AT
''' commands are those of GSM 07.05/07.07 that the callers' comments name, each ended with CR; the
''' node and entry names are those the local gateway reads and writes.
''' </summary>
Friend Module GatewayConstants

    ' Local gateway: the node under the data root holding the incoming messages, the endings of the
    ' entries beside a message (its reply and its error text, compared in lower case) and the error
    ' source.
    Public Const ConstKeyhHost As String = "Host"
    Public Const c_Reply As String = "_reply"
    Public Const c_Error As String = "_error"
    Public Const PlugInMgrError_NamespaceCalssVB As String = "eHomeServer.LocalGateway"

    ' Phone on the serial port (StdPDU gateway).
    Public Const AT_M As String = "AT" & vbCr
    ''' <summary>Character set: the GSM default alphabet.</summary>
    Public Const SCOC_C As String = "AT+CSCS=""GSM""" & vbCr
    ''' <summary>Asks the message format.</summary>
    Public Const GET_M As String = "AT+CMGF?" & vbCr
    ''' <summary>Message format PDU.</summary>
    Public Const CMGF_M As String = "AT+CMGF=0" & vbCr
    ''' <summary>Signal quality; the phone answers "CSQ: rssi,ber".</summary>
    Public Const VS_M As String = "AT+CSQ" & vbCr
    ''' <summary>Lists the received unread messages.</summary>
    Public Const REI_M As String = "AT+CMGL=0" & vbCr
    ''' <summary>Lists the received read messages.</summary>
    Public Const RSE_M As String = "AT+CMGL=1" & vbCr
    ''' <summary>Deletes every message.</summary>
    Public Const DALL_M As String = "AT+CMGD=1,4" & vbCr
    ''' <summary>Deletes the read messages.</summary>
    Public Const DSME_M As String = "AT+CMGD=1,1" & vbCr
    ''' <summary>Sends a PDU; the caller adds its octet count (without the SMSC part) and CR.</summary>
    Public Const CMES_M As String = "AT+CMGS="
    ''' <summary>Prefix that makes Val read the PDU's first two characters (the SMSC length) as hex.</summary>
    Public Const MSCA As String = "&H"

End Module
