''' <summary>
''' Page class that adds no handlers of its own and only exposes the request's profile and
''' application instance, cast to their typed forms, for its markup and code.
''' </summary>
Public Class Panels_Computer_Assistants_HouseBaseBrowser_BHBrowser_NewNode
    Inherits Visi2PageBase
    Implements System.Web.SessionState.IRequiresSessionState

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property
    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property
End Class
