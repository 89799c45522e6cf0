/*
 * Edits one sun-based time switch on a mobile page: its weekdays, description, yearly date range
 * and sunrise and sunset offsets. Page_Init checks rights, creates a fresh entry and redirects to
 * it when no id is given, precomputes sun times for the client, and loads the switch together with
 * a time-assistant control. Page_Load and the dropdown handlers map the switch's day-of-year range
 * onto the day and month dropdowns. Offsets move in two directions: SetupSun turns stored offsets
 * into 0–100 positions for client script, and the static UpdateSunTimes page method turns posted
 * positions back into offsets. Handlers assign each change directly to the switch's properties.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Web;
using System.Web.Script.Serialization;
using System.Web.Services;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Enum;
using Newtonsoft.Json.Linq;

public partial class mobile_Assistants_SunSwitch_SunswitchConfig : Visi2PageBase
{

    /// <summary>
    /// Time switch associated with this page
    /// </summary>
    private HBTimeSwitchSun SunSwitch { get; set; }

    // the recalculated Sun Times
    public List<MemorySunTimes> SunTimes { get; set; }

    //****************************************************************************
    protected void Page_Init(object sender, EventArgs e)
    {
        // Check security right for current page
        SecurityHelper.CheckRight(Assistants.Sunswitch, true, UserRightCategory.Show);

        // check other rights
        if (!SecurityHelper.HasRight(Assistants.Sunswitch, true, UserRightCategory.Edit))
        {
            Response.Redirect("Sunswitch.aspx");
            return;
        }

        string entryName = string.Empty;

        if (!string.IsNullOrEmpty(Request.QueryString["id"]))
        {
            entryName = Visi2Helper.UrlDecode(Request.QueryString["id"]);
        }

        if (string.IsNullOrEmpty(entryName))
        {
            // A new entry is named "New" followed by a yyyyMMddHHmmss timestamp and a three-digit
            // random number from 000 to 999. Its folder is created under Controls/TimeSwitchSun,
            // and the page is reloaded with that name as id.
            entryName = "New" + DateTime.Now.ToString("yyyyMMddHHmmss") + new Random().Next(1000).ToString("000");

            Directory.CreateDirectory(Path.Combine(Visi2Helper.HouseBasePath, "Controls", "TimeSwitchSun", entryName));

            Response.Redirect("SunswitchConfig.aspx?id=" + entryName);
        }

        //preinit rechanged suntimes
        if (SunTimes == null)
        {
            SunTimes = new List<MemorySunTimes>();
            // Builds 37 rows, one for each whole offset from -18 to 18 inclusive. Each row has
            // SunUp and SunDown set to that offset, yesterday as the calculation day, and both
            // distances at double.MaxValue. CalculateSunTimes then fills the rows using the
            // latitude and longitude read from HBRoot.
            for (int cnt = -18; cnt < 19; cnt++)
            {
                SunTimes.Add(new MemorySunTimes
                {
                    CalcDay = DateTime.Today.Subtract(new TimeSpan(1, 0, 0, 0)),
                    Calculate = true,
                    SunDown = cnt,
                    SunUp = cnt,
                    DistanceOn = double.MaxValue,
                    DistanceOff = double.MaxValue
                });
            }
            var brand = new HBRoot();

            HBTimeSwitchSun.CalculateSunTimes(SunTimes, brand.PosLatitudeAsFloat, brand.PosLongitudeAsFloat);
        }

        //serialize it to send it to the page.
        var serialize = new JavaScriptSerializer();
        // The computed rows reach the client as JSON in the SunTimesValues hidden field, where
        // page script can read them.
        SunTimesValues.Value = serialize.Serialize(SunTimes);

        // show confirm message for delete button
        ButtonDelete.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_SUNSWITCH_CONFIRM_DELETE) + "');return false;";

        // get time switch
        SunSwitch = HBTimeSwitchSun.GetByEntryName(entryName);

        // only if it exsists
        if (!SunSwitch.Exists())
        {
            // A switch that does not exist stops Init here, so the week click, the description
            // change and the time assistant are not hooked up.
            return;
        }

        Week.Click += Week_Click;

        // add assistant opbject
        // time switch
        TextBoxDescription.TextChanged += TextBoxDescription_TextChanged;

        // The assistant is loaded and added during Init on every request, because dynamically
        // added controls must exist before view state and postback events are processed. It
        // receives the switch's VisiFiles subnode and is flagged as serving a sun switch.
        var addAssitant = (mobile_Assistants_Timeswitch_TimeAssistant)LoadControl(@"~/mobile/Assistants/Timeswitch/TimeAssistant.ascx");

        addAssitant.HelperNode = SunSwitch.GetSubNode("VisiFiles");
        addAssitant.TimeSwitch = SunSwitch;
        addAssitant.IsSunSwitch = true;
        AssistantPlaceHolder.Controls.Add(addAssitant);
    }

    //****************************************************************************
    protected void Page_Load(object sender, EventArgs e)
    {
        hiddenFieldEntry.Value = SunSwitch.EntryName;

        // Controls are filled from the stored switch only on the first load. On postbacks they
        // keep the user's selections from view state.
        if (!IsPostBack)
        {
            TextBoxDescription.Text = SunSwitch.DisplayName;

            // FromDayOfYear 0 marks the start of the year and selects 1 January.
            if (SunSwitch.FromDayOfYear == 0)
            {
                SetDropdownToValue(DayFrom, "01");
                SetDropdownToValue(MonthFrom, "01");
            }
            else
            {
                // The formatted date is split on '.' with the day first and the month second, so
                // "15.03" gives month "03" and day "15". The month is set and the day list resized
                // before the day is selected, so a day such as 31 exists when it is chosen.
                string[] mdFrom = SunSwitch.FormatedDateFromDayOfYear().Split('.');

                SetDropdownToValue(MonthFrom, mdFrom[1]);
                AdjustDayFor(DayFrom, int.Parse(mdFrom[1]));
                SetDropdownToValue(DayFrom, mdFrom[0]);
            }

            // ToDayOfYear 999 marks the end of the year and selects 31 December.
            if (SunSwitch.ToDayOfYear == 999)
            {
                SetDropdownToValue(DayTo, "31");
                SetDropdownToValue(MonthTo, "12");
            }
            else
            {
                string[] mdTo = SunSwitch.FormatedDateToDayOfYear().Split('.');

                SetDropdownToValue(MonthTo, mdTo[1]);
                AdjustDayFor(DayTo, int.Parse(mdTo[1]));
                SetDropdownToValue(DayTo, mdTo[0]);
            }

            Week.SelectedDays = SunSwitch.Days;
        }

        // Runs on postbacks too, so the slider script is registered again on every request.
        SetupSun();
    }

    //****************************************************************************
    protected void Page_PreRender(object sender, EventArgs e)
    {
        // Runs after the change handlers, so the Always button's state matches the final range. It
        // is pressed only for 1 January to 31 December.
        if (DayFrom.SelectedValue == "01" && MonthFrom.SelectedValue == "01"
            && DayTo.SelectedValue == "31" && MonthTo.SelectedValue == "12")
        {
            ButtonAlways.Pressed = true;
        }
        else
        {
            ButtonAlways.Pressed = false;
        }
    }

    //****************************************************************************
    public void SetupSun()
    {
        //suntimes are in between -18 and 18, but need to be presented between 0 and 100
        double setSunUp;
        double setSunDown;

        // A stored sunrise offset of 360 means unset and becomes -1. Otherwise -18..18 is shifted
        // to 0..36 and scaled to 0..100, so -6 gives 12/36*100 = 33.33.
        double tempSunDown = SunSwitch.SunUp;
        if (Math.Abs(tempSunDown - 360) > 0.1)
        {
            tempSunDown = tempSunDown + 18;
            setSunUp = tempSunDown / 36 * 100;
        }
        else
        {
            setSunUp = -1;
        }

        // Sunset uses -360 as its unset value and is mirrored. A stored 6 gives 100 - 24/36*100 =
        // 33.33, and larger offsets move the position toward 0.
        double tempSunUp = SunSwitch.SunDown;
        if (Math.Abs(tempSunUp - -360) > 0.1)
        {
            tempSunUp = tempSunUp + 18;
            setSunDown = 100 - (tempSunUp / 36 * 100);
        }
        else
        {
            setSunDown = -1;
        }

        // Numbers are formatted with the invariant culture so the decimal separator stays a dot in
        // the script, and the entry name is JavaScript-escaped. The last argument is true only on
        // the first load, and setTimeout delays the call by 40 ms.
        ScriptManager.RegisterStartupScript(this, GetType(), "InitialSunSettings", "setTimeout(function(){InitiSunSwitch('" + suns.ClientID + "','" + HttpUtility.JavaScriptStringEncode(SunSwitch.EntryName) + "'," + setSunUp.ToString(System.Globalization.CultureInfo.InvariantCulture) + "," + setSunDown.ToString(System.Globalization.CultureInfo.InvariantCulture) + ",true," + (!IsPostBack).ToString().ToLower() + ");} , 40);", true);
    }
    //****************************************************************************
    void Week_Click(object sender, EventArgs e)
    {
        // time switch
        SunSwitch.Days = Week.Save();
    }

    //****************************************************************************
    void TextBoxDescription_TextChanged(object sender, EventArgs e)
    {
        // time switch
        SunSwitch.Description = TextBoxDescription.Text;
    }

    //****************************************************************************
    protected void ButtonBack_OnClick(object sender, EventArgs e)
    {
        Response.Redirect("Sunswitch.aspx");
    }

    //****************************************************************************
    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        // Deleting needs the Delete right on top of the Edit right checked in Init. A successful
        // delete redirects to the list and a thrown exception shows its message. A missing right
        // falls through to the not-enough-rights alert below.
        try
        {
            if (SecurityHelper.HasRight(Assistants.Sunswitch, true, UserRightCategory.Delete))
            {
                SunSwitch.Delete();
                Response.Redirect("Sunswitch.aspx");
                return;
            }
        }
        catch (Exception ex)
        {
            // Line breaks in the exception message become spaces so the alert's JavaScript string
            // stays on one line.
            ScriptManager.RegisterStartupScript(this, GetType(), "error", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_SUNSWITCH_MSG_ERR_DELETE) + ": " + ex.Message.Replace("\r\n", " ") + "');", true);

            return;
        }

        ScriptManager.RegisterStartupScript(this, GetType(), "error", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERROR_NOT_ENOUGH_RIGHTS) + "');", true);

    }

    //****************************************************************************
    protected void ButtonAlways_OnClick(object sender, EventArgs e)
    {
        // Sets the dropdowns to 1 January through 31 December and stores the 0 and 999 markers
        // that mean the whole year.
        SetDropdownToValue(MonthFrom, "01");
        AdjustDayFor(DayTo, 1);
        SetDropdownToValue(DayFrom, "01");
        SetDropdownToValue(MonthTo, "12");
        AdjustDayFor(DayTo, 12);
        SetDropdownToValue(DayTo, "31");

        SunSwitch.FromDayOfYear = 0;
        SunSwitch.ToDayOfYear = 999;
    }

    //****************************************************************************
    protected void ChangedMonthFrom(object sender, EventArgs e)
    {
        // Changing the start month resizes the day list. If the selected day is no longer listed,
        // as with 31 after switching to April, the last listed day is selected.
        var dropDown = (DropDownList)sender;

        AdjustDayFor(DayFrom, int.Parse(dropDown.SelectedValue));
        if (!DayFrom.Items.Contains(new ListItem(DayFrom.SelectedValue)))
        {
            DayFrom.SelectedIndex = DayFrom.Items.Count - 1;
        }

        // Both dates use the current year, so the end date's DayOfYear exceeds 365 only for 31
        // December in a leap year (366). Together with a 1 January start, that stores the
        // whole-year markers 0 and 999. Otherwise only the start day of year is stored, so 1 March
        // in a common year gives 60.
        DateTime from = new DateTime(DateTime.Now.Year, int.Parse(MonthFrom.SelectedValue), int.Parse(DayFrom.SelectedValue));
        DateTime to = new DateTime(DateTime.Now.Year, int.Parse(MonthTo.SelectedValue), int.Parse(DayTo.SelectedValue));

        if (@from.Date.DayOfYear == 1
            && (to.Date.DayOfYear > 365))
        {
            SunSwitch.FromDayOfYear = 0;
            SunSwitch.ToDayOfYear = 999;
        }
        else
        {
            SunSwitch.FromDayOfYear = from.Date.DayOfYear;
        }
    }

    //****************************************************************************
    /// <summary>
    /// Dropdown changed event handler
    /// </summary>
    /// <param name="sender">The Sender</param>
    /// <param name="e">The EventArgs</param>
    protected void DayFrom_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        // Applies the same range rule as the month handler, without resizing the day list, since
        // the month has not changed.
        DateTime from = new DateTime(DateTime.Now.Year, int.Parse(MonthFrom.SelectedValue), int.Parse(DayFrom.SelectedValue));
        DateTime to = new DateTime(DateTime.Now.Year, int.Parse(MonthTo.SelectedValue), int.Parse(DayTo.SelectedValue));

        if (@from.Date.DayOfYear == 1
            && (to.Date.DayOfYear > 365))
        {
            SunSwitch.FromDayOfYear = 0;
            SunSwitch.ToDayOfYear = 999;
        }
        else
        {
            SunSwitch.FromDayOfYear = from.Date.DayOfYear;
        }
    }

    //****************************************************************************
    /// <summary>
    /// Dropdown changed event handler
    /// </summary>
    /// <param name="sender">The Sender</param>
    /// <param name="e">The EventArgs</param>
    protected void ChangedMonthTo(object sender, EventArgs e)
    {
        var dropDown = (DropDownList)sender;

        // Mirrors ChangedMonthFrom for the end of the range. It resizes DayTo, falls back to its
        // last day when needed, and outside the whole-year case stores only ToDayOfYear.
        AdjustDayFor(DayTo, int.Parse(dropDown.SelectedValue));
        if (!DayTo.Items.Contains(new ListItem(DayTo.SelectedValue)))
        {
            DayTo.SelectedIndex = DayTo.Items.Count - 1;
        }

        DateTime from = new DateTime(DateTime.Now.Year, int.Parse(MonthFrom.SelectedValue), int.Parse(DayFrom.SelectedValue));
        DateTime to = new DateTime(DateTime.Now.Year, int.Parse(MonthTo.SelectedValue), int.Parse(DayTo.SelectedValue));

        if (@from.Date.DayOfYear == 1
            && (to.Date.DayOfYear > 365))
        {
            SunSwitch.FromDayOfYear = 0;
            SunSwitch.ToDayOfYear = 999;
        }
        else
        {
            SunSwitch.ToDayOfYear = to.Date.DayOfYear;
        }
    }

    //****************************************************************************
    /// <summary>
    /// Dropdown changed event handler
    /// </summary>
    /// <param name="sender">The Sender</param>
    /// <param name="e">The EventArgs</param>
    protected void DayTo_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        // Stores the end day of year, so 31 December gives 365 in a common year. Only a leap
        // year's 366 with a 1 January start turns into the 0 and 999 markers.
        DateTime from = new DateTime(DateTime.Now.Year, int.Parse(MonthFrom.SelectedValue), int.Parse(DayFrom.SelectedValue));
        DateTime to = new DateTime(DateTime.Now.Year, int.Parse(MonthTo.SelectedValue), int.Parse(DayTo.SelectedValue));

        if (@from.Date.DayOfYear == 1
            && (to.Date.DayOfYear > 365))
        {
            SunSwitch.FromDayOfYear = 0;
            SunSwitch.ToDayOfYear = 999;
        }
        else
        {
            SunSwitch.ToDayOfYear = to.Date.DayOfYear;
        }
    }

    //****************************************************************************
    void AdjustDayFor(DropDownList days, int selectedMonth)
    {
        // Picks the list length for the month: 31 days for months 1, 3, 5, 7, 8, 10 and 12, 30 for
        // 4, 6, 9 and 11, and 28 for February in every year. Any other number leaves the list
        // unchanged.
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

    //****************************************************************************
    /// <summary>
    /// Check if the dropdown contains 29, 30 and 31
    /// </summary>
    /// <param name="days">The dropdownlist</param>
    private static void Days31(DropDownList days)
    {
        // Missing entries are appended at the end, so they land in ascending order when the list
        // currently ends at 28, 29 or 30.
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

    //****************************************************************************
    /// <summary>
    /// Check if the dropdown contains no 31 but 29 and 30
    /// </summary>
    /// <param name="days">The dropdownlist</param>
    private static void Days30(DropDownList days)
    {
        // Ensures 29 and 30 exist and drops 31. ListItem equality compares text and value, so a
        // new ListItem("31") matches the entry added from the string "31".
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

    //****************************************************************************
    /// <summary>
    /// Remove the 29, 30 and 31 entries
    /// </summary>
    /// <param name="days">The dropdownlist</param>
    private static void Days28(DropDownList days)
    {
        // Removes entries from the top down, leaving the list at 28 days.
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

    //****************************************************************************
    /// <summary>
    /// Set the selected value of a dropdown
    /// </summary>
    /// <param name="dropDownControl">The Dropdown list</param>
    /// <param name="setValue">The value to select</param>
    private static void SetDropdownToValue(DropDownList dropDownControl, string setValue)
    {
        // Searches linearly by Value and selects the first match by its index. When no item
        // matches, the current selection stays as it was.
        int cnt = 0;

        foreach (ListItem item in dropDownControl.Items)
        {
            if (item.Value == setValue)
            {
                dropDownControl.SelectedIndex = cnt;
                break;
            }
            cnt++;
        }
    }

    //*******************************************************************
    /// <summary>
    /// Called from ASPX-page
    /// </summary>
    /// 
    /// <param name="data">input data</param>
    [WebMethod(EnableSession = true)]
    public static void UpdateSunTimes(object data)
    {
        // The terminal's right the page asks for; the free version's limit stays with the page.
        if (!SecurityHelper.HasRight("CallFunction_Sunswitch"))
        {
            // Without the right the call returns silently and changes nothing.
            return;
        }

        // The posted JSON carries type (sunRise or sunSet), name (the entry name) and value (a
        // position on SetupSun's 0–100 scale, or -1).
        JToken packet = JObject.Parse(data.ToString());
        JToken type = packet["type"];
        JToken entryName = packet["name"];
        JToken value = packet["value"];

        var typeString = type.ToString();
        var entryNameString = entryName.ToString();
        var newValue = float.Parse(value.ToString());

        double setNewTime;
        // Inverts SetupSun: -1 becomes the 360 unset marker, and any other position p becomes
        // round(0.36*p, 3) - 18. So 50 gives 18 - 18 = 0, and 25 gives 9 - 18 = -9.
        if (Math.Abs(newValue - -1f) < 0.1)
        {
            setNewTime = 360;
        }
        else
        {
            setNewTime = Math.Round(0.36f * newValue, 3);
            setNewTime = setNewTime - 18;
        }

        var sunSwitch = HBTimeSwitchSun.GetByEntryName(entryNameString);

        if (sunSwitch != null && sunSwitch.Exists())
        {
            // The type is matched ignoring case. An unknown type or a missing switch changes
            // nothing.
            if (typeString.Equals("sunRise", StringComparison.CurrentCultureIgnoreCase))
            {
                sunSwitch.SunUp = setNewTime;
            }
            else if (typeString.Equals("sunSet", StringComparison.CurrentCultureIgnoreCase))
            {
                // Sunset is negated to undo SetupSun's mirroring, so position 25 stores 9. An
                // unset -1 stores -360, the marker SetupSun checks for.
                setNewTime = setNewTime * -1;
                sunSwitch.SunDown = setNewTime;
            }
        }
    }
}
