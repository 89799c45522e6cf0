/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetRelais/PopUpRelais.aspx (047_part/src/PopUpRelais.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_SetRelais_PopUpRelais
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl RelaisPanel;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonOff;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonOn;
    protected global::ASP.usercontrols_button_ascx ButtonCfg;
    protected global::ASP.usercontrols_button_ascx ButtonFunctionProfile;
}
