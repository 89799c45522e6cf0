Partial Class RenleVex_Velux_A
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents FileSystemWatcher As System.IO.FileSystemWatcher

    Friend WithEvents ModulBackground1 As InterfacesAndClasses.ModulBackground

    Friend WithEvents BusUpdateTimerUD As System.Windows.Forms.Timer
End Class
