/// <summary>
/// Control declarations of ~/Panels/Computer/Dashboard/DashboardConfigTopIcon.ascx (074): the controls
/// its markup holds.
/// </summary>
public partial class Panels_Computer_Dashboard_DashboardConfigTopIcon
{
    protected global::UserControls_Config_ConfigTabControl ConfigTab;
    protected global::UserControls_Config_ConfigRowControl ConfigRow2;
    protected global::UserControls_IconSelecter IconSelecter;
    protected global::UserControls_Config_ConfigRowControl ConfigRowColorBackground;
    protected global::UserControls_Config_ColorChooserControl IconColor;
    protected global::UserControls_Config_ConfigRowControl ConfigRowIndex;
    protected global::System.Web.UI.WebControls.DropDownList PriorityDropdown;
    protected global::UserControls_Config_ConfigRowControl ConfigRow3;
    protected global::UserControls_Config_PrgEditControl VisibilityPrg;
    protected global::UserControls_Config_ConfigRowControl ConfigRowDelete;
    protected global::UserControls_Button DleteSymbolBtn;
}
