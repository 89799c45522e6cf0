/// <summary>
/// The controls of ~/UserControls/Config/ApplicationStartStopControl.ascx
/// (App_Code/ASP/W11/usercontrols_config_applicationstartstopcontrol_ascx.cs).
/// </summary>
public partial class UserControls_Config_ApplicationStartStopControl
{
    protected global::System.Web.UI.WebControls.Button StartStop;
}
