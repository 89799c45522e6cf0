' Declares the state and Windows Forms controls of a user control that plugs into the module
' framework through IModule and drives a colour output with red, green, blue and H channels.
' Channel data comes in parallel sets: public integer values, private single values, and private
' integer delays, addresses and bounds. So any change to one channel usually needs matching fields
' for the others. The control also holds three timers and a FileSystemWatcher, and they run on
' different threads. Code that touches the labels, LEDs or pictures from their events has to
' respect that split.
Imports InterfacesAndClasses
Imports System.IO
Imports System.Timers
Imports System.Security.Cryptography
Imports InterfacesAndClasses.ClassShare


Imports Rappo
Imports InterfacesAndClasses.XGatewaySub

Partial Public Class RenleVexTS_RGBColorDimmerA
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    Private HouseID As String
    Private uxAc As HouseBaseAccess
    Private ModulObj As Object
    ''' <summary>
    ''' These public per-channel integers can be read and set from outside the control. The Single
    ''' fields further down are private.
    ''' </summary>
    Public ModulValue_R As Integer
    Public ModulValue_G As Integer
    Public ModulValue_B As Integer
    Public ModulValue_H As Integer

    ''' <summary>
    ''' Delays exist only for R, G and B. H has no delay, address or bounds field in this class.
    ''' </summary>
    Private Delay_R As Integer
    Private Delay_G As Integer
    Private Delay_B As Integer

    Private Value_R As Single
    Private Value_G As Single
    Private Value_B As Single
    Private Value_H As Single

    Private Status9 As Single
    Private Status6 As Single
    Private Status3 As Single
    Private Status0 As Single

    Private Out_High As Integer

    ''' <summary>
    ''' WithEvents fields hold the designer's controls, so handlers declared with Handles stay wired
    ''' when a field is reassigned.
    ''' </summary>
    Private To_B As Boolean
    Private XAllsetVal1 As String
    Private XAllsetVal2 As String

    Private XAllsetVal As String
    Private RegAdr As Integer

    ''' <summary>
    ''' One integer address per colour channel, declared next to the bounds that follow.
    ''' </summary>
    Private Adr0_B As Integer
    Private Adr0_G As Integer
    Private Adr0_R As Integer

    ''' <summary>
    ''' Integer bounds are grouped by channel suffix, matching the address fields above.
    ''' </summary>
    Private sMIN0_B As Integer
    Private sMAX0_B As Integer
    Private sMIN0_G As Integer
    Private sMAX0_G As Integer
    Private sMIN0_R As Integer

    Private FB_MODE0 As Byte
    Private FB_MODE1 As Byte
    Private FB_MODE2 As Byte

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DMXValue_B As System.Windows.Forms.Label
    Friend WithEvents TxAds_B As System.Windows.Forms.Label
    Friend WithEvents DMXValue_G As System.Windows.Forms.Label
    Friend WithEvents TxAds_G As System.Windows.Forms.Label

    Friend WithEvents ColorPic As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The context menu CMOnOff gives eleven steps: Off, then 10 to 90 in steps of ten, then On.
    ''' </summary>
    Friend WithEvents MCOnOff_Off As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_10 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_20 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_30 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_40 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_50 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_60 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_70 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_80 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_90 As System.Windows.Forms.MenuItem
    Friend WithEvents MCOnOff_On As System.Windows.Forms.MenuItem
    Friend WithEvents CMOnOff As System.Windows.Forms.ContextMenu
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents LEDDelayedPush As InterfacesAndClasses.LED
    Friend WithEvents TxRegister As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LedRegErr As InterfacesAndClasses.LED
    Friend WithEvents Bt_Sim_B As System.Windows.Forms.Button
    Friend WithEvents Bt_Sim_G As System.Windows.Forms.Button
    Friend WithEvents Bt_Sim_R As System.Windows.Forms.Button
    Friend WithEvents LedIn As InterfacesAndClasses.LED
    ''' <summary>
    ''' NumericUpDown values are Decimal, so storing them into the integer or single fields needs a
    ''' conversion.
    ''' </summary>
    Friend WithEvents TxSetVal_B As System.Windows.Forms.NumericUpDown
    Friend WithEvents TxSetVal_G As System.Windows.Forms.NumericUpDown
    Friend WithEvents TxSetVal_R As System.Windows.Forms.NumericUpDown
    Friend WithEvents TxSetVal_H As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxRecValue_B As System.Windows.Forms.Label
    Friend WithEvents TxRecValue_G As System.Windows.Forms.Label
    Friend WithEvents TxRecValue_R As System.Windows.Forms.Label

    ''' <summary>
    ''' Being Shared, one ErrorPointer serves every instance of this control. It is built from two
    ''' ML values when the class is first used.
    ''' </summary>
    Private Shared errpointer As ErrorPointer = New ErrorPointer(ML.HAU_LightD_TS, ML.Modul_RGB_Dim_TS_A)

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Value As System.Windows.Forms.Label
    Friend WithEvents ImageListValue As System.Windows.Forms.ImageList
    Friend WithEvents Lable22 As System.Windows.Forms.Label
    Friend WithEvents LedOut As InterfacesAndClasses.LED
    Friend WithEvents LedDataRead As InterfacesAndClasses.LED
    Friend WithEvents LedDataWrite As InterfacesAndClasses.LED
    Friend WithEvents LedErr As InterfacesAndClasses.LED

    Friend WithEvents DBName As System.Windows.Forms.Label
    Friend WithEvents DBPath As System.Windows.Forms.Label
    Friend WithEvents DBAttributes As System.Windows.Forms.Label

    Friend WithEvents ValuePic As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AutoOffTime As System.Windows.Forms.Label
    ''' <summary>
    ''' This System.Timers.Timer raises Elapsed on a thread-pool thread unless SynchronizingObject
    ''' is set. Updating controls from it then needs Invoke.
    ''' </summary>
    Friend WithEvents FileSystemWatchTimer As System.Timers.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EmgOff As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ProgressValue As InterfacesAndClasses.Progress
    Friend WithEvents ProgressSpeed As InterfacesAndClasses.Progress
    ''' <summary>
    ''' DimPerSecTimer is also a System.Timers.Timer, so the same threading rule applies to its
    ''' Elapsed handler.
    ''' </summary>
    Friend WithEvents DimPerSecTimer As System.Timers.Timer
    Friend WithEvents LedDimPerSec As InterfacesAndClasses.LED
    ''' <summary>
    ''' FileSystemWatcher raises its events on pool threads unless SynchronizingObject is set.
    ''' </summary>
    Friend WithEvents FileSystemWatcher As System.IO.FileSystemWatcher
    Friend WithEvents DMXValue_R As System.Windows.Forms.Label
    Friend WithEvents TxAds_R As System.Windows.Forms.Label
    ''' <summary>
    ''' UpdateTimer is a Forms timer. Its Tick runs on the UI thread, so it can update controls
    ''' directly, but a slow handler blocks the control.
    ''' </summary>
    Friend WithEvents UpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents ModulBackground1 As InterfacesAndClasses.ModulBackground
End Class
