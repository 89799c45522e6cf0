' Stand-ins for the device-interface panels LoadDevicePanels creates that no part holds (see StandInPanel).

Namespace Interface_FS10_W
    Public Class FS10W_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Interface_DAVIS_W
    Public Class DAVIS_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Interface_LACS20
    Public Class LACS_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Interface_ElsnerRS485_W
    Public Class Elsner_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Interface_Fieldbus
    Public Class Fieldbus_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Interface_DMX512
    Public Class DMX512_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Interface_X10
    Public Class X10_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Interface_HTTP
    Public Class HTTP_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Interface_TCP_IP
    Public Class TCPIP_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace FileSystemInterface
    Public Class FSIMainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Interface_RS232
    Public Class RS232_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Interface_RNet
    Public Class RNet_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Interface_Miele
    Public Class Miele_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Interface_PhilipsHue
    Public Class PhilipsHue_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Interface_Demo
    Public Class Demo_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Interface_iRTrans
    Public Class iRTrans_Mainpanel
        Inherits StandInPanel

        ''' <summary>
        ''' Called when the manager closes; the stand-in holds no connection.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class
End Namespace
