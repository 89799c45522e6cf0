''' <summary>
''' Receives channel events from the GTAPIEnv base class and writes each one as a readable line to a
''' per-channel Alt_LineController log. Every override calls the base handler first, then turns the
''' event's arguments into text and passes it to the controller at index ch + 1.
''' </summary>
Public Class Alt_SIPPhoneServer
    Inherits GTAPIASM.GTAPIEnv

    ''' <summary>
    ''' Indices run 0 to 32, so with the ch + 1 mapping channels 0 to 31 land in slots 1 to 32, and
    ''' these handlers never touch slot 0.
    ''' </summary>
    Public Linecontrollers(32) As Alt_LineController


    Public Overrides Sub On_RecvError(ByVal ch As Integer, ByVal errCode As Integer)
        MyBase.On_RecvError(ch, errCode)
        ' & converts the integer code to text, so errCode 5 is logged as ERROR : 5.
        Linecontrollers(ch + 1).log("ERROR : " & errCode)
    End Sub

    Public Overrides Sub On_RecvConnected(ByVal ch As Integer)
        MyBase.On_RecvConnected(ch)
        Linecontrollers(ch + 1).log("CONNECTED")

    End Sub

    Public Overrides Sub On_RecvOffered(ByVal ch As Integer, _
                       ByVal sCaller As String, _
                       ByVal sCallee As String, _
                       ByVal sDestAddr As String, _
                       ByVal sViaAddr As String, _
                       ByVal sFromIP As String, _
                       ByVal nFromPort As UInt16)
        MyBase.On_RecvOffered(ch, sCaller, sCallee, sDestAddr, sViaAddr, sFromIP, nFromPort)

        ' + joins only the string arguments here; the UInt16 port needs & to be converted, so port
        ' 5060 is appended as :5060.
        Linecontrollers(ch + 1).log("INCOMING CALL FROM " + sCaller + " to " + sCallee + " destadd " + sDestAddr + " via " + sViaAddr + " fromip " + sFromIP + ":" & nFromPort)
    End Sub

    Public Overrides Sub On_RecvDialing(ByVal ch As Integer, ByVal sCaller As String, ByVal sCallee As String)
        MyBase.On_RecvDialing(ch, sCaller, sCallee)
        Linecontrollers(ch + 1).log("PLACING CALL FROM " + sCaller + " TO " + sCallee + "")
    End Sub


    Public Overrides Sub On_RecvRinging(ByVal ch As Integer)
        MyBase.On_RecvRinging(ch)
        Linecontrollers(ch + 1).log("RINGING")
    End Sub

    Public Overrides Sub On_RecvIdle(ByVal ch As Integer)
        MyBase.On_RecvIdle(ch)
        Linecontrollers(ch + 1).log("IDLE")
    End Sub

    Public Overrides Sub On_RecvHolding(ByVal ch As Integer, ByVal hold_on As Integer)
        MyBase.On_RecvHolding(ch, hold_on)
        Linecontrollers(ch + 1).log("HOLDING " & hold_on)
    End Sub

    Public Overrides Sub On_RecvTransfering(ByVal ch As Integer, _
                       ByVal sAddr As String, _
                       ByVal sReplaceCallID As String, _
                       ByVal sReplaceFromTag As String, _
                       ByVal sReplaceToTag As String)

        MyBase.On_RecvTransfering(ch, sAddr, sReplaceCallID, sReplaceFromTag, sReplaceToTag)
        Linecontrollers(ch + 1).log("TRANSFERING to " + sAddr + " replace call id " + sReplaceCallID + " replace fromtag " + sReplaceFromTag + " replace totag " + sReplaceToTag)
    End Sub

End Class
