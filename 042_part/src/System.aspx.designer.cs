using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_System_System
{
    /// <summary>
    /// SystenNameTextBox-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox SystenNameTextBox;

    /// <summary>
    /// TextBoxEmail-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox TextBoxEmail;

    /// <summary>
    /// SystemAddressTextBox-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox SystemAddressTextBox;

    /// <summary>
    /// SystenPostalCodeTextBox-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox SystenPostalCodeTextBox;

    /// <summary>
    /// TextBoxPosLongitude-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPosLongitude;

    /// <summary>
    /// TextBoxPosLatitude-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPosLatitude;

    /// <summary>
    /// BoolLogDebugInfo-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_BoolControl BoolLogDebugInfo;

    /// <summary>
    /// ConfigRowLogDebugInfo-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigRowControl ConfigRowLogDebugInfo;

    /// <summary>
    /// ConfigTabGeneralSettings-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigTabControl ConfigTabGeneralSettings;

    /// <summary>
    /// ListBoxNic-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.ListBox ListBoxNic;

    /// <summary>
    /// BoolDHCP-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_BoolControl BoolDHCP;

    /// <summary>
    /// SubRow1-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigSubRowControl SubRow1;

    /// <summary>
    /// TextBoxIpAddress-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox TextBoxIpAddress;

    /// <summary>
    /// SubRow2-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigSubRowControl SubRow2;

    /// <summary>
    /// TextBoxSubnet-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox TextBoxSubnet;

    /// <summary>
    /// SubRow3-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigSubRowControl SubRow3;

    /// <summary>
    /// TextBoxGateway-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox TextBoxGateway;

    /// <summary>
    /// SubRow4-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigSubRowControl SubRow4;

    /// <summary>
    /// TextBoxDNS1-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox TextBoxDNS1;

    /// <summary>
    /// SubRow5-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigSubRowControl SubRow5;

    /// <summary>
    /// TextBoxDNS2-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox TextBoxDNS2;

    /// <summary>
    /// SubRow6-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigSubRowControl SubRow6;

    /// <summary>
    /// SaveIPSettings-Steuerelement.
    /// </summary>
    protected global::UserControls_Button SaveIPSettings;

    /// <summary>
    /// SubRow7-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigSubRowControl SubRow7;

    /// <summary>
    /// ConfigRowPhoneHomeNic-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigRowControl ConfigRowPhoneHomeNic;

    /// <summary>
    /// ConfigTabNetwork-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigTabControl ConfigTabNetwork;

    /// <summary>
    /// LabelVisi-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.Label LabelVisi;

    /// <summary>
    /// VersionContainer-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.Panel VersionContainer;

    /// <summary>
    /// LabelDotNetVersion-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.Label LabelDotNetVersion;

    /// <summary>
    /// LabelSerial-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.Label LabelSerial;

    /// <summary>
    /// ConfigRowSerial-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigRowControl ConfigRowSerial;

    /// <summary>
    /// LabelHardwareFingerprint-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.Label LabelHardwareFingerprint;

    /// <summary>
    /// ConfigRowHardwareFingerprint-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigRowControl ConfigRowHardwareFingerprint;

    /// <summary>
    /// TextBoxLicenseKey-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox TextBoxLicenseKey;

    /// <summary>
    /// LabelLicenseType-Steuerelement.
    /// </summary>
    protected global::System.Web.UI.WebControls.Label LabelLicenseType;

    /// <summary>
    /// ButtonCheckLicense-Steuerelement.
    /// </summary>
    protected global::UserControls_Button ButtonCheckLicense;

    /// <summary>
    /// ConfigTabInfo-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigTabControl ConfigTabInfo;

    /// <summary>
    /// BackBoneStartup-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_PrgEditControl BackBoneStartup;

    /// <summary>
    /// ConfigPrg-Steuerelement.
    /// </summary>
    protected global::UserControls_Config_ConfigTabControl ConfigPrg;
}
