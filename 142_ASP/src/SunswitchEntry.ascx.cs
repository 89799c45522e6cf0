/*
 * Renders one sun-based switch entry. Page_Load shows the entry's name, marks its active weekdays,
 * passes the switch to the status child control, and turns the sun-up and sun-down values into
 * percentage positions for a client-side script. The SunSwitch property must be set before
 * Page_Load runs, because every step reads it. The config button redirects to the configuration
 * page for the same entry.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_Sunswitch_SunswitchEntry : System.Web.UI.UserControl
{
    protected void Page_Load(object sender, EventArgs e)
    {
        entryNameLabel.Text = SunSwitch.DisplayName;
        entryNameLabel.ToolTip = SunSwitch.DisplayName;

        UpdateActiveDays();

        sunStatus.SunSwitch = SunSwitch;

        double rightBorder = SunSwitch.SunUp;
        double right;
        // A SunUp within 0.1 of 360 is treated as a marker, and the script receives -1 instead of
        // a position.
        if (Math.Abs(rightBorder - 360) > 0.1)
        {
            rightBorder += 18;
            // Shifts the value by 18 and scales a 36-wide range to percent. For example, SunUp 0
            // gives 18 / 36 * 100 = 50.
            right = rightBorder / 36 * 100;
        }
        else
        {
            right = -1;
        }

        double leftBorder = SunSwitch.SunDown;
        double left;
        // Uses -360 as the marker, and measures the position from the opposite edge. For example,
        // SunDown -9 gives 100 - 9 / 36 * 100 = 75.
        if (Math.Abs(leftBorder - -360) > 0.1)
        {
            leftBorder += 18;
            left = 100 - leftBorder / 36 * 100;
        }
        else
        {
            left = -1;
        }

        sunSwitchEntryDiv.Attributes["data-entry"] = SunSwitch.EntryName;
        entryNameHidden.Value = SunSwitch.EntryName;
        // The script key includes the entry name, so several entries on one page each register
        // their own call. Invariant culture keeps a decimal point in the numbers written into the
        // script.
        ScriptManager.RegisterStartupScript(this, GetType(), "InitialSunSettings" + SunSwitch.EntryName, "setTimeout(function(){InitiSunSwitch('" + sunSwitchEntryDiv.ClientID + "','" + SunSwitch.EntryName + "', " + right.ToString(System.Globalization.CultureInfo.InvariantCulture) + "," + left.ToString(System.Globalization.CultureInfo.InvariantCulture) + ",true,false)},30);", true);
    }

    public HouseBaseData.Controls.HBTimeSwitchSun SunSwitch { get; set; }

    protected void ButtonGotoConfig_OnClick(object sender, EventArgs e)
    {
        // The entry name is URL-encoded because it travels as a query-string value.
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

        // CssClass is appended to with +=, while the span class attributes above are overwritten,
        // so each call adds another " Selected" to an active panel.
        Monday.CssClass += SunSwitch.IsDayOfWeekActive(DayOfWeek.Monday) ? " Selected" : string.Empty;
        PanelTue.CssClass += SunSwitch.IsDayOfWeekActive(DayOfWeek.Tuesday) ? " Selected" : string.Empty;
        PanelWed.CssClass += SunSwitch.IsDayOfWeekActive(DayOfWeek.Wednesday) ? " Selected" : string.Empty;
        PanelThu.CssClass += SunSwitch.IsDayOfWeekActive(DayOfWeek.Thursday) ? " Selected" : string.Empty;
        PanelFri.CssClass += SunSwitch.IsDayOfWeekActive(DayOfWeek.Friday) ? " Selected" : string.Empty;
        PanelSat.CssClass += SunSwitch.IsDayOfWeekActive(DayOfWeek.Saturday) ? " Selected" : string.Empty;
        PanelSun.CssClass += SunSwitch.IsDayOfWeekActive(DayOfWeek.Sunday) ? " Selected" : string.Empty;
    }
}
