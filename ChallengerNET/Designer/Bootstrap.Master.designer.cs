/// <summary>
/// The controls of ~/MasterPages/Bootstrap.master (ChallengerNET/Site/MasterPages/Bootstrap.master).
/// </summary>
public partial class MasterPages_Bootstrap
{
    protected global::System.Web.UI.WebControls.ContentPlaceHolder head;
    protected global::System.Web.UI.WebControls.ContentPlaceHolder ContentPlaceHolder;
    protected global::System.Web.UI.HtmlControls.HtmlForm MainForm;
    protected global::System.Web.UI.ScriptManager MainScriptManager;
}
