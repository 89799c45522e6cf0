/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Metering/ConfigMeterTrigger.aspx (058's markup) that
/// its code-behind (058's ConfigMeterTrigger.ascx.cs) uses; the part has no designer file.
/// </summary>
public partial class Panels_Computer_Assistants_Metering_ConfigMeterTrigger
{
    protected global::System.Web.UI.UpdatePanel MainUpdatePanel;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx MeterTriggerTab;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderShowMeteoData;
    protected global::System.Web.UI.WebControls.Button ConfigConsumtpionButton;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderMeteoTriggersConsumption;
    protected global::System.Web.UI.WebControls.Button ConfigProductionButton;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderMeteoTriggersProductions;
    protected global::System.Web.UI.WebControls.HiddenField HiddenSelectedPopUp;
    protected global::System.Web.UI.WebControls.Panel PanelSetMinMax;
    protected global::System.Web.UI.WebControls.Label TextMin;
    protected global::System.Web.UI.WebControls.TextBox TextBoxSetMin;
    protected global::System.Web.UI.WebControls.Label TextUnitMin;
    protected global::System.Web.UI.WebControls.Label TextMax;
    protected global::System.Web.UI.WebControls.TextBox TextBoxSetMax;
    protected global::System.Web.UI.WebControls.Label TextUnitMax;
    protected global::ASP.usercontrols_button_ascx SetMinMax;
    protected global::ASP.usercontrols_button_ascx Cancel;
}
