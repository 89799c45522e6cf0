Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' Page class for the house base browser's main frame. A shared string resource supplies the static
''' HTML, and sixty-four Label controls supply localized captions. One render delegate interleaves
''' both with file actions and listings driven by the posted form and the query string. Construction
''' loads the shared resources once, FrameworkInitialize builds the label tree, and rendering
''' performs any requested file action before it draws the tree column and one of three right-hand
''' panels.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class panels_computer_assistants_housebasebrowser_hbbrowser_mainframe_aspx
    Inherits Global.Panels_Computer_Assistants_HouseBaseBrowser_HBBrowser_MainFrame

    ''' <summary>
    ''' Shared by every instance of the page. The first constructor run loads __stringResource and
    ''' __fileDependencies and then sets this flag, so later instances reuse both instead of reading
    ''' them again.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the text that every WriteUTF8ResourceString call slices by offset and length.
    ''' FrameworkInitialize hands it to SetStringResourcePointer before anything renders. The slices
    ''' run back to back, each starting where the previous one ended.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped form of the two paths listed in the constructor. FrameworkInitialize attaches it to
    ''' each instance.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Sets the page's app-relative virtual path on every construction, but loads the shared
    ''' resource string and file dependencies only on the first. dependencies(1) declares an array
    ''' with upper bound 1, so it holds exactly the two entries assigned below: the .aspx file and
    ''' its .vb file. ScriptTimeout, counted in seconds, is assigned on every construction, not only
    ''' the first.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/HouseBaseBrowser/HBBrowser_MainFrame.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/Panels/Computer/Assistants/HouseBaseBrowser/HBBrowser_MainFrame.aspx"
            dependencies(1) = "~/Panels/Computer/Assistants/HouseBaseBrowser/HBBrowser_MainFrame.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False means handlers named like Page_Load are not hooked up by their names. Any
    ''' event handling on this page has to be wired explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Resolves a Label through the WebObjectActivator service provider when one is registered, and
    ''' otherwise creates it with New. It applies the page's stylesheet skin, then fills Text from
    ''' the global resource class Resource under HOUSEBASE_STRUCTURE, converted with the current
    ''' culture. This builder is added first, so its label becomes Controls(0), the heading written
    ''' above the house base tree.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_STRUCTURE"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Same construction as the other label builders, with key CONTENT. It becomes Controls(1), the
    ''' heading of the property list, which is shown when the query string has neither EditNode nor
    ''' EditDescription.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "CONTENT"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key BUTTON_DELETE; becomes Controls(2). It is rendered inside the confirm-guarded link on
    ''' each picture row, and that link leads to the DeleteFile action at the start of rendering.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "BUTTON_DELETE"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key BUTTON_UPLOAD; becomes Controls(3). It is the text of a picture row's link that passes
    ''' FileUpload and ActPath, which makes the page open the upload popup for that file.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "BUTTON_UPLOAD"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_ATTRIBUTE_DESCRIPTION; becomes Controls(4), the heading of the description
    ''' editor shown when EditDescription is in the query string.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_ATTRIBUTE_DESCRIPTION"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_ATTRIBUTE_NAME; becomes Controls(5), the caption beside the read-only AttrName
    ''' field in the description editor.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_ATTRIBUTE_NAME"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Holds a literal colon instead of a resource text. As Controls(6) it follows the
    ''' attribute-name caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = ":"
        Return ctrl
    End Function

    ''' <summary>
    ''' Key DESCRIPTION; becomes Controls(7), the caption of the DSC#Desc text area. That text
    ''' area's content is saved as the Desc line of the .desc file.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "DESCRIPTION"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Literal colon; as Controls(8) it follows the DSC#Desc caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = ":"
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_DESCRIPTION_LONG; becomes Controls(9), the caption of the DSC#LongDesc text
    ''' area.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_DESCRIPTION_LONG"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Literal colon; as Controls(10) it follows the long-description caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = ":"
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_ENTRY_IN; becomes Controls(11), the first part of the caption for
    ''' DSC#ConfigPageEntry. A line break is written after it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_ENTRY_IN"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_CONFIG_PAGE; becomes Controls(12), the second part of the DSC#ConfigPageEntry
    ''' caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_CONFIG_PAGE"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Literal colon; as Controls(13) it ends the config-page caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = ":"
        Return ctrl
    End Function

    ''' <summary>
    ''' Key PROGRAM; becomes Controls(14), the caption of the DSC#Prg select, which posts 1 or 0.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "PROGRAM"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Literal colon; as Controls(15) it follows the program caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = ":"
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_CHOICE_DISPLAY_PROGRAM; becomes Controls(16). It is the text of the
    ''' preselected option with value 1, used only when the description has IsPrg set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_CHOICE_DISPLAY_PROGRAM"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key CHOICE_NO; becomes Controls(17), the option with value 0 in the IsPrg branch.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "CHOICE_NO"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key CHOICE_NO again, as a separate instance; becomes Controls(18). It is the preselected
    ''' option with value 0 in the branch without IsPrg.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "CHOICE_NO"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_CHOICE_DISPLAY_PROGRAM again; becomes Controls(19), the option with value 1 in
    ''' the branch without IsPrg.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_CHOICE_DISPLAY_PROGRAM"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key COLOR; becomes Controls(20), the caption of the color list in the description editor.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "COLOR"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Literal colon; as Controls(21) it follows the color caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = ":"
        Return ctrl
    End Function

    ''' <summary>
    ''' Key CHOICE_NONE; becomes Controls(22). It is the text of the color list's first entry,
    ''' written before the G option.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "CHOICE_NONE"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_COLOR_DESC_G; becomes Controls(23), the text of the G option, which is
    ''' preselected when ColorKey is G.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_COLOR_DESC_G"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_COLOR_DESC_Y; becomes Controls(24), the text of the Y option.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_COLOR_DESC_Y"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_COLOR_DESC_R; becomes Controls(25), the text of the R option.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_COLOR_DESC_R"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_COLOR_DESC_B; becomes Controls(26), the text of the B option.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_COLOR_DESC_B"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_COLOR_DESC_M; becomes Controls(27), the text of the M option.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_COLOR_DESC_M"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_COLOR_DESC_C; becomes Controls(28), the text of the C option and the last
    ''' color entry.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_COLOR_DESC_C"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key OPTIONS; becomes Controls(29), the caption above the options text area.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "OPTIONS"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Literal colon; as Controls(30) it follows the options caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = ":"
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_KEY; becomes Controls(31). It is the left-hand name in the first
    ''' key=description syntax hint, wrapped in escaped angle brackets.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_KEY"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key DESCRIPTION; becomes Controls(32), the right-hand name in the first syntax hint.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "DESCRIPTION"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_KEY; becomes Controls(33), the left-hand name in the second syntax hint line.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_KEY"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key DESCRIPTION; becomes Controls(34), the right-hand name in the second syntax hint line.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "DESCRIPTION"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_DEFAULT_FOR_TEMPLATE; becomes Controls(35), the caption of the
    ''' template-default row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_DEFAULT_FOR_TEMPLATE"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Literal colon; as Controls(36) it follows the template-default caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = ":"
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_TEMPLATE_REPLACE_VALUE; becomes Controls(37). It is written right after the
    ''' TemplateValueOn checkbox, whose state decides whether a .Tpl$ file is written or removed on
    ''' save.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_TEMPLATE_REPLACE_VALUE"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_NODE_PROPERTIES; becomes Controls(38), the heading of the node editor shown
    ''' when EditNode is in the query string.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_NODE_PROPERTIES"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_NODE_NAME; becomes Controls(39), the caption of the read-only NodeName field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_NODE_NAME"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Literal colon; as Controls(40) it follows the node-name caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = ":"
        Return ctrl
    End Function

    ''' <summary>
    ''' Key RENAME; becomes Controls(41), the caption of the NewName row. It is rendered only when
    ''' the node has no $Root file.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "RENAME"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Literal colon; as Controls(42) it follows the rename caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = ":"
        Return ctrl
    End Function

    ''' <summary>
    ''' Key DUPLICATE; becomes Controls(43), the caption of the DBLName row. Like the rename row, it
    ''' is rendered only without $Root.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "DUPLICATE"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Literal colon; as Controls(44) it follows the duplicate caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = ":"
        Return ctrl
    End Function

    ''' <summary>
    ''' Key DELETE; becomes Controls(45), the caption of the node delete row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "DELETE"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Literal colon; as Controls(46) it follows the delete caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = ":"
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_MSG_ERR_RENAME_OR_DELETE_ROOT; becomes Controls(47). It is shown in place of
    ''' the rename, duplicate and delete rows when the node contains a $Root file.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_MSG_ERR_RENAME_OR_DELETE_ROOT"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key BEHAVIOUR; becomes Controls(48), the caption of the folder behaviour cell, which edits
    ''' the $Dir description.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "BEHAVIOUR"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Literal colon; as Controls(49) it follows the behaviour caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = ":"
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_TEMPLATE_CREATE_FOLDER; becomes Controls(50), the caption of the DSC#MakeDir
    ''' select.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_TEMPLATE_CREATE_FOLDER"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key CHOICE_YES; becomes Controls(51), the preselected option with value 1 when MakeDir is
    ''' set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "CHOICE_YES"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key CHOICE_NO; becomes Controls(52), the option with value 0 in the MakeDir branch.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "CHOICE_NO"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key CHOICE_NO, separate instance; becomes Controls(53), the preselected option with value 0
    ''' when MakeDir is not set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "CHOICE_NO"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key CHOICE_YES, separate instance; becomes Controls(54), the option with value 1 when
    ''' MakeDir is not set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "CHOICE_YES"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_TEMPLATE_COPY_FOLDER_CONTENT; becomes Controls(55), the caption of the
    ''' DSC#CopyDir select.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_TEMPLATE_COPY_FOLDER_CONTENT"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key CHOICE_YES; becomes Controls(56), the preselected option with value 1 when CopyDir is
    ''' set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "CHOICE_YES"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key CHOICE_NO; becomes Controls(57), the option with value 0 in the CopyDir branch.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "CHOICE_NO"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key CHOICE_NO, separate instance; becomes Controls(58), the preselected option with value 0
    ''' when CopyDir is not set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "CHOICE_NO"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key CHOICE_YES, separate instance; becomes Controls(59), the option with value 1 when
    ''' CopyDir is not set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "CHOICE_YES"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key TEMPLATE; becomes Controls(60), the first word of the caption of the template-creation
    ''' cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "TEMPLATE"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Key CREATE; becomes Controls(61), written after a line break in the template caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "CREATE"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Literal colon; as Controls(62) it ends the template caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control64() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = ":"
        Return ctrl
    End Function

    ''' <summary>
    ''' Key HOUSEBASE_MSG_ERR_NO_RIGHT; becomes Controls(63), the last label. It is the only content
    ''' written when the right check at the start of rendering fails.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As Label
        Dim activator As IServiceProvider = Global.WebObjectActivatorStandIn.WebObjectActivator
        Dim ctrl As Label
        If activator IsNot Nothing Then
            ctrl = CType(Global.WebObjectActivatorStandIn.WebObjectActivator.GetService(GetType(Label)), Label)
        Else
            ctrl = New Label()
        End If
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = Convert.ToString(Me.GetGlobalResourceObject("Resource", "HOUSEBASE_MSG_ERR_NO_RIGHT"), CultureInfo.CurrentCulture)
        Return ctrl
    End Function

    ''' <summary>
    ''' Calls InitializeCulture before building any label, so every GetGlobalResourceObject lookup
    ''' in the builders runs under the request's culture. Labels are created and added in the order
    ''' control2 through control65, which fixes their positions among the children: control k lands
    ''' at index k minus 2, so control2 is Controls(0) and control65 is Controls(63).
    ''' __Render__control1 reaches the labels only by these indexes, so inserting, removing or
    ''' reordering a builder shifts every later index.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As panels_computer_assistants_housebasebrowser_hbbrowser_mainframe_aspx)
        Me.InitializeCulture()
        Dim control2 As Label = Me.__BuildControl__control2()
        Dim control3, control4, control5, control6, control7, control8, control9, control10, control11, control12, control13, control14, control15, control16, control17, control18, control19, control20, control21, control22, control23, control24, control25, control26, control27, control28, control29, control30, control31, control32, control33, control34, control35, control36, control37, control38, control39, control40, control41, control42, control43, control44, control45, control46, control47, control48, control49, control50, control51, control52, control53, control54, control55, control56, control57, control58, control59, control60, control61, control62, control63, control64, control65 As Label
        ' The page arrives as __ctrl and is addressed through IParserAccessor, so each label is
        ' added as one of its child controls.
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(control2)
        control3 = Me.__BuildControl__control3()
        parser.AddParsedSubObject(control3)
        control4 = Me.__BuildControl__control4()
        parser.AddParsedSubObject(control4)
        control5 = Me.__BuildControl__control5()
        parser.AddParsedSubObject(control5)
        control6 = Me.__BuildControl__control6()
        parser.AddParsedSubObject(control6)
        control7 = Me.__BuildControl__control7()
        parser.AddParsedSubObject(control7)
        control8 = Me.__BuildControl__control8()
        parser.AddParsedSubObject(control8)
        control9 = Me.__BuildControl__control9()
        parser.AddParsedSubObject(control9)
        control10 = Me.__BuildControl__control10()
        parser.AddParsedSubObject(control10)
        control11 = Me.__BuildControl__control11()
        parser.AddParsedSubObject(control11)
        control12 = Me.__BuildControl__control12()
        parser.AddParsedSubObject(control12)
        control13 = Me.__BuildControl__control13()
        parser.AddParsedSubObject(control13)
        control14 = Me.__BuildControl__control14()
        parser.AddParsedSubObject(control14)
        control15 = Me.__BuildControl__control15()
        parser.AddParsedSubObject(control15)
        control16 = Me.__BuildControl__control16()
        parser.AddParsedSubObject(control16)
        control17 = Me.__BuildControl__control17()
        parser.AddParsedSubObject(control17)
        control18 = Me.__BuildControl__control18()
        parser.AddParsedSubObject(control18)
        control19 = Me.__BuildControl__control19()
        parser.AddParsedSubObject(control19)
        control20 = Me.__BuildControl__control20()
        parser.AddParsedSubObject(control20)
        control21 = Me.__BuildControl__control21()
        parser.AddParsedSubObject(control21)
        control22 = Me.__BuildControl__control22()
        parser.AddParsedSubObject(control22)
        control23 = Me.__BuildControl__control23()
        parser.AddParsedSubObject(control23)
        control24 = Me.__BuildControl__control24()
        parser.AddParsedSubObject(control24)
        control25 = Me.__BuildControl__control25()
        parser.AddParsedSubObject(control25)
        control26 = Me.__BuildControl__control26()
        parser.AddParsedSubObject(control26)
        control27 = Me.__BuildControl__control27()
        parser.AddParsedSubObject(control27)
        control28 = Me.__BuildControl__control28()
        parser.AddParsedSubObject(control28)
        control29 = Me.__BuildControl__control29()
        parser.AddParsedSubObject(control29)
        control30 = Me.__BuildControl__control30()
        parser.AddParsedSubObject(control30)
        control31 = Me.__BuildControl__control31()
        parser.AddParsedSubObject(control31)
        control32 = Me.__BuildControl__control32()
        parser.AddParsedSubObject(control32)
        control33 = Me.__BuildControl__control33()
        parser.AddParsedSubObject(control33)
        control34 = Me.__BuildControl__control34()
        parser.AddParsedSubObject(control34)
        control35 = Me.__BuildControl__control35()
        parser.AddParsedSubObject(control35)
        control36 = Me.__BuildControl__control36()
        parser.AddParsedSubObject(control36)
        control37 = Me.__BuildControl__control37()
        parser.AddParsedSubObject(control37)
        control38 = Me.__BuildControl__control38()
        parser.AddParsedSubObject(control38)
        control39 = Me.__BuildControl__control39()
        parser.AddParsedSubObject(control39)
        control40 = Me.__BuildControl__control40()
        parser.AddParsedSubObject(control40)
        control41 = Me.__BuildControl__control41()
        parser.AddParsedSubObject(control41)
        control42 = Me.__BuildControl__control42()
        parser.AddParsedSubObject(control42)
        control43 = Me.__BuildControl__control43()
        parser.AddParsedSubObject(control43)
        control44 = Me.__BuildControl__control44()
        parser.AddParsedSubObject(control44)
        control45 = Me.__BuildControl__control45()
        parser.AddParsedSubObject(control45)
        control46 = Me.__BuildControl__control46()
        parser.AddParsedSubObject(control46)
        control47 = Me.__BuildControl__control47()
        parser.AddParsedSubObject(control47)
        control48 = Me.__BuildControl__control48()
        parser.AddParsedSubObject(control48)
        control49 = Me.__BuildControl__control49()
        parser.AddParsedSubObject(control49)
        control50 = Me.__BuildControl__control50()
        parser.AddParsedSubObject(control50)
        control51 = Me.__BuildControl__control51()
        parser.AddParsedSubObject(control51)
        control52 = Me.__BuildControl__control52()
        parser.AddParsedSubObject(control52)
        control53 = Me.__BuildControl__control53()
        parser.AddParsedSubObject(control53)
        control54 = Me.__BuildControl__control54()
        parser.AddParsedSubObject(control54)
        control55 = Me.__BuildControl__control55()
        parser.AddParsedSubObject(control55)
        control56 = Me.__BuildControl__control56()
        parser.AddParsedSubObject(control56)
        control57 = Me.__BuildControl__control57()
        parser.AddParsedSubObject(control57)
        control58 = Me.__BuildControl__control58()
        parser.AddParsedSubObject(control58)
        control59 = Me.__BuildControl__control59()
        parser.AddParsedSubObject(control59)
        control60 = Me.__BuildControl__control60()
        parser.AddParsedSubObject(control60)
        control61 = Me.__BuildControl__control61()
        parser.AddParsedSubObject(control61)
        control62 = Me.__BuildControl__control62()
        parser.AddParsedSubObject(control62)
        control63 = Me.__BuildControl__control63()
        parser.AddParsedSubObject(control63)
        control64 = Me.__BuildControl__control64()
        parser.AddParsedSubObject(control64)
        control65 = Me.__BuildControl__control65()
        parser.AddParsedSubObject(control65)
        ' From here on the page is drawn by __Render__control1 instead of by rendering its
        ' children in sequence. A label appears only where that method calls RenderControl on it.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
    End Sub

    ''' <summary>
    ''' Writes the whole response. Before drawing anything below the banner, it carries out whatever
    ''' file action the posted form or query string asks for, so the listing already reflects it.
    ''' The container passed in is the page the delegate was set on, so Controls(n) is the label
    ''' added n-th. Literal HTML comes from resource slices whose offsets run back to back, for
    ''' example 0 plus 318 gives 318 and 318 plus 518 gives 836.
    ''' </summary>
    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' Starts as Nothing and is raised with late-bound addition, so the first listed file gets
        ' 1. It rises for every file whose name doesn't start with $, including .last$ backups and
        ' types that draw no row. The ids FormTxtN, td_save_N and td_functions_N therefore stay
        ' unique but can skip numbers.
        Dim counter As Object
        ' Set only for the Disabled attribute while it has no description. Otherwise it stays
        ' Nothing, which VB compares equal to an empty string, so the options text area gets no
        ' hint.
        Dim optionHint As String
        ' Filled only by the built-in attribute cases, and only when the description is blank. A
        ' single space still counts as a value and pre-checks the template box. Nothing or an
        ' empty string leaves that choice to the .Tpl$ file.
        Dim defaultValue As String
        ' The first slice ends inside a script tag's src attribute. The next line supplies the
        ' resolved script URL, and the one after closes the quote, the tag and the head.
        Me.WriteUTF8ResourceString(__w, 0, 318, True)
        ' ResolveUrl turns the ~ prefix into the application's root path; the query-string part
        ' passes through unchanged.
        __w.Write(Me.Page.ResolveUrl("~/scripts/altavio.js?rev16382"))
        __w.Write("""></script>" & vbCrLf & "</head>" & vbCrLf & "<body link=""#000000"" vlink=""#000000"" alink=""#000000"">" & vbCrLf & vbCrLf)
        ' Every file action and both panels sit behind this right check. When it fails, the only
        ' page content is Controls(63), and no posted action is carried out. The scroll
        ' restoration near the end runs in either case.
        If SecurityHelper.HasRight(CType(23, HouseBaseData.[Enum].Configuration), False, CType(1, HouseBaseData.[Enum].UserRightCategory)) Then
            Dim actPath As Object
            Dim houseBasePath As String = Visi2Helper.HouseBasePath
            Dim templatePath As String = Visi2Helper.TemplatePath
            Dim hbAccess As InterfacesAndClasses.HouseBaseAccess
            Dim dirName As String
            ' Autosave of one text attribute, posted by the blur handler of its field. HBPath is
            ' the full path of the .txt file. Its directory opens a HouseBaseAccess, and its name
            ' without extension addresses the value.
            If Me.Request.Form("DoSaveTextAndUndoFile") <> "" Then
                dirName = Path.GetDirectoryName(Me.Request.Form("HBPath"))
                If Directory.Exists(dirName) Then
                    hbAccess = New InterfacesAndClasses.HouseBaseAccess(dirName)
                    ' Keeps the value from before the first unconfirmed change. The old text is
                    ' copied to HBPath.last$ only when it differs from the posted value and no
                    ' backup exists yet. Example: stored A and a post of B give backup A and value
                    ' B; a later post of C leaves the backup at A. Both operands of And are
                    ' evaluated.
                    If Not hbAccess.ReadText(Path.GetFileNameWithoutExtension(Me.Request.Form("HBPath")), "") = Me.Request.Form("Value") And Not File.Exists(Me.Request.Form("HBPath") & ".last$") Then
                        HouseBaseData.IOAccess.FileWriteAllText(Me.Request.Form("HBPath") & ".last$", hbAccess.ReadText(Path.GetFileNameWithoutExtension(Me.Request.Form("HBPath")), ""))
                    End If
                    ' Written whether or not the value differs from what was stored.
                    hbAccess.WriteText(Path.GetFileNameWithoutExtension(Me.Request.Form("HBPath")), Me.Request.Form("Value"))
                End If
            End If
            ' Confirming deletes the backup and so ends the undo chain; the next differing save
            ' takes a fresh snapshot.
            If Me.Request.Form("DoConfirmSave") <> "" Then
                dirName = Path.GetDirectoryName(Me.Request.Form("HBPath"))
                If Directory.Exists(dirName) And File.Exists(Me.Request.Form("HBPath") & ".last$") Then
                    HouseBaseData.IOAccess.FileDelete(Me.Request.Form("HBPath") & ".last$")
                End If
            End If
            Dim currentText As String
            ' Undo swaps instead of only reverting: the current text moves into the backup and the
            ' backup's text becomes the value, so a second undo brings the first back. Example:
            ' value B with backup A becomes value A with backup B. File.ReadAllText reads
            ' HBPath.last$ directly, so this relies on that file being present.
            If Me.Request.Form("DoUndoSave") <> "" Then
                dirName = Path.GetDirectoryName(Me.Request.Form("HBPath"))
                If Directory.Exists(dirName) Then
                    hbAccess = New InterfacesAndClasses.HouseBaseAccess(dirName)
                    currentText = hbAccess.ReadText(Path.GetFileNameWithoutExtension(Me.Request.Form("HBPath")), "")
                    hbAccess.WriteText(Path.GetFileNameWithoutExtension(Me.Request.Form("HBPath")), File.ReadAllText(Me.Request.Form("HBPath") & ".last$"))
                    HouseBaseData.IOAccess.FileWriteAllText(Me.Request.Form("HBPath") & ".last$", currentText)
                End If
            End If
            Dim basePath As String
            ' Permanent removal of a soft-deleted attribute. ConfirmDeleteAttribute.x is the x
            ' coordinate an image input posts, so either the named button or the image triggers
            ' it. Here HBPath names the backup itself. Its last six characters, the length of
            ' .last$, are cut off, so Color.txt.last$ gives Color.txt.
            If Not Me.Request.Form("DoConfirmDelete") = "" Or Not Me.Request.Form("ConfirmDeleteAttribute.x") = "" Then
                basePath = Left(Me.Request.Form("HBPath"), Len(Me.Request.Form("HBPath")) - 6)
                ' Deletes the value, description and template backups of that attribute; any that
                ' don't exist are skipped.
                If File.Exists(basePath & ".last$") Then
                    HouseBaseData.IOAccess.FileDelete(basePath & ".last$")
                End If
                If File.Exists(basePath & ".desc.last$") Then
                    HouseBaseData.IOAccess.FileDelete(basePath & ".desc.last$")
                End If
                If File.Exists(basePath & ".tpl$.last$") Then
                    HouseBaseData.IOAccess.FileDelete(basePath & ".tpl$.last$")
                End If
            End If
            Dim restorePath As String
            ' Restores a soft-deleted attribute from the same trimmed base path. Each backup is
            ' moved back only when its live file is missing. A value created since the delete is
            ' therefore never overwritten, and its backup stays where it is.
            If Not Me.Request.Form("DoUndoDelete") = "" Or Not Me.Request.Form("UndoDeleteAttribute.x") = "" Then
                restorePath = Left(Me.Request.Form("HBPath"), Len(Me.Request.Form("HBPath")) - 6)
                If File.Exists(restorePath & ".last$") And Not File.Exists(restorePath) Then
                    HouseBaseData.IOAccess.FileMove(restorePath & ".last$", restorePath)
                End If
                If File.Exists(restorePath & ".desc.last$") And Not File.Exists(restorePath & ".desc") Then
                    HouseBaseData.IOAccess.FileMove(restorePath & ".desc.last$", restorePath & ".desc")
                End If
                If File.Exists(restorePath & ".tpl$.last$") And Not File.Exists(restorePath & ".tpl$") Then
                    HouseBaseData.IOAccess.FileMove(restorePath & ".tpl$.last$", restorePath & ".tpl$")
                End If
            End If
            ' Soft delete: the live value, .desc and .Tpl$ files are renamed to .last$ names,
            ' which the listing then shows struck through. Existing backups are deleted first so
            ' each move finds its target free. A pending edit backup has the same name,
            ' HBPath.last$, so it is dropped here.
            If Not Me.Request.Form("DoDeleteAttribute") = "" Or Not Me.Request.Form("DeleteAttribute.x") = "" Then
                If File.Exists(Me.Request.Form("HBPath") & ".last$") Then
                    HouseBaseData.IOAccess.FileDelete(Me.Request.Form("HBPath") & ".last$")
                End If
                If File.Exists(Me.Request.Form("HBPath") & ".desc.last$") Then
                    HouseBaseData.IOAccess.FileDelete(Me.Request.Form("HBPath") & ".desc.last$")
                End If
                If File.Exists(Me.Request.Form("HBPath") & ".Tpl$.last$") Then
                    HouseBaseData.IOAccess.FileDelete(Me.Request.Form("HBPath") & ".Tpl$.last$")
                End If
                If File.Exists(Me.Request.Form("HBPath")) Then
                    HouseBaseData.IOAccess.FileMove(Me.Request.Form("HBPath"), Me.Request.Form("HBPath") & ".last$")
                End If
                If File.Exists(Me.Request.Form("HBPath") & ".desc") Then
                    HouseBaseData.IOAccess.FileMove(Me.Request.Form("HBPath") & ".desc", Me.Request.Form("HBPath") & ".desc.last$")
                End If
                If File.Exists(Me.Request.Form("HBPath") & ".Tpl$") Then
                    HouseBaseData.IOAccess.FileMove(Me.Request.Form("HBPath") & ".Tpl$", Me.Request.Form("HBPath") & ".Tpl$.last$")
                End If
            End If
            ' Working variables for the later actions and the three panels, declared once so every
            ' branch below shares them.
            Dim lastFile, undoFile As String
            Dim templateName As Object
            Dim gfx As Graphics
            Dim bmp As Bitmap
            Dim ext, fileName, entry As String
            Dim writer As HouseBaseData.IOAccess.IOStreamWriter
            Dim propDesc As InterfacesAndClasses.HouseBaseAccess.HBPropDescription
            Dim hbFile As Object
            Dim dirAccess As InterfacesAndClasses.HouseBaseAccess
            Dim value As String
            Dim opt As Object
            Dim editDesc As InterfacesAndClasses.HouseBaseAccess.HBPropDescription
            Dim tplFile As String
            Dim editAccess As InterfacesAndClasses.HouseBaseAccess
            Dim optionEntry As Object
            Dim reader As StreamReader
            Dim tplChecked, tplValue As String
            Dim dirDesc As InterfacesAndClasses.HouseBaseAccess.HBPropDescription
            Dim nodeAccess As InterfacesAndClasses.HouseBaseAccess
            Dim templateDir, templatePrefix As String
            ' Accept all. Here HBPath is a directory, and every .last$ file beneath it at any
            ' depth is deleted. This confirms pending edits and makes soft deletes final.
            If Me.Request.Form("DoConfirmSaveAll") <> "" AndAlso Directory.Exists(Me.Request.Form("HBPath")) Then
                For Each lastFile In Directory.GetFiles(Me.Request.Form("HBPath"), "*.last$", SearchOption.AllDirectories)
                    HouseBaseData.IOAccess.FileDelete(lastFile)
                Next
            End If
            ' Undo all. Each backup's text is written to its own name minus the six-character
            ' .last$ suffix, and then the backup is removed. Example: Color.txt.last$ goes back to
            ' Color.txt and Color.txt.desc.last$ to Color.txt.desc. A soft-deleted file is
            ' recreated this way.
            If Me.Request.Form("DoUndoSaveAll") <> "" AndAlso Directory.Exists(Me.Request.Form("HBPath")) Then
                For Each undoFile In Directory.GetFiles(Me.Request.Form("HBPath"), "*.last$", SearchOption.AllDirectories)
                    HouseBaseData.IOAccess.FileWriteAllText(Left(undoFile, Len(undoFile) - 6), File.ReadAllText(undoFile))
                    HouseBaseData.IOAccess.FileDelete(undoFile)
                Next
            End If
            ' Renames the node directory HBPath within its parent. NewName must be non-empty, must
            ' not match an existing sibling directory, and must equal its own Path.GetFileName.
            ' That last check refuses any name containing a directory separator: Kitchen passes,
            ' while a\b yields b and is refused.
            If Me.Request.Form("DoRename") <> "" AndAlso (Not Me.Request.Form("NewName") = "" And Not Directory.Exists(Path.GetDirectoryName(Me.Request.Form("HBPath")) & "\" & Me.Request.Form("NewName"))) AndAlso Path.GetFileName(Me.Request.Form("NewName")) = Me.Request.Form("NewName") Then
                HouseBaseData.IOAccess.DirectoryMove(Me.Request.Form("HBPath"), Path.GetDirectoryName(Me.Request.Form("HBPath")) & "\" & Me.Request.Form("NewName"), False)
            End If
            ' Duplicates the node as a sibling named DblName, only when that name is non-empty and
            ' not taken. The create and copy calls read DBLName; Request.Form lookups ignore key
            ' case, so both spellings address the node editor's DBLName field. CopyAll then fills
            ' the new directory from HBPath.
            If Me.Request.Form("DoDupl") <> "" AndAlso (Not Me.Request.Form("DblName") = "" And Not Directory.Exists(Path.GetDirectoryName(Me.Request.Form("HBPath")) & "\" & Me.Request.Form("DblName"))) Then
                HouseBaseData.IOAccess.DirectoryCreate(Path.GetDirectoryName(Me.Request.Form("HBPath")) & "\" & Me.Request.Form("DBLName"))
                CopyAll(Me.Request.Form("HBPath"), Path.GetDirectoryName(Me.Request.Form("HBPath")) & "\" & Me.Request.Form("DBLName"))
            End If
            ' Recursive delete of the node directory, done only when IsInHouseBase places HBPath
            ' at or beneath the house base path.
            If Me.Request.Form("DoDelete") <> "" AndAlso IsInHouseBase(Me.Request.Form("HBPath"), houseBasePath) Then
                HouseBaseData.IOAccess.DirectoryDelete(Me.Request.Form("HBPath"), True)
            End If
            ' Reached through the confirm link on a picture row, as a GET carrying the file path
            ' in DeleteFile. The file and its .desc and .Tpl$ companions are deleted outright,
            ' each only if present, and no .last$ backup is made.
            If Me.Request.QueryString("DeleteFile") <> "" AndAlso IsInHouseBase(Me.Request.QueryString("DeleteFile"), houseBasePath) Then
                If File.Exists(Me.Request.QueryString("DeleteFile")) Then
                    HouseBaseData.IOAccess.FileDelete(Me.Request.QueryString("DeleteFile"))
                End If
                If File.Exists(Me.Request.QueryString("DeleteFile") & ".desc") Then
                    HouseBaseData.IOAccess.FileDelete(Me.Request.QueryString("DeleteFile") & ".desc")
                End If
                If File.Exists(Me.Request.QueryString("DeleteFile") & ".Tpl$") Then
                    HouseBaseData.IOAccess.FileDelete(Me.Request.QueryString("DeleteFile") & ".Tpl$")
                End If
            End If
            ' Needs both FileUpload and ActPath. The script opens HBUploadFile.aspx in a popup
            ' with the folder and the existing file name URL-encoded; this is how a picture row's
            ' upload link replaces its file.
            If Not Me.Request.QueryString("FileUpload") = "" And Not Me.Request.QueryString("ActPath") = "" Then
                __w.Write(vbCrLf & "        <script>" & vbCrLf & "        window.open('HBUploadFile.aspx?Path=")
                __w.Write(Me.Server.UrlEncode(Me.Request.QueryString("ActPath")))
                __w.Write("&Filename=")
                __w.Write(Me.Server.UrlEncode(Me.Request.QueryString("FileUpload")))
                __w.Write("' ,'FileUp','height=40,width=600,scrollbars=0');" & vbCrLf & "        " & vbCrLf & "        </script>" & vbCrLf & "    ")
            End If
            ' Saves the node HBPath as a template under templatePath. TemplateName must be a bare
            ' name. The target name is the parent folder's path relative to the house base, with
            ' separators turned into dots, then a dot and the template name. Example: base C:\HB
            ' and node C:\HB\EG\Room\Lamp give EG\Room, so the target is EG.Room.MyTpl.
            If Me.Request.Form("DoTemplate") <> "" AndAlso Path.GetFileName(Me.Request.Form("TemplateName")) = Me.Request.Form("TemplateName") Then
                dirName = Path.GetDirectoryName(Me.Request.Form("HBPath"))
                If Directory.Exists(dirName) And Directory.Exists(templatePath) Then
                    hbAccess = New InterfacesAndClasses.HouseBaseAccess(Me.Request.Form("HBPath"))
                    ' Len(houseBasePath) + 2 skips the base and the separator after it: for base
                    ' C:\HB, which is 5 characters, Mid starts at 7. For a node directly under the
                    ' base, the parent equals the base, so Mid yields an empty string and the name
                    ' starts with a dot.
                    templateName = Replace(Mid(Path.GetDirectoryName(Me.Request.Form("HBPath")), Len(houseBasePath) + 2), "\", ".") & "." & Me.Request.Form("TemplateName")
                    hbAccess.MakeTemplate(CStr(templatePath & "\" & templateName))
                End If
            End If
            ' Adds a text attribute named NewPropName with empty content to the folder HBPath. All
            ' three fields must be present.
            If Not Me.Request.Form("BtNewPropTextDo") = "" And Not Me.Request.Form("NewPropName") = "" And Not Me.Request.Form("HBPath") = "" Then
                hbAccess = New InterfacesAndClasses.HouseBaseAccess(Me.Request.Form("HBPath"))
                hbAccess.WriteText(Me.Request.Form("NewPropName"), "")
            End If
            ' Adds a file attribute. The upload popup gets only the folder and no file name,
            ' unlike the replace link on picture rows.
            If Not Me.Request.Form("BtNewPropFileDo") = "" And Not Me.Request.Form("HBPath") = "" Then
                __w.Write(vbCrLf & "        <script>" & vbCrLf & "            window.open('HBUploadFile.aspx?Path=")
                __w.Write(Me.Server.UrlEncode(Me.Request.Form("HBPath")))
                __w.Write("' ,'FileUp','height=40,width=600,scrollbars=0');" & vbCrLf & "            </script>" & vbCrLf & "    ")
            End If
            ' Creates a 50 by 50 picture filled with WhiteSmoke in the folder HBPath. The
            ' extension comes from NewPropName and defaults to .jpg when it is missing or only a
            ' dot: Icon becomes Icon.jpg, and Icon.png stays Icon.png. The second check puts a dot
            ' in front of an extension that lacks one.
            If Not Me.Request.Form("BtNewPropPicDo") = "" And Not Me.Request.Form("NewPropName") = "" And Not Me.Request.Form("HBPath") = "" Then
                bmp = New Bitmap(50, 50)
                fileName = Path.GetFileNameWithoutExtension(Me.Request.Form("NewPropName"))
                ext = Path.GetExtension(Me.Request.Form("NewPropName"))
                If ext = "" Or ext = "." Then
                    ext = ".jpg"
                End If
                If Mid(ext, 1, 1) <> "." Then
                    ext = "." & ext
                End If
                gfx = Graphics.FromImage(bmp)
                ' Finally disposes the Graphics and the Bitmap even when Save throws.
                Try
                    gfx.FillRectangle(Brushes.WhiteSmoke, 0, 0, bmp.Size.Width, bmp.Size.Height)
                    bmp.Save(Me.Request.Form("HBPath") & "\" & fileName & ext)
                Finally
                    gfx.Dispose()
                    bmp.Dispose()
                End Try
                bmp = Nothing
            End If
            ' Rewrites the .desc file beside DescFilepath, which must lie within the house base.
            ' Each form field named DSC#something becomes a line something=value, with line breaks
            ' flattened to spaces. Example: DSC#Desc holding the lines A and B is written as
            ' Desc=A B. Visible DSC# fields include Desc, LongDesc, ConfigPageEntry and Prg in the
            ' attribute editor, and MakeDir and CopyDir in the node editor.
            If Not Me.Request.Form("SaveDescriptions") = "" And Not Me.Request.Form("DescFilepath") = "" AndAlso IsInHouseBase(Me.Request.Form("DescFilepath"), houseBasePath) Then
                writer = New HouseBaseData.IOAccess.IOStreamWriter(Me.Request.Form("DescFilepath") & ".desc", False, System.Text.Encoding.Default)
                For Each entry In Me.Request.Form
                    If Mid(entry, 1, 4) = "DSC#" Then
                        writer.WriteLine(Mid(entry, 5) & "=" & Replace(Me.Request.Form(entry), vbCrLf, " "))
                    End If
                Next
                ' DescOptions is split on line feeds. Each line that is neither blank nor just =
                ' is stored as Option= plus the line, so 1=On becomes Option=1=On.
                For Each entry In Split(Me.Request.Form("DescOptions"), vbLf)
                    If Not entry.Trim() = "" And Not entry.Trim() = "=" Then
                        writer.WriteLine("Option=" & entry)
                    End If
                Next
                ' The .desc writer is closed before the variable is reused for the optional .Tpl$
                ' file.
                writer.Close()
                ' A checked TemplateValueOn writes the .Tpl$ file. Its text is stored only for
                ' .txt attributes, compared upper-case; other types get an empty .Tpl$ whose
                ' presence alone marks the template. Unchecking deletes an existing .Tpl$.
                ' Example: Color.txt stores TemplateValue, while Icon.jpg gets an empty file.
                If Me.Request.Form("TemplateValueOn") <> "" Then
                    writer = New HouseBaseData.IOAccess.IOStreamWriter(Me.Request.Form("DescFilepath") & ".Tpl$", False, System.Text.Encoding.Default)
                    If Path.GetExtension(Me.Request.Form("DescFilepath")).ToUpper() = ".TXT" Then
                        writer.WriteLine(Me.Request.Form("TemplateValue"))
                    End If
                    writer.Close()
                ElseIf File.Exists(Me.Request.Form("DescFilepath") & ".Tpl$") Then
                    HouseBaseData.IOAccess.FileDelete(Me.Request.Form("DescFilepath") & ".Tpl$")
                End If
            End If
            ' Banner above the two-column layout; it is written after the actions have run.
            __w.Write(vbCrLf & vbCrLf & vbCrLf & "    " & vbCrLf & "    <div class=""w-100 inline-center"">" & vbCrLf & "        <div style=""font-family: Arial; font-weight: bold; color: #AAAAAA;    text-align: center !important;display: block !important"">" & vbCrLf & "            &nbsp;")
            __w.Write("HouseBase Browser")
            __w.Write(vbCrLf & "        </div>" & vbCrLf & "        <div class=""w-100"" style='background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px'></div>" & vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    <div style=""width: 100%; clear: both""></div>" & vbCrLf & vbCrLf & "    ")
            ' Chooses the folder to show. It is ActPath from the query, or the house base when
            ' that is absent; EditNode overrides both. If the result lies outside the base, it
            ' falls back to the base, so ActPath C:\Other shows the base. A missing query value is
            ' Nothing, which compares equal to an empty string here.
            actPath = Me.Request.QueryString("ActPath")
            If actPath = "" Then
                actPath = houseBasePath
            End If
            If Me.Request.QueryString("EditNode") <> "" Then
                actPath = Me.Request.QueryString("EditNode")
            End If
            If Not IsInHouseBase(CStr(actPath), houseBasePath) Then
                actPath = houseBasePath
            End If
            ' Continues the resource at 318, where the first slice ended, and then writes the tree
            ' heading, Controls(0).
            Me.WriteUTF8ResourceString(__w, 318, 518, True)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "                            </b>" & vbCrLf & "                        </font>" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & vbCrLf & "            </table>" & vbCrLf & "        </font>" & vbCrLf & vbCrLf & "        <div style=""color: white"">" & vbCrLf & "            ")
            ' TopNode and ListDir produce the tree column for the house base, with actPath as the
            ' current folder. They receive the two paths but not __w.
            TopNode(houseBasePath, CStr(actPath))
            ListDir(houseBasePath, CStr(actPath), 0)
            __w.Write(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "    </td>" & vbCrLf & vbCrLf & vbCrLf & "    <td width=""490"" valign=""Top"" class="""" style=""color: white"">" & vbCrLf & vbCrLf & "    ")
            ' Picks the right-hand panel. With neither EditNode nor EditDescription it shows the
            ' property list of actPath; with EditDescription, the description editor; with
            ' EditNode, the node editor.
            If Me.Request.QueryString("EditNode") = "" Then
                If Me.Request.QueryString("EditDescription") = "" Then
                    Me.WriteUTF8ResourceString(__w, 836, 320, True)
                    parameterContainer.Controls(1).RenderControl(__w)
                    __w.Write(vbCrLf & "                            </b>" & vbCrLf & "                        </font>" & vbCrLf & "                    </td>" & vbCrLf & "                    <td align=""right"" class=""bgcolorcccccc"" style=""color: white"">" & vbCrLf & vbCrLf & "                        ")
                    ' A form carrying the folder as HBPath, the shape the accept-all and undo-all
                    ' actions expect, is written only below the house base root. It also needs
                    ' some .last$ file at any depth under actPath. Both sides of And are
                    ' evaluated, so the recursive scan also runs at the root.
                    If Not actPath = houseBasePath And Directory.GetFiles(CStr(actPath), "*.last$", SearchOption.AllDirectories).Length > 0 Then
                        __w.Write(vbCrLf & "                            <form method=""post"" action=""HBBrowser_MainFrame.aspx?ActPath=")
                        __w.Write(Me.Server.UrlEncode(CStr(actPath)))
                        __w.Write(""">" & vbCrLf & "                                <input name=""HBPath"" type=""hidden"" value=""")
                        __w.Write(actPath)
                        __w.Write("""/>" & vbCrLf & "                                <input type=""hidden"" name=""H_ScrollY"" value=""")
                        ' H_ScrollY is echoed, attribute-encoded, in each form so the scroll
                        ' position survives the post; the end of the page restores it.
                        __w.Write(HttpUtility.HtmlAttributeEncode(Me.Request.Form("H_ScrollY")))
                        Me.WriteUTF8ResourceString(__w, 1156, 593, True)
                    End If
                    __w.Write(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & vbCrLf & "                ")
                    ' One accessor for the folder serves the description and value reads of every
                    ' listed file.
                    dirAccess = New InterfacesAndClasses.HouseBaseAccess(CStr(actPath))
                    ' Lists only the folder's own files, not its subfolders. Names whose part
                    ' before the last extension starts with $ are skipped. This hides markers such
                    ' as $Root and the folder description $Dir.desc.
                    For Each hbFile In Directory.GetFiles(CStr(actPath))
                        If Mid(Path.GetFileNameWithoutExtension(CStr(hbFile)), 1, 1) <> "$" Then
                            propDesc = dirAccess.ReadDescription(Path.GetFileName(CStr(hbFile)))
                            counter = counter + 1
                            ' The row type follows the lower-cased last extension. Companion files
                            ' end in .desc or .tpl$ and match no case, so they draw no row.
                            ' Color.txt.last$ falls under .last$.
                            Select Case Path.GetExtension(CStr(hbFile)).ToLower()
                                Case ".last$".ToLower()
                                    ' A backup is listed as a deleted entry only when its live
                                    ' file is gone and it isn't a description or template backup
                                    ' of a text attribute. Both of those suffixes are 15
                                    ' characters long, which is what Right(…, 15) checks. Example:
                                    ' Color.txt.last$ is listed when Color.txt is missing; while
                                    ' Color.txt exists it is a pending edit and stays hidden.
                                    If Not File.Exists(Left(CStr(hbFile), Len(hbFile) - 6)) And Not LCase(Right(CStr(hbFile), 15)) = ".txt.desc.last$" And Not LCase(Right(CStr(hbFile), 15)) = ".txt.tpl$.last$" Then
                                        __w.Write(vbCrLf & "                                <!-- Deleted files -->" & vbCrLf & "                                <form method=""post"" action=""HBBrowser_MainFrame.aspx?ActPath=")
                                        __w.Write(Me.Server.UrlEncode(CStr(actPath)))
                                        __w.Write(""">" & vbCrLf & "                                    <input type=""hidden"" name=""HBPath"" value=""")
                                        ' HBPath is the backup's own path here, the form that the
                                        ' confirm and undo delete actions trim by six characters.
                                        __w.Write(hbFile)
                                        __w.Write("""/>" & vbCrLf & "                                    <input type=""hidden"" name=""HasValueChanged"" value=""""/>" & vbCrLf & "                                    <input type=""hidden"" name=""H_ScrollY"" value=""")
                                        __w.Write(HttpUtility.HtmlAttributeEncode(Me.Request.Form("H_ScrollY")))
                                        Me.WriteUTF8ResourceString(__w, 1749, 279, True)
                                        ' WebColor completes the row's class name; the text rows
                                        ' write the prefix bgcolor just before it in the same way.
                                        __w.Write(propDesc.WebColor())
                                        __w.Write(""">" & vbCrLf & "                                        <td valign=""top"" align=""left"" width=""180"" style=""font-style:italic;text-decoration:line-through"">" & vbCrLf & "                                            ")
                                        ' Stripping two extensions leaves the bare name, so
                                        ' Color.txt.last$ gives Color.
                                        __w.Write(Path.GetFileNameWithoutExtension(Path.GetFileNameWithoutExtension(CStr(hbFile))))
                                        __w.Write(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td valign=""top"" align=""left"" width=""200"" style=""font-style:italic;text-decoration:line-through"">" & vbCrLf & "                                            ")
                                        ' The old value is read straight from the backup file and
                                        ' HTML-encoded.
                                        __w.Write(Visi2Helper.HtmlEncode(File.ReadAllText(CStr(hbFile))))
                                        Me.WriteUTF8ResourceString(__w, 2028, 869, True)
                                    End If
                                Case ".txt".ToLower()
                                    ' Each text attribute gets its own form with the id FormTxt
                                    ' plus the counter. The Assistent button reaches the value
                                    ' through that id.
                                    __w.Write(vbCrLf & "                            <form ID=""FormTxt")
                                    __w.Write(counter)
                                    __w.Write(""" name=""FormTxt"" method=""post"" action=""HBBrowser_MainFrame.aspx?ActPath=")
                                    __w.Write(Me.Server.UrlEncode(CStr(actPath)))
                                    __w.Write(""">" & vbCrLf & "                                <tr valign=""top"" class=""bgcolor")
                                    __w.Write(propDesc.WebColor())
                                    __w.Write(""">" & vbCrLf & "                                    <td width=""180"" valign=""top"" align=""left"" style=""font-size:xx-small;"" title=""")
                                    ' The long description becomes the cell's tooltip.
                                    __w.Write(HttpUtility.HtmlAttributeEncode(propDesc.LongDescription))
                                    __w.Write(""">" & vbCrLf & "                                        <input type=""hidden"" name=""HBPath"" value=""")
                                    ' HBPath is the .txt file itself, the form that the autosave,
                                    ' confirm and undo actions expect.
                                    __w.Write(hbFile)
                                    __w.Write("""/>" & vbCrLf & "                                        <input type=""hidden"" name=""HasValueChanged"" value=""""/>" & vbCrLf & "                                        <input type=""hidden"" name=""H_ScrollY"" value=""")
                                    __w.Write(HttpUtility.HtmlAttributeEncode(Me.Request.Form("H_ScrollY")))
                                    Me.WriteUTF8ResourceString(__w, 2897, 504, True)
                                    __w.Write(Path.GetFileNameWithoutExtension(CStr(hbFile)))
                                    __w.Write("&nbsp;&nbsp;&nbsp;</font><br/>" & vbCrLf & "                                        <font face=""Arial"" size=1>")
                                    __w.Write(Visi2Helper.HtmlEncode(propDesc.Description))
                                    ' Link to the description editor for this file; it keeps the
                                    ' current folder in ActPath.
                                    __w.Write("</font>" & vbCrLf & "                                        <font face=""Arial"">" & vbCrLf & "                                            <a href=""HBBrowser_MainFrame.aspx?EditDescription=")
                                    __w.Write(Me.Server.UrlEncode(CStr(hbFile)))
                                    __w.Write("&ActPath=")
                                    __w.Write(Me.Server.UrlEncode(CStr(actPath)))
                                    Me.WriteUTF8ResourceString(__w, 3401, 264, True)
                                    ' The save actions pass an empty string as the second argument
                                    ' of ReadText, but the listing passes a visible marker text
                                    ' instead.
                                    value = dirAccess.ReadText(Path.GetFileNameWithoutExtension(CStr(hbFile)), "[!!Fehler!!]")
                                    ' Attributes with options get a select whose option keys are
                                    ' the stored values; the others get a free-text area. Both are
                                    ' named Value, which the autosave reads.
                                    If Not propDesc.HasOption() Then
                                        __w.Write(vbCrLf & "                                            <nobr>" & vbCrLf & "                                                <textarea id=""Value"" name=""Value"" style="" font-size:8pt; width:220px; ")
                                        ' Shades the field when no .Tpl$ file sits beside the
                                        ' value, that is, when the attribute has no template
                                        ' default. It goes out through Response instead of __w, so
                                        ' it stays in place only while both reach the response in
                                        ' call order.
                                        If Not File.Exists(CStr(hbFile & ".Tpl$")) Then
                                            Me.Response.Write("background-color:#f0f0f0;")
                                        End If
                                        ' Focus shows the save cell td_save_N and hides the
                                        ' functions cell td_functions_N. Blur reverses that, and
                                        ' if onchange marked the value changed, it clicks
                                        ' DoSaveTextAndUndoFile, whose posted value triggers the
                                        ' autosave at the start of this method. onchange also
                                        ' stores the scroll position in H_ScrollY.
                                        __w.Write("""  onchange=""HasValueChanged.value = 'true'; H_ScrollY.value=getScrollY();"" onfocus=""document.getElementById('td_save_")
                                        __w.Write(counter)
                                        __w.Write("').style.display = ''; document.getElementById('td_functions_")
                                        __w.Write(counter)
                                        __w.Write("').style.display = 'none'; "" onblur=""document.getElementById('td_save_")
                                        __w.Write(counter)
                                        __w.Write("').style.display = 'none'; document.getElementById('td_functions_")
                                        __w.Write(counter)
                                        __w.Write("').style.display = ''; if (HasValueChanged.value == 'true') DoSaveTextAndUndoFile.click();""  rows=3 >")
                                        ' The stored value is HTML-encoded inside the text area.
                                        __w.Write(Visi2Helper.HtmlEncode(value))
                                        __w.Write("</textarea>" & vbCrLf & "                                            </nobr>" & vbCrLf & "                                        ")
                                    Else
                                        __w.Write(vbCrLf & "                                            <nobr>" & vbCrLf & "                                                <select id=""SelValue"" name=""Value"" style=""font-size:8pt; width:220px; ")
                                        If Not File.Exists(CStr(hbFile & ".Tpl$")) Then
                                            Me.Response.Write("background-color:#f0f0f0;")
                                        End If
                                        __w.Write(""" onchange=""HasValueChanged.value = 'true'; H_ScrollY.value=getScrollY();"" onfocus=""document.getElementById('td_save_")
                                        __w.Write(counter)
                                        __w.Write("').style.display = ''; document.getElementById('td_functions_")
                                        __w.Write(counter)
                                        __w.Write("').style.display = 'none'; "" onblur=""document.getElementById('td_save_")
                                        __w.Write(counter)
                                        __w.Write("').style.display = 'none'; document.getElementById('td_functions_")
                                        __w.Write(counter)
                                        __w.Write("').style.display = ''; if (HasValueChanged.value == 'true') DoSaveTextAndUndoFile.click();"" rows=3>" & vbCrLf & "                                                    ")
                                        ' Marks the option whose key equals the stored value after
                                        ' both are trimmed and upper-cased: a stored value of on
                                        ' matches the key ON. The options go out through Response,
                                        ' in step with the surrounding __w writes.
                                        For Each opt In propDesc.Options
                                            Me.Response.Write("<option value=""" & opt.key & """")
                                            If value.Trim().ToUpper() = opt.key.Trim().ToUpper() Then
                                                Me.Response.Write(" Selected ")
                                            End If
                                            Me.Response.Write(" > " & opt.description & "</Option>")
                                        Next
                                        __w.Write(vbCrLf & "                                                </select>" & vbCrLf & "                                            </nobr>" & vbCrLf & vbCrLf & "                                        ")
                                    End If
                                    ' The counter written after the next slice completes the
                                    ' functions cell's id, so both cell ids carry the same N.
                                    __w.Write(vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td ID=""td_save_")
                                    __w.Write(counter)
                                    Me.WriteUTF8ResourceString(__w, 3665, 296, True)
                                    __w.Write(counter)
                                    __w.Write(""" valign=""top"" align=""right"">" & vbCrLf & vbCrLf & "                                        ")
                                    ' A pending edit backup adds an undo control. The slice leaves
                                    ' an attribute open, which the old value fills, HTML-encoded,
                                    ' before the tag is closed.
                                    If File.Exists(CStr(hbFile & ".last$")) Then
                                        Me.WriteUTF8ResourceString(__w, 3961, 517, True)
                                        __w.Write(Visi2Helper.HtmlEncode(File.ReadAllText(CStr(hbFile & ".last$"))))
                                        __w.Write("""/> " & vbCrLf & "                                        ")
                                    End If
                                    Me.WriteUTF8ResourceString(__w, 4478, 332, False)
                                    ' The Assistent button appears for names starting with PRG in
                                    ' any case, or for attributes marked IsPrg; PrgMorning.txt
                                    ' qualifies. It passes the row's Value field to
                                    ' top.showFunctionWizard and marks the value changed, so the
                                    ' next blur saves it. It returns false so the form isn't
                                    ' submitted.
                                    If Mid(Path.GetFileNameWithoutExtension(CStr(hbFile)), 1, 3).ToUpper() = "PRG" Or propDesc.IsPrg Then
                                        Me.Response.Write("<input type=""submit"" onclick=""top.showFunctionWizard(FormTxt" & counter & ".Value); HasValueChanged.value = 'true'; return false;"" name=""Assistent"" value=""Assistent"" Style=""font-size:8pt;padding:0;width:55px;height:20px;background-color:#ccFFcc;""/>")
                                    End If
                                    __w.Write(vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </form>" & vbCrLf & "                        ")
                                ' Picture files get a display row with a thumbnail, an
                                ' edit-description link, and delete, open and upload links.
                                Case ".gif".ToLower(), ".jpg".ToLower(), ".bmp".ToLower(), ".png".ToLower()
                                    __w.Write(vbCrLf & "                            <tr >" & vbCrLf & "                                <td width=""180"" valign=""top"" align=""left"" class=""bgcolordddddd"">" & vbCrLf & "                                    <input type=""hidden"" name=""HBPath"" value=""")
                                    __w.Write(hbFile)
                                    __w.Write("""/>" & vbCrLf & "                                    <font face=""Arial"" size=2>")
                                    __w.Write(Path.GetFileName(CStr(hbFile)))
                                    __w.Write("&nbsp;&nbsp;&nbsp;</font> <br/>" & vbCrLf & "                                    <font face=""Arial"" size=1>")
                                    __w.Write(Visi2Helper.HtmlEncode(propDesc.Description))
                                    __w.Write("</font>" & vbCrLf & "                                    <font face=""Arial"">" & vbCrLf & "                                        <a href=""HBBrowser_MainFrame.aspx?EditDescription=")
                                    __w.Write(Me.Server.UrlEncode(CStr(hbFile)))
                                    __w.Write("&ActPath=")
                                    __w.Write(Me.Server.UrlEncode(CStr(actPath)))
                                    ' The slice ends inside a URL query that takes the encoded
                                    ' file path, followed by the fixed parameters Width=230 and
                                    ' Height=200.
                                    Me.WriteUTF8ResourceString(__w, 4810, 301, True)
                                    __w.Write(Me.Server.UrlEncode(CStr(hbFile)))
                                    __w.Write("&Width=230&Height=200"">" & vbCrLf & "                                </td>" & vbCrLf & "                                <td valign=""bottom"">" & vbCrLf & "                                    <font size=1 face=""Arial"">" & vbCrLf & "                                        <a id=""LnkDelPicEntry")
                                    __w.Write(counter)
                                    ' The delete link keeps its real target in a custom xref
                                    ' attribute and navigates there only after the browser's
                                    ' confirm dialog. That target leads to the DeleteFile action
                                    ' at the start of this method.
                                    __w.Write(""" href=""javascript:if(confirm('Really delete?')) {location.href=LnkDelPicEntry")
                                    __w.Write(counter)
                                    __w.Write(".xref}"" xref=""HBBrowser_MainFrame.aspx?DeleteFile=")
                                    __w.Write(Me.Server.UrlEncode(CStr(hbFile)))
                                    __w.Write("&ActPath=")
                                    __w.Write(Me.Server.UrlEncode(CStr(actPath)))
                                    __w.Write(""">" & vbCrLf & "                                            ")
                                    parameterContainer.Controls(2).RenderControl(__w)
                                    __w.Write(vbCrLf & "                                        </a><br/>" & vbCrLf & "                                        <a href=""/Visi2/_Library/Picture.aspx?File=")
                                    __w.Write(Me.Server.UrlEncode(CStr(hbFile)))
                                    ' Open serves the file as an attachment. The upload link
                                    ' passes the file name and the folder, which the FileUpload
                                    ' action turns into the replace popup.
                                    __w.Write("&attachment=True"">&Ouml;ffnen</a><br/>" & vbCrLf & "                                        <a href=""HBBrowser_MainFrame.aspx?FileUpload=")
                                    __w.Write(Me.Server.UrlEncode(Path.GetFileName(CStr(hbFile))))
                                    __w.Write("&ActPath=")
                                    __w.Write(Me.Server.UrlEncode(CStr(actPath)))
                                    __w.Write(""">" & vbCrLf & "                                            ")
                                    parameterContainer.Controls(3).RenderControl(__w)
                                    Me.WriteUTF8ResourceString(__w, 5111, 286, True)
                            End Select
                        End If
                    Next
                    ' Form for new attributes, posted with the folder as HBPath, which is what the
                    ' BtNewProp actions at the start expect.
                    __w.Write(vbCrLf & vbCrLf & "                <!-- Neuer Parameter -->" & vbCrLf & "                <form method=""post"" action=""HBBrowser_MainFrame.aspx?ActPath=")
                    __w.Write(Me.Server.UrlEncode(CStr(actPath)))
                    __w.Write(""">" & vbCrLf & "                    <input name=""HBPath"" type=""hidden"" value=""")
                    __w.Write(actPath)
                    __w.Write(""">" & vbCrLf & "                    <input type=""hidden"" name=""H_ScrollY"" value=""")
                    __w.Write(HttpUtility.HtmlAttributeEncode(Me.Request.Form("H_ScrollY")))
                    Me.WriteUTF8ResourceString(__w, 5397, 936, True)
                Else
                    ' Description editor for the file named in EditDescription. It is read through
                    ' the current folder by file name only.
                    editAccess = New InterfacesAndClasses.HouseBaseAccess(CStr(actPath))
                    editDesc = editAccess.ReadDescription(Path.GetFileName(Me.Request.QueryString("EditDescription")))
                    ' Normalized to an empty string so the Trim calls in the cases below never run
                    ' on Nothing.
                    If editDesc.Description Is Nothing Then
                        editDesc.Description = ""
                    End If
                    ' Built-in defaults for well-known attribute names, matched case-insensitively
                    ' on the name without extension. Each applies only while the stored
                    ' description is blank and sets a description text, a color key and, in most
                    ' cases, a template default. Example: PosX.txt without a description gets the
                    ' POSX text, color Y and default 10; with no .Tpl$, the template box further
                    ' down is then pre-checked with 10.
                    Select Case Path.GetFileNameWithoutExtension(Me.Request.QueryString("EditDescription")).Trim().ToLower()
                        ' Sets no default value, so the template box follows the .Tpl$ file alone.
                        Case "Type".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_TYPE
                                editDesc.ColorKey = "R"
                            End If
                        Case "ActHeight".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_ACTHEIGHT
                                editDesc.ColorKey = "R"
                                defaultValue = "0"
                            End If
                        Case "ProcHeight".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_HEIGHT_PROC
                                editDesc.ColorKey = "Y"
                                ' A single space is a real default: with no .Tpl$ it pre-checks
                                ' the template box with a blank-looking value.
                                defaultValue = " "
                            End If
                        Case "ActLamPos".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_LAMPOS_ACT
                                editDesc.ColorKey = "R"
                                defaultValue = "0"
                            End If
                        Case "ProcLamPos".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_LAMPOS_PROC
                                editDesc.ColorKey = "Y"
                                defaultValue = " "
                            End If
                        Case "ActValue".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_ACTVALUE
                                editDesc.ColorKey = "R"
                                defaultValue = "0"
                            End If
                        Case "ProcValue".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_PROCVALUE
                                editDesc.ColorKey = "Y"
                                defaultValue = " "
                            End If
                        Case "ActTime".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_ACTTIME
                                editDesc.ColorKey = "R"
                                defaultValue = " "
                            End If
                        Case "LastUpdate".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_LASTUPDATE
                                editDesc.ColorKey = "R"
                                defaultValue = " "
                            End If
                        Case "ActDirection".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_ACTDIRECTION
                                editDesc.ColorKey = "R"
                                defaultValue = " "
                            End If
                        Case "AttendSim".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_ATTENDSIM
                                editDesc.ColorKey = "Y"
                                defaultValue = "False"
                            End If
                        Case "Description".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_DESCRIPTION
                                editDesc.ColorKey = "G"
                                defaultValue = " "
                            End If
                        Case "EmgOff".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_EMGOFF
                                editDesc.ColorKey = "Y"
                                ' An empty default leaves the template box unchecked unless a
                                ' .Tpl$ exists.
                                defaultValue = ""
                            End If
                        Case "InGroups".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_INGROUPS
                                editDesc.ColorKey = "Y"
                                defaultValue = "Alle;"
                            End If
                        Case "PosP".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_POSP
                                editDesc.ColorKey = "G"
                                defaultValue = " "
                            End If
                        Case "PosX".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_POSX
                                editDesc.ColorKey = "Y"
                                defaultValue = "10"
                            End If
                        Case "PosY".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_POSY
                                editDesc.ColorKey = "Y"
                                defaultValue = "10"
                            End If
                        Case "SmartIconType".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_SMARTICONTYPE
                                editDesc.ColorKey = "Y"
                                defaultValue = ""
                            End If
                        Case "PictureDown".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_PICTUREDOWN
                                editDesc.ColorKey = "Y"
                                defaultValue = ""
                            End If
                        Case "PictureUp".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_PICTUREUP
                                editDesc.ColorKey = "Y"
                                defaultValue = ""
                            End If
                        Case "PictureOn".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_PICTUREON
                                editDesc.ColorKey = "Y"
                                defaultValue = ""
                            End If
                        Case "PictureOff".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_PICTUREOFF
                                editDesc.ColorKey = "Y"
                                defaultValue = ""
                            End If
                        Case "Address".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_ADDRESS
                                editDesc.ColorKey = "G"
                                defaultValue = ""
                            End If
                        Case "AdjustRule".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_ADJUSTEDRULE
                                editDesc.ColorKey = "B"
                                defaultValue = ""
                            End If
                        Case "Interface".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_INTERFACE
                                editDesc.ColorKey = "G"
                                defaultValue = " "
                            End If
                        Case "Disabled".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = Resources.Resource.HOUSEBASE_DESC_DISABLED
                                editDesc.ColorKey = "Y"
                                ' The only case that sets optionHint. Its | separators become line
                                ' breaks in the options text area.
                                optionHint = Resources.Resource.HOUSEBASE_DESC_DISABLED_SUB
                                defaultValue = "False"
                            End If
                        ' Sets empty values when the description is blank, so this case leaves the
                        ' description, color key and default empty.
                        Case "@@@@".ToLower()
                            If editDesc.Description.Trim() = "" Then
                                editDesc.Description = ""
                                editDesc.ColorKey = ""
                                defaultValue = ""
                            End If
                        Case "@@@@@".ToLower()
                            ' Compares without Trim and sets a single-space description with color
                            ' G. An empty default keeps the template box tied to the .Tpl$ file.
                            If editDesc.Description = "" Then
                                editDesc.Description = " "
                                editDesc.ColorKey = "G"
                                defaultValue = ""
                            End If
                    End Select
                    ' The editor form posts back to the same folder, with the folder as HBPath;
                    ' the edited file travels in DescFilepath.
                    __w.Write(vbCrLf & vbCrLf & "            <form method=""post"" action=""HBBrowser_MainFrame.aspx?ActPath=")
                    __w.Write(Me.Server.UrlEncode(CStr(actPath)))
                    __w.Write(""">" & vbCrLf & "                <input name=""HBPath"" type=""hidden"" value=""")
                    __w.Write(actPath)
                    Me.WriteUTF8ResourceString(__w, 6333, 348, True)
                    parameterContainer.Controls(4).RenderControl(__w)
                    Me.WriteUTF8ResourceString(__w, 6681, 291, True)
                    parameterContainer.Controls(5).RenderControl(__w)
                    __w.Write(vbCrLf & "                                ")
                    parameterContainer.Controls(6).RenderControl(__w)
                    __w.Write(vbCrLf & "                            </B>" & vbCrLf & "                        </TD>" & vbCrLf & "                        <TD class=bgcolordddddd>" & vbCrLf & "                            <input name=""DescFilepath"" type=""hidden"" value=""")
                    ' DescFilepath is the attribute's full path, built from the accessor's
                    ' HauseBasePath and the file name. Saving therefore writes, for example,
                    ' PosX.txt.desc and PosX.txt.Tpl$ beside PosX.txt, the same names the backups
                    ' and the listing use.
                    __w.Write(editAccess.HauseBasePath & "\" & Path.GetFileName(Me.Request.QueryString("EditDescription")))
                    ' Read-only and without the DSC# prefix, so the name is shown but never
                    ' written into the .desc file.
                    __w.Write("""/>" & vbCrLf & "                            <input style="" width:350px;"" name=""AttrName"" style=""background-Color:#eeeeee;"" readonly value=""")
                    __w.Write(Path.GetFileNameWithoutExtension(Me.Request.QueryString("EditDescription")))
                    __w.Write(""">" & vbCrLf & "                        </TD>" & vbCrLf & "                    </TR>" & vbCrLf & vbCrLf & "                    <TR>" & vbCrLf & "                        <TD class=bgcolordddddd valign=Top>" & vbCrLf & "                            <B>" & vbCrLf & "                                ")
                    parameterContainer.Controls(7).RenderControl(__w)
                    __w.Write(vbCrLf & "                                ")
                    parameterContainer.Controls(8).RenderControl(__w)
                    __w.Write(vbCrLf & "                            </B>" & vbCrLf & "                        </TD>" & vbCrLf & "                        <TD class=bgcolordddddd>" & vbCrLf & "                            <textarea  style="" width:350px;"" name=""DSC#Desc"" style=""""  rows=4 >")
                    __w.Write(Visi2Helper.HtmlEncode(editDesc.Description))
                    __w.Write("</textarea>" & vbCrLf & "                        </TD>" & vbCrLf & "                    </TR>" & vbCrLf & vbCrLf & "                    <TR>" & vbCrLf & "                        <TD class=bgcolordddddd valign=Top>" & vbCrLf & "                            <B>" & vbCrLf & "                                ")
                    parameterContainer.Controls(9).RenderControl(__w)
                    __w.Write(vbCrLf & "                                ")
                    parameterContainer.Controls(10).RenderControl(__w)
                    __w.Write(vbCrLf & "                            </B>" & vbCrLf & "                        </TD>" & vbCrLf & "                        <TD class=bgcolordddddd>" & vbCrLf & "                            <textarea  style="" width:350px;"" name=""DSC#LongDesc"" style="""" rows=15 >")
                    ' The text area uses RealLongDescription, while the list tooltip uses
                    ' LongDescription.
                    __w.Write(Visi2Helper.HtmlEncode(editDesc.RealLongDescription))
                    __w.Write("</textarea>" & vbCrLf & "                        </TD>" & vbCrLf & "                    </TR>" & vbCrLf & vbCrLf & "                    <TR>" & vbCrLf & "                        <TD class=bgcolordddddd valign=Top>" & vbCrLf & "                            <B>" & vbCrLf & "                                ")
                    parameterContainer.Controls(11).RenderControl(__w)
                    __w.Write(vbCrLf & "                                <br/>" & vbCrLf & "                                ")
                    parameterContainer.Controls(12).RenderControl(__w)
                    __w.Write(vbCrLf & "                                ")
                    parameterContainer.Controls(13).RenderControl(__w)
                    __w.Write(vbCrLf & "                            </B>" & vbCrLf & "                        </TD>" & vbCrLf & "                        <TD class=bgcolordddddd>" & vbCrLf & "                            <input style="" width:350px;"" name=""DSC#ConfigPageEntry"" style=""background-Color:#eeeeee;"" value=""")
                    __w.Write(editDesc.ConfigPageEntry)
                    __w.Write(""">" & vbCrLf & vbCrLf & "                        </TD>" & vbCrLf & "                    </TR>" & vbCrLf & vbCrLf & "                    <TR>" & vbCrLf & "                        <TD class=bgcolordddddd valign=Top>" & vbCrLf & "                            <B>" & vbCrLf & "                                ")
                    parameterContainer.Controls(14).RenderControl(__w)
                    __w.Write(vbCrLf & "                                ")
                    parameterContainer.Controls(15).RenderControl(__w)
                    ' DSC#Prg posts 1 or 0. The branch only decides which option comes first and
                    ' is preselected, and each branch renders its own pair of labels.
                    __w.Write(vbCrLf & "                            </B>" & vbCrLf & "                        </TD>" & vbCrLf & "                        <TD class=bgcolordddddd>" & vbCrLf & "                            <select name=""DSC#Prg"">" & vbCrLf & "                                ")
                    If editDesc.IsPrg Then
                        __w.Write(vbCrLf & "                                    <option value=""1"" selected=""selected"">" & vbCrLf & "                                        ")
                        parameterContainer.Controls(16).RenderControl(__w)
                        __w.Write(vbCrLf & "                                    </option>" & vbCrLf & "                                    <option value=""0"">" & vbCrLf & "                                        ")
                        parameterContainer.Controls(17).RenderControl(__w)
                        __w.Write(vbCrLf & "                                    </option>" & vbCrLf & "                                ")
                    Else
                        __w.Write(vbCrLf & "                                    <option value=""0"" selected=""selected"">" & vbCrLf & "                                        ")
                        parameterContainer.Controls(18).RenderControl(__w)
                        __w.Write(vbCrLf & "                                    </option>" & vbCrLf & "                                    <option value=""1"">" & vbCrLf & "                                        ")
                        parameterContainer.Controls(19).RenderControl(__w)
                        __w.Write(vbCrLf & "                                    </option>" & vbCrLf & vbCrLf & "                                ")
                    End If
                    __w.Write(vbCrLf & "                            </select>" & vbCrLf & "                        </TD>" & vbCrLf & "                    </TR>" & vbCrLf & vbCrLf & "                    <tr>" & vbCrLf & "                        <TD class=bgcolordddddd valign=Top>" & vbCrLf & "                            <B>" & vbCrLf & "                                ")
                    parameterContainer.Controls(20).RenderControl(__w)
                    __w.Write(vbCrLf & "                                ")
                    parameterContainer.Controls(21).RenderControl(__w)
                    ' The slice opens the color list, whose first entry is the CHOICE_NONE label.
                    ' Each of G, Y, R, B, M and C is then marked selected, through Response, when
                    ' ColorKey equals it. Any other key marks nothing, which leaves the browser on
                    ' the first entry.
                    Me.WriteUTF8ResourceString(__w, 6972, 259, True)
                    parameterContainer.Controls(22).RenderControl(__w)
                    __w.Write(vbCrLf & "                                </option>" & vbCrLf & "                                <option value=""G"" ")
                    If editDesc.ColorKey = "G" Then
                        Me.Response.Write("selected")
                    End If
                    __w.Write(">" & vbCrLf & "                                    ")
                    parameterContainer.Controls(23).RenderControl(__w)
                    __w.Write(vbCrLf & "                                </option>" & vbCrLf & "                                <option value=""Y"" ")
                    If editDesc.ColorKey = "Y" Then
                        Me.Response.Write("selected")
                    End If
                    __w.Write(">" & vbCrLf & "                                    ")
                    parameterContainer.Controls(24).RenderControl(__w)
                    __w.Write(vbCrLf & "                                </option>" & vbCrLf & "                                <option value=""R"" ")
                    If editDesc.ColorKey = "R" Then
                        Me.Response.Write("selected")
                    End If
                    __w.Write(">" & vbCrLf & "                                    ")
                    parameterContainer.Controls(25).RenderControl(__w)
                    __w.Write(vbCrLf & "                                </option>" & vbCrLf & "                                <option value=""B"" ")
                    If editDesc.ColorKey = "B" Then
                        Me.Response.Write("selected")
                    End If
                    __w.Write(">" & vbCrLf & "                                    ")
                    parameterContainer.Controls(26).RenderControl(__w)
                    __w.Write(vbCrLf & "                                </option>" & vbCrLf & "                                <option value=""M"" ")
                    If editDesc.ColorKey = "M" Then
                        Me.Response.Write("selected")
                    End If
                    __w.Write(">" & vbCrLf & "                                    ")
                    parameterContainer.Controls(27).RenderControl(__w)
                    __w.Write(vbCrLf & "                                </option>" & vbCrLf & "                                <option value=""C"" ")
                    If editDesc.ColorKey = "C" Then
                        Me.Response.Write("selected")
                    End If
                    __w.Write(">" & vbCrLf & "                                    ")
                    parameterContainer.Controls(28).RenderControl(__w)
                    Me.WriteUTF8ResourceString(__w, 7231, 300, True)
                    parameterContainer.Controls(29).RenderControl(__w)
                    __w.Write(vbCrLf & "                                ")
                    parameterContainer.Controls(30).RenderControl(__w)
                    ' Syntax hint, written twice, in the form <key>=<description> built from four
                    ' labels; the angle brackets are escaped so they appear literally.
                    __w.Write(vbCrLf & "                            </B><br/>" & vbCrLf & "                            <font size=1>" & vbCrLf & "                                &lt;")
                    parameterContainer.Controls(31).RenderControl(__w)
                    __w.Write("&gt;=&lt;")
                    parameterContainer.Controls(32).RenderControl(__w)
                    __w.Write("&gt;<br/>" & vbCrLf & "                                &lt;")
                    parameterContainer.Controls(33).RenderControl(__w)
                    __w.Write("&gt;=&lt;")
                    parameterContainer.Controls(34).RenderControl(__w)
                    ' The slice opens the options text area. Each option's Term goes on its own
                    ' line, followed by the hint for the Disabled attribute. On save, every
                    ' non-blank line returns as an Option= entry.
                    Me.WriteUTF8ResourceString(__w, 7531, 256, True)
                    If editDesc.Options IsNot Nothing Then
                        For Each optionEntry In editDesc.Options
                            Me.Response.Write(optionEntry.Term & vbCrLf)
                        Next
                    End If
                    If optionHint <> "" Then
                        Me.Response.Write(Replace(optionHint, "|", vbCrLf))
                    End If
                    __w.Write("</textarea>" & vbCrLf & "                        </TD>" & vbCrLf & "                    </TR>" & vbCrLf & vbCrLf & "                    <TR>" & vbCrLf & "                        <TD class=""bgcolordddddd"" valign=Top>" & vbCrLf & "                            <B>" & vbCrLf & "                                ")
                    parameterContainer.Controls(35).RenderControl(__w)
                    __w.Write(vbCrLf & "                                ")
                    parameterContainer.Controls(36).RenderControl(__w)
                    __w.Write(vbCrLf & "                            </B>" & vbCrLf & "                        </TD>" & vbCrLf & "                        <TD class=""bgcolordddddd"">" & vbCrLf & "                            ")
                    ' Works out the template default shown in the editor. An existing .Tpl$ file
                    ' checks the box and supplies its content. If that gives an empty text and a
                    ' built-in default exists, the box is checked with the default instead.
                    ' Example: ProcHeight with no .Tpl$ shows a checked box holding a single
                    ' space.
                    tplValue = ""
                    tplChecked = ""
                    tplFile = CStr(actPath & "\" & Path.GetFileName(Me.Request.QueryString("EditDescription")) & ".Tpl$")
                    If File.Exists(tplFile) Then
                        tplChecked = "checked"
                        ' Read with the system default encoding, the same encoding
                        ' SaveDescriptions uses to write .Tpl$.
                        reader = New StreamReader(tplFile, System.Text.Encoding.Default)
                        tplValue = reader.ReadToEnd()
                        reader.Close()
                    End If
                    If tplValue = "" And Not defaultValue = "" Then
                        tplChecked = "checked"
                        tplValue = defaultValue
                    End If
                    __w.Write(vbCrLf & "                            <input name=""TemplateValueOn"" type=""checkbox"" ")
                    __w.Write(tplChecked)
                    __w.Write(" value=""True""/>" & vbCrLf & "                            ")
                    parameterContainer.Controls(37).RenderControl(__w)
                    __w.Write(vbCrLf & "                            <textarea  style="" width:350px;"" name=""TemplateValue"" style=""""  rows=4 >")
                    __w.Write(tplValue)
                    Me.WriteUTF8ResourceString(__w, 7787, 576, True)
                End If
            Else
                ' Node editor. The form targets the parent folder as ActPath, so the page after a
                ' rename, duplicate or delete lists a folder that still exists. HBPath carries the
                ' node directory itself.
                __w.Write(vbCrLf & vbCrLf & "        <form method=""post"" action=""HBBrowser_MainFrame.aspx?ActPath=")
                __w.Write(Me.Server.UrlEncode(Path.GetDirectoryName(CStr(actPath))))
                __w.Write(""">" & vbCrLf & "            <input name=""HBPath"" type=""hidden"" value=""")
                __w.Write(actPath)
                Me.WriteUTF8ResourceString(__w, 8363, 324, True)
                parameterContainer.Controls(38).RenderControl(__w)
                Me.WriteUTF8ResourceString(__w, 8687, 259, True)
                parameterContainer.Controls(39).RenderControl(__w)
                __w.Write(vbCrLf & "                            ")
                parameterContainer.Controls(40).RenderControl(__w)
                __w.Write(vbCrLf & "                        </B>" & vbCrLf & "                    </TD>" & vbCrLf & "                    <TD class=bgcolordddddd>" & vbCrLf & "                        <input style="" width:350px;"" name=""NodeName"" style=""background-Color:#eeeeee;"" readonly value=""")
                __w.Write(Path.GetFileName(CStr(actPath)))
                __w.Write(""">" & vbCrLf & "                    </TD>" & vbCrLf & "                </TR>" & vbCrLf & vbCrLf & "                ")
                ' A $Root file in the node suppresses the rename, duplicate and delete rows and
                ' shows Controls(47) instead.
                If Not File.Exists(CStr(actPath & "\$Root")) Then
                    __w.Write(vbCrLf & "                    <TR>" & vbCrLf & "                        <TD class=bgcolorffddaa valign=Top>" & vbCrLf & "                            <B>" & vbCrLf & "                                ")
                    parameterContainer.Controls(41).RenderControl(__w)
                    __w.Write(vbCrLf & "                                ")
                    parameterContainer.Controls(42).RenderControl(__w)
                    ' NewName starts as the current name. Submitting it unchanged matches an
                    ' existing directory, so the rename is skipped; DBLName below behaves the same
                    ' way.
                    __w.Write(vbCrLf & "                            </B>" & vbCrLf & "                        </TD>" & vbCrLf & "                        <TD class=bgcolorffddaa>" & vbCrLf & "                            <input style="" width:350px;"" name=""NewName"" style="""" value=""")
                    __w.Write(Path.GetFileName(CStr(actPath)))
                    Me.WriteUTF8ResourceString(__w, 8946, 442, True)
                    parameterContainer.Controls(43).RenderControl(__w)
                    __w.Write(vbCrLf & "                                ")
                    parameterContainer.Controls(44).RenderControl(__w)
                    __w.Write(vbCrLf & "                            </B>" & vbCrLf & "                        </TD>" & vbCrLf & "                        <TD class=bgcoloraaddaa>" & vbCrLf & "                            <input style="" width:350px;"" name=""DBLName"" style="""" value=""")
                    __w.Write(Path.GetFileName(CStr(actPath)))
                    Me.WriteUTF8ResourceString(__w, 9388, 447, True)
                    parameterContainer.Controls(45).RenderControl(__w)
                    __w.Write(vbCrLf & "                                ")
                    parameterContainer.Controls(46).RenderControl(__w)
                    Me.WriteUTF8ResourceString(__w, 9835, 992, True)
                Else
                    __w.Write(vbCrLf & "                    <TR>" & vbCrLf & "                        <TD class=bgcolordddddd valign=Top colspan=2>" & vbCrLf & "                            ")
                    parameterContainer.Controls(47).RenderControl(__w)
                    __w.Write(vbCrLf & "                        </TD>" & vbCrLf & "                    </TR>" & vbCrLf & vbCrLf & "                ")
                End If
                ' Continues after the optional rows; the same slice follows in both branches.
                Me.WriteUTF8ResourceString(__w, 10827, 501, True)
                parameterContainer.Controls(48).RenderControl(__w)
                __w.Write(vbCrLf & "                            ")
                parameterContainer.Controls(49).RenderControl(__w)
                __w.Write(vbCrLf & "                        </B>" & vbCrLf & "                    </TD>" & vbCrLf & "                    <TD class=bgcoloraaaaaa valign=Top>" & vbCrLf & vbCrLf & "                        ")
                ' Folder behaviour lives in the description of $Dir. DescFilepath points at
                ' actPath\$Dir, so saving writes $Dir.desc, which the property list hides because
                ' its name starts with $.
                nodeAccess = New InterfacesAndClasses.HouseBaseAccess(CStr(actPath))
                dirDesc = nodeAccess.ReadDescription("$Dir")
                __w.Write(vbCrLf & "                        <input name=""DescFilepath"" type=""hidden"" value=""")
                __w.Write(actPath & "\$Dir")
                __w.Write("""/>" & vbCrLf & "                        ")
                parameterContainer.Controls(50).RenderControl(__w)
                __w.Write(vbCrLf & "                        &nbsp;&nbsp;&nbsp;" & vbCrLf & "                        <select name=""DSC#MakeDir"">" & vbCrLf & "                            ")
                ' DSC#MakeDir and DSC#CopyDir post 1 or 0 and are stored as MakeDir= and CopyDir=
                ' lines.
                If dirDesc.MakeDir Then
                    __w.Write(vbCrLf & "                                <option value=""1"" selected=""selected"">" & vbCrLf & "                                    ")
                    parameterContainer.Controls(51).RenderControl(__w)
                    __w.Write(vbCrLf & "                                </option>" & vbCrLf & "                                <option value=""0"">" & vbCrLf & "                                    ")
                    parameterContainer.Controls(52).RenderControl(__w)
                    __w.Write(vbCrLf & "                                </option>" & vbCrLf & "                            ")
                Else
                    __w.Write(vbCrLf & "                                <option value=""0"" selected=""selected"">" & vbCrLf & "                                    ")
                    parameterContainer.Controls(53).RenderControl(__w)
                    __w.Write(vbCrLf & "                                </option>" & vbCrLf & "                                <option value=""1"">" & vbCrLf & "                                    ")
                    parameterContainer.Controls(54).RenderControl(__w)
                    __w.Write(vbCrLf & "                                </option>" & vbCrLf & "                            ")
                End If
                __w.Write(vbCrLf & "                        </select>" & vbCrLf & "                        <br/>" & vbCrLf & "                        <br/>" & vbCrLf & "                        ")
                parameterContainer.Controls(55).RenderControl(__w)
                __w.Write(" &nbsp;&nbsp;&nbsp;" & vbCrLf & "                        <select name=""DSC#CopyDir"">" & vbCrLf & "                            ")
                If dirDesc.CopyDir Then
                    __w.Write(vbCrLf & "                                <option value=""1"" selected=""selected"">" & vbCrLf & "                                    ")
                    parameterContainer.Controls(56).RenderControl(__w)
                    __w.Write(vbCrLf & "                                </option>" & vbCrLf & "                                <option value=""0"">" & vbCrLf & "                                    ")
                    parameterContainer.Controls(57).RenderControl(__w)
                    __w.Write(vbCrLf & "                                </option>" & vbCrLf & "                            ")
                Else
                    __w.Write(vbCrLf & "                                <option value=""0"" selected=""selected"">" & vbCrLf & "                                    ")
                    parameterContainer.Controls(58).RenderControl(__w)
                    __w.Write(vbCrLf & "                                </option>" & vbCrLf & "                                <option value=""1"">" & vbCrLf & "                                    ")
                    parameterContainer.Controls(59).RenderControl(__w)
                    __w.Write(vbCrLf & "                                </option>" & vbCrLf & "                            ")
                End If
                Me.WriteUTF8ResourceString(__w, 11328, 567, True)
                parameterContainer.Controls(60).RenderControl(__w)
                __w.Write(vbCrLf & "                            <br/>" & vbCrLf & "                            ")
                parameterContainer.Controls(61).RenderControl(__w)
                __w.Write(vbCrLf & "                            ")
                parameterContainer.Controls(62).RenderControl(__w)
                __w.Write(vbCrLf & "                        </B>" & vbCrLf & "                    </TD>" & vbCrLf & vbCrLf & "                    <TD class=bgcoloraaaaaa>" & vbCrLf & "                        <div style="" width:355px;"">" & vbCrLf & "                            ")
                ' Same prefix rule as the template-saving action: the parent folder relative to
                ' the base, with dots for separators. Only top-level directories of templatePath
                ' named prefix.* are listed, each shown and valued by the part after its last dot,
                ' so EG.Room.MyTpl appears as MyTpl. Choosing one copies it into TemplateName.
                templatePrefix = Replace(Mid(Path.GetDirectoryName(CStr(actPath)), Len(houseBasePath) + 2), "\", ".")
                __w.Write(templatePrefix)
                __w.Write("<br/>&nbsp;<br/>" & vbCrLf & vbCrLf & "                            <select ID=""SelTemplateName"" style="" width:350px;"" onchange=""TemplateName.value=SelTemplateName.value;"">" & vbCrLf & "                                <option></option>" & vbCrLf & "                                ")
                For Each templateDir In Directory.GetDirectories(templatePath, templatePrefix & ".*", SearchOption.TopDirectoryOnly)
                    Me.Response.Write("<option value=""" & Mid(Path.GetExtension(templateDir), 2) & """>" & Mid(Path.GetExtension(templateDir), 2) & "</option>")
                Next
                Me.WriteUTF8ResourceString(__w, 11895, 568, True)
            End If
            ' Closes the layout that the earlier resource slices opened.
            __w.Write(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "    </td>" & vbCrLf & vbCrLf & "    </tr>" & vbCrLf & "    </table>" & vbCrLf & "    </div>" & vbCrLf & vbCrLf & vbCrLf)
        Else
            ' Without the right, only the no-right message is written.
            __w.Write(vbCrLf & "    <font face=arial size=3>" & vbCrLf & "        ")
            parameterContainer.Controls(63).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "    </font>" & vbCrLf)
        End If
        ' Restores the scroll position carried in H_ScrollY. The text is parsed with invariant
        ' culture and written back as a number, so the posted text itself never reaches the
        ' script. If parsing fails, scrollY stays 0 and the page scrolls to the top. Example:
        ' 350.5 gives window.scrollTo(0,350.5).
        If Me.Request.Form("H_ScrollY") <> "" Then
            Dim scrollY As Double
            Double.TryParse(Me.Request.Form("H_ScrollY"), NumberStyles.Float, CultureInfo.InvariantCulture, scrollY)
            __w.Write(vbCrLf & "    <script type=""text/javascript"">window.scrollTo(0,")
            __w.Write(scrollY.ToString(CultureInfo.InvariantCulture))
            __w.Write(");</script>" & vbCrLf)
        End If
        ' Closes the document, both when the right check passed and when it failed.
        __w.Write(vbCrLf & vbCrLf & "</Body>" & vbCrLf & "</HTML>")
    End Sub

    ''' <summary>
    ''' Decides whether checkPath is the house base or lies beneath it. Backslashes become the
    ''' platform separator, GetFullPath resolves . and .. segments, and trailing separators are
    ''' trimmed before a case-insensitive comparison. Equality, or the base followed by a separator
    ''' as a prefix, counts: for base C:\HB, both C:\HB and C:\HB\Room pass, but C:\HBX and
    ''' C:\HB\..\Other do not. Nothing, empty input or any exception during resolution gives False.
    ''' </summary>
    Private Function IsInHouseBase(ByVal checkPath As String, ByVal basePath As String) As Boolean
        If checkPath Is Nothing OrElse checkPath = "" OrElse basePath Is Nothing OrElse basePath = "" Then
            Return False
        End If
        Try
            Dim fullBase As String = Path.GetFullPath(basePath.Replace("\"c, Path.DirectorySeparatorChar)).TrimEnd("\"c, "/"c)
            Dim fullPath As String = Path.GetFullPath(checkPath.Replace("\"c, Path.DirectorySeparatorChar)).TrimEnd("\"c, "/"c)
            Return fullPath.Equals(fullBase, StringComparison.OrdinalIgnoreCase) OrElse fullPath.StartsWith(fullBase & Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The order matters. The string resource pointer must be set before the render delegate writes
    ''' any slice, and the label tree and delegate must exist before rendering. The file
    ''' dependencies attach the shared list that the constructor loaded.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' The page takes its form values unvalidated (ValidateRequestMode Disabled): Mono 6.8's System.Web
        ' lacks that property and validates a request only when ValidateInput is called, which this page does not.
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -30315803
    End Function

    ''' <summary>
    ''' Adds nothing to the base implementation, which runs the page lifecycle that ends in
    ''' __Render__control1.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
