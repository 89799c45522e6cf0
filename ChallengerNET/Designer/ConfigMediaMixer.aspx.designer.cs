/// <summary>
/// The master page of ~/Panels/Computer/Media/Config/ConfigMediaMixer.aspx (167's code-behind declares its controls;
/// its plainest markup is in Site/).
/// </summary>
public partial class Panels_Computer_Media_Config_ConfigMediaMixer
{
    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }
}
