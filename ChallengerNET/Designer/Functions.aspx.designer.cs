/// <summary>
/// The controls of the page (~/Panels/Computer/Assistants/Functions/, 010_Functions/src/Functions.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_Functions_Functions
{
    protected global::System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;
    protected global::System.Web.UI.HtmlControls.HtmlLink boot;
    protected global::System.Web.UI.HtmlControls.HtmlLink fonts;
    protected global::System.Web.UI.HtmlControls.HtmlLink icons;
    protected global::System.Web.UI.HtmlControls.HtmlLink altavioboot;
    protected global::System.Web.UI.HtmlControls.HtmlLink altaviobootAdd;
    protected global::System.Web.UI.HtmlControls.HtmlForm form;
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl content;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderTable;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_new;
    protected global::ASP.usercontrols_button_ascx ButtonNew;
}
