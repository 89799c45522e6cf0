/*
 * Builds a mobile page listing sun switches. It first checks the Show right for the Timeswitch
 * assistant, then shows today's sunrise and sunset times and the current sun angle at the stored
 * position. Finally it adds one entry control per sun switch. The new-switch button sends the user
 * to the configuration page.
 */
using System;
using System.Linq;
using HouseBaseData;
using HouseBaseData.Controls;
using SessionState = System.Web.SessionState;

public partial class mobile_Assistants_SunSwitch_Sunswitch : Visi2PageBase, SessionState.IRequiresSessionState
{
    protected System.Web.UI.WebControls.Label SunRiseTime;
    protected System.Web.UI.WebControls.Label SunSetTime;
    protected System.Web.UI.WebControls.Label CurrentSunAngle;
    protected System.Web.UI.WebControls.PlaceHolder SunwitchPlaceholder;
    protected ASP.usercontrols_button_ascx ButtonNewSunSwitch;

    /// <summary>
    /// float.MinValue marks a coordinate as not yet set, which Page_Load checks after reading the
    /// stored position.
    /// </summary>
    private float _longitude = float.MinValue;
    private float _latitude = float.MinValue;

    #region Event Handlers

    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(HouseBaseData.Enum.Assistants.Timeswitch, true, HouseBaseData.Enum.UserRightCategory.Show);
        
        var times = HBTimeSwitchSun.GetSunRiseSetTimes();
        SunRiseTime.Text = times.Key.ToString("HH:mm");
        SunSetTime.Text = times.Value.ToString("HH:mm");

        _longitude = new HBRoot().PosLongitudeAsFloat;
        _latitude = new HBRoot().PosLatitudeAsFloat;

        // A stored value still at float.MinValue means no position is set, so fixed fallback
        // coordinates are used instead.
        if (Math.Abs(_longitude - float.MinValue) < 0.1)
            _longitude = 7.447447f;
        if (Math.Abs(_latitude - float.MinValue) < 0.1)
            _latitude = 46.947975f;

        // The "##" format rounds to whole degrees, so 23.6 is shown as 24°.
        CurrentSunAngle.Text = HouseBaseData.Helper.SunHelper.SunPosition.CalculateSunAngle(DateTime.Now, _latitude, _longitude).ToString("##") + "°";

        // Sorting descending on Index != 0 puts switches with a nonzero Index first, ordered by
        // Index and then name. Those with Index 0 follow, ordered by name.
        foreach (var o in HBTimeSwitchSun.GetAllEntries().OrderByDescending(sun => sun.Index != 0).ThenBy(o => o.Index).ThenBy(o => o.DisplayName))
        {
            // A new control is loaded and added for each entry on every load.
            var ctl = (mobile_Assistants_SunSwitch_SunswitchEntry)LoadControl("~/mobile/Assistants/SunSwitch/SunswitchEntry.ascx");
            ctl.SunSwitch = o;
            SunwitchPlaceholder.Controls.Add(ctl);
        }
    }

    protected void ButtonNewSunSwitch_OnClick(object sender, EventArgs e)
    {
        Response.Redirect("SunswitchConfig.aspx");
    }

    #endregion
}
