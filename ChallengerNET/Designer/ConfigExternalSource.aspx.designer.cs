/// <summary>
/// The controls of ~/Panels/Computer/Media/Config/ConfigExternalSource.aspx (167's markup) and its master page.
/// </summary>
public partial class Panels_Computer_Media_Config_ConfigExternalSource
{
    protected global::UserControls_Config_ConfigTabControl ConfigTab;
    protected global::System.Web.UI.WebControls.Literal LiteralNodeName;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::System.Web.UI.WebControls.ListBox ListBoxTubeSwitchMixer1;
    protected global::System.Web.UI.WebControls.ListBox ListBoxTubeSwitchMixer2;
    protected global::System.Web.UI.WebControls.ListBox ListBoxTubeSwitchMixer3;
    protected global::System.Web.UI.WebControls.ListBox ListBoxTubeSwitchMixer4;
    protected global::System.Web.UI.WebControls.ListBox ListBoxTubeSwitchMixer5;
    protected global::System.Web.UI.WebControls.ListBox ListBoxTubeSwitchMixer6;
    protected global::System.Web.UI.WebControls.ListBox ListBoxConnectedToTube;
    protected global::UserControls_Config_PrgEditControl PrgSelect;
    protected global::UserControls_Config_PrgEditControl PrgUnSelect;

    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }
}
