/*
 * Fills in a status panel for a time switch at PreRender: when it last fired, when and how it
 * fires next, and whether it is active today and over which date range. The caller sets TimeSwitch
 * or SunSwitch before PreRender. A set SunSwitch takes precedence and replaces TimeSwitch, so
 * every later read uses the sun switch. Green or red from the global hex colors marks on or off,
 * and dates other than today are shown through DayOfWeekToShortLocalized.
 */
using HouseBaseData.Controls;
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class mobile_Assistants_Timeswitch_TimeswitchStatus : UserControl
{
    public HBTimeSwitch TimeSwitch
        { get; set; }

    public HBTimeSwitchSun SunSwitch
    { get; set; }

    /// <summary>
    /// TimeSwitch must be non-null here unless SunSwitch is set; otherwise the first member access
    /// throws.
    /// </summary>
    protected void Page_PreRender(object sender, EventArgs e)
    {
        // The assignment compiles, so an HBTimeSwitchSun is assignable to HBTimeSwitch; from here
        // on the last value and the active range come from the sun switch.
        if (SunSwitch != null)
            TimeSwitch = SunSwitch;

        #region LastValue
        var isLastEventOn = TimeSwitch.IsPrgOnLastExecuted;
        var lastExecuted = TimeSwitch.GetLastExecuted();
        
        // DateTime.MinValue marks a switch that has never run, shown as a white question icon with
        // the never-executed text.
        if (lastExecuted == DateTime.MinValue)
        {
            LabelLastStatusDate.Text = Resources.Resource.CONFIG_NEVER_EXEC;
            LastStatus.Attributes["class"] = "font-33 tmi-question";
            LastStatus.Attributes["style"] = "color:#fff";
        }
        else
        {
            //EVENT-LAST
            if (SunSwitch == null)
                LastStatus.Attributes["class"] = "font-33 tmi-off-minimal";
            else
                LastStatus.Attributes["class"] = "font-33 " + (isLastEventOn ? "tmi-sunrise" : "tmi-sunset");
            // The icon colour follows the last event: green for on, red for off. A sun switch also
            // picks a sunrise or sunset icon from the same flag.
            LastStatus.Attributes["style"] = "color:#" + (isLastEventOn ? HouseBaseData.GlobalParameters.DefaultGreenColorAsHex : HouseBaseData.GlobalParameters.DefaultRedColorAsHex);
            LabelLastStatus.Text = lastExecuted != DateTime.MinValue ? lastExecuted.ToString("HH:mm") : isLastEventOn ? Resources.Resource.BUTTON_ON : Resources.Resource.BUTTON_OFF;
            // Only the day of year is compared. On the same day the date label shows the today
            // text; otherwise it shows the short weekday plus day and month without zero padding,
            // for example "<weekday>, 3.7" for 3 July.
            LabelLastStatusDate.Text = lastExecuted == DateTime.MinValue ? "" : lastExecuted.DayOfYear != DateTime.Now.DayOfYear ? DayOfWeekToShortLocalized(lastExecuted.DayOfWeek) + ", " + lastExecuted.Day + "." + lastExecuted.Month : Resources.Resource.BUTTON_TODAY;
        }
        #endregion

        #region NextValue
        var sAfter = "";
        DateTime nextExecDate;
        KeyValuePair<bool, string> timeOnOffSuntype;
        if (SunSwitch == null)
        {
            nextExecDate = TimeSwitch.GetNextActiveDay(DateTime.Now);
            timeOnOffSuntype = TimeSwitch.GetNexTime(DateTime.Now);
        }
        else
        {
            nextExecDate = SunSwitch.GetNextActiveDay(DateTime.Now);
            timeOnOffSuntype = SunSwitch.GetNexTime(DateTime.Now);
        }
        
        // For a sun switch, "~ " is put before the next time if the value was not calculated today
        // or the next active day is not today.
        if(SunSwitch != null)
        {
            var calcedToday = SunSwitch.WasValueCalculatedToday();
            bool isWrongDay = !calcedToday || nextExecDate.DayOfYear != DateTime.Now.DayOfYear;
            sAfter = isWrongDay ? "~ " : "";
        }

        // An empty or whitespace time from GetNexTime means no next switch is known, and the else
        // branch shows the unknown texts. Otherwise Key picks green and sunrise for true, red and
        // sunset for false.
        if (!string.IsNullOrWhiteSpace(timeOnOffSuntype.Value))
        {
            LabelStatusNext.Text = sAfter + timeOnOffSuntype.Value;
            nextStatus.Attributes["style"] = "color:#" + (timeOnOffSuntype.Key ? HouseBaseData.GlobalParameters.DefaultGreenColorAsHex : HouseBaseData.GlobalParameters.DefaultRedColorAsHex);
            if (SunSwitch == null)
                nextStatus.Attributes["class"] = "font-33 tmi-off-minimal";
            else
                nextStatus.Attributes["class"] = "font-33 " + (timeOnOffSuntype.Key ? "tmi-sunrise" : "tmi-sunset");
            LabelStatusNextDate.Text = nextExecDate == DateTime.MinValue ? ""
                    : nextExecDate.DayOfYear != DateTime.Now.DayOfYear ? DayOfWeekToShortLocalized(nextExecDate.DayOfWeek) + ", " + nextExecDate.Day + "." + nextExecDate.Month : Resources.Resource.BUTTON_TODAY;
        }
        else
        {
            nextStatus.Attributes["style"] = "color:#fff";
            nextStatus.Attributes["class"] = "font-33 tmi-question";
            LabelStatusNext.Text = Resources.Resource.CONFIG_TIMESWITCH_NEXT_TIME_UNKNOWN;
            LabelStatusNextDate.Text = Resources.Resource.CONFIG_TIMESWITCH_DATE_UNKNOWN;
        }
        #endregion

        #region Active
        var isActive = TimeSwitch.IsDateActive(DateTime.Now);
        LabelStatusActive.Text = isActive ? Resources.Resource.CONFIG_ACTIVE : Resources.Resource.CONFIG_INACTIVE;
        ActiveToday.Attributes["style"] = "color:#" + (isActive ? HouseBaseData.GlobalParameters.DefaultGreenColorAsHex : HouseBaseData.GlobalParameters.DefaultRedColorAsHex);
        // A switch active all year shows the all-year text and returns early, so the from/to range
        // below is skipped.
        if(TimeSwitch.IsTimeSwitchActiveAllYear)
        {
            DateFromTo.Text = Resources.Resource.Config_Date_All_Year;
            return;
        }
        // A FromDayOfYear of 0 is shown as 01.01 and a ToDayOfYear of 999 as 31.12; any other
        // value is converted through DateFromDayOfYear and formatted as dd.MM.
        var dateFrom = TimeSwitch.FromDayOfYear != 0 ? HBTimeSwitch.DateFromDayOfYear(TimeSwitch.FromDayOfYear).ToString("dd.MM") : "01.01";
        var dateTo = TimeSwitch.ToDayOfYear != 999 ? HBTimeSwitch.DateFromDayOfYear(TimeSwitch.ToDayOfYear).ToString("dd.MM") : "31.12";
        DateFromTo.Text = dateFrom + " - " + dateTo;
    }
        #endregion

    /// <summary>
    /// Maps a weekday to its localized short name from the resources; a value outside the seven
    /// named days yields an empty string.
    /// </summary>
    public string DayOfWeekToShortLocalized(DayOfWeek day)
    {
        switch (day)
        {
            case DayOfWeek.Monday:
                return Resources.Resource.DAY_SHORT_MONDAY;
            case DayOfWeek.Tuesday:
                return Resources.Resource.DAY_SHORT_TUESDAY;
            case DayOfWeek.Wednesday:
                return Resources.Resource.DAY_SHORT_WEDNESDAY;
            case DayOfWeek.Thursday:
                return Resources.Resource.DAY_SHORT_THURSDAY;
            case DayOfWeek.Friday:
                return Resources.Resource.DAY_SHORT_FRIDAY;
            case DayOfWeek.Saturday:
                return Resources.Resource.DAY_SHORT_SATURDAY;
            case DayOfWeek.Sunday:
                return Resources.Resource.DAY_SHORT_SUNDAY;
            default:
                return string.Empty;
        }
    }
}
