Imports InterfacesAndClasses
Imports HouseBaseData.Sensors

''' <summary>
''' A meteo value read from one RCC object: the module asks the RCC for it every RequestInterval
''' seconds, and each reply is corrected by the node's ValueFactor and ValueOffset and written to
''' the node as its ActValue. The module folder (under "Meteo") is the HBMeteo node itself: Address
''' is "device address;object id" as RCC_Interface.Request takes it, RCC_DataType names how the
''' reply is read (Float, Integer, Long or Bool, as in RCC_Interface.WriteValue).
''' </summary>
Public Class RCC_RxMeteo_A

    ''' <summary>
    ''' Shared, so every meteo module reports errors through the same pointer.
    ''' </summary>
    Private Shared ErrPointer As New ErrorPointer("RCC_RxMeteo_A", "")
    Dim Meteo As HBMeteo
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
            Meteo = New HBMeteo(HouseBasePath)
            Interf = ComInterface
            DBName.Text = Meteo.DisplayName
            TxAddress.Text = Meteo.Address
            TxValue.Text = Meteo.ActValue.ToString(Meteo.ValueFormat) & " " & Meteo.Unit
            DataType = Meteo.ReadText("RCC_DataType", "Float")

            ' A second module on the same address is not registered; its error LED shows it.
            If Not Interf.RegisterSensor(Meteo.Address, Me) Then LedErr.LEDValue = True
            Interf.Request(Meteo.Address)

            RequestTimer.Interval = 1000 * Meteo.ReadIntegerText("RequestInterval", 60)
            RequestTimer.Start()
        Catch ex As Exception
            ErrPointer.RaiseError("Start", Err.Number, ex.ToString, ex.Source)
            LedErr.LEDValue = True
        End Try
    End Sub

    Private Sub RequestTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RequestTimer.Tick
        Interf.Request(Meteo.Address)
    End Sub

    ''' <summary>
    ''' Called by RCC_Interface with each reply received for this module's address.
    ''' </summary>
    Public Sub ObjectValueModifikation(ByVal Value As RCC_Interface.RCC_Data)
        Try
            LedIn.LEDValue = True
            Dim NewValue As Single = RCC_Values.ValueOf(Value, DataType) * Meteo.ValueFactor + Meteo.ValueOffset
            Meteo.ActValue = NewValue
            Meteo.LastUpdate = Now
            TxValue.Text = NewValue.ToString(Meteo.ValueFormat) & " " & Meteo.Unit
        Catch ex As Exception
            ErrPointer.RaiseError("ObjectValueModifikation", Err.Number, ex.ToString, ex.Source)
        End Try
        LedIn.LEDValue = False
    End Sub

End Class
