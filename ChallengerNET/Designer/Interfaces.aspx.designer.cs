/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Interface/Interfaces.aspx (139_UserControlsConfig/src/Interfaces.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_Interface_Interfaces
{
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
    protected global::System.Web.UI.Timer AutoPostBack;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl content;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderTableContent;
    protected global::ASP.usercontrols_button_ascx ButtonNew;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_restart;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivApplicationStartStop;
    protected global::ASP.usercontrols_config_applicationstartstopcontrol_ascx HouseBaseManagerStartStop;
}
