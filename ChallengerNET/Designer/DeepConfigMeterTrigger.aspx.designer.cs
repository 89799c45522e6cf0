/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Metering/DeepConfigMeterTrigger.aspx (the plainest
/// markup in Site/) that its code-behind (066) uses; the part has no designer file.
/// </summary>
public partial class Panels_Computer_Assistants_Metering_DeepConfigMeterTrigger
{
    protected global::System.Web.UI.WebControls.TextBox DescTrigger;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgMain;
    protected global::ASP.usercontrols_animatedlistelements_ascx DelayTimeChooser;
    protected global::ASP.usercontrols_animatedlistelements_ascx BlockTimeChooser;
    protected global::System.Web.UI.WebControls.DropDownList DropDownValueType;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgRule;
    protected global::ASP.usercontrols_button_ascx DeleteTriggerButton;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabMeteoTrigger;

    public new global::ASP.masterpages_config_master Master
    {
        get { return (global::ASP.masterpages_config_master)base.Master; }
    }
}
