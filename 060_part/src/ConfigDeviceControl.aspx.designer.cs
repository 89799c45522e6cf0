public partial class Panels_Computer_Assistants_DeviceControl_ConfigDeviceControl {

    protected global::UserControls_Config_ConfigTabCommon ConfigTabCommon;

    protected global::UserControls_Config_ConfigRowCustomParametersControl ConfigRowCustomParameters;

    protected global::UserControls_Config_ConfigTabControl ConfigTabDeviceControl;

    protected global::UserControls_Config_ConfigTabPrg ConfigTabPrg;

    protected global::UserControls_Config_ConfigTabInterface ConfigTabInterface;

    public new global::MasterPages_Config Master {
        get {
            return (global::MasterPages_Config)base.Master;
        }
    }
}
