public partial class Panels_Computer_Assistants_Groups_Groups
{
    protected global::Panels_Computer_Assistants_Groups_ConfigTabGroupControl DimmerTab;

    protected global::Panels_Computer_Assistants_Groups_ConfigTabGroupControl RelaisTab;

    protected global::Panels_Computer_Assistants_Groups_ConfigTabGroupControl ShutterTab;

    protected global::Panels_Computer_Assistants_Groups_ConfigTabGroupControl MediaTab;

    protected global::System.Web.UI.UpdatePanel MainUpdatePanel;

    public new global::MasterPages_Config Master
    {
        get
        {
            return ((global::MasterPages_Config)(base.Master));
        }
    }
}
