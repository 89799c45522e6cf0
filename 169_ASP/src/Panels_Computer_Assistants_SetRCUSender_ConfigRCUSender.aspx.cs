/*
 * Configuration page for one RCU sender entry. Page_Init builds the entry folder from the query
 * string, rejects names that resolve outside the sender folder, hands one HouseBaseAccess to every
 * config tab and fills the command list and max-protocols field. SaveClicked, wired to the master
 * page's save event, saves the tabs and that value.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using InterfacesAndClasses;
using Resources;

public partial class Panels_Computer_Assistants_SetRCUSender_ConfigRCUSender : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
    private string _entryname;
    private HouseBaseAccess _hba;

    protected void Page_Init(object sender, EventArgs e) {
        Master.SaveClicked += SaveClicked;
        if (!string.IsNullOrEmpty(Request.QueryString["entryname"])) {
            _entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);
        }
        string senderFolder = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "RCUSender");
        string entryPath = Path.Combine(senderFolder, _entryname);
        if (!IsInsideFolder(senderFolder, entryPath)) {
            throw new HttpException(400, "Invalid entry name.");
        }
        _hba = new HouseBaseAccess(entryPath);
        ConfigTabCommon.Hba = _hba;
        ConfigTabVisu.Hba = _hba;
        ConfigTabPrg.Hba = _hba;
        ConfigTabInterface.Hba = _hba;
        ConfigTabFunctionDesc.Hba = _hba;
        ConfigTabRCUSender.Title = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        IntegerMaxProtocolsPerSecond.IntValue = _hba.ReadIntegerText("MaxProtocolsPerSecond", 0);
        InitCommands();
    }

    protected void Page_Load(object sender, EventArgs e) {
    }

    /// <summary>
    /// Both paths are made absolute and the base ends with exactly one separator, so "..\X"
    /// resolving to Actors\X fails, a sibling folder such as RCUSender2 cannot pass the prefix
    /// test, and an empty name (the folder itself) fails too; case is ignored.
    /// </summary>
    private static bool IsInsideFolder(string baseFolder, string path) {
        string fullBase = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(path);
        return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }

    private void InitCommands() {
        ListBoxCommands.Items.Clear();
        // The leading empty item means no command is selected by default; a missing
        // CommandList.txt leaves only this item, and blank lines are skipped.
        ListBoxCommands.Items.Add(string.Empty);
        string commandListPath = Path.Combine(_hba.HauseBasePath, "CommandList.txt");
        if (!File.Exists(commandListPath)) {
            return;
        }
        foreach (string line in File.ReadAllLines(commandListPath)) {
            if (!string.IsNullOrWhiteSpace(line)) {
                ListBoxCommands.Items.Add(line);
            }
        }
    }

    private void SaveClicked(object sender, EventArgs e) {
        ConfigTabCommon.Save();
        ConfigTabVisu.Save();
        ConfigTabPrg.Save();
        ConfigTabInterface.Save();
        ConfigTabFunctionDesc.Save();
        // Stored as decimal text, e.g. 25 becomes "25", which Page_Init reads back with 0 as the
        // default.
        _hba.WriteText("MaxProtocolsPerSecond", IntegerMaxProtocolsPerSecond.IntValue + string.Empty);
    }

    /// <summary>
    /// True only if the value has no double quote, carriage return or line feed; null counts as
    /// empty and passes.
    /// </summary>
    private static bool IsSafeScriptArgument(string value) {
        return (value ?? string.Empty).IndexOfAny(new[] { '"', '\r', '\n' }) < 0;
    }

    protected void ButtonExecuteCommandClicked(object sender, EventArgs e) {
        if (!IsSafeScriptArgument(_hba.EntryName) || !IsSafeScriptArgument(ListBoxCommands.SelectedValue)) {
            return;
        }
        HouseBaseData.HBNode node = new HouseBaseData.HBNode(_hba.HauseBasePath);
        // Both values sit inside double-quoted literals, e.g. entry Hall and command On give
        // SendRCUCommand "Hall", "On", which is why quotes and line breaks are rejected above.
        string script = "SendRCUCommand \"" + _hba.EntryName + "\", \"" + ListBoxCommands.SelectedValue + "\"";
        ScriptRunner.ScriptRunnerWrapper.RunScript(node, null, script, null, double.MinValue, null, null, null, null, null, null, null, null, null);
        string message = string.Format(Resource.MSG_COMMAND_0_EXECUTED, ListBoxCommands.SelectedValue);
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(message) + "');", true);
    }
}
