/// <summary>
/// The controls of ~/Panels/Computer/InfoPanel/NewInfoPanel.aspx (its generated class
/// 163_ASP/src/ASP/NewInfoPanel.aspx.cs builds them) that the page class holds.
/// </summary>
public partial class Panels_Computer_InfoPanel_NewInfoPanel
{
    protected global::System.Web.UI.HtmlControls.HtmlLink boot;
    protected global::System.Web.UI.HtmlControls.HtmlLink altavioboot;
    protected global::System.Web.UI.HtmlControls.HtmlLink altaviobootAdd;
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    protected global::System.Web.UI.WebControls.Label title;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderInstalledInfoApps;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderAvailableInfoApps;
    protected global::ASP.usercontrols_button_ascx ButtonNew;
    protected global::ASP.usercontrols_button_ascx ButtonReload;
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
    protected global::System.Web.UI.HtmlControls.HtmlForm form;
}
