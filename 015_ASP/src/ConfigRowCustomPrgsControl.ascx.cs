/*
 * Builds and saves the list of event-program rows on a device configuration page. On each load,
 * rows passed in through AdditionalPrgs go first. Then one row control is loaded for each
 * Prg_*.txt file in the HouseBaseAccess path that is not on IgnoreList, in PrgComparer's event
 * order. Each row gets a localized title, and for some events a subtitle, chosen by device type
 * and event name. If no row was added, a no-program label is shown instead. Save later walks the
 * same PlaceHolder and has each row save itself, so it depends on Page_Load having filled it.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Web;
using InterfacesAndClasses;
using Resources;
using System.Web.UI;
using System.Web.UI.WebControls;

public class UserControls_Config_ConfigRowCustomPrgsControl : System.Web.UI.UserControl
{
    /// <summary>
    /// Holds all rows and the fallback label; InitCustomPrg and Save work only through its Controls
    /// collection.
    /// </summary>
    protected PlaceHolder PlaceHolder;
    /// <summary>
    /// Backing field of HouseBaseAccess, which supplies the folder scanned for program files and
    /// the device type used to pick titles.
    /// </summary>
    private HouseBaseAccess _hba;
    /// <summary>
    /// File names without extension to leave out, compared case-insensitively; null means nothing
    /// is skipped, and only the IgnoreList getter creates it.
    /// </summary>
    private List<string> _ignoreList;
    /// <summary>
    /// Ready-made row controls from the caller, shown above the file-based rows; Save handles them
    /// like the others because they share the row type.
    /// </summary>
    private List<UserControls_Config_ConfigRowCustomPrgControl> _additionalPrgs;
    /// <summary>
    /// Rows are added dynamically, so they are rebuilt on every request, postbacks included;
    /// HouseBaseAccess, IgnoreList and AdditionalPrgs must be set before this event fires to take
    /// effect.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        InitCustomPrg();
    }
    /// <summary>
    /// The getter creates an empty list on first read so callers can add to it directly;
    /// InitCustomPrg reads the field instead, so no list is allocated when none was requested.
    /// </summary>
    public List<UserControls_Config_ConfigRowCustomPrgControl> AdditionalPrgs
    {
        get
        {
            if(_additionalPrgs==null)
            {
                _additionalPrgs = new List<UserControls_Config_ConfigRowCustomPrgControl>();
            }
            return _additionalPrgs;
        }
        set { _additionalPrgs = value; }
    }
    /// <summary>
    /// Custom Programme bilden
    /// </summary>
    private void InitCustomPrg()
    {
        // Additional rows are added before any file row, so they sit at the top and count toward
        // the empty check below.
        if(_additionalPrgs!=null && _additionalPrgs.Count>0)
        {
            foreach (UserControls_Config_ConfigRowCustomPrgControl customPrg in _additionalPrgs)
            {
                // The caller's instances are added as they are; they are not loaded, titled or
                // given IDs here.
                PlaceHolder.Controls.Add(customPrg);
            }
        }
        // Files arrive already filtered and ordered by GetPrgFiles, and the PlaceHolder keeps that
        // order.
        foreach (string file in GetPrgFiles())
        {
            InitCustomPrg(file);
        }
        // The label appears only when neither additional rows nor program files produced a
        // control; Save passes over it because it is not a row control.
        if(PlaceHolder.Controls.Count==0)
        {
            Label lblNoPrg = new Label();
            // Label.Text is rendered without HTML encoding, so the br tags around the resource
            // text come out as line breaks.
            lblNoPrg.Text = "<br/>" + Resource.CONFIG_MSG_NO_PROGRAM_PRESENT + "<br/><br/>";
            PlaceHolder.Controls.Add(lblNoPrg);
        }
    }
    /// <summary>
    /// Loads one row for a program file, derives its event name from the file name, sets title and
    /// subtitle by device type, gives the row a predictable ID and appends it.
    /// </summary>
    private void InitCustomPrg(string filename)
    {
        UserControls_Config_ConfigRowCustomPrgControl crccprg;

        // LoadControl builds the row's own control tree, so the cast result is ready to take
        // properties.
        crccprg = (UserControls_Config_ConfigRowCustomPrgControl)LoadControl("~/UserControls/Config/ConfigRowCustomPrgControl.ascx");

        crccprg.Filename = filename;
        // Example: "Prg_Short.txt" becomes "Prg_Short", then "Short" once the four-character
        // prefix is removed, then "short". The files come from the Prg_*.txt search, so the name
        // has at least four characters and Substring stays in range.
        string name = Path.GetFileNameWithoutExtension(filename).Substring("Prg_".Length).ToLower();
        // Device type selects the name table: switch-type devices get touch, click and swipe
        // titles, reader-type devices get input, key, sabotage and token titles, and any other
        // type uses the shared table below. A name missing from the chosen table leaves Title and
        // Subtitle as the row control set them.
        if (HouseBaseHelper.GetHouseBaseType(HouseBaseAccess) == HouseBaseType.Switch)
        {
            switch (name)
            {
                // touch
                case "short": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SHORT_TITLE; break;
                case "long": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_LONG_TITLE; break;
                case "xlong": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_EXTRALONG_TITLE; break;
                case "press": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_PRESS_TITLE; break;
                case "rel": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_RELEASE_TITLE; break;

                // "on" and "off" also appear in the last table with dimmer texts; on a switch they
                // take the switch wording instead.
                case "on": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_ON_TITLE; break;
                case "off": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_OFF_TITLE; break;
                case "onlong": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_ON_LONG_TITLE; break;
                case "offlong": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_OFF_LONG_TITLE; break;
                case "onrep": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_ON_PRESS_TITLE; break;
                case "offrep": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_OFF_PRESSED_TITLE; break;
                case "dim": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_DIM_TITLE; break;
                case "brt": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_BRT_TITLE; break;
                case "both": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_ON_OFF_TITLE; break;
                case "rep": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWITCH_PRESSED_TITLE; break;
                case "custom": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_CUSTOM_TITLE; break;
                case "fulltouch": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_FULLTOUCH_TITLE; break;

                case "swipetoptoright": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPETOPTORIGHT_TITLE; break;
                case "swipetoptoleft": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPETOPTOLEFT_TITLE; break;
                case "swipebottomtoright": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPEBOTTOMTORIGHT_TITLE; break;
                case "swipebottomtoleft": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPEBOTTOMTOLEFT_TITLE; break;

                case "swipelefttotop": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPELEFTTOTOP_TITLE; break;
                case "swipelefttobottom": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPELEFTTOBOTTOM_TITLE; break;
                case "swiperighttotop": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPERIGHTTOTOP_TITLE; break;
                case "swiperighttobottom": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPERIGHTTOBOTTOM_TITLE; break;

                case "doubleswipetotop": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_DOUBLESWIPETOTOP_TITLE; break;
                case "doubleswipetobottom": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_DOUBLESWIPETOBOTTOM_TITLE; break;

                case "leftclick": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_LEFTCLICK_TITLE; break;
                case "rightclick": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_RIGHTCLICK_TITLE; break;

                case "clicktopleft": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKTOPLEFT_TITLE; break;
                case "clicktopright": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKTOPRIGHT_TITLE; break;
                case "clickbottomleft": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKBOTTOMLEFT_TITLE; break;
                case "clickbottomright": crccprg.Title = Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKBOTTOMRIGHT_TITLE; break;
            }
        }
        else if (HouseBaseHelper.GetHouseBaseType(HouseBaseAccess) == HouseBaseType.Reader)
        {
            // Each of "key0" to "key9", "keyclr" and "keyenter" maps to its own keypad title.
            switch (name)
            {
                // Key
                case "input1off": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_INPUT_1_OFF_TITLE; break;
                case "input1on": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_INPUT_1_ON_TITLE; break;

                case "input2off": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_INPUT_2_OFF_TITLE; break;
                case "input2on": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_INPUT_2_ON_TITLE; break;

                case "input3off": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_INPUT_3_OFF_TITLE; break;
                case "input3on": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_INPUT_3_ON_TITLE; break;

                case "input4off": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_INPUT_4_OFF_TITLE; break;
                case "input4on": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_INPUT_4_ON_TITLE; break;

                case "key0": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SWITCH_0_PRESS_TITLE; break;
                case "key1": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SWITCH_1_PRESS_TITLE; break;
                case "key2": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SWITCH_2_PRESS_TITLE; break;
                case "key3": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SWITCH_3_PRESS_TITLE; break;
                case "key4": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SWITCH_4_PRESS_TITLE; break;
                case "key5": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SWITCH_5_PRESS_TITLE; break;
                case "key6": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SWITCH_6_PRESS_TITLE; break;
                case "key7": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SWITCH_7_PRESS_TITLE; break;
                case "key8": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SWITCH_8_PRESS_TITLE; break;
                case "key9": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SWITCH_9_PRESS_TITLE; break;
                case "keyclr": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SWITCH_CLEAR_PRESS_TITLE; break;
                case "keyenter": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SWITCH_ENTER_PRESS_TITLE; break;

                case "sabotage": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SABOTAGE_ALARM_TITLE; break;
                case "sabotageoff": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SABOTAGE_ALARM_OFF_TITLE; break;
                case "sabotagereset": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SABOTAGE_ALARM_RESET_TITLE; break;

                case "scan": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_TOKEN_READ_TITLE; break;
                case "tokenaccept": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_TOKEN_ACCEPT_TITLE; break;
                case "tokendenied": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_TOKEN_DECLINE_TITLE; break;
                case "notreadable": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_TOKEN_NOT_READABLE_TITLE; break;
                case "gone": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_TOKEN_REMOVE_TITLE; break;
            }
        }
        else
        {
            // Case labels in one switch are unique, so each name maps to exactly one title here,
            // whichever of the dimmer, shutter, appliance, input, detector or alarm kinds owns the
            // file.
            switch (name)
            {
                //--------------dimmer --------------
                case "on": crccprg.Title = Resource.CONFIG_DIMMER_PROGRAM_ACTION_ON_ON_TITLE; break;
                case "off": crccprg.Title = Resource.CONFIG_DIMMER_PROGRAM_ACTION_ON_OFF_TITLE; break;

                //---------------Rollladen------------
                case "height": crccprg.Title = Resource.CONFIG_SHUTTER_PROGRAM_ACTION_ON_HEIGHT_CHANGE_TITLE;
                     // Cases that set a Subtitle set both texts; all other cases in these tables
                     // leave Subtitle untouched.
                     crccprg.Subtitle = Resource.CONFIG_SHUTTER_PROGRAM_ACTION_ON_HEIGHT_CHANGE_TITLE_DESC;
                    break;
                case "lampos": crccprg.Title = Resource.CONFIG_SHUTTER_PROGRAM_ACTION_ON_LAMELLAS_CHANGE_TITLE;
                     crccprg.Subtitle = Resource.CONFIG_SHUTTER_PROGRAM_ACTION_ON_LAMELLAS_CHANGE_TITLE_DESC;
                    break;

                //--------Haushalsggerät-----------------
                case "start": crccprg.Title = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_START_TITLE; break;
                case "stop": crccprg.Title = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_STOP_TITLE; break;
                case "pause": crccprg.Title = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_PAUSE_TITLE; break;
                case "resume": crccprg.Title = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_RESUME_TITLE; break;
                case "buzzer": crccprg.Title = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_BUZZER_TITLE; break;
                case "programend": crccprg.Title = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_FINISH_TITLE; break;
                case "remainingtime": crccprg.Title = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_AKTIVE_TITLE;
                crccprg.Subtitle = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_AKTIVE_TITLE_DESC; break;
                case "illumination_on": crccprg.Title = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_ILLUMINATION_ON_TITLE; break;
                case "illumination_off": crccprg.Title = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_ILLUMINATION_OFF_TITLE; break;
                case "dooropen": crccprg.Title = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_DOOR_OPEN_TITLE; break;
                case "doorclose": crccprg.Title = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_DOOR_CLOSE_TITLE; break;
                case "watertank": crccprg.Title = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_WATER_TANK_EMPTY_TITLE; break;
                case "could": crccprg.Title = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_DEVICE_COLD_TITLE; break;
                case "failure": crccprg.Title = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_FAILURE_TITLE;
                    crccprg.Subtitle = Resource.CONFIG_WHITEWARE_PROGRAM_ACTION_ON_FAILURE_TITLE_DESC; break;

                //--------------Input --------------
                case "input": crccprg.Title = Resource.CONFIG_METEO_PROGRAM_ACTION_ON_RECIEVE_TITLE;
                    crccprg.Subtitle = Resource.CONFIG_METEO_PROGRAM_ACTION_ON_RECIEVE_DESC; break;
                case "receptiontimeout": crccprg.Title = Resource.CONFIG_METEO_PROGRAM_ACTION_ON_TIMEOUT_TITLE;
                    crccprg.Subtitle = Resource.CONFIG_METEO_PROGRAM_ACTION_ON_TIMEOUT_DESC; break;
                case "receptiontimeoutreset": crccprg.Title = Resource.CONFIG_METEO_PROGRAM_ACTION_ON_TIMEOUT_RESET_TITLE;
                    crccprg.Subtitle = Resource.CONFIG_METEO_PROGRAM_ACTION_ON_TIMEOUT_RESET_DESC; break;

                //--------------Detektoren--------------
                case "change": crccprg.Title = Resource.CONFIG_DETECTOR_PROGRAM_ACTION_ON_VALUE_CHANGE_TITLE; break;
               
                //--------------Alarm--------------
                case "alarm": crccprg.Title = Resource.CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_TRIGGER_TITLE; break;
                case "alarmreset": crccprg.Title = Resource.CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_END_TITLE; break;
                case "alarm1": crccprg.Title = Resource.CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_1_TITLE; break;
                case "alarm1reset": crccprg.Title = Resource.CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_1_END_TITLE; break;
                case "alarm2": crccprg.Title = Resource.CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_2_TITLE; break;
                case "alarm2reset": crccprg.Title = Resource.CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_2_END_TITLE; break;
                case "sabotage": crccprg.Title = Resource.CONFIG_READER_PROGRAM_ACTION_ON_SABOTAGE_ALARM_TITLE; break;
                case "sabotagereset": crccprg.Title = Resource.CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_SABOTAGE_END_TITLE; break;
                case "techalarm": crccprg.Title = Resource.CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_TECHNICAL_TITLE; break;
                case "techalarmreset": crccprg.Title = Resource.CONFIG_ALARM_PROGRAM_ACTION_ON_ALARM_TECHNICAL_END_TITLE; break;
            }
        }
        // Sibling IDs must be unique; "short" gives "PrgControl_short". Rebuilding the same IDs in
        // the same order on each request lets ASP.NET match posted values and view state to the
        // rebuilt rows.
        crccprg.ID = "PrgControl_" + name;
        // Properties are set before the add because a control added during Page_Load catches up on
        // the page lifecycle at once; values set afterwards would miss those catch-up steps.
        PlaceHolder.Controls.Add(crccprg);
    }
    private List<string> GetPrgFiles()
    {
        List<string> returnList = new List<string>();
        // Only files directly in the HouseBaseAccess folder that match Prg_*.txt are considered;
        // subfolders are not searched.
        foreach (string file in Directory.GetFiles(HouseBaseAccess.HauseBasePath, "Prg_*.txt"))
        {
            if (_ignoreList != null)
            {
                // Entries are compared with the file name minus extension, ordinally and ignoring
                // case. For example, "prg_short" skips Prg_Short.txt, but "Prg_Short.txt" or
                // "short" would not.
                if (_ignoreList.Any(s => s.Equals(Path.GetFileNameWithoutExtension(file), StringComparison.OrdinalIgnoreCase)))
                {
                    continue;
                }
            }
            returnList.Add(file);
        }
        // PrgComparer replaces whatever order the file system returned with its fixed event order.
        returnList.Sort(new PrgComparer());

        return returnList;
    }
    /// <summary>
    /// Call this after Page_Load has built the rows, for example from a postback event handler,
    /// which ASP.NET runs after Load; before that there are no rows to save.
    /// </summary>
    public void Save()
    {
        foreach(Control control in PlaceHolder.Controls)
        {
            // The type check skips the no-program label and any other non-row child; additional
            // rows are saved too because they share this type.
            if(control is UserControls_Config_ConfigRowCustomPrgControl)
            {
                ((UserControls_Config_ConfigRowCustomPrgControl)control).Save();
            }
        }
    }
    /// <summary>
    /// Sortierung der Programme nach Ereignissen: Short kommt vor Long
    /// </summary>
    private class PrgComparer : IComparer<string>
    {
        /// <summary>
        /// Orders by event index first. Example: Prg_Long.txt (index 1) against Prg_Short.txt
        /// (index 0) returns 1, so short comes first.
        /// </summary>
        public int Compare(string x, string y)
        {
            int fx = GetIndex(x);
            int fy = GetIndex(y);
            // Equal indexes fall back to culture-sensitive String.Compare on the full paths. Two
            // unlisted names both get int.MaxValue and are ordered this way, after all known
            // events.
            if (fx == fy) return String.Compare(x, y);
            // Comparing with > and < rather than subtracting means int.MaxValue cannot overflow
            // the result.
            if (fx > fy) return 1;
            if (fx < fy) return -1;
            return 0;
        }

        private static int GetIndex(string x)
        {
            // Substring(4) removes the prefix just as InitCustomPrg does; Trim and ToLower make "
            // Prg_Short " and "PRG_SHORT" both give "short".
            string name = Path.GetFileNameWithoutExtension(x).Trim().ToLower().Substring(4);
            switch (name)
            {
                case "short": return 0;
                case "long": return 1;
                case "xlong": return 2;
                case "press": return 3;
                case "rel": return 4;
                case "on": return 5;
                case "off": return 6;
                case "onlong": return 7;
                case "offlong": return 8;
                case "onrep": return 9;
                case "offrep": return 10;
                case "dim": return 11;
                case "brt": return 12;
                case "both": return 13;
                case "rep": return 14;
                case "height": return 15;
                case "lampos": return 16;
                case "start": return 17;
                case "stop": return 18;
                case "pause": return 19;
                case "resume": return 20;
                case "buzzer": return 21;
                case "programend": return 22;
                case "remainingtime": return 23;
                case "illumination_on": return 24;
                case "illumination_off": return 25;
                case "dooropen": return 26;
                case "doorclose": return 27;
                case "watertank": return 28;
                case "could": return 29;
                case "failure": return 30;
                case "input": return 28;
                case "receptiontimeout": return 29;
                case "receptiontimeoutreset": return 30;
                case "change": return 31;
                case "alarm": return 30;
                case "alarmreset": return 31;
                case "alarm1": return 32;
                case "alarm1reset": return 33;
                case "alarm2": return 34;
                case "alarm2reset": return 35;
                case "sabotage": return 36;
                case "sabotagereset": return 37;
                case "techalarm": return 38;
                case "techalarmreset": return 39;
                case "input1off": return 0;
                case "input1on": return 1;
                case "input2off": return 2;
                case "input2on": return 3;
                case "input3off": return 4;
                case "input3on": return 5;
                case "input4off": return 6;
                case "input4on": return 7;
                case "key0": return 8;
                case "key1": return 9;
                case "key2": return 10;
                case "key3": return 11;
                case "key4": return 12;
                case "key5": return 13;
                case "key6": return 14;
                case "key7": return 15;
                case "key8": return 16;
                case "key9": return 17;
                case "keyclr": return 18;
                case "keyenter": return 19;
                case "sabotageoff": return 37;
                case "scan": return 39;
                case "tokenaccept": return 40;
                case "tokendenied": return 41;
                case "notreadable": return 42;
                case "gone": return 43;
                //Touch
                case "leftclick": return 48;
                case "rightclick": return 49;
                case "clicktopleft": return 60;
                case "clicktopright": return 61;
                case "clickbottomleft": return 62;
                case "clickbottomright": return 63;
                case "swipelefttobottom": return 70;
                case "swipelefttotop": return 71;
                case "swiperighttobottom": return 72;
                case "swiperighttotop": return 73;
                case "swipetoptoright": return 74;
                case "swipetoptoleft": return 75;
                case "swipebottomtoright": return 76;
                case "swipebottomtoleft": return 77;
                case "doubleswipetobottom": return 80;
                case "doubleswipetotop": return 81;
                case "fulltouch": return 90;
                case "custom": return 91;
                // Any name not listed here gets the largest possible index and so sorts after
                // every known event.
                default: return int.MaxValue;
            }
        }
    }
    /// <summary>
    /// InitCustomPrg passes this to HouseBaseHelper to find the device type, so it must be set
    /// before Page_Load.
    /// </summary>
    public HouseBaseAccess HouseBaseAccess
    {
        get { return _hba; }
        set { _hba = value; }
    }

    /// <summary>
    /// Created on first read like AdditionalPrgs, so IgnoreList.Add works without assigning a list
    /// first; assigning null turns filtering off until the getter is read again.
    /// </summary>
    public List<string> IgnoreList
    {
        get
        {
            if(_ignoreList==null)
            {
                _ignoreList = new List<string>();
            }
            return _ignoreList;
        }
        set { _ignoreList = value; }
    }
}
