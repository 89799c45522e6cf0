using HouseBaseData;
using HouseBaseData.Sensors.Meters;
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Web.Services;
using Newtonsoft.Json.Linq;


public class Panels_Computer_Assistants_Metering_MeteringGraph : System.Web.UI.UserControl
{
    protected UserControls_GraphControl Graph;

    protected void Page_Load(object sender, EventArgs e)
    {
        // The graph URL is set only on the first load, and it is already wrapped in double quotes.
        // The folder is Metering: the site serves paths in their case.
        if (!IsPostBack)
        {
            Graph.SetRequestUrl("\"/Visi2/Panels/Computer/Assistants/Metering/MeteringGraph.ascx/GetDataForDuration\"");
            
        }
    }

    /// <summary>
    /// The graph's data for the span the time-span list chose, asked by the graph's script as the
    /// meteo graph's is: {"meteoEntryName": meter, "SelectedTimeSpan": span such as "1h", "3t", "1j"}.
    /// </summary>
    [WebMethod]
    public static string GetDataForDuration(object meteoData)
    {
        JObject o = JObject.Parse(meteoData.ToString());
        HBMeter meter = HBMeter.GetMeterByName(o["meteoEntryName"].ToString());
        if (meter == null) { return "error"; }

        return GetData(meter, Panels_Computer_Assistants_SetMeteo_MeteoWebService.GetTimeSpanFromValue(o["SelectedTimeSpan"].ToString()));
    }

    /// <summary>
    /// The meter's one-year history of consumption and production within the span before now, oldest
    /// first, in the meteo graph's chart text: "date&amp;series|value" entries joined by ';'; "error"
    /// when there is none.
    /// </summary>
    public static string GetData(HBMeter meter, TimeSpan timeSpan)
    {
        DateTime start = DateTime.Now.Subtract(timeSpan);
        var entries = new List<KeyValuePair<DateTime, string>>();
        foreach (HBMeterValue value in new[] { meter.Consumption, meter.Production })
        {
            if (!value.Exists()) { continue; }
            string series = meter.DisplayName + " " + value.EntryName;
            foreach (string line in (value.HistoryOneYear ?? "").Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries))
            {
                // The lines are written as "dd.MM.yyyy HH:mm:ss;value" (AddValueToHistoryOneYear).
                string[] parts = line.Split(new[] { ';' }, 2);
                DateTime date;
                if (parts.Length == 2 && DateTime.TryParseExact(parts[0], "dd.MM.yyyy HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, out date) && date >= start)
                {
                    entries.Add(new KeyValuePair<DateTime, string>(date, date.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) + "&" + series + "|" + parts[1]));
                }
            }
        }
        if (!entries.Any()) { return "error"; }

        return string.Join(";", entries.OrderBy(o => o.Key).Select(o => o.Value));
    }
}
