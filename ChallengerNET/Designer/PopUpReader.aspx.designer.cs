/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetReader/PopUpReader.aspx (187_ASP/src/PopUpReader.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_SetReader_PopUpReader
{
    protected global::ASP.usercontrols_button_ascx ButtonCfg;
}
