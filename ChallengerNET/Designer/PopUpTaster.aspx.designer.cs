/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetTaster/PopUpTaster.aspx (065_ASP/src/PopUpTaster.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_SetTaster_PopUpTaster
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ContentDiv;
    protected global::ASP.usercontrols_button_ascx ButtonCfg;
}
