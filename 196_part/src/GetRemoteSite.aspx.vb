Imports System.Web
Imports System.Web.SessionState
Imports System.Web.UI.Page

Partial Public Class Panels_Computer_Assistants_RemoteAccess_GetLogFile
    Inherits Visi2PageBase

#Region "Main"

    Implements System.Web.SessionState.IRequiresSessionState

#End Region


End Class
