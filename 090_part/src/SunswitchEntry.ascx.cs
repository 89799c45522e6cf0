/*
 * Renders one sun-based time switch entry. Page_Load fills the caption, marks the active weekdays,
 * hands the switch to the SunStatus child control, and turns the sunrise and sunset values into
 * percentages that a startup script passes to the client-side sunRise and sunSet functions. The
 * button handler redirects to the configuration page for the same entry. SunSwitch must be
 * assigned before Page_Load runs, because every member reads it.
 */
using System;
using System.Globalization;
using System.Web.UI;
using HouseBaseData.Controls;

public partial class mobile_Assistants_SunSwitch_SunswitchEntry : UserControl
{
    public HBTimeSwitchSun SunSwitch { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        SunswitchEntry.Text = SunSwitch.DisplayName;
        UpdateActiveDays();
        SunStatus.SunSwitch = SunSwitch;

        // SunUp maps linearly from -18..18 onto 0..100. For example, 0 gives (0+18)/36*100 = 50
        // and 9 gives 75. A value within 0.1 of 360 skips the mapping and sends -1 instead.
        double sunRise = SunSwitch.SunUp;
        double left;
        if (Math.Abs(sunRise - 360) > 0.1)
        {
            sunRise += 18; 
            left = sunRise / 36 * 100;
        }
        else
        {
            left = -1;
        }

        double sunDown = SunSwitch.SunDown;
        double right;
        // Sunset uses the same mapping measured from the right edge, so 9 gives 100 - 75 = 25. A
        // value within 0.1 of -360 sends -1 instead.
        if (Math.Abs(sunDown - -360) > 0.1)
        {
            sunDown += 18;
            right = 100- sunDown / 36 * 100;
        }
        else
        {
            right = -1;
        }
        
        
        sunSwitchEntryDiv.Attributes["data-entry"] = SunSwitch.EntryName;
        // The key includes EntryName, so each entry on the page registers its own script, since
        // ScriptManager ignores a repeat registration with the same type and key. Invariant
        // culture keeps the decimal separator a dot in the emitted JavaScript.
        ScriptManager.RegisterStartupScript(this, GetType(), "InitialSunSettings" + SunSwitch.EntryName, "setTimeout(function(){sunRise('" + SunSwitch.EntryName + "', " + left.ToString(CultureInfo.InvariantCulture) + "); sunSet('" + SunSwitch.EntryName + "', " + right.ToString(CultureInfo.InvariantCulture) + ")} , 30);", true);
    }

    protected void ButtonGotoConfig_OnClick(object sender, EventArgs e)
    {
        // URL-encoding lets the entry name survive as the id query value.
        Response.Redirect("SunSwitchConfig.aspx?id=" + Visi2Helper.UrlEncode(SunSwitch.EntryName));
    }

    public void UpdateActiveDays()
    {
        SpanMonday.Attributes["class"] = SunSwitch.IsDayOfWeekActive(DayOfWeek.Monday) ? "selected" : string.Empty;
        SpanTuesday.Attributes["class"] = SunSwitch.IsDayOfWeekActive(DayOfWeek.Tuesday) ? "selected" : string.Empty;
        SpanWednesday.Attributes["class"] = SunSwitch.IsDayOfWeekActive(DayOfWeek.Wednesday) ? "selected" : string.Empty;
        SpanThursday.Attributes["class"] = SunSwitch.IsDayOfWeekActive(DayOfWeek.Thursday) ? "selected" : string.Empty;
        SpanFriday.Attributes["class"] = SunSwitch.IsDayOfWeekActive(DayOfWeek.Friday) ? "selected" : string.Empty;
        SpanSaturday.Attributes["class"] = SunSwitch.IsDayOfWeekActive(DayOfWeek.Saturday) ? "selected" : string.Empty;
        SpanSunday.Attributes["class"] = SunSwitch.IsDayOfWeekActive(DayOfWeek.Sunday) ? "selected" : string.Empty;

        // The span classes above are replaced, but these CssClass values have " Selected"
        // appended, so every call adds the token again for active days.
        Monday.CssClass += SunSwitch.IsDayOfWeekActive(DayOfWeek.Monday) ? " Selected" : string.Empty;
        PanelTue.CssClass += SunSwitch.IsDayOfWeekActive(DayOfWeek.Tuesday) ? " Selected" : string.Empty;
        PanelWed.CssClass += SunSwitch.IsDayOfWeekActive(DayOfWeek.Wednesday) ? " Selected" : string.Empty;
        PanelThu.CssClass += SunSwitch.IsDayOfWeekActive(DayOfWeek.Thursday) ? " Selected" : string.Empty;
        PanelFri.CssClass += SunSwitch.IsDayOfWeekActive(DayOfWeek.Friday) ? " Selected" : string.Empty;
        PanelSat.CssClass += SunSwitch.IsDayOfWeekActive(DayOfWeek.Saturday) ? " Selected" : string.Empty;
        PanelSun.CssClass += SunSwitch.IsDayOfWeekActive(DayOfWeek.Sunday) ? " Selected" : string.Empty;
    }
}
