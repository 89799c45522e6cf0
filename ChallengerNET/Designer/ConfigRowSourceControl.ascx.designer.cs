/// <summary>
/// The controls of ~/Panels/Computer/Media/Config/ConfigRowSourceControl.ascx (167's markup).
/// </summary>
public partial class Panels_Computer_Media_Config_ConfigRowSourceControl
{
    protected global::UserControls_Config_ConfigRowControl ConfigRowSource;
    protected global::UserControls_Button ButtonEditSource;
    protected global::UserControls_Button ButtonDeleteSource;
}
