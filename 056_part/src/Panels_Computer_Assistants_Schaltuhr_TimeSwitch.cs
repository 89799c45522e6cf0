using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI.WebControls;
using HouseBaseData.Controls;

/// <summary>
/// The desktop time-switch list (TimeSwitch.aspx): an entry per switch of Controls/TimeSwitch, a new
/// switch from the one-text-box pop-up, and the time pop-up for a time an entry posts back (the
/// clicked on or off time as the argument of the entry's update panel).
/// </summary>
public class Panels_Computer_Assistants_Schaltuhr_TimeSwitch : Visi2PageBase
{
    protected PlaceHolder PlaceHolderEntries;
    protected Panel ContentBlocker;
    protected Panel PopUpTime;
    protected Label EntryInformation;
    protected Panels_Computer_Assistants_TimeSwitch_TimeControl timeToEdit;
    protected Panels_Computer_PopUps_PopUpOneTextBox PopUpNewTimeSwitch;

    protected void Page_Init(object sender, EventArgs e)
    {
        foreach (HBTimeSwitch timeSwitch in from timeSwitch in HBTimeSwitch.GetAllEntries()
                                            orderby timeSwitch.Index != 0 descending, timeSwitch.Index, timeSwitch.DisplayName
                                            select timeSwitch)
        {
            var entry = (Panels_Computer_Assistants_Schaltuhr_TimeSwitchEntry)LoadControl("~/Panels/Computer/Assistants/TimeSwitch/TimeSwitchEntry.ascx");
            entry.TimeSwitch = timeSwitch;
            entry.AllowEdit = true;
            PlaceHolderEntries.Controls.Add(entry);
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        string clicked = Request.Form["__EVENTARGUMENT"];
        foreach (Panels_Computer_Assistants_Schaltuhr_TimeSwitchEntry entry in PlaceHolderEntries.Controls)
        {
            if (Request.Form["__EVENTTARGET"] == entry.FindControl("UpdatePanelEntry").ClientID)
            {
                HBTimeSwitch.Time time = entry.TimeSwitch.Times.First(t => t.TimeOn == clicked || t.TimeOff == clicked);
                ViewState["TimeSwitch"] = entry.TimeSwitch.HouseBasePath;
                ViewState["Time"] = time.TimeOn + ";" + time.TimeOff;
                EntryInformation.Text = entry.TimeSwitch.LocalizedDisplayName;
                timeToEdit.Time = time;
                timeToEdit.ClearHiddenFields = true;
                PopUpTime.Visible = ContentBlocker.Visible = true;
            }
        }
    }

    protected void ButtonCreateNew_OnClick(object sender, EventArgs e)
    {
        PopUpNewTimeSwitch.TextBoxText = "";
        PopUpNewTimeSwitch.PopUpVisible = true;
    }

    protected void SaveNewTimeSwitch_OnClick(object sender, EventArgs e)
    {
        HBTimeSwitch timeSwitch = HBTimeSwitch.CreateNewTimeSwitch();
        timeSwitch.Description = PopUpNewTimeSwitch.TextBoxText;
        PopUpNewTimeSwitch.PopUpVisible = false;

        // Reloads the page, so the new switch appears in the list built in Page_Init.
        Response.Redirect(Request.RawUrl);
    }

    protected void SaveEditedTime_OnClick(object sender, EventArgs e)
    {
        SaveTime();
        Response.Redirect(Request.RawUrl);
    }

    protected void SaveAndConfigure_Onclick(object sender, EventArgs e)
    {
        Response.Redirect("ConfigTimeSwitch.aspx" +
            "?TimeSwitch=" + Visi2Helper.UrlEncode(SaveTime().HouseBasePath) +
            "&BackAds=TimeSwitch.aspx");
    }

    protected void DiscardEditedTime_OnClick(object sender, EventArgs e)
    {
        PopUpTime.Visible = ContentBlocker.Visible = false;
    }

    /// <summary>
    /// Puts the pop-up's time in the place of the time it was opened for.
    /// </summary>
    private HBTimeSwitch SaveTime()
    {
        var timeSwitch = new HBTimeSwitch((string)ViewState["TimeSwitch"]);
        KeyValuePair<string, string> edited = timeToEdit.Save();
        List<HBTimeSwitch.Time> times = timeSwitch.Times;
        times[times.FindIndex(t => t.TimeOn + ";" + t.TimeOff == (string)ViewState["Time"])] = new HBTimeSwitch.Time { TimeOn = edited.Key, TimeOff = edited.Value };
        timeSwitch.Times = times;
        return timeSwitch;
    }
}
