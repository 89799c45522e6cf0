' Serves a diagnostic page that echoes the caller's browser details as HTML. On first
' construction, the shared fields load the page's static text resource and its file dependency
' list, which every later instance reuses. FrameworkInitialize then points the page at that
' resource, installs the render delegate and turns on request validation. At render time the
' delegate writes the stored leading text, the HTML-encoded User-Agent header and two bulleted
' lists of Request.Browser capability values, then closes the document.
Option Explicit On
Option Strict On

Namespace ASP
Public Class panels_computer_main_browserversion_aspx
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Set once the shared resource and dependency fields are filled, so later constructions skip
    ''' reloading them.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Panels/Computer/Main/BrowserVersion.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' A one-element array, because the page depends only on its own markup file.
            Dim dependencies(0) As String
            dependencies(0) = "~/Panels/Computer/Main/BrowserVersion.aspx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            ' False, so handlers named like Page_Load are not wired up automatically, and the page
            ' relies only on its render delegate.
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            ' CType throws InvalidCastException if the running application object is not a
            ' global_asax.
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As panels_computer_main_browserversion_aspx)
        Me.InitializeCulture()
        ' Rendering is done by a single delegate rather than child controls, so all output comes
        ' from __Render__control1.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' Emits 570 bytes from offset 0 of the shared string resource, which is the static text
        ' written before the user-agent value.
        Me.WriteUTF8ResourceString(__w, 0, 570, True)
        ' The header is raw client input, so it is HTML-encoded before writing; a missing header
        ' produces no text here.
        __w.Write(Server.HtmlEncode(Request.ServerVariables("http_user_agent")))
        __w.Write(vbCrLf & "<hr />" & vbCrLf & vbCrLf & "<ul>" & vbCrLf & vbTab & "<li>Browser = ")
        __w.Write(Request.Browser.Browser)
        __w.Write(vbCrLf & vbTab & "<li>Version = ")
        __w.Write(Request.Browser.Version)
        __w.Write(vbCrLf & vbTab & "<li>MajorVersion = ")
        __w.Write(Request.Browser.MajorVersion)
        __w.Write(vbCrLf & vbTab & "<li>MinorVersion = ")
        __w.Write(Request.Browser.MinorVersion)
        __w.Write(vbCrLf & vbTab & "<li>Platform = ")
        __w.Write(Request.Browser.Platform)
        __w.Write(vbCrLf & vbTab & "<li>EcmaScriptVersion = ")
        ' CObj selects the Write(Object) overload, so the Version prints through its ToString; for
        ' example, a version of 1.5 appears as 1.5.
        __w.Write(CObj(Request.Browser.EcmaScriptVersion))
        __w.Write(vbCrLf & vbTab & "<li>Type = ")
        __w.Write(Request.Browser.Type)
        __w.Write(vbCrLf & vbTab & "<li>TagWriter = ")
        ' TagWriter is a Type, so writing it as an object prints the writer's full type name.
        __w.Write(CObj(Request.Browser.TagWriter))
        ' The second list repeats several fields from the first, such as Browser, Version and
        ' Platform, alongside the wider set of capability flags.
        __w.Write(vbCrLf & "</ul>" & vbCrLf & "<hr />" & vbCrLf & vbCrLf & "<ul>" & vbCrLf & vbTab & "<li>ActiveXControls = ")
        ' Boolean capabilities are printed as True or False.
        __w.Write(Request.Browser.ActiveXControls)
        __w.Write(vbCrLf & vbTab & "<li>AOL = ")
        __w.Write(Request.Browser.AOL)
        __w.Write(vbCrLf & vbTab & "<li>BackgroundSounds = ")
        __w.Write(Request.Browser.BackgroundSounds)
        __w.Write(vbCrLf & vbTab & "<li>Beta = ")
        __w.Write(Request.Browser.Beta)
        __w.Write(vbCrLf & vbTab & "<li>Browser = ")
        __w.Write(Request.Browser.Browser)
        __w.Write(vbCrLf & vbTab & "<li>CDF = ")
        __w.Write(Request.Browser.CDF)
        __w.Write(vbCrLf & vbTab & "<li>ClrVersion = ")
        __w.Write(CObj(Request.Browser.ClrVersion))
        __w.Write(vbCrLf & vbTab & "<li>Cookies = ")
        __w.Write(Request.Browser.Cookies)
        __w.Write(vbCrLf & vbTab & "<li>Crawler = ")
        __w.Write(Request.Browser.Crawler)
        __w.Write(vbCrLf & vbTab & "<li>EcmaScriptVersion = ")
        __w.Write(CObj(Request.Browser.EcmaScriptVersion))
        __w.Write(vbCrLf & vbTab & "<li>Frames = ")
        __w.Write(Request.Browser.Frames)
        __w.Write(vbCrLf & vbTab & "<li>JavaApplets = ")
        __w.Write(Request.Browser.JavaApplets)
        __w.Write(vbCrLf & vbTab & "<li>JavaScript = ")
        __w.Write(Request.Browser.JavaScript)
        __w.Write(vbCrLf & vbTab & "<li>MajorVersion = ")
        __w.Write(Request.Browser.MajorVersion)
        __w.Write(vbCrLf & vbTab & "<li>MinorVersion = ")
        __w.Write(Request.Browser.MinorVersion)
        __w.Write(vbCrLf & vbTab & "<li>MSDomVersion = ")
        __w.Write(CObj(Request.Browser.MSDomVersion))
        __w.Write(vbCrLf & vbTab & "<li>Platform = ")
        __w.Write(Request.Browser.Platform)
        __w.Write(vbCrLf & vbTab & "<li>Tables = ")
        __w.Write(Request.Browser.Tables)
        __w.Write(vbCrLf & vbTab & "<li>TagWriter = ")
        __w.Write(CObj(Request.Browser.TagWriter))
        __w.Write(vbCrLf & vbTab & "<li>Type = ")
        __w.Write(Request.Browser.Type)
        __w.Write(vbCrLf & vbTab & "<li>VBScript = ")
        __w.Write(Request.Browser.VBScript)
        __w.Write(vbCrLf & vbTab & "<li>Version = ")
        __w.Write(Request.Browser.Version)
        __w.Write(vbCrLf & vbTab & "<li>W3CDomVersion = ")
        __w.Write(CObj(Request.Browser.W3CDomVersion))
        __w.Write(vbCrLf & vbTab & "<li>Win16 = ")
        __w.Write(Request.Browser.Win16)
        __w.Write(vbCrLf & vbTab & "<li>Win32 = ")
        __w.Write(Request.Browser.Win32)
        ' Ends the last list and writes the closing body and html tags.
        __w.Write(vbCrLf & "</ul>" & vbCrLf & "<hr />" & vbCrLf & vbCrLf & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must run before rendering, since __Render__control1 reads its leading text by offset
        ' from this resource.
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Enables request validation, so later reads of form, query string or cookie values are
        ' checked for potentially dangerous input.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' A fixed constant, identical for every instance of this page.
        Return -647610838
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal requestContext As System.Web.HttpContext)
        ' Passes the request unchanged to the base page pipeline, which drives initialization and
        ' rendering.
        MyBase.ProcessRequest(requestContext)
    End Sub
End Class
End Namespace
