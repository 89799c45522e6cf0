Imports InterfacesAndClasses

''' <summary>
''' The members the other parts of this class use and that were missing: the constructor, the
''' callback for the dimmer's register and the display of its value.
''' </summary>
Partial Public Class RenleVexTS_DimmerA
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Takes the level (low byte, 0 to 255) the dimmer's OR register reports.
    ''' </summary>
    Public Function RecieveProto(ByVal Registertype As RenleVexTS_Interface.e_Regtype, ByVal Address As Integer, ByVal Value As UInt16) As Boolean
        If Registertype = RenleVexTS_Interface.e_Regtype.Reg_OR And Address = COMMAND_DIMM Then
            LedIn.LEDValue = True
            ModulValue = Value And 255
            UpdateNow = True
            UpdateControl()
            LedIn.LEDValue = False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Shows the module's value when it changed.
    ''' </summary>
    Private Sub UpdateControl()
        If UpdateNow Then
            UpdateNow = False
            Me.Value.Text = CStr(ModulValue)
            ProgressValue.ProgressValue = ModulValue
        End If
    End Sub

End Class
