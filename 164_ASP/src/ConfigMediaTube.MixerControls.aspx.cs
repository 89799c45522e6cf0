/*
 * Declares the page fields for the mixer section: the signal-path and four settings rows, six
 * sub-rows, eight list boxes, four hidden fields and one button. Page code and event handlers
 * reach each control through these names, and each field stays null until a builder assigns it.
 */
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Media_Config_ConfigMediaTube : System.Web.UI.Page
{
    #region Class Members Accessors
    protected UserControls_Config_ConfigRowControl ConfigRowMixerPath;
    protected ListBox ListBoxVolumeControlMixer;
    protected ListBox ListBoxVolumeControlOutput;
    protected ListBox ListBoxBalanceControlMixer;
    protected ListBox ListBoxBalanceControlOutput;
    protected ListBox ListBoxToneControlMixer;
    protected ListBox ListBoxToneControlOutput;
    protected ListBox ListBoxPowerControlMixer;
    protected ListBox ListBoxPowerControlOutput;
    /// <summary>
    /// One hidden field per volume, balance, tone and power group, each paired with that group's
    /// mixer list.
    /// </summary>
    protected HiddenField HiddenFieldVolumeControlMixer;
    protected HiddenField HiddenFieldBalanceControlMixer;
    protected HiddenField HiddenFieldToneControlMixer;
    protected HiddenField HiddenFieldPowerControlMixer;
    protected UserControls_Config_ConfigRowControl ConfigRowMixerVolume;
    protected UserControls_Config_ConfigRowControl ConfigRowMixerBalance;
    protected UserControls_Config_ConfigRowControl ConfigRowMixerTone;
    protected UserControls_Config_ConfigRowControl ConfigRowMixerPower;
    /// <summary>
    /// The six sub-rows shown inside ConfigRowMixerPath, in render order.
    /// </summary>
    protected UserControls_Config_ConfigSubRowControl SubRowMixer1;
    protected UserControls_Config_ConfigSubRowControl SubRowMixer2;
    protected UserControls_Config_ConfigSubRowControl SubRowMixer3;
    protected UserControls_Config_ConfigSubRowControl SubRowMixer4;
    protected UserControls_Config_ConfigSubRowControl SubRowMixer5;
    protected UserControls_Config_ConfigSubRowControl SubRowMixer6;
    protected UserControls_Button ButtonGotoMixerConfig;
    #endregion
}
