/// <summary>
/// The controls of ~/Errors/GeneralError.aspx (021_part/src/GeneralError.aspx).
/// </summary>
public partial class Errors_GeneralError
{
    protected global::System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;
    protected global::System.Web.UI.HtmlControls.HtmlForm form;
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldEmail;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldUrlReferer;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl title;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl content2;
    protected global::ASP.usercontrols_button_ascx ButtonDetails;
    protected global::ASP.usercontrols_button_ascx ButtonEmail;
    protected global::ASP.usercontrols_button_ascx ButtonHome;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl infos;
}
