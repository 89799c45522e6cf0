' Declares the instance state of a user control that the program loads through the IModule
' interface, along with its constructor and its disposal. The state is made up of nine
' HouseBaseAccess references, Boolean flags, Single readings and strings. Alongside these sit many
' fixed-length ValueRecord arrays in groups of seven, fourteen and twenty-eight, plus seven
' Trigger_Form objects. All arrays and trigger forms are created with each instance. The
' constructor calls InitializeComponent, and Dispose releases the component container before
' handing off to the base control.
Imports InterfacesAndClasses

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RenleVex_Wetter_A
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    'Wird vom Windows Form-Designer benötigt.
    Private _components As System.ComponentModel.IContainer

#Region "Static Variables"

#End Region

#Region "Declarations"

    ''' <summary>
    ''' These nine references start as Nothing and none of them is assigned in this code, so
    ''' anything using them must first set them.
    ''' </summary>
    Private _houseBase01 As HouseBaseAccess
    Private _houseBase02 As HouseBaseAccess
    Private _stateFlag01 As Boolean
    Private _stringValue01 As String
    Private _stringValue02 As String
    Private LTemp As System.Threading.Thread
    Private _rainActive As Boolean
    Private _stateFlag03 As Boolean

    Private _houseBase03 As HouseBaseAccess
    Private _houseBase04 As HouseBaseAccess
    Private _houseBase05 As HouseBaseAccess
    Private _houseBase06 As HouseBaseAccess
    Private _houseBase07 As HouseBaseAccess
    Private _houseBase08 As HouseBaseAccess
    Private _houseBase09 As HouseBaseAccess

    ''' <summary>
    ''' The seven Single readings start at 0 when the control is built, so a stored 0 looks the same
    ''' as a reading that was never set.
    ''' </summary>
    Private _measuredValue01 As Single
    Private _measuredValue02 As Single
    Private _measuredValue03 As Single
    Private _measuredValue04 As Single
    Private _luminanceValue As Single
    Private _measuredValue06 As Single
    Private _measuredValue07 As Single

    Private _stateFlag04 As Boolean
    Private _stateFlag05 As Boolean
    Private _stateFlag06 As Boolean
    Private _stateFlag07 As Boolean
    ''' <summary>
    ''' Like every Boolean field here, these start as False at construction.
    ''' </summary>
    Private _luminanceReceived As Boolean
    Private _stateFlag09 As Boolean
    Private _rainReceived As Boolean
    ''' <summary>
    ''' Now is read once, when the field initializers run during construction, so this holds the
    ''' time the instance was created and does not change by itself later.
    ''' </summary>
    Private _startTime As Date = Now

    ''' <summary>
    ''' Visual Basic array bounds are inclusive, so an upper bound of 1 gives two elements, indices
    ''' 0 and 1, in each of these seven arrays.
    ''' </summary>
    Private _pairSeries01(1) As ValueRecord
    Private _pairSeries02(1) As ValueRecord
    Private _pairSeries03(1) As ValueRecord
    Private _pairSeries04(1) As ValueRecord
    Private _pairSeries05(1) As ValueRecord
    Private _pairSeries06(1) As ValueRecord
    Private _pairSeries07(1) As ValueRecord

    ''' <summary>
    ''' An upper bound of 60 gives 61 slots, indices 0 through 60, and each slot starts at
    ''' ValueRecord's default value. These twenty-eight arrays hold 28 × 61 = 1708 records.
    ''' </summary>
    Private _dailySeries01(60) As ValueRecord
    Private _dailySeries02(60) As ValueRecord
    Private _dailySeries03(60) As ValueRecord
    Private _dailySeries04(60) As ValueRecord
    Private _dailySeries05(60) As ValueRecord
    Private _dailySeries06(60) As ValueRecord
    Private _dailySeries07(60) As ValueRecord
    Private _dailySeries08(60) As ValueRecord
    Private _dailySeries09(60) As ValueRecord
    Private _dailySeries10(60) As ValueRecord
    Private _dailySeries11(60) As ValueRecord
    Private _dailySeries12(60) As ValueRecord
    Private _dailySeries13(60) As ValueRecord
    Private _dailySeries14(60) As ValueRecord
    Private _dailySeries15(60) As ValueRecord
    Private _dailySeries16(60) As ValueRecord
    Private _dailySeries17(60) As ValueRecord
    Private _dailySeries18(60) As ValueRecord
    Private _dailySeries19(60) As ValueRecord
    Private _dailySeries20(60) As ValueRecord
    Private _dailySeries21(60) As ValueRecord
    Private _dailySeries22(60) As ValueRecord
    Private _dailySeries23(60) As ValueRecord
    Private _dailySeries24(60) As ValueRecord
    Private _dailySeries25(60) As ValueRecord
    Private _dailySeries26(60) As ValueRecord
    Private _dailySeries27(60) As ValueRecord
    Private _dailySeries28(60) As ValueRecord

    ''' <summary>
    ''' The same inclusive rule applies to every group below: (80) gives 81 slots, (120) gives 121,
    ''' (240) gives 241, and so on.
    ''' </summary>
    Private _extendedSeries01(80) As ValueRecord
    Private _extendedSeries02(80) As ValueRecord
    Private _extendedSeries03(80) As ValueRecord
    Private _extendedSeries04(80) As ValueRecord
    Private _extendedSeries05(80) As ValueRecord
    Private _extendedSeries06(80) As ValueRecord
    Private _extendedSeries07(80) As ValueRecord

    Private _wideSeries01(120) As ValueRecord
    Private _wideSeries02(120) As ValueRecord
    Private _wideSeries03(120) As ValueRecord
    Private _wideSeries04(120) As ValueRecord
    Private _wideSeries05(120) As ValueRecord
    Private _wideSeries06(120) As ValueRecord
    Private _wideSeries07(120) As ValueRecord

    Private _mediumSeries01(240) As ValueRecord
    Private _mediumSeries02(240) As ValueRecord
    Private _mediumSeries03(240) As ValueRecord
    Private _mediumSeries04(240) As ValueRecord
    Private _mediumSeries05(240) As ValueRecord
    Private _mediumSeries06(240) As ValueRecord
    Private _mediumSeries07(240) As ValueRecord

    ''' <summary>
    ''' The seven arrays with bound 480 allocate 7 × 481 = 3367 records as soon as the instance is
    ''' created.
    ''' </summary>
    Private _largeSeries01(480) As ValueRecord
    Private _largeSeries02(480) As ValueRecord
    Private _largeSeries03(480) As ValueRecord
    Private _largeSeries04(480) As ValueRecord
    Private _largeSeries05(480) As ValueRecord
    Private _largeSeries06(480) As ValueRecord
    Private _largeSeries07(480) As ValueRecord

    Private _xlSeries01(720) As ValueRecord
    Private _xlSeries02(720) As ValueRecord
    Private _xlSeries03(720) As ValueRecord
    Private _xlSeries04(720) As ValueRecord
    Private _xlSeries05(720) As ValueRecord
    Private _xlSeries06(720) As ValueRecord
    Private _xlSeries07(720) As ValueRecord

    Private _mediumSeries08(240) As ValueRecord
    Private _mediumSeries09(240) As ValueRecord
    Private _mediumSeries10(240) As ValueRecord
    Private _mediumSeries11(240) As ValueRecord
    Private _mediumSeries12(240) As ValueRecord
    Private _mediumSeries13(240) As ValueRecord
    Private _mediumSeries14(240) As ValueRecord

    ''' <summary>
    ''' This is a group of fourteen arrays with bound 336, so 14 × 337 = 4718 records.
    ''' </summary>
    Private _sampleSeries01(336) As ValueRecord
    Private _sampleSeries02(336) As ValueRecord
    Private _sampleSeries03(336) As ValueRecord
    Private _sampleSeries04(336) As ValueRecord
    Private _sampleSeries05(336) As ValueRecord
    Private _sampleSeries06(336) As ValueRecord
    Private _sampleSeries07(336) As ValueRecord
    Private _sampleSeries08(336) As ValueRecord
    Private _sampleSeries09(336) As ValueRecord
    Private _sampleSeries10(336) As ValueRecord
    Private _sampleSeries11(336) As ValueRecord
    Private _sampleSeries12(336) As ValueRecord
    Private _sampleSeries13(336) As ValueRecord
    Private _sampleSeries14(336) As ValueRecord

    Private _extraSeries01(360) As ValueRecord
    Private _extraSeries02(360) As ValueRecord
    Private _extraSeries03(360) As ValueRecord
    Private _extraSeries04(360) As ValueRecord
    Private _extraSeries05(360) As ValueRecord
    Private _extraSeries06(360) As ValueRecord
    Private _extraSeries07(360) As ValueRecord

    ''' <summary>
    ''' With bound 1095, each array has 1096 slots, so this group of seven allocates 7672 records.
    ''' Summed over every series field in the class, each instance allocates 29841 ValueRecord
    ''' slots.
    ''' </summary>
    Private _longSeries01(1095) As ValueRecord
    Private _longSeries02(1095) As ValueRecord
    Private _longSeries03(1095) As ValueRecord
    Private _longSeries04(1095) As ValueRecord
    Private _longSeries05(1095) As ValueRecord
    Private _longSeries06(1095) As ValueRecord
    Private _longSeries07(1095) As ValueRecord

    ''' <summary>
    ''' Each instance creates its own seven Trigger_Form objects as part of field initialization, so
    ''' they exist from construction onward, independent of InitializeComponent.
    ''' </summary>
    Private _triggerForm01 As InterfacesAndClasses.Trigger_Form = New InterfacesAndClasses.Trigger_Form()
    Private _triggerForm02 As InterfacesAndClasses.Trigger_Form = New InterfacesAndClasses.Trigger_Form()
    Private _triggerForm03 As InterfacesAndClasses.Trigger_Form = New InterfacesAndClasses.Trigger_Form()
    Private _triggerForm04 As InterfacesAndClasses.Trigger_Form = New InterfacesAndClasses.Trigger_Form()
    Private _triggerForm05 As InterfacesAndClasses.Trigger_Form = New InterfacesAndClasses.Trigger_Form()
    Private _triggerForm06 As InterfacesAndClasses.Trigger_Form = New InterfacesAndClasses.Trigger_Form()
    Private _triggerForm07 As InterfacesAndClasses.Trigger_Form = New InterfacesAndClasses.Trigger_Form()

    Private _cachedObject As Object
#End Region

    ''' <summary>
    ''' When InitializeComponent is called here, all field initializers above have already run,
    ''' because Visual Basic runs them right after the implicit base constructor call. That includes
    ''' every series array and trigger form.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base disposal runs even if disposing the container throws.
        Try
            ' When disposing is False, the call is on the finalizer path, and the managed
            ' container is left alone. The Nothing check covers the case where no container was
            ' ever assigned.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base control release its own resources, including
            ' its window handle, on both the Dispose path and the finalizer path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
