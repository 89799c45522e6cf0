/*
 * Lets a user attach one house-base entry to an alarm zone by adding AlarmSectionSet commands to
 * the entry's on and off programs. During Init the zone list is filled from the AlarmZones folder.
 * During Load the entry at SubPath is opened, the program keys are chosen from its type and
 * AlarmMode, and either the connect panel or the already-connected panel is shown. The click
 * handler creates the zone's section folder if it is missing, appends the commands and reloads the
 * page. SubPath and AlarmMode must be set before Load, because both are read there.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Web.Profile;
using System.IO;
using HouseBaseData;
using InterfacesAndClasses;

public class UserControls_Config_ConnectToAlarmZoneControl : System.Web.UI.UserControl
{
    protected Label LabelPrefix;
    protected ListBox ListBoxAlarmZones;
    protected ASP.usercontrols_button_ascx ButtonConnect;
    protected HtmlGenericControl DivConnect;
    protected Label LabelAlreadyConnected;
    protected HtmlGenericControl DivAlreadyConnected;

    /// <summary>
    /// Set from outside through SubPath and AlarmMode; _subPath is resolved relative to
    /// Visi2Helper.HouseBasePath.
    /// </summary>
    string _subPath, _alarmMode;
    HouseBaseAccess _hba;
    /// <summary>
    /// Names of the text keys that hold the switch-on and switch-off programs; chosen in Page_Load
    /// and reused by the click handler.
    /// </summary>
    string _prgOn, _prgOff;

    protected new DefaultProfile Profile
    {
        get
        {
            return (DefaultProfile)this.Context.Profile;
        }
    }
    protected new ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)this.Context.ApplicationInstance;
        }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        InitAlarmZones();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // The entry is reopened on every request, including postbacks, so the click handler's _hba
        // and program keys come from this method.
        _hba = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, _subPath));
        if ((HouseBaseType)HouseBaseHelper.GetHouseBaseType(_hba) == HouseBaseType.Alarm)
        {
            // Example: AlarmMode "Alarm1" gives the keys Prg_Alarm1 and Prg_Alarm1Reset.
            _prgOn = "Prg_" + _alarmMode;
            _prgOff = "Prg_" + _alarmMode + "Reset";

            string alarmDescription = _alarmMode;
            // Matching ignores case; any other mode keeps its raw name as the description.
            switch (_alarmMode.ToLower())
            {
                case "alarm1":
                    alarmDescription = Resources.Resource.CONFIG_ALARM_ZONE_TYPE_DESCRIPTION_ALARM_1;
                    break;
                case "alarm2":
                    alarmDescription = Resources.Resource.CONFIG_ALARM_ZONE_TYPE_DESCRIPTION_ALARM_2;
                    break;
                case "sabotage":
                    alarmDescription = Resources.Resource.CONFIG_ALARM_SABOTAGE;
                    break;
                case "techalarm":
                    alarmDescription = Resources.Resource.CONFIG_ALARM_TECHNICAL;
                    break;
            }

            // The description is wrapped in strong tags, which the Label writes out as markup.
            LabelPrefix.Text = "<strong>" + alarmDescription + "</strong>  " + Resources.Resource.CONFIG_ALARM_ZONE_CONNECT;
            LabelAlreadyConnected.Text = "<strong>" + alarmDescription + "</strong> " + Resources.Resource.CONFIG_ALARM_ZONE_CONNECTED;
        }
        else
        {
            // Non-alarm entries use the fixed Prg_On and Prg_Off keys and keep the
            // already-connected text set in the markup.
            LabelPrefix.Text = Resources.Resource.CONFIG_ALARM_ZONE_CONNECT;
            _prgOn = "Prg_On";
            _prgOff = "Prg_Off";
        }

        // The entry counts as connected when either program contains the command name in any
        // letter case; missing keys read as empty, so they count as not connected.
        bool isConnected = (_hba.ReadText(_prgOn, String.Empty).ToLower().Contains("alarmsectionset")
            || _hba.ReadText(_prgOff, String.Empty).ToLower().Contains("alarmsectionset"));

        DivAlreadyConnected.Visible = isConnected;
        DivConnect.Visible = !isConnected;
    }

    private void InitAlarmZones()
    {
        // The empty first item is the default selection, and the click handler treats it as
        // nothing chosen.
        ListBoxAlarmZones.Items.Add(String.Empty);

        string alarmZonesPath = Path.Combine(Visi2Helper.HouseBasePath, "Controls", "AlarmZones");

        if (!Directory.Exists(alarmZonesPath))
        {
            // The folder is created when missing so the directory listing below does not fail; a
            // new, empty folder leaves only the blank item in the list.
            IOAccess.DirectoryCreate(alarmZonesPath);
        }

        foreach (string path in Directory.GetDirectories(alarmZonesPath))
        {
            HouseBaseAccess hba = new HouseBaseAccess(path);

            string name = HouseBaseHelper.GetDescriptionOrEntryName(hba);

            // Example: description "Ground floor" with entry name "Z1" is shown as "Ground floor
            // (Z1)"; the value posted back is always the entry name.
            if (name != hba.EntryName)
            {
                name += " (" + hba.EntryName + ")";
            }

            ListBoxAlarmZones.Items.Add(new ListItem(name, hba.EntryName));
        }
    }

    public string SubPath
    {
        get
        {
            return _subPath;
        }
        set
        {
            _subPath = value;
        }
    }

    public string AlarmMode
    {
        get
        {
            return _alarmMode;
        }
        set
        {
            _alarmMode = value;
        }
    }

    protected void ButtonConnect_Click(object sender, EventArgs e)
    {
        if (String.IsNullOrEmpty(ListBoxAlarmZones.SelectedValue))
        {
            return;
        }

        // Example: an Alarm entry named Door with mode Alarm1 gives the suffix Alarm_Door_Alarm1;
        // the mode part is left off when AlarmMode is empty.
        string sectionSuffix = ((HouseBaseType)HouseBaseHelper.GetHouseBaseType(_hba)).ToString() + "_" + _hba.EntryName;

        if (!String.IsNullOrEmpty(_alarmMode))
        {
            sectionSuffix += "_" + _alarmMode;
        }

        string sectionPath = Path.Combine(Visi2Helper.HouseBasePath, "Controls", "AlarmZones", ListBoxAlarmZones.SelectedValue, "Sections", sectionSuffix);

        // An existing section folder is reused as it is; otherwise it is built from the template
        // when that exists, or created bare with only the entry's Description.
        if (!Directory.Exists(sectionPath))
        {
            string templatePath = Path.Combine(Visi2Helper.TemplatePath, "Controls.AlarmZones.%.Sections.AlarmSektion_Std");

            if (Directory.Exists(templatePath))
            {
                Visi2Helper.InstantiateFromTemplate(templatePath, sectionPath, _hba.ReadText("Description", String.Empty));
            }
            else
            {
                IOAccess.DirectoryCreate(sectionPath);
                HouseBaseAccess sectionHba = new HouseBaseAccess(sectionPath);
                sectionHba.WriteText("Description", _hba.ReadText("Description", String.Empty));
            }
        }

        // The command differs only in its last argument: 1 goes into the on program and 0 into the
        // off program, for example AlarmSectionSet "Z1", "Alarm_Door_Alarm1", 1.
        string command = "AlarmSectionSet \"" + ListBoxAlarmZones.SelectedValue + "\", \"" + sectionSuffix + "\", ";
        string postOn = _hba.ReadText(_prgOn, String.Empty);
        string postOff = _hba.ReadText(_prgOff, String.Empty);
        // Existing non-blank program text is kept and the command is added on a new line; blank or
        // whitespace-only text is replaced by the command.
        _hba.WriteText(_prgOn, (!String.IsNullOrWhiteSpace(postOn) ? postOn + Environment.NewLine : String.Empty) + command + "1");
        _hba.WriteText(_prgOff, (!String.IsNullOrWhiteSpace(postOff) ? postOff + Environment.NewLine : String.Empty) + command + "0");

        // Redirecting to the same URL ends this request and runs Page_Load again, which now finds
        // the command and shows the already-connected panel.
        Response.Redirect(Request.RawUrl);
    }
}
