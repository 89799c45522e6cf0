/*
 * Shows live power readings in labels and draws an energy chart with daily totals for a chosen
 * day. Page_Load reads four configured sensors plus a battery-percentage sensor and sets the
 * starting date. The day buttons move that date through the session. Page_PreRender then zeroes
 * the shared static totals under a lock and calls GenerateScriptForDay, which fills the totals
 * either from a stored day summary or by walking today's raw data points. From those totals it
 * fills the mix, self-sufficiency and cost labels, and two web methods return the same live values
 * for polling.
 */
using HouseBaseData;
using HouseBaseData.Sensors;
using Sensors = HouseBaseData.Sensors;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using HouseBaseData.Controls;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.Services;
using Newtonsoft.Json;
using System.Globalization;

public class Panels_Computer_Assistants_Energy_Energy : Visi2PageBase
{
    #region Controls

    protected Label LabelActValue;
    protected Label LabelCar;
    protected HtmlGenericControl ChargingDiv;
    protected Label LabelHomeEnergyUse;
    protected Label LabelBatteryPercewntage;
    protected Label LabelBattery;
    protected HtmlGenericControl Div1;
    protected Label LabelSolarProduction;
    protected Label LabelStandalone;
    protected Label LabelEnergyBoughtUsed;
    protected Label LabelEnergySold;
    protected Label LabelFinancial;
    protected Button DayBack;
    protected Label LabelDate;
    protected Button ButtonDayForwoard;
    protected HtmlGenericControl LabelContainer;

    #endregion Controls

    #region Props

    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    /// <summary>
    /// Static, so one instance is shared by every request and by the web methods; each Page_Load
    /// replaces it.
    /// </summary>
    public static HBProductionConsumption ProductionConsumption { get; set; }

    /// <summary>
    /// The order of these entries matters: index 0 is treated as grid, 1 as consumption, 2 as solar
    /// and 3 as battery, both in the labels and in the today totals.
    /// </summary>
    public static List<HBProductionConsumption.ProducionConsumtionMeteo> ListOfMeteos { get; set; }

    /// <summary>
    /// Set by GenerateScriptForDay to bought divided by used times 100; the label shows 100 minus
    /// this value.
    /// </summary>
    public static double PercentageStandalone { get; set; }

    /// <summary>
    /// Like the other totals below, this static value is written by GenerateScriptForDay and read
    /// in Page_Page_PreRender while TotalsLock is held.
    /// </summary>
    public static double EnerygBought { get; set; } 

    public static double EnergyUsed { get; set; }

    public static double EnergyBalance { get; set; }

    public static double EnergySold { get; set; }

    /// <summary>
    /// Read in Page_Load and passed as the second argument to GenerateFilteredData for today's
    /// chart.
    /// </summary>
    public static double Filterammount { get; set; }

    public static double EnergyUsedSolar { get; set; }

    public static double EnergyUsedBattery { get; set; }

    public static double EnergyUsedNetz { get; set; }

    private static readonly object TotalsLock = new object();

    /// <summary>
    /// Not stored between requests: set in Page_Load on first load or by a day button handler,
    /// which run before Page_PreRender reads it.
    /// </summary>
    public DateTime DesiredDateTime { get; set; }

    #endregion Props
    #region IPage_Load

    /// <summary>
    /// Runs on every request, so the static ProductionConsumption and ListOfMeteos are rebuilt
    /// before any handler or Page_PreRender uses them.
    /// </summary>
    protected void Page_Load(Object sender, EventArgs e)
    {
        AddScriptReferences();
        ProductionConsumption = new HBProductionConsumption();
        ListOfMeteos = ProductionConsumption.ListOfMeteos;
        Filterammount = (double)ProductionConsumption.ReadFloatText("FilterAmmount", 200);
        // init topbar data
        try
        {
            // A single try covers all the live labels, so an exception at any step leaves every
            // later label unfilled. Fewer than four ListOfMeteos entries is one such case.
            var hbMeteo = Sensors.HBMeteo.FindByEntryName(ListOfMeteos[0].Entryname);
            if (hbMeteo != null && hbMeteo.Exists())
            {
                var powerNow = hbMeteo.ActValue;
                // Values under 1000 show in W, others in KW with two decimals. A positive value is
                // priced at 0.19 per KW and a negative one at 0.7. For example, 800 becomes "800 W
                // ( 0.15 Chf/H)" and 2000 becomes "2.00 KW ( 0.38 Chf/H)".
                LabelActValue.Text = powerNow < 1000 ? powerNow + " W" : (powerNow / 1000).ToString("0.00") + " KW";
                powerNow = powerNow/1000;
                if (powerNow > 0)
                    LabelActValue.Text += " ( " + ((powerNow) * 0.19f).ToString("0.00") + " Chf/H)";
                else
                    LabelActValue.Text += " ( " + ((powerNow) * 0.7f).ToString("0.00") + " Chf/H)";
                LabelActValue.CssClass = "font-22 " + (powerNow > 0 ? "text-green" : "text-red");
            }
            var hbMeteo2 = Sensors.HBMeteo.FindByEntryName(ListOfMeteos[1].Entryname);
            if (hbMeteo2 != null && hbMeteo2.Exists())
            {
                var powerNow = hbMeteo2.ActValue;
                LabelHomeEnergyUse.Text = (powerNow / 1000).ToString("0.00") + " KW";
            }
            var hbMeteo3 = Sensors.HBMeteo.FindByEntryName(ListOfMeteos[2].Entryname);
            if (hbMeteo3 != null && hbMeteo3.Exists())
            {
                var powerNow = hbMeteo3.ActValue;
                LabelSolarProduction.Text = (powerNow / 1000).ToString("0.00") + " KW";
                LabelSolarProduction.CssClass = "font-22 " + (powerNow > 0 ? "text-green" : "text-white");
            }
            // The car value comes from a named memory entry and not from a sensor, and it is shown
            // as it stands with " W" appended.
            LabelCar.Text = HBMemo.FindMemoryByName("Power_Car").Value + " W";
            
            var hbMeteo4 = Sensors.HBMeteo.FindByEntryName(ListOfMeteos[3].Entryname);
            if (hbMeteo4 != null && hbMeteo4.Exists())
            {
                var powerNow = hbMeteo4.ActValue;
                LabelBattery.Text = (powerNow / 1000).ToString("0.00") + " KW";
                LabelBattery.CssClass = "font-22 " + (powerNow > 0 ? "text-green" : "text-red");
            }

            var hbMeteo5 = Sensors.HBMeteo.FindByEntryName("Battery_Percentage");
            if (hbMeteo5 != null && hbMeteo5.Exists())
            {
                var powerNow = hbMeteo5.ActValue;
                LabelBatteryPercewntage.Text = powerNow.ToString("0") + "%";
                // Percentages above 20 are shown green; 20 or less are shown red.
                LabelBatteryPercewntage.CssClass = "font-22 " + (powerNow > 20 ? "text-green" : "text-red");
            }
            
        }
        catch
        {}

        // The session keeps the chosen date across postbacks so the day buttons can step from it;
        // the forward button stays hidden while today is shown.
        if (!Page.IsPostBack)
        {
            DesiredDateTime = DateTime.Today;
            Session["RequestedDate"] = DesiredDateTime;
            ButtonDayForwoard.Visible = false;
        }


    }


    #endregion IPage_Load

    #region util page

    /// <summary>
    /// Runs after the click handlers, so the chart and totals reflect the date a button has just
    /// chosen.
    /// </summary>
    protected void Page_PreRender(object sender, EventArgs e)
    {
        
        // These totals are static and shared by every request, so one request at a time zeroes,
        // fills and reads them.
        lock (TotalsLock)
        try
        {
            // They are zeroed here before GenerateScriptForDay fills them, because the today branch
            // adds onto whatever value they already hold.
            EnerygBought = 0;
            EnergyUsed = 0;
            EnergySold = 0;
            EnergyBalance = 0;
            EnergyUsedSolar = 0;
            EnergyUsedBattery = 0;
            EnergyUsedNetz = 0;
            
            // This call both returns the chart script and fills the static totals that the rest of
            // this method reads.
            var initialGraphData = GenerateScriptForDay(DesiredDateTime);

            

            // This is each source's share of consumed energy. For example, a used total of 2000
            // with battery 500, solar 1000 and grid 500 gives 25, 50 and 25. With nothing used all
            // three are 0.
            var batteryPercentage = EnergyUsed == 0 ? 0 : (int)Math.Round((EnergyUsedBattery/EnergyUsed)*100, 0);
            var solarPercentage = EnergyUsed == 0 ? 0 : (int)Math.Round((EnergyUsedSolar / EnergyUsed) * 100, 0);
            var netzPercentage = EnergyUsed == 0 ? 0 : (int)Math.Round((EnergyUsedNetz / EnergyUsed) * 100, 0);

            // The chart script runs first. After 200 ms SetupEnergyMix receives solar, battery and
            // grid in that order, which differs from the order they are computed in. setLabelDate
            // then gets the text from SetDateLabel.
            ScriptManager.RegisterStartupScript(Page, GetType(), "initialGraph", initialGraphData + ";setTimeout(function(){SetupEnergyMix(" + solarPercentage + "," + batteryPercentage + "," + netzPercentage + ")},200);setLabelDate('" + SetDateLabel(DesiredDateTime) + "');", true);
            LabelDate.Text = "Heute";

            // Builds one legend entry per configured sensor. It uses the colour of the same index
            // as the chart and the sensor's display name when the sensor exists, otherwise the
            // entry name.
            for (var i = 0; i < ListOfMeteos.Count; i++)
            {
                var name = ProductionConsumption.ListOfMeteos[i].Entryname;
                var hbMeteo = Sensors.HBMeteo.FindByEntryName(name);
                if(hbMeteo != null && hbMeteo.Exists())
                {
                    name = hbMeteo.DisplayName;
                }
                LabelContainer.Controls.Add(new LiteralControl("<div class=\"align-left mr-3 mt-2\" style=\"height:10px;width:10px;background-color:"+GetColorOfIndex(i)+"\"></div><div class=\"align-left mr-3\"><span>"+name+"</span></div>"));
            }

            // For example, 500 bought of 2000 used gives a PercentageStandalone of 25 and a label
            // of "75.00%".
            LabelStandalone.Text = (100 - PercentageStandalone).ToString("00.00") + "%";
            // Each summed total is divided by 1000, 60 and 6, that is by 360000. A sum of 720000
            // therefore shows as 2.0.
            var youseUsedKw = ((EnergyUsed/1000)/60)/6;
            var youseBoughtKw = ((EnerygBought/1000)/60)/6;
            // Sold energy builds up as a negative sum (as the day summary stores it), so its sign
            // is flipped for display.
            var youseSoldKw = ((-EnergySold/1000)/60)/6;
            LabelEnergyBoughtUsed.Text = youseUsedKw.ToString("0.0") + " / " + youseBoughtKw.ToString("0.0") + " KW";
            LabelEnergySold.Text = youseSoldKw.ToString("00.00") + " KW";

            // Sold and bought amounts are priced at different rates. For example, 10 bought gives
            // 1.6 and 5 sold gives 0.355.
            var soldFor = youseSoldKw * 0.071000002324581146;
            var boughtFor = youseBoughtKw * 0.15999999642372131;

            var total = 0d;
            // Only the magnitude of the difference is shown, and the colour gives its direction.
            // With the example above the total is 1.245, shown as "1.2 CHF" in red.
            if (boughtFor > soldFor)
            {
                total = boughtFor - soldFor;
                LabelFinancial.CssClass = "font-22 text-red";
            }
            else
            {
                total = soldFor - boughtFor;
                LabelFinancial.CssClass = "font-22 text-alien";
            }
            LabelFinancial.Text = total.ToString("0.0") + " CHF";
        }
        catch (Exception){}
        


    }

    /// <summary>
    /// Indexes 0 to 3 map to fixed colours, and any other index falls back to red.
    /// </summary>
    public static string GetColorOfIndex(int index)
    {
        switch (index)
        {
            case 0:
                return "#333333";
            case 1:
                return "red";
            case 2:
                return "yellow";
            case 3:
                return "blue";
            default:
                return "red";
        }
    }

    /// <summary>
    /// Returns a drawArea call, or an empty string when there is too little data, and fills the
    /// static totals as a side effect. Past days copy their totals from a stored summary. Today
    /// adds onto the current totals from raw points, so callers must zero them first.
    /// </summary>
    public static string GenerateScriptForDay(DateTime day)
    {
        var unit = ProductionConsumption.Unit;
        var dayString = day.ToString("yyyy-MM-dd");
        var valueFormat = ProductionConsumption.ValueFormat;
        var first = true;
        var stringBuilder = new StringBuilder();

        var script = "";
        // data for day, use history to fill area graph
        if (day != DateTime.Today)
        {
            // A past day without a summary gets one created from its data before loading, so the
            // load below has something to read.
            if (!ProductionConsumption.ExistSummaryData(day))
            {
                ProductionConsumption.MoveDataToSummary(day);
            }

            var summary = ProductionConsumption.LoadDaySummary(day);
            EnerygBought = summary.EnerygBought;
            EnergyUsed = summary.EnergyUsed;
            EnergySold = summary.EnergySold;
            EnergyBalance = summary.EnergyBalance;
            EnergyUsedSolar = summary.EnergyUsedSolar;
            EnergyUsedBattery = summary.EnergyUsedBattery;
            EnergyUsedNetz = summary.EnergyUsedNetz;
            foreach (var hbProductionConsumptionDataPoint in summary.DataPointsFiltered)
            {
                // Each point becomes "time&values;". Only the first point carries the date and the
                // series descriptions, as in "2000-01-01 08:00:00&Grid|5*Use|7;", and later points
                // carry just "08:05:00&|6*|8;".
                var count = hbProductionConsumptionDataPoint.Values.Count;
                if (first)
                {
                    stringBuilder.Append(dayString + " " + hbProductionConsumptionDataPoint.Time.ToString("HH:mm:ss", CultureInfo.CurrentUICulture) + "&");
                }
                else
                {
                    stringBuilder.Append(hbProductionConsumptionDataPoint.Time.ToString("HH:mm:ss", CultureInfo.CurrentUICulture) + "&");
                }
                for (int i = 0; i < count; i++)
                {
                    var value = hbProductionConsumptionDataPoint.Values[i];
                    // The value index also indexes ListOfMeteos, so each point must have no more
                    // values than there are configured sensors. Inverted sensors have their sign
                    // flipped.
                    if (ListOfMeteos[i].Invert)
                    {
                        value = value * -1;
                    }
                    if (first)
                    {
                        stringBuilder.Append(summary.Descriptions[i] + "|" + value.ToString(valueFormat));
                    }
                    else
                    {
                        stringBuilder.Append("|" + value.ToString(valueFormat));
                    }
                    // Values within a point are separated by "*", and the point ends with ";".
                    if (i + 1 < count)
                    {
                        stringBuilder.Append("*");
                    }
                    else
                    {
                        stringBuilder.Append(";");
                    }
                }
                first = false;
            }

            PercentageStandalone = EnergyUsed == 0 ? 0 : (EnerygBought / EnergyUsed * 100);
            // Drops the final separator so the string does not end with ";".
            var data = stringBuilder.Length > 0 ? stringBuilder.ToString(0, stringBuilder.Length - 1) : "";
            if (data.EndsWith(";"))
                data = data.Substring(0, stringBuilder.Length - 1);

            script = "";
            // A builder of three characters or fewer is treated as no data, and no script is
            // emitted.
            if (stringBuilder.Length > 3)
            {
               script = "drawArea('energyOverview', '" + data + "', '', '" + unit + "');";
            }

            return script;

        }
        // for today, use actual data to fill area graph
        var todayData = ProductionConsumption.GetDataPointsForDay(day);
        // Both values carry from one index to the next within a point. The grid share is set at
        // index 0, and what is left to cover is set at index 1 and then reduced by solar and
        // battery.
        var powerGrid = 0d;
        var remainingConsume = 0d;
        // Totals use every raw point, while the chart below uses the filtered points.
        foreach (var hbProductionConsumptionDataPoint in todayData.DataPoints)
        {
            var count = hbProductionConsumptionDataPoint.Values.Count;
            for (int i = 0; i < count; i++)
            {
                var value = hbProductionConsumptionDataPoint.Values[i];
                if (ListOfMeteos[i].Invert)
                {
                    value = value * -1;
                }
                // A positive grid value counts as bought and becomes this point's grid share. A
                // negative one adds to EnergySold as a negative sum and leaves no grid share. Both
                // count toward the balance.
                if (i == 0)
                {
                    if (value > 0)
                    {
                        EnerygBought = EnerygBought + value;
                        powerGrid = value;
                    }
                    else
                    {
                        EnergySold = EnergySold + value;
                        powerGrid = 0;

                    }
                    EnergyBalance = EnergyBalance + value;
                }
                else if (i == 1)
                {
                    // Consumption adds to the used total, and any positive grid share is booked as
                    // grid use. The rest is what solar and then battery may cover.
                    EnergyUsed = EnergyUsed + value;
                    if (powerGrid > 0)
                    {
                        EnergyUsedNetz = EnergyUsedNetz + powerGrid;
                    }
                    remainingConsume = value - powerGrid;

                }
                else if (i == 2)
                {
                    // Solar covers at most what is left. For example, use 2000 with grid 500
                    // leaves 1500; solar 1000 adds 1000 and leaves 500.
                    if (remainingConsume > 0 && value > 0)
                    {
                        if (remainingConsume > value)
                        {
                            EnergyUsedSolar = EnergyUsedSolar + value;
                        }
                        else
                        {
                            EnergyUsedSolar = EnergyUsedSolar + remainingConsume;
                        }
                        remainingConsume = remainingConsume - value;
                    }
                }
                else if (i == 3)
                {
                    // The battery then covers the rest in the same way. Continuing the example,
                    // 500 remain and the battery gives 800, so 500 is booked and the remainder
                    // drops to -300.
                    if (remainingConsume > 0 && value > 0)
                    {
                        if (remainingConsume > value)
                        {
                            EnergyUsedBattery = EnergyUsedBattery + value;
                        }
                        else
                        {
                            EnergyUsedBattery = EnergyUsedBattery + remainingConsume;
                        }
                        remainingConsume = remainingConsume - value;
                    }
                }

            }
        }

        // The two arguments are passed through to GenerateFilteredData, which produces
        // DataPointsFiltered for the chart.
        todayData.GenerateFilteredData(0.1, Filterammount);
        foreach (var hbProductionConsumptionDataPoint in todayData.DataPointsFiltered)
        {
            var count = hbProductionConsumptionDataPoint.Values.Count;
            if (first)
            {
                stringBuilder.Append(dayString + " " + hbProductionConsumptionDataPoint.Time.ToString("HH:mm:ss", CultureInfo.CurrentUICulture) + "&");
            }
            else
            {
                stringBuilder.Append(hbProductionConsumptionDataPoint.Time.ToString("HH:mm:ss", CultureInfo.CurrentUICulture) + "&");
            }
            for (int i = 0; i < count; i++)
            {
                var value = hbProductionConsumptionDataPoint.Values[i];
                if (ListOfMeteos[i].Invert)
                {
                    value = value * -1;
                }
                if (first)
                {
                    stringBuilder.Append(todayData.Descriptions[i] + "|" + value.ToString(valueFormat));
                }
                else
                {
                    stringBuilder.Append("|" + value.ToString(valueFormat));
                }
                if (i + 1 < count)
                {
                    stringBuilder.Append("*");
                }
                else
                {
                    stringBuilder.Append(";");
                }
            }
            first = false;
        }

        // Same derivation and formatting as the past-day branch above, now from today's
        // accumulated totals.
        PercentageStandalone = EnergyUsed == 0 ? 0 : (EnerygBought / EnergyUsed * 100);
        var data2 = stringBuilder.Length > 0 ? stringBuilder.ToString(0, stringBuilder.Length - 1) : "";
        if (data2.EndsWith(";"))
            data2 = data2.Substring(0, stringBuilder.Length - 1);

        script = "";
        if (stringBuilder.Length > 3)
        {
            script = "drawArea('energyOverview', '" + data2 + "', '', '" + unit + "');";
        }

        return script;
    }
    #endregion util page

    #region util
    private static List<KeyValuePair<DateTime, double>> Filter(List<HBProductionConsumption.DataPoint> historyDatas, List<double> averageChange)
    {
        var returnValue = new List<KeyValuePair<DateTime, double>>();
        var lastValue = new List<double>();
        var count = historyDatas.Count;
        for (var a = 0; a < historyDatas.Count; a++)
        {
            var point = historyDatas[a];
            var values = point.Values;
            var indiffValues = new List<double>();
            for (var index = 0; index < values.Count; index++)
            {
                var value = values[index];
                var compareValue = lastValue.Any() && lastValue.Count >= index ? lastValue[index] : -100000;
                var diff = compareValue - value;
                indiffValues.Add(diff);
            }

            
        }

        return returnValue;
    }

    /// <summary>
    /// Registers six client scripts on the page's ScriptManager, each only if the collection does
    /// not report it as present. Without a ScriptManager nothing is added.
    /// </summary>
    private void AddScriptReferences()
    {
        ScriptManager scriptManager = ScriptManager.GetCurrent(Page);
        if (scriptManager != null)
        {
            var javaResourceGenerator = new ScriptReference(@"~/scripts/altavio-javaResourceGenerator.js?rev16382");
            if (!scriptManager.Scripts.Contains(javaResourceGenerator))
                scriptManager.Scripts.Add(javaResourceGenerator);

            javaResourceGenerator = new ScriptReference(@"~/scripts/date.format.js?rev16382");
            if (!scriptManager.Scripts.Contains(javaResourceGenerator))
                scriptManager.Scripts.Add(javaResourceGenerator);

            javaResourceGenerator = new ScriptReference(@"~/scripts/graph/raphael-min.js?rev16382");
            if (!scriptManager.Scripts.Contains(javaResourceGenerator))
                scriptManager.Scripts.Add(javaResourceGenerator);

            javaResourceGenerator = new ScriptReference(@"~/scripts/graph/morris.js?rev16382");
            if (!scriptManager.Scripts.Contains(javaResourceGenerator))
                scriptManager.Scripts.Add(javaResourceGenerator);

            javaResourceGenerator = new ScriptReference(@"~/scripts/graph/mta.min.js?rev16382");
            if (!scriptManager.Scripts.Contains(javaResourceGenerator))
                scriptManager.Scripts.Add(javaResourceGenerator);

            javaResourceGenerator = new ScriptReference(@"~/scripts/altavio-energy.js?rev16382");
            if (!scriptManager.Scripts.Contains(javaResourceGenerator))
                scriptManager.Scripts.Add(javaResourceGenerator);
        }
    }
    #endregion util

    /// <summary>
    /// Returns the battery percentage truncated to an integer, a "|", then 0 if the value is
    /// positive and 2 otherwise. For example, 57.8 gives "57|0". An empty string means the sensor
    /// was not found.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string UpdateBatteryPower()
    {
        var meteo = Sensors.HBMeteo.FindByEntryName("Battery_Percentage");
        if (meteo == null || !meteo.Exists())
        {
            return "";
        }
        var returnValue = meteo.ActValue;
        
        return (int)returnValue +"|"+ (returnValue > 0 ? 0 : 2);
    }

    /// <summary>
    /// Relies on ListOfMeteos having been set by an earlier Page_Load in this application. Returns
    /// six fields in label order: grid, consumption, solar, car, battery power and battery
    /// percentage. Each field is followed by ";", so a missing sensor leaves an empty field and the
    /// positions stay fixed.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string UpdatePowerNow()
    {
        var returnValue = new StringBuilder();


        var hbMeteo = Sensors.HBMeteo.FindByEntryName(ListOfMeteos[0].Entryname);
        if (hbMeteo != null && hbMeteo.Exists())
        {
            var powerNow = hbMeteo.ActValue;
            returnValue.Append(powerNow < 1000 ? powerNow + " W" : (powerNow / 1000).ToString("0.00") + " KW");
            powerNow = powerNow / 1000;
            if (powerNow > 0)
                returnValue.Append(" ( " + ((powerNow) * 0.19f).ToString("0.00") + " Chf/H)");
            else
                returnValue.Append(" ( " + ((powerNow) * 0.7f).ToString("0.00") + " Chf/H)");
        }
        // The separator is appended whether or not the sensor exists, so the client can split by
        // position.
        returnValue.Append(";");

        var hbMeteo2 = Sensors.HBMeteo.FindByEntryName(ListOfMeteos[1].Entryname);
        if (hbMeteo2 != null && hbMeteo2.Exists())
        {
            var powerNow = hbMeteo2.ActValue;
            returnValue.Append((powerNow / 1000).ToString("0.00") + " KW");
        }
        returnValue.Append(";");

        var hbMeteo3 = Sensors.HBMeteo.FindByEntryName(ListOfMeteos[2].Entryname);
        if (hbMeteo3 != null && hbMeteo3.Exists())
        {
            var powerNow = hbMeteo3.ActValue;
            returnValue.Append((powerNow / 1000).ToString("0.00") + " KW");
        }
        returnValue.Append(";");

        returnValue.Append(HBMemo.FindMemoryByName("Power_Car").Value + " W");
        returnValue.Append(";");

        var hbMeteo4 = Sensors.HBMeteo.FindByEntryName(ListOfMeteos[3].Entryname);
        if (hbMeteo4 != null && hbMeteo4.Exists())
        {
            var powerNow = hbMeteo4.ActValue;
            returnValue.Append((powerNow / 1000).ToString("0.00") + " KW");
        }
        returnValue.Append(";");

        var hbMeteo5 = Sensors.HBMeteo.FindByEntryName("Battery_Percentage");
        if (hbMeteo5 != null && hbMeteo5.Exists())
        {
            var powerNow = hbMeteo5.ActValue;
            returnValue.Append(powerNow.ToString("0") + "%");
        }
        returnValue.Append(";");

        return returnValue.ToString();
    }

    /// <summary>
    /// Steps one day back from the session date. Only a missing or non-DateTime session value falls
    /// back to yesterday, and the forward button is shown again.
    /// </summary>
    protected void DayBack_OnClick(Object sender, EventArgs e)
    {
        try
        {
            // Unboxing a missing session entry throws, which sends control to the fallback below.
            DesiredDateTime = ((DateTime) (Session["RequestedDate"])).AddDays(-1);
        }
        catch (Exception)
        {
            DesiredDateTime = DateTime.Today.AddDays(-1);
        }
        Session["RequestedDate"] = DesiredDateTime;
        ButtonDayForwoard.Visible = true;

        SetDateLabel(DesiredDateTime);
    }

    /// <summary>
    /// Steps one day forward from the session date, falling back to today when the session value
    /// cannot be read.
    /// </summary>
    protected void ButtonDayForwoard_OnClick(Object sender, EventArgs e)
    {
        try
        {
            DesiredDateTime = ((DateTime)(Session["RequestedDate"])).AddDays(1);
        }
        catch (Exception)
        {
            DesiredDateTime = DateTime.Today;
        }
        Session["RequestedDate"] = DesiredDateTime;
        // Reaching today hides the forward button, so the date cannot move past today through this
        // button.
        if (DesiredDateTime == DateTime.Today)
        {
            ButtonDayForwoard.Visible = false;
        }

        SetDateLabel(DesiredDateTime);
    }

    /// <summary>
    /// Returns "Heute", "Gestern" or "Vorgestern" for today, one day ago or two days ago. Any other
    /// date uses the long date pattern of the current culture. The click handlers ignore the
    /// result; only Page_PreRender passes it to the client.
    /// </summary>
    private string SetDateLabel(DateTime date)
    {
        if (date == DateTime.Today)
        {
            return "Heute";
        }
        if (date == DateTime.Today.AddDays(-1))
        {
            return "Gestern";
        }
        if (date == DateTime.Today.AddDays(-2))
        {
            return "Vorgestern";
        }
        return date.ToString("D");
    }
}
