/*
 * Keeps the from and to time pickers in step with the selected time mode ("on", "off" or "both").
 * Hidden fields carry the previous mode and the two time strings across postbacks; each half
 * compares the old and new mode, rewrites its hidden time when the mode toggles, and refills its
 * minute list.
 */
using System;
using System.Web.UI.WebControls;
using System.Web.UI;

public partial class Panels_Computer_Assistants_TimeSwitch_TimeControl : UserControl
{
    protected void SelectTimeMode_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        SelectTimeModeChanged();
    }

    private void SelectTimeModeChanged()
    {
        string timeMode = SelectTimeMode.SelectedValue;

        // Time from
        ListBoxMinuteFrom.Items.Clear();
        bool currentTimeMode = (HiddenTimeMode.Value == "on") || (HiddenTimeMode.Value == "both");
        bool newTimeMode = (timeMode == "on") || (timeMode == "both");
        // Enabling keeps only hh:mm from positions 0-1 and 3-4, giving e.g. "07:30:00.000";
        // disabling keeps the first 24 characters and re-appends the time read at 24-25 and 27-28,
        // so the value needs at least 29 characters.
        if (currentTimeMode != newTimeMode)
        {
            // Change time
            string hour = (newTimeMode ? HiddenTimeOn.Value.Substring(0, 2) : HiddenTimeOn.Value.Substring(24, 2));
            string minute = (newTimeMode ? HiddenTimeOn.Value.Substring(3, 2) : HiddenTimeOn.Value.Substring(27, 2));

            HiddenTimeOn.Value = (newTimeMode ? hour + ":" + minute + ":" + "00.000"
                                              : HiddenTimeOn.Value.Substring(0, 24) + hour + ":" + minute + ":" + "00.000");
            FillDropdown60(ListBoxMinuteFrom);
            ListBoxMinuteFrom.SelectedValue = minute;
        }

        // When the half stays active, the hour and minute selections are restored from the hidden
        // time; when it stays inactive, the minute list remains empty.
        if (currentTimeMode && newTimeMode)
        {
            ListBoxHourFrom.SelectedValue = HiddenTimeOn.Value.Substring(0, 2);
            FillDropdown60(ListBoxMinuteFrom);
            ListBoxMinuteFrom.SelectedValue = HiddenTimeOn.Value.Substring(3, 2);
        }

        // Time to
        ListBoxMinuteTo.Items.Clear();
        currentTimeMode = (HiddenTimeMode.Value == "off") || (HiddenTimeMode.Value == "both");
        newTimeMode = (timeMode == "off") || (timeMode == "both");
        if (currentTimeMode != newTimeMode)
        {
            // Change time
            string hour = (newTimeMode ? HiddenTimeOff.Value.Substring(0, 2) : HiddenTimeOff.Value.Substring(24, 2));
            string minute = (newTimeMode ? HiddenTimeOff.Value.Substring(3, 2) : HiddenTimeOff.Value.Substring(27, 2));

            HiddenTimeOff.Value = (newTimeMode ? hour + ":" + minute + ":" + "00.000"
                                               : HiddenTimeOff.Value.Substring(0, 24) + hour + ":" + minute + ":" + "00.000");
            FillDropdown60(ListBoxMinuteTo);
            ListBoxMinuteTo.SelectedValue = minute;
        }

        // Stored only after the "to" half has compared against the previous mode.
        HiddenTimeMode.Value = timeMode;

        if (currentTimeMode && newTimeMode)
        {
            ListBoxHourTo.SelectedValue = HiddenTimeOff.Value.Substring(0, 2);
            FillDropdown60(ListBoxMinuteTo);
            ListBoxMinuteTo.SelectedValue = HiddenTimeOff.Value.Substring(3, 2);
        }

        FillDropdownWeekend();
    }

    //Click event for the Delete button
    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        FillDropdownWeekend();
    }

    //dynamic filling of one dropdown with {00, ..., 59}
    private void FillDropdown60(DropDownList dd)
    {
        // Two-digit text and values, so they match the "mm" substrings chosen as SelectedValue.
        for (int i = 0; i < 60; i++)
        {
            ListItem li = new ListItem(i.ToString("00"), i.ToString("00"));
            dd.Items.Add(li);
        }

        // Only the entry "01" gets the "red" CSS class.
        dd.Items[1].Attributes.Add("class", "red");
    }
}
