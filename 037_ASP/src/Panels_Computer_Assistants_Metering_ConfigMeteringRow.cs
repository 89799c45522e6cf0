/*
 * User control for one meter's row in the metering configuration list. The host must set Meter
 * before Page_Load. Page_Load fills the row title, subtitle and description and passes the meter
 * to the manual-entry popup. The button handlers open that popup, delete the meter, or redirect to
 * the meter's config or trigger page; Save only copies the edited description back onto Meter.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using Resources;

using System.Web;
using System.Data.Sql;
using System.Data.SqlClient;

public partial class Panels_Computer_Assistants_Metering_ConfigMeteringRow : System.Web.UI.UserControl
{
    protected System.Web.UI.WebControls.HiddenField SelectedMeterToAddManualData;
    protected System.Web.UI.WebControls.Label DescriptionLabel;
    protected System.Web.UI.WebControls.TextBox DescriptionTextBox;
    protected System.Web.UI.WebControls.Label AddValueLabel;
    protected ASP.usercontrols_button_ascx AddValueManualy;
    protected System.Web.UI.WebControls.Label ConfigText;
    protected ASP.usercontrols_button_ascx ButtonGoToConfig;
    protected System.Web.UI.WebControls.Label Triggers;
    protected ASP.usercontrols_button_ascx ButtonGoToTriggers;
    protected System.Web.UI.WebControls.Label DeleteTriggerLabel;
    protected ASP.usercontrols_button_ascx ButtonDeleteMeter;
    protected ASP.panels_computer_assistants_metering_popupaddmanualdata_ascx PopUpManualEntry;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowMeter;

    protected System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }

    // Meter 
    public HouseBaseData.Sensors.Meters.HBMeter Meter { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {


        // Throws if the host has not set Meter before load.
        this.ConfigRowMeter.Title = this.Meter.DisplayName;
        this.ConfigRowMeter.Subtitle = this.Meter.EntryName;

        // prompt confirm before delete.
        this.ButtonDeleteMeter.OnClientClick = ButtonDeleteMeter.OnClientClick
            + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_METER) + "'); return false;";

        // Only on the first load: on postback the textbox keeps the user's edit so that Save can
        // read it.
        if (!this.IsPostBack)
        {
            this.DescriptionTextBox.Text = this.Meter.Description;
        }

        this.PopUpManualEntry.Meter = this.Meter;
    }

    /// <summary>
    /// Sets the description on Meter only; storing the meter is left to the caller.
    /// </summary>
    public void Save()
    {
        this.Meter.Description = this.DescriptionTextBox.Text;
    }

    protected void ButtonDeleteMeter_OnClick(object sender, EventArgs e)
    {
        // Example: a Medium of Water gives ConfigMetering.aspx?Mode=Water&BackAds=Metering.aspx.
        string nextPage = "ConfigMetering.aspx?Mode=" + this.Meter.Medium + "&BackAds=Metering.aspx";
        this.Meter.Delete();
        Response.Redirect(nextPage);
    }

    protected void AddValueManualy_OnClick(object sender, EventArgs e)
    {
        // Caption is the localized NEW_VALUE text followed by the unit in brackets, e.g. unit kWh
        // gives "<NEW_VALUE> (kWh)".
        this.PopUpManualEntry.Description = global::Resources.Resource.NEW_VALUE + " (" + this.Meter.GetMeterUnit() + ")";
        this.PopUpManualEntry.PopUpVisible = true;
    }
    protected void ButtonGoToTriggers_OnClick(object sender, EventArgs e)
    {
        // The meter is identified by its EntryName; BackAds names the list page to return to, with
        // Mode taken from MeterCounterType.
        Response.Redirect("ConfigMeterTrigger.aspx?Meter=" + this.Meter.EntryName + "&BackAds=ConfigMetering.aspx?Mode=" + this.Meter.MeterCounterType);
    }
    protected void ButtonGoToConfig_OnClick(object sender, EventArgs e)
    {
        Response.Redirect("ConfigMeter.aspx?Meter=" + this.Meter.EntryName + "&BackAds=ConfigMetering.aspx?Mode=" + this.Meter.MeterCounterType);
    }
}
