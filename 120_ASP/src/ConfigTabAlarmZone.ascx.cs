/*
 * Runs a keypad-driven alarm zone panel. Page_Init builds one section control per zone section
 * into three placeholder columns, Page_load colors the status label and alarm button from the zone
 * status, and Page_PreRender writes the prompt for the pending function. The pending function, the
 * typed code and a new code are kept in session under keys ending in AlarmZone.EntryName, so each
 * zone in one session keeps its own state. Function buttons pick the pending function, and
 * ButtonOK_OnClick dispatches on it to check the code, move a multi-step flow forward or send a
 * command to the zone. ClearSession resets that state when a flow ends or a code is wrong.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.WebControls;
using ASP;
using HouseBaseData.Controls.AlarmZones;
using Resources;
using ScriptManager = System.Web.UI.ScriptManager;

public partial class Panels_Computer_Assistants_Alarm_ConfigTabAlarmZone : UserControl
    {
        /// <summary>
        /// Values stored in Session["AlarmFunction" + EntryName] to mark the function that the OK
        /// button will run; ButtonOK_OnClick, Page_PreRender and SetUpAlarmSectionControl all
        /// switch on these exact strings.
        /// </summary>
        private const string ALARM_ARM = "ArmAlarm";
        private const string ALARM_DISARM = "DisarmAlarm";
        private const string ALARM_DISABLE = "DisableAlarm";
        private const string ALARM_RAISE = "RaiseAlarm";
        private const string ALARM_TEST_SECTIONS = "TestSections";
        private const string ALARM_TEMP_OFF_SECTIONS = "TempOff";
        /// <summary>
        /// Temporary-off runs in two steps: the code is checked under TempOff, then the keypad
        /// entry is read as minutes under TempOff2.
        /// </summary>
        private const string ALARM_TEMP_OFF_SECTIONS_STEP_2 = "TempOff2";
        private const string ALARM_CONFIG = "Cfg";
        /// <summary>
        /// Code change runs in three steps: the old code, then the new code, then the new code
        /// again.
        /// </summary>
        private const string ALARM_CHANGE_CODE_STEP_1 = "ChangeCode";
        private const string ALARM_CHANGE_CODE_STEP_2 = "ChangeCodeNew";
        private const string ALARM_CHANGE_CODE_STEP_3 = "ChangeCode3";
        protected DefaultProfile Profile => (DefaultProfile) Context.Profile;

        protected global_asax ApplicationInstance => (global_asax)Context.ApplicationInstance;

        /// <summary>
        /// The zone this control shows. Every session key, label and command goes through it, so it
        /// must be assigned before Page_Init runs.
        /// </summary>
        public HBAlarmZone AlarmZone { get; set; }

        protected void Page_Init(object sender, EventArgs e)
        {
            SecurityHelper.CheckRight("AlarmZone_Show");

            // On the first load, or when Session["Clear"] holds "true" in any letter case, the
            // pending function and typed code are dropped so an unfinished flow does not carry
            // over. The flag is then set to null so the reset happens only once.
            if (!Page.IsPostBack || (Session["Clear"] != null && (Session["Clear"].ToString().ToLower() == "true")))
            {
                ClearSession();
                Session["Clear"] = null;
                Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "clear", "false");
            }

            // Each digit button calls a client function whose name includes the hidden field's
            // ClientID, passing the button's text, and returns false so the click stays in the
            // browser without a postback. The digits collect in HiddenFieldKeyPadEntry, which the
            // OK path later reads.
            Button1.OnClientClick = "addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(" + Button1.Text + "); return false";
            Button2.OnClientClick = "addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(" + Button2.Text + ");return false;";
            Button3.OnClientClick = "addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(" + Button3.Text + ");return false;";
            Button4.OnClientClick = "addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(" + Button4.Text + ");return false;";
            Button5.OnClientClick = "addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(" + Button5.Text + ");return false;";
            Button6.OnClientClick = "addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(" + Button6.Text + ");return false;";
            Button7.OnClientClick = "addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(" + Button7.Text + ");return false;";
            Button8.OnClientClick = "addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(" + Button8.Text + ");return false;";
            Button9.OnClientClick = "addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(" + Button9.Text + ");return false;";
            Button0.OnClientClick = "addKeyToHiddenfield" + HiddenFieldKeyPadEntry.ClientID + "(" + Button0.Text + ");return false;";

            // Tab and title both show the zone's DisplayName. The subtitle shows its EntryName,
            // which is also the session-key suffix.
            ConfigTabAlarm.Tab = AlarmZone.DisplayName;
            ConfigTabAlarm.Title = AlarmZone.DisplayName + " ";
            ConfigTabAlarm.Subtitle = Resource.CONFIG_ALARM_ALARM_ZONE + ": " + AlarmZone.EntryName;

            // Section controls can be selected only while a test or temporary-off flow is pending.
            // The same flag chooses their colors in SetUpAlarmSectionControl.
            var inTestMode = false;
            if (Session["AlarmFunction" +AlarmZone.EntryName] != null && (Session["AlarmFunction" + AlarmZone.EntryName].ToString().Equals(ALARM_TEMP_OFF_SECTIONS) || Session["AlarmFunction" + AlarmZone.EntryName].ToString().Equals(ALARM_TEMP_OFF_SECTIONS_STEP_2) || Session["AlarmFunction" + AlarmZone.EntryName].ToString().Equals(ALARM_TEST_SECTIONS)))
            {
                inTestMode = true;
            }

            var notConfiguredSection = new List<HBSection>();
            // Sections are ordered by column key and then by position value, so each column fills
            // in position order. For example, keys (2,5), (1,3) and (2,1) give column 1: (1,3),
            // then column 2: (2,1), (2,5).
            foreach (var section in AlarmZone.Sections.OrderBy(o => o.SectionPosition.Key).ThenBy(o => o.SectionPosition.Value))
            {
                var newAlarmControl = SetUpAlarmSectionControl(section, inTestMode);
                // A key of 0 or below, or above 3 (the default case), puts the section on a list
                // that is placed after all fixed sections.
                if (section.SectionPosition.Key > 0)
                {
                    switch (section.SectionPosition.Key)
                    {
                        case 1:
                            // The count is read before Add, so the first control in a column gets
                            // no CSS class and every later one gets the right-hand class.
                            AddCssClass(newAlarmControl, PlaceHolderSection1.Controls.Count);
                            PlaceHolderSection1.Controls.Add(newAlarmControl);
                            break;
                        case 2:
                            AddCssClass(newAlarmControl, PlaceHolderSection2.Controls.Count);
                            PlaceHolderSection2.Controls.Add(newAlarmControl);
                            break;
                        case 3:
                            AddCssClass(newAlarmControl, PlaceHolderSection3.Controls.Count);
                            PlaceHolderSection3.Controls.Add(newAlarmControl);
                            break;
                        default:
                            notConfiguredSection.Add(section);
                            break;
                    }
                }
                else
                {
                    notConfiguredSection.Add(section);
                }
            }

            // Each leftover section goes to the column that has the fewest controls at that
            // moment. Ties go to the lower column because the columns are tested in the order 1,
            // 2, 3. For example, counts 2,1,1 send it to column 2; the counts are then 2,2,1, so
            // the next one goes to column 3.
            foreach (var section in notConfiguredSection)
            {
                // The sorted list only supplies the smallest count. The column is found by
                // comparing that value with each live count.
                var columnsListLigthest = new List<int> { PlaceHolderSection1.Controls.Count, PlaceHolderSection2.Controls.Count, PlaceHolderSection3.Controls.Count };
                columnsListLigthest.Sort();
                // The control is built before its column is chosen, with the same test-mode flag
                // as the fixed sections.
                var newAlarmControl = SetUpAlarmSectionControl(section, inTestMode);
                if (columnsListLigthest.First() == PlaceHolderSection1.Controls.Count )
                {
                    AddCssClass(newAlarmControl, PlaceHolderSection1.Controls.Count);
                    PlaceHolderSection1.Controls.Add(newAlarmControl);

                }
                else if (columnsListLigthest.First() == PlaceHolderSection2.Controls.Count)
                {
                    AddCssClass(newAlarmControl, PlaceHolderSection2.Controls.Count);
                    PlaceHolderSection2.Controls.Add(newAlarmControl);

                }
                else if (columnsListLigthest.First() == PlaceHolderSection3.Controls.Count)
                {
                    AddCssClass(newAlarmControl, PlaceHolderSection3.Controls.Count);
                    PlaceHolderSection3.Controls.Add(newAlarmControl);
                }
            }
            
        }

        protected void Page_load(object sender, EventArgs e)
        {
            // The button is reset, made active for status "4" or "5", then reset again after the
            // label is built. The switch below therefore sets the button colors, while the Pressed
            // flags set in GetResourcedAlarmStatus stay.
            SetAlarmButtonInactive();
            if (AlarmZone.ZoneStatus == "4" || AlarmZone.ZoneStatus == "5")
            {
                SetAlarmButtonActive();
            }
            // Localized status text followed by any running countdown. For example, armed text
            // plus " ( 30s ) " while an arm timer reads 30.
            ZoneStatusLabel.Text = GetResourcedAlarmStatus() + CheckForActiveTimer();
            SetAlarmButtonInactive();
            // A status outside "0" to "5" leaves the label style untouched. Page_PreRender later
            // replaces this color with white whenever a function is pending.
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
        /// PreRender runs after the click handlers, so the prompt reflects any function that a
        /// handler set during this postback.
        /// </summary>
        protected void Page_PreRender(object sender, EventArgs e)
        {

            if (Session["AlarmFunction" +AlarmZone.EntryName] != null)
            {
                // Each case writes the prompt text and, for its own function button, sets Pressed.
                // The label text is written only while _updatedLabel is false; it is set true at
                // the end of this block.
                switch (Session["AlarmFunction" + AlarmZone.EntryName].ToString())
                {
                    case ALARM_CONFIG:
                        // DisplayCode copies the hidden field into the session code, so the label
                        // echoes the digits typed so far.
                        if (!_updatedLabel) ZoneStatusLabel.Text = DisplayCode();
                        ButtonConfig.Pressed = true;
                        ZoneStatusDescription.Text = Resource.CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM + " " + Resource.CONFIG_ALARM_MSG_INSERT_CODE_TO_CONFIGURE;
                        break;
                    case ALARM_CHANGE_CODE_STEP_1:
                        if (!_updatedLabel) ZoneStatusLabel.Text = Resource.CONFIG_ALARM_CODE_OLD_CODE +  ": " + GetCodeAsString();
                        ButtonChangeCode.Pressed = true;
                        ZoneStatusDescription.Text = Resource.CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM;
                        break;
                    case ALARM_CHANGE_CODE_STEP_2:
                        if (!_updatedLabel) ZoneStatusLabel.Text = Resource.CONFIG_ALARM_CODE_NEW_CODE + ": " + GetCodeAsString();
                        ButtonChangeCode.Pressed = true;
                        ZoneStatusDescription.Text = Resource.CONFIG_ALARM_MSG_INSERT_NEW_CODE;
                        break;
                    case ALARM_CHANGE_CODE_STEP_3:
                        if (!_updatedLabel) ZoneStatusLabel.Text = Resource.CONFIG_ALARM_CODE_CONFIRM_CODE + ": " + GetCodeAsString();
                        ButtonChangeCode.Pressed = true;
                        ZoneStatusDescription.Text = Resource.CONFIG_ALARM_MSG_INSERT_NEW_CODE_AGAIN;
                        break;
                    case ALARM_DISABLE:
                        if (!_updatedLabel) ZoneStatusLabel.Text = DisplayCode();
                        ZoneStatusDescription.Text = Resource.CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM + " " + Resource.CONFIG_ALARM_MSG_INSERT_CODE_TO_DIABLE;
                        break;
                    case ALARM_ARM:
                        // Arming a disarmed zone needs only OK. In any other state a code is asked
                        // for, which matches the branch in ButtonOK_OnClick.
                        if (AlarmZone.CurrentStatus == HBAlarmZone.AlarmStatus.Disarmed)
                        {
                            if (!_updatedLabel) ZoneStatusLabel.Text = Resource.CONFIG_ALARM_MSG_PRESS_OK_TO_ARM;
                            ZoneStatusDescription.Text = Resource.CONFIG_ALARM_MSG_PRESS_OK_TO_ARM;
                        }
                        else
                        {
                            if (!_updatedLabel) ZoneStatusLabel.Text = Resource.CONFIG_ALARM_CODE + ": " + GetCodeAsString();
                            ZoneStatusDescription.Text = Resource.CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM + " " + Resource.CONFIG_ALARM_MSG_INSERT_CODE_TO_ARM;
                        }
                        break;
                    case ALARM_DISARM:
                        if (!_updatedLabel) ZoneStatusLabel.Text = Resource.CONFIG_ALARM_CODE + ": " + GetCodeAsString();
                        ZoneStatusDescription.Text = Resource.CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM + " " + Resource.CONFIG_ALARM_MSG_INSERT_CODE_TO_DISARM;
                        break;
                    case ALARM_RAISE:
                        if (!_updatedLabel) ZoneStatusLabel.Text = Resource.CONFIG_ALARM_MSG_PRESS_OK_TO_RAISE_ALARM;
                        ZoneStatusDescription.Text = Resource.CONFIG_ALARM_MSG_PRESS_OK_TO_RAISE_ALARM;
                        break;
                    // Test mode always overwrites the label, with no _updatedLabel guard. The
                    // second description assignment is the one that is rendered.
                    case ALARM_TEST_SECTIONS:
                        ButtonTest.Pressed = true;
                        ZoneStatusDescription.Text = Resource.CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM;
                        ZoneStatusLabel.Text = Resource.CONFIG_ALARM_TEST_ACTIVE;
                        ZoneStatusDescription.Text = Resource.CONFIG_ALARM_MSG_SELECT_SECTIONS_TO_TEST;
                        break;
                    case ALARM_TEMP_OFF_SECTIONS:
                        ButtonTempOff.Pressed = true;
                        if (!_updatedLabel) ZoneStatusLabel.Text = DisplayCode();
                        ZoneStatusDescription.Text = Resource.CONFIG_ALARM_MSG_INSERT_CODE_AND_CONFIRM;
                        break;
                    case ALARM_TEMP_OFF_SECTIONS_STEP_2:
                        ButtonTempOff.Pressed = true;
                        // In step 2 the keypad entry is the number of minutes, shown after the
                        // time prompt.
                        if (!_updatedLabel) ZoneStatusLabel.Text = Resource.CONFIG_ALARM_TIME_INSERT + " " + GetCodeAsString();
                        ZoneStatusDescription.Text = Resource.CONFIG_ALARM_MSG_SELECT_SECTIONS_TO_TEMP_DISABLE;
                        break;
                }
                // Any pending function forces a white label, replacing the status color that
                // Page_load set.
                ZoneStatusLabel.Attributes["style"] = "color : white";
                _updatedLabel = true;
            }
        }

        /// <summary>
        /// Alarm button drawn in its active colors. UpdateSymbolUrl is called after SymbolColor is
        /// assigned.
        /// </summary>
        private void SetAlarmButtonActive()
        {
            ButtonAlarm.SymbolColor = "white";
            ButtonAlarm.Color = "red";
            ButtonAlarm.TextColor = "white";
            ButtonAlarm.UpdateSymbolUrl();
        }

        /// <summary>
        /// The inactive look. Page_load and GetResourcedAlarmStatus call it to reset the button
        /// before deciding whether it becomes active.
        /// </summary>
        private void SetAlarmButtonInactive()
        {
            ButtonAlarm.SymbolColor = "red";
            ButtonAlarm.Color = "4F5D65";
            ButtonAlarm.TextColor = "red";
            ButtonAlarm.UpdateSymbolUrl();
        }

        /// <summary>
        /// Server-side digit handlers append to the session code. Concatenating with a null session
        /// value yields just the digit, so null then "7" then "8" gives "78". GetCodeAsString and
        /// CheckCode later overwrite this value from the hidden field.
        /// </summary>
        protected void Button7_OnClick(object sender, EventArgs e)
        {
            Session["Code" +AlarmZone.EntryName] = Session["Code" + AlarmZone.EntryName] + "7";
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
        /// Cancel: drops the pending function and typed code, refreshes the three update panels,
        /// and queues a postback of the right-hand panel.
        /// </summary>
        protected void ButtonX_OnClick(object sender, EventArgs e)
        {
            ClearAndUpdate();
            UpdateRightHandSide();
        }

        protected void ButtonOK_OnClick(object sender, EventArgs e)
        {
            // With no pending function, OK does nothing, not even the refresh postback at the end.
            if (Session["AlarmFunction" + AlarmZone.EntryName] == null) return;
            switch (Session["AlarmFunction" + AlarmZone.EntryName].ToString())
            {
                case ALARM_CONFIG:
                    ValidateAndRedirectToCfg();
                    break;
                case ALARM_CHANGE_CODE_STEP_1:
                    ValidateAndSetStep2CodeChange();
                    break;
                case ALARM_CHANGE_CODE_STEP_2:
                    ValidateAndSetStep3CodeChange();
                    break;
                case ALARM_CHANGE_CODE_STEP_3:
                    AlarmChangeValidateAndSet();
                    break;
                case ALARM_TEMP_OFF_SECTIONS:
                    ValidateTempOffStep1();
                    break;
                case ALARM_TEMP_OFF_SECTIONS_STEP_2:
                    ValidateAndSetTempOff();
                    break;
                case ALARM_TEST_SECTIONS:
                    ZoneStatusLabel.Text = Resource.CONFIG_ALARM_TEST_ACTIVE;
                    TestAlarm();
                    ClearSession();
                    break;
                case ALARM_ARM:
                    if (AlarmZone.CurrentStatus == HBAlarmZone.AlarmStatus.Disarmed)
                    {
                        SetCommand("Activate");
                    }
                    else
                    {
                        CheckCodeAndSetCommand("Activate");
                    }
                    break;
                case ALARM_DISARM:
                    CheckCodeAndSetCommand("Deactivate");
                    break;
                case ALARM_RAISE:
                    SetCommand("RiseAlarm");
                    break;
                case ALARM_DISABLE:
                    CheckCodeAndSetCommand("AlarmOff");
                    break;
                    
            }

            // After any dispatched function, a postback of the whole alarm panel is queued 100 ms
            // later so the new zone state is shown.
            UpdateWholeAlarm();
            
        }

        /// <summary>
        /// On a correct code, redirects to the zone's configuration page. The URL-encoded zone path
        /// is passed both as the target and inside the back-address parameter.
        /// </summary>
        private void ValidateAndRedirectToCfg()
        {
            // CheckCode(true) first copies the hidden-field entry into the session code.
            if (CheckCode(true))
                Response.Redirect("ConfigAlarmZone.aspx?AlarmZone=" + Visi2Helper.UrlEncode(AlarmZone.HouseBasePath) + "&BackAds=ConfigAlarms.aspx?AlarmZone=" + Visi2Helper.UrlEncode(AlarmZone.HouseBasePath));
            else
            {
                ClearSession();
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode( Resource.CONFIG_ALARM_MSG_ERROR_WRONG_CODE) + "');", true);
            }
        }

        /// <summary>
        /// On a correct old code, the flow moves to step 2 and the code, the new code and the
        /// hidden field are all emptied so the new code is typed from scratch. A wrong code ends
        /// the flow and shows the wrong-code alert.
        /// </summary>
        private void ValidateAndSetStep2CodeChange()
        {
            
            if (CheckCode(true))
            {
                Session["AlarmFunction" + AlarmZone.EntryName] = ALARM_CHANGE_CODE_STEP_2;
                Session["Code" + AlarmZone.EntryName] = null;
                Session["CodeNew" + AlarmZone.EntryName] = null;
                HiddenFieldKeyPadEntry.Value = "";
                _updatedLabel = false;
            }
            else
            {
                ClearSession();
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_ALARM_MSG_ERROR_WRONG_CODE) + "');", true);
            }
        }

        private void ValidateAndSetStep3CodeChange()
        {
            // The entry typed in step 2 is stored as the new code as it is, and the keypad is
            // emptied for the repeat entry.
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
        /// Step 3 compares the repeated entry with the code stored in step 2. On a match, AccessKey
        /// is set to SecurityHelper.HashPassword of that code, or to an empty string when it is
        /// blank or whitespace. Either way the flow ends and a localized alert reports the result.
        /// </summary>
        private void AlarmChangeValidateAndSet()
        {

            Session["Code" + AlarmZone.EntryName] = HiddenFieldKeyPadEntry.Value;
            var newCode = Session["CodeNew" + AlarmZone.EntryName].ToString();
            var step2Code = Session["Code" + AlarmZone.EntryName].ToString();
            if (Session["CodeNew" + AlarmZone.EntryName].ToString() == Session["Code" + AlarmZone.EntryName].ToString())
            {
                // For example, "1234" typed twice stores the hash of "1234", while two empty
                // entries store String.Empty.
                AlarmZone.AccessKey = (!String.IsNullOrWhiteSpace(Session["CodeNew" + AlarmZone.EntryName].ToString())) ? SecurityHelper.HashPassword(Session["CodeNew" + AlarmZone.EntryName].ToString()) : String.Empty;
                ClearSession();
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_ALARM_CODE_CHANGED) + "');", true);
            }
            else
            {
                ClearSession();
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_ALARM_CODE_CHANGED_NOT_CHANGED) + "');", true);
            }
        }

        /// <summary>
        /// A correct code moves to step 2 and empties only the hidden field, so minutes are typed
        /// into an empty keypad. A wrong code ends the flow.
        /// </summary>
        private void ValidateTempOffStep1()
        {
            if (CheckCode(true))
            {
                HiddenFieldKeyPadEntry.Value = "";
                Session["AlarmFunction" + AlarmZone.EntryName] = ALARM_TEMP_OFF_SECTIONS_STEP_2;
            }
            else
            {
                ClearSession();
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_ALARM_MSG_ERROR_WRONG_CODE) + "');", true);
            }
        }

        private void ValidateAndSetTempOff()
        {
            // The entry must parse as an int. For example, "15" gives 15 minutes, while "" or "1a"
            // shows the insert-time alert. Either alert leaves the flow at step 2 so the user can
            // correct the entry.
            Session["TimeOff" + AlarmZone.EntryName] = HiddenFieldKeyPadEntry.Value;

            int minutes;
            if (Session["TimeOff" + AlarmZone.EntryName] != null && Int32.TryParse(Session["TimeOff" + AlarmZone.EntryName].ToString(), out minutes))
            {
                // With no section selected nothing is switched off, and the user is asked to
                // select one.
                if (CheckAtLeastOneSectionSelected())
                {
                    TempOff();
                }
                else
                {
                    ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_ALARM_CODE_MSG_PLEASE_SELECT_ATLEAST_ONE_SECTION) + "');", true);
                }
            }
            else
            {
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_ALARM_CODE_MSG_PLEASE_INSERT_TIME) + "');", true);
            }
        }


        /// <summary>
        /// Every selected section in the three columns gets TempOffTill set to now plus the entered
        /// minutes. For example, "30" at 10:00 gives 10:30, and a later render colors that section
        /// as temporarily off. Each child is cast to the section control type, which holds because
        /// Page_Init adds only those controls to the placeholders.
        /// </summary>
        private void TempOff()
        {
            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection1.Controls)
            {
                if (controlPanel.GetSelectedStatus())
                {
                    // The minutes are parsed again from the hidden field through GetCodeAsString.
                    // ValidateAndSetTempOff has already confirmed that the value parses.
                    controlPanel.Section.TempOffTill = DateTime.Now.AddMinutes(Int32.Parse(GetCodeAsString()));
                }
            }

            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection2.Controls)
            {
                if (controlPanel.GetSelectedStatus())
                {
                    controlPanel.Section.TempOffTill = DateTime.Now.AddMinutes(Int32.Parse(GetCodeAsString()));
                }
            }

            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection3.Controls)
            {
                if (controlPanel.GetSelectedStatus())
                {
                    controlPanel.Section.TempOffTill = DateTime.Now.AddMinutes(Int32.Parse(GetCodeAsString()));
                }
            }

            // Ends the flow and refreshes the panels once all columns are processed.
            ClearAndUpdate();
        }

        /// <summary>
        /// Returns true at the first selected control, checking the columns in the order 1, 2, 3.
        /// </summary>
        private bool CheckAtLeastOneSectionSelected()
        {
            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection1.Controls)
            {
                if (controlPanel.GetSelectedStatus()) return true;
            }

            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection2.Controls)
            {
                if (controlPanel.GetSelectedStatus()) return true;
            }

            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection3.Controls)
            {
                if (controlPanel.GetSelectedStatus()) return true;
            }

            return false;
        }


        /// <summary>
        /// Clears every selection, then toggles. Pressing the button while TempOff step 1 is
        /// pending cancels the flow; in any other state, including step 2, a fresh step 1 starts
        /// with no typed code. The right-hand panel is then posted back.
        /// </summary>
        protected void ButtonTempOff_OnClick(object sender, EventArgs e)
        {
            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection1.Controls)
            {
                controlPanel.IsSelected = false;
            }

            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection2.Controls)
            {
                controlPanel.IsSelected = false;
            }

            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection3.Controls)
            {
                controlPanel.IsSelected = false;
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

            UpdateRightHandSide();
        }

        /// <summary>
        /// Preselects exactly the sections whose AlarmStatus is true, so the selection starts from
        /// the current alarm state. It then toggles test mode the same way the temporary-off button
        /// toggles its flow.
        /// </summary>
        protected void ButtonTest_OnClick(object sender, EventArgs e)
        {
            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection1.Controls)
            {
                controlPanel.IsSelected = controlPanel.Section.AlarmStatus;
            }

            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection2.Controls)
            {
                controlPanel.IsSelected = controlPanel.Section.AlarmStatus;
            }

            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection3.Controls)
            {
                controlPanel.IsSelected = controlPanel.Section.AlarmStatus;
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
        /// Applies the test selection to every section control in all three columns.
        /// </summary>
        private void TestAlarm()
        {
            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection1.Controls)
            {
                CheckTestAlarm(controlPanel);
            }

            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection2.Controls)
            {
                CheckTestAlarm(controlPanel);
            }

            foreach (Panels_Computer_Assistants_Alarm_AlarmSectionControl controlPanel in PlaceHolderSection3.Controls)
            {
                CheckTestAlarm(controlPanel);
            }
        }

        /// <summary>
        /// Makes each section's alarm state follow its selection. A selected section that is not
        /// alarmed gets AlarmSet "1", an unselected section that is alarmed gets AlarmReset "1",
        /// and a section whose state already matches is left alone.
        /// </summary>
        private static void CheckTestAlarm(Panels_Computer_Assistants_Alarm_AlarmSectionControl alarmSection)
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
        /// The disable function is started only when ZoneStatus parses as a number above 1. For
        /// "0", "1" or non-numeric text, nothing changes.
        /// </summary>
        protected void ButtonAlarmOff_OnClick(object sender, EventArgs e)
        {
            _updatedLabel = false;
            int status;
            if (int.TryParse(AlarmZone.ZoneStatus, out status) && status > 1)
            {
                ClearSession();
                Session["AlarmFunction" + AlarmZone.EntryName] = ALARM_DISABLE;
            }
        }

        protected void ButtonAlarm_OnClick(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Arming and disarming start from a cleared state, so no digits from an earlier flow count
        /// toward the code.
        /// </summary>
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
        /// CheckCode() uses its default of true, so the code is read fresh from the hidden field.
        /// On a correct code the command string is assigned to the zone; on a wrong code the flow
        /// ends with an alert.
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
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_ALARM_MSG_ERROR_WRONG_CODE) + "');", true);
            }
        }

        /// <summary>
        /// Sends the command without any code check; the arm-from-disarmed and raise-alarm paths
        /// use this.
        /// </summary>
        private void SetCommand(string command)
        {
            AlarmZone.Command = command;
            ClearAndUpdate();
        }

        /// <summary>
        /// Queues a client postback of the right-hand update panel. It uses the same "manual" key
        /// as UpdateWholeAlarm, and ScriptManager keeps only the first script registered under one
        /// type and key in a request.
        /// </summary>
        private void UpdateRightHandSide()
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "manual", "__doPostBack('" + UpdatePanelRightSide.ClientID + "', '');if(console)console.log('updating(Right Only)!');", true);
        }
        /// <summary>
        /// Same postback for the whole alarm panel, delayed by the given milliseconds (100 by
        /// default) through setTimeout.
        /// </summary>
        private void UpdateWholeAlarm(int delay = 100)
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "manual", "setTimeout(function(){__doPostBack('" + ConfigTabAlarm.UpdatePanel.ClientID + "', '');},"+delay+");", true);
        }

        /// <summary>
        /// Copies the hidden-field entry into the session code and returns it, or an empty string
        /// when the session value is null. Every call therefore resyncs the session from the
        /// keypad.
        /// </summary>
        private string GetCodeAsString()
        {
            Session["Code" + AlarmZone.EntryName] = HiddenFieldKeyPadEntry.Value;
            return (Session["Code" + AlarmZone.EntryName] != null) ? Session["Code" + AlarmZone.EntryName].ToString() : String.Empty;
        }

        /// <summary>
        /// Prompt text followed by the typed code. An entry longer than 17 characters sets the
        /// label style to top:0px.
        /// </summary>
        private string DisplayCode()
        {
            var returnValue = Resource.CONFIG_ALARM_CODE + ": " + GetCodeAsString();
            if (GetCodeAsString().Length > 17) ZoneStatusLabel.Attributes["style"] = "top:0px;";
            return returnValue;
        }

        /// <summary>
        /// The session code is compared with the zone's AccessKeyPath through
        /// SecurityHelper.ComparePasswords. A null session code returns false without any
        /// comparison.
        /// </summary>
        private bool CheckCode(bool overwriteFromHiddenfield = true)
        {
            if (overwriteFromHiddenfield) Session["Code" + AlarmZone.EntryName] = HiddenFieldKeyPadEntry.Value;
            return (Session["Code" + AlarmZone.EntryName] != null) ? SecurityHelper.ComparePasswords(AlarmZone.AccessKeyPath, Session["Code" + AlarmZone.EntryName].ToString()) : false;
        }

        /// <summary>
        /// Maps ZoneStatusTxt, compared in lower case, to a localized label and marks the matching
        /// function button as pressed. Text outside the five listed cases returns an empty string
        /// and only resets the alarm button.
        /// </summary>
        private string GetResourcedAlarmStatus()
        {
            SetAlarmButtonInactive();
            switch (AlarmZone.ZoneStatusTxt.ToLower())
            {
                case "alarm":
                    ButtonAlarm.Pressed = true;
                    ButtonAlarm.UpdateSymbolUrl();
                    return Resource.CONFIG_ALARM;
                case "alarm aus":
                    ButtonAlarm.Pressed = true;
                    ButtonAlarm.UpdateSymbolUrl();
                    return Resource.CONFIG_ALARM_DISPLAY_ALARM_OFF;
                case "scharf":
                    ButtonArmed.Pressed = true;
                    ButtonAlarm.UpdateSymbolUrl();
                    return Resource.CONFIG_ALARM_DISPLAY_ALARM_ARMED;
                case "voralarm":
                    SetAlarmButtonActive();
                    return Resource.CONFIG_ALARM_DISPLAY_ALARM_PRE;
                case "aus":
                    ButtonDisarm.Pressed = true;
                    SetAlarmButtonActive();
                    return Resource.CONFIG_ALARM_DISPLAY_ALARM_TURNED_OFF;
            }
            return "";
        }

        /// <summary>
        /// Reports the first running timer, checked in this order: time to alarm off, time to
        /// alarm, time to arm. A value is skipped when it is blank or exactly "0"; for example,
        /// "12" gives " ( 12s ) ". With no running timer the result is an empty string.
        /// </summary>
        private string CheckForActiveTimer()
        {
            string returnValue = "";
            var varAlarmOff = AlarmZone.ReadText("ActTimeToAlarmOff");
            if (!string.IsNullOrWhiteSpace(varAlarmOff) && varAlarmOff != "0")
            {
                return " ( " + varAlarmOff + "s ) ";
            }

            var varAlarm = AlarmZone.ReadText("ActTimeToAlarm");
            if (!string.IsNullOrWhiteSpace(varAlarm) && varAlarm != "0")
            {
                return " ( " + varAlarm + "s ) ";
            }

            var varAlarmArm = AlarmZone.ReadText("ActTimeToAlarmArm");
            if (!string.IsNullOrWhiteSpace(varAlarmArm) && varAlarmArm != "0")
            {
                returnValue = " ( " + varAlarmArm + "s ) ";
            }

            return returnValue;
        }

        /// <summary>
        /// Resets the per-zone function, code and new code, the keypad field and the prompt. The
        /// TimeOff key and the Clear flag are not touched.
        /// </summary>
        private void ClearSession()
        {
            Session["AlarmFunction" +AlarmZone.EntryName] = null;
            Session["Code" + AlarmZone.EntryName] = null;
            Session["CodeNew" + AlarmZone.EntryName] = null;
            HiddenFieldKeyPadEntry.Value = "";
            ZoneStatusDescription.Text = "";
        }

        /// <summary>
        /// Ends the flow and forces the three update panels to re-render in this async postback.
        /// </summary>
        private void ClearAndUpdate()
        {
            ClearSession();
            ConfigTabAlarm.UpdatePanel.Update();
            DisplayUpdatePanel.Update();
            UpdatePanelRightSide.Update();
        }

        /// <summary>
        /// Loads a fresh section control from the .ascx file. Page_Init does this on every request,
        /// so the controls exist again before their events and state are processed.
        /// </summary>
        private Panels_Computer_Assistants_Alarm_AlarmSectionControl SetUpAlarmSectionControl(HBSection section, bool allowSectionSelection)
        {
            var newAlarmControl = (Panels_Computer_Assistants_Alarm_AlarmSectionControl)LoadControl("AlarmSectionControl.ascx");
            newAlarmControl.Text = section.DisplayName;
            newAlarmControl.AllowSelection = allowSectionSelection;
            newAlarmControl.Section = section;
            // When selection is off, color is chosen by priority: a TempOffTill still in the
            // future wins, then AlarmStatus and AlarmStatusR decide. For example, AlarmStatus
            // false with AlarmStatusR true gives the third color.
            if (!allowSectionSelection)
            {
                if (section.TempOffTill.Ticks > DateTime.Now.Ticks)
                { newAlarmControl.Color = "FF66CC"; }
                else if (section.AlarmStatus == false && section.AlarmStatusR == false)
                {
                    newAlarmControl.Color = "Green";
                }
                else if (section.AlarmStatus == false && section.AlarmStatusR == true)
                {
                    newAlarmControl.Color = "E5C131";
                }
                else if (section.AlarmStatus == true)
                {
                    newAlarmControl.Color = "Red";
                }


            }
            else if (Session["AlarmFunction" + AlarmZone.EntryName].ToString().Equals(ALARM_TEST_SECTIONS))
            {
                // When selection is on, the color comes from the pending function: one color for
                // test mode and another for either temporary-off step.
                newAlarmControl.Color = "224400";
            }
            else if (Session["AlarmFunction" + AlarmZone.EntryName].ToString().Equals(ALARM_TEMP_OFF_SECTIONS) || Session["AlarmFunction" + AlarmZone.EntryName].ToString().Equals(ALARM_TEMP_OFF_SECTIONS_STEP_2))
            {
                newAlarmControl.Color = "551a8b";
            }
            return newAlarmControl;
        }

        /// <summary>
        /// Makes Page_PreRender write the label text only once. Handlers set it false when a new
        /// function or step begins.
        /// </summary>
        private bool _updatedLabel;

        /// <summary>
        /// A count of 0 means the control is first in its column and gets no class; any later
        /// control gets the right-hand class.
        /// </summary>
        private static void AddCssClass(Panels_Computer_Assistants_Alarm_AlarmSectionControl alarmControl, int count)
        {
            alarmControl.CssClass = count > 0 ? "right-Section-Button" : "";
        }

        /// <summary>
        /// Each timer tick re-renders only the display panel, which refreshes the status text and
        /// countdown.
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

    }
