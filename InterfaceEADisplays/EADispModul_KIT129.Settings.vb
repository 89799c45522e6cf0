Partial Public Class EADispModul_KIT129
    Inherits System.Windows.Forms.UserControl

#Region "Einstellungen"

    ' The module settings that start reads and RefreshDisplay reads again, as setting names and
    ' defaults.
    Private Shared ReadOnly KeySecCat As String = StringCatalog.LookupTable.GetString(8142)
    Private Shared ReadOnly KeySecTx As String = StringCatalog.LookupTable.GetString(8170)
    Private Shared ReadOnly HeadSecCat As String = StringCatalog.LookupTable.GetString(8180)
    Private Shared ReadOnly HeadSecTxt As String = StringCatalog.LookupTable.GetString(8208)
    Private Shared ReadOnly ListcorsorPositionSecCat As String = StringCatalog.LookupTable.GetString(8216)
    Private Shared ReadOnly ListcorsorPositionSecTxt As String = StringCatalog.LookupTable.GetString(8242)
    Private Shared ReadOnly LiveEnableSecCat As String = StringCatalog.LookupTable.GetString(8250)
    Private Shared ReadOnly LiveEnableSecTxt As String = StringCatalog.LookupTable.GetString(8292)

    ' Settings of a display page, a footer slot (F1 to F6) and the Info folder, stored under the
    ' names the code gives them.
    Private Const EaTypeAsSecCat As String = "EaTypeAsSecCat"
    Private Const PanelTyp As String = "PanelTyp"
    Private Const CorsorPositionSecCat As String = "CorsorPositionSecCat"
    Private Const FootTyp As String = "FootTyp"
    Private Const FormelSecCatText As String = "FormelSecCatText"
    Private Const FormelSecCatTextResult As String = "FormelSecCatTextResult"
    Private Const InfoSecCatTextLiveIsOn As String = "InfoSecCatTextLiveIsOn"
    Private Const InfoSecCatTextFootIsLocked As String = "InfoSecCatTextFootIsLocked"

    ''' <summary>
    ''' The values of a page's PanelTyp setting, compared without case.
    ''' </summary>
    Private NotInheritable Class PanelTypes
        Public Const Eingabefeld_FarbigerHintegrund As String = "Eingabefeld_FarbigerHintegrund"
        Public Const Eingabefeld_1_2_3 As String = "Eingabefeld_1_2_3"
        Public Const Eingabefeld_4_5_6 As String = "Eingabefeld_4_5_6"
        Public Const Eingabefeld_7_8_9 As String = "Eingabefeld_7_8_9"
        Public Const Eingabefeld_10_11_12 As String = "Eingabefeld_10_11_12"
        Public Const ClockDate As String = "ClockDate"
        Public Const Eingabefeld_13_14_15 As String = "Eingabefeld_13_14_15"
        Public Const Formeingabe As String = "Formeingabe"
        Public Const Buzzerfunktion As String = "Buzzerfunktion"
        Public Const Mediareceiver As String = "Mediareceiver"
        Public Const RadioControl As String = "RadioControl"
        Public Const CDPlayer As String = "CDPlayer"
        Public Const Weckfunktion As String = "Weckfunktion"
    End Class

    ''' <summary>
    ''' The values of a footer slot's FootTyp setting, compared without case.
    ''' </summary>
    Private NotInheritable Class FootCmds
        Public Const Rundruf As String = "Rundruf"
        Public Const LiveMedia As String = "LiveMedia"
    End Class

    ''' <summary>
    ''' The values of a page's CorsorPositionSecCat setting, compared without case.
    ''' </summary>
    Private NotInheritable Class CoursorStyles
        Public Const Blinkend As String = "Blinkend"
        Public Const Fixed As String = "Fixed"
    End Class

#End Region

End Class
