/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetVehicle/PopUpVehicle.aspx (077_part/src/PopUpVehicle.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_SetVehicle_PopUpVehicle
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ContentDiv;
    protected global::ASP.usercontrols_button_ascx ButtonCfg;
    protected global::ASP.usercontrols_button_ascx ButtonGps;
}
