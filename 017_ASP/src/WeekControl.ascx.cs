/*
 * Code-behind for a week picker with seven toggle buttons, one per weekday, each wrapped in a
 * panel. Page_Load sizes and spaces the panels from the integer properties. It then presses
 * buttons from a comma-separated day string, or from the Days list when that string is blank.
 * WeekDayClicked keeps the hidden field HiddenDaysHelper in step with each toggle, so the
 * selection survives postbacks. Save returns that string, and SaveWithReturn rebuilds the
 * selection from the button states.
 */
using HouseBaseData;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;
using HouseBaseData.Controls;

public partial class Panels_Computer_Assistants_TimeSwitch_WeekControl : UserControl
{
    /// <summary>
    /// Raised by WeekDayClicked only after HiddenDaysHelper has been updated, with the original
    /// sender and event args.
    /// </summary>
    public event EventHandler Click;
    /// <summary>
    /// Comma-separated day numbers, read only on the first load; on postback HiddenDaysHelper is
    /// read instead. When this is non-blank, Days is ignored.
    /// </summary>
    public string SelectedDays { get; set; }
    /// <summary>
    /// Fallback selection, used only when the day string chosen in Page_Load is null or whitespace.
    /// </summary>
    public List<DayOfWeek> Days { get; set; }
    /// <summary>
    /// This and the next three sizes are read only in Page_Load, so they must be set before it
    /// runs. A value of zero or less leaves that dimension unchanged.
    /// </summary>
    public int ButtonWidth { get; set; }
    public int ButtonHeight { get; set; }
    public int Margin { get; set; }
    public int MarginTop { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        Monday.PressColor = GlobalParameters.DefaultGreenColorAsHex;
        Tuesday.PressColor = GlobalParameters.DefaultGreenColorAsHex;
        Wednesday.PressColor = GlobalParameters.DefaultGreenColorAsHex;
        Thursday.PressColor = GlobalParameters.DefaultGreenColorAsHex;
        Friday.PressColor = GlobalParameters.DefaultGreenColorAsHex;
        Saturday.PressColor = GlobalParameters.DefaultGreenColorAsHex;
        Sunday.PressColor = GlobalParameters.DefaultGreenColorAsHex;

        if (ButtonHeight > 0)
        {
            Monday.Height = ButtonHeight;
            Tuesday.Height = ButtonHeight;
            Wednesday.Height = ButtonHeight;
            Thursday.Height = ButtonHeight;
            Friday.Height = ButtonHeight;
            Saturday.Height = ButtonHeight;
            Sunday.Height = ButtonHeight;
            // Assigning with "=" replaces any existing panel style, so this must run before the
            // appends below. With height 30, width 40 and margin 5, the style becomes
            // "height:30px;width:40px;margin-left:5px;margin-right:5px".
            PanelMonday.Attributes["style"] = "height:" + ButtonHeight + "px";
            PanelTuesday.Attributes["style"] = "height:" + ButtonHeight + "px";
            PanelWednesday.Attributes["style"] = "height:" + ButtonHeight + "px";
            PanelThursday.Attributes["style"] = "height:" + ButtonHeight + "px";
            PanelFriday.Attributes["style"] = "height:" + ButtonHeight + "px";
            PanelSaturday.Attributes["style"] = "height:" + ButtonHeight + "px";
            PanelSunday.Attributes["style"] = "height:" + ButtonHeight + "px";
        }

        if (ButtonWidth > 0)
        {
            Monday.Width = ButtonWidth;
            Tuesday.Width = ButtonWidth;
            Wednesday.Width = ButtonWidth;
            Thursday.Width = ButtonWidth;
            Friday.Width = ButtonWidth;
            Saturday.Width = ButtonWidth;
            Sunday.Width = ButtonWidth;
            // Appends to the current style. If no height was set, the style starts with a leading
            // semicolon.
            PanelMonday.Attributes["style"] = PanelMonday.Attributes["style"] + ";width:" + ButtonWidth + "px";
            PanelTuesday.Attributes["style"] = PanelTuesday.Attributes["style"] + ";width:" + ButtonWidth + "px";
            PanelWednesday.Attributes["style"] = PanelWednesday.Attributes["style"] + ";width:" + ButtonWidth + "px";
            PanelThursday.Attributes["style"] = PanelThursday.Attributes["style"] + ";width:" + ButtonWidth + "px";
            PanelFriday.Attributes["style"] = PanelFriday.Attributes["style"] + ";width:" + ButtonWidth + "px";
            PanelSaturday.Attributes["style"] = PanelSaturday.Attributes["style"] + ";width:" + ButtonWidth + "px";
            PanelSunday.Attributes["style"] = PanelSunday.Attributes["style"] + ";width:" + ButtonWidth + "px";
        }

        if (Margin > 0)
        {
            PanelMonday.Attributes["style"] = PanelMonday.Attributes["style"] + ";margin-left:" + Margin + "px;margin-right:" + Margin + "px";
            PanelTuesday.Attributes["style"] = PanelTuesday.Attributes["style"] + ";margin-left:" + Margin + "px;margin-right:" + Margin + "px";
            PanelWednesday.Attributes["style"] = PanelWednesday.Attributes["style"] + ";margin-left:" + Margin + "px;margin-right:" + Margin + "px";
            PanelThursday.Attributes["style"] = PanelThursday.Attributes["style"] + ";margin-left:" + Margin + "px;margin-right:" + Margin + "px";
            PanelFriday.Attributes["style"] = PanelFriday.Attributes["style"] + ";margin-left:" + Margin + "px;margin-right:" + Margin + "px";
            PanelSaturday.Attributes["style"] = PanelSaturday.Attributes["style"] + ";margin-left:" + Margin + "px;margin-right:" + Margin + "px";
            PanelSunday.Attributes["style"] = PanelSunday.Attributes["style"] + ";margin-left:" + Margin + "px;margin-right:" + Margin + "px";
        }

        if (MarginTop > 0)
        {
            PanelMonday.Attributes["style"] = PanelMonday.Attributes["style"] + ";margin-top:" + MarginTop + "px";
            PanelTuesday.Attributes["style"] = PanelTuesday.Attributes["style"] + ";margin-top:" + MarginTop + "px";
            PanelWednesday.Attributes["style"] = PanelWednesday.Attributes["style"] + ";margin-top:" + MarginTop + "px";
            PanelThursday.Attributes["style"] = PanelThursday.Attributes["style"] + ";margin-top:" + MarginTop + "px";
            PanelFriday.Attributes["style"] = PanelFriday.Attributes["style"] + ";margin-top:" + MarginTop + "px";
            PanelSaturday.Attributes["style"] = PanelSaturday.Attributes["style"] + ";margin-top:" + MarginTop + "px";
            PanelSunday.Attributes["style"] = PanelSunday.Attributes["style"] + ";margin-top:" + MarginTop + "px";
        }

        // On postback the hidden field holds the user's current toggles, which take precedence
        // over the SelectedDays property.
        string days = IsPostBack ? HiddenDaysHelper.Value : SelectedDays;

        if (!string.IsNullOrWhiteSpace(days))
        {
            foreach (var day in days.Split(','))
            {
                // Empty parts and "0" are skipped. For example, "1,,0" passes only "1" on to
                // GetDayFromNumber.
                if (string.IsNullOrEmpty(day) || day == "0")
                    continue;

                switch (HBTimeSwitch.GetDayFromNumber(day))
                {
                    case DayOfWeek.Monday:
                        Monday.Pressed = true;
                        break;
                    case DayOfWeek.Tuesday:
                        Tuesday.Pressed = true;
                        break;
                    case DayOfWeek.Wednesday:
                        Wednesday.Pressed = true;
                        break;
                    case DayOfWeek.Thursday:
                        Thursday.Pressed = true;
                        break;
                    case DayOfWeek.Friday:
                        Friday.Pressed = true;
                        break;
                    case DayOfWeek.Saturday:
                        Saturday.Pressed = true;
                        break;
                    case DayOfWeek.Sunday:
                        Sunday.Pressed = true;
                        break;
                }
            }
            // Seeds the hidden field only on the first load. On postback the field already holds
            // the value the user posted.
            if (!IsPostBack) HiddenDaysHelper.Value = SelectedDays;
        }
        else if (Days != null)
        {
            // Built in the same list order as Days. Each number is followed by a comma, so the
            // string always ends with one.
            string daysstring = string.Empty;
            foreach (var day in Days)
            {
                switch (day)
                {
                    case DayOfWeek.Monday:
                        Monday.Pressed = true;
                        break;
                    case DayOfWeek.Tuesday:
                        Tuesday.Pressed = true;
                        break;
                    case DayOfWeek.Wednesday:
                        Wednesday.Pressed = true;
                        break;
                    case DayOfWeek.Thursday:
                        Thursday.Pressed = true;
                        break;
                    case DayOfWeek.Friday:
                        Friday.Pressed = true;
                        break;
                    case DayOfWeek.Saturday:
                        Saturday.Pressed = true;
                        break;
                    case DayOfWeek.Sunday:
                        Sunday.Pressed = true;
                        break;
                }

                daysstring += HBTimeSwitch.GetNumberFromDay(day.ToString()) + ",";
            }

            // On postback the hidden field is left alone, even though the buttons were pressed
            // from Days.
            if (!IsPostBack) HiddenDaysHelper.Value = daysstring;
        }
    }

    /// <summary>
    /// Toggles the button that contains the clicked control, then adds or removes its day number in
    /// HiddenDaysHelper and trims any stray commas.
    /// </summary>
    protected void WeekDayClicked(object sender, EventArgs e)
    {
        // The sender is a child of the button user control. The cast throws if its parent is any
        // other type.
        var day = (UserControls_Button)((Control) sender).Parent;

        day.Pressed = !day.Pressed;

        if (day.Pressed)
        {
            // Adds the number only if the field does not already contain it, and puts a comma in
            // front only when the field is not empty.
            if(!HiddenDaysHelper.Value.Contains(HBTimeSwitch.GetNumberFromDay(day.ID)))
                HiddenDaysHelper.Value += (string.IsNullOrEmpty(HiddenDaysHelper.Value) ? string.Empty : ",") + HBTimeSwitch.GetNumberFromDay(day.ID);
        }
        else
        {
            var num = HBTimeSwitch.GetNumberFromDay(day.ID);
            // When the number is not present, the method returns here and Click is not raised,
            // even though the button was toggled.
            if(!HiddenDaysHelper.Value.Contains(num))
                return;
            
            // Removing "y" from "x,y,z" leaves "x,,z", and the next line turns that into "x,z".
            // Removing "x" leaves ",y,z", which the leading-comma check below trims.
            HiddenDaysHelper.Value = HiddenDaysHelper.Value.Replace(num, string.Empty);
            HiddenDaysHelper.Value = HiddenDaysHelper.Value.Replace(",,", ",");
        }
        if (HiddenDaysHelper.Value.StartsWith(","))
            HiddenDaysHelper.Value = HiddenDaysHelper.Value.Substring(1);

        // Trims a trailing comma, such as the one the Days branch of Page_Load leaves behind.
        if (HiddenDaysHelper.Value.EndsWith(","))
            HiddenDaysHelper.Value = HiddenDaysHelper.Value.Remove(HiddenDaysHelper.Value.Length - 1);

        if (Click != null)
            Click(sender, e);
    }

    /// <summary>
    /// Returns the raw comma-separated string from the hidden field, which may be empty.
    /// </summary>
    public string Save()
    {
        return HiddenDaysHelper.Value;
    }

    /// <summary>
    /// Builds the list from each button's Pressed state, not from the hidden field, always in
    /// Monday-to-Sunday order.
    /// </summary>
    public List<DayOfWeek> SaveWithReturn()
    {
        var ret = new List<DayOfWeek>();
        if (Monday.Pressed)
            ret.Add(DayOfWeek.Monday);
        if (Tuesday.Pressed)
            ret.Add(DayOfWeek.Tuesday);
        if (Wednesday.Pressed)
            ret.Add(DayOfWeek.Wednesday);
        if (Thursday.Pressed)
            ret.Add(DayOfWeek.Thursday);
        if (Friday.Pressed)
            ret.Add(DayOfWeek.Friday);
        if (Saturday.Pressed)
            ret.Add(DayOfWeek.Saturday);
        if (Sunday.Pressed)
            ret.Add(DayOfWeek.Sunday);

        return ret;
    }

    public Panels_Computer_Assistants_TimeSwitch_WeekControl()
    {
    }
}
