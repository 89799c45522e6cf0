/*
 * Builds a meter configuration page from four tab controls, one per counter type, filling each tab
 * with a row control for every meter of that type. On init a "Mode" query value that names a
 * counter type redirects to the same URL with the matching "selectedTab" index set and Mode
 * emptied. When the master page raises its save event, every row in a tab is saved, then the tab
 * itself, tab by tab.
 */
using System;

public class Panels_Computer_Assistants_Metering_ConfigMetering : Visi2PageBase
{
    protected ASP.panels_computer_assistants_metering_configmeteringtab_ascx ElectricityTab, WaterTab, HeatingTab, GasTab;
    protected System.Web.UI.UpdatePanel MainUpdatePanel;

    public string SelectedMode;
    /// <summary>
    /// Set only when the decoded Mode value parses as a counter type, and used just to choose the
    /// tab to redirect to.
    /// </summary>
    private HouseBaseData.Sensors.Meters.CounterType _selectedMode;

    protected new System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)this.Context.Profile; }
    }

    protected new ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)this.Context.ApplicationInstance; }
    }

    public new ASP.masterpages_config_master Master
    {
        get { return (ASP.masterpages_config_master)((System.Web.UI.Page)this).Master; }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        ElectricityTab.ModeCounterType = HouseBaseData.Sensors.Meters.CounterType.Electricity;
        WaterTab.ModeCounterType = HouseBaseData.Sensors.Meters.CounterType.Water;
        HeatingTab.ModeCounterType = HouseBaseData.Sensors.Meters.CounterType.Heating;
        GasTab.ModeCounterType = HouseBaseData.Sensors.Meters.CounterType.Gas;

        ((MasterPages_Config)Master).SaveClicked += new EventHandler(Master_SaveClicked);
        ((MasterPages_Config)Master).SetBackAds = "Metering.aspx";

        if (!String.IsNullOrWhiteSpace(Request.QueryString["Mode"]))
        {
            SelectedMode = Visi2Helper.UrlDecode(Request.QueryString["Mode"]);
            // Enum.TryParse is case-sensitive here, so "water" fails where "Water" succeeds; a
            // failed parse leaves the page on its current tab without redirecting.
            if (Enum.TryParse(SelectedMode, out _selectedMode))
            {
              SwitchToTab(_selectedMode);
            }
        }


        // Rows are recreated in Page_Init on every request, postbacks included, so they exist and
        // hold posted values when the save event runs.
        Panels_Computer_Assistants_Metering_ConfigMeteringRow ctl;
        foreach (HouseBaseData.Sensors.Meters.HBMeter meter in HouseBaseData.Sensors.Meters.HBMeter.FindAll())
        {
            ctl = (Panels_Computer_Assistants_Metering_ConfigMeteringRow)LoadControl("ConfigMeteringRow.ascx");
            ctl.Meter = meter;

            // A meter whose counter type matches none of the four cases gets a row control that is
            // never added to the page.
            switch (meter.MeterCounterType)
            {
                case HouseBaseData.Sensors.Meters.CounterType.Electricity: ElectricityTab.TabPlaceHolder.Controls.Add(ctl); break;
                case HouseBaseData.Sensors.Meters.CounterType.Water: WaterTab.TabPlaceHolder.Controls.Add(ctl); break;
                case HouseBaseData.Sensors.Meters.CounterType.Heating: HeatingTab.TabPlaceHolder.Controls.Add(ctl); break;
                case HouseBaseData.Sensors.Meters.CounterType.Gas: GasTab.TabPlaceHolder.Controls.Add(ctl); break;
            }
        }
    }

    /// <summary>
    /// Every control in a placeholder is cast to the row type, and each tab is saved after its
    /// rows.
    /// </summary>
    private void Master_SaveClicked(object sender, EventArgs e)
    {
        //for all Tabs --> Save()
        foreach (Panels_Computer_Assistants_Metering_ConfigMeteringRow ctl in ElectricityTab.TabPlaceHolder.Controls)
            ctl.Save();
        ElectricityTab.Save();
        foreach (Panels_Computer_Assistants_Metering_ConfigMeteringRow ctl in WaterTab.TabPlaceHolder.Controls)
            ctl.Save();
        WaterTab.Save();
        foreach (Panels_Computer_Assistants_Metering_ConfigMeteringRow ctl in HeatingTab.TabPlaceHolder.Controls)
            ctl.Save();
        HeatingTab.Save();
        foreach (Panels_Computer_Assistants_Metering_ConfigMeteringRow ctl in GasTab.TabPlaceHolder.Controls)
            ctl.Save();
        GasTab.Save();
    }

    private void SwitchToTab(HouseBaseData.Sensors.Meters.CounterType mode)
    {
        var tabIndex = 0;
        // Any parsed value outside these four cases keeps index 0, the first tab.
        switch (mode)
        {
            case HouseBaseData.Sensors.Meters.CounterType.Electricity: tabIndex = 0; break;
            case HouseBaseData.Sensors.Meters.CounterType.Water: tabIndex = 1; break;
            case HouseBaseData.Sensors.Meters.CounterType.Heating: tabIndex = 2; break;
            case HouseBaseData.Sensors.Meters.CounterType.Gas: tabIndex = 3; break;
        }

        var url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", tabIndex.ToString());
        // Emptying Mode means the redirected request fails the IsNullOrWhiteSpace check and does
        // not redirect again.
        url = Visi2Helper.ReplaceQueryStringValue(url, "Mode", "");
        Response.Redirect(url);
    }
}
