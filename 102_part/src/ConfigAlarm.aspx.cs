/*
 * Builds and saves the settings page for one alarm sensor entry kept under the house base
 * Sensors\Alarm folder. Page_Init takes the entry name from the query string, checks that its
 * resolved folder stays inside the alarm folder, and passes the resulting HouseBaseAccess to every
 * config tab and alarm zone connector. Each contact-mode row appears only when its text value
 * exists, and a stored NC shows as a true toggle. SaveClicked, attached to the master page's save
 * event, saves the tabs and then writes back only the rows that are visible.
 */
#region Using directives

using System;
using System.Web;
using System.Web.UI.HtmlControls;
using System.IO;
using InterfacesAndClasses;

using HouseBaseData.Sensors;
using Resources;

#endregion

public partial class Panels_Computer_Assistants_SetAlarm_ConfigAlarm : Visi2PageBase
{
    private String _entryname;
    private HouseBaseAccess _hba;
    private HBAlarm _hbAlarm;

    protected void Page_Init(object sender, EventArgs e)
    {
        // Hooked in Init so the handler is attached again on every request, including the postback
        // that raises the save.
        Master.SaveClicked += SaveClicked;

        if (!String.IsNullOrEmpty(Request.QueryString["entryname"]))
        {
            _entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);
        }
        string alarmFolder = Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Alarm");
        string entryFolder = Path.Combine(alarmFolder, _entryname);
        // Rejects entry names that resolve outside the alarm folder, such as a name containing
        // "..\".
        if (!IsInsideFolder(alarmFolder, entryFolder))
        {
            throw new HttpException(400, "Invalid entry name.");
        }
        _hba = new HouseBaseAccess(entryFolder);
        _hbAlarm = new HBAlarm(_hba.HauseBasePath);

        ConfigTabCommon.Hba = _hba;
        ConfigTabVisu.Hba = _hba;
        ConfigTabPrg.Hba = _hba;
        ConfigTabInterface.Hba = _hba;
        ConfigTabFunctionDesc.Hba = _hba;
        ConfigTabPosition.HbSensor = _hbAlarm;
        // The position tab is shown only for alarms that report an actual position.
        ConfigTabPosition.Visible = _hbAlarm.HasActPosition;
        ConfigTabAlarm.Title = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);

        ConnectToAlarmZoneAlarm.SubPath = "Sensors\\Alarm\\" + _entryname;
        ConnectToAlarmZoneAlarm1.SubPath = "Sensors\\Alarm\\" + _entryname;
        ConnectToAlarmZoneAlarm2.SubPath = "Sensors\\Alarm\\" + _entryname;
        ConnectToAlarmZoneSabotage.SubPath = "Sensors\\Alarm\\" + _entryname;
        ConnectToAlarmZoneTechAlarm.SubPath = "Sensors\\Alarm\\" + _entryname;

        // If none of the six alarm settings exist, the whole alarm tab is hidden and the rest of
        // the setup is skipped.
        if (!_hba.ExistsText("Alarm1Mode") && !_hba.ExistsText("Alarm2Mode") && !_hba.ExistsText("SabotageMode") 
            && !_hba.ExistsText("TechAlarmMode") && !_hba.ExistsText("TriggerMode") && !_hba.ExistsText("AutoResetTime"))
        {
            ConfigTabAlarm.Visible = false;
            return;
        }

        // Alarm 1
        if (!_hba.ExistsText("Alarm1Mode"))
        {
            ConfigSubRowAlarm1Mode.Visible = false;
            DivAlarmZoneAlarm1.Visible = false;
        }
        else
        {
            // The stored text is trimmed and upper-cased before the comparison, so " nc " gives
            // true, while NO or any other text gives false.
            BoolAlarm1Mode.BoolValue = (_hba.ReadText("Alarm1Mode", "NO").Trim().ToUpper() == "NC");
        }

        // Alarm 2
        if (!_hba.ExistsText("Alarm2Mode"))
        {
            ConfigSubRowAlarm2Mode.Visible = false;
            DivAlarmZoneAlarm2.Visible = false;
        }
        else
        {
            BoolAlarm2Mode.BoolValue = (_hba.ReadText("Alarm2Mode", "NO").Trim().ToUpper() == "NC");
        }

        // Sabotage
        if (!_hba.ExistsText("SabotageMode"))
        {
            ConfigSubRowSabotageMode.Visible = false;
            DivAlarmZoneSabotage.Visible = false;
        }
        else
        {
            BoolSabotageMode.BoolValue = (_hba.ReadText("SabotageMode", "NO").Trim().ToUpper() == "NC");
        }

        // Technical Alarm
        if (!_hba.ExistsText("TechAlarmMode"))
        {
            ConfigSubRowTechAlarmMode.Visible = false;
            DivAlarmZoneTechAlarm.Visible = false;
        }
        else
        {
            BoolTechAlarmMode.BoolValue = (_hba.ReadText("TechAlarmMode", "NO").Trim().ToUpper() == "NC");
        }

        // Trigger
        if (!_hba.ExistsText("TriggerMode"))
        {
            ConfigSubRowTriggerMode.Visible = false;
            DivAlarmZoneAlarm.Visible = false;
        }
        else
        {
            // Unlike the other modes, the fallback here is NC, so a trigger value that cannot be
            // read shows as true.
            BoolTriggerMode.BoolValue = (_hba.ReadText("TriggerMode", "NC").Trim().ToUpper() == "NC");
        }

        // Last visible SubRow
        if (ConfigSubRowTriggerMode.Visible)
        {
            ConfigSubRowTriggerMode.IsLastSubRow = true;
        }
        else if (ConfigSubRowTechAlarmMode.Visible)
        {
            ConfigSubRowTechAlarmMode.IsLastSubRow = true;
        }
        else if (ConfigSubRowSabotageMode.Visible)
        {
            ConfigSubRowSabotageMode.IsLastSubRow = true;
        }
        else if (ConfigSubRowAlarm2Mode.Visible)
        {
            ConfigSubRowAlarm2Mode.IsLastSubRow = true;
        }
        else if (ConfigSubRowAlarm1Mode.Visible)
        {
            ConfigSubRowAlarm1Mode.IsLastSubRow = true;
        }

        if (!_hba.ExistsText("AutoResetTime"))
        {
            ConfigRowAutoReset.Visible = false;
            return;
        }
        // A missing or unreadable integer falls back to 0.
        AutoResetTextBox.Text = "" + _hba.ReadIntegerText("AutoResetTime", 0);
    }

    /// <summary>
    /// A trailing separator is added to the base so that a sibling such as "Alarm2" is not matched
    /// by the prefix "Alarm". For example, a base of C:\hb\Sensors\Alarm becomes
    /// "C:\hb\Sensors\Alarm\". The entry "..\Other" then resolves to C:\hb\Sensors\Other and fails
    /// the check. An empty entry resolves to the base folder itself, which has no trailing
    /// separator, so it also fails.
    /// </summary>
    private static bool IsInsideFolder(string baseFolder, string path)
    {
        string baseFull = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
                          + Path.DirectorySeparatorChar;
        string full = Path.GetFullPath(path);
        return full.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase);
    }

    /// <summary>
    /// The common, visu, program, interface and function-description tabs save before any alarm
    /// mode is written.
    /// </summary>
    private void SaveClicked(object sender, EventArgs e)
    {
        ConfigTabCommon.Save();
        ConfigTabVisu.Save();

        ConfigTabPrg.Save();

        ConfigTabInterface.Save();

        ConfigTabFunctionDesc.Save();

        // Only visible rows are written, so a mode that did not exist when the page loaded is not
        // created here.
        if (ConfigSubRowAlarm1Mode.Visible)
        {
            _hba.WriteText("Alarm1Mode", BoolAlarm1Mode.BoolValue ? "NC" : "NO");
        }
        if (ConfigSubRowAlarm2Mode.Visible)
        {
            _hba.WriteText("Alarm2Mode", BoolAlarm2Mode.BoolValue ? "NC" : "NO");
        }
        if (ConfigSubRowSabotageMode.Visible)
        {
            _hba.WriteText("SabotageMode", BoolSabotageMode.BoolValue ? "NC" : "NO");
        }
        if (ConfigSubRowTechAlarmMode.Visible)
        {
            _hba.WriteText("TechAlarmMode", BoolTechAlarmMode.BoolValue ? "NC" : "NO");
        }
        if (ConfigSubRowTriggerMode.Visible)
        {
            _hba.WriteText("TriggerMode", BoolTriggerMode.BoolValue ? "NC" : "NO");
        }

        if (ConfigRowAutoReset.Visible)
        {
            int autoResetTime;
            // If the parse fails, autoResetTime stays 0, so text that is not a number is saved as
            // "0".
            Int32.TryParse(AutoResetTextBox.Text, out autoResetTime);
            _hba.WriteText("AutoResetTime", "" + autoResetTime);
        }
    }
}
