// The MasterType declaration of ~/Panels/Computer/Assistants/IADisplays/ConfigIADisplay.aspx (147's designer file
// declares the controls, not the master).
public partial class Panels_Computer_Assistants_IADisplays_ConfigIADisplay
{
    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }
}
