/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Metering/ConfigMeteringTab.ascx
/// (058_part/src/ConfigMeteringTab.ascx), whose designer file is missing.
/// </summary>
public partial class Panels_Computer_Assistants_Metering_ConfigMeteringTab
{
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabMeterGroup;
    protected global::ASP.usercontrols_multibuttoncontrol_ascx MultiSelectType;
    protected global::System.Web.UI.WebControls.PlaceHolder MeterPlaceHolder;
    protected global::System.Web.UI.WebControls.TextBox TextBoxName;
    protected global::System.Web.UI.WebControls.Label LabelError;
    protected global::ASP.usercontrols_button_ascx ButtonCreateMetering;
}
