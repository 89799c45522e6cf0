Imports System.IO.Ports
Imports InterfacesAndClasses

''' <summary>
''' The serial line of one E!AC interface; its DIR-TREE folder names the port in COMPort.
''' ShowText writes a display's lines as they are, one byte a character (Chr codes, code page
''' 1252). Each byte read back is a key code: it goes to the display with the highest first code
''' at or below it, as the key's number counted from that code (code 134 reaches the display
''' starting at 120 as "14").
''' </summary>
Public Class EA_Disp_Interface

    Private Shared ErrPointer As New ErrorPointer("EA_Disp_Interface", "")
    Private ReadOnly Port As New SerialPort
    Private ReadOnly Receivers As New SortedList(Of Integer, EADispModul_KIT129.RecDeleg)
    ''' <summary>
    ''' Polls the line on the UI thread, so the displays' key handlers may touch their controls.
    ''' </summary>
    Private WithEvents ProtoInTimer As New System.Windows.Forms.Timer With {.Interval = 50}

    Public Sub Start(ByVal HouseBasePath As String)
        ErrPointer.Start()
        Try
            Port.PortName = New HouseBaseAccess(HouseBasePath).ReadText("COMPort", "COM1").Trim
            Port.Encoding = System.Text.Encoding.GetEncoding(1252)
            Port.Open()
            ProtoInTimer.Start()
        Catch ex As Exception
            ErrPointer.RaiseError("Start", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Registers the display whose key codes start at FirstCode; False while the line is not open.
    ''' </summary>
    Public Function LesenRecieved(ByVal FirstCode As Integer, ByVal Receiver As EADispModul_KIT129.RecDeleg) As Boolean
        Receivers(FirstCode) = Receiver
        Return Port.IsOpen
    End Function

    ''' <summary>
    ''' Lines for a line that is not open are dropped.
    ''' </summary>
    Public Sub ShowText(ByVal FirstCode As Integer, ByVal Lines As ArrayList)
        If Not Port.IsOpen Then Return
        For Each Line As Object In Lines
            Port.Write(CStr(Line))
        Next
    End Sub

    Private Sub ProtoInTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProtoInTimer.Tick
        Do While Port.IsOpen AndAlso Port.BytesToRead > 0
            Dim Code As Integer = Port.ReadByte()
            For i As Integer = Receivers.Count - 1 To 0 Step -1
                If Receivers.Keys(i) <= Code Then
                    Receivers.Values(i).Invoke(CStr(Code - Receivers.Keys(i)))
                    Exit For
                End If
            Next
        Loop
    End Sub

End Class
