Imports System.Environment
Imports Microsoft.Win32
Imports HouseBaseSystem

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabStatus As System.Windows.Forms.TabPage
    Friend WithEvents MainTab As System.Windows.Forms.TabControl
    Friend WithEvents ServicePanel As System.Windows.Forms.Panel
    Friend WithEvents TopPanel As System.Windows.Forms.Panel
    Friend WithEvents LEDMainErr As InterfacesAndClasses.LED
    Friend WithEvents CtrlTimer As System.Windows.Forms.Timer
    Friend WithEvents TabLog As System.Windows.Forms.TabPage
    Friend WithEvents LogMainPanel1 As Log.LogMainPanel
    Friend WithEvents ILApp As System.Windows.Forms.ImageList
    Friend WithEvents CBErrBeep As System.Windows.Forms.CheckBox
    Friend WithEvents CBErrInfo As System.Windows.Forms.CheckBox
    Friend WithEvents BackupInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents BackupHour As System.Windows.Forms.NumericUpDown
    Friend WithEvents BackupMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents LEDFehler As InterfacesAndClasses.LED
    Friend WithEvents LedBackupBusy As InterfacesAndClasses.LED
    Friend WithEvents LedBackupFertig As InterfacesAndClasses.LED
    Friend WithEvents BtBackupPath As System.Windows.Forms.Button
    Friend WithEvents BackupBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BackupManuell As System.Windows.Forms.Button
    Friend WithEvents BackupTimer As System.Windows.Forms.Timer
    Friend WithEvents DataPerformancePanel1 As HouseBaseSystem.DataPerformancePanel
    Friend WithEvents Ground_Julian As System.Windows.Forms.TabPage
    Friend WithEvents Ground_SONOserver As System.Windows.Forms.TabPage
    Friend WithEvents Ground_eHomeServer As System.Windows.Forms.TabPage
    Friend WithEvents Ground_Presente As System.Windows.Forms.TabPage
    Friend WithEvents Ground_Visi As System.Windows.Forms.TabPage
    Friend WithEvents Ground_Status As System.Windows.Forms.TabPage
    Friend WithEvents Teaser As System.Windows.Forms.PictureBox
    Friend WithEvents SystemPerformancePanel1 As HouseBaseSystem.SystemPerformancePanel
    Friend WithEvents TxStatus As System.Windows.Forms.Label
    Friend WithEvents TxProcessLog As System.Windows.Forms.TextBox
    Private components As System.ComponentModel.IContainer
    Friend WithEvents StatusBarMain As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanelMain As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ILTabs As System.Windows.Forms.ImageList
    Friend WithEvents TabBrowser As System.Windows.Forms.TabPage
    Friend WithEvents PanelBrowser1 As Browser.PanelBrowser
    Friend WithEvents TabInterfaces As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabGround As System.Windows.Forms.TabPage
    Friend WithEvents GroundTab As System.Windows.Forms.TabControl
    Friend WithEvents Ground_Page1 As System.Windows.Forms.TabPage
    Friend WithEvents Ground_Page2 As System.Windows.Forms.TabPage
    Friend WithEvents Ground_Page3 As System.Windows.Forms.TabPage
    Friend WithEvents Ground_Page4 As System.Windows.Forms.TabPage
    Friend WithEvents Ground_Page5 As System.Windows.Forms.TabPage
    Friend WithEvents Ground_Page6 As System.Windows.Forms.TabPage
    Friend WithEvents Ground_Page7 As System.Windows.Forms.TabPage
    Friend WithEvents TabService As System.Windows.Forms.TabPage
    Friend WithEvents LbBackupInterval As System.Windows.Forms.Label
    Friend WithEvents LbServiceTitle As System.Windows.Forms.Label
    Friend WithEvents LbBackupCaption As System.Windows.Forms.Label
    Friend WithEvents PicBackup As System.Windows.Forms.PictureBox
    Friend WithEvents LbBackupTime As System.Windows.Forms.Label
    Friend WithEvents LbBackupPath As System.Windows.Forms.Label
    Friend WithEvents BtTop As System.Windows.Forms.Button
    Friend WithEvents CheckTimer As System.Windows.Forms.Timer
    Friend WithEvents ServiceTimer As System.Timers.Timer

End Class
