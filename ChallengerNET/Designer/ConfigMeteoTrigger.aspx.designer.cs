/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetMeteo/ConfigMeteoTrigger.aspx (151, built by its generated
/// class); the page uses the session (its generated class does not say so).
/// </summary>
public partial class Panels_Computer_Assistants_SetMeteo_ConfigMeteoTrigger : System.Web.SessionState.IRequiresSessionState
{
    protected global::System.Web.UI.WebControls.TextBox DescTrigger;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgMain;
    protected global::ASP.usercontrols_animatedlistelements_ascx DelayTimeChooser;
    protected global::ASP.usercontrols_animatedlistelements_ascx BlockTimeChooser;
    protected global::System.Web.UI.WebControls.DropDownList DropDownValueType;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgRule;
    protected global::ASP.usercontrols_button_ascx DeleteTriggerButton;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabMeteoTrigger;
}
