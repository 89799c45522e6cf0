/*
 * Code-behind for a page that edits one named time switch: its description, weekdays, yearly date
 * range and list of on/off time entries. Page_Init reads the "id" query value, creates a new
 * folder and redirects when it is missing, and loads the switch into _timeSwitch, which every
 * later handler reads and writes during the same request. Page_Load rebuilds the entry controls
 * and time list boxes on every request and fills the form from the switch only on the first
 * request. Control events write changes straight back to the switch. Static page methods read,
 * change or blank single entries, addressed by switch name and position in Times.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Web.UI;
using System.Web.Services;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Enum;
using Newtonsoft.Json.Linq;
using Resources;

public partial class mobile_Assistants_Timeswitch_TimeswitchConfig : Visi2PageBase
{
    /// <summary>
    /// Loaded anew on each request in Page_Init; every handler below uses it, so Page_Init must run
    /// before any of them.
    /// </summary>
    private HBTimeSwitch _timeSwitch;
    private HBNode _visiNode;
    public static HBTimeSwitch.Time ActiveTime { get; set; }

    /// <summary>
    /// Kept in ViewState so the count survives postbacks; the first read of an empty ViewState
    /// stores and returns 0. UpdateTimes resets it and NewEntryClicked uses it as the next index.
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
        set { ViewState["NumControls"] = value; }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        // Viewing needs the Show right; without the Edit right as well, the user is sent back to
        // the list page.
        SecurityHelper.CheckRight(Assistants.Timeswitch, true, UserRightCategory.Show);
        if (!SecurityHelper.HasRight(Assistants.Timeswitch, true, UserRightCategory.Edit))
        {
            Response.Redirect("Timeswitch.aspx");
            return;
        }
        var configName = string.Empty;
        if (!string.IsNullOrEmpty(Request.QueryString["id"]))
        {
            configName = Visi2Helper.UrlDecode(Request.QueryString["id"]);
        }

        if (string.IsNullOrEmpty(configName))
        {
            // Builds "New", 14 digits of the local time and three digits from Random.Next(1000)
            // padded with "000" (7 becomes "007"). The folder is created and the page reloads with
            // that id, and the default Redirect ends the response, so nothing below runs for the
            // nameless request.
            configName = "New" + DateTime.Now.ToString("yyyyMMddHHmmss") + new Random().Next(1000).ToString("000");
            System.IO.Directory.CreateDirectory(System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Timeswitch", configName));
            Response.Redirect("TimeswitchConfig.aspx?id=" + configName);
        }

        // The client-side confirm handles the click and returns false, so the server delete runs
        // only through whatever the confirm dialog triggers.
        ButtonDelete.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_TIMESWITCH_CONFIRM_DELETE_ALL_TIME_ENTRIES) + "');return false;";

        _timeSwitch = HBTimeSwitch.FindByEntryName(configName, null);

        // With no stored switch, the time assistant control is not added.
        if (!_timeSwitch.Exists())
        {
            return;
        }
        var timeAssistant = (mobile_Assistants_Timeswitch_TimeAssistant)LoadControl("~/mobile/Assistants/Timeswitch/TimeAssistant.ascx");
        timeAssistant.HelperNode = _timeSwitch.GetSubNode("VisiFiles");
        timeAssistant.TimeSwitch = _timeSwitch;
        AssistantPlaceHolder.Controls.Add(timeAssistant);
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        TimeStatus.TimeSwitch = _timeSwitch;
        // Runs on every request, including postbacks, so the entry controls exist again before
        // postback events are handled.
        UpdateTimes();

        ListBoxHourFrom.Items.Clear();
        ListBoxHourTo.Items.Clear();
        ListBoxMinuteFrom.Items.Clear();
        ListBoxMinuteTo.Items.Clear();
        // Hours 00–23 and minutes 00–59, each padded to two digits; the lists are cleared first
        // because this runs on every request.
        for (var i = 0; i < 24; i++)
        {
            ListBoxHourFrom.Items.Add(new ListItem(i.ToString("00")));
            ListBoxHourTo.Items.Add(new ListItem(i.ToString("00")));
        }
        for (var i = 0; i < 60; i++)
        {
            ListBoxMinuteFrom.Items.Add(new ListItem(i.ToString("00")));
            ListBoxMinuteTo.Items.Add(new ListItem(i.ToString("00")));
        }
        if (!SecurityHelper.HasRight(Assistants.Timeswitch, true, UserRightCategory.Delete))
        {
            // Without the Delete right the button is taken out of the control tree, so it is
            // neither rendered nor able to raise its click.
            ButtonDelete.Parent.Controls.Remove(ButtonDelete);
        }

        // Each list box gets an extra last item with value "-1" and a mode label as text.
        ListBoxHourFrom.Items.Add(new ListItem(Resource.CONFIG_TIMESWITCH_TIME_MODE_ON_OFF, "-1"));
        ListBoxHourTo.Items.Add(new ListItem(Resource.CONFIG_TIMESWITCH_TIME_MODE_ON, "-1"));
        ListBoxMinuteFrom.Items.Add(new ListItem(Resource.CONFIG_TIMESWITCH_TIME_MODE_OFF, "-1"));
        ListBoxMinuteTo.Items.Add(new ListItem(Resource.CONFIG_TIMESWITCH_TIME_MODE_ON, "-1"));

        // Wired on every request, because ASP.NET does not keep dynamic handler wiring across
        // postbacks.
        TextBoxDescription.TextChanged += TextBoxDescription_TextChanged;
        Week.Click += Week_Click;
        if (!IsPostBack)
        {
            TextBoxDescription.Text = _timeSwitch.Description;

            #region Date From
            // FromDayOfYear 0 marks the year's start and is shown as 01.01.
            if (_timeSwitch.FromDayOfYear == 0)
            {
                SetDropdownToValue(DayFrom, "01");
                SetDropdownToValue(MonthFrom, "01");
            }
            else
            {
                // The formatted date is split on '.' into day at [0] and month at [1]. The month
                // is set and the day list adjusted first, so that a day such as 31 exists before
                // it is selected.
                var date = _timeSwitch.FormatedDateFromDayOfYear().Split('.');
                SetDropdownToValue(MonthFrom, date[1]);
                AdjustDayFor(DayFrom, int.Parse(date[1]));
                SetDropdownToValue(DayFrom, date[0]);
            }
            #endregion

            #region Date To
            // ToDayOfYear 999 marks the year's end and is shown as 31.12.
            if (_timeSwitch.ToDayOfYear == 999)
            {
                SetDropdownToValue(DayTo, "31");
                SetDropdownToValue(MonthTo, "12");
            }
            else
            {
                var date = _timeSwitch.FormatedDateToDayOfYear().Split('.');
                SetDropdownToValue(MonthTo, date[1]);
                AdjustDayFor(DayTo, int.Parse(date[1]));
                SetDropdownToValue(DayTo, date[0]);
            }
            #endregion

            Week.SelectedDays = _timeSwitch.Days;
        }
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        #region Always
        // Runs after all event handlers, so the button shows the final dropdown state: pressed
        // only for 01.01 to 31.12.
        if (DayFrom.SelectedValue == "01" && MonthFrom.SelectedValue == "01" && DayTo.SelectedValue == "31" && MonthTo.SelectedValue == "12")
        {
            ButtonAlways.Pressed = true;
        }
        else
        {
            ButtonAlways.Pressed = false;
        }
        #endregion

        UpdateEntriesHeaderAndFooter();
    }

    void Week_Click(object sender, EventArgs e)
    {
        _timeSwitch.Days = Week.Save();
    }

    void TextBoxDescription_TextChanged(object sender, EventArgs e)
    {
        _timeSwitch.Description = TextBoxDescription.Text;
    }

    private void UpdateTimes()
    {
        PlaceHolderEntries.Controls.Clear();

        LabelErrorEntries.Text = string.Empty;
        NumberOfControls = 0;

        var index = 0;
        // index counts every entry, including hidden ones, so HiddenIndex is the entry's position
        // in Times, which the page methods use to address it.
        foreach (var time in _timeSwitch.Times)
        {
            // Entries whose on and off times both give -1 minutes get no control.
            if (time.TimeOnInMinutes != -1 || time.TimeOffInMinutes != -1)
            {
                var control = (mobile_Assistants_Timeswitch_TimeSwitchTime)LoadControl("~/mobile/Assistants/Timeswitch/TimeSwitchTime.ascx");
                control.Time = time;
                control.HiddenName = _timeSwitch.EntryName;
                control.HiddenIndex = index;
                NumberOfControls++;
                PlaceHolderEntries.Controls.Add(control);
            }
            index++;
        }
    }

    protected void NewEntryClicked(object sender, EventArgs e)
    {
        // Only one untouched 00:00/00:00 entry may exist at a time; a second request shows an
        // alert instead.
        if (_timeSwitch.Times.Any(o => o.TimeOn == "00:00" && o.TimeOff == "00:00"))
        {
            ScriptManager.RegisterStartupScript(this, GetType(), "error", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_INFO_ENTRY_ALREADY_EXISTS) + "');", true);
            return;
        }

        var control = (mobile_Assistants_Timeswitch_TimeSwitchTime)LoadControl("~/mobile/Assistants/Timeswitch/TimeSwitchTime.ascx");
        control.Time = new HBTimeSwitch.Time { TimeOff = "00:00", TimeOn = "00:00" };
        control.HiddenIndex = NumberOfControls++;
        control.HiddenName = _timeSwitch.EntryName;
        PlaceHolderEntries.Controls.Add(control);
        // After saving, a script posts back the entries panel, so Page_Load rebuilds the list from
        // the stored Times.
        _timeSwitch.AddAndSaveNewTime(control.Time.TimeOn, control.Time.TimeOff);
        ScriptManager.RegisterStartupScript(this, GetType(), "reload", " __doPostBack('UpdatePanelEntries', '');", true);
        UpdatePanelEntries.UpdateMode = UpdatePanelUpdateMode.Conditional;
        UpdatePanelEntries.Update();
        UpdateEntriesHeaderAndFooter();
    }

    protected void DeleteAllEntriesClicked(object sender, EventArgs e)
    {
        // Clears the times, then the startup script posts back the entries panel so the emptied
        // list is shown.
        _timeSwitch.ClearTimes();
        ScriptManager.RegisterStartupScript(this, GetType(), "reload", " __doPostBack('UpdatePanelEntries', '');", true);
    }

    protected void ButtonAlways_OnClick(object sender, EventArgs e)
    {
        // Sets the month before the day, because AdjustDayFor must add 31 to the day list before
        // it can be selected.
        SetDropdownToValue(MonthFrom, "01");
        AdjustDayFor(DayFrom, 1);
        SetDropdownToValue(DayFrom, "01");
        SetDropdownToValue(MonthTo, "12");
        AdjustDayFor(DayTo, 12);
        SetDropdownToValue(DayTo, "31");
        // Stores the whole-year markers instead of real days of the year.
        _timeSwitch.FromDayOfYear = 0;
        _timeSwitch.ToDayOfYear = 999;
    }

    protected void ChangedMonthFrom(object sender, EventArgs e)
    {
        var dropdown = (DropDownList)sender;
        // After the day list is adjusted, a day that is no longer listed is replaced by the last
        // one. For example, 31 March changed to February leaves 28 selected.
        AdjustDayFor(DayFrom, int.Parse(dropdown.SelectedValue));
        if (!DayFrom.Items.Contains(new ListItem(DayFrom.SelectedValue)))
        {
            DayFrom.SelectedIndex = DayFrom.Items.Count - 1;
        }
        // Dates are built in 2019, a non-leap year, so February has 28 days and days of the year
        // match the lists. For example, 1 March gives 60.
        var From = new DateTime(2019, int.Parse(MonthFrom.SelectedValue), int.Parse(DayFrom.SelectedValue));
        var To = new DateTime(2019, int.Parse(MonthTo.SelectedValue), int.Parse(DayTo.SelectedValue));
        if (From.Date.DayOfYear == 1 && To.Date.DayOfYear > 365)
        {
            _timeSwitch.FromDayOfYear = 0;
            _timeSwitch.ToDayOfYear = 999;
            return;
        }
        _timeSwitch.FromDayOfYear = From.Date.DayOfYear;
    }

    /// <summary>
    /// Same range logic as ChangedMonthFrom, but the day list is already valid for the month.
    /// </summary>
    protected void DayFrom_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        var From = new DateTime(2019, int.Parse(MonthFrom.SelectedValue), int.Parse(DayFrom.SelectedValue));
        var To = new DateTime(2019, int.Parse(MonthTo.SelectedValue), int.Parse(DayTo.SelectedValue));
        if (From.Date.DayOfYear == 1 && To.Date.DayOfYear > 365)
        {
            _timeSwitch.FromDayOfYear = 0;
            _timeSwitch.ToDayOfYear = 999;
            return;
        }
        _timeSwitch.FromDayOfYear = From.Date.DayOfYear;
    }

    protected void ChangedMonthTo(object sender, EventArgs e)
    {
        var dropdown = (DropDownList)sender;
        // Mirrors ChangedMonthFrom for the end date and stores ToDayOfYear.
        AdjustDayFor(DayTo, int.Parse(dropdown.SelectedValue));
        if (!DayTo.Items.Contains(new ListItem(DayTo.SelectedValue)))
        {
            DayTo.SelectedIndex = DayTo.Items.Count - 1;
        }
        var From = new DateTime(2019, int.Parse(MonthFrom.SelectedValue), int.Parse(DayFrom.SelectedValue));
        var To = new DateTime(2019, int.Parse(MonthTo.SelectedValue), int.Parse(DayTo.SelectedValue));
        if (From.Date.DayOfYear == 1 && To.Date.DayOfYear > 365)
        {
            _timeSwitch.FromDayOfYear = 0;
            _timeSwitch.ToDayOfYear = 999;
            return;
        }
        _timeSwitch.ToDayOfYear = To.Date.DayOfYear;
    }

    protected void DayTo_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        var From = new DateTime(2019, int.Parse(MonthFrom.SelectedValue), int.Parse(DayFrom.SelectedValue));
        var To = new DateTime(2019, int.Parse(MonthTo.SelectedValue), int.Parse(DayTo.SelectedValue));
        if (From.Date.DayOfYear == 1 && To.Date.DayOfYear > 365)
        {
            _timeSwitch.FromDayOfYear = 0;
            _timeSwitch.ToDayOfYear = 999;
            return;
        }
        _timeSwitch.ToDayOfYear = To.Date.DayOfYear;
    }

    /// <summary>
    /// Picks the day count for months 1–12; any other value leaves the list unchanged.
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
    /// Appends 29, 30 and 31 only if missing. Appended items keep ascending order as long as the
    /// list already runs without gaps up to 28 or more.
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
    /// Ensures 29 and 30 and drops 31. Contains and Remove match a ListItem by its text and value.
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
    /// Removes 31, 30 and 29, leaving days up to 28.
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

    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        try
        {
            // The right is checked again on the server, because the button's presence alone does
            // not decide it. Without it, control falls through to the not-enough-rights alert.
            if (SecurityHelper.HasRight(Assistants.Timeswitch, true, UserRightCategory.Delete))
            {
                _timeSwitch.Delete();
                Response.Redirect("Timeswitch.aspx");
                return;
            }
        }
        catch (Exception ex)
        {
            // Line breaks in the exception message become spaces, so the message stays on one line
            // inside the alert call.
            ScriptManager.RegisterStartupScript(this, GetType(), "error", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_TIMESWITCH_MSG_ERR_CANNOT_DELETE) + ": " + ex.Message.Replace("\r\n", " ") + "');", true);
            return;
        }
        ScriptManager.RegisterStartupScript(this, GetType(), "error", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.MSG_ERROR_NOT_ENOUGH_RIGHTS) + "');", true);
    }

    protected void ButtonBack_OnClick(object sender, EventArgs e)
    {
        Response.Redirect("Timeswitch.aspx");
    }

    /// <summary>
    /// Selects the first item whose Value matches; with no match, the current selection stays.
    /// </summary>
    private static void SetDropdownToValue(DropDownList dropDownControl, string setValue)
    {
        var index = 0;
        foreach (ListItem item in dropDownControl.Items)
        {
            if (item.Value == setValue)
            {
                dropDownControl.SelectedIndex = index;
                break;
            }
            index++;
        }
    }

    private void UpdateEntriesHeaderAndFooter()
    {
        // Shows the "no entries" block only when the placeholder holds no entry controls. It is
        // called from PreRender and after an entry is added.
        DivEntriesNone.Attributes["style"] = PlaceHolderEntries.Controls.Count == 0 ? string.Empty : "display:none";
    }

    /// <summary>
    /// WebMethod(true) enables session state, which the rights check here relies on. The JSON
    /// carries the switch name in "name" and the entry position in "value". The result joins on and
    /// off times with "|", or is empty without the Show right.
    /// </summary>
    [WebMethod(true)]
    public static string PrePareTimePopUp(object data)
    {
        if (!SecurityHelper.HasRight(Assistants.Timeswitch, true, UserRightCategory.Show)) return string.Empty;
        JToken jsonObject = Newtonsoft.Json.Linq.JObject.Parse(data.ToString());
        var name = jsonObject["name"];
        var value = jsonObject["value"];
        var hiddenEntryName = name.ToString();
        var hiddenEntryIndex = int.Parse(value.ToString());

        var times = HBTimeSwitch.FindByEntryName(hiddenEntryName, null).Times[hiddenEntryIndex];
        return times.TimeOn + "|" + times.TimeOff;
    }

    [WebMethod(true)]
    public static bool SaveTimePopUp(object data)
    {
        if (!SecurityHelper.HasRight(Assistants.Timeswitch, true, UserRightCategory.Edit)) return false;
        JToken jsonObject = Newtonsoft.Json.Linq.JObject.Parse(data.ToString());
        var name = jsonObject["name"];
        var index = jsonObject["index"];
        var value = jsonObject["value"];
        var hiddenEntryName = name.ToString();
        var hiddenEntryIndex = int.Parse(index.ToString());
        var updateValue = value.ToString();

        if (string.IsNullOrWhiteSpace(updateValue)) return true;

        // The value is split at its first "|": "08:00|17:30" gives "08:00" and "17:30". A value
        // without "|" makes Substring throw.
        var timeOn = updateValue.Substring(0, updateValue.IndexOf("|", StringComparison.CurrentCultureIgnoreCase));
        var timeOff = updateValue.Substring(updateValue.IndexOf("|", StringComparison.CurrentCultureIgnoreCase) + 1);

        var entries = HBTimeSwitch.FindByEntryName(hiddenEntryName, null).Times;
        entries[hiddenEntryIndex].TimeOn = timeOn;
        entries[hiddenEntryIndex].TimeOff = timeOff;
        // The edited list is assigned back through the Times setter of a fresh lookup, instead of
        // only changing the items in place.
        HBTimeSwitch.FindByEntryName(hiddenEntryName, null).Times = entries;
        return true;
    }

    [WebMethod(true)]
    public static bool RemoveTime(object data)
    {
        if (!SecurityHelper.HasRight(Assistants.Timeswitch, true, UserRightCategory.Edit)) return false;
        JToken jsonObject = Newtonsoft.Json.Linq.JObject.Parse(data.ToString());
        var name = jsonObject["name"];
        var value = jsonObject["index"];
        var hiddenEntryName = name.ToString();
        var hiddenEntryIndex = int.Parse(value.ToString());

        var entries = HBTimeSwitch.FindByEntryName(hiddenEntryName, null).Times;
        entries[hiddenEntryIndex].TimeOn = null;
        entries[hiddenEntryIndex].TimeOff = null;
        HBTimeSwitch.FindByEntryName(hiddenEntryName, null).Times = entries;
        return true;
    }
}
