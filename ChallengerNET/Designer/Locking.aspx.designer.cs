// The controls of ~/Panels/Computer/Assistants/Security/Locking.aspx (145_ASP/src/Locking.aspx),
// whose designer file is missing.
public partial class Panels_Computer_Assistants_Security_Locking
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl PageBody;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl PageDiv;
    protected global::System.Web.UI.HtmlControls.HtmlForm MainForm;
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
    protected global::System.Web.UI.WebControls.Label Label1;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl div_error;
    protected global::ASP.usercontrols_simplekeypad_ascx Keypad;
}
