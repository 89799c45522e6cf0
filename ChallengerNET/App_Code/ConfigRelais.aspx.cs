using System;
using System.IO;

/// <summary>
/// ~/Panels/Computer/Assistants/SetRelais/ConfigRelais.aspx?entryname=&lt;relay&gt; (markup in Site/): the relay's
/// configuration, which the relay pop-up, the display references, the new-element map page and PopUpInfo open and
/// which stands nowhere in the tree. Written as the other device configuration pages are (115's ConfigRCU): the
/// configuration kit's five tabs on the relay's node Actors/Relais/&lt;entryname&gt;, saved by the master's save button.
/// </summary>
public partial class Panels_Computer_Assistants_SetRelais_ConfigRelais : Visi2PageBase
{
    protected global::UserControls_Config_ConfigTabCommon ConfigTabCommon;
    protected global::UserControls_Config_ConfigTabVisualisation ConfigTabVisu;
    protected global::UserControls_Config_ConfigTabPrg ConfigTabPrg;
    protected global::UserControls_Config_ConfigTabInterface ConfigTabInterface;
    protected global::UserControls_Config_ConfigTabFunctionDescriptionControl ConfigTabFunctionDesc;

    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        Master.SaveClicked += SaveClicked;

        InterfacesAndClasses.HouseBaseAccess hba = new InterfacesAndClasses.HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath,
            "Actors", "Relais", Visi2Helper.UrlDecode(Request.QueryString["entryname"] ?? string.Empty)));
        ConfigTabCommon.Hba = hba;
        ConfigTabVisu.Hba = hba;
        ConfigTabPrg.Hba = hba;
        ConfigTabInterface.Hba = hba;
        ConfigTabFunctionDesc.Hba = hba;
    }

    private void SaveClicked(object sender, EventArgs e)
    {
        ConfigTabCommon.Save();
        ConfigTabVisu.Save();
        ConfigTabPrg.Save();
        ConfigTabInterface.Save();
        ConfigTabFunctionDesc.Save();
    }
}
