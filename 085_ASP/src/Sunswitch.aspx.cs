/*
 * Code-behind for the sun switch page. Page_Init shows today's sunrise, sunset and current sun
 * angle for the stored position. When no position is stored, it falls back to fixed coordinates.
 * It writes a JSON table of 37 rows for angles −18 to 18 into a hidden field and adds one
 * SunswitchEntry control per stored switch. The static UpdateSunTimes web method maps a client
 * value to an angle and stores it on a named switch. New switches are made from a popup, after
 * which the page redirects to itself.
 */
using System;
using System.Collections.Generic;
using System.Web.Services;
using HouseBaseData;
using HouseBaseData.Controls;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System.Web.Script.Serialization;
using System.Linq;
using System.Web.UI.WebControls;
using System.Web.SessionState;
using Math = System.Math;
using System.Web;

public class Panels_Computer_Assistants_Sunswitch_Sunswitch : Visi2PageBase, IRequiresSessionState {
    protected HiddenField SunTimesValues;
    protected Label Title;
    protected Label SunRiseTime;
    protected Label SunSetTime;
    protected Label CurrentSunAngle;
    protected Label LabelLat;
    protected Label LabelLong;
    protected ASP.usercontrols_button_ascx EditPosition;
    protected PlaceHolder SunwitchPlaceholder;
    protected ASP.usercontrols_button_ascx ButtonCreateNew;
    protected ASP.panels_computer_popups_popuponetextbox_ascx PopUpNewSunSwitch;

    /// <summary>
    /// Single.MinValue marks "no position"; Page_Init treats any value within 0.1 of it as unset.
    /// </summary>
    private float _longitude = Single.MinValue;
    private float _latitude = Single.MinValue;

    public List<MemorySunTimes> SunTimes { get; set; }

    protected void Page_Init(object sender, EventArgs e) {
        var sunRiseSetTimes = HBTimeSwitchSun.GetSunRiseSetTimes(null);
        SunRiseTime.Text = sunRiseSetTimes.Key.ToString("HH:mm");
        SunSetTime.Text = sunRiseSetTimes.Value.ToString("HH:mm");

        _longitude = new HBRoot().PosLongitudeAsFloat;
        _latitude = new HBRoot().PosLatitudeAsFloat;
        // Only the marker matches: a real longitude such as 7.4 minus Single.MinValue is about
        // 3.4e38, far above 0.1.
        if (Math.Abs(_longitude - Single.MinValue) < 0.1) {
            _longitude = 7.447447f;
        }
        if (Math.Abs(_latitude - Single.MinValue) < 0.1) {
            _latitude = 46.947975f;
        }

        // "##.000000" always gives six decimals and no leading zero: 7.447447 gives "7.447447",
        // 0.5 gives ".500000".
        LabelLong.Text = _longitude.ToString("##.000000");
        LabelLat.Text = _latitude.ToString("##.000000");
        // Rounded away from zero before formatting, so an angle of 12.5 shows as "13°".
        CurrentSunAngle.Text = Math.Round(HouseBaseData.Helper.SunHelper.SunPosition.CalculateSunAngle(DateTime.Now, _latitude, _longitude), MidpointRounding.AwayFromZero).ToString("##") + "°";

        // Generate SunTimes
        if (SunTimes == null) {
            SunTimes = new List<MemorySunTimes>();

            // Runs for i = −18 through 18, 37 rows, each with the same value for SunUp and
            // SunDown, dated yesterday and with distances starting at Double.MaxValue.
            // CalculateSunTimes gets this same list, so whatever it sets reaches the serialized
            // output.
            for (int i = -18; i < 19; i += 1) {
                SunTimes.Add(new MemorySunTimes {
                                                    CalcDay = DateTime.Today.Subtract(new TimeSpan(1, 0, 0, 0)),
                                                    Calculate = true,
                                                    SunDown = i,
                                                    SunUp = i,
                                                    DistanceOn = Double.MaxValue,
                                                    DistanceOff = Double.MaxValue
                                                });
            }

            HBTimeSwitchSun.CalculateSunTimes(SunTimes, _latitude, _longitude);
        }

        var javaScriptSerializer = new JavaScriptSerializer();
        SunTimesValues.Value = javaScriptSerializer.Serialize(SunTimes);

        // Sorting on "Index != 0" descending puts true first, so indexes 0, 2, 1 come out as 1, 2,
        // 0; ties fall back to DisplayName.
        foreach (HBTimeSwitchSun sun in from sun in HBTimeSwitchSun.GetAllEntries(null)
                                        orderby sun.Index != 0 descending, sun.Index, sun.DisplayName
                                        select sun) {
            var sunSwitchTime = (Panels_Computer_Assistants_Sunswitch_SunswitchEntry)LoadControl("~/Panels/Computer/Assistants/SunSwitch/SunswitchEntry.ascx");
            sunSwitchTime.SunSwitch = sun;
            SunwitchPlaceholder.Controls.Add(sunSwitchTime);
        }
    }

    [WebMethod(EnableSession = true)]
    public static string UpdateSunTimes(object data) {
        JToken parsed = JObject.Parse(data.ToString());
        JToken jType = parsed["type"];
        JToken jName = parsed["name"];
        JToken jValue = parsed["value"];

        string type = jType.ToString();
        string name = jName.ToString();
        float value = float.Parse(jValue.ToString());

        double val;
        if (Math.Abs(value - -1.0f) < 0.1) {
            val = 360;
        } else {
            // Maps 0–100 onto −18–18: value 75 gives 27 − 18 = 9; −1 means 360.
            val = Math.Round(0.36f * value, 3);
            val -= 18;
        }

        HBTimeSwitchSun sun = HBTimeSwitchSun.GetByEntryName(name, null);
        if (sun != null && sun.Exists()) {
            if (type.Equals("sunRise", StringComparison.CurrentCultureIgnoreCase)) {
                sun.SunUp = val;
            } else if (type.Equals("sunSet", StringComparison.CurrentCultureIgnoreCase)) {
                // A sunset value is negated even in the 360 case, so −1 stores −360; an unknown
                // name or type stores nothing but still returns the value.
                val *= -1;
                sun.SunDown = val;
            }
        }

        return val.ToString("##.###");
    }

    protected void ButtonCreateNew_OnClick(object sender, EventArgs e) {
        PopUpNewSunSwitch.TextBoxText = "";
        PopUpNewSunSwitch.PopUpVisible = true;
    }

    protected void PopUpNewSunSwitch_OnEventSaveClicked(object sender, EventArgs e) {
        HBTimeSwitchSun sunSwitch = HBTimeSwitchSun.CreateNewSunSwitch(null);
        sunSwitch.Description = PopUpNewSunSwitch.TextBoxText;
        // New switches start on all seven days; the redirect reloads the page so Page_Init lists
        // the new entry.
        sunSwitch.Days = "1,2,3,4,5,6,7";
        PopUpNewSunSwitch.PopUpVisible = false;

        Response.Redirect(Request.RawUrl);
    }

    protected void EditPosition_OnClick(object sender, EventArgs e) {
        // Resolved against the current directory, so from /Panels/Computer/Assistants/Sunswitch/
        // it leads to /Panels/Computer/Assistants/System/System.aspx.
        Response.Redirect("../System/System.aspx");
    }
}
