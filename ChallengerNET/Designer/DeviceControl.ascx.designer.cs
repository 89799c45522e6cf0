/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Diagnosis/DeviceControl.ascx (013_part/src/DeviceControl.ascx).
/// </summary>
public partial class Panels_Computer_Assistants_Diagnosis_DeviceControl
{
    protected global::UserControls_Config_ConfigRowControl DeviceContent;
    protected global::System.Web.UI.WebControls.Label LabelDeviceTypeActorOrSensor;
    protected global::System.Web.UI.WebControls.Label LabelDeviceType;
    protected global::System.Web.UI.WebControls.Panel rightDiv;
    protected global::System.Web.UI.WebControls.Label LabelDeviceDescription;
    protected global::System.Web.UI.WebControls.Label LabelDeviceName;
}
