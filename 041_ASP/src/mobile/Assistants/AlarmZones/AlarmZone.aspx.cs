/*
 * Shows one alarm zone on a mobile page, with a status display, a numeric keypad and its sections
 * laid out in three columns, and turns keypad input into commands and settings on that zone.
 * Page_Init finds the zone from the "id" query value and rebuilds the section controls on every
 * request; Page_Load colours the status; button handlers change the mode; Page_PreRender writes
 * the prompt for the current mode. The mode, entered code, pending new code and temp-off time are
 * kept in Session under keys made of a prefix plus the zone's EntryName, so each zone has its own
 * flow. Digits are typed into a hidden field by client script and read back on OK, where the mode
 * decides which check or command runs.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.WebControls;
using ASP;
using HouseBaseData;
using HouseBaseData.Controls.AlarmZones;
using HouseBaseData.Enum;
using mobile.Assistants;

namespace mobile.Assistants.AlarmZones
{
    public class mobile_Assistants_AlarmZone : Visi2PageBase
    {

        /// <summary>
        /// Values stored in Session["AlarmFunction" + EntryName] to mark the current mode.
        /// ButtonOK_OnClick, Page_PreRender and SetUpAlarmSectionControl switch on them, and the
        /// numbered change-code and temp-off values mark the later steps of those flows.
        /// </summary>
        private const string ALARM_ARM = "ArmAlarm";
        private const string ALARM_DISARM = "DisarmAlarm";
        private const string ALARM_DISABLE = "DisableAlarm";
        private const string ALARM_RAISE = "RaiseAlarm";
        private const string ALARM_TEST_SECTIONS = "TestSections";
        private const string ALARM_TEMP_OFF_SECTIONS = "TempOff";
        private const string ALARM_TEMP_OFF_SECTIONS_STEP_2 = "TempOff2";
        private const string ALARM_CONFIG = "Cfg";
        private const string ALARM_CHANGE_CODE_STEP_1 = "ChangeCode";
        private const string ALARM_CHANGE_CODE_STEP_2 = "ChangeCodeNew";
        private const string ALARM_CHANGE_CODE_STEP_3 = "ChangeCode3";

        /// <summary>
        /// Receives the digits typed on the keypad by the client script wired up in Page_Init.
        /// CheckCode, GetCodeAsString and the code-change and temp-off steps all read the entered
        /// value from here, and ClearSession empties it.
        /// </summary>
        protected HiddenField HiddenFieldKeyPadEntry;
        protected usercontrols_button_ascx ButtonBackTop;
        protected Label AlarmName;
        protected Label ZoneStatusLabel;
        protected Label ZoneStatusDescription;
        protected UpdatePanel DisplayUpdatePanel;
        protected usercontrols_button_ascx ButtonChangeCode;
        protected usercontrols_button_ascx ButtonTempOff;
        protected usercontrols_button_ascx ButtonConfig;
        protected usercontrols_button_ascx ButtonTest;
        protected usercontrols_button_ascx ButtonAlarmOff;
        protected usercontrols_button_ascx Button1;
        protected usercontrols_button_ascx Button2;
        protected usercontrols_button_ascx Button3;
        protected usercontrols_button_ascx ButtonAlarm;
        protected usercontrols_button_ascx Button4;
        protected usercontrols_button_ascx Button5;
        protected usercontrols_button_ascx Button6;
        protected usercontrols_button_ascx ButtonArmed;
        protected usercontrols_button_ascx Button7;
        protected usercontrols_button_ascx Button8;
        protected usercontrols_button_ascx Button9;
        protected usercontrols_button_ascx ButtonDisarm;
        protected usercontrols_button_ascx ButtonX;
        protected usercontrols_button_ascx Button0;
        protected usercontrols_button_ascx ButtonOK;
        protected PlaceHolder PlaceHolderSection1;
        protected PlaceHolder PlaceHolderSection2;
        protected PlaceHolder PlaceHolderSection3;
        protected UpdatePanel UpdatePanelRightSide;
        protected Timer TimerPostBackDisplayAndRightHandSide;
        protected UpdatePanel UpdatePanelAutoPostBackDisplayAndRightSide;
        protected Timer TimerAutoPostBack;
        protected UpdatePanel UpdatePanelAutoPostBack;
        protected Timer TimerAutoDisplayPostBack;
        protected UpdatePanel UpdateDisplayAutoPostBack;

        /// <summary>
        /// Starts false on each new page instance. Handlers that switch mode set it back to false,
        /// and Page_PreRender sets it to true once it has written the label; the label branches
        /// there only write while it is false.
        /// </summary>
        private bool _updatedLabel;

        /// <summary>
        /// The "as" cast yields null instead of throwing when the profile is not a DefaultProfile.
        /// </summary>
        protected DefaultProfile Profile
        {
            get { return Context.Profile as DefaultProfile; }
        }

        /// <summary>
        /// Direct cast, so it throws InvalidCastException if the running application object is not
        /// global_asax.
        /// </summary>
        protected global_asax ApplicationInstance
        {
            get
            {
                return (global_asax)Context.ApplicationInstance;
            }
        }

        /// <summary>
        /// Set in Page_Init and used by almost every method below. Nothing after Page_Init checks
        /// it for null, so the redirect there is what keeps later code from running without a zone.
        /// </summary>
        public HBAlarmZone AlarmZone
        {
            get;
            set;
        }

        /// <summary>
        /// Runs before view state and postback data are applied, which is why the section controls
        /// are created here on every request: dynamic controls must exist again by then so that
        /// their selection state and events come back on postback.
        /// </summary>
        protected void Page_Init(object sender, EventArgs e)
        {
            // The rights check comes before any query value is read.
            SecurityHelper.CheckRight(HouseBaseData.Enum.Assistants.Alarmzone, false, UserRightCategory.Show);
            string key = string.Empty;

            // Without an "id" value the key stays empty, and the lookup then only matches a zone
            // whose EntryName is empty.
            if (!string.IsNullOrEmpty(Request.QueryString["id"]))
            {
                key = Visi2Helper.UrlDecode(Request.QueryString["id"]);
            }

            AlarmZone = HBAlarmZone.FindAll(false).FirstOrDefault(o => o.EntryName.Equals(key));
            // Response.Redirect with only a URL ends the response, so the rest of Page_Init does
            // not run for an unknown zone.
            if (AlarmZone == null)
            {
                Response.Redirect("AlarmZones.aspx");
            }

            // The mode is reset on the first GET, or when Session["Clear"] holds "true" in any
            // letter case. The flag is then removed so that later postbacks keep their mode.
            if (!IsPostBack || (Session["Clear"] != null && Session["Clear"].ToString().ToLower() == "true"))
            {
                ClearSession();
                Session["Clear"] = null;
                Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "clear", "false");
            }

            // Each digit button runs client script that appends its digit to the hidden field, and
            // the script ends with "return false". The value then reaches the server with the next
            // postback, for example on OK.
            Button1.OnClientClick = "alreadyPressed" + HiddenFieldKeyPadEntry.ClientID + "=false;addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(1); return false";
            Button2.OnClientClick = "alreadyPressed" + HiddenFieldKeyPadEntry.ClientID + "=false;addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(2);return false;";
            Button3.OnClientClick = "alreadyPressed" + HiddenFieldKeyPadEntry.ClientID + "=false;addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(3);return false;";
            Button4.OnClientClick = "alreadyPressed" + HiddenFieldKeyPadEntry.ClientID + "=false;addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(4);return false;";
            Button5.OnClientClick = "alreadyPressed" + HiddenFieldKeyPadEntry.ClientID + "=false;addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(5);return false;";
            Button6.OnClientClick = "alreadyPressed" + HiddenFieldKeyPadEntry.ClientID + "=false;addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(6);return false;";
            Button7.OnClientClick = "alreadyPressed" + HiddenFieldKeyPadEntry.ClientID + "=false;addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(7);return false;";
            Button8.OnClientClick = "alreadyPressed" + HiddenFieldKeyPadEntry.ClientID + "=false;addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(8);return false;";
            Button9.OnClientClick = "alreadyPressed" + HiddenFieldKeyPadEntry.ClientID + "=false;addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(9);return false;";
            Button0.OnClientClick = "alreadyPressed" + HiddenFieldKeyPadEntry.ClientID + "=false;addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(0);return false;";

            AlarmName.Text = AlarmZone.DisplayName;
            // Sections can only be selected in the test and temp-off modes. The mode read here is
            // the one left by the previous request, because handlers that change it run after
            // Page_Init.
            var allowSectionE = false;
            if (Session["AlarmFunction" + AlarmZone.EntryName] != null)
            {
                if (Session["AlarmFunction" + AlarmZone.EntryName].ToString().Equals(ALARM_TEMP_OFF_SECTIONS) ||
                    Session["AlarmFunction" + AlarmZone.EntryName].ToString().Equals(ALARM_TEMP_OFF_SECTIONS_STEP_2) ||
                    Session["AlarmFunction" + AlarmZone.EntryName].ToString().Equals(ALARM_TEST_SECTIONS))
                {
                    allowSectionE = true;
                }
            }

            var posOnly = new List<HBSection>();
            // Sorting by column key and then by position keeps the order inside each column
            // stable. Sections with a key of 1 to 3 are placed first, so the balancing loop below
            // only fills the gaps around them.
            var sections = AlarmZone.Sections.OrderBy(o => o.SectionPosition.Key).ThenBy(o => o.SectionPosition.Value);



            foreach (var section in sections)
            {
                var alarmControl = SetUpAlarmSectionControl(section, allowSectionE);
                // A key of 0 or less, or above 3, means the section has no fixed column, and it
                // goes to the balancing pass.
                if (section.SectionPosition.Key > 0)
                {
                    switch (section.SectionPosition.Key)
                    {
                        case 1:
                            {
                                // The count is taken before the add, so the first control in a
                                // column gets no extra CSS class and every later one is marked as
                                // a follow-on button.
                                AddCssClass(alarmControl, PlaceHolderSection1.Controls.Count);
                                PlaceHolderSection1.Controls.Add(alarmControl);
                                break;
                            }

                        case 2:
                            {
                                AddCssClass(alarmControl, PlaceHolderSection2.Controls.Count);
                                PlaceHolderSection2.Controls.Add(alarmControl);
                                break;
                            }

                        case 3:
                            {
                                AddCssClass(alarmControl, PlaceHolderSection3.Controls.Count);
                                PlaceHolderSection3.Controls.Add(alarmControl);
                                break;
                            }

                        default:
                            {
                                posOnly.Add(section);
                                break;
                            }
                    }
                }
                else
                {
                    posOnly.Add(section);
                }
            }

            // Each unplaced section goes to the column that holds the fewest controls, and ties go
            // to column 1, then 2, then 3. Example: counts 2, 1, 1 sort to 1, 1, 2; column 1 holds
            // 2, so the section goes to column 2, and the counts become 2, 2, 1.
            foreach (var section in posOnly)
            {
                // Counts are taken again on each pass because the previous add changed them.
                var counts = new List<int> { PlaceHolderSection1.Controls.Count, PlaceHolderSection2.Controls.Count, PlaceHolderSection3.Controls.Count };
                counts.Sort();
                var alarmControl = SetUpAlarmSectionControl(section, allowSectionE);
                if (counts.First() == PlaceHolderSection1.Controls.Count)
                {
                    AddCssClass(alarmControl, PlaceHolderSection1.Controls.Count);
                    PlaceHolderSection1.Controls.Add(alarmControl);
                }
                else if (counts.First() == PlaceHolderSection2.Controls.Count)
                {
                    AddCssClass(alarmControl, PlaceHolderSection2.Controls.Count);
                    PlaceHolderSection2.Controls.Add(alarmControl);
                }
                else if (counts.First() == PlaceHolderSection3.Controls.Count)
                {
                    AddCssClass(alarmControl, PlaceHolderSection3.Controls.Count);
                    PlaceHolderSection3.Controls.Add(alarmControl);
                }
            }
        }

        /// <summary>
        /// Colours the status label from the numeric ZoneStatus string: "0" white, "1" and "2"
        /// yellow, "3" orange, "4" and "5" red with the alarm button lit. Any other value leaves
        /// the label's style unchanged.
        /// </summary>
        protected void Page_load(object sender, EventArgs e)
        {
            SetAlarmButtonInactive();
            if (AlarmZone.ZoneStatus == "4" || AlarmZone.ZoneStatus == "5")
            {
                SetAlarmButtonActive();
            }

            // The label is the localized status text plus an optional countdown, for example the
            // armed text followed by " ( 30s ) ". Page_PreRender may replace it when a mode is
            // active.
            ZoneStatusLabel.Text = GetResourcedAlarmStatus() + CheckForActiveTimer();
            SetAlarmButtonInactive();
            switch (AlarmZone.ZoneStatus)
            {
                case "0":
                    ZoneStatusLabel.Attributes["style"] = "color : white";
                    break;
                case "1":
                    ZoneStatusLabel.Attributes["style"] = "color : yellow";
                    break;
                case "2":
                    ZoneStatusLabel.Attributes["style"] = "color : yellow";
                    break;
                case "3":
                    ZoneStatusLabel.Attributes["style"] = "color : orange";
                    break;
                case "4":
                case "5":
                    ZoneStatusLabel.Attributes["style"] = "color : red";
                    SetAlarmButtonActive();
                    break;
            }
        }

        /// <summary>
        /// Runs after the click handlers, so the mode set by a button in this same request is
        /// already in Session and decides the prompt written here.
        /// </summary>
        protected void Page_PreRender(object sender, EventArgs e)
        {
            if (Session["AlarmFunction" + AlarmZone.EntryName] != null)
            {
                switch (Session["AlarmFunction" + AlarmZone.EntryName].ToString())
                {
                    case ALARM_CONFIG:
                        {
                            if (!_updatedLabel)
                            {
                                // Config, disable and temp-off step 1 use DisplayCode, which shows
                                // the code label with the current hidden-field entry.
                                ZoneStatusLabel.Text = DisplayCode();
                            }

                            ButtonConfig.Pressed = true;
                            ZoneStatusDescription.Text = Resources.Resource.CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM + " " +
                                                    Resources.Resource.CONFIG_ALARM_MSG_INSERT_CODE_TO_CONFIGURE;
                            break;
                        }

                    case ALARM_CHANGE_CODE_STEP_1:
                        {
                            if (!_updatedLabel)
                            {
                                // The three change-code steps share one pattern: a label naming
                                // the step (old, new, confirm) and the current entry, plus a
                                // matching instruction.
                                ZoneStatusLabel.Text = Resources.Resource.CONFIG_ALARM_CODE_OLD_CODE + ": " + GetCodeAsString();
                            }

                            ButtonChangeCode.Pressed = true;
                            ZoneStatusDescription.Text = Resources.Resource.CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM;
                            break;
                        }

                    case ALARM_CHANGE_CODE_STEP_2:
                        {
                            if (!_updatedLabel)
                            {
                                ZoneStatusLabel.Text = Resources.Resource.CONFIG_ALARM_CODE_NEW_CODE + ": " + GetCodeAsString();
                            }

                            ButtonChangeCode.Pressed = true;
                            ZoneStatusDescription.Text = Resources.Resource.CONFIG_ALARM_MSG_INSERT_NEW_CODE;
                            break;
                        }

                    case ALARM_CHANGE_CODE_STEP_3:
                        {
                            if (!_updatedLabel)
                            {
                                ZoneStatusLabel.Text = Resources.Resource.CONFIG_ALARM_CODE_CONFIRM_CODE + ": " + GetCodeAsString();
                            }

                            ButtonChangeCode.Pressed = true;
                            ZoneStatusDescription.Text = Resources.Resource.CONFIG_ALARM_MSG_INSERT_NEW_CODE_AGAIN;
                            break;
                        }

                    case ALARM_DISABLE:
                        {
                            if (!_updatedLabel)
                            {
                                ZoneStatusLabel.Text = DisplayCode();
                            }

                            ZoneStatusDescription.Text = Resources.Resource.CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM + " " +
                                                    Resources.Resource.CONFIG_ALARM_MSG_INSERT_CODE_TO_DIABLE;
                            break;
                        }

                    case ALARM_ARM:
                        {
                            // Arming from Off only needs OK, so the label asks for OK. From any
                            // other status a code is required, matching the check in
                            // ButtonOK_OnClick.
                            if (AlarmZone.CurrentStatus == HBAlarmZone.AlarmStatus.Off)
                            {
                                if (!_updatedLabel)
                                {
                                    ZoneStatusLabel.Text = Resources.Resource.CONFIG_ALARM_MSG_PRESS_OK_TO_ARM;
                                }

                                ZoneStatusDescription.Text = Resources.Resource.CONFIG_ALARM_MSG_PRESS_OK_TO_ARM;
                            }
                            else
                            {
                                if (!_updatedLabel)
                                {
                                    ZoneStatusLabel.Text = Resources.Resource.CONFIG_ALARM_CODE + ": " + GetCodeAsString();
                                }

                                ZoneStatusDescription.Text = Resources.Resource.CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM + " " +
                                                        Resources.Resource.CONFIG_ALARM_MSG_INSERT_CODE_TO_ARM;
                            }

                            break;
                        }

                    case ALARM_DISARM:
                        {
                            if (!_updatedLabel)
                            {
                                ZoneStatusLabel.Text = Resources.Resource.CONFIG_ALARM_CODE + ": " + GetCodeAsString();
                            }

                            ZoneStatusDescription.Text = Resources.Resource.CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM + " " +
                                                  Resources.Resource.CONFIG_ALARM_MSG_INSERT_CODE_TO_DISARM;
                            break;
                        }

                    case ALARM_RAISE:
                        {
                            if (!_updatedLabel)
                            {
                                ZoneStatusLabel.Text = Resources.Resource.CONFIG_ALARM_MSG_PRESS_OK_TO_RAISE_ALARM;
                            }

                            ZoneStatusDescription.Text = Resources.Resource.CONFIG_ALARM_MSG_PRESS_OK_TO_RAISE_ALARM;
                            break;
                        }

                    case ALARM_TEST_SECTIONS:
                        {
                            ButtonTest.Pressed = true;
                            ZoneStatusDescription.Text = Resources.Resource.CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM;
                            // Test mode has no code prompt on the label. The sections, which are
                            // selectable in this mode, carry the input instead.
                            ZoneStatusLabel.Text = Resources.Resource.CONFIG_ALARM_TEST_ACTIVE;
                            ZoneStatusDescription.Text = Resources.Resource.CONFIG_ALARM_MSG_SELECT_SECTIONS_TO_TEST;
                            break;
                        }

                    case ALARM_TEMP_OFF_SECTIONS:
                        {
                            ButtonTempOff.Pressed = true;
                            if (!_updatedLabel)
                            {
                                ZoneStatusLabel.Text = DisplayCode();
                            }

                            ZoneStatusDescription.Text = Resources.Resource.CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM;
                            break;
                        }

                    case ALARM_TEMP_OFF_SECTIONS_STEP_2:
                        {
                            ButtonTempOff.Pressed = true;
                            if (!_updatedLabel)
                            {
                                // In temp-off step 2 the keypad entry is a duration, which TempOff
                                // reads as minutes.
                                ZoneStatusLabel.Text = Resources.Resource.CONFIG_ALARM_TIME_INSERT + " " + GetCodeAsString();
                            }

                            ZoneStatusDescription.Text = Resources.Resource.CONFIG_ALARM_MSG_SELECT_SECTIONS_TO_TEMP_DISABLE;
                            break;
                        }
                }

                // Whenever a mode is active the label is white, replacing the status colour set in
                // Page_Load.
                ZoneStatusLabel.Attributes["style"] = "color : white";
                _updatedLabel = true;
            }
        }

        /// <summary>
        /// Red button with white symbol and text; UpdateSymbolUrl is called after the colours
        /// change so the symbol picks up the new colour.
        /// </summary>
        private void SetAlarmButtonActive()
        {
            ButtonAlarm.SymbolColor = "white";
            ButtonAlarm.Color = "red";
            ButtonAlarm.TextColor = "white";
            ButtonAlarm.UpdateSymbolUrl();
        }

        /// <summary>
        /// Grey button with red symbol and text, the resting look of the alarm button.
        /// </summary>
        private void SetAlarmButtonInactive()
        {
            ButtonAlarm.SymbolColor = "red";
            ButtonAlarm.Color = "4F5D65";
            ButtonAlarm.TextColor = "red";
            ButtonAlarm.UpdateSymbolUrl();
        }

        #region eventHandler keyPad

        /// <summary>
        /// Appends one digit to the code in Session. A null entry concatenates as empty, so the
        /// first press stores just "7". CheckCode and GetCodeAsString overwrite this key with the
        /// hidden-field value, so the hidden field is what counts on OK.
        /// </summary>
        protected void Button7_OnClick(object sender, EventArgs e)
        {
            Session["Code" + AlarmZone.EntryName] = Session["Code" + AlarmZone.EntryName] + "7";
        }

        protected void Button8_OnClick(object sender, EventArgs e)
        {
            Session["Code" + AlarmZone.EntryName] = Session["Code" + AlarmZone.EntryName] + "8";
        }

        protected void Button9_OnClick(object sender, EventArgs e)
        {
            Session["Code" + AlarmZone.EntryName] = Session["Code" + AlarmZone.EntryName] + "9";
        }

        protected void Button4_OnClick(object sender, EventArgs e)
        {
            Session["Code" + AlarmZone.EntryName] = Session["Code" + AlarmZone.EntryName] + "4";
        }

        protected void Button5_OnClick(object sender, EventArgs e)
        {
            Session["Code" + AlarmZone.EntryName] = Session["Code" + AlarmZone.EntryName] + "5";
        }

        protected void Button6_OnClick(object sender, EventArgs e)
        {
            Session["Code" + AlarmZone.EntryName] = Session["Code" + AlarmZone.EntryName] + "6";
        }

        protected void Button1_OnClick(object sender, EventArgs e)
        {
            Session["Code" + AlarmZone.EntryName] = Session["Code" + AlarmZone.EntryName] + "1";
        }

        protected void Button2_OnClick(object sender, EventArgs e)
        {
            Session["Code" + AlarmZone.EntryName] = Session["Code" + AlarmZone.EntryName] + "2";
        }

        protected void Button3_OnClick(object sender, EventArgs e)
        {
            Session["Code" + AlarmZone.EntryName] = Session["Code" + AlarmZone.EntryName] + "3";
        }

        protected void Button0_OnClick(object sender, EventArgs e)
        {
            Session["Code" + AlarmZone.EntryName] = Session["Code" + AlarmZone.EntryName] + "0";
        }

        /// <summary>
        /// Cancels whatever mode is active and forces the right-hand panel to post back, so the
        /// sections are rebuilt without selection.
        /// </summary>
        protected void ButtonX_OnClick(object sender, EventArgs e)
        {
            ClearAndUpdate();
            UpdateRightHandSide();
        }

        /// <summary>
        /// Confirms the current mode. Without an active mode OK does nothing.
        /// </summary>
        protected void ButtonOK_OnClick(object sender, EventArgs e)
        {
            if (Session["AlarmFunction" + AlarmZone.EntryName] == null)
            {
                return;
            }

            switch (Session["AlarmFunction" + AlarmZone.EntryName].ToString())
            {
                // The first steps of multi-step flows return here and so skip the final
                // UpdateWholeAlarm call; the finishing cases break out of the switch and reach it.
                case ALARM_CONFIG:
                    {
                        ValidateAndRedirectToCfg();
                        return;
                    }

                case ALARM_CHANGE_CODE_STEP_1:
                    {
                        ValidateAndSetStep2CodeChange();
                        return;
                    }

                case ALARM_CHANGE_CODE_STEP_2:
                    {
                        ValidateAndSetStep3CodeChange();
                        return;
                    }

                case ALARM_CHANGE_CODE_STEP_3:
                    {
                        AlarmChangeValidateAndSet();
                        break;
                    }

                case ALARM_TEMP_OFF_SECTIONS:
                    {
                        ValidateTempOffStep1();
                        return;
                    }

                case ALARM_TEMP_OFF_SECTIONS_STEP_2:
                    {
                        ValidateAndSetTempOff();
                        break;
                    }

                case ALARM_TEST_SECTIONS:
                    {
                        ZoneStatusLabel.Text = Resources.Resource.CONFIG_ALARM_TEST_ACTIVE;
                        TestAlarm();
                        ClearSession();
                        break;
                    }

                // Arming skips the code only when the zone is Off. The command names are handed to
                // AlarmZone.Command as they stand.
                case ALARM_ARM:
                    {
                        if (AlarmZone.CurrentStatus == HBAlarmZone.AlarmStatus.Off)
                        {
                            SetCommand("Activate");
                        }
                        else
                        {
                            CheckCodeAndSetCommand("Activate");
                        }

                        break;
                    }

                case ALARM_DISARM:
                    {
                        CheckCodeAndSetCommand("Deactivate");
                        break;
                    }

                case ALARM_RAISE:
                    {
                        SetCommand("RiseAlarm");
                        break;
                    }

                case ALARM_DISABLE:
                    {
                        CheckCodeAndSetCommand("AlarmOff");
                        break;
                    }
            }

            UpdateWholeAlarm(1100);
        }

        /// <summary>
        /// A correct code leaves the page for the zone configuration page, passing the zone's
        /// encoded HouseBasePath and a back address. A wrong code cancels the mode and shows the
        /// wrong-code message through a client-side alert script.
        /// </summary>
        private void ValidateAndRedirectToCfg()
        {
            if (CheckCode())
            {
                Response.Redirect("ConfigAlarmZone.aspx?AlarmZone=" + Visi2Helper.UrlEncode(AlarmZone.HouseBasePath) + "&BackAds=ConfigAlarms.aspx?AlarmZone=" + Visi2Helper.UrlEncode(AlarmZone.HouseBasePath));
            }
            else
            {
                //Falsche PIN!
                ClearSession();
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_ALARM_MSG_ERROR_WRONG_CODE) + "');", true);
            }
        }

        /// <summary>
        /// Step 1 of the code change: the old code is checked. On success the entries are emptied
        /// so that step 2 starts from a blank keypad, and the label is allowed to redraw.
        /// </summary>
        private void ValidateAndSetStep2CodeChange()
        {
            if (CheckCode())
            {
                Session["AlarmFunction" + AlarmZone.EntryName] = ALARM_CHANGE_CODE_STEP_2;
                Session["Code" + AlarmZone.EntryName] = null;
                Session["CodeNew" + AlarmZone.EntryName] = null;
                HiddenFieldKeyPadEntry.Value = "";
                _updatedLabel = false;
            }
            else
            {
                //Falsche PIN!
                ClearSession();
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_ALARM_MSG_ERROR_WRONG_CODE) + "');", true);
            }
        }

        /// <summary>
        /// Step 2 keeps the typed new code in the "CodeNew" key without checking it, then clears
        /// the keypad for the confirmation entry.
        /// </summary>
        private void ValidateAndSetStep3CodeChange()
        {
            Session["CodeNew" + AlarmZone.EntryName] = HiddenFieldKeyPadEntry.Value;
            Session["Code" + AlarmZone.EntryName] = null;
            Session["AlarmFunction" + AlarmZone.EntryName] = ALARM_CHANGE_CODE_STEP_3;
            HiddenFieldKeyPadEntry.Value = "";
            _updatedLabel = false;
        }

        protected void ButtonConfig_OnClick(object sender, EventArgs e)
        {
            _updatedLabel = false;
            ClearSession();
            Session["AlarmFunction" + AlarmZone.EntryName] = ALARM_CONFIG;
        }

        protected void ButtonChangeCode_OnClick(object sender, EventArgs e)
        {
            _updatedLabel = false;
            ClearSession();
            Session["AlarmFunction" + AlarmZone.EntryName] = ALARM_CHANGE_CODE_STEP_1;
        }

        /// <summary>
        /// Step 3: the confirmation entry is compared with the new code from step 2. On a match the
        /// zone's AccessKey becomes the hash of the new code, or empty when the new code is blank
        /// or only whitespace, so confirming two empty entries leaves the zone with no key. Both
        /// outcomes clear the mode and show a message.
        /// </summary>
        private void AlarmChangeValidateAndSet()
        {
            Session["Code" + AlarmZone.EntryName] = HiddenFieldKeyPadEntry.Value;
            var newCode = Session["CodeNew" + AlarmZone.EntryName].ToString();
            var oldCode = Session["Code" + AlarmZone.EntryName].ToString();
            if (Session["CodeNew" + AlarmZone.EntryName].ToString() == Session["Code" + AlarmZone.EntryName].ToString())
            {
                AlarmZone.AccessKey = !string.IsNullOrWhiteSpace(Session["CodeNew" + AlarmZone.EntryName].ToString()) ? SecurityHelper.HashPassword(Session["CodeNew" + AlarmZone.EntryName].ToString()) : string.Empty;
                ClearSession();
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_ALARM_CODE_CHANGED) + "');", true);
            }
            else
            {
                //Falsche PIN!
                ClearSession();
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_ALARM_CODE_CHANGED_NOT_CHANGED) + "');", true);
            }
        }

        /// <summary>
        /// Temp-off step 1 only checks the code and moves on to step 2, where the keypad takes the
        /// duration.
        /// </summary>
        private void ValidateTempOffStep1()
        {
            if (CheckCode())
            {
                HiddenFieldKeyPadEntry.Value = "";
                Session["AlarmFunction" + AlarmZone.EntryName] = ALARM_TEMP_OFF_SECTIONS_STEP_2;
            }
            else
            {
                //Falsche PIN!
                ClearSession();
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_ALARM_MSG_ERROR_WRONG_CODE) + "');", true);
            }
        }

        /// <summary>
        /// The entry must parse as an int and at least one section must be selected before anything
        /// changes. On failure the mode stays at step 2 so the user can correct it.
        /// </summary>
        private void ValidateAndSetTempOff()
        {
            Session["TimeOff" + AlarmZone.EntryName] = HiddenFieldKeyPadEntry.Value;
            int time;
            if (Session["TimeOff" + AlarmZone.EntryName] != null && int.TryParse(Session["TimeOff" + AlarmZone.EntryName].ToString(), out time))
            {
                if (CheckAtLeastOneSectionSelected())
                {
                    TempOff();
                }
                else
                {
                    ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_ALARM_CODE_MSG_PLEASE_SELECT_ATLEAST_ONE_SECTION) + "');", true);
                }
            }
            else
            {
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_ALARM_CODE_MSG_PLEASE_INSERT_TIME) + "');", true);
            }
        }

        /// <summary>
        /// Each selected section in all three columns is switched off until now plus the entered
        /// minutes, for example an entry of "15" at 10:00 gives 10:15. The minutes are read again
        /// from the hidden field through GetCodeAsString.
        /// </summary>
        private void TempOff()
        {
            foreach (var section in PlaceHolderSection1.Controls)
            {
                var aControl = section as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (aControl != null && aControl.GetSelectedStatus())
                {
                    aControl.Section.TempOffTill = DateTime.Now.AddMinutes(int.Parse(GetCodeAsString()));
                }
            }

            foreach (var section in PlaceHolderSection2.Controls)
            {
                var aControl = section as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (aControl != null && aControl.GetSelectedStatus())
                {
                    aControl.Section.TempOffTill = DateTime.Now.AddMinutes(int.Parse(GetCodeAsString()));
                }
            }

            foreach (var section in PlaceHolderSection3.Controls)
            {
                var aControl = section as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (aControl != null && aControl.GetSelectedStatus())
                {
                    aControl.Section.TempOffTill = DateTime.Now.AddMinutes(int.Parse(GetCodeAsString()));
                }
            }

            ClearAndUpdate();
        }

        /// <summary>
        /// Stops at the first selected section in column order and returns false when all three
        /// columns have none.
        /// </summary>
        private bool CheckAtLeastOneSectionSelected()
        {
            foreach (var section in PlaceHolderSection1.Controls)
            {
                var aControl = section as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (aControl != null && aControl.GetSelectedStatus())
                {
                    return true;
                }
            }

            foreach (var section in PlaceHolderSection2.Controls)
            {
                var aControl = section as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (aControl != null && aControl.GetSelectedStatus())
                {
                    return true;
                }
            }

            foreach (var section in PlaceHolderSection3.Controls)
            {
                var aControl = section as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (aControl != null && aControl.GetSelectedStatus())
                {
                    return true;
                }
            }

            return false;
        }

        /// <summary>
        /// Clears all selections, then toggles the mode: from any other mode, including temp-off
        /// step 2, it enters temp-off step 1 with empty code entries, and from step 1 it cancels.
        /// </summary>
        protected void ButtonTempOff_OnClick(object sender, EventArgs e)
        {
            foreach (var control in PlaceHolderSection1.Controls)
            {
                var alarmControl = control as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (alarmControl != null)
                {
                    alarmControl.IsSelected = false;
                }
            }

            foreach (var control in PlaceHolderSection2.Controls)
            {
                var alarmControl = control as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (alarmControl != null)
                {
                    alarmControl.IsSelected = false;
                }
            }

            foreach (var control in PlaceHolderSection3.Controls)
            {
                var alarmControl = control as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (alarmControl != null)
                {
                    alarmControl.IsSelected = false;
                }
            }

            if (Session["AlarmFunction" + AlarmZone.EntryName] == null || Session["AlarmFunction" + AlarmZone.EntryName].ToString() != ALARM_TEMP_OFF_SECTIONS)
            {
                Session["Code" + AlarmZone.EntryName] = null;
                Session["CodeNew" + AlarmZone.EntryName] = null;
                Session["AlarmFunction" + AlarmZone.EntryName] = ALARM_TEMP_OFF_SECTIONS;
            }
            else
            {
                ClearSession();
            }

            // The section controls were built in Page_Init under the old mode, so a forced
            // postback of the right-hand panel rebuilds them as selectable or not.
            UpdateRightHandSide();
        }

        /// <summary>
        /// Works like ButtonTempOff_OnClick, but preselects each section that is currently in
        /// alarm, so the user starts from the live state.
        /// </summary>
        protected void ButtonTest_OnClick(object sender, EventArgs e)
        {
            foreach (var control in PlaceHolderSection1.Controls)
            {
                var alarmControl = control as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (alarmControl != null)
                {
                    alarmControl.IsSelected = alarmControl.Section.AlarmStatus;
                }
            }

            foreach (var control in PlaceHolderSection2.Controls)
            {
                var alarmControl = control as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (alarmControl != null)
                {
                    alarmControl.IsSelected = alarmControl.Section.AlarmStatus;
                }
            }

            foreach (var control in PlaceHolderSection3.Controls)
            {
                var alarmControl = control as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (alarmControl != null)
                {
                    alarmControl.IsSelected = alarmControl.Section.AlarmStatus;
                }
            }

            if (Session["AlarmFunction" + AlarmZone.EntryName] == null || Session["AlarmFunction" + AlarmZone.EntryName].ToString() != ALARM_TEST_SECTIONS)
            {
                Session["Code" + AlarmZone.EntryName] = null;
                Session["CodeNew" + AlarmZone.EntryName] = null;
                Session["AlarmFunction" + AlarmZone.EntryName] = ALARM_TEST_SECTIONS;
            }
            else
            {
                ClearSession();
            }

            UpdateRightHandSide();
        }

        /// <summary>
        /// Compares each section's selection with its live alarm state and sends only the
        /// differences to the sections.
        /// </summary>
        private void TestAlarm()
        {
            foreach (var control in PlaceHolderSection1.Controls)
            {
                var alarmSection = control as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (alarmSection != null)
                {
                    CheckTestAlarm(alarmSection);
                }
            }

            foreach (var control in PlaceHolderSection2.Controls)
            {
                var alarmSection = control as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (alarmSection != null)
                {
                    CheckTestAlarm(alarmSection);
                }
            }

            foreach (var control in PlaceHolderSection3.Controls)
            {
                var alarmSection = control as mobile_Assistants_AlarmZones_AlarmSectionControl;
                if (alarmSection != null)
                {
                    CheckTestAlarm(alarmSection);
                }
            }
        }

        /// <summary>
        /// Selected and not in alarm: AlarmSet gets "1". Not selected and in alarm: AlarmReset gets
        /// "1". When selection and state already agree, nothing is written.
        /// </summary>
        private static void CheckTestAlarm(mobile_Assistants_AlarmZones_AlarmSectionControl alarmSection)
        {
            if (alarmSection.GetSelectedStatus())
            {
                if (!alarmSection.Section.AlarmStatus)
                {
                    alarmSection.Section.AlarmSet = "1";
                }
            }
            else
            {
                if (alarmSection.Section.AlarmStatus)
                {
                    alarmSection.Section.AlarmReset = "1";
                }
            }
        }

        /// <summary>
        /// Only allowed when the numeric ZoneStatus is above 1: "2" through "5" enter disable mode,
        /// while "0", "1" or a non-numeric status leave the page as it is.
        /// </summary>
        protected void ButtonAlarmOff_OnClick(object sender, EventArgs e)
        {
            _updatedLabel = false;
            int status;
            if (int.TryParse(AlarmZone.ZoneStatus, out status))
            {
                if (status > 1)
                {
                    ClearSession();
                    Session["AlarmFunction" + AlarmZone.EntryName] = ALARM_DISABLE;
                }
            }
        }

        protected void ButtonAlarm_OnClick(object sender, EventArgs e)
        {
        }

        protected void ButtonArmed_OnClick(object sender, EventArgs e)
        {
            _updatedLabel = false;
            ClearSession();
            Session["AlarmFunction" + AlarmZone.EntryName] = ALARM_ARM;
        }

        protected void ButtonDisarm_OnClick(object sender, EventArgs e)
        {
            _updatedLabel = false;
            ClearSession();
            Session["AlarmFunction" + AlarmZone.EntryName] = ALARM_DISARM;
        }

        /// <summary>
        /// On a correct code the command goes to the zone and the display and right side refresh.
        /// On a wrong code the mode is cancelled and the wrong-code alert is shown.
        /// </summary>
        private void CheckCodeAndSetCommand(string command)
        {
            if (CheckCode())
            {
                AlarmZone.Command = command;
                ClearAndUpdate();
            }
            else
            {
                ClearSession();
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_ALARM_MSG_ERROR_WRONG_CODE) + "');", true);
            }
        }

        /// <summary>
        /// Used where no code is required: arming from Off and raising the alarm.
        /// </summary>
        private void SetCommand(string command)
        {
            AlarmZone.Command = command;
            ClearAndUpdate();
        }

        /// <summary>
        /// Registers a client script that posts back the right-hand UpdatePanel once this response
        /// is loaded, so Page_Init runs again with the mode just stored.
        /// </summary>
        private void UpdateRightHandSide()
        {
            //force update
            ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "manual", "__doPostBack('" + UpdatePanelRightSide.ClientID + "', '');if(console)console.log('updating(Right Only)!');", true);
        }

        private void UpdateWholeAlarm(int delay = 100)
        {
        }

        /// <summary>
        /// Copies the hidden-field entry into the "Code" key as a side effect, then returns it. The
        /// null check handles a null value; an empty hidden field returns an empty string.
        /// </summary>
        private string GetCodeAsString()
        {
            Session["Code" + AlarmZone.EntryName] = HiddenFieldKeyPadEntry.Value;
            if (Session["Code" + AlarmZone.EntryName] == null)
            {
                return string.Empty;
            }

            return Session["Code" + AlarmZone.EntryName].ToString();
        }

        /// <summary>
        /// Builds the code label text from the current entry. Entries longer than 17 characters
        /// also change the label's style.
        /// </summary>
        private string DisplayCode()
        {
            var e = Resources.Resource.CONFIG_ALARM_CODE + ": " + GetCodeAsString();
            if (GetCodeAsString().Length > 17)
            {
                ZoneStatusLabel.Attributes["style"] = "top:0px;";
            }

            return e;
        }

        /// <summary>
        /// With the default argument the hidden-field entry replaces any digits collected in
        /// Session first. The entry is then compared with the zone's AccessKeyPath through
        /// SecurityHelper.ComparePasswords, and a null entry fails at once.
        /// </summary>
        private bool CheckCode(bool overwriteFromHiddenfield = true)
        {
            if (overwriteFromHiddenfield)
            {
                Session["Code" + AlarmZone.EntryName] = HiddenFieldKeyPadEntry.Value;
            }

            return Session["Code" + AlarmZone.EntryName] != null && SecurityHelper.ComparePasswords(AlarmZone.AccessKeyPath, Session["Code" + AlarmZone.EntryName].ToString());
        }

        /// <summary>
        /// Maps the zone's status text, in any letter case, to a localized string and marks the
        /// matching button as pressed. Text that matches none of the five cases gives an empty
        /// string, so the label then shows only a countdown, if any.
        /// </summary>
        private string GetResourcedAlarmStatus()
        {
            SetAlarmButtonInactive();
            switch (AlarmZone.ZoneStatusTxt.ToLower())
            {
                case "alarm":
                    ButtonAlarm.Pressed = true;
                    ButtonAlarm.UpdateSymbolUrl();
                    return Resources.Resource.CONFIG_ALARM;

                case "alarm aus":
                    ButtonAlarm.Pressed = true;
                    ButtonAlarm.UpdateSymbolUrl();
                    return Resources.Resource.CONFIG_ALARM_DISPLAY_ALARM_OFF;

                case "scharf":
                    ButtonArmed.Pressed = true;
                    ButtonAlarm.UpdateSymbolUrl();
                    return Resources.Resource.CONFIG_ALARM_DISPLAY_ALARM_ARMED;

                case "voralarm":
                    SetAlarmButtonActive();
                    return Resources.Resource.CONFIG_ALARM_DISPLAY_ALARM_PRE;

                case "aus":
                    ButtonDisarm.Pressed = true;
                    SetAlarmButtonActive();
                    return Resources.Resource.CONFIG_ALARM_DISPLAY_ALARM_TURNED_OFF;
            }

            return "";
        }

        /// <summary>
        /// Checks three countdown values in a fixed order (ActTimeToAlarmOff, ActTimeToAlarm,
        /// ActTimeToAlarmArm) and returns the first that is not blank and not "0", formatted like "
        /// ( 30s ) ". When none applies the result is empty.
        /// </summary>
        private string CheckForActiveTimer()
        {
            string timerApplied = "";

            var erg = AlarmZone.ReadText("ActTimeToAlarmOff", "", false);
            if (!string.IsNullOrWhiteSpace(erg))
            {
                if (erg != "0")
                {
                    return " ( " + erg + "s ) ";
                }
            }

            var erg2 = AlarmZone.ReadText("ActTimeToAlarm", "", false);
            if (!string.IsNullOrWhiteSpace(erg2))
            {
                if (erg2 != "0")
                {
                    return " ( " + erg2 + "s ) ";
                }
            }

            var erg3 = AlarmZone.ReadText("ActTimeToAlarmArm", "", false);
            if (!string.IsNullOrWhiteSpace(erg3))
            {
                if (erg3 != "0")
                {
                    timerApplied = " ( " + erg3 + "s ) ";
                }
            }

            return timerApplied;
        }

        /// <summary>
        /// Resets the mode, the code and new-code entries, the keypad field and the prompt for this
        /// zone only. The "TimeOff" and "Clear" keys are not touched.
        /// </summary>
        private void ClearSession()
        {
            Session["AlarmFunction" + AlarmZone.EntryName] = null;
            Session["Code" + AlarmZone.EntryName] = null;
            Session["CodeNew" + AlarmZone.EntryName] = null;
            HiddenFieldKeyPadEntry.Value = "";
            ZoneStatusDescription.Text = "";
        }

        /// <summary>
        /// Clears the mode and then asks both panels to re-render in the current async response.
        /// </summary>
        private void ClearAndUpdate()
        {
            ClearSession();
            DisplayUpdatePanel.Update();
            UpdatePanelRightSide.Update();
        }
        #endregion

        #region order maniac

        /// <summary>
        /// Loads a fresh section control and colours it. Outside the selection modes the colour
        /// comes from the section state: pink-tinted while TempOffTill is in the future, green when
        /// neither alarm flag is set, yellowish when only AlarmStatusR is set, red when AlarmStatus
        /// is set. In selection modes the colour marks the mode instead. Those branches read the
        /// mode from Session without a null check, which relies on callers passing true only when a
        /// mode is set.
        /// </summary>
        private mobile_Assistants_AlarmZones_AlarmSectionControl SetUpAlarmSectionControl(HBSection section, bool allowSectionSelection)
        {
            var alarmControl = (mobile_Assistants_AlarmZones_AlarmSectionControl)LoadControl("AlarmSectionControl.ascx");
            alarmControl.Text = section.DisplayName;
            alarmControl.AllowSelection = allowSectionSelection;
            alarmControl.Section = section;
            if (!allowSectionSelection)
            {
                var dummyTime = section.TempOffTill;
                if (dummyTime.Ticks > DateTime.Now.Ticks)
                {
                    alarmControl.Color = "FF66CC";
                }
                else
                {
                    if (!section.AlarmStatus && !section.AlarmStatusR)
                    {
                        alarmControl.Color = "Green";
                    }
                    else if (!section.AlarmStatus && section.AlarmStatusR)
                    {
                        alarmControl.Color = "E5C131";
                    }
                    else if (section.AlarmStatus)
                    {
                        alarmControl.Color = "Red";
                    }
                }
            }
            else if (Session["AlarmFunction" + AlarmZone.EntryName].ToString().Equals(ALARM_TEST_SECTIONS))
            {
                alarmControl.Color = "224400";
            }
            else if (Session["AlarmFunction" + AlarmZone.EntryName].ToString().Equals(ALARM_TEMP_OFF_SECTIONS) || Session["AlarmFunction" + AlarmZone.EntryName].ToString().Equals(ALARM_TEMP_OFF_SECTIONS_STEP_2))
            {
                alarmControl.Color = "551a8b";
            }

            return alarmControl;
        }

        /// <summary>
        /// Only the first control in a column (count 0) gets no class; each later one gets the
        /// follow-on class.
        /// </summary>
        private static void AddCssClass(mobile_Assistants_AlarmZones_AlarmSectionControl alarmControl, int count)
        {
            alarmControl.CssClass = count > 0 ? "right-Section-Button" : "";
        }

        #endregion

        /// <summary>
        /// Refreshes the display panel on each tick, so the status computed again in Page_Load
        /// reaches the browser.
        /// </summary>
        protected void Timer_Tick(object sender, EventArgs e)
        {
            DisplayUpdatePanel.Update();
        }

        protected void DisplayAndRightSide_Update(object sender, EventArgs e)
        {
        }

        protected void Timer_Display(object sender, EventArgs e)
        {
            DisplayUpdatePanel.Update();
        }

        /// <summary>
        /// Returns to the zone list; the mode stored in Session for this zone stays until a later
        /// first load of this page clears it.
        /// </summary>
        protected void ButtonBack_OnClick(object sender, EventArgs e)
        {
            Response.Redirect("AlarmZones.aspx");
        }
    }
}
