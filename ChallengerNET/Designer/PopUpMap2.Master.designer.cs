/// <summary>
/// The controls of ~/MasterPages/PopUpMap2.master, as its generated class
/// (125_ASP/src/ASP/masterpages_popupmap2_master.cs) creates them.
/// </summary>
public partial class MasterPages_PopUpMap2
{
    protected global::System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;
    protected global::System.Web.UI.WebControls.ContentPlaceHolder head;
    protected global::System.Web.UI.HtmlControls.HtmlForm MainForm;
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl popup_frame;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl popup_title;
    protected global::System.Web.UI.WebControls.ContentPlaceHolder ContentPlaceHolder;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonClose;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButtonClose;
}
