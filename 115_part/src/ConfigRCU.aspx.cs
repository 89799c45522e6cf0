/*
 * Builds the configuration page for one RCU entry under the house base's Sensors/RCU folder,
 * taking the entry name from the query string. Page_Init creates one HouseBaseAccess and hands it
 * to all five config tabs, so every tab reads and writes the same entry. SaveClicked is attached
 * to the master page's save event and calls Save on each tab in turn. When the entry has a
 * recorded last command, an extra program row for that command is added to the program tab.
 */
using System;
using System.IO;
using Resources;

public partial class Panels_Computer_Assistants_SetRCU_ConfigRCU : Visi2PageBase
{
    private string _entryname;
    private InterfacesAndClasses.HouseBaseAccess _hba;

    #region event handler

    protected void Page_Init(Object sender, EventArgs e)
    {
        // Set local handler
        Master.SaveClicked += SaveClicked;

        if (!string.IsNullOrEmpty(Request.QueryString["entryname"]))
        {
            string entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);
            string rcuPath = Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "RCU");
            // The name is kept only if the combined path stays inside the RCU folder, so a value
            // such as "..\other" is rejected and _entryname stays unset.
            if (Visi2Helper.IsPathWithin(Path.Combine(rcuPath, entryname), rcuPath))
            {
                _entryname = entryname;
            }
        }

        _hba = new InterfacesAndClasses.HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath,
                                                                     "Sensors",
                                                                     "RCU",
                                                                     _entryname));
        ConfigTabCommon.Hba = _hba;
        ConfigTabVisu.Hba = _hba;
        ConfigTabPrg.Hba = _hba;
        ConfigTabPrg.ControlConfigTab.ShowRefreshButton = true;
        ConfigTabInterface.Hba = _hba;
        ConfigTabFunctionDesc.Hba = _hba;

        // extend PrgControl by the program of the last command
        string lastcommand = _hba.ReadText("LastCmd", string.Empty);
        if (!string.IsNullOrWhiteSpace(lastcommand))
        {
            // Semicolons become underscores to form the program file name, so "a;b" gives
            // Prg_a_b.txt.
            lastcommand = lastcommand.Replace(';', '_');
            UserControls_Config_ConfigRowCustomPrgControl prgLastCmd = (UserControls_Config_ConfigRowCustomPrgControl)LoadControl("~/UserControls/Config/ConfigRowCustomPrgControl.ascx");
            prgLastCmd.Filename = Path.Combine(_hba.HauseBasePath, "Prg_" + lastcommand + ".txt");
            prgLastCmd.Title = Resource.CONFIG_RCU_ACTION_LAST_COMMAND + "\n<span style='font-size:smaller;font-family:Courier,monospace;word-wrap:break-word'>" + lastcommand + "</span>";
            ConfigTabPrg.ConfigRowCustomPrgs.AdditionalPrgs.Add(prgLastCmd);
            // The ignore entry uses the same name as the added row's file, without the .txt
            // extension.
            ConfigTabPrg.ConfigRowCustomPrgs.IgnoreList.Add("Prg_" + lastcommand);
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }
    #endregion

    #region control handler

    private void SaveClicked(object sender, EventArgs e)
    {
        ConfigTabCommon.Save();
        ConfigTabVisu.Save();
        ConfigTabPrg.Save();
        ConfigTabInterface.Save();
        ConfigTabFunctionDesc.Save();
    }
    #endregion
}
