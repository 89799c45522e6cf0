' Stand-ins for the add-on modules whose pages LoadDevicePanels fills and that no part holds (see StandInPanel).

Namespace Julian
    Public Class JulianMainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace SONOServer
    Public Class SONOServer
        Inherits StandInPanel
    End Class
End Namespace

Namespace Presente
    Public Class PresenteMainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Visi_Ctrl
    Public Class VisiCtrlMainPage
        Inherits StandInPanel
    End Class
End Namespace

Namespace Process_V1_0
    Public Class ProcessMainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Processors
    Public Class ProcessorsMainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace EnergyEfficiencyMeter
    Public Class EfficiencyLevelController
        Inherits StandInPanel
    End Class
End Namespace

Namespace Alarm
    Public Class AlarmMainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace NeighborhoodControl
    Public Class NeighborhoodPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace ScriptControl
    Public Class FunctionBcsMain
        Inherits StandInPanel
    End Class
End Namespace

Namespace Statistic
    Public Class Statistic_MainPanel
        Inherits StandInPanel
    End Class
End Namespace

Namespace Status
    Public Class StatusPanel
        Inherits StandInPanel
    End Class

    ''' <summary>
    ''' The status module's start with the data root; the stand-in has nothing to start.
    ''' </summary>
    Public Module StatusModule
        Public Sub Start(ByVal HouseBasePath As String)
        End Sub
    End Module
End Namespace
