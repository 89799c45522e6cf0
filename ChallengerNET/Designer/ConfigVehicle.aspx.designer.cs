/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetVehicle/ConfigVehicle.aspx (077_part/src/ConfigVehicle.aspx)
/// and its master page.
/// </summary>
public partial class Panels_Computer_Assistants_SetVehicle_ConfigVehicle
{
    protected global::UserControls_Config_ConfigTabCommon ConfigTabCommon;
    protected global::UserControls_Config_ConfigTabVisualisation ConfigTabVisu;
    protected global::UserControls_Config_ConfigTabPrg ConfigTabPrg;
    protected global::UserControls_Config_ConfigTabInterface ConfigTabInterface;
    protected global::UserControls_Config_ConfigTabFunctionDescriptionControl ConfigTabFunctionDesc;

    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }
}
