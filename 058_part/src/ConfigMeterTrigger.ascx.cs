/*
 * Shows and edits one metering device chosen by the "Meter" query value. In Page_Init it loads the
 * meter, adds one MeteringTriggers child control for the consumption triggers and one for the
 * production triggers, and builds a min/avg/max summary grid. When the master page raises its save
 * event, each child's Save runs. Two buttons open a shared min/max popup and record in a hidden
 * field which side, production or consumption, it is editing. The confirm postback then writes the
 * values to that side and reloads the page.
 */
using System;
using System.Globalization;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;
using HouseBaseData.Sensors.Meters;

public partial class Panels_Computer_Assistants_Metering_ConfigMeterTrigger : Visi2PageBase, IRequiresSessionState
{
    public ASP.masterpages_config_master Master => (ASP.masterpages_config_master)base.Master;

    public HBMeter Meter { get; set; }

    /// <summary>
    /// Kept in a hidden field so the choice survives the postback between opening the popup and
    /// confirming it; any value other than "production", including an empty one, reads as false and
    /// therefore means consumption.
    /// </summary>
    public bool PopUpProduction
    {
        get => HiddenSelectedPopUp.Value.Equals("production", StringComparison.InvariantCultureIgnoreCase);
        set => HiddenSelectedPopUp.Value = value ? "production" : "consumption";
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        // Without the query value Meter stays null, and the whole setup block below is skipped.
        if (!String.IsNullOrWhiteSpace(Request.QueryString["Meter"]))
        {
            Meter = HBMeter.GetMeterByName(Visi2Helper.UrlDecode(Request.QueryString["Meter"]));
        }
        // This is subscribed even when no meter was loaded; the handler then finds both
        // placeholders empty and saves nothing.
        Master.SaveClicked += MasterOnSaveClicked;
        if (Meter != null)
        {
            MeterTriggerTab.Tab = Meter.DisplayName;
            MeterTriggerTab.Title = Meter.DisplayName + " " + Resources.Resource.CONFIGURE;
            // The back link returns to the metering list filtered to this meter's counter type.
            Master.SetBackAds = "ConfigMetering.aspx?Mode=" + Meter.MeterCounterType;
            var scriptManager = ScriptManager.GetCurrent(Page);
            if (scriptManager != null)
            {
                scriptManager.Scripts.Add(new ScriptReference(Page.ResolveUrl("~/scripts/altavio-meteoTrigger.js?rev16382")));
            }
            // The child controls are created in Page_Init on every request, so they exist again
            // before postback data and events are handled.
            var metertriggersPageConsumption = (Panels_Computer_Assistants_Metering_MeteringTriggers)LoadControl("MeteringTriggers.ascx");
            metertriggersPageConsumption.MeterTriggerList = Meter.Consumption.Triggers;
            metertriggersPageConsumption.Meter = Meter;
            metertriggersPageConsumption.IsConsumption = true;
            PlaceHolderMeteoTriggersConsumption.Controls.Add(metertriggersPageConsumption);

            var metertriggersPageProduction = (Panels_Computer_Assistants_Metering_MeteringTriggers)LoadControl("MeteringTriggers.ascx");
            metertriggersPageProduction.MeterTriggerList = Meter.Production.Triggers;
            metertriggersPageProduction.Meter = Meter;
            metertriggersPageProduction.IsConsumption = false;
            PlaceHolderMeteoTriggersProductions.Controls.Add(metertriggersPageProduction);
            LoadMeterValues();
        }
    }

    /// <summary>
    /// Each placeholder holds only the one trigger control added in Page_Init, which matches the
    /// cast in each foreach.
    /// </summary>
    private void MasterOnSaveClicked(object sender, EventArgs eventArgs)
    {
        foreach (Panels_Computer_Assistants_Metering_MeteringTriggers control in PlaceHolderMeteoTriggersConsumption.Controls)
        {
            control.Save();
        }
        foreach (Panels_Computer_Assistants_Metering_MeteringTriggers control in PlaceHolderMeteoTriggersProductions.Controls)
        {
            control.Save();
        }
    }

    /// <summary>
    /// Builds a grid of floated 100px cells: a blank corner cell, then the Min/Avg/Max headers,
    /// then one captioned row per side. Production gates everything: without production data
    /// nothing is shown at all, and the consumption row is added only after the production row.
    /// </summary>
    private void LoadMeterValues()
    {
        if (!Meter.Production.ValueDataExists()) return;
        // Clearing first keeps a repeated call from adding the grid twice.
        PlaceHolderShowMeteoData.Controls.Clear();
        
        //Add min avr max caption
        var emptyValueLabel = new Panel
        {
            Width = 100
        };
        // The empty cell sits above the row caption column, so the headers line up over the value
        // columns.
        emptyValueLabel.Attributes["style"] = "float:left;width:100px;height:10px;";
        PlaceHolderShowMeteoData.Controls.Add(emptyValueLabel);

        PlaceHolderShowMeteoData.Controls.Add(AddHeaderPanel("Min"));
        PlaceHolderShowMeteoData.Controls.Add(AddHeaderPanel("Avg"));
        PlaceHolderShowMeteoData.Controls.Add(AddHeaderPanel("Max"));
        PlaceHolderShowMeteoData.Controls.Add(AddClearPanel());
        
        //Add production values
        var lstAvrProduction = Meter.Production.ValuesAvr.Select(o => Double.Parse(o.Value)).ToList();
        
        PlaceHolderShowMeteoData.Controls.Add(AddValuePanel(Resources.Resource.CONFIG_METERING_PRODUCTION, Resources.Resource.CONFIG_METERING_PRODUCTION));
        var value = Meter.Production.MinValue + " " + Meter.Production.Unit;
        PlaceHolderShowMeteoData.Controls.Add(AddValuePanel(value, value));
        // The average is the sum of the parsed stored values divided by their count. For example,
        // "2", "4" and "9" give 15 / 3 = 5, which is shown with a dot decimal and the unit, such
        // as "5 kWh".
        value = (lstAvrProduction.Sum() / Meter.Production.ValuesAvr.Count).ToString(CultureInfo.InvariantCulture) + " " + Meter.Production.Unit;
        PlaceHolderShowMeteoData.Controls.Add(AddValuePanel(value, value));
        value = Meter.Production.MaxValue + " " + Meter.Production.Unit;
        PlaceHolderShowMeteoData.Controls.Add(AddValuePanel(value, value));

        // A missing consumption series simply ends the grid after the production row; the clear
        // panel starts a new float row.
        if (!Meter.Consumption.ValueDataExists()) return;
        PlaceHolderShowMeteoData.Controls.Add(AddClearPanel());
        //Add consumption values
        var lstAvrConsumption = Meter.Consumption.ValuesAvr.Select(o => Double.Parse(o.Value)).ToList();
        
        PlaceHolderShowMeteoData.Controls.Add(AddValuePanel(Resources.Resource.CONFIG_METERING_CONSUMPTION, Resources.Resource.CONFIG_METERING_CONSUMPTION));
        value = Meter.Consumption.MinValue + " " + Meter.Consumption.Unit;
        PlaceHolderShowMeteoData.Controls.Add(AddValuePanel(value, value));
        // The consumption average is computed the same way as the production one: the parsed
        // values are summed and divided by their count.
        value = (lstAvrConsumption.Sum() / Meter.Consumption.ValuesAvr.Count).ToString(CultureInfo.InvariantCulture) + " " + Meter.Consumption.Unit;
        PlaceHolderShowMeteoData.Controls.Add(AddValuePanel(value, value));
        value = Meter.Consumption.MaxValue + " " + Meter.Consumption.Unit;
        PlaceHolderShowMeteoData.Controls.Add(AddValuePanel(value, value));
    }

    /// <summary>
    /// A zero-width clear:both panel ends the current float row, so the next cells start on a new
    /// line.
    /// </summary>
    private static Panel AddClearPanel()
    {
        var clearPanel = new Panel
        {
            Width = 0
        };
        clearPanel.Attributes["style"] = "clear:both;";
        return clearPanel;
    }

    private static Panel AddHeaderPanel(string headerText)
    {
        var headerPanel = new Panel
        {
            Width = 100,
            CssClass = "valueDescContainer"
        };
        var headerLabel = new Label
        {
            Text = headerText
        };
        headerPanel.Controls.Add(headerLabel);
        return headerPanel;
    }

    /// <summary>
    /// The visible text is HTML-encoded before it is placed in the label; the caller passes the
    /// same string for both text and tooltip.
    /// </summary>
    private static Panel AddValuePanel(string valueText, string tooltip)
    {
        var headerPanel = new Panel
        {
            Width = 100,
            CssClass = "valueLabelContainer"
        };
        var headerLabel = new Label
        {
            Text = HttpUtility.HtmlEncode(valueText),
            ToolTip = tooltip
        };
        headerPanel.Controls.Add(headerLabel);
        return headerPanel;
    }

    /// <summary>
    /// Opens the popup for production, pre-filled with the current limits and the meter unit. It
    /// sets PopUpProduction so SetMinMax_OnClick writes back to production.
    /// </summary>
    protected void ConfigProduction_OnClick(object sender, EventArgs e)
    {
        PanelSetMinMax.Visible = true;
        TextMin.Text = Resources.Resource.CONFIG_METER_TRIGGER_PRODUCTION_POPUP_MIN;
        TextMax.Text = Resources.Resource.CONFIG_METER_TRIGGER_PRODUCTION_POPUP_MAX;
        TextUnitMin.Text = Meter.GetMeterUnit();
        TextUnitMax.Text = Meter.GetMeterUnit();
        PopUpProduction = true;
        TextBoxSetMin.Text = Meter.Production.MinValue;
        TextBoxSetMax.Text = Meter.Production.MaxValue;
    }

    /// <summary>
    /// Mirrors the production handler, but targets the consumption side.
    /// </summary>
    protected void ConfigConsumption_OnClick(object sender, EventArgs e)
    {
        PanelSetMinMax.Visible = true;
        TextMin.Text = Resources.Resource.CONFIG_METER_TRIGGER_CONSUMPTION_POPUP_MIN;
        TextMax.Text = Resources.Resource.CONFIG_METER_TRIGGER_CONSUMPTION_POPUP_MAX;
        TextUnitMin.Text = Meter.GetMeterUnit();
        TextUnitMax.Text = Meter.GetMeterUnit();
        PopUpProduction = false;
        TextBoxSetMin.Text = Meter.Consumption.MinValue;
        TextBoxSetMax.Text = Meter.Consumption.MaxValue;
    }

    /// <summary>
    /// The redirect ends this response and reloads the same URL. The trigger controls and the
    /// summary grid are then rebuilt from the updated meter.
    /// </summary>
    protected void SetMinMax_OnClick(object sender, EventArgs e)
    {
        if (PopUpProduction)
        {
            Meter.Production.MinValue = TextBoxSetMin.Text;
            Meter.Production.MaxValue = TextBoxSetMax.Text;
        }
        else
        {
            Meter.Consumption.MinValue = TextBoxSetMin.Text;
            Meter.Consumption.MaxValue = TextBoxSetMax.Text;
        }

        PanelSetMinMax.Visible = false;
        Response.Redirect(Request.RawUrl);
    }

    /// <summary>
    /// Only hides the popup; nothing is written to the meter.
    /// </summary>
    protected void Cancel_OnClick(object sender, EventArgs e)
    {
        PanelSetMinMax.Visible = false;
    }
}
