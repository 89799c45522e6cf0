' Shows a wake-up alarm panel for one sensor and edits that sensor's alarm settings. The display,
' key and keyboard members open the sensor's data folder, GlobalParameters.HousBaseRoot\Data\ plus
' the "Sensor" value from HAcc. Settings written by KeyEvent and KeyboardOutput are therefore what
' DisplayInterval shows next. Key 4 turns on the shared keyboard, whose digits come back through
' KBOutputRule for preview and through KeyboardOutput for storage.
Imports InterfacesAndClasses

Public Class Panel_WakeUp
    Inherits Panel_BaseClass
    Private HAcc As HouseBaseAccess
    Private Address As Integer
    Private Shared TouchButtonX As Integer
    Private Shared TouchButtonY As Integer

    Public Sub New(ByVal tHacc As InterfacesAndClasses.HouseBaseAccess, ByVal tAddress As Integer)
        Me.HAcc = tHacc
        Address = tAddress
    End Sub

    Public Overrides Sub DisplayRefresh(ByRef Protocolls As System.Collections.ArrayList)
        Dim acc As New InterfacesAndClasses.HouseBaseAccess(GlobalParameters.HousBaseRoot & "\Data\" & HAcc.ReadText("Sensor", ""))
        Protocolls.Add("")
        Protocolls.Add(ChrW(&H1) & Chr(Address + 1) & ChrW(12) & ChrW(18) & ChrW(1))
        Protocolls.Add(ChrW(&H1) & Chr(Address + 2) & ChrW(10) & ChrW(18) & ChrW(39))
        Protocolls.Add(ChrW(&H1) & Chr(Address + 3) & ChrW(11) & ChrW(18) & ChrW(7) & "Zeit:")
        Protocolls.Add(ChrW(&H1) & Chr(Address + 4) & ChrW(27) & ChrW(18) & ChrW(5) & "Ein")
        ' An extra entry for the Address+3 code, emitted only while the alarm is active.
        If acc.ReadBooleanText("WakeUpActive", "") Then
            Protocolls.Add(ChrW(1) & Chr(Address + 3))
        End If
    End Sub

    Public Overrides Sub DisplayInterval(ByRef Protocolls As System.Collections.ArrayList)
        Dim acc As New InterfacesAndClasses.HouseBaseAccess(GlobalParameters.HousBaseRoot & "\Data\" & HAcc.ReadText("Sensor", ""))
        Protocolls.Add(ChrW(1) & ChrW(Address + 1) & ChrW(13))
        Protocolls.Add("")
        ' CDbl throws on non-numeric snooze text where Val would not. With a positive snooze and
        ' an inactive alarm the snooze value is shown; otherwise the alarm time is shown, so hour
        ' "7" and minute "5" give "07:05".
        If CDbl(acc.ReadText("WakeUpSnooz", "1")) > 0 And acc.ReadBooleanText("WakeUpActive", "") = False Then
            Protocolls.Add(ChrW(1) & ChrW(Address + 2) & ChrW(37) & Val(acc.ReadText("WakeUpSnooz", "1")).ToString("00"))
        Else
            Protocolls.Add(ChrW(1) & ChrW(Address + 2) & ChrW(37) & Val(acc.ReadText("WakeUpHour", "6")).ToString("00") & ":" & Val(acc.ReadText("WakeUpMin", "0")).ToString("00"))
        End If
    End Sub

    Public Overrides Sub KeyEvent(ByVal Key As Integer)
        Static sr As New InterfacesAndClasses.ScriptRunner
        Dim acc As New InterfacesAndClasses.HouseBaseAccess(GlobalParameters.HousBaseRoot & "\Data\" & HAcc.ReadText("Sensor", ""))

        ' Keys outside 1 to 4 do nothing; key 3 flips WakeUpActive and writes it back as True or
        ' False text.
        Select Case Key
            Case 1
                sr.WakeUpSnooze(System.IO.Path.GetFileName(acc.HauseBasePath), Val(acc.ReadText("WakeUpSnooz", "1")))
            Case 2
                sr.WakeUpOff(System.IO.Path.GetFileName(acc.HauseBasePath))
            Case 3
                acc.WriteText("WakeUpActive", (Not acc.ReadBooleanText("WakeUpActive", "")).ToString())
            Case 4
                Panel_BaseClass.KeyboardOn = True
        End Select
    End Sub
    Public Overrides Sub KeyboardOutput(ByVal Output As String)
        Dim acc As New InterfacesAndClasses.HouseBaseAccess(GlobalParameters.HousBaseRoot & "\Data\" & HAcc.ReadText("Sensor", ""))
        ' Short input is padded with zeros: "73" becomes "7300", which stores hour "73" (reset to
        ' 0 by the check below) and minute "00". Out-of-range values become 0 rather than the
        ' defaults.
        Output = Output.PadRight(4, "0"c)
        acc.WriteText("WakeUpHour", Mid(Output, 1, 2))
        acc.WriteText("WakeUpMin", Mid(Output, 3, 2))
        If Val(acc.ReadText("WakeUpHour", "6")) > 23 Then
            acc.WriteText("WakeUpHour", 0)
        End If
        If Val(acc.ReadText("WakeUpMin", "0")) > 59 Then
            acc.WriteText("WakeUpMin", 0)
        End If
    End Sub
    Public Overrides Function KBOutputRule(ByVal Input As String) As String
        ' Pads with underscores for display only, so "73" previews as "73:__".
        Input = Input.PadRight(4, "_"c)
        Return Mid(Input, 1, 2) & ":" & Mid(Input, 3, 2)
    End Function

End Class
