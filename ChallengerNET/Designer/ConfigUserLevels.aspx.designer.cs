/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Security/ConfigUserLevels.aspx that its code-behind
/// (145_ASP/src/ConfigUserLevels.aspx.cs) uses and whose designer file is not in the tree; the page
/// and its master page use the session (its generated class does not say so).
/// </summary>
public partial class Panels_Computer_Assistants_Security_ConfigUserLevels : System.Web.SessionState.IRequiresSessionState
{
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderMapsShow;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderAssistantsShow;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderPanelShow;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderMediaAudioShow;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderMediaVideoShow;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderInfoPanelShow;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderServieShow;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderCalendarShow;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderCalendarEdit;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderCamerasShow;
    protected global::ASP.usercontrols_button_ascx ButtonGeneralReset;
    protected global::ASP.usercontrols_button_ascx ButtonMapsReset;
    protected global::ASP.usercontrols_button_ascx ButtonAssistantsReset;
    protected global::ASP.usercontrols_button_ascx ButtonPanelReset;
    protected global::ASP.usercontrols_button_ascx ButtonMediaAudioReset;
    protected global::ASP.usercontrols_button_ascx ButtonMediaVideoReset;
    protected global::ASP.usercontrols_button_ascx ButtonInfoPanelReset;
    protected global::ASP.usercontrols_button_ascx ButtonServiceReset;
    protected global::ASP.usercontrols_button_ascx ButtonSpecialReset;
    protected global::ASP.usercontrols_button_ascx ButtonCalendarReset;
    protected global::ASP.usercontrols_button_ascx ButtonCamerasReset;
}
