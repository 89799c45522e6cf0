/*
 * Edits one switching entry as an on time, an off time, or both, chosen from hour and minute
 * dropdowns. Page_Init fills the dropdowns, and Page_PreRender loads either the bound Time object
 * or hidden fields that carry the user's earlier choices across postbacks. SetTime then selects
 * the matching dropdown items and shows only the halves the current mode needs. Changing the mode
 * fills in a missing time on Time, and Save reads back only the visible dropdowns. HiddenTimeMode,
 * HiddenTimeOn and HiddenTimeOff are the state these handlers share.
 */
using System;
using System.Collections.Generic;
using System.Web.UI.WebControls;

public class Panels_Computer_Assistants_TimeSwitch_TimeControl : System.Web.UI.UserControl {

    /// <summary>
    /// Holds the on time as an "HH:MM" string that round-trips through the browser; HiddenTimeOff
    /// does the same for the off time.
    /// </summary>
    protected System.Web.UI.WebControls.HiddenField HiddenTimeOn;

    protected System.Web.UI.WebControls.HiddenField HiddenTimeOff;

    protected System.Web.UI.WebControls.HiddenField HiddenTimeMode;

    protected System.Web.UI.WebControls.HiddenField HiddenFieldP3;

    protected System.Web.UI.WebControls.HiddenField HiddenFieldP4;

    protected System.Web.UI.WebControls.HiddenField HiddenFieldP5;

    protected System.Web.UI.WebControls.DropDownList ListBoxHourFrom;

    protected System.Web.UI.WebControls.Label DotTimeOn;

    protected System.Web.UI.WebControls.DropDownList ListBoxMinuteFrom;

    protected System.Web.UI.WebControls.DropDownList SelectTimeMode;

    protected ASP.usercontrols_button_ascx ButtonDelete;

    protected System.Web.UI.WebControls.DropDownList ListBoxHourTo;

    protected System.Web.UI.WebControls.Label DotTimeOff;

    protected System.Web.UI.WebControls.DropDownList ListBoxMinuteTo;

    public event EventHandler DeleteClicked;

    public HouseBaseData.Controls.HBTimeSwitch.Time Time { get; set; }

    /// <summary>
    /// When true, Page_PreRender empties the hidden fields, reloads everything from Time and then
    /// resets this flag to false.
    /// </summary>
    public bool ClearHiddenFields { get; set; }

    public bool HideDelete { get; set; }

    /// <summary>
    /// Items are rebuilt on every request with zero-padded text ("00" to "23", "00" to "59"), so
    /// item values match the two-character pieces that SetTime cuts from "HH:MM" strings.
    /// HideDelete only takes effect if it is set before Init runs.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e) {
        for (int hour = 0; hour < 24; hour++) {
            ListBoxHourFrom.Items.Add(new ListItem(hour.ToString("00")));
            ListBoxHourTo.Items.Add(new ListItem(hour.ToString("00")));
        }
        for (int minute = 0; minute < 60; minute++) {
            ListBoxMinuteFrom.Items.Add(new ListItem(minute.ToString("00")));
            ListBoxMinuteTo.Items.Add(new ListItem(minute.ToString("00")));
        }
        if (HideDelete) {
            ButtonDelete.Visible = false;
        }
    }

    /// <summary>
    /// Chooses the source: on first load or when clearing, Time wins; on later postbacks a
    /// non-empty HiddenTimeOn wins; otherwise it falls back to Time.
    /// </summary>
    protected void Page_PreRender(object sender, EventArgs e) {
        if (ClearHiddenFields) {
            HiddenTimeMode.Value = string.Empty;
            HiddenTimeOn.Value = string.Empty;
            HiddenTimeOff.Value = string.Empty;
        }
        if (string.IsNullOrEmpty(HiddenTimeMode.Value)) {
            HiddenTimeMode.Value = SelectTimeMode.SelectedValue;
        }
        if (!IsPostBack || ClearHiddenFields) {
            if (Time == null) {
                return;
            }
            // These checks run in sequence, and later ones overwrite earlier ones. For example,
            // TimeOn "07:30" with TimeOff null ends as "on", and a Time with both empty also ends
            // as "on".
            if (!string.IsNullOrEmpty(Time.TimeOff) && !string.IsNullOrEmpty(Time.TimeOn)) {
                SelectTimeMode.SelectedValue = "both";
                HiddenTimeMode.Value = "both";
            }
            if (string.IsNullOrEmpty(Time.TimeOn)) {
                SelectTimeMode.SelectedValue = "off";
                HiddenTimeMode.Value = "off";
            }
            if (string.IsNullOrEmpty(Time.TimeOff)) {
                SelectTimeMode.SelectedValue = "on";
                HiddenTimeMode.Value = "on";
            }
            SetTime(Time.TimeOn, Time.TimeOff);
            HiddenTimeOn.Value = Time.TimeOn;
            HiddenTimeOff.Value = Time.TimeOff;
            // Cleared so that the next postbacks take the hidden-field branch instead of reloading
            // from Time.
            ClearHiddenFields = false;
            return;
        }
        if (!string.IsNullOrEmpty(HiddenTimeOn.Value)) {
            SetTime(HiddenTimeOn.Value, HiddenTimeOff.Value);
            return;
        }
        if (Time == null) {
            return;
        }
        if (string.IsNullOrEmpty(Time.TimeOff)) {
            SelectTimeMode.SelectedValue = "on";
            HiddenTimeMode.Value = "on";
        } else if (string.IsNullOrEmpty(Time.TimeOn)) {
            SelectTimeMode.SelectedValue = "off";
            HiddenTimeMode.Value = "off";
        }
        if (Time != null) {
            SetTime(Time.TimeOn, Time.TimeOff);
            HiddenTimeOn.Value = Time.TimeOn;
            HiddenTimeOff.Value = Time.TimeOff;
        }
    }

    /// <summary>
    /// Linear search by item value; if nothing matches, the current selection is left unchanged.
    /// </summary>
    private static void SetDropdownToValue(DropDownList dropDownControl, string setValue) {
        int index = 0;
        foreach (ListItem item in dropDownControl.Items) {
            if (item.Value == setValue) {
                dropDownControl.SelectedIndex = index;
                break;
            }
            index++;
        }
    }

    /// <summary>
    /// Expects "HH:MM". Characters 0 and 1 give the hour and everything from index 3 gives the
    /// minute, so "07:30" yields "07" and "30". Visibility follows HiddenTimeMode, not the
    /// arguments; any other mode value leaves visibility untouched.
    /// </summary>
    private void SetTime(string timeOn, string timeOff) {
        if (!string.IsNullOrEmpty(timeOn)) {
            SetDropdownToValue(ListBoxHourFrom, timeOn.Substring(0, 2));
            SetDropdownToValue(ListBoxMinuteFrom, timeOn.Substring(3, timeOn.Length - 3));
        }
        if (!string.IsNullOrEmpty(timeOff)) {
            SetDropdownToValue(ListBoxHourTo, timeOff.Substring(0, 2));
            SetDropdownToValue(ListBoxMinuteTo, timeOff.Substring(3, timeOff.Length - 3));
        }
        switch (HiddenTimeMode.Value) {
            case "both":
                DotTimeOn.Visible = true;
                DotTimeOff.Visible = true;
                ListBoxHourFrom.Visible = true;
                ListBoxMinuteFrom.Visible = true;
                ListBoxHourTo.Visible = true;
                ListBoxMinuteTo.Visible = true;
                break;
            case "on":
                DotTimeOn.Visible = true;
                DotTimeOff.Visible = false;
                ListBoxHourFrom.Visible = true;
                ListBoxMinuteFrom.Visible = true;
                ListBoxHourTo.Visible = false;
                ListBoxMinuteTo.Visible = false;
                break;
            case "off":
                DotTimeOn.Visible = false;
                DotTimeOff.Visible = true;
                ListBoxHourFrom.Visible = false;
                ListBoxMinuteFrom.Visible = false;
                ListBoxHourTo.Visible = true;
                ListBoxMinuteTo.Visible = true;
                break;
        }
    }

    /// <summary>
    /// Raised only when a handler is attached.
    /// </summary>
    protected void ButtonDeleteClicked(object sender, EventArgs e) {
        if (DeleteClicked != null) {
            DeleteClicked(this, e);
        }
    }

    /// <summary>
    /// Key is the on time and Value is the off time. A half whose dropdowns SetTime has hidden
    /// comes back as an empty string.
    /// </summary>
    public KeyValuePair<string, string> Save() {
        string timeOn = string.Empty;
        string timeOff = string.Empty;
        if (ListBoxHourFrom.Visible) {
            timeOn = ListBoxHourFrom.SelectedItem.Value + ":" + ListBoxMinuteFrom.SelectedItem.Value;
        }
        if (ListBoxHourTo.Visible) {
            timeOff = ListBoxHourTo.SelectedItem.Value + ":" + ListBoxMinuteTo.SelectedItem.Value;
        }
        return new KeyValuePair<string, string>(timeOn, timeOff);
    }

    /// <summary>
    /// Writes both times from the current selections whatever the mode, so hidden dropdowns still
    /// contribute their values.
    /// </summary>
    protected void TimeChanged(object sender, EventArgs e) {
        HiddenTimeOn.Value = ListBoxHourFrom.SelectedItem.Value + ":" + ListBoxMinuteFrom.SelectedItem.Value;
        HiddenTimeOff.Value = ListBoxHourTo.SelectedItem.Value + ":" + ListBoxMinuteTo.SelectedItem.Value;
    }

    /// <summary>
    /// With cloneOff set, the on time copies the off time. Otherwise it is one hour earlier with
    /// the same minutes, wrapping midnight: "08:45" gives "07:45" and "00:15" gives "23:15". With
    /// no off time the result is "00:00".
    /// </summary>
    private void CreateNewOnTime(bool cloneOff = false) {
        if (!string.IsNullOrEmpty(Time.TimeOff)) {
            if (cloneOff) {
                Time.TimeOn = Time.TimeOff;
                return;
            }
            if (int.Parse(Time.TimeOff.Substring(0, 2)) == 0) {
                Time.TimeOn = "23:" + Time.TimeOff.Substring(3, Time.TimeOff.Length - 3);
            } else {
                Time.TimeOn = string.Format("{0:00}", int.Parse(Time.TimeOff.Substring(0, 2)) - 1) + ":" + Time.TimeOff.Substring(3, Time.TimeOff.Length - 3);
            }
            return;
        }
        Time.TimeOn = "00:00";
    }

    /// <summary>
    /// Mirrors CreateNewOnTime one hour later: "06:05" gives "07:05" and "23:10" gives "00:10".
    /// With no on time the result is "00:00".
    /// </summary>
    private void CreateNewOffTime(bool cloneOn = false) {
        if (!string.IsNullOrEmpty(Time.TimeOn)) {
            if (cloneOn) {
                Time.TimeOff = Time.TimeOn;
                return;
            }
            if (int.Parse(Time.TimeOn.Substring(0, 2)) == 23) {
                Time.TimeOff = "00:" + Time.TimeOn.Substring(3, Time.TimeOn.Length - 3);
            } else {
                Time.TimeOff = string.Format("{0:00}", int.Parse(Time.TimeOn.Substring(0, 2)) + 1) + ":" + Time.TimeOn.Substring(3, Time.TimeOn.Length - 3);
            }
            return;
        }
        Time.TimeOff = "00:00";
    }

    private void RemoveOnTime() {
        Time.TimeOn = null;
    }

    private void RemoveOffTime() {
        Time.TimeOff = null;
    }

    protected void SelectTimeMode_OnSelectedIndexChanged(object sender, EventArgs e) {
        HiddenTimeMode.Value = SelectTimeMode.SelectedValue;
        if (Time == null) {
            // Ensures the helper methods below have an object to modify.
            Time = new HouseBaseData.Controls.HBTimeSwitch.Time();
        }
        switch (SelectTimeMode.SelectedValue) {
            case "both":
                if (string.IsNullOrEmpty(Time.TimeOn)) {
                    CreateNewOnTime(false);
                }
                if (string.IsNullOrEmpty(Time.TimeOff)) {
                    CreateNewOffTime(false);
                }
                break;
            // Fills a missing on time from the off time, then drops the off time so that only the
            // on time remains.
            case "on":
                if (string.IsNullOrEmpty(Time.TimeOn)) {
                    CreateNewOnTime(true);
                }
                RemoveOffTime();
                break;
            case "off":
                if (string.IsNullOrEmpty(Time.TimeOff)) {
                    CreateNewOffTime(true);
                }
                RemoveOnTime();
                break;
        }
        // Uses the hidden-field values, not the adjusted Time, so the new mode's visibility
        // applies at once. The adjusted Time reaches the dropdowns in Page_PreRender only when
        // HiddenTimeOn is empty.
        SetTime(HiddenTimeOn.Value, HiddenTimeOff.Value);
    }
}
