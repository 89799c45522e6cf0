/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetRCU/PopUpRCU.aspx (115_part/src/PopUpRCU.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_SetRCU_PopUpRCU
{
    protected global::ASP.usercontrols_button_ascx ButtonCfg;
}
