/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetDirector/PopUpDirector.aspx (129's code-behind and generated class).
/// </summary>
public partial class Panels_Computer_Assistants_SetDirector_PopUpDirector
{
    protected global::Mobile_UserControls_MobileMapPopupDirector directorMobileMobile;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl popUpInfo;
    protected global::System.Web.UI.UpdatePanel UpdatePanel1;
    protected global::ASP.usercontrols_button_ascx ButtonCfg;
    protected global::ASP.usercontrols_button_ascx ButtonPresets;
    protected global::ASP.usercontrols_button_ascx ButtonMeteoData;
}
