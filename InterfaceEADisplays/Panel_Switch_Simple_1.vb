' Renders a switch panel of one to nine keys and reacts to presses on them. DisplayRefresh picks a
' fixed layout for the configured key count. For each key it calls Switch_DisplayRefresh_Key,
' which reads that key's settings from a "Key_<n>" folder under the house-base path and appends
' protocol strings to the caller's list. KeyEvent reads the same per-key folder, runs its
' on-script and sets GotoPanel from it. Each key's protocol code is Address plus the key number,
' so a panel at Address 20 uses codes 21 to 29.
#Region "Usings"
Imports InterfacesAndClasses

#End Region


Public Class Panel_Switch_Simple_1
    Inherits Panel_BaseClass
    ''' <summary>
    ''' Access to this panel's settings; its HauseBasePath is the parent folder of every per-key
    ''' "Key_&lt;n&gt;" folder.
    ''' </summary>
    Private HAcc As HouseBaseAccess
    Private Address As Integer
    ''' <summary>
    ''' Chooses the layout in DisplayRefresh; values outside 1 to 9 match no Case, so no keys are
    ''' drawn.
    ''' </summary>
    Private KeyCount As Integer

    Public Sub New(ByVal tHacc As InterfacesAndClasses.HouseBaseAccess, ByVal tAddress As Integer, ByVal tKeyCount As Integer)
        HAcc = tHacc
        Address = tAddress
        Me.KeyCount = tKeyCount
    End Sub
    Public Overrides Sub DisplayRefresh(ByRef Protocolls As System.Collections.ArrayList)

        ' Each call passes the key number, then KeyNr, TextX, TextY and pos as fixed layout values
        ' for that key count. The first argument both selects the Key_<n> folder and offsets the
        ' key's code from Address.
        Select Case KeyCount

            Case 1
                Switch_DisplayRefresh_Key(1, 2, 14, 32, 64, Protocolls)
            Case 2
                Switch_DisplayRefresh_Key(1, 3, 14, 32, 76, Protocolls)
                Switch_DisplayRefresh_Key(2, 2, 12, 32, 39, Protocolls)
            Case 3
                Switch_DisplayRefresh_Key(1, 4, 14, 32, 90, Protocolls)
                Switch_DisplayRefresh_Key(2, 3, 13, 32, 64, Protocolls)
                Switch_DisplayRefresh_Key(3, 2, 12, 32, 39, Protocolls)
            Case 4
                Switch_DisplayRefresh_Key(1, 3, 14, 32, 76, Protocolls)

                Switch_DisplayRefresh_Key(2, 2, 2, 11, 39, Protocolls)
                Switch_DisplayRefresh_Key(3, 2 + 5, 2 + 5, 21 + 11, 39, Protocolls)
                Switch_DisplayRefresh_Key(4, 2 + 10, 2 + 10, 21 + 11 + 21, 39, Protocolls)
            Case 5
                Switch_DisplayRefresh_Key(1, 4, 8, 2 * 11, 76, Protocolls)

                Switch_DisplayRefresh_Key(2, 2 * 7, 2 * 7, 53, 90, Protocolls)

                Switch_DisplayRefresh_Key(3, 2 * 7 - 1, 2 * 7 - 1, 53, 64, Protocolls)
                Switch_DisplayRefresh_Key(4, 2, 2 * 3 + 1, 2 * 11, 39, Protocolls)
                Switch_DisplayRefresh_Key(5, 2 + 10, 2 + 10, 53, 39, Protocolls)
            Case 6
                Switch_DisplayRefresh_Key(1, 4, 8 + 1, 2 * 11, 90, Protocolls)
                Switch_DisplayRefresh_Key(2, 2 * 7, 2 * 7, 53, 90, Protocolls)
                Switch_DisplayRefresh_Key(3, 1 + 2, 1 + 2 + 5, 2 * 11, 64, Protocolls)
                Switch_DisplayRefresh_Key(4, 2 * 7 - 1, 2 * 7 - 1, 53, 64, Protocolls)

                Switch_DisplayRefresh_Key(5, 2, 7, 2 * 11, 39, Protocolls)
                Switch_DisplayRefresh_Key(6, 2 + 10, 2 + 10, 53, 39, Protocolls)
            Case 7
                Switch_DisplayRefresh_Key(1, 4, 8 + 1, 2 * 11, 90, Protocolls)
                Switch_DisplayRefresh_Key(2, 2 * 7, 2 * 7, 53, 90, Protocolls)
                Switch_DisplayRefresh_Key(3, 1 + 2, 1 + 2 + 5, 2 * 11, 64, Protocolls)
                Switch_DisplayRefresh_Key(4, 2 * 7 - 1, 2 * 7 - 1, 53, 64, Protocolls)
                Switch_DisplayRefresh_Key(5, 2, 2, 11, 39, Protocolls)
                Switch_DisplayRefresh_Key(6, 7, 7, 32, 39, Protocolls)
                Switch_DisplayRefresh_Key(7, 2 + 10, 2 + 10, 53, 39, Protocolls)

            Case 8
                Switch_DisplayRefresh_Key(1, 4, 4, 11, 90, Protocolls)
                Switch_DisplayRefresh_Key(2, 9, 9, 32, 90, Protocolls)
                Switch_DisplayRefresh_Key(3, 14, 14, 53, 90, Protocolls)
                Switch_DisplayRefresh_Key(4, 3, 3, 11, 64, Protocolls)
                Switch_DisplayRefresh_Key(5, 8, 8, 32, 64, Protocolls)
                Switch_DisplayRefresh_Key(6, 13, 13, 53, 64, Protocolls)
                Switch_DisplayRefresh_Key(7, 2, 7, 22, 39, Protocolls)
                Switch_DisplayRefresh_Key(8, 2 + 10, 2 + 10, 53, 39, Protocolls)
            Case 9
                Switch_DisplayRefresh_Key(1, 4, 4, 11, 90, Protocolls)
                Switch_DisplayRefresh_Key(2, 9, 9, 32, 90, Protocolls)
                Switch_DisplayRefresh_Key(3, 14, 14, 53, 90, Protocolls)
                Switch_DisplayRefresh_Key(4, 3, 3, 11, 64, Protocolls)
                Switch_DisplayRefresh_Key(5, 8, 8, 32, 64, Protocolls)
                Switch_DisplayRefresh_Key(6, 13, 13, 53, 64, Protocolls)
                Switch_DisplayRefresh_Key(7, 2, 2, 11, 39, Protocolls)
                Switch_DisplayRefresh_Key(8, 7, 7, 32, 39, Protocolls)
                Switch_DisplayRefresh_Key(9, 12, 12, 53, 39, Protocolls)
        End Select
    End Sub
    ''' <summary>
    ''' Adds nothing, so this panel sends no periodic updates.
    ''' </summary>
    Public Overrides Sub DisplayInterval(ByRef Protocolls As System.Collections.ArrayList)
    End Sub

    ''' <summary>
    ''' A key with no Key_&lt;n&gt; folder is ignored. Otherwise its "PanalOn_Script" runs if
    ''' non-empty, and GotoPanel is set to its "Panel_on_Script" value, which is empty when that
    ''' entry is missing.
    ''' </summary>
    Public Overrides Sub KeyEvent(ByVal Key As Integer)
        If System.IO.Directory.Exists(HAcc.HauseBasePath & "\Key_" & Key.ToString.Trim) Then
            Dim acc As New HouseBaseAccess(HAcc.HauseBasePath & "\Key_" & Key.ToString.Trim)
            Dim s As String = acc.ReadText("PanalOn_Script", "")

            ' A Static local in an instance method, so one ScriptRunner is kept per panel instance
            ' and reused across presses.
            Static sr As New InterfacesAndClasses.ScriptRunner()
            If s <> "" Then
                sr.RunScript(s)
            End If

            GotoPanel = acc.ReadText("Panel_on_Script", "")
        End If

    End Sub
    Public Overrides Sub KeyboardOutput(ByVal Output As String)
        ' Nothing;-)
    End Sub
    ''' <summary>
    ''' Keyboard input is shown unchanged.
    ''' </summary>
    Public Overrides Function KBOutputRule(ByVal Input As String) As String
        Return Input
    End Function
    ''' <summary>
    ''' A key with a non-empty Name gets a position entry plus a text entry. A key without a name
    ''' gets a bare entry and, when Pic_pos_on.bmp exists in its folder, a picture. After either
    ''' case, an IsEvent expression, if set, can add one more entry.
    ''' </summary>
    Private Sub Switch_DisplayRefresh_Key(ByVal keyon As Integer, ByVal KeyNr As Integer, ByVal TextX As Integer, ByVal TextY As Integer, ByVal pos As Integer, ByRef Tracer As System.Collections.ArrayList)
        Static sr As New InterfacesAndClasses.ScriptRunner()
        Dim acc As New HouseBaseAccess(HAcc.HauseBasePath & "\Key_" & keyon.ToString.Trim)


        If acc.ReadText("Name", "").Trim <> "" Then

            ' Val turns the PositionOnPicture text into a number, giving 0 for empty or
            ' non-numeric text.
            Tracer.Add(ChrW(&H2) & Chr(Val(acc.ReadText("PositionOnPicture", ""))))
            Tracer.Add(ChrW(1) & ChrW(&H1) & ChrW(&H2) & Chr(KeyNr) & Chr(TextX) & Chr(Address + keyon) & ChrW(&H1) & (acc.ReadText("Name", "")) & ChrW(&H2))
        Else
            Tracer.Add(ChrW(1) & ChrW(&H6) & ChrW(&H2) & Chr(KeyNr) & Chr(TextX) & Chr(Address + keyon) & (ChrW(&H2)))

            If System.IO.File.Exists(acc.HauseBasePath & "\" & "Pic_pos_on.bmp") Then
                ' Using disposes the bitmap once it has been sent, releasing the file.
                Using Pic As Bitmap = New Bitmap(acc.HauseBasePath & "\" & "Pic_pos_on.bmp")
                    ' Centres the bitmap on (pos, TextY): with pos 64, TextY 32 and a bitmap 20
                    ' wide and 10 high, the bytes are 64-5=59 and 32-10=22. CByte throws if either
                    ' result falls outside 0 to 255, and this call is outside the Try.
                    EAHelperClass.SendPicture(CByte(pos - Pic.Height \ 2), CByte(TextY - Pic.Width \ 2), Pic, Tracer)
                End Using
            End If
        End If


        ' Any failure while reading or evaluating IsEvent is swallowed, so the key only loses its
        ' extra entry, and entries already added stay in the list.
        Try
            Dim s As String = acc.ReadText("IsEvent", "")
            If s.Trim <> "" Then


                If sr.Eval(s) Then
                    Tracer.Add(ChrW(1) & ChrW(3) & ChrW(2) & Chr(Address + keyon))
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
