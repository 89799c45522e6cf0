Imports InterfacesAndClasses
Imports HouseBaseData.Actors

''' <summary>
''' A set value held by one RCC object. The house asks for a new value by writing the node's
''' ProcValue; once a second the module takes a ProcValue that differs from ActValue, stores it as
''' ActValue and writes it to the RCC. A value the RCC reports becomes both ProcValue and ActValue.
''' The module folder (under "RCC") is the HBDirector node itself: Address is "device address;object
''' id" as RCC_Interface takes it, RCC_DataType the type WriteValue sends (Float, Integer, Long or
''' Bool).
''' </summary>
Public Class RCC_Director_A

    ''' <summary>
    ''' Shared, so every director module reports errors through the same pointer.
    ''' </summary>
    Private Shared ErrPointer As New ErrorPointer("RCC_Director_A", "")
    Dim Director As HBDirector
    Dim Interf As RCC_Interface
    Dim DataType As String

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shows the module type; the panel calls it before Start.
    ''' </summary>
    Public Sub SetTitle()
        Title.Text = Me.Name
    End Sub

    Public Sub Start(ByVal HouseBasePath As String, ByVal ComInterface As RCC_Interface)
        ErrPointer.Start()
        Try
            Director = New HBDirector(HouseBasePath)
            Interf = ComInterface
            DBName.Text = Director.DisplayName
            TxAddress.Text = Director.Address
            TxValue.Text = Director.ActValue.ToString(Director.ValueFormat) & " " & Director.Unit
            DataType = Director.ReadText("RCC_DataType", "Float")

            ' A second module on the same address is not registered; its error LED shows it.
            If Not Interf.RegisterSensor(Director.Address, Me) Then LedErr.LEDValue = True
            Interf.Request(Director.Address)
            SendTimer.Start()
        Catch ex As Exception
            ErrPointer.RaiseError("Start", Err.Number, ex.ToString, ex.Source)
            LedErr.LEDValue = True
        End Try
    End Sub

    Private Sub SendTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SendTimer.Tick
        Try
            Dim NewValue As Single = Director.ProcValue
            If Math.Abs(NewValue - Director.ActValue) > 0.001 Then
                LedOut.LEDValue = True
                Director.ActValue = NewValue
                Interf.WriteValue(Director.Address, NewValue, DataType)
                TxValue.Text = NewValue.ToString(Director.ValueFormat) & " " & Director.Unit
                LedOut.LEDValue = False
            End If
        Catch ex As Exception
            ErrPointer.RaiseError("SendTimer_Tick", Err.Number, ex.ToString, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Called by RCC_Interface with each reply received for this module's address.
    ''' </summary>
    Public Sub ObjectValueModifikation(ByVal Value As RCC_Interface.RCC_Data)
        Try
            LedIn.LEDValue = True
            Dim NewValue As Single = RCC_Values.ValueOf(Value, DataType)
            ' Both values are set, so the timer does not send the reported value back.
            Director.ProcValue = NewValue
            Director.ActValue = NewValue
            TxValue.Text = NewValue.ToString(Director.ValueFormat) & " " & Director.Unit
        Catch ex As Exception
            ErrPointer.RaiseError("ObjectValueModifikation", Err.Number, ex.ToString, ex.Source)
        End Try
        LedIn.LEDValue = False
    End Sub

End Class
