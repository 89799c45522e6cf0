/*
 * Renders the configuration tab for one counter type. It titles the tab from the type and offers a
 * two-button Bar/Area chart choice, which is restored from and saved to a panel parameter keyed by
 * that type. A create button adds a new meter of this type by name and reloads the metering
 * configuration page. If creation returns null, an alert is shown instead.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Sensors.Meters;

public partial class Panels_Computer_Assistants_Metering_ConfigMeteringTab : UserControl
{
    /// <summary>
    /// ModeCounterType must be assigned before Init, because the title and the tab label are
    /// derived from it here.
    /// </summary>
    protected void Page_Init(Object sender, EventArgs e)
    {
        ConfigTabMeterGroup.Title = HBMeter.LocalizedMeterType(ModeCounterType) + " " + Resources.Resource.CONFIGURE;
        ConfigTabMeterGroup.Tab = HBMeter.LocalizedMeterType(ModeCounterType);
        MultiSelectType.Width = 200;
        MultiSelectType.Color = "000000";
        MultiSelectType.SymbolColor = "FFFFFF";
        MultiSelectType.SymbolOffsetY = 13;
        MultiSelectType.Margin = 5;
        MultiSelectType.Size = 70;
        MultiSelectType.FontSize = "12";
        MultiSelectType.OffsetY = 40;
        MultiSelectType.Buttons = new List<UserControls_MultiButtonControl.ButtonElement>
        {
            new UserControls_MultiButtonControl.ButtonElement {
                Name = "Bar", 
                Description = Resources.Resource.CONFIG_METERING_CHOICE_BAR_DIAGRAM,
                Symbol = "tmi-signal",
                TextColor = "9999999",
                TextPressedColor = "FFFFFF",
                BGColor = "000000",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex
            },
            new UserControls_MultiButtonControl.ButtonElement {
                Name = "Area", 
                Description = Resources.Resource.CONFIG_METERING_CHOICE_AREA_DIAGRAM,
                Symbol = "tmi-chart",
                TextColor = "999999",
                TextPressedColor = "FFFFFF",
                BGPressedColor = GlobalParameters.DefaultGreenColorAsHex
            }
        };
    }

    protected void Page_Load(Object sender, EventArgs e)
    {
        // The stored choice is applied only on the first load, so a postback keeps whatever the
        // user has just selected.
        if (!IsPostBack)
        {
            var myVisi2Helper = new Visi2Helper(Request, Response);
            // The key includes the counter type, so each type keeps its own chart choice; with no
            // stored value, "false" selects Area.
            var useBarDiagram = myVisi2Helper.GetPanelParameter("Metering_UseBarDiagram" + ModeCounterType, "false");
            MultiSelectType.SetSelected = bool.Parse(useBarDiagram) ? "Bar" : "Area";
        }
    }

    public void Save()
    {
        var myVisi2Helper = new Visi2Helper(Request, Response);
        // Any selection other than "Bar" is saved as "False", i.e. Area; bool.Parse in Page_Load
        // reads back the "True"/"False" written here.
        bool useBarDiagram = MultiSelectType.GetSelected.Equals("Bar", StringComparison.InvariantCultureIgnoreCase);
        myVisi2Helper.SetPanelParameter("Metering_UseBarDiagram" + ModeCounterType, useBarDiagram.ToString());
    }

    public CounterType ModeCounterType { get; set; }

    public PlaceHolder TabPlaceHolder => MeterPlaceHolder;

    protected void ButtonCreateMetering_OnClick(object sender, EventArgs e)
    {
        var meter = HBMeter.CreateNewMeter(TextBoxName.Text, ModeCounterType);
        // A null meter is reported with the "already exists" message.
        if (meter == null)
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_METERING_MSG_ERR_METER_ALREADY_EXISTS) + "');", true);
        }
        else
        {
            // Reloads the configuration page for the same counter type, with Metering.aspx passed
            // as the back target.
            string redirect = "ConfigMetering.aspx?Mode=" + ModeCounterType + "&BackAds=Metering.aspx";
            Response.Redirect(redirect);
        }
    }
}
