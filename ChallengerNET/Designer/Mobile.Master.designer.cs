/// <summary>
/// The controls of ~/MasterPages/Mobile.master that its code-behind (125) and its generated class
/// use, as the generated class builds them.
/// </summary>
public partial class MasterPages_Mobile
{
    protected global::ASP.usercontrols_button_ascx ButtonContinue;
    protected global::System.Web.UI.HtmlControls.HtmlForm MainForm;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivLogout;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivMainMenus;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivWelcomeVersion9;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanDebug;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl altaVio_BODY;
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    protected global::System.Web.UI.WebControls.Button ButtonLogout;
    protected global::System.Web.UI.WebControls.ContentPlaceHolder ContentPlaceHolder;
    protected global::System.Web.UI.WebControls.ContentPlaceHolder head;
    protected global::System.Web.UI.WebControls.HiddenField CurrentHousebaseGuid;
    protected global::System.Web.UI.WebControls.HiddenField CurrentRedirect;
}
