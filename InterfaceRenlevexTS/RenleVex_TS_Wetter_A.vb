' Declares a Windows Forms user control that implements IModule and holds state for seven
' quantities: Wind, Regen, ATemp, SonneSued, SonneWest, SonneOst and Tageslicht. Each quantity
' gets the same set of members: a register constant, a HouseBaseAccess object, a Single value, a
' Boolean flag, fifteen ValueRecord arrays (Last, TS and Buf03 to Buf15) and a Trigger_Form. A
' Thread field, the ExeLoop, ValueProzess and VA_Add flags and LockObj sit beside this
' per-quantity state. With Option Strict Off, late binding and implicit narrowing conversions
' compile, so type mismatches among these fields show up only at run time.
Option Strict Off
Option Explicit On
Imports System.Threading
Imports InterfacesAndClasses


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RenleVex_TS_Wetter_A
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    Private components As System.ComponentModel.IContainer


#Region "Deklarationsteil"

    ''' <summary>
    ''' Because this field is Shared, all instances of the control in the process share one
    ''' ErrorPointer, and assigning it from one instance changes it for every other.
    ''' </summary>
    Private Shared ErrPointer As ErrorPointer

#Region "Private Deklarationen"

    ''' <summary>
    ''' AccTemp and AccRain are separate fields from HmIP_ATemp_Val and HmIP_Regen_Val, so assigning
    ''' one pair leaves the other pair unchanged.
    ''' </summary>
    Private AccTemp As HouseBaseAccess
    Private AccRain As HouseBaseAccess

    ''' <summary>
    ''' ExeLoop, ValueProzess and VA_Add all start as False until something assigns them.
    ''' </summary>
    Private ExeLoop As Boolean

    Private ModulNameKurz As String
    Private ModulNameLang As String

    ''' <summary>
    ''' Windows Forms controls may be used only from the thread that created them, so any code this
    ''' thread runs that reaches the control must go through Invoke.
    ''' </summary>
    Private Wema_thread As System.Threading.Thread
    Private ValueProzess As Boolean
    Private VA_Add As Boolean
#End Region

#End Region

#Region "GlobaleVariablen"
    ''' <summary>
    ''' The seven register numbers are consecutive, 771 through 777, in the order Wind, Regen,
    ''' ATemp, SonneSued, SonneWest, SonneOst, Tageslicht. Because they are Const, they are fixed at
    ''' compile time, and changing one needs a rebuild.
    ''' </summary>
    Private Const Reg_Wind As Integer = 771
    Private Const Reg_Regen As Integer = 772
    Private Const Reg_ATemp As Integer = 773
    Private Const Reg_SonneSued As Integer = 774
    Private Const Reg_SonneWest As Integer = 775
    Private Const Reg_SonneOst As Integer = 776
    Private Const Reg_Tageslicht As Integer = 777

    ''' <summary>
    ''' There is one HouseBaseAccess per register constant, in the same order. All seven are Nothing
    ''' until assigned, so any member access before that throws a NullReferenceException.
    ''' </summary>
    Private HmIP_Wind_Val As HouseBaseAccess
    Private HmIP_Regen_Val As HouseBaseAccess
    Private HmIP_ATemp_Val As HouseBaseAccess
    Private HmIP_SonneSued_Val As HouseBaseAccess
    Private HmIP_SonneWest_Val As HouseBaseAccess
    Private HmIP_SonneOst_Val As HouseBaseAccess
    Private HmIP_Tageslicht_Val As HouseBaseAccess

    ''' <summary>
    ''' Single fields default to 0.0, so before the first assignment a zero here cannot be told
    ''' apart from a real reading of zero.
    ''' </summary>
    Private sg_Wind As Single
    Private sg_Regen As Single
    Private sg_ATemp As Single
    Private sg_SonneSued As Single
    Private sg_SonneWest As Single
    Private sg_SonneOst As Single
    Private sg_Tageslicht As Single

    ''' <summary>
    ''' These flags list the quantities in a different order from the constants, with Regen first
    ''' and Tageslicht fourth. They also shorten the names (SonSud, SonWest, SonOst) and use the
    ''' State suffix once, so match them to their quantity by name, not by position.
    ''' </summary>
    Private bo_RegenStat As Boolean
    Private bo_WindStat As Boolean
    Private bo_TempStat As Boolean
    Private bo_TageslichtState As Boolean
    Private bo_SonWestStat As Boolean
    Private bo_SonSudStat As Boolean
    Private bo_SonOstStat As Boolean

    ''' <summary>
    ''' StartupDateTime holds DateTime.MinValue until assigned, so an elapsed-time calculation
    ''' against it before then gives a very large span.
    ''' </summary>
    Private StartupDateTime As DateTime

    ''' <summary>
    ''' Each array declared here is Nothing, so Length, indexing or For Each on it throws until an
    ''' array is assigned or created with ReDim.
    ''' </summary>
    Private VA_RegenLast As ValueRecord()
    Private VA_WindLast As ValueRecord()
    Private VA_ATempLast As ValueRecord()
    Private VA_TageslichtLast As ValueRecord()
    Private VA_SonWestLast As ValueRecord()
    Private VA_SonOstLast As ValueRecord()
    Private VA_SonSudLast As ValueRecord()

    Private VA_RegenTS As ValueRecord()
    Private VA_WindTS As ValueRecord()
    Private VA_ATempTS As ValueRecord()
    Private VA_TageslichtTS As ValueRecord()
    Private VA_SonWestTS As ValueRecord()
    Private VA_SonOstTS As ValueRecord()
    Private VA_SonSudTS As ValueRecord()

    ''' <summary>
    ''' Buf03 through Buf15 add thirteen arrays per quantity, 91 in all, each group repeating the
    ''' Regen, Wind, ATemp, Tageslicht, SonWest, SonOst, SonSud order. Together with Last and TS,
    ''' that makes fifteen arrays per quantity and 105 overall.
    ''' </summary>
    Private VA_RegenBuf03 As ValueRecord()
    Private VA_WindBuf03 As ValueRecord()
    Private VA_ATempBuf03 As ValueRecord()
    Private VA_TageslichtBuf03 As ValueRecord()
    Private VA_SonWestBuf03 As ValueRecord()
    Private VA_SonOstBuf03 As ValueRecord()
    Private VA_SonSudBuf03 As ValueRecord()

    Private VA_RegenBuf04 As ValueRecord()
    Private VA_WindBuf04 As ValueRecord()
    Private VA_ATempBuf04 As ValueRecord()
    Private VA_TageslichtBuf04 As ValueRecord()
    Private VA_SonWestBuf04 As ValueRecord()
    Private VA_SonOstBuf04 As ValueRecord()
    Private VA_SonSudBuf04 As ValueRecord()

    Private VA_RegenBuf05 As ValueRecord()
    Private VA_WindBuf05 As ValueRecord()
    Private VA_ATempBuf05 As ValueRecord()
    Private VA_TageslichtBuf05 As ValueRecord()
    Private VA_SonWestBuf05 As ValueRecord()
    Private VA_SonOstBuf05 As ValueRecord()
    Private VA_SonSudBuf05 As ValueRecord()

    Private VA_RegenBuf06 As ValueRecord()
    Private VA_WindBuf06 As ValueRecord()
    Private VA_ATempBuf06 As ValueRecord()
    Private VA_TageslichtBuf06 As ValueRecord()
    Private VA_SonWestBuf06 As ValueRecord()
    Private VA_SonOstBuf06 As ValueRecord()
    Private VA_SonSudBuf06 As ValueRecord()

    Private VA_RegenBuf07 As ValueRecord()
    Private VA_WindBuf07 As ValueRecord()
    Private VA_ATempBuf07 As ValueRecord()
    Private VA_TageslichtBuf07 As ValueRecord()
    Private VA_SonWestBuf07 As ValueRecord()
    Private VA_SonOstBuf07 As ValueRecord()
    Private VA_SonSudBuf07 As ValueRecord()

    Private VA_RegenBuf08 As ValueRecord()
    Private VA_WindBuf08 As ValueRecord()
    Private VA_ATempBuf08 As ValueRecord()
    Private VA_TageslichtBuf08 As ValueRecord()
    Private VA_SonWestBuf08 As ValueRecord()
    Private VA_SonOstBuf08 As ValueRecord()
    Private VA_SonSudBuf08 As ValueRecord()

    Private VA_RegenBuf09 As ValueRecord()
    Private VA_WindBuf09 As ValueRecord()
    Private VA_ATempBuf09 As ValueRecord()
    Private VA_TageslichtBuf09 As ValueRecord()
    Private VA_SonWestBuf09 As ValueRecord()
    Private VA_SonOstBuf09 As ValueRecord()
    Private VA_SonSudBuf09 As ValueRecord()

    Private VA_RegenBuf10 As ValueRecord()
    Private VA_WindBuf10 As ValueRecord()
    Private VA_ATempBuf10 As ValueRecord()
    Private VA_TageslichtBuf10 As ValueRecord()
    Private VA_SonWestBuf10 As ValueRecord()
    Private VA_SonOstBuf10 As ValueRecord()
    Private VA_SonSudBuf10 As ValueRecord()

    Private VA_RegenBuf11 As ValueRecord()
    Private VA_WindBuf11 As ValueRecord()
    Private VA_ATempBuf11 As ValueRecord()
    Private VA_TageslichtBuf11 As ValueRecord()
    Private VA_SonWestBuf11 As ValueRecord()
    Private VA_SonOstBuf11 As ValueRecord()
    Private VA_SonSudBuf11 As ValueRecord()

    Private VA_RegenBuf12 As ValueRecord()
    Private VA_WindBuf12 As ValueRecord()
    Private VA_ATempBuf12 As ValueRecord()
    Private VA_TageslichtBuf12 As ValueRecord()
    Private VA_SonWestBuf12 As ValueRecord()
    Private VA_SonOstBuf12 As ValueRecord()
    Private VA_SonSudBuf12 As ValueRecord()

    Private VA_RegenBuf13 As ValueRecord()
    Private VA_WindBuf13 As ValueRecord()
    Private VA_ATempBuf13 As ValueRecord()
    Private VA_TageslichtBuf13 As ValueRecord()
    Private VA_SonWestBuf13 As ValueRecord()
    Private VA_SonOstBuf13 As ValueRecord()
    Private VA_SonSudBuf13 As ValueRecord()

    Private VA_RegenBuf14 As ValueRecord()
    Private VA_WindBuf14 As ValueRecord()
    Private VA_ATempBuf14 As ValueRecord()
    Private VA_TageslichtBuf14 As ValueRecord()
    Private VA_SonWestBuf14 As ValueRecord()
    Private VA_SonOstBuf14 As ValueRecord()
    Private VA_SonSudBuf14 As ValueRecord()

    Private VA_RegenBuf15 As ValueRecord()
    Private VA_WindBuf15 As ValueRecord()
    Private VA_ATempBuf15 As ValueRecord()
    Private VA_TageslichtBuf15 As ValueRecord()
    Private VA_SonWestBuf15 As ValueRecord()
    Private VA_SonOstBuf15 As ValueRecord()
    Private VA_SonSudBuf15 As ValueRecord()

    ''' <summary>
    ''' There is one Trigger_Form per quantity, with the TH suffix and mixed casing (regenTH,
    ''' TageslichtTH). Their order again differs from the register constants.
    ''' </summary>
    Private regenTH As Trigger_Form
    Private windTH As Trigger_Form
    Private TageslichtTH As Trigger_Form
    Private atempTH As Trigger_Form
    Private SonWestTH As Trigger_Form
    Private SonOstTH As Trigger_Form
    Private SonSudTH As Trigger_Form

    ''' <summary>
    ''' LockObj is Nothing until assigned, and SyncLock on Nothing fails at run time. It needs a
    ''' real object before any SyncLock uses it, and all code guarding the same state must lock on
    ''' this same instance.
    ''' </summary>
    Private LockObj As Object

#End Region

End Class
