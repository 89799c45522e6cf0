/// <summary>
/// The controls of ~/Panels/Computer/Messageing/Messaging.aspx (046_part/src/Messaging.aspx) that
/// its code-behind uses.
/// </summary>
public partial class Panels_Computer_Messageing_Messaging
{
    protected global::System.Web.UI.HtmlControls.HtmlForm form;
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
    protected global::System.Web.UI.WebControls.HiddenField Current;
    protected global::System.Web.UI.WebControls.HiddenField AutoPostBack;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl content;
    protected global::ASP.usercontrols_button_ascx ButtonAll;
    protected global::ASP.usercontrols_button_ascx ButtonAlerts;
    protected global::ASP.usercontrols_button_ascx ButtonWarnings;
    protected global::ASP.usercontrols_button_ascx ButtonInfos;
    protected global::ASP.usercontrols_button_ascx ButtonMessages;
    protected global::ASP.usercontrols_button_ascx ButtonArchive;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivMessages;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivMessagesAlert;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivMessagesWarning;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivMessagesInfo;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivMessagesMessage;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivMessagesArchive;
}
