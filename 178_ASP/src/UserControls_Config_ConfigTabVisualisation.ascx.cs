/*
 * Lets a user edit how one house element appears in the visualisation: its position, group
 * placement, width, smart icon, icon pictures, where it may be hidden, its single-click program
 * and an icon lock rule. Everything is read from and written to the settings object held in
 * `_hba`. Setting `Hba` builds the tab's controls from the stored values, and `Save` writes the
 * edited controls back. The house element's type decides which rows are visible, which smart icons
 * can be chosen and which icon pickers are created. `Save` only persists the rows that setup left
 * visible. `UpdateSmartIcon` runs on each load and on each list change, so the preview and the
 * picker panels follow the selected smart icon.
 */
using System;
using System.Drawing;
using System.IO;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;
using InterfacesAndClasses2;

public partial class UserControls_Config_ConfigTabVisualisation : System.Web.UI.UserControl
{
  /// <summary>
  /// Settings source for the element being edited; null until `Hba` is assigned, and every read and
  /// write in this control goes through it.
  /// </summary>
  private InterfacesAndClasses.HouseBaseAccess _hba;

  /// <summary>
  /// `InitTab` does nothing while `_hba` is null, so at this point the tab is only filled if `Hba`
  /// was assigned before init; otherwise the setter fills it later.
  /// </summary>
  protected void Page_Init(object sender, EventArgs e)
  {
    InitTab();
  }

  /// <summary>
  /// Runs on each request, first load and postbacks alike, so the preview script and the visibility
  /// of the icon panels are re-derived from the list's current selection every time.
  /// </summary>
  protected void Page_Load(object sender, EventArgs e)
  {
    UpdateSmartIcon();
    DivSmartIconInfo.InnerText = Resources.Resource.CONFIG_VISU_SMART_ICON_INFO;
    ConfigSpanSimpleOnly.InnerText = Resources.Resource.CONFIG_VISU_ONLY_SIMPLE_VIEW;
  }

  /// <summary>
  /// Fills every row from the stored settings and hides the rows that do not apply to the element's
  /// type; `Save` later checks those same Visible flags to decide what to write.
  /// </summary>
  private void InitTab()
  {
    if (_hba == null)
    {
      return;
    }

    // Overwrites any title set earlier through the `Title` property with the localized prefix plus
    // the element's description or entry name.
    HouseBaseType houseBaseType = HouseBaseHelper.GetHouseBaseType(Hba);
    ConfigTabVisualisation.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);

    // Position
    Point point = _hba.ReadPosXY();
    // Concatenating with an empty string turns the integer coordinate into plain digits; `Save`
    // adds the "px" suffix back when storing.
    TextBoxPosX.Text = point.X + string.Empty;
    TextBoxPosY.Text = point.Y + string.Empty;
    // Missing keys read as 0, and `Save` deletes these keys again when the value is still 0, so
    // zero and absent mean the same thing.
    IntPosI.IntValue = Hba.ReadIntegerText("PosI", 0);

    // Group
    TextBoxPosG.Text = _hba.ReadText("PosG", string.Empty);
    IntPosGx.IntValue = Hba.ReadIntegerText("PosGX", 0);
    IntPosGy.IntValue = Hba.ReadIntegerText("PosGY", 0);

    // Groesse
    if ((houseBaseType == HouseBaseType.InputText) || (houseBaseType == HouseBaseType.InputAnalog) || _hba.ExistsText("Width"))
    {
      // Text and analog inputs always show the width row, defaulting to 50 when no Width is
      // stored; any other type shows it only if a Width key already exists.
      IntegerWidth.IntValue = _hba.ReadIntegerText("Width", 50);
    }
    else
    {
      // Hiding this row also stops `Save` from writing Width.
      ConfigRowSize.Visible = false;
    }

    // SmartIcon
    InitSmartIcon();

    // ausblenden
    if ((houseBaseType == HouseBaseType.Relais) || (houseBaseType == HouseBaseType.Dimmer) || (houseBaseType == HouseBaseType.Shutter) || (houseBaseType == HouseBaseType.MediaConsumer))
    {
      // The stored flags are negative ("DontShow…") while the checkboxes are positive, hence the
      // negation. The default "False" means that an element with no stored flag starts as shown in
      // scenes, groups and attendance simulation.
      BoolShowInScenes.BoolValue = !_hba.ReadBooleanText("DontShowInScenes", @"False");
      BoolShowInGroups.BoolValue = !_hba.ReadBooleanText("DontShowInGroups", @"False");
      BoolShowInAttendSim.BoolValue = !_hba.ReadBooleanText("DontShowInAttendSim", @"False");
    }
    else
    {
      ConfigRowHide.Visible = false;
    }

    // PDA
    if ((houseBaseType == HouseBaseType.Relais) || (houseBaseType == HouseBaseType.Dimmer) || (houseBaseType == HouseBaseType.Shutter) || (houseBaseType == HouseBaseType.InputAnalog) || (houseBaseType == HouseBaseType.Camera))
    {
      // Only relays, dimmers, shutters, analog inputs and cameras offer the PDA row, stored
      // negated like the hide flags.
      BoolShowOnPda.BoolValue = !_hba.ReadBooleanText("DontShowOnPda", @"False");
    }
    else
    {
      ConfigRowPDA.Visible = false;
    }

    // SingleClick
    InitSingleClick();

    // Lock SmartIcon Rule
    PrgEditLockSmartIcon.Program = Hba.ReadText("Rule_LockSmartIcon", string.Empty);
    // Tells the program editor that the lock rule must yield a bool.
    PrgEditLockSmartIcon.PrgReturnType = "bool";
  }

  /// <summary>
  /// For each known element type, this appends that type's smart icon values to the list, picks a
  /// type default and adds the matching icon pickers. The two user-defined entries are then
  /// appended, and the list selection is restored from SmartIconType. Types not handled here get
  /// only the two user-defined entries and an empty default, and no icon pickers are created.
  /// </summary>
  private void InitSmartIcon()
  {
    string defaultValue = string.Empty;
    HouseBaseType houseBaseType = HouseBaseHelper.GetHouseBaseType(Hba);
    // Relays and dimmers share one list, with "light" as the default and an On and an Off picture
    // picker; the Off picker closes the sub-row block.
    if ((houseBaseType == HouseBaseType.Relais) || (houseBaseType == HouseBaseType.Dimmer))
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SMART_ICON_LAMP, "light"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SMART_ICON_RELAIS, "outlet"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SMART_ICON_FAN, "fan"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.DEVICE, "device"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SMART_ICON_LAMP_CEILING, "spotdown"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SMART_ICON_LAMP_FLOOR, "spotup"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SMART_ICON_DOOR, "door"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SMART_ICON_WINDOW, "window"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SMART_ICON_SPRINKLER, "watering"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_LOCK, "lock"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_HEATING, "heating"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_COOLING, "cooling"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_VALVE, "valve"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_ENGINE, "motor"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_ENGINE_L, "motorl"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_R, "motorr"));
      
      // Used when SmartIconType is missing or blank, so an unconfigured relay or dimmer shows the
      // light icon.
      defaultValue = "light";

      AddIconChooser(Resources.Resource.ICON_CHOICE_ON, "PictureOn");
      // The last picker of each type is passed true so the sub-row control can render it as the
      // final row.
      AddIconChooser(Resources.Resource.ICON_CHOICE_OFF, "PictureOff", true);
    }
    else if (houseBaseType == HouseBaseType.Shutter)
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SHUTTER, "shutter"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SUNBLIND, "shuttermarquee"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SUNBLIND_VERTICAL, "shuttermarqueevertical"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SMART_ICON_WINDOW, "shutterwindow"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SKYLIGHT, "shutterdormer"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SCREEN, "shutterscreen"));

      defaultValue = "shutter";

      AddIconChooser(Resources.Resource.ICON_CHOICE_UP, "PictureUp");
      AddIconChooser(Resources.Resource.ICON_CHOICE_DOWN, "PictureDown", true);
    }
    else if (houseBaseType == HouseBaseType.Whiteware)
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_WHITEWARE, "whiteware"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_OVEN, "whitewareoven"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_DISHWASHER, "whitewaredishwasher"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_STEAMER, "whitewaresteamcombi"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_TUMBLER, "whitewaretumbledryer"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_WAHING_MACHINE, "whitewarewashingmachine"));

      defaultValue = "whiteware";

      AddIconChooser(Resources.Resource.ICON_CHOICE_ON, "PictureOn");
      AddIconChooser(Resources.Resource.ICON_CHOICE_OFF, "PictureOff", true);
    }
    else if ((houseBaseType == HouseBaseType.InputAnalog) || (houseBaseType == HouseBaseType.InputText))
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_CHOICE_TEMPERATURE, "temperature"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_BRIGHTNESS, "brightness"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_HUMIDITY, "humidity"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_MESSUREMENT, "measurement"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_VENTALATION, "ventilation"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_WIND, "wind"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_TRASH, "trash"));

      defaultValue = "temperature";

      // Analog and text inputs, and most single-state types below, get one "Picture" picker, since
      // they have no on/off pair.
      AddIconChooser(Resources.Resource.ICON, "Picture", true);
    }
    else if (houseBaseType == HouseBaseType.Camera)
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.HOUSEBASE_TYPE_CAMERA_LONG, "camera"));

      defaultValue = "camera";
      AddIconChooser(Resources.Resource.ICON, "Picture", true);
    }
    else if (houseBaseType == HouseBaseType.MediaConsumer)
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.AUDIO, "audio"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SPEAKER, "speaker"));

      defaultValue = "audio";
      AddIconChooser(Resources.Resource.ICON, "Picture", true);
    }
    else if (houseBaseType == HouseBaseType.Alarm)
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM, "alarm"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_MOTION_SENSOR, "pir"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SURVEILANCE, "survey"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SMART_ICON_WINDOW, "window"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_WINDOW_2_WAY, "window2way"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_WINDOW_2_WAY_INVERSE, "window2wayinverse"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SMART_ICON_DOOR, "door"));
      
      defaultValue = "alarm";
      AddIconChooser(Resources.Resource.ICON_CHOICE_NORMAL, "Picture");
      AddIconChooser(Resources.Resource.ICON_CHOICE_ALARM, "PictureAlarm", true);
    }
    else if (houseBaseType == HouseBaseType.Detector)
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_DETECTOR, "detector"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_MOTION_SENSOR, "pir"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SURVEILANCE, "survey"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SURVEILANCE_INVERSE, "surveyinverse"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM, "alarm"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_ALARM_INVERSE, "alarminverse"));
      
      defaultValue = "detector";
      AddIconChooser(Resources.Resource.ICON_CHOICE_ON, "PictureOn");
      AddIconChooser(Resources.Resource.ICON_CHOICE_OFF, "PictureOff", true);
    }
    else if (houseBaseType == HouseBaseType.Indicator)
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_LED_INDICATOR, "indicator"));

      defaultValue = "indicator";
      AddIconChooser(Resources.Resource.ICON_CHOICE_GENERAL, "Picture", false);
      // Indicators get a general picker plus one picker per "Picture_*.txt" file in the element's
      // folder, none of them marked as the last row. For example, "Picture_3.txt" yields the key
      // "Picture_3" and a title ending in "3".
      foreach (string file in System.IO.Directory.GetFiles(_hba.HauseBasePath, "Picture_*.txt"))
      {
        // This strips the "Picture_" prefix from the extension-less name. The glob guarantees the
        // prefix is present, so the Substring cannot run past the end.
        string filename = System.IO.Path.GetFileNameWithoutExtension(file).Substring("Picture_".Length);
        AddIconChooser(Resources.Resource.ICON_CHOICE_VALUE + filename, System.IO.Path.GetFileNameWithoutExtension(file), false);
      }
    }
    else if (houseBaseType == HouseBaseType.Rcu)
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_WINDOW_RECIEVER, "rcu"));

      defaultValue = "rcu";
      AddIconChooser(Resources.Resource.ICON, "Picture", true);
    }
    else if (houseBaseType == HouseBaseType.RcuSender)
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.HOUSEBASE_TYPE_RCU_SENDER_LONG, "rcusender"));

      defaultValue = "rcusender";
      AddIconChooser(Resources.Resource.ICON, "Picture", true);
    }
    else if (houseBaseType == HouseBaseType.Reader)
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_ACCESS_READER, "readeraccess"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_READER_RFID, "readerrfid"));

      defaultValue = "readeraccess";
      AddIconChooser(Resources.Resource.ICON, "Picture", true);
    }
    else if (houseBaseType == HouseBaseType.Switch)
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH, "switch"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_MORNING, "switchmorning"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_EYE, "switcheye"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_BED, "switchbed"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_WINDOW_OPEN, "switchwindowopen"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_WINDOW_OPEN_2, "switchwindowopen2"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_WINDOW_CLOSED, "switchwindowclosed"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_HOME_IN, "switchhomein"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_HOME_OUT, "switchhomeout"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_INFO, "switchinfo"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SMART_ICON_LAMP, "switchlight"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_LIGHT_OFF, "switchlightoff"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_LIGHT_OUTDOOR, "switchlightoutdoor"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_LIGHT_DIMMER, "switchlightdimmer"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_LIGHT_SPOT_DOWN, "switchlightspotdown"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_LIGHT_MIRROR, "switchlightmirror"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_LIGHT_SCENE, "switchlightscene"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_LIGHT_TABLE, "switchlighttablelamp"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_LIFT, "switchlift"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_VENTILATION, "switchventilation"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_MINUS, "switchminus"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_MUSIC, "switchmusic"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_NIGHT, "switchnight"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_PLUS, "switchplus"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_TIMER_OFF, "switchtimeroff"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_BLINDS, "switchmarquee"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SMART_ICON_RELAIS, "switchoutlet"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_SHUTTER_UP, "switchshutterup"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_SHUTTER_DOWN, "switchshutterdown"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_SHUTTER_UP_DOWN, "switchshutterupdown"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_SHUTTER_SCENE, "switchshutterscene"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.DAY, "switchday"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_STAIRS_UP, "switchstairsup"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_SWITCH_STAIRS_DOWN, "switchstairsdown"));
      ListBoxSmartIcon.Items.Add(new ListItem("Cello", "cello"));

      defaultValue = "switch";
      AddIconChooser(Resources.Resource.ICON, "Picture", true);
    }
    else if (houseBaseType == HouseBaseType.Display)
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_DISPLAY, "display"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_DISPLAY_PORTRAIT, "displayportrait"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_DISPLAY_LANDSCAPE, "displaylandscape"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_DISPLAY_RALNETO, "displayulux"));

      defaultValue = "display";
      AddIconChooser(Resources.Resource.ICON, "Picture", true);
    }
    else if (houseBaseType == HouseBaseType.BtGpsTracker)
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_LOCATION, "location"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_LOCATION2, "location2"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_CAR, "car"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_BIKE, "bike"));

      defaultValue = "location2";
      AddIconChooser(Resources.Resource.ICON, "Picture", true);
    }
    else if (houseBaseType == HouseBaseType.Vehicle)
    {
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_CAR, "car"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_BIKE, "bike"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_LOCATION, "location"));
      ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_LOCATION2, "location2"));

      defaultValue = "location2";
      AddIconChooser(Resources.Resource.ICON, "Picture", true);
    }

    // Eigene SmartIcons via imageview sind immer moeglich
    ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_USER_DEFINED, "iconset"));
    // These two entries are added for every type, so "iconset" and "custom" can always be
    // selected, and `UpdateSmartIcon`/`Save` branch on exactly these two values.
    ListBoxSmartIcon.Items.Add(new ListItem(Resources.Resource.CONFIG_VISU_CHOICE_USER_DEFINED_OLD, "custom"));

    // Standard Icon
    {
      // An empty string is the fallback when the key is missing, so the Trim below never sees
      // null.
      string usedIcon = _hba.ReadText("SmartIconType", string.Empty);

      // Falls im Config File nix definiert ist => Default-Icon verwenden
      if (string.IsNullOrEmpty(usedIcon.Trim()))
      {
        // For types without a branch above, `defaultValue` is still empty, so an unset
        // SmartIconType stays empty here.
        usedIcon = defaultValue;
      }

      // wenn es sich um ein selbst definierten Icon handel gibt es einen Spezialfall.
      if (usedIcon.StartsWith("tmi-"))
      {
        // A stored value starting with "tmi-" belongs to the newer icon chooser: the chooser gets
        // the real value and the list shows "iconset". This reverses what `Save` does when
        // "iconset" is selected.
        NewIconChooserTmi.SelectedIconValue = usedIcon;
        usedIcon = "iconset";
      }

      // Entsprechen den Auswahlmenu Wert auswählen
      Visi2Helper.ListBoxSelectOrInsertValue(ListBoxSmartIcon, usedIcon);
      
      // The map control works on the same folder as the element's settings.
      MapControl.Directory = _hba.HauseBasePath;
    }
  }

  /// <summary>
  /// Builds one titled sub-row holding an icon picker bound to the settings key `filename`,
  /// pre-filled from the stored value. `Save` relies on this exact nesting: a picker as the first
  /// child of "placeHolderContent" inside a sub-row inside `PlaceHolderIconChooser`.
  /// </summary>
  private void AddIconChooser(string title, string filename, bool isLastRow = false)
  {
    UserControls_Config_ConfigSubRowControl configSubRow = (UserControls_Config_ConfigSubRowControl)this.LoadControl("~/UserControls/Config/ConfigSubRowControl.ascx");
    configSubRow.Title = title;

    UserControls_Config_IconChooserControl picturePicker = (UserControls_Config_IconChooserControl)this.LoadControl("~/UserControls/Config/IconChooserControl.ascx");
    picturePicker.Filename = filename;
    // The key name doubles as the picker's `Filename`, which `Save` uses as the key to write the
    // chosen picture back.
    picturePicker.Picture = _hba.ReadText(filename, string.Empty);

    // The picker must be placed under "placeHolderContent", because `Save` reads it back from
    // there at index 0.
    configSubRow.FindControl("placeHolderContent").Controls.Add(picturePicker);
    configSubRow.IsLastSubRow = isLastRow;
    PlaceHolderIconChooser.Controls.Add(configSubRow);
  }

  /// <summary>
  /// Sets up the single-click program and the "use default" toggle. Both exist only for relays,
  /// dimmers and shutters, and for every other type the rows are hidden, so `Save` skips them.
  /// </summary>
  private void InitSingleClick()
  {
    HouseBaseType houseBaseType = HouseBaseHelper.GetHouseBaseType(Hba);
    // Hiding both rows here is what makes `Save` skip Prg_SingleClick and UseSingleClickDefault
    // for other types.
    if ((houseBaseType != HouseBaseType.Relais)
      && (houseBaseType != HouseBaseType.Dimmer)
      && (houseBaseType != HouseBaseType.Shutter))
    {
      // sonst macht es an dieser Stelle auch keine sinn
      ConfigRowSingleClick.Visible = false;
      ConfigRowSingleClickStandard.Visible = false;
      return;
    }
      
    // This is only reached for the three supported types, so the defaults below are always set
    // before being used.
    PrgEditSingleClick.Program = Hba.ReadText("Prg_SingleClick", string.Empty);

    string defaultValue = string.Empty;
    string methodName = string.Empty;

    if (houseBaseType == HouseBaseType.Relais)
    {
      defaultValue = "True";
      methodName = "ToggleRelais";
    }
    else if (houseBaseType == HouseBaseType.Dimmer)
    {
      defaultValue = "True";
      methodName = "ToggleDimmerX";
    }
    else if (houseBaseType == HouseBaseType.Shutter)
    {
      defaultValue = "False";
      methodName = "ShutterTriState";
    }

    // With no stored value, relays and dimmers start with the default single-click action enabled
    // ("True") and shutters start with it disabled ("False").
    BoolSingleClickUseDefault.BoolValue = Hba.ReadBooleanText("UseSingleClickDefault", defaultValue);
    // The title template contains "@@" as a placeholder for the default action's name; for a
    // dimmer, for example, it becomes "ToggleDimmerX".
    ConfigSubRowSingleClickDefault.Title = ConfigSubRowSingleClickDefault.Title.Replace("@@", methodName);
  }

  #region public methods
  /// <summary>
  /// Assigning this stores the settings object and immediately rebuilds the tab through `InitTab`,
  /// so it must be set before `Save` or `UpdateSmartIcon` touch `_hba`.
  /// </summary>
  public InterfacesAndClasses.HouseBaseAccess Hba
  {
    set
    {
      _hba = value;
      InitTab();
    }
    get { return _hba; }
  }

  /// <summary>
  /// `Tab`, `Title` and `Subtitle` pass straight through to the inner tab control; a `Title` set
  /// before `Hba` is replaced by `InitTab`.
  /// </summary>
  public string Tab
  {
    set { ConfigTabVisualisation.Tab = value; }
    get { return ConfigTabVisualisation.Tab; }
  }

  public string Title
  {
    set { ConfigTabVisualisation.Title = value; }
    get { return ConfigTabVisualisation.Title; }
  }

  public string Subtitle
  {
    set { ConfigTabVisualisation.Subtitle = value; }
    get { return ConfigTabVisualisation.Subtitle; }
  }

  public UserControls_Config_ConfigTabControl ControlConfigTab
  {
    get { return ConfigTabVisualisation; }
  }

  /// <summary>
  /// Writes the edited values back through `_hba`. Position and group keys are always handled.
  /// Width, hide flags, PDA and single-click are written only when their rows were left visible by
  /// setup, and the lock rule is always written, even when empty.
  /// </summary>
  public void Save()
  {
    // The value is trimmed and lowercased, then "px" is appended unless already present. For
    // example, " 120 " becomes "120px" and "80PX" becomes "80px".
    string newPosX = TextBoxPosX.Text.Trim().ToLower();
    if (!newPosX.EndsWith("px")) newPosX = newPosX + "px";
    _hba.WriteText("PosX", newPosX);

    string newPosY = TextBoxPosY.Text.Trim().ToLower();
    if (!newPosY.EndsWith("px")) newPosY = newPosY + "px";
    _hba.WriteText("PosY", newPosY);

    // Position
    if (IntPosI.IntValue != 0)
    {
      // A nonzero index is stored as digits; 0 removes the key, matching the 0 default used when
      // reading.
      _hba.WriteText("PosI", IntPosI.IntValue + string.Empty);
    }
    else
    {
      _hba.DeleteText("PosI");
    }

    // Position Gruppe
    _hba.WriteOrDeleteText("PosG", TextBoxPosG.Text);
    // The group offsets follow the same rule as PosI: 0 deletes the key, and any other value is
    // stored as text.
    if (IntPosGx.IntValue != 0)
    {
      _hba.WriteText("PosGX", IntPosGx.IntValue + string.Empty);
    }
    else
    {
      _hba.DeleteText("PosGX");
    }

    if (IntPosGy.IntValue != 0)
    {
      _hba.WriteText("PosGY", IntPosGy.IntValue + string.Empty);
    }
    else
    {
      _hba.DeleteText("PosGY");
    }

    // size
    if (ConfigRowSize.Visible)
    {
      // Width is only rewritten for elements whose width row was shown; for others, any stored
      // Width is left untouched.
      _hba.WriteText("Width", IntegerWidth.IntValue + string.Empty);
    }

    // SmartIcon
    if (ListBoxSmartIcon.SelectedValue.Equals("iconset", StringComparison.CurrentCultureIgnoreCase))
    {
      // For the new chooser, the actual "tmi-" icon value is stored instead of the placeholder
      // "iconset"; `InitSmartIcon` maps it back on the next load.
      _hba.WriteText("SmartIconType", NewIconChooserTmi.SelectedIconValue);
    }
    else
    {
      _hba.WriteText("SmartIconType", ListBoxSmartIcon.SelectedValue);
    }

    // Picture keys are written only for the legacy "custom" choice; with any other choice, earlier
    // stored pictures remain as they were.
    if (ListBoxSmartIcon.SelectedValue.ToLower() == "custom")
    {
      foreach (UserControls_Config_ConfigSubRowControl control in PlaceHolderIconChooser.Controls)
      {
        // This cast depends on the structure built by `AddIconChooser`: each child of the
        // placeholder is a sub-row whose content holds a single picker.
        UserControls_Config_IconChooserControl icon =
          (UserControls_Config_IconChooserControl)control.FindControl("placeHolderContent").Controls[0];
        _hba.WriteText(icon.Filename, icon.Picture);
      }
    }

    // ausblenden
    if (ConfigRowHide.Visible)
    {
      // Checkbox values are negated back into the stored "DontShow…" form; a bool concatenated
      // with an empty string is written as "True" or "False".
      _hba.WriteText("DontShowInScenes", !BoolShowInScenes.BoolValue + string.Empty);
      _hba.WriteText("DontShowInGroups", !BoolShowInGroups.BoolValue + string.Empty);
      _hba.WriteText("DontShowInAttendSim", !BoolShowInAttendSim.BoolValue + string.Empty);

      // AttendSim deaktivieren, wenn nicht gewuenscht
      if (!BoolShowInAttendSim.BoolValue)
      {
        // Hiding the element from the attendance simulation also turns its AttendSim setting off.
        // Showing it again does not turn AttendSim back on.
        _hba.WriteText("AttendSim", "False");
      }
    }

    // PDA
    if (ConfigRowPDA.Visible)
    {
      // The PDA flag is stored negated, like the hide flags, and only for types that showed the
      // PDA row.
      _hba.WriteText("DontShowOnPda", !BoolShowOnPda.BoolValue + string.Empty);
    }

    // SingleClick
    if (ConfigRowSingleClick.Visible)
    {
      // The program text is trimmed before storing; `InitSingleClick` reads it back unchanged into
      // the editor.
      Hba.WriteText("Prg_SingleClick", PrgEditSingleClick.Program.Trim());
      Hba.WriteText("UseSingleClickDefault", BoolSingleClickUseDefault.BoolValue.ToString());
    }

    // Lock SmartIcon Rule
    {
      // Written for every element type, so an empty editor stores an empty rule.
      Hba.WriteText("Rule_LockSmartIcon", PrgEditLockSmartIcon.Program);
    }
  }

  #endregion

  #region SmartIcon

  /// <summary>
  /// A postback from the smart icon list re-runs the same preview and visibility logic that
  /// `Page_Load` applies.
  /// </summary>
  protected void ListBoxSmartIcon_OnSelectedIndexChanged(object sender, EventArgs e)
  {
    UpdateSmartIcon();
  }

  /// <summary>
  /// Refreshes the preview, then shows exactly one editing mode. "iconset" shows the new chooser
  /// and hides the preview div. "custom" shows the picture pickers. Any other value shows the
  /// built-in icon preview with its info text.
  /// </summary>
  private void UpdateSmartIcon()
  {
    // "custom" is matched by lowercasing and "iconset" by a case-insensitive comparison, so both
    // tests ignore case.
    bool bCustom = ListBoxSmartIcon.SelectedValue.ToLower() == "custom";
    bool bNewChooser = ListBoxSmartIcon.SelectedValue.Equals("iconset", StringComparison.CurrentCultureIgnoreCase);

    if (bNewChooser)
    {
      // In new-chooser mode, the preview URL is built from the chooser's selected icon rather than
      // the list value "iconset". The registered script then calls the page's `updateElement` with
      // the preview div's client id and that URL.
      string sUrl = SmartIconHelper.CreatePreviewSmartIconUrl(Hba, NewIconChooserTmi.SelectedIconValue);

      // js updateElement aufruf haendisch starten
      ScriptManager.RegisterStartupScript(UpdatePanelSmartIcon, typeof(string), "updateElement", "updateElement('" + DivSmartIcon.ClientID + "', '" + sUrl + "');", true);
    }
    else
    {
      string sUrl = SmartIconHelper.CreatePreviewSmartIconUrl(Hba, ListBoxSmartIcon.SelectedValue);

      // js updateElement aufruf haendisch starten
      ScriptManager.RegisterStartupScript(UpdatePanelSmartIcon, typeof(string), "updateElement", "updateElement('" + DivSmartIcon.ClientID + "', '" + sUrl + "');", true);
    }

    // The table of outcomes is: custom shows the preview and pickers; iconset shows only the new
    // selector; any other value shows the preview and its info text.
    DivSmartIconInfo.Visible = !bCustom && !bNewChooser;
    DivSmartIcon.Visible = !bNewChooser;
    PlaceHolderIconChooser.Visible = bCustom;
    divNewIconSelecter.Visible = bNewChooser;
  }

  #endregion
}
