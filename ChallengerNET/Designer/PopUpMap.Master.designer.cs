/// <summary>
/// The controls of ~/MasterPages/PopUpMap.master that its code-behind (125) and its generated
/// class use, as the generated class builds them.
/// </summary>
public partial class MasterPages_PopUpMap
{
    protected global::System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;
    protected global::System.Web.UI.WebControls.ContentPlaceHolder head;
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl popup_title;
    protected global::System.Web.UI.WebControls.ContentPlaceHolder ContentPlaceHolder;
    protected global::ASP.usercontrols_button_ascx ButtonClose;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButtonClose;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl popup_frame;
    protected global::System.Web.UI.HtmlControls.HtmlForm MainForm;
}
