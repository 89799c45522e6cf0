Partial Public Class HS485Modul_DimmerA
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents MCOnOff_70 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_80 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_90 As System.Windows.Forms.MenuItem
    Friend WithEvents BusUpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents DimPerSecTimer As System.Timers.Timer
    Friend WithEvents LedDimPerSec As InterfacesAndClasses.LED
    Friend WithEvents FileSystemWatcher As System.IO.FileSystemWatcher
    Friend WithEvents ModulBackground1 As InterfacesAndClasses.ModulBackground
    Friend WithEvents Ads2 As System.Windows.Forms.Label
    Friend WithEvents Ads1 As System.Windows.Forms.Label
    Friend WithEvents DimTimer As System.Timers.Timer
    Friend WithEvents TxSendValue As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MCOnOff_VeryFast As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_Med As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_Slow As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_Fast As System.Windows.Forms.MenuItem
    Friend WithEvents LEDNoAck As InterfacesAndClasses.LED

End Class
