/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Devices/ConfigDevice.aspx (146_part/src/ConfigDevice.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_Devices_ConfigDevice
{
    protected global::UserControls_Config_ConfigTabControl ConfigTabCloudDevice;
}
