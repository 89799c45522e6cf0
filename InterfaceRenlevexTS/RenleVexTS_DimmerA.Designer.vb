Partial Class RenleVexTS_DimmerA
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents MCOnOff_20 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_30 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_40 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_50 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_60 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_70 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_80 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_90 As System.Windows.Forms.MenuItem
    Friend WithEvents BusUpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents DimPerSecTimer As System.Timers.Timer
    Friend WithEvents LedDimPerSec As InterfacesAndClasses.LED
    Friend WithEvents FileSystemWatcher As System.IO.FileSystemWatcher
    Friend WithEvents ModulBackground1 As InterfacesAndClasses.ModulBackground
    Friend WithEvents Ads1 As System.Windows.Forms.Label
    Friend WithEvents TxSendValue As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MCOnOff_VeryFast As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_Med As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_Slow As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_Fast As System.Windows.Forms.MenuItem
End Class
