/*
 * Code-behind for one meter's trigger panel. The host sets Meter, IsConsumption and
 * MeterTriggerList before load. Page_Load shows the consumption or production bounds with their
 * unit and rebuilds one MeterTrigger control per trigger. Save saves each trigger control and then
 * rebuilds them; the hidden add button creates a trigger and reloads the page.
 */
using System;
using System.Collections.Generic;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using Resources;

using System.Web;
using System.Data;
using System.Data.Sql;
using System.Data.SqlClient;

using HouseBaseData.Sensors.Meters;

public partial class Panels_Computer_Assistants_Metering_MeteringTriggers : System.Web.UI.UserControl
{
    /// <summary>
    /// Bounds shown in the labels and passed to each MeterTrigger; a bound keeps its earlier value
    /// (0 on a new instance) when its source string does not parse as an integer.
    /// </summary>
    public int Min;
    public int Max;

    /// <summary>
    /// Case-insensitive; matches one comparison such as "VALUE &gt; 10" or "value &lt; -2.5", or
    /// two comparisons joined by OR such as "VALUE &lt; 0 OR VALUE &gt; 30".
    /// </summary>
    public System.Text.RegularExpressions.Regex IsSimpleRegex = new System.Text.RegularExpressions.Regex(@"(?i)^\bVALUE\b\s*[<>]{1}\s*[-]{0,1}\d+[.]{0,1}\d*\s*OR\s*\bVALUE\b\s*[<>]{1}\s*[-]{0,1}\d+[.]{0,1}\d*$|^(?i)^\bVALUE\b\s*[<>]{1}\s*[-]{0,1}\d+[.]{0,1}\d*\s*$");

    public HBMeter Meter { get; set; }
    public HBMeter MeterValue { get; set; }

    public List<HBMeterTrigger> MeterTriggerList { get; set; }
    public bool IsConsumption { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        int max1;
        int max2;

        int min1;
        int min2;

        if (this.IsConsumption)
        {
            // Both TryParse calls read the same string, so max1 equals max2 and Max becomes that
            // integer: "120" gives 120, while "12.5" fails and leaves Max unchanged.
            if (Int32.TryParse(this.Meter.Consumption.MaxValue, out max1) && Int32.TryParse(this.Meter.Consumption.MaxValue, out max2))
            {
                this.Max = max1 > max2 ? max1 : max2;
            }

            if (Int32.TryParse(this.Meter.Consumption.MinValue, out min1) && Int32.TryParse(this.Meter.Consumption.MinValue, out min2))
            {
                this.Min = min1 > min2 ? min1 : min2;
            }
        }
        else
        {
            if (Int32.TryParse(this.Meter.Production.MaxValue, out max1) && Int32.TryParse(this.Meter.Production.MaxValue, out max2))
            {
                this.Max = max1 > max2 ? max1 : max2;
            }

            if (Int32.TryParse(this.Meter.Production.MinValue, out min1) && Int32.TryParse(this.Meter.Production.MinValue, out min2))
            {
                this.Min = min1 > min2 ? min1 : min2;
            }
        }

        string unit = this.Meter.GetMeterUnit();

        this.TopLabel.Text = (this.Max + " " + unit);
        this.TopLabel.ToolTip = "Max: " + this.Max + " " + unit;
        this.BotLabel.Text = (this.Min + " " + unit);
        this.BotLabel.ToolTip = "Min: " + this.Min + " " + unit;



        this.LoadTriggers();
    }

    private void LoadTriggers()
    {
        this.PlaceHolderTriggers.Controls.Clear();

        // Throws if MeterTriggerList was not set; an empty list leaves the placeholder empty.
        foreach (HBMeterTrigger trigger in MeterTriggerList)
        {
            Panels_Computer_Assistants_Metering_MeterTrigger t = (Panels_Computer_Assistants_Metering_MeterTrigger)LoadControl("~/Panels/Computer/Assistants/Metering/MeterTrigger.ascx");
            t.Trigger = trigger;
            t.Meter = this.Meter;
            t.MinValue = this.Min;
            t.MaxValue = this.Max;
            t.IsConsumption = this.IsConsumption;


            // Rules that are null, blank or match the regex open in simple mode; "VALUE > 5 AND
            // VALUE < 9" does not match.
            t.IsSimpleMode = string.IsNullOrWhiteSpace(trigger.Rule) || this.IsSimpleRegex.IsMatch(trigger.Rule);
            this.PlaceHolderTriggers.Controls.Add(t);
        }
    }

    public void Save()
    {
        // Each child is cast to MeterTrigger, which holds because LoadTriggers adds only those
        // controls.
        foreach (Panels_Computer_Assistants_Metering_MeterTrigger t in this.PlaceHolderTriggers.Controls)
        {
            t.Save();
        }
        this.LoadTriggers();
    }

    protected void AddTrigger_OnClick(object sender, EventArgs e)
    {
        if (this.IsConsumption)
        {
            HBMeterValue meterValue = this.Meter.Consumption;
            // The name is "New" followed by the year, month, day, second and millisecond, joined
            // with no padding or separators. A null result means creation failed, so an alert is
            // shown and the page is not reloaded.
            if (meterValue.CreateNewMeterTrigger("New" + DateTime.Now.Year + DateTime.Now.Month + DateTime.Now.Day + DateTime.Now.Second + DateTime.Now.Millisecond) == null)
            {
                ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(global::Resources.Resource.CONFIG_METEO_MSG_ERR_CREATE_TRIGGER) + "');", true);
                return;
            }
            // Reloads the same URL so that the next Page_Load lists the new trigger.
            Response.Redirect(Request.RawUrl);
        }
        else
        {
            HBMeterValue meterValue = this.Meter.Production;
            if (meterValue.CreateNewMeterTrigger("New" + DateTime.Now.Year + DateTime.Now.Month + DateTime.Now.Day + DateTime.Now.Second + DateTime.Now.Millisecond) == null)
            {
                ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(global::Resources.Resource.CONFIG_METEO_MSG_ERR_CREATE_TRIGGER) + "');", true);
                return;
            }
            Response.Redirect(Request.RawUrl);
        }

    }
}
