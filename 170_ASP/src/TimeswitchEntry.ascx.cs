/*
 * Renders one time switch on a mobile page. On load it sets a shortened title, passes the switch
 * to the status box, marks the active weekdays, and adds one child time control for each time
 * entry that has an on or off time. The Timeswitch property must be set before Page_Load runs,
 * because every step reads it. The config button redirects to a configuration page keyed by the
 * switch's entry name.
 */
using System;
using System.Web.UI.WebControls;

public partial class mobile_Assistants_Timeswitch_TimeswitchEntry : System.Web.UI.UserControl
{
    public HouseBaseData.Controls.HBTimeSwitch Timeswitch { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        //update the title
        var name = Visi2Helper.UrlDecode(Visi2Helper.UrlEncode(Timeswitch.LocalizedDisplayName));
        // Names longer than 23 characters are cut to 23 and get "..." appended, so a 30-character
        // name is shown as 26 characters.
        if (name.Length > 23)
        {
            name = name.Substring(0, 23) + "...";
        }
        TimeswitchEntry.Text = name;
        //update status box
        TimeStatus.TimeSwitch = Timeswitch;
        //update days and times
        UpdateActiveDays();
        foreach (var hbTime in Timeswitch.Times)
        {
            // Entries whose on and off times are both blank or whitespace are skipped, so no empty
            // row is rendered.
            if (!String.IsNullOrWhiteSpace(hbTime.TimeOn) || !String.IsNullOrWhiteSpace(hbTime.TimeOff))
            {
                var tmp = (mobile_Assistants_Timeswitch_TimeswitchEntryTime)LoadControl("~/mobile/Assistants/Timeswitch/TimeswitchEntryTime.ascx");
                tmp.Time = hbTime;
                TimePalceHolder.Controls.Add(tmp);
            }
        }
    }


    protected void ButtonGotoConfig_OnClick(object sender, EventArgs e)
    {
        // The entry name is URL-encoded so it can be passed as a query-string value.
        Response.Redirect("TimeswitchConfig.aspx?id=" + Visi2Helper.UrlEncode(Timeswitch.EntryName));
    }

    public void UpdateActiveDays()
    {
        SpanMonday.Attributes["class"] = Timeswitch.IsDayOfWeekActive(DayOfWeek.Monday) ? "selected" : String.Empty;
        SpanTuesday.Attributes["class"] = Timeswitch.IsDayOfWeekActive(DayOfWeek.Tuesday) ? "selected" : String.Empty;
        SpanWednesday.Attributes["class"] = Timeswitch.IsDayOfWeekActive(DayOfWeek.Wednesday) ? "selected" : String.Empty;
        SpanThursday.Attributes["class"] = Timeswitch.IsDayOfWeekActive(DayOfWeek.Thursday) ? "selected" : String.Empty;
        SpanFriday.Attributes["class"] = Timeswitch.IsDayOfWeekActive(DayOfWeek.Friday) ? "selected" : String.Empty;
        SpanSaturday.Attributes["class"] = Timeswitch.IsDayOfWeekActive(DayOfWeek.Saturday) ? "selected" : String.Empty;
        SpanSunday.Attributes["class"] = Timeswitch.IsDayOfWeekActive(DayOfWeek.Sunday) ? "selected" : String.Empty;
        // These lines use += so that " Selected" is appended to the panel's existing CSS class,
        // while the span lines above replace the class attribute outright.
        Monday.CssClass += Timeswitch.IsDayOfWeekActive(DayOfWeek.Monday) ? " Selected" : String.Empty;
        PanelTue.CssClass += Timeswitch.IsDayOfWeekActive(DayOfWeek.Tuesday) ? " Selected" : String.Empty;
        PanelWed.CssClass += Timeswitch.IsDayOfWeekActive(DayOfWeek.Wednesday) ? " Selected" : String.Empty;
        PanelThu.CssClass += Timeswitch.IsDayOfWeekActive(DayOfWeek.Thursday) ? " Selected" : String.Empty;
        PanelFri.CssClass += Timeswitch.IsDayOfWeekActive(DayOfWeek.Friday) ? " Selected" : String.Empty;
        PanelSat.CssClass += Timeswitch.IsDayOfWeekActive(DayOfWeek.Saturday) ? " Selected" : String.Empty;
        PanelSun.CssClass += Timeswitch.IsDayOfWeekActive(DayOfWeek.Sunday) ? " Selected" : String.Empty;

    }
}
