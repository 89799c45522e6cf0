''' <summary>
''' The members the other parts of this class use and that were missing: the channel outputs last
''' written and the set values last read from the store.
''' </summary>
Partial Public Class RenleVexTS_RGBColorDimmerA
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    ''' <summary>
    ''' Output level (0 to 255) of each channel: set value scaled by the brightness.
    ''' </summary>
    Private Output_R, Output_G, Output_B As Integer

    Private TmpSetVal_R, TmpSetVal_G, TmpSetVal_B As Integer

End Class
