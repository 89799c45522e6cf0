/*
 * Edits one meter's settings. Page_Init finds the meter named by the URL-decoded "Meter" query
 * value, titles the tab with its display and entry names, and subscribes to the master page's Save
 * event. On the first request, the text boxes, type label and switch are filled from the meter,
 * and Master_SaveClicked copies the same fields back. With no query value or an unknown name,
 * Meter stays null, so no fields are filled and nothing is saved.
 */
using HouseBaseData;
using HouseBaseData.Sensors.Meters;
using System;
using System.Web.UI;
using System.Web.UI.WebControls;

public class Panels_Computer_Assistants_Metering_ConfigMeter : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected TextBox TextBoxDescription;
    protected TextBox TextBoxAddressConsumption;
    protected TextBox TextBoxAddressProduction;
    protected TextBox TextBoxAdjustedRuleConsumption;
    protected TextBox TextBoxAdjustedRuleProduction;
    protected TextBox TextBoxInterface;
    protected TextBox TextBoxInterval;
    protected UserControls_Config_BoolControl MeterDisabled;
    protected Label LabelType;
    protected UserControls_Config_ConfigTabControl MeterTab;

    /// <summary>
    /// Casts the base master, so the cast throws if the page runs under any master other than
    /// MasterPages_Config.
    /// </summary>
    public new MasterPages_Config Master
    {
        get { return (MasterPages_Config)base.Master; }
    }

    public HBMeter Meter { get; set; }

    protected void Page_Init(object sender, EventArgs e)
    {
        if (!string.IsNullOrWhiteSpace(Request.QueryString["Meter"]))
        {
            Meter = HBMeter.GetMeterByName(Visi2Helper.UrlDecode(Request.QueryString["Meter"]));
            if (Meter == null) return;
            MeterTab.Tab = Meter.DisplayName;
            MeterTab.Title = Meter.DisplayName + " " + Resources.Resource.CONFIGURE;
            MeterTab.Subtitle = Meter.EntryName;

            // This subscription runs on every request, postbacks included, because event handlers
            // are not kept between requests.
            Master.SaveClicked += Master_SaveClicked;
        }

        if (Meter == null) return;

        // The fields are filled only on the first request, so on a postback the values the user
        // typed are kept and reach Master_SaveClicked.
        if (!IsPostBack)
        {
            TextBoxDescription.Text = Meter.Description;
            TextBoxAddressConsumption.Text = Meter.AddressConsumption;
            TextBoxAddressProduction.Text = Meter.AddressProduction;
            TextBoxAdjustedRuleConsumption.Text = Meter.AdjustedRuleConsumption;
            TextBoxAdjustedRuleProduction.Text = Meter.AdjustedRuleProduction;
            TextBoxInterface.Text = Meter.Interface;
            TextBoxInterval.Text = Meter.ReadIntervalSec;
            LabelType.Text = Meter.Type;
            // The switch shows the inverse of Disabled, so on means the meter is enabled, and
            // Master_SaveClicked inverts it back.
            MeterDisabled.BoolValue = !Meter.Disabled;
        }
    }

    private void Master_SaveClicked(object sender, EventArgs e)
    {
        if (Meter == null) return;
        Meter.Description = TextBoxDescription.Text;
        Meter.AddressConsumption = TextBoxAddressConsumption.Text;
        Meter.AddressProduction = TextBoxAddressProduction.Text;
        Meter.AdjustedRuleConsumption = TextBoxAdjustedRuleConsumption.Text;
        Meter.AdjustedRuleProduction = TextBoxAdjustedRuleProduction.Text;
        Meter.Interface = TextBoxInterface.Text;
        Meter.ReadIntervalSec = TextBoxInterval.Text;
        Meter.Disabled = !MeterDisabled.BoolValue;
    }
}
