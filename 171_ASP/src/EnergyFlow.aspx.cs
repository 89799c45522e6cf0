/*
 * Shows a house's energy flow over the last 24 hours and serves live readings to the client. On
 * each request, Page_Load loads the production/consumption data and its meter list into static
 * properties. Page_PreRender then calls GenerateDataForToday, which adds yesterday's recent points
 * and all of today's points to the instance totals. Page_PreRender turns those totals into labels
 * and a startup script for the energy mix chart. The static UpdateValues web method reads current
 * meter values directly, reusing the static data if a page request has already set it, and returns
 * them as one semicolon-separated string.
 */
using HouseBaseData;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Controls;
using HouseBaseData.Sensors;
using System.Web.Services;

public partial class mobile_Assistants_EnergyFlow : Visi2PageBase
{
    #region Pagevariables

    /// <summary>
    /// Static, so it is shared by every instance of the page and is visible to the static
    /// UpdateValues, which has no page instance of its own.
    /// </summary>
    public static HBProductionConsumption ProductionConsumption { get; set; }
    public static List<HBProductionConsumption.ProducionConsumtionMeteo> ListOfMeteos { get; set; }

    public double PercentageStandalone { get; set; }
    public double EnerygBought { get; set; }
    public double EnergyUsed { get; set; }
    public double EnergyBalance { get; set; }
    public double EnergySold { get; set; }
    public static double Filterammount { get; set; }

    public double EnergyUsedSolar { get; set; }
    public double EnergyUsedBattery { get; set; }
    public double EnergyUsedNetz { get; set; }

    public DateTime DesiredDateTime { get; set; }    


    #endregion
    protected void Page_Load(object sender, EventArgs e)
    {
        // Replaced on every page load; UpdateValues only creates its own when this is still null.
        ProductionConsumption = new HBProductionConsumption();
        ListOfMeteos = ProductionConsumption.ListOfMeteos;


        AddScriptReferences();
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        // Must run first, because the percentages and labels below read the totals it accumulates.
        GenerateDataForToday();

        // Each mix share is a percentage of total consumption. When EnergyUsed is zero the
        // shares are set to 0.
        int valueSolar = EnergyUsed == 0 ? 0 : (int)System.Math.Round(EnergyUsedSolar / EnergyUsed * 100, 0);
        int valueBattery = EnergyUsed == 0 ? 0 : (int)System.Math.Round(EnergyUsedBattery / EnergyUsed * 100, 0);
        // Each share is rounded separately, so 33.4, 33.3 and 33.3 become 33, 33 and 33, and the
        // three need not add up to 100.
        int valueNetz = EnergyUsed == 0 ? 0 : (int)System.Math.Round(EnergyUsedNetz / EnergyUsed * 100, 0);


        // The share of consumption that was bought: 50 bought of 200 used gives 25, so the label
        // shows 75.00%. Zero use gives 0 here, and the label shows 100.00%.
        PercentageStandalone = EnergyUsed == 0 ? 0 : EnerygBought / EnergyUsed * 100;
        LabelStandalone.Text = (100 - PercentageStandalone).ToString("00.00") + "%";
        var energyuse = (EnergyUsed / 1000 / 60 / 6);
        var energybought = (EnerygBought / 1000 / 60 / 6);
        var energysold = (EnergySold / 1000 / 60 / 6);

        // Sold values are accumulated as zero or negative, so energysold is not positive and is
        // negated for display.
        LabelEnergyBoughtUsed.Text = energyuse.ToString("0.0") + " / " + energybought.ToString("0.0") + " / " + (energysold * -1).ToString("0.0") + " KW";

        // The startup script calls the client function SetupEnergyMix with the three rounded
        // shares after a 200 ms delay.
        string setScriptEnergyMix = "setTimeout(function(){SetupEnergyMix(" + valueSolar + "," + valueBattery + "," + valueNetz + ")},200);";

        ScriptManager.RegisterStartupScript(Page, GetType(), "initialstandalone", setScriptEnergyMix, true);


        // Abs makes both amounts positive, whatever the sign of the totals.
        var costsell = (System.Math.Abs(energysold) * (float)0.071);
        var costbuy = (System.Math.Abs(energybought) * (float)0.16);
        double balance = 0;
        // The balance is always the non-negative difference, and the CSS class carries the
        // direction: red when buying costs more, green otherwise, including when both costs are
        // equal.
        if (costbuy > costsell)
        {
            balance = costbuy - costsell;
            LabelFinancial.CssClass = "font-22 text-red";
        }
        else
        {
            balance = costsell - costbuy;
            LabelFinancial.CssClass = "font-22 text-green";
        }
                
        LabelFinancial.Text = balance.ToString("0.0") + " CHF";



    }


    private void AddScriptReferences()
    {
        // Without a ScriptManager on the page, no script is added.
        ScriptManager sm = ScriptManager.GetCurrent(Page);

        if (sm != null)
        {
            var scriptRefG = new ScriptReference("~/scripts/altavio-javaResourceGenerator.js" + "?rev16382");
            // Each reference is only added when the collection does not already report containing
            // it.
            if (!sm.Scripts.Contains(scriptRefG))
            {
                sm.Scripts.Add(scriptRefG);
            }

            scriptRefG = new ScriptReference("~/scripts/date.format.js" + "?rev16382");
            if (!sm.Scripts.Contains(scriptRefG))
            {
                sm.Scripts.Add(scriptRefG);
            }

            scriptRefG = new ScriptReference("~/scripts/graph/raphael-min.js" + "?rev16382");
            if (!sm.Scripts.Contains(scriptRefG))
            {
                sm.Scripts.Add(scriptRefG);
            }

            scriptRefG = new ScriptReference("~/scripts/graph/morris.js" + "?rev16382");
            if (!sm.Scripts.Contains(scriptRefG))
            {
                sm.Scripts.Add(scriptRefG);
            }
        }
    }


    /// <summary>
    /// Sums the last 24 hours into this page's totals, which start at zero with each request. Every
    /// value slot works as a running total.
    /// </summary>
    public void GenerateDataForToday()
    {

        // Both calls take a date at midnight; the 24-hour window is applied only to yesterday's
        // points below.
        HBProductionConsumption.DayData DataPointsForToday = ProductionConsumption.GetDataPointsForDay(DateTime.Today);
        HBProductionConsumption.DayData DataPointsForYesterday = ProductionConsumption.GetDataPointsForDay(DateTime.Today.AddDays(-1));

        // These carry per-point state from one index step to the next: the amount bought at index
        // 0 and the part of consumption not yet covered by a source.
        double energyboughttemp = 0;
        double energyusedtemp = 0;

        foreach (HBProductionConsumption.DataPoint Point in DataPointsForYesterday.DataPoints)
        {
            // Only points from yesterday stamped after this time yesterday are counted. All
            // of today's points are then added.
            if (DateTime.Now.AddHours(-24) < Point.Time)
            {
                var length = Point.Values.Count;
                for (int i = 0; i < length; i++)
                {
                    var value = Point.Values[i];

                    // Each value index must have a matching entry in ListOfMeteos, or indexing
                    // throws; Invert flips that meter's sign before any summing.
                    if (ListOfMeteos[i].Invert)
                    {
                        value *= -1;
                    }

                    // Indexes are handled in order 0 to 3, and each step depends on the one
                    // before. Example: 300 bought at index 0; 1000 used at index 1 adds 300 to
                    // EnergyUsedNetz and leaves 700; solar 500 at index 2 adds 500 and leaves 200;
                    // battery 400 at index 3 adds only the remaining 200.
                    if (i == 0)
                    {
                        if (value > 0)
                        {
                            EnerygBought += value;
                            energyboughttemp = value;
                        }
                        else
                        {
                            // A non-positive value counts as sold and resets the bought amount, so
                            // index 1 then credits nothing to EnergyUsedNetz.
                            EnergySold += value;
                            energyboughttemp = 0;
                        }
                        EnergyBalance += value;
                    }

                    else if (i == 1)
                    {
                        EnergyUsed += value;
                        if (energyboughttemp > 0)
                        {
                            EnergyUsedNetz += energyboughttemp;
                        }
                        energyusedtemp = value - energyboughttemp;
                    }
                    else if (i == 2)
                    {
                        // Solar is credited at most the uncovered remainder; once the remainder
                        // reaches zero or below, later sources add nothing.
                        if ((energyusedtemp > 0) && (value > 0))
                        {
                            if (energyusedtemp > value)
                            {
                                EnergyUsedSolar += value;
                            }
                            else
                            {
                                EnergyUsedSolar += energyusedtemp;
                            }
                            energyusedtemp -= value;
                        }
                    }
                    else if (i == 3)
                    {
                        if ((energyusedtemp > 0) && (value > 0))
                        {
                            if (energyusedtemp > value)
                            {
                                EnergyUsedBattery += value;
                            }
                            else
                            {
                                EnergyUsedBattery += energyusedtemp;
                            }
                            energyusedtemp -= value;
                        }                            
                    }
                }
            }
        }

        // Today's points follow the same per-index rules without the time filter, and they keep
        // adding to the same totals.
        foreach (HBProductionConsumption.DataPoint Point in DataPointsForToday.DataPoints)
        {

            var length = Point.Values.Count;
            for (int i = 0; i < length; i++)
            {
                var value = Point.Values[i];

                if (ListOfMeteos[i].Invert)
                {
                    value *= -1;
                }



                if (i == 0)
                {
                    if (value > 0)
                    {
                        EnerygBought += value;
                        energyboughttemp = value;
                    }
                    else
                    {
                        EnergySold += value;
                        energyboughttemp = 0;
                    }
                    EnergyBalance += value;
                }

                else if (i == 1)
                {
                    EnergyUsed += value;
                    if (energyboughttemp > 0)
                    {
                        EnergyUsedNetz += energyboughttemp;
                    }
                    energyusedtemp = value - energyboughttemp;
                }
                else if (i == 2)
                {
                    if ((energyusedtemp > 0) && (value > 0))
                    {
                        if (energyusedtemp > value)
                        {
                            EnergyUsedSolar += value;
                        }
                        else
                        {
                            EnergyUsedSolar += energyusedtemp;
                        }
                        energyusedtemp -= value;
                    }
                }
                else if (i == 3)
                {
                    if ((energyusedtemp > 0) && (value > 0))
                    {
                        if (energyusedtemp > value)
                        {
                            EnergyUsedBattery += value;
                        }
                        else
                        {
                            EnergyUsedBattery += energyusedtemp;
                        }
                        energyusedtemp -= value;
                    }                        
                }
       
            }
        }
    }

    /// <summary>
    /// The method is static, so it reaches page data only through the static properties;
    /// EnableSession gives it session access.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string UpdateValues()
    {
        var s = new StringBuilder();

        var grafik = "-0.08;1.0;0.0;1;3;86;0;";
        try
        {
            if (ProductionConsumption == null)
            {
                ProductionConsumption = new HBProductionConsumption();
            }

            // Refills the meter list when it is missing or empty; indexes 0 to 3 below must exist.
            if ((ListOfMeteos == null) || (!ListOfMeteos.Any()))
            {
                ListOfMeteos = ProductionConsumption.ListOfMeteos;
            }


            //GetMeteo Productiom
            var Meteo1 = HBMeteo.FindByEntryName(ListOfMeteos[0].Entryname);
            // Kept in Produktion1 for the cost step, since Produktion is reused for each following
            // reading.
            var Produktion = Meteo1.ActValue;
            var Produktion1 = Produktion;
            // The first four fields are each divided by 1000 and formatted with two decimals;
            // fields are joined by semicolons in a fixed order.
            s.Append((Produktion / 1000).ToString("0.00"));
            s.Append(";");
             
            //GetMeteoTotal
            Meteo1 = HBMeteo.FindByEntryName(ListOfMeteos[1].Entryname);
            Produktion = Meteo1.ActValue;
            s.Append((Produktion / 1000).ToString("0.00"));
            s.Append(";");
           
            //GetMeteo part 3
            Meteo1 = HBMeteo.FindByEntryName(ListOfMeteos[2].Entryname);
            Produktion = Meteo1.ActValue;
            s.Append((Produktion / 1000).ToString("0.00"));
            s.Append(";");

            //GetMeteo part 4
            Meteo1 = HBMeteo.FindByEntryName(ListOfMeteos[3].Entryname);
            Produktion = Meteo1.ActValue;
            s.Append((Produktion / 1000).ToString("0.00"));
            s.Append(";");

            //GetMeteo part 5
            Meteo1 = HBMeteo.FindByEntryName("Battery_Percentage");
            Produktion = Meteo1.ActValue;
            // The battery reading is written unscaled as a whole number.
            s.Append((Produktion).ToString("0"));
            s.Append(";");


            //FillCarUsage
            var charginging = 0.0;
            // If the memory value cannot be parsed, TryParse leaves 0, so the field reads 0.00.
            Double.TryParse(HBMemo.FindMemoryByName("Power_Car").Value, out charginging);
            s.Append((charginging / 1000).ToString("0.00"));
            s.Append(";");


            //FillCarSelfUsage
            var charginingSelf = 0.0;
            Double.TryParse(HBMemo.FindMemoryByName("Power_Input_Car").Value, out charginingSelf);
            // Unlike the other fields, this one is divided by 10000 and shown with one decimal.
            s.Append((charginingSelf / 10000).ToString("0.0")); 
            s.Append(";");

            //Calculate Energycost
            Produktion = Produktion1; // Wh
            Produktion = Produktion / 1000; //kw idR
            // Positive first readings use one factor; zero or negative ones use a factor chosen by
            // hour. Example: -2000 at 07:00 gives -2 × 0.19 = -0.38, written as -0.4 Chf/h; at
            // 10:00 it gives -0.24, written as -0.2.
            if (Produktion > 0)
            {
                Produktion = Produktion * (float)0.079;
            }
            else
            {
                // Hours 6, 7 and 8 use the second factor; all other hours use the first.
                if ((DateTime.Now.Hour < 6) || (DateTime.Now.Hour >= 9))
                {
                    Produktion = Produktion * (float)0.12;
                }
                else
                {
                    Produktion = Produktion * (float)0.19;
                }
                    
            }
            s.Append(Produktion.ToString("0.0") + " Chf/h");

        }
        catch (Exception ex)
         {
             // On any failure, the fixed prefix followed by the exception text is returned instead
             // of the readings.
             return grafik + ex;
         }

        return s.ToString();
    }


}
