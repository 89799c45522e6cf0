Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.SessionState
Imports System.Web.Security
Imports System.Web.Profile

Partial Class Panels_Computer_Assistants_RemoteAccess_GetLogFile
    Inherits Visi2PageBase

End Class
