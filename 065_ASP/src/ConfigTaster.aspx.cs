/*
 * Builds the configuration page for one switch entry under the house base Sensors/Switch folder
 * and writes the edited settings back. Page_Init turns the entryname query value into a checked
 * path and opens two accessors on that path. It gives the shared accessor to the five config tabs,
 * then fills each optional row from the stored keys and hides or removes any row whose key is
 * absent. The master page's save event runs SaveClicked, which saves the tabs, the linked
 * indicator and every gated key. SaveClicked uses the same existence checks as the init methods,
 * so optional keys are written only where they already exist. Indicator, scene and toggle handlers
 * change which rows are visible between postbacks.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Web;
using System.Web.Profile;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;
using HouseBaseData;
using HouseBaseData.Enum;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using Resources;
using ScriptRunner;
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using HouseBaseData.Sensors;

public partial class Panels_Computer_Assistants_SetTaster_ConfigTaster : Visi2PageBase, IRequiresSessionState
{
    /// <summary>
    /// Typed view of the request's profile, cast to DefaultProfile on each access.
    /// </summary>
    protected DefaultProfile Profile { get { return (DefaultProfile) Context.Profile; } }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax) Context.ApplicationInstance; }
    }

    /// <summary>
    /// Cast of the master page to the config master so the page can subscribe to its SaveClicked
    /// event.
    /// </summary>
    public ASP.masterpages_config_master Master
    {
        get { return (ASP.masterpages_config_master) base.Master; }
    }

    /// <summary>
    /// Decoded entryname from the query string; stays null when the parameter is missing or empty.
    /// </summary>
    private string _entryname;
    /// <summary>
    /// Accessor on the switch entry's folder, shared with every config tab and used for the keys
    /// that the init methods test with ExistsText.
    /// </summary>
    private HouseBaseAccess _hba;
    /// <summary>
    /// Second accessor opened on the same path as _hba, so a key tested on one can be read or
    /// written through the other.
    /// </summary>
    private HBSwitch _hbSwitch;
    /// <summary>
    /// Set only in the colour-indicator branch of InitIndicator; it stays null when an icon
    /// indicator is linked or nothing is linked.
    /// </summary>
    private HBColorIndicator _hbIndicator;
    private HBIconIndicator _hbIconIndicator;

    protected void Page_Init(object sender, EventArgs e)
    {
        // Subscribed in Init on every request, postbacks included, so the handler is attached
        // whenever the master raises the save event.
        Master.SaveClicked += SaveClicked;

        // Without this parameter _entryname stays null, and Path.Combine in GetSwitchEntryPath
        // throws ArgumentNullException for a null part.
        if (!String.IsNullOrEmpty(Request.QueryString["entryname"]))
            _entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);

        // A path outside the Switch folder makes GetSwitchEntryPath throw an HTTP 400, which
        // aborts the page before any control is filled.
        _hba = new HouseBaseAccess(GetSwitchEntryPath(_entryname));
        _hbSwitch = new HBSwitch(_hba.HauseBasePath);

        InitIndicator();

        // Tabs receive the accessor here in Init because SaveClicked later calls their Save
        // methods, which run against this same accessor.
        ConfigTabCommon.Hba = _hba;
        ConfigTabVisu.Hba = _hba;
        ConfigTabPrg.Hba = _hba;
        ConfigTabInterface.Hba = _hba;
        ConfigTabFunctionDesc.Hba = _hba;
        ConfigTabSwitch.Title = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);

        // Values set in Init are replaced by posted data on a postback, because ASP.NET loads view
        // state and form data after Init; Save therefore reads the user's edits.
        TextBoxMainText.Text = _hba.ReadText("Label_Text", "");
        TextBoxAltText.Text = _hba.ReadText("Label_AltText", "");
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxFunctionColor, _hba.ReadText("Label_FuncColor", ""));

        // hide sensibility for taster sensors without longpress feature
        InitSensibility();
        InitBrightness();
        InitBrightnessOrientation();
        InitNightLight();
        InitColorOrientation();
        InitDipSwitch();
        InitDisableGroupGestures();
        InitPrgShortValueOption();
        InitPrgLongValueOption();
        InitOblerioSwitchMode();

        // TouchMode is stored as an integer (default 0) and selected by its string form, so the
        // dropdown values must be those numbers.
        if (!_hbSwitch.ExistsText("TouchMode"))
            ConfigRowTouchMode.Visible = false;
        else
            TouchModeDropDown.SelectedValue = _hbSwitch.ReadIntegerText("TouchMode", 0).ToString();
        InitScenes();
        // The page's colour rows load jscolor only where they are shown; the init needs it always.
        ScriptManager.RegisterClientScriptInclude(Page, Page.GetType(), "jscolor", ResolveUrl("~/scripts/jscolor/jscolor.js?rev16382"));
        // Registered after the include so jscolor.init runs once the script file is on the page;
        // the fixed key keeps it to one registration per page.
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "jscolorInit", "jscolor.init();", true);
    }

    /// <summary>
    /// Joins entryName to Sensors/Switch and rejects any result that resolves outside that folder.
    /// Both paths are made absolute, and the base gets exactly one trailing separator. Example:
    /// base C:\HB\Sensors\Switch\ with entry "..\Relais\x" resolves to C:\HB\Sensors\Relais\x,
    /// which fails the prefix test and gives a 400. An empty entry resolves to C:\HB\Sensors\Switch
    /// with no trailing separator, so it is rejected as well.
    /// </summary>
    private static string GetSwitchEntryPath(string entryName)
    {
        string switchBase = Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Switch");
        string entryPath = Path.Combine(switchBase, entryName);
        // The appended separator stops a sibling folder such as SwitchOld from passing the prefix
        // test against Switch.
        string fullBase = Path.GetFullPath(switchBase).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string fullEntry = Path.GetFullPath(entryPath);
        // The comparison ignores case, matching file systems where path case does not matter.
        if (!fullEntry.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase))
            throw new HttpException(400, "Invalid entry name.");
        // The joined path is returned as built, not the normalised fullEntry; the check only
        // guards it.
        return entryPath;
    }

    /// <summary>
    /// Chooses between two indicator kinds linked to the switch. An existing icon indicator takes
    /// precedence. Otherwise a colour indicator is used, but only if it exists and is multi-rule.
    /// If neither applies, the whole indicator tab is hidden. BoolIndicatorAdvancedSettings_OnClick
    /// calls this method again to rebuild the rows.
    /// </summary>
    private void InitIndicator()
    {
        _hbIconIndicator = _hbSwitch.GetLinkedIconIndicator();
        if (!string.IsNullOrEmpty(_hbSwitch.LinkIndicator) && _hbIconIndicator != null && _hbIconIndicator.Exists())
        {
            ConfigTabIndicator.Visible = true;
            ConfigTabIndicator.Title = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
            ConfigRowIndicatorIcon.Visible = true;
            ConfigRowIndicatorStatus.Visible = true;
            ConfigRowIndicatorAlarm.Visible = true;
            ConfigRowIndicatorOrientation.Visible = false;

            ConfigSubRowIndicatorStatusColor.Visible = false;
            ConfigSubRowIndicatorAlarmColor.Visible = false;
            ConfigSubRowIndicatorAlarmBlinkSpeed.Visible = false;

            ConfigRowAdvancedSettings.Visible = false;

            // Rule is stored as script text and evaluated to a boolean; SaveIndicator writes it
            // back as "True" or "False".
            BoolIndicatorIcon.BoolValue = ScriptRunnerWrapper.EvalBool(_hbIconIndicator.ReadText("Rule", "False", false));
            ListBoxIndicatorIcon.Items.AddRange(IndicatorIconList());
            // Icon numbers are formatted to three digits to match IndicatorIconList values, e.g.
            // icon 1 becomes "001" and 101 stays "101".
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxIndicatorIcon, _hbIconIndicator.Icon.ToString("000"));
            // Calling the click handler directly brings sub-row visibility in line with the loaded
            // toggle value, because setting BoolValue does not raise the event.
            BoolIndicatorIcon_OnClick(this, EventArgs.Empty);

            BoolIndicatorStatus.BoolValue = !string.IsNullOrEmpty(_hbIconIndicator.Rule2);
            BoolIndicatorStatus_OnClick(this, EventArgs.Empty);
            ListBoxIndicatorStatusRelaisDimmer.Items.Clear();
            // Each item's value is the rule expression itself, e.g. relais R1 gives
            // GetRelaisValue("R1") > 0. The stored Rule2 is therefore matched as literal text.
            foreach (HBRelais rel in HBRelais.FindAll())
                ListBoxIndicatorStatusRelaisDimmer.Items.Add(new ListItem(
                    Resource.HOUSEBASE_TYPE_RELAIS_SHORT + " " + rel.Description + " [" + rel.EntryName + "]",
                    "GetRelaisValue(\"" + rel.EntryName + "\") > 0"));
            foreach (HBDimmer dim in HBDimmer.FindAll())
                ListBoxIndicatorStatusRelaisDimmer.Items.Add(new ListItem(
                    Resource.HOUSEBASE_TYPE_DIMMER_SHORT + " " + dim.Description + " [" + dim.EntryName + "]",
                    "GetDimmerValue(\"" + dim.EntryName + "\") > 0"));
            // Shutters are offered only for icon indicators; the colour-indicator branch below
            // lists relais and dimmers only.
            foreach (HBShutter shu in HBShutter.FindAll())
                ListBoxIndicatorStatusRelaisDimmer.Items.Add(new ListItem(
                    Resource.HOUSEBASE_TYPE_SHUTTER_SHORT + " " + shu.Description + " [" + shu.EntryName + "]",
                    "GetShutterValue(\"" + shu.EntryName + "\") > 0"));
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxIndicatorStatusRelaisDimmer, _hbIconIndicator.Rule2);
            ListBoxIndicatorStatusIcon.Items.AddRange(IndicatorIconList());
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxIndicatorStatusIcon, _hbIconIndicator.Icon2.ToString("000"));

            BoolIndicatorAlarm.BoolValue = !string.IsNullOrEmpty(_hbIconIndicator.Rule3);
            BoolIndicatorAlarm_OnClick(this, EventArgs.Empty);
            ListBoxIndicatorAlarm.Items.Clear();
            // Alarm items follow the same pattern, with GetAlarmSensorValue("name") > 0 as both
            // the stored Rule3 and the list value.
            foreach (HBAlarm alarm in HBAlarm.FindAll())
                ListBoxIndicatorAlarm.Items.Add(
                    new ListItem(
                        Resource.HOUSEBASE_TYPE_ALARM_SHORT + " " + alarm.Description + " [" + alarm.EntryName + "]",
                        "GetAlarmSensorValue(\"" + alarm.EntryName + "\") > 0"));
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxIndicatorAlarm, _hbIconIndicator.Rule3);
            ListBoxIndicatorAlarmIcon.Items.AddRange(IndicatorIconList());
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxIndicatorAlarmIcon, _hbIconIndicator.Icon3.ToString("000"));
        }
        else
        {
            _hbIndicator = _hbSwitch.GetLinkedIndicator();
            // A colour indicator qualifies only if it is linked, exists and is multi-rule; any
            // other case hides the tab and leaves the rows unfilled.
            if (string.IsNullOrEmpty(_hbSwitch.LinkIndicator) || _hbIndicator == null || !_hbIndicator.Exists() ||
                !_hbIndicator.IsMultiRule)
            {
                ConfigTabIndicator.Visible = false;
                return;
            }


            ConfigTabIndicator.Visible = true;
            ConfigTabIndicator.Title = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
            ConfigRowIndicatorIcon.Visible = false;
            ConfigSubRowIndicatorStatusIconList.Visible = false;
            ConfigSubRowIndicatorAlarmIconList.Visible = false;
            // With advanced settings enabled, the orientation, status and alarm rows are hidden
            // and their controls are not loaded, so SaveIndicator must not write them.
            ConfigRowIndicatorOrientation.Visible = !_hbSwitch.LinkIndicatorAdvancedSettingsEnabled;
            ConfigRowIndicatorStatus.Visible = !_hbSwitch.LinkIndicatorAdvancedSettingsEnabled;
            ConfigRowIndicatorAlarm.Visible = !_hbSwitch.LinkIndicatorAdvancedSettingsEnabled;
            if (!_hbSwitch.LinkIndicatorAdvancedSettingsEnabled)
            {
                BoolIndicatorOrientation.BoolValue = ScriptRunnerWrapper.EvalBool(_hbIndicator.ReadText("Rule", "False", false));
                ColorIndicatorOrientation.Color = _hbIndicator.ReadText("Color", "", false);
                BoolIndicatorOrientation_OnClick(this, EventArgs.Empty);

                BoolIndicatorStatus.BoolValue = !string.IsNullOrEmpty(_hbIndicator.Rule2);
                BoolIndicatorStatus_OnClick(this, EventArgs.Empty);
                ListBoxIndicatorStatusRelaisDimmer.Items.Clear();
                foreach (HBRelais rel in HBRelais.FindAll())
                    ListBoxIndicatorStatusRelaisDimmer.Items.Add(new ListItem(
                        Resource.HOUSEBASE_TYPE_RELAIS_SHORT + " " + rel.Description + " [" + rel.EntryName + "]",
                        "GetRelaisValue(\"" + rel.EntryName + "\") > 0"));
                foreach (HBDimmer dim in HBDimmer.FindAll())
                    ListBoxIndicatorStatusRelaisDimmer.Items.Add(new ListItem(
                        Resource.HOUSEBASE_TYPE_DIMMER_SHORT + " " + dim.Description + " [" + dim.EntryName + "]",
                        "GetDimmerValue(\"" + dim.EntryName + "\") > 0"));
                Visi2Helper.ListBoxSelectOrInsertValue(ListBoxIndicatorStatusRelaisDimmer, _hbIndicator.Rule2);
                ColorIndicatorStatus.Color = _hbIndicator.ReadText("Color2", "", false);

                BoolIndicatorAlarm.BoolValue = !string.IsNullOrEmpty(_hbIndicator.Rule3);
                BoolIndicatorAlarm_OnClick(this, EventArgs.Empty);
                ListBoxIndicatorAlarm.Items.Clear();
                foreach (HBAlarm alarm in HBAlarm.FindAll())
                    ListBoxIndicatorAlarm.Items.Add(
                        new ListItem(
                            Resource.HOUSEBASE_TYPE_ALARM_SHORT + " " + alarm.Description + " [" + alarm.EntryName + "]",
                            "GetAlarmSensorValue(\"" + alarm.EntryName + "\") > 0"));
                Visi2Helper.ListBoxSelectOrInsertValue(ListBoxIndicatorAlarm, _hbIndicator.Rule3);
                ColorIndicatorAlarm.Color = _hbIndicator.ReadText("Color3", "", false);
                // A blink time of 0 means no blinking; SaveIndicator uses this value to decide
                // whether BlinkRule is set.
                IntegerBlinkTimeInSec.IntValue = _hbIndicator.ReadIntegerText("BlinkTimeInSec", 0);
            }
            ConfigSubRowIndicatorGotoAdvancedSettings.Visible = _hbSwitch.LinkIndicatorAdvancedSettingsEnabled;
            BoolIndicatorAdvancedSettings.BoolValue = _hbSwitch.LinkIndicatorAdvancedSettingsEnabled;
            // The advanced-settings sub-row is marked last only when the goto sub-row below it is
            // hidden.
            ConfigSubRowIndicatorAdvSettings.IsLastSubRow = !ConfigSubRowIndicatorGotoAdvancedSettings.Visible;
        }
    }

    /// <summary>
    /// Offers sensibility steps -2 to +2 and selects the stored integer, default 0. The row is
    /// removed when the key is absent, but the selection control is still filled.
    /// </summary>
    private void InitSensibility()
    {
        if (!_hba.ExistsText("Sensibility"))
        {
            // The row is removed through the brightness row's parent, so both rows must share one
            // parent control.
            ConfigRowBrightness.Parent.Controls.Remove(ConfigRowSensibility);
        }

        var elements = new List<UserControls_AnimatedListElements.ControlELement>();
        for (var i = -2; i <= +2; i++)
        {
            var e = new UserControls_AnimatedListElements.ControlELement
                {
                    Text = i + "",
                    Width = "10",
                    ControlID = i.ToString()
                };
            elements.Add(e);
        }
        SelectionSensibility.HandleBindingAndPostBackForMe = true;
        SelectionSensibility.Elements = elements;
        SelectionSensibility.IsSlim = true;
        // The integer is converted back to text so it matches a ControlID, e.g. stored -1 selects
        // "-1".
        SelectionSensibility.SetSelected(_hba.ReadIntegerText("Sensibility", 0) + "");
    }

    /// <summary>
    /// Offers brightness steps 1 to 10 and selects the stored value, default 5. The row is removed
    /// from the control tree, not just hidden, when the key is absent.
    /// </summary>
    private void InitBrightness()
    {
        if (!_hba.ExistsText("Brightness"))
        {
            ConfigRowBrightness.Parent.Controls.Remove(ConfigRowBrightness);
            return;
        }

        var elements = new List<UserControls_AnimatedListElements.ControlELement>();
        for (var i = 1; i <= 10; i++)
        {
            var e = new UserControls_AnimatedListElements.ControlELement
                {
                    Text = i + "",
                    ControlID = i.ToString()
                };
            elements.Add(e);
        }
        SelectionBrightness.HandleBindingAndPostBackForMe = true;
        SelectionBrightness.Elements = elements;
        SelectionBrightness.IsSlim = true;
        SelectionBrightness.SetSelected(_hba.ReadIntegerText("Brightness", 5) + "");
    }

    /// <summary>
    /// Same pattern as InitBrightness, but the range starts at 0, giving eleven steps from 0 to 10
    /// with default 5.
    /// </summary>
    private void InitBrightnessOrientation()
    {
        if (!_hba.ExistsText("BrightnessOrientation"))
        {
            ConfigRowBrightnessOrientation.Parent.Controls.Remove(ConfigRowBrightnessOrientation);
            return;
        }

        var elements = new List<UserControls_AnimatedListElements.ControlELement>();
        for (var i = 0; i <= 10; i++)
        {
            var e = new UserControls_AnimatedListElements.ControlELement
                {
                    Text = i + "",
                    ControlID = i.ToString()
                };
            elements.Add(e);
        }
        SelectionBrightnessOrientation.HandleBindingAndPostBackForMe = true;
        SelectionBrightnessOrientation.Elements = elements;
        SelectionBrightnessOrientation.IsSlim = true;
        SelectionBrightnessOrientation.SetSelected(_hba.ReadIntegerText("BrightnessOrientation", 5) + "");
    }

    /// <summary>
    /// Presence is checked through _hba and the value is read through _hbSwitch, which is valid
    /// because both accessors sit on the same path.
    /// </summary>
    private void InitColorOrientation()
    {
        if (!_hba.ExistsText("ColorOrientation"))
        {
            ConfigRowColorOrientation.Visible = false;
        }
        else
        {
            // ListControl.SelectedValue throws when the list already has items and none carries
            // this value, so every stored number needs a matching list item.
            ListBoxColorOrientation.SelectedValue = _hbSwitch.ReadIntegerText("ColorOrientation", 0) + "";
        }
    }

    private void InitDipSwitch()
    {
        if (!_hba.ExistsText("SteckdosenMode"))
        {
            ConfigRowSteckdeosenModus.Visible = false;
        }
        else
        {
            ListBoxSteckdosenModus.SelectedValue = _hbSwitch.ReadIntegerText("SteckdosenMode", 0) + "";
        }
    }

    private void InitDisableGroupGestures()
    {
        if (!_hba.ExistsText("DisableGroupGestures"))
        {
            ConfigRowDisableGroupGestures.Visible = false;
        }
        else
        {
            // The stored boolean is shown as "1" or "0"; SaveClicked converts it back by comparing
            // with "1".
            ListBoxDisableGroupGestures.SelectedValue = _hbSwitch.ReadBooleanText("DisableGroupGestures", false) ? "1" : "0";
        }
    }

    private void InitPrgShortValueOption()
    {
        if (!_hba.ExistsText("PrgShortValueOption"))
        {
            ConfigRowPrgShortValueOption.Visible = false;
        }
        else
        {
            // OnAndOff is used when the key exists but has no value; the same default applies to
            // the long-press option below.
            ListBoxPrgShortValueOption.SelectedValue = _hbSwitch.ReadText("PrgShortValueOption", "OnAndOff");
        }
    }

    private void InitPrgLongValueOption()
    {
        if (!_hba.ExistsText("PrgLongValueOption"))
        {
            ConfigRowPrgLongValueOption.Visible = false;
        }
        else
        {
            ListBoxPrgLongValueOption.SelectedValue = _hbSwitch.ReadText("PrgLongValueOption", "OnAndOff");
        }
    }

    /// <summary>
    /// Matches the stored mode to a list item without regard to case and selects that item's own
    /// value. For example, stored "whenrelease" selects "WhenRelease", and saving writes the list's
    /// spelling. If no item matches, the current selection is left unchanged instead of throwing.
    /// </summary>
    private void InitOblerioSwitchMode()
    {
        if (!_hba.ExistsText("OblerioSwitchMode"))
        {
            ConfigRowOblerioSwitchMode.Visible = false;
        }
        else
        {
            string value = _hbSwitch.ReadText("OblerioSwitchMode", "WhenRelease");
            foreach (System.Web.UI.WebControls.ListItem item in ListBoxOblerioSwitchMode.Items)
            {
                if (String.Equals(item.Value, value, StringComparison.OrdinalIgnoreCase))
                {
                    ListBoxOblerioSwitchMode.SelectedValue = item.Value;
                    break;
                }
            }
        }
    }

    /// <summary>
    /// Unlike most rows, presence is tested only on NightLightEnabled; brightness and duration are
    /// read, and later written, whenever that one key exists.
    /// </summary>
    private void InitNightLight()
    {
        if (!_hbSwitch.ExistsText("NightLightEnabled"))
        {
            ConfigRowNightLight.Parent.Controls.Remove(ConfigRowNightLight);
            return;
        }
        BoolNightLightEnabled.BoolValue = _hbSwitch.ReadBooleanText("NightLightEnabled", false);
        var elements = new List<UserControls_AnimatedListElements.ControlELement>();
        for (var i = 1; i <= 10; i++)
        {
            var e = new UserControls_AnimatedListElements.ControlELement
            {
                Text = i + "",
                ControlID = i.ToString()
            };
            elements.Add(e);
        }
        SelectionNightLightBrightness.HandleBindingAndPostBackForMe = true;
        SelectionNightLightBrightness.Elements = elements;
        SelectionNightLightBrightness.IsSlim = true;
        // Brightness is read as raw text with default "5", not as an integer, so the stored text
        // must equal a ControlID from 1 to 10.
        SelectionNightLightBrightness.SetSelected(_hbSwitch.ReadText("NightLightBrightness", "5"));
        {
            var elements2 = new List<UserControls_AnimatedListElements.ControlELement>();
            // Durations are stored in minutes. Each label maps to its minute count, e.g. "1h" maps
            // to "60" and "8h" to "480"; the default "60" selects one hour.
            elements2.Add(new UserControls_AnimatedListElements.ControlELement("1min", "1"));
            elements2.Add(new UserControls_AnimatedListElements.ControlELement("2min", "2"));
            elements2.Add(new UserControls_AnimatedListElements.ControlELement("3min", "3"));
            elements2.Add(new UserControls_AnimatedListElements.ControlELement("5min", "5"));
            elements2.Add(new UserControls_AnimatedListElements.ControlELement("10min", "10"));
            elements2.Add(new UserControls_AnimatedListElements.ControlELement("20min", "20"));
            elements2.Add(new UserControls_AnimatedListElements.ControlELement("30min", "30"));
            elements2.Add(new UserControls_AnimatedListElements.ControlELement("1h", "60"));
            elements2.Add(new UserControls_AnimatedListElements.ControlELement("2h", "120"));
            elements2.Add(new UserControls_AnimatedListElements.ControlELement("4h", "240"));
            elements2.Add(new UserControls_AnimatedListElements.ControlELement("8h", "480"));
            SelectionNightLightDuration.HandleBindingAndPostBackForMe = true;
            SelectionNightLightDuration.Elements = elements2;
            SelectionNightLightDuration.IsSlim = true;
            SelectionNightLightDuration.SetSelected(_hbSwitch.ReadText("NightLightDuration", "60"));
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Order: tabs first, then the indicator, then the optional keys, labels and scenes. Each
    /// optional key is written only if it already exists, using the same test its init method used
    /// to show the row.
    /// </summary>
    private void SaveClicked(object sender, EventArgs e)
    {
        ConfigTabCommon.Save();
        ConfigTabVisu.Save();
        ConfigTabPrg.Save();
        ConfigTabInterface.Save();
        ConfigTabFunctionDesc.Save();
        SaveIndicator();

        // Keys written through _hba here were tested through _hba in the init methods. The
        // switch-specific keys below are tested and written through _hbSwitch.
        if (_hba.ExistsText("Sensibility"))
            _hba.WriteText("Sensibility", SelectionSensibility.GetSelectedElement());
        if (_hba.ExistsText("Brightness"))
            _hba.WriteText("Brightness", SelectionBrightness.GetSelectedElement());
        if (_hba.ExistsText("BrightnessOrientation"))
            _hba.WriteText("BrightnessOrientation", SelectionBrightnessOrientation.GetSelectedElement());
        if (_hba.ExistsText("ColorOrientation"))
            _hba.WriteText("ColorOrientation", ListBoxColorOrientation.SelectedValue);
        if (_hbSwitch.ExistsText("NightLightEnabled"))
        {
            _hbSwitch.WriteBooleanText("NightLightEnabled", BoolNightLightEnabled.BoolValue);
            _hbSwitch.WriteText("NightLightBrightness", SelectionNightLightBrightness.GetSelectedElement());
            _hbSwitch.WriteText("NightLightDuration", SelectionNightLightDuration.GetSelectedElement());
        }
        if (_hbSwitch.ExistsText("TouchMode"))
            _hbSwitch.WriteText("TouchMode", TouchModeDropDown.SelectedValue);
        if (_hbSwitch.ExistsText("SteckdosenMode"))
            _hbSwitch.WriteText("SteckdosenMode", ListBoxSteckdosenModus.SelectedValue);
        if (_hbSwitch.ExistsText("DisableGroupGestures"))
            _hbSwitch.WriteBooleanText("DisableGroupGestures", ListBoxDisableGroupGestures.SelectedValue == "1");
        if (_hbSwitch.ExistsText("PrgShortValueOption"))
            _hbSwitch.WriteText("PrgShortValueOption", ListBoxPrgShortValueOption.SelectedValue);
        if (_hbSwitch.ExistsText("PrgLongValueOption"))
            _hbSwitch.WriteText("PrgLongValueOption", ListBoxPrgLongValueOption.SelectedValue);
        if (_hbSwitch.ExistsText("OblerioSwitchMode"))
            _hbSwitch.WriteText("OblerioSwitchMode", ListBoxOblerioSwitchMode.SelectedValue);

        // The three label values are passed to WriteOrDeleteText on every save, without an
        // existence check.
        _hba.WriteOrDeleteText("Label_Text", TextBoxMainText.Text);
        _hba.WriteOrDeleteText("Label_AltText", TextBoxAltText.Text);
        _hba.WriteOrDeleteText("Label_FuncColor", ListBoxFunctionColor.SelectedValue);

        SaveScenes();
    }

    /// <summary>
    /// Mirrors InitIndicator's branch choice, so values are written to whichever indicator the page
    /// displayed. The colour indicator is skipped while advanced settings are enabled, because its
    /// controls were never filled.
    /// </summary>
    private void SaveIndicator()
    {
        if (!string.IsNullOrEmpty(_hbSwitch.LinkIndicator) && _hbIconIndicator != null && _hbIconIndicator.Exists())
        {
            _hbIconIndicator.Rule = BoolIndicatorIcon.BoolValue ? "True" : "False";
            // int.Parse turns the three-digit list values back into numbers, e.g. "000" gives 0
            // and "213" gives 213.
            _hbIconIndicator.Icon = int.Parse(ListBoxIndicatorIcon.SelectedValue);
            // An unchecked toggle stores an empty rule, which InitIndicator reads back as switched
            // off.
            _hbIconIndicator.Rule2 = BoolIndicatorStatus.BoolValue ? ListBoxIndicatorStatusRelaisDimmer.SelectedValue : "";
            _hbIconIndicator.Icon2 = int.Parse(ListBoxIndicatorStatusIcon.SelectedValue);
            _hbIconIndicator.Rule3 = BoolIndicatorAlarm.BoolValue ? ListBoxIndicatorAlarm.SelectedValue : "";
            _hbIconIndicator.Icon3 = int.Parse(ListBoxIndicatorAlarmIcon.SelectedValue);
            return;
        }
        if (!string.IsNullOrEmpty(_hbSwitch.LinkIndicator) && _hbIndicator != null && _hbIndicator.Exists() && !_hbSwitch.LinkIndicatorAdvancedSettingsEnabled)
        {
            _hbIndicator.Rule = BoolIndicatorOrientation.BoolValue ? "True" : "False";
            _hbIndicator.WriteText("Color", ColorIndicatorOrientation.Color, false);

            _hbIndicator.Rule2 = BoolIndicatorStatus.BoolValue ? ListBoxIndicatorStatusRelaisDimmer.SelectedValue : "";
            _hbIndicator.WriteText("Color2", ColorIndicatorStatus.Color, false);

            _hbIndicator.Rule3 = BoolIndicatorAlarm.BoolValue ? ListBoxIndicatorAlarm.SelectedValue : "";
            _hbIndicator.WriteText("Color3", ColorIndicatorAlarm.Color, false);
            _hbIndicator.WriteText("BlinkTimeInSec", IntegerBlinkTimeInSec.IntValue + "", false);
            // Rule3 is assigned two lines earlier, so BlinkRule copies the new alarm rule. For
            // example, 3 seconds with GetAlarmSensorValue("A") > 0 copies that expression, while 0
            // seconds writes an empty BlinkRule.
            _hbIndicator.WriteText("BlinkRule", IntegerBlinkTimeInSec.IntValue > 0 ? _hbIndicator.Rule3 : "", false);
        }
    }

    /// <summary>
    /// Opens the indicator's own config page in the current iframe. The entry name and this page's
    /// absolute URL are URL-encoded into the query, the latter as BackAds.
    /// </summary>
    protected void ButtonConfigIndicatorClicked(object sender, EventArgs e)
    {
        string url = PopUpInfo.Get(PopUpType.AssistIndicatorEntry).ConfigPage;
        url += "?entryname=" + Visi2Helper.UrlEncode(_hbIndicator.EntryName);
        url += "&BackAds=" + Visi2Helper.UrlEncode(Request.Url.AbsoluteUri);
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + url + "');", true);
    }

    /// <summary>
    /// Sets the switch's flag first, then rebuilds the indicator tab so row visibility follows the
    /// new value.
    /// </summary>
    protected void BoolIndicatorAdvancedSettings_OnClick(object sender, EventArgs e)
    {
        _hbSwitch.LinkIndicatorAdvancedSettingsEnabled = BoolIndicatorAdvancedSettings.BoolValue;
        InitIndicator();
    }

    /// <summary>
    /// Selecting an alarm entry with a non-empty value switches its toggle on to match.
    /// </summary>
    protected void ListBoxIndicatorAlarm_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        BoolIndicatorAlarm.BoolValue = !String.IsNullOrEmpty(ListBoxIndicatorAlarm.SelectedValue);
    }

    protected void ListBoxIndicatorStatusRelaisDimmer_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        BoolIndicatorStatus.BoolValue = !String.IsNullOrEmpty(ListBoxIndicatorStatusRelaisDimmer.SelectedValue);
    }

    protected void ListBoxIndicatorIcon_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        BoolIndicatorIcon.BoolValue = !String.IsNullOrEmpty(ListBoxIndicatorIcon.SelectedValue);
    }

    protected void ListBoxIndicatorStatusIcon_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        BoolIndicatorStatus.BoolValue = !String.IsNullOrEmpty(ListBoxIndicatorIcon.SelectedValue);
    }

    protected void ListBoxIndicatorAlarmIcon_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        BoolIndicatorAlarm.BoolValue = !String.IsNullOrEmpty(ListBoxIndicatorIcon.SelectedValue);
    }

    /// <summary>
    /// The icon branch shows an icon list for the alarm. The colour branch hides that list and
    /// shows the colour and blink-speed sub-rows instead.
    /// </summary>
    protected void BoolIndicatorAlarm_OnClick(object sender, EventArgs e)
    {
        ConfigSubRowIndicatorAlarmList.Visible = BoolIndicatorAlarm.BoolValue;
        if (!string.IsNullOrEmpty(_hbSwitch.LinkIndicator) && _hbIconIndicator != null && _hbIconIndicator.Exists())
        {
            ConfigSubRowIndicatorAlarmIconList.Visible = BoolIndicatorAlarm.BoolValue;
        }
        else
        {
            ConfigSubRowIndicatorAlarmIconList.Visible = false;
            ConfigSubRowIndicatorAlarmColor.Visible = BoolIndicatorAlarm.BoolValue;
            ConfigSubRowIndicatorAlarmBlinkSpeed.Visible = BoolIndicatorAlarm.BoolValue;
        }
    }

    /// <summary>
    /// Same split as the alarm handler: an icon list for icon indicators, a colour sub-row for
    /// colour indicators.
    /// </summary>
    protected void BoolIndicatorStatus_OnClick(object sender, EventArgs e)
    {
        ConfigSubRowIndicatorStatusList.Visible = BoolIndicatorStatus.BoolValue;
        if (!string.IsNullOrEmpty(_hbSwitch.LinkIndicator) && _hbIconIndicator != null && _hbIconIndicator.Exists())
        {
            ConfigSubRowIndicatorStatusIconList.Visible = BoolIndicatorStatus.BoolValue;
        }
        else
        {
            ConfigSubRowIndicatorStatusIconList.Visible = false;
            ConfigSubRowIndicatorStatusColor.Visible = BoolIndicatorStatus.BoolValue;
        }
    }

    protected void BoolIndicatorOrientation_OnClick(object sender, EventArgs e)
    {
        ConfigSubRowIndicatorOrientationColor.Visible = BoolIndicatorOrientation.BoolValue;
    }

    /// <summary>
    /// Turning the icon toggle off also hides the status and alarm rows, because the icon
    /// indicator's other rules are edited only while it is enabled.
    /// </summary>
    protected void BoolIndicatorIcon_OnClick(object sender, EventArgs e)
    {
        ConfigSubRowIndicatorIconList.Visible = BoolIndicatorIcon.BoolValue;
        ConfigRowIndicatorStatus.Visible = BoolIndicatorIcon.BoolValue;
        ConfigRowIndicatorAlarm.Visible = BoolIndicatorIcon.BoolValue;
    }

    /// <summary>
    /// Built as a new array on each call, so each of the three icon lists gets its own ListItem
    /// objects and their Selected flags are not shared. Values are three-digit strings that match
    /// Icon.ToString("000").
    /// </summary>
    private ListItem[] IndicatorIconList()
    {
        var list = new List<ListItem>()
            {
                new ListItem(Resource.ICON_CHOICE_NO_ICON, "000"),
                new ListItem(Resource.ICON_CHOICE_LIGHT_OFF, "100"),
                new ListItem(Resource.ICON_CHOICE_LIGHT_ON, "101"),
                new ListItem(Resource.ICON_CHOICE_ALL_LIGHTS_OFF, "110"),
                new ListItem(Resource.ICON_CHOICE_ALL_LIGHTS_ON, "111"),
                new ListItem(Resource.ICON_CHOICE_LIGHT_LOCKED, "191"),
                new ListItem(Resource.ICON_CHOICE_LIGHT_ERROR, "192"),
                new ListItem(Resource.ICON_CHOICE_BLINDS_UP, "201"),
                new ListItem(Resource.ICON_CHOICE_BLINDS_MIDDLE, "202"),
                new ListItem(Resource.ICON_CHOICE_BLINDS_DOWN, "203"),
                new ListItem(Resource.ICON_CHOICE_ALL_BLINDS_UP, "211"),
                new ListItem(Resource.ICON_CHOICE_ALL_BLINDS_DOWN, "213"),
                new ListItem(Resource.ICON_CHOICE_BLINDS_LOCKED, "291"),
                new ListItem(Resource.ICON_CHOICE_BLIND_ERROR, "292"),
                new ListItem(Resource.ICON_CHOICE_HEATING_OFF, "301"),
                new ListItem(Resource.ICON_CHOICE_HEATING_WARMER, "302"),
                new ListItem(Resource.ICON_CHOICE_HEATING_COLDER, "303"),
                new ListItem(Resource.ICON_CHOICE_HEATING_LOCKED, "391"),
                new ListItem(Resource.ICON_CHOICE_HEATING_ERROR, "392"),
                new ListItem(Resource.ICON_CHOICE_NORMAL_BUTTON, "400"),
                new ListItem(Resource.ICON_CHOICE_SCENE, "401")
            };

        return list.ToArray();
    }


    /// <summary>
    /// Each corner row is shown only if its scene key exists. If all four are hidden, the scenes
    /// tab is removed from the control tree. The edit-scenes row depends only on the user's scene
    /// right.
    /// </summary>
    private void InitScenes()
    {
        if (_hbSwitch.ExistsText("SceneTopLeft"))
        {
            InitScenesToListBox(ListBoxTopLeft, _hbSwitch.ReadText("SceneTopLeft", ""));
        }
        else
        {
            ConfigRowSceneTopLeft.Visible = false;
        }

        if (_hbSwitch.ExistsText("SceneTopRight"))
        {
            InitScenesToListBox(ListBoxTopRight, _hbSwitch.ReadText("SceneTopRight", ""));
        }
        else
        {
            ConfigRowSceneTopRight.Visible = false;
        }

        if (_hbSwitch.ExistsText("SceneBottomLeft"))
        {
            InitScenesToListBox(ListBoxBottomLeft, _hbSwitch.ReadText("SceneBottomLeft", ""));
        }
        else
        {
            ConfigRowSceneBottomLeft.Visible = false;
        }

        if (_hbSwitch.ExistsText("SceneBottomRight"))
        {
            InitScenesToListBox(ListBoxBottomRight, _hbSwitch.ReadText("SceneBottomRight", ""));
        }
        else
        {
            ConfigRowSceneBottomRight.Visible = false;
        }

        // This row's visibility is set before the tab-removal check, but it does not affect
        // whether the tab is kept.
        ConfigRowEditScenes.Visible = SecurityHelper.HasRight(Assistants.Scene, false, UserRightCategory.NO_RIGHT);

        if (!ConfigRowSceneTopLeft.Visible && !ConfigRowSceneTopRight.Visible && !ConfigRowSceneBottomLeft.Visible && !ConfigRowSceneBottomRight.Visible)
        {
            this.ConfigTabScenes.Parent.Controls.Remove(ConfigTabScenes);
        }
    }

    /// <summary>
    /// Writes the same four keys that InitScenes tested; an empty value means no scene was chosen.
    /// </summary>
    private void SaveScenes()
    {
        if (_hbSwitch.ExistsText("SceneTopLeft"))
        {
            _hbSwitch.WriteText("SceneTopLeft", ListBoxTopLeft.SelectedValue);
        }
        if (_hbSwitch.ExistsText("SceneTopRight"))
        {
            _hbSwitch.WriteText("SceneTopRight", ListBoxTopRight.SelectedValue);
        }
        if (_hbSwitch.ExistsText("SceneBottomLeft"))
        {
            _hbSwitch.WriteText("SceneBottomLeft", ListBoxBottomLeft.SelectedValue);
        }
        if (_hbSwitch.ExistsText("SceneBottomRight"))
        {
            _hbSwitch.WriteText("SceneBottomRight", ListBoxBottomRight.SelectedValue);
        }
    }

    /// <summary>
    /// Clears the list first so repeated calls do not add items twice. The first item has an empty
    /// value that stands for no scene, followed by one item per scene with its entry name as the
    /// value.
    /// </summary>
    private void InitScenesToListBox(ListBox listBox, string itemToSelect)
    {
        listBox.Items.Clear();
        string noSceneString = "<" + Resource.SCENES_CONFIG_EXECUTE_NOSCENE + ">";
        listBox.Items.Add(new ListItem(noSceneString, ""));
        
        foreach (HBScene scene in HBScene.FindAll())
        {
            listBox.Items.Add(new ListItem(scene.DisplayName, scene.EntryName));
        }

        Visi2Helper.ListBoxSelectOrInsertValue(listBox, itemToSelect);
    }

    /// <summary>
    /// Switches the top window to the assistants tab and loads the scenes page there; the fixed key
    /// registers the script once per response.
    /// </summary>
    protected void ButtonEditScenes_OnClick(object sender, EventArgs e)
    {
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "editScenes", "top.setTab('Assist'); top.setTab2('Assist', '/Visi2/Panels/Computer/Assistants/Scenes/Scenes.aspx', '', false);", true);
    }
}
