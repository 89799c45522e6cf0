/*
 * Sends graph data for a meteo entry to page script and turns short span strings into TimeSpan
 * values.
 */
using System;
using System.Text.RegularExpressions;
using System.Web.SessionState;
using System.Web.Services;

using HouseBaseData.Sensors;
using Newtonsoft.Json.Linq;

public partial class Panels_Computer_Assistants_SetMeteo_MeteoWebService : Visi2PageBase, IRequiresSessionState
{
    #region WebMethod GetDataForDuration(object meteoData)

    [WebMethod]
    public static string GetDataForDuration(object meteoData)
    {
        // If the meteoEntryName or SelectedTimeSpan key is missing, its token is null, so the
        // ToString calls below throw.
        JObject o = JObject.Parse(meteoData.ToString());
        JToken meteoEntryName = o["meteoEntryName"];
        JToken spanValue = o["SelectedTimeSpan"];
        string selectedTimeSpan = spanValue.ToString();
        HBMeteo meteo = HBMeteo.FindByEntryName(meteoEntryName.ToString());

        return Panels_Computer_Assistants_SetMeteo_MeteoGraph.GetData(meteo, selectedTimeSpan);
    }

    #endregion

    public static TimeSpan GetTimeSpanFromValue(string value)
    {
        // Reads the first digit run and the first letter, so "30m" gives 30 minutes and "2j" gives
        // 730 days; a string with no digits makes int.Parse throw.
        int noValue = int.Parse(Regex.Match(value, @"\d+").Value);
        switch (Regex.Match(value, "[A-Za-z]").Value.ToLower())
        {
            case "m":
            {
                return new TimeSpan(0, noValue, 0);
            }
            case "h":
            {
                return new TimeSpan(noValue, 0, 0);
            }
            case "t":
            {
                return new TimeSpan(noValue, 0, 0, 0);
            }
            case "j":
            {
                return new TimeSpan((noValue * 365), 0, 0, 0);
            }
        }
        // A missing or unknown letter falls back to one hour.
        return new TimeSpan(1, 0, 0);
    }
}
