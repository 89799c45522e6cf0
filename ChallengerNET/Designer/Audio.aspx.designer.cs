//------------------------------------------------------------------------------
// The declarations of the controls in the plainest markup Site/Panels/Computer/Media/Audio.aspx (089's page has
// neither markup nor designer file).
//------------------------------------------------------------------------------

public partial class Panels_Computer_Media_Audio
{
    protected global::System.Web.UI.HtmlControls.HtmlForm MainForm;
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl MenuPlaylists;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl MenuRadio;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl MenuSources;
    protected global::Panels_Computer_Media_AudioPlay PlayArea;
    protected global::UserControls_NewSlider SettingVolumeSlider;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SettingTreble;
    protected global::UserControls_NewSlider TrebleSlider;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SettingBass;
    protected global::UserControls_NewSlider BassSlider;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SettingBalance;
    protected global::UserControls_NewSlider BalanceSlider;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivShowConfig;
    protected global::System.Web.UI.WebControls.LinkButton ButtonConfigure;
}
