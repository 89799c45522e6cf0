/*
 * Renders one time-switch entry as a 24-hour bar, with on, off and connecting markers placed by
 * percentage of the day, plus weekday highlights, a calendar status icon and, when editing is
 * allowed and the switch is unlocked, browser hooks that open its configuration. The host sets the
 * properties before Page_Load, which reads TimeSwitch throughout, so it must not be null. Saved
 * times are drawn first, skipping the one matching HiddenTime, and NotSavedTime is drawn last. The
 * configuration button redirects with the switch path in the query string.
 */
using System;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

using HouseBaseData;
using HouseBaseData.Controls;

using Resources;
using System.Globalization;

public partial class Panels_Computer_Assistants_Schaltuhr_TimeSwitchEntry : System.Web.UI.UserControl
{
    public HBTimeSwitch TimeSwitch { get; set; }
    /// <summary>
    /// Drawn after all saved times; null means there is nothing extra to draw.
    /// </summary>
    public HBTimeSwitch.Time NotSavedTime { get; set; }
    /// <summary>
    /// Any saved time whose on and off minutes both equal this one's is skipped, so duplicates with
    /// those minutes are all hidden.
    /// </summary>
    public HBTimeSwitch.Time HiddenTime { get; set; }
    public bool AllowEdit { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (AllowEdit && (TimeSwitch.IsLocked == false))
        {
            // Pressing anywhere on the left panel clicks the configuration image button in the
            // browser.
            leftPanel.Attributes["onmousedown"] = "$('#" + ButtonCfg.GetImageButton().ClientID + "').click();";
            HiddenFieldTimeSwitchName.Value = TimeSwitch.EntryName;
            // The key includes this control's ClientID because ScriptManager runs a script only
            // once per type and key, so with a shared key only the first entry on the page would
            // be initialised.
            ScriptManager.RegisterStartupScript(this, GetType(), "initTimeSwitchEntry" + this.ClientID, "initEntry('" + DivMain.ClientID + "'," +
                "'" + UpdatePanelEntry.ClientID + "');" +
                "var  time" + timeStatusContainer.ClientID + ";", true);
        }

        // These hover handlers are attached even when editing is not allowed.
        leftPanel.Attributes["onmouseover"] = "showtimestatus('" + timeStatusContainer.ClientID + "');";
        leftPanel.Attributes["onmouseleave"] = "hideTimeStatus('" + timeStatusContainer.ClientID + "');";

        TimeStatus.TimeSwitch = this.TimeSwitch;

        this.LabelDesc.Text = TimeSwitch.LocalizedDisplayName;
        this.fullName.Text = TimeSwitch.LocalizedDisplayName;

        // A locked switch hides the calendar, day and settings sections.
        if (TimeSwitch.IsLocked == true)
        {
            calendarDiv.Visible = false;
            dayDiv.Visible = false;
            settingDiv.Visible = false;
        }

        // The pair 0 and 999 takes the "always active" branch; any other bounds form a date range,
        // and the icon is green if today is inside it and grey otherwise.
        if ((TimeSwitch.FromDayOfYear != 0) || (TimeSwitch.ToDayOfYear != 999))
        {
            if (TimeSwitch.IsDateActive(DateTime.Now))
            {
                ImageCalendar.Attributes["class"] = "tmi-calendar-1";
                ImageCalendar.Attributes["title"] = Resource.CONFIG_TIMESWITCH_CALENDAR_ACTIVE;
                ImageCalendar.Attributes["style"] = "color:#64D22D;";
            }
            else
            {
                ImageCalendar.Attributes["class"] = "tmi-calendar-1";
                ImageCalendar.Attributes["title"] = Resource.CONFIG_TIMESWITCH_CALENDAR_INACTIVE;
                ImageCalendar.Attributes["style"] = "color:#999999;";
            }
            ImageCalendar.Visible = true;
        }
        else
        {
            ImageCalendar.Attributes["class"] = "tmi-calendar-1";
            ImageCalendar.Attributes["title"] = Resource.CONFIG_TIMESWITCH_CALENDAR_ACTIVE_ALWAYS;
            ImageCalendar.Attributes["style"] = "color:#64D22D;";
            ImageCalendar.Visible = true;
        }

        // Two sets of weekday controls are marked. These spans get the lowercase class "selected",
        // while the panels below get " Selected" appended to their existing CssClass, hence the
        // leading space.
        SpanMonday.Attributes["class"] = TimeSwitch.IsDayOfWeekActive(DayOfWeek.Monday) ? "selected" : string.Empty;
        SpanTuesday.Attributes["class"] = TimeSwitch.IsDayOfWeekActive(DayOfWeek.Tuesday) ? "selected" : string.Empty;
        SpanWednesday.Attributes["class"] = TimeSwitch.IsDayOfWeekActive(DayOfWeek.Wednesday) ? "selected" : string.Empty;
        SpanThursday.Attributes["class"] = TimeSwitch.IsDayOfWeekActive(DayOfWeek.Thursday) ? "selected" : string.Empty;
        SpanFriday.Attributes["class"] = TimeSwitch.IsDayOfWeekActive(DayOfWeek.Friday) ? "selected" : string.Empty;
        SpanSaturday.Attributes["class"] = TimeSwitch.IsDayOfWeekActive(DayOfWeek.Saturday) ? "selected" : string.Empty;
        SpanSunday.Attributes["class"] = TimeSwitch.IsDayOfWeekActive(DayOfWeek.Sunday) ? "selected" : string.Empty;

        Monday.CssClass += TimeSwitch.IsDayOfWeekActive(DayOfWeek.Monday) ? " Selected" : string.Empty;
        PanelTue.CssClass += TimeSwitch.IsDayOfWeekActive(DayOfWeek.Tuesday) ? " Selected" : string.Empty;
        PanelWed.CssClass += TimeSwitch.IsDayOfWeekActive(DayOfWeek.Wednesday) ? " Selected" : string.Empty;
        PanelThu.CssClass += TimeSwitch.IsDayOfWeekActive(DayOfWeek.Thursday) ? " Selected" : string.Empty;
        PanelFri.CssClass += TimeSwitch.IsDayOfWeekActive(DayOfWeek.Friday) ? " Selected" : string.Empty;
        PanelSat.CssClass += TimeSwitch.IsDayOfWeekActive(DayOfWeek.Saturday) ? " Selected" : string.Empty;
        PanelSun.CssClass += TimeSwitch.IsDayOfWeekActive(DayOfWeek.Sunday) ? " Selected" : string.Empty;

        foreach (var time in TimeSwitch.Times)
        {
            if ((HiddenTime == null) || (time.TimeOnInMinutes != HiddenTime.TimeOnInMinutes || time.TimeOffInMinutes != HiddenTime.TimeOffInMinutes))
            {
                this.DrawTime(time);
            }
        }

        if (NotSavedTime != null)
        {
            this.DrawTime(NotSavedTime);
        }
    }

    /// <summary>
    /// Positions are minutes divided by 1440 minutes per day, times 100. For example, on at 360
    /// minutes gives 25 and off at 1080 gives 75. A negative minute value means that side is unset,
    /// and an off time equal to the on time is not drawn.
    /// </summary>
    private void DrawTime(HBTimeSwitch.Time time)
    {
        // Draw TimeOn
        HtmlGenericControl timeIcon;
        float on = -1f;
        float off = -1f;
        if (time.TimeOnInMinutes >= 0)
        {
            on = ((float)time.TimeOnInMinutes / 1440) * 100;

            timeIcon = new HtmlGenericControl("div");
            timeIcon.Attributes["class"]= "icon icon-green";
            // InvariantCulture keeps a dot as the decimal separator, e.g. 37.5 rather than 37,5,
            // which CSS would not accept.
            timeIcon.Attributes["style"] = "left:" + on.ToString(CultureInfo.InvariantCulture) + "%;color:white;";
            Label timeText = new Label {Text = time.TimeOn, CssClass = "timeLabel"};
            timeIcon.Controls.Add(timeText);
            PlaceHolderIcons.Controls.Add(timeIcon);
        }

        if (time.TimeOffInMinutes >= 0 && time.TimeOffInMinutes != time.TimeOnInMinutes)
        {
            off = ((float)time.TimeOffInMinutes / 1440) * 100;

            timeIcon = new HtmlGenericControl("div");
            timeIcon.Attributes["class"] = "icon icon-red";
            timeIcon.Attributes["style"] = "left:" + off.ToString(CultureInfo.InvariantCulture) + "%";
            Label timeText = new Label { Text = time.TimeOff, CssClass = "timeLabel" };
            timeIcon.Controls.Add(timeText);
            PlaceHolderIcons.Controls.Add(timeIcon);
        } 

        // The connection is drawn only when both markers exist. It is anchored left at the on
        // percentage and right at 100 minus the off percentage, so 25 and 75 give left 25% and
        // right 25%.
        if (on >= 0f && off >= 0f)
        {
            timeIcon = new HtmlGenericControl("div");
            timeIcon.Attributes["class"] = "icon-connection";
            timeIcon.Attributes["style"] = "left:" + on.ToString(CultureInfo.InvariantCulture) + "%; right:" + (100f - off).ToString(CultureInfo.InvariantCulture) + "%";
            timeIcon.Controls.Add(new Literal() { Text = "&nbsp;" });
            PlaceHolderIcons.Controls.Add(timeIcon);
        }
        
    }

    protected void ButtonCfg_OnClick(object sender, EventArgs e)
    {
        // The switch path is URL-encoded for the query string, and BackAds names the page to
        // return to.
        Response.Redirect("ConfigTimeSwitch.aspx" +
            "?TimeSwitch=" + Visi2Helper.UrlEncode(this.TimeSwitch.HouseBasePath) +
            "&BackAds=TimeSwitch.aspx");
    }
}
