// The controls of ~/Panels/Computer/Assistants/IdentityManagement/ConfigToken.aspx, which 057's generated
// class (ASP/ConfigToken.aspx.cs) builds; the page's designer file is missing.
public partial class Panels_Computer_Assistants_IdentityManagement_ConfigToken
{
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldToken;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldReader;
    protected global::System.Web.UI.WebControls.DropDownList ReaderDropdown;
    protected global::UserControls_Button ButtonStart;
    protected global::UserControls_Button ButtonStop;
    protected global::System.Web.UI.WebControls.DropDownList OptionDropDown;
    protected global::System.Web.UI.WebControls.Panel OptionPanel;
    protected global::UserControls_Config_ConfigRowControl ConfigRowReader;
    protected global::System.Web.UI.WebControls.TextBox Console;
    protected global::System.Web.UI.UpdatePanel ConsoleUpdatePanel;
    protected global::UserControls_Config_ConfigRowEmptyControl ConsoleRow;
    protected global::UserControls_Button ButtonDelteToken;
    protected global::UserControls_Config_ConfigRowControl ConfigRowDeleteIdentity;
    protected global::UserControls_Config_ConfigTabControl ConfigTokenTab;
    protected global::System.Web.UI.Timer TimerAutoPostBack;
    protected global::System.Web.UI.UpdatePanel UpdatePanelAutoPostBack;

    /// <summary>
    /// The page's master (~/MasterPages/Config.master), whose Back the page calls.
    /// </summary>
    public new global::ASP.masterpages_config_master Master
    {
        get
        {
            return (global::ASP.masterpages_config_master)base.Master;
        }
    }
}
