/*
 * Lets the user edit one time switch, named in the query string: its description, the from/to date
 * range, an index, weekdays and a list of on/off time entries. Page_Init loads the switch on every
 * request and fills the inputs only on the first one. Page_Load rebuilds the dynamic TimeControl
 * entries so their IDs match across postbacks. ViewState holds the count of added entries and a
 * ";"-joined list of deleted IDs, and rebuilding skips those IDs. Save, run from the master page's
 * save event, writes the inputs back into the switch.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using Resources;

public partial class Panels_Computer_Assistants_TimeSwitch_ConfigTimeSwitch : Visi2PageBase
{
    /// <summary>
    /// Built anew from the query string on each request and stays null when the parameter is
    /// missing, which Page_Load checks for.
    /// </summary>
    private HBTimeSwitch _timeSwitch;
    private HBNode _visiNode;

    #region Properties

    /// <summary>
    /// Count of entries added with the new-entry button; CreateControls rebuilds IDs ControlID_0 to
    /// ControlID_(count-1) from it on each postback.
    /// </summary>
    protected int NumberOfControls
    {
        get
        {
            if (ViewState["NumControls"] == null)
            {
                ViewState["NumControls"] = 0;
            }

            return (int)ViewState["NumControls"];
        }
        set
        {
            ViewState["NumControls"] = value;
        }
    }

    #endregion

    /// <summary>
    /// Appends the ID to a ";"-separated ViewState string, for example
    /// ";ControlID_1;ControlID_Line0", so later rebuilds leave that control out.
    /// </summary>
    private void AddDeletedId(string id)
    {
        if (ViewState["DeletedIds"] == null)
        {
            ViewState["DeletedIds"] = string.Empty;
        }

        var deletedIds = (string)ViewState["DeletedIds"];
        deletedIds = deletedIds + ";" + id;
        ViewState["DeletedIds"] = deletedIds;
    }

    /// <summary>
    /// Compares whole items after splitting, so "ControlID_1" does not match a stored
    /// "ControlID_10".
    /// </summary>
    private bool IsIdDeleted(string id)
    {
        if (ViewState["DeletedIds"] == null)
        {
            ViewState["DeletedIds"] = string.Empty;
        }

        var deletedIds = ((string)ViewState["DeletedIds"]).Split(';');
        return deletedIds.Any(deletedId => deletedId == id);
    }

    #region Page Events

    protected void Page_Init(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("TimeSwitch_Prg");

        Master.SaveClicked += MasterOnSaveClicked;

        // Appended to any existing client script; returning false stops the click itself from
        // submitting the form.
        ButtonDeleteTimeSwitch.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.MSG_CONFIRM_DELETE_TIMESWITCH) + "'); return false;";

        ButtonAlways.PressColor = GlobalParameters.DefaultGreenColorAsHex;
        ButtonAlways.PressTextColor = "ffffff";

        if (!string.IsNullOrWhiteSpace(Request.QueryString["TimeSwitch"]))
        {
            _timeSwitch = new HBTimeSwitch(Visi2Helper.UrlDecode(Request.QueryString["TimeSwitch"]));

            URL_TextBox.Text = Request.RawUrl + "&Standalone=false";
        }
        else
        {
            // Without a time switch the rest of init is skipped and _timeSwitch stays null.
            ConfigTabTimeSwitch.Tab = "TimeSwitch path not given";
            return;
        }

        // Only the first request fills the inputs, so a postback does not overwrite what the user
        // posted.
        if (!IsPostBack)
        {
            TextBoxDescription.Text = this._timeSwitch.Description;
            ConfigTabTimeSwitch.Title = Resource.BUTTON_EDIT + ": " + TextBoxDescription.Text;

            // A FromDayOfYear of 0 is treated as the start of the year.
            if (this._timeSwitch.FromDayOfYear == 0)
            {
                SetDropdownToValue(DayFrom, "01");
                SetDropdownToValue(MonthFrom, "01");
            }
            else
            {
                // The formatted date is split on '.' with the day at index 0 and the month at
                // index 1. The month is selected first and the day list adjusted before the day is
                // chosen, because day 29 to 31 may not be in the list until AdjustDayFor adds it.
                var helpDaysFrom = _timeSwitch.FormatedDateFromDayOfYear().Split('.');

                SetDropdownToValue(MonthFrom, helpDaysFrom[1]);
                AdjustDayFor(DayFrom, int.Parse(helpDaysFrom[1]));
                SetDropdownToValue(DayFrom, helpDaysFrom[0]);
            }

            // A ToDayOfYear of 999 is treated as the end of the year.
            if (this._timeSwitch.ToDayOfYear == 999)
            {
                SetDropdownToValue(DayTo, "31");
                SetDropdownToValue(MonthTo, "12");
            }
            else
            {
                var helpDaysTo = _timeSwitch.FormatedDateToDayOfYear().Split('.');

                SetDropdownToValue(MonthTo, helpDaysTo[1]);
                AdjustDayFor(DayTo, int.Parse(helpDaysTo[1]));
                SetDropdownToValue(DayTo, helpDaysTo[0]);
            }

            // An index of 0 leaves the text box empty.
            if (this._timeSwitch.Index != 0)
            {
                textBoxIndex.Text = this._timeSwitch.Index.ToString();
            }

            Week.SelectedDays = _timeSwitch.Days;
        }

        _visiNode = _timeSwitch.GetSubNode("VisiFiles");

        TimeAssistant.HelperNode = _timeSwitch.GetSubNode("VisiFiles");
        TimeAssistant.TimeSwitch = _timeSwitch;
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Nothing to rebuild when init found no time switch.
        if (_timeSwitch == null) return;

        // Stored entries come first, then the ones added on earlier postbacks, so the placeholder
        // order matches that of the previous request.
        UpdateTimes();
        CreateControls();

        // Mono writes an update panel nested in the tab's panel (the entries, dates, assistant) into
        // the tab's output, which an asynchronous postback sends only when the tab's panel is updated.
        if (ScriptManager.GetCurrent(Page).IsInAsyncPostBack)
        {
            ConfigTabTimeSwitch.UpdatePanel.Update();
        }
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        // Lights the always button whenever the dropdowns show 01.01 to 31.12, whether the user
        // chose those dates or pressed the button.
        if (DayFrom.SelectedValue == "01" && MonthFrom.SelectedValue == "01" && DayTo.SelectedValue == "31" && MonthTo.SelectedValue == "12")
        {
            ButtonAlways.Pressed = true;
        }
        else
        {
            ButtonAlways.Pressed = false;
        }
    }

    private void MasterOnSaveClicked(object sender, System.EventArgs eventArgs)
    {
        Save();
    }

    protected void NewEntryClicked(object sender, EventArgs e)
    {
        var timeControl = (Panels_Computer_Assistants_TimeSwitch_TimeControl)LoadControl("~/Panels/Computer/Assistants/TimeSwitch/TimeControl.ascx");
        timeControl.Time = new HBTimeSwitch.Time()
        {
            TimeOff = "00:00",
            TimeOn = "00:00"
        };

        // The ID uses the count before the increment; with a count of 2 the new control is
        // ControlID_2 and the count becomes 3, so the next request's CreateControls recreates it.
        timeControl.ID = "ControlID_" + NumberOfControls;
        timeControl.DeleteClicked += TimeEntry_DeleteClicked;

        PlaceHolderEntries.Controls.Add(timeControl);

        NumberOfControls++;

        // Refreshes only the entries panel in this asynchronous postback.
        UpdatePanelEntries.UpdateMode = UpdatePanelUpdateMode.Conditional;
        UpdatePanelEntries.Update();

        UpdateEntriesHeaderAndFooter();
    }

    protected void ButtonAlways_OnClick(object sender, EventArgs e)
    {
        SetDropdownToValue(MonthFrom, "01");
        // Each month is set before its day list is adjusted and its day chosen, so day 31 exists
        // when it is selected.
        AdjustDayFor(DayFrom, 1);
        SetDropdownToValue(DayFrom, "01");
        SetDropdownToValue(MonthTo, "12");
        AdjustDayFor(DayTo, 12);
        SetDropdownToValue(DayTo, "31");
    }

    private void TimeEntry_DeleteClicked(object sender, EventArgs e)
    {
        var timeControls = (Panels_Computer_Assistants_TimeSwitch_TimeControl)sender;
        // The ID is recorded before the control is removed, so the next request's rebuild skips it
        // too.
        AddDeletedId(timeControls.ID);

        foreach (Panels_Computer_Assistants_TimeSwitch_TimeControl control in PlaceHolderEntries.Controls)
        {
            if (control.ID != timeControls.ID) continue;

            PlaceHolderEntries.Controls.Remove(control);
            break;
        }

        UpdateEntriesHeaderAndFooter();
    }

    protected void DeleteAllEntriesClicked(object sender, EventArgs e)
    {
        foreach (Panels_Computer_Assistants_TimeSwitch_TimeControl control in PlaceHolderEntries.Controls)
        {
            // Every current ID is recorded so neither stored nor added entries come back on the
            // next request.
            AddDeletedId(control.ID);
        }

        PlaceHolderEntries.Controls.Clear();

        UpdateEntriesHeaderAndFooter();
    }

    protected void ButtonDeleteTimeSwitch_OnClick(object sender, EventArgs e)
    {
        try
        {
            _timeSwitch.Delete();

            Response.Redirect("/Visi2/Panels/Computer/Assistants/TimeSwitch/TimeSwitch.aspx");
        }
        catch
        {

            // When deletion fails, an alert with the URL-encoded message is registered and the
            // page stays open.
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_TIMESWITCH_MSG_ERR_CANNOT_DELETE) + "');", true);
        }
    }

    protected void ChangedMonthFrom(object sender, EventArgs e)
    {
        var monthDropDown = (DropDownList)sender;
        AdjustDayFor(DayFrom, int.Parse(monthDropDown.SelectedValue));
    }

    protected void ChangedMonthTo(object sender, EventArgs e)
    {
        var monthDropDown = (DropDownList)sender;
        AdjustDayFor(DayTo, int.Parse(monthDropDown.SelectedValue));
    }

    #endregion

    #region PrivateMethods

    private void Save()
    {
        this._timeSwitch.Description = TextBoxDescription.Text;

        // The dropdowns are turned into a day of the year using the non-leap year 2019; 1 March
        // gives 60 and 31 December gives 365.
        DateTime dateFrom = new DateTime(2019, int.Parse(MonthFrom.SelectedValue), int.Parse(DayFrom.SelectedValue));
        DateTime dateTo = new DateTime(2019, int.Parse(MonthTo.SelectedValue), int.Parse(DayTo.SelectedValue));

        if (dateFrom.Date.DayOfYear == 1 && dateTo.Date.DayOfYear > 365)
        {
            this._timeSwitch.FromDayOfYear = 0;
            this._timeSwitch.ToDayOfYear = 999;
        }
        else
        {
            this._timeSwitch.FromDayOfYear = dateFrom.Date.DayOfYear;
            this._timeSwitch.ToDayOfYear = dateTo.Date.DayOfYear;
        }

        int indexJahresschaltung;
        // A blank or non-numeric index leaves the switch's current index as it is.
        if (int.TryParse(textBoxIndex.Text, out indexJahresschaltung))
        {
            _timeSwitch.Index = indexJahresschaltung;
        }

        var days = Week.Save();
        _timeSwitch.Days = days;

        _timeSwitch.ClearTimes();
        var newTimes = new List<HBTimeSwitch.Time>();

        // Each TimeControl's Save yields a pair with the on time as Key and the off time as Value.
        // The pair is added unless an entry in _timeSwitch.Times, as it stands after ClearTimes,
        // matches both times.
        foreach (var control in PlaceHolderEntries.Controls)
        {
            if (control is Panels_Computer_Assistants_TimeSwitch_TimeControl)
            {
                var newEntry = false;

                var timeToCheck = ((Panels_Computer_Assistants_TimeSwitch_TimeControl)control).Save();

                bool TimePairing(HBTimeSwitch.Time time)
                {
                    return time.TimeOn == timeToCheck.Key && time.TimeOff == timeToCheck.Value;
                }

                foreach (var existing in _timeSwitch.Times.Where(TimePairing))
                {
                    newEntry = true;
                }

                if (!newEntry)
                {
                    newTimes.Add(new HBTimeSwitch.Time
                    {
                        TimeOn = timeToCheck.Key,
                        TimeOff = timeToCheck.Value
                    });
                }
            }
        }

        // The collected list replaces the switch's times as a whole.
        _timeSwitch.Times = newTimes;
    }

    /// <summary>
    /// Strips "%" and scales a percentage onto 0 to 255. For "50%", 50 times 2.55f
    /// (2.549999952316284 as a double) is about 127.4999976, which rounds to 127, or 128 with
    /// inverse. Text that does not parse gives "0", and the number is parsed with the current
    /// culture.
    /// </summary>
    private static string ParseShutterValue(string valueToParse, bool inverse = false)
    {
        var parsedValue = valueToParse.Replace("%", "");

        if (double.TryParse(parsedValue, out var result))
        {
            result = Math.Round(result * 2.55f, MidpointRounding.ToEven); //2,549999952316284
            return inverse ? (255 - result).ToString(System.Globalization.CultureInfo.InvariantCulture) : result.ToString(System.Globalization.CultureInfo.InvariantCulture);
        }

        return "0";
    }

    private void CreateControls()
    {
        var lastCreatedNode = NumberOfControls;

        // Recreates each added entry that was not deleted; Time is left null and the control is
        // only rebuilt so its posted values can be restored.
        for (var i = 0; i < lastCreatedNode; i++)
        {
            var controlName = "ControlID_" + i;

            if (IsIdDeleted(controlName)) continue;

            var timeControl = (Panels_Computer_Assistants_TimeSwitch_TimeControl)LoadControl("~/Panels/Computer/Assistants/TimeSwitch/TimeControl.ascx");

            timeControl.ID = controlName;
            timeControl.Time = null;
            timeControl.DeleteClicked += TimeEntry_DeleteClicked;

            PlaceHolderEntries.Controls.Add(timeControl);
        }

        UpdateEntriesHeaderAndFooter();
    }

    /// <summary>
    /// Clears the placeholder and recreates one control per stored time, with IDs ControlID_Line0,
    /// ControlID_Line1 and so on.
    /// </summary>
    private void UpdateTimes()
    {
        PlaceHolderEntries.Controls.Clear();
        LabelErrorEntries.Text = string.Empty;
        var numControls = 0;

        foreach (var currentNode in _timeSwitch.Times)
        {
            // Entries with both times at -1 are skipped and take no ID number.
            if (currentNode.TimeOnInMinutes == -1 && currentNode.TimeOffInMinutes == -1) continue;

            // The counter advances before the deleted check, so IDs stay tied to the entry's
            // position. With stored entries A, B and C and ControlID_Line1 deleted, A stays Line0
            // and C stays Line2.
            var controlName = "ControlID_Line" + numControls++;

            if (IsIdDeleted(controlName)) continue;
            var control = (Panels_Computer_Assistants_TimeSwitch_TimeControl)LoadControl("~/Panels/Computer/Assistants/TimeSwitch/TimeControl.ascx");
            control.ID = controlName;
            control.DeleteClicked += TimeEntry_DeleteClicked;

            // The stored time is given to the control only on the first request.
            if (!IsPostBack)
            {
                control.Time = currentNode;
            }

            PlaceHolderEntries.Controls.Add(control);
        }
    }

    private void UpdateEntriesHeaderAndFooter()
    {
        // Shows the header when there are entries and the "none" message when there are none, and
        // shows the delete-all button only when entries exist.
        DivEntriesHeader.Attributes["style"] = (PlaceHolderEntries.Controls.Count == 0 ? "display:none" : string.Empty);
        DivEntriesNone.Attributes["style"] = (PlaceHolderEntries.Controls.Count == 0 ? string.Empty : "display:none");
        ButtonDeleteAllEntries.Visible = PlaceHolderEntries.Controls.Count > 0;
    }

    /// <summary>
    /// Selects the first item whose Value matches; without a match the selection is unchanged.
    /// </summary>
    private static void SetDropdownToValue(DropDownList dropDownControl, string setValue)
    {
        var cnt = 0;

        foreach (ListItem itm in dropDownControl.Items)
        {
            if (itm.Value == setValue)
            {
                dropDownControl.SelectedIndex = cnt;
                break;
            }
            cnt++;
        }
    }

    /// <summary>
    /// Month numbers outside 1 to 12 leave the list unchanged.
    /// </summary>
    private void AdjustDayFor(DropDownList days, int selectedMonth)
    {
        switch (selectedMonth)
        {
            case 1:
                Days31(days);
                break;

            case 2:
                Days28(days);
                break;

            case 3:
                Days31(days);
                break;

            case 4:
                Days30(days);
                break;

            case 5:
                Days31(days);
                break;

            case 6:
                Days30(days);
                break;

            case 7:
                Days31(days);
                break;

            case 8:
                Days31(days);
                break;

            case 9:
                Days30(days);
                break;

            case 10:
                Days31(days);
                break;

            case 11:
                Days30(days);
                break;

            case 12:
                Days31(days);
                break;
        }
    }

    /// <summary>
    /// Adds any of 29, 30 and 31 that is missing at the end of the list. For example, going from
    /// February back to July appends all three.
    /// </summary>
    private static void Days31(DropDownList days)
    {
        if (!days.Items.Contains(new ListItem("29")))
        {
            days.Items.Add("29");
        }

        if (!days.Items.Contains(new ListItem("30")))
        {
            days.Items.Add("30");
        }

        if (!days.Items.Contains(new ListItem("31")))
        {
            days.Items.Add("31");
        }
    }

    /// <summary>
    /// Keeps 29 and 30 and drops 31, adding 29 or 30 if February had removed them.
    /// </summary>
    private static void Days30(DropDownList days)
    {
        if (!days.Items.Contains(new ListItem("29")))
        {
            days.Items.Add("29");
        }

        if (!days.Items.Contains(new ListItem("30")))
        {
            days.Items.Add(new ListItem("30"));
        }

        if (days.Items.Contains(new ListItem("31")))
        {
            days.Items.Remove(new ListItem("31"));
        }
    }

    /// <summary>
    /// Drops 29, 30 and 31, so the list ends at 28.
    /// </summary>
    private static void Days28(DropDownList days)
    {
        if (days.Items.Contains(new ListItem("31")))
        {
            days.Items.Remove(new ListItem("31"));
        }

        if (days.Items.Contains(new ListItem("30")))
        {
            days.Items.Remove(new ListItem("30"));
        }

        if (days.Items.Contains(new ListItem("29")))
        {
            days.Items.Remove(new ListItem("29"));
        }
    }

    #endregion
}
