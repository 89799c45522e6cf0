Partial Class RenleVexTS_Store_Smpl_Xt
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents MCHeightf_50 As System.Windows.Forms.MenuItem
    Friend WithEvents MCHeight_60 As System.Windows.Forms.MenuItem
    Friend WithEvents MCHeight_70 As System.Windows.Forms.MenuItem
    Friend WithEvents MCHeight_80 As System.Windows.Forms.MenuItem
    Friend WithEvents MCHeight_90 As System.Windows.Forms.MenuItem
    Friend WithEvents MCHeight_Open As System.Windows.Forms.MenuItem
    Friend WithEvents MCLamPos_Close As System.Windows.Forms.MenuItem
    Friend WithEvents MCLamPos_10 As System.Windows.Forms.MenuItem
    Friend WithEvents MCLamPos_20 As System.Windows.Forms.MenuItem
    Friend WithEvents MCLamPos_30 As System.Windows.Forms.MenuItem
    Friend WithEvents MCLamPos_40 As System.Windows.Forms.MenuItem
    Friend WithEvents MCLamPos_50 As System.Windows.Forms.MenuItem
    Friend WithEvents MCLamPos_60 As System.Windows.Forms.MenuItem
    Friend WithEvents MCLamPos_70 As System.Windows.Forms.MenuItem
    Friend WithEvents MCLamPos_80 As System.Windows.Forms.MenuItem
    Friend WithEvents MCLamPos_90 As System.Windows.Forms.MenuItem
    Friend WithEvents MCLamPos_Open As System.Windows.Forms.MenuItem

    Friend WithEvents LedStatDn As InterfacesAndClasses.LED
    Friend WithEvents LedStatUp As InterfacesAndClasses.LED
    Friend WithEvents LedStatHalt As InterfacesAndClasses.LED
    Friend WithEvents LedCtrl As InterfacesAndClasses.LED

    Friend WithEvents FileSystemWatcher As System.IO.FileSystemWatcher
    Friend WithEvents ModulBackground1 As InterfacesAndClasses.ModulBackground
    Friend WithEvents BusUpdateTimerUD As System.Windows.Forms.Timer
End Class
