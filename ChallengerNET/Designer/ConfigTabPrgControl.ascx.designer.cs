/// <summary>
/// The controls of ~/UserControls/Config/ConfigTabPrgControl.ascx (018_part/src/ConfigTabPrgControl.ascx).
/// </summary>
public partial class UserControls_Config_ConfigTabPrg
{
    protected global::UserControls_Config_ConfigTabControl ConfigTabPrg;
    protected global::UserControls_Config_ConfigRowCustomPrgsControl ConfigRowPrgs;
}
