/// <summary>
/// ~/Panels/Computer/Map/CreateNewElement.aspx (180) on its master page ~/MasterPages/Config.master (the
/// designer file of 180 lacks the typed Master).
/// </summary>
public partial class Panels_Computer_Map_CreateNewElement
{
    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }
}
