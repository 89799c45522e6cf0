Partial Class RenleVex_Wetter_A
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents IA_SonneOst As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DisplayTimer As System.Windows.Forms.Timer
    Friend WithEvents LedCalc As InterfacesAndClasses.LED
    Private Shared _errorPointer As InterfacesAndClasses.ErrorPointer = New InterfacesAndClasses.ErrorPointer("", "")
End Class
