/// <summary>
/// The controls of ~/Panels/Computer/Media/Config/ConfigMediaTube.aspx (164's code-behind; its plainest markup is in Site/).
/// </summary>
public partial class Panels_Computer_Media_Config_ConfigMediaTube
{
    protected global::UserControls_Config_ConfigTabCommon ConfigTabCommon;
    protected global::UserControls_Config_ConfigTabVisualisation ConfigTabVisu;
    protected global::UserControls_Config_ConfigTabFunctionDescriptionControl ConfigTabFunctionDesc;
    protected global::UserControls_Config_ConfigTabControl ConfigTabExternalSources;
    protected global::UserControls_Config_ConfigTabControl ConfigTabMediaStores;
    protected global::UserControls_Config_ConfigTabControl ConfigTabMixer;
    protected global::UserControls_Config_ConfigTabControl ConfigTabPrograms;
    protected global::UserControls_Config_ConfigTabControl ConfigTabGlobal;
    protected global::UserControls_Config_ConfigRowControl ConfigRowOutput;
    protected global::UserControls_Config_ConfigRowControl ConfigRowNetwork;
    protected global::UserControls_Config_ConfigRowControl ConfigRowMasterTube;
    protected global::UserControls_Config_ConfigRowControl ConfigRowStopDelayInSec;
    protected global::UserControls_Config_ConfigRowControl ConfigRowRadioReconnectTimeoutInMin;
    protected global::UserControls_Config_ConfigRowControl ConfigRowAnnounceSoundGain;
    protected global::UserControls_Config_ConfigRowControl ConfigRowAnnounceVoiceGain;
    protected global::System.Web.UI.WebControls.ListBox ListBoxSoundDevice;
    protected global::System.Web.UI.WebControls.ListBox ListBoxSelectSpeaker;
    protected global::System.Web.UI.WebControls.ListBox ListBoxMasterTube;
    protected global::System.Web.UI.WebControls.TextBox TextBoxIp;
    protected global::System.Web.UI.WebControls.TextBox TextBoxPort;
    protected global::UserControls_Config_IntegerControl IntStopDelayInSec;
    protected global::UserControls_Config_IntegerControl IntRadioReconnectTimeout;
    protected global::UserControls_Config_BoolControl BoolAnnounceActive;
    protected global::System.Web.UI.WebControls.TextBox TextBoxSoundGain;
    protected global::System.Web.UI.WebControls.TextBox TextBoxVoiceGain;
    protected global::System.Web.UI.WebControls.FileUpload FileUploadSounds;
    protected global::System.Web.UI.WebControls.Button ButtonFileUploadSounds;
    protected global::System.Web.UI.WebControls.Label LabelFileUploadSounds;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderExternalSources;
    protected global::System.Web.UI.WebControls.Button ButtonRefreshSources;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderMediaStores;
    protected global::System.Web.UI.WebControls.Button ButtonRefreshMediaStores;
    protected global::System.Web.UI.WebControls.ListBox ListBoxTubeSwitchMixer1;
    protected global::System.Web.UI.WebControls.ListBox ListBoxTubeSwitchMixer2;
    protected global::System.Web.UI.WebControls.ListBox ListBoxTubeSwitchMixer3;
    protected global::System.Web.UI.WebControls.ListBox ListBoxTubeSwitchMixer4;
    protected global::System.Web.UI.WebControls.ListBox ListBoxTubeSwitchMixer5;
    protected global::System.Web.UI.WebControls.ListBox ListBoxTubeSwitchMixer6;
    protected global::System.Web.UI.WebControls.ListBox ListBoxVolumeControlMixer;
    protected global::System.Web.UI.WebControls.ListBox ListBoxBalanceControlMixer;
    protected global::System.Web.UI.WebControls.ListBox ListBoxToneControlMixer;
    protected global::System.Web.UI.WebControls.ListBox ListBoxPowerControlMixer;
    protected global::UserControls_Config_PrgEditControl PrgEditPlay;
    protected global::UserControls_Config_PrgEditControl PrgEditStop;
    protected global::UserControls_Config_PrgEditControl PrgEditJukebox;
    protected global::UserControls_Config_PrgEditControl PrgEditRadio;
    protected global::UserControls_Config_PrgEditControl PrgEditBalance;
    protected global::UserControls_Config_PrgEditControl PrgEditBass;
    protected global::UserControls_Config_PrgEditControl PrgEditMiddle;
    protected global::UserControls_Config_PrgEditControl PrgEditTrebles;
    protected global::UserControls_Config_PrgEditControl PrgEditVolume;
    protected global::UserControls_Config_PrgEditControl PrgEditGlobalPlay;
    protected global::UserControls_Config_PrgEditControl PrgEditGlobalStop;
}
