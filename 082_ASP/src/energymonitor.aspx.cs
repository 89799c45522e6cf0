/*
 * Serves the energy monitor page: on first load it fills a dashboard list and four identical meter
 * slots, each made of a sensor list box, an aggregation hidden field and an offset hidden field.
 * Each dashboard item carries its whole dashboard as JSON in the item value, so switching and
 * deleting rebuild a dashboard from the selected item, while saving reads the four slots plus the
 * time-span hidden field and writes through HBEnergyMonitor. ApplyDashboard is the single path
 * from a dashboard back into the controls, used after load, save, delete and selection change.
 * Chart and date-picker scripts are registered on every request.
 */
using System;
using System.Collections.Generic;
using System.Web.UI;
using System.Web.UI.WebControls;
using Newtonsoft.Json;

using HouseBaseData;
using HouseBaseData.Controls.EnergyMonitor;
using HouseBaseData.Sensors;
using HouseBaseData.Sensors.Meteo;

public partial class Panels_Computer_Assistants_Energy_EnergyMonitor : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    /// <summary>
    /// Filled only during the initial, non-postback load; a new page instance handles each request,
    /// so on postbacks it stays null and the handlers work from the list items instead.
    /// </summary>
    private List<HBEnergyMonitorDashboard> EnergyMonitorDashboards { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        // MobileView=true hides the title block and MobileView=false shows it; a missing or
        // unparsable value leaves the visibility set in markup untouched.
        string hideTitle = this.Request.Params["MobileView"];
        bool hideTitleBool;
        if ((!string.IsNullOrEmpty(hideTitle)) && (bool.TryParse(hideTitle, out hideTitleBool)))
        {
            DivShowTitle.Visible = (!hideTitleBool);
        }

        // Runs on every request, postbacks included, so the script references are present after
        // each round trip.
        AddScriptReferences();

        // The lists and defaults are built once; on postbacks the controls keep their posted state
        // and the event handlers below act on it.
        if (!this.Page.IsPostBack)
        {
            HBEnergyMonitor energyMonitor = new HBEnergyMonitor(HBEnergyMonitor.BuildHouseBasePath(GlobalParameters.HouseBaseRoot));
            EnergyMonitorDashboards = energyMonitor.GetDashboards();
            foreach (HBEnergyMonitorDashboard dashboard in EnergyMonitorDashboards)
            {
                // Storing the serialized dashboard in the item value lets the selection and delete
                // handlers rebuild it with JsonConvert without reading storage again.
                string dashboardSerialized = JsonConvert.SerializeObject(dashboard);
         
                ListBoxDashboard.Items.Add(new ListItem(dashboard.DashboardName, dashboardSerialized));
            }

            // Each slot starts with a '--' entry whose empty value lets a slot be saved with no
            // sensor.
            ListBoxMeteo0.Items.Add(new ListItem("--", string.Empty));
            ListBoxMeteo1.Items.Add(new ListItem("--", string.Empty));
            ListBoxMeteo2.Items.Add(new ListItem("--", string.Empty));
            ListBoxMeteo3.Items.Add(new ListItem("--", string.Empty));

            // Only meteo devices whose sensor exists and whose HistoryVersion equals 10 are
            // offered; each one goes into all four slots with text like 'Name [unit]' and
            // EntryName as value, which ApplyMeter later matches with FindByValue.
            foreach (HBDevice meteoDevice in HBDevice.FindByHouseBaseType(HouseBaseData.Enum.HouseBaseType.Meteo))
            {
                HBMeteo meteoSensor = new HBMeteo(meteoDevice.HouseBasePath);
                if ((meteoSensor.Exists()) && (meteoSensor.HistoryVersion == 10))
                {
                    ListBoxMeteo0.Items.Add(new ListItem(string.Format("{0} [{1}]", meteoSensor.DisplayName, meteoSensor.Unit), meteoSensor.EntryName));
                    ListBoxMeteo1.Items.Add(new ListItem(string.Format("{0} [{1}]", meteoSensor.DisplayName, meteoSensor.Unit), meteoSensor.EntryName));
                    ListBoxMeteo2.Items.Add(new ListItem(string.Format("{0} [{1}]", meteoSensor.DisplayName, meteoSensor.Unit), meteoSensor.EntryName));
                    ListBoxMeteo3.Items.Add(new ListItem(string.Format("{0} [{1}]", meteoSensor.DisplayName, meteoSensor.Unit), meteoSensor.EntryName));
                }
            }
            // Offsets start at "0" so int.Parse in SaveDashboard gets a number even if the client
            // never changes them.
            HiddenFieldOffset0.Value = "0";
            HiddenFieldOffset1.Value = "0";
            HiddenFieldOffset2.Value = "0";
            HiddenFieldOffset3.Value = "0";

            // The same day is written twice, as dd.MM.yyyy in one box and as yyyy-MM-dd in the
            // W3C-named box.
            TextBoxMeteoDate.Text = DateTime.Today.ToString("dd.MM.yyyy");
            TextBoxMeteoDateW3C.Text = DateTime.Today.ToString("yyyy-MM-dd");

            // With at least one dashboard, the first is selected and pushed into the controls;
            // otherwise only the time span is set, to Day, and the slots stay at '--' with offset
            // 0.
            if (EnergyMonitorDashboards.Count > 0)
            {
                ListBoxDashboard.Items[0].Selected = true;
                ApplyDashboard(EnergyMonitorDashboards[0]);
            }
            else
            {
                HiddenFieldCurrentTimeSpan.Value = HBMeteoHistoryAvro.DataTimeSpan.Day.ToString();
            }
        }
    }

    protected void ButtonCreateNew_OnClick(object sender, EventArgs e)
    {
        // The name box is cleared before showing so an earlier entry is not offered again;
        // PopUpNewDashboard_OnEventSaveClicked handles the confirmation.
        PopUpNewDashboard.TextBoxText = "";
        PopUpNewDashboard.PopUpVisible = true;
    }

    protected void ButtonSave_OnClick(object sender, EventArgs e)
    {
        // Without a selected dashboard there is no name to save under, so the click does nothing.
        if (ListBoxDashboard.SelectedItem == null)
        {
            return;
        }
        SaveDashboard(ListBoxDashboard.SelectedItem.Text);
    }

    protected void ButtonDelete_OnClick(object sender, EventArgs e)
    {
        if (ListBoxDashboard.SelectedItem == null)
        {
            return;
        }
        DeleteDashboard(ListBoxDashboard.SelectedItem.Text);
    }

    protected void PopUpNewDashboard_OnEventSaveClicked(object sender, EventArgs e)
    {
        // The name is taken as typed; an empty name is not rejected here.
        string dashboardName = PopUpNewDashboard.TextBoxText;
        ListItem selectedItem = ListBoxDashboard.SelectedItem;
        if (selectedItem != null)
        {
            selectedItem.Selected = false;
        }
        // The plain item, with value equal to its text, gives SaveDashboard an item to find by
        // name; it then replaces the value with the JSON and selects it. If the name already
        // exists, FindByText returns the first match, so that earlier item is updated and selected
        // while the new plain item stays in the list.
        ListBoxDashboard.Items.Add(new ListItem(dashboardName));

        SaveDashboard(dashboardName);

        PopUpNewDashboard.PopUpVisible = false;
    }

    private void SaveDashboard(string name)
    {
        // Builds the dashboard from the current control values rather than from the stored copy,
        // saves it with UpdateDashboard, then refreshes the matching list item. Example: slot 0
        // with sensor value X, offset field "2" and aggregation field "A" becomes the first meter
        // with MeteoName X, Offset 2 and Aggregation A.
        HBEnergyMonitor energyMonitor = new HBEnergyMonitor(HBEnergyMonitor.BuildHouseBasePath(GlobalParameters.HouseBaseRoot));
        HBEnergyMonitorDashboard dashboard = new HBEnergyMonitorDashboard();
        dashboard.DashboardName = name;

        HBMeteoHistoryAvro.DataTimeSpan timeSpan;
        // An unparsable time span leaves dashboard.TimeSpan at the value a new
        // HBEnergyMonitorDashboard starts with.
        if (Enum.TryParse(HiddenFieldCurrentTimeSpan.Value, out timeSpan))
        {
            dashboard.TimeSpan = timeSpan;
        }
        // Always four meters, one per slot in order 0 to 3; a slot left at '--' is saved with an
        // empty MeteoName, and int.Parse throws if an offset field does not hold an integer.
        dashboard.EnergyMonitorMeters = new List<HBEnergyMonitorMeter>();

        HBEnergyMonitorMeter meter;
        meter = new HBEnergyMonitorMeter();
        meter.MeteoName = ListBoxMeteo0.SelectedValue;
        meter.Offset = int.Parse(HiddenFieldOffset0.Value);
        meter.Aggregation = HiddenFieldBtnGroupAggregate0.Value;
        dashboard.EnergyMonitorMeters.Add(meter);

        meter = new HBEnergyMonitorMeter();
        meter.MeteoName = ListBoxMeteo1.SelectedValue;
        meter.Offset = int.Parse(HiddenFieldOffset1.Value);
        meter.Aggregation = HiddenFieldBtnGroupAggregate1.Value;
        dashboard.EnergyMonitorMeters.Add(meter);

        meter = new HBEnergyMonitorMeter();
        meter.MeteoName = ListBoxMeteo2.SelectedValue;
        meter.Offset = int.Parse(HiddenFieldOffset2.Value);
        meter.Aggregation = HiddenFieldBtnGroupAggregate2.Value;
        dashboard.EnergyMonitorMeters.Add(meter);

        meter = new HBEnergyMonitorMeter();
        meter.MeteoName = ListBoxMeteo3.SelectedValue;
        meter.Offset = int.Parse(HiddenFieldOffset3.Value);
        meter.Aggregation = HiddenFieldBtnGroupAggregate3.Value;
        dashboard.EnergyMonitorMeters.Add(meter);

        energyMonitor.UpdateDashboard(dashboard);

        // Clearing the current selection first keeps at most one item selected, which a
        // single-selection ListBox requires.
        ListItem updateListItem = ListBoxDashboard.SelectedItem;
        if (updateListItem != null)
        {
            updateListItem.Selected = false;
        }
        updateListItem = ListBoxDashboard.Items.FindByText(dashboard.DashboardName);
        if (updateListItem != null)
        {
            // Refreshing the stored JSON makes later selection changes apply the saved values, and
            // ApplyDashboard sets the controls to exactly what was saved.
            string dashboardSerialized = JsonConvert.SerializeObject(dashboard);
            updateListItem.Value = dashboardSerialized;
            updateListItem.Selected = true;
            ApplyDashboard(dashboard);
        }
    }

    private void DeleteDashboard(string name)
    {
        // An empty name returns before anything is deleted from storage.
        if (string.IsNullOrEmpty(name))
        {
            return;
        }

        HBEnergyMonitor energyMonitor = new HBEnergyMonitor(HBEnergyMonitor.BuildHouseBasePath(GlobalParameters.HouseBaseRoot));
        energyMonitor.DeleteDashboard(name);

        // The item is found by text, so with duplicate names only the first one is removed.
        ListItem revomeListItem = ListBoxDashboard.Items.FindByText(name);
        if (revomeListItem != null)
        {
            ListBoxDashboard.Items.Remove(revomeListItem);
        }
        // The first remaining dashboard becomes current; if its value is not valid dashboard JSON
        // the exception is swallowed and the controls keep their present state.
        if (ListBoxDashboard.Items.Count > 0)
        {
            ListBoxDashboard.Items[0].Selected = true;
            HBEnergyMonitorDashboard dashboard = null;
            try
            {
                dashboard = JsonConvert.DeserializeObject<HBEnergyMonitorDashboard>(ListBoxDashboard.SelectedValue);
            }
            catch
            {
                dashboard = null;
            }
            if (dashboard != null)
            {
                ApplyDashboard(dashboard);
            }
        }
    }

    private void AddScriptReferences()
    {
        // With no ScriptManager on the page nothing is registered. References are added in
        // dependency order: jQuery first, then the flot helpers and core, the flot plugins, and
        // jQuery UI before its German date-picker localization.
        ScriptManager currentScriptManager = ScriptManager.GetCurrent(Page);
        if (currentScriptManager != null)
        {
            ScriptReference scriptRefJQueryJQuery = new ScriptReference(ResolveUrl("~/scripts/jquery.flot/jquery.js"));
            if (!currentScriptManager.Scripts.Contains(scriptRefJQueryJQuery))
            {
                currentScriptManager.Scripts.Add(scriptRefJQueryJQuery);
            }

            //jquery.flot
            ScriptReference scriptRefJQueryCanvasWrapper = new ScriptReference(ResolveUrl("~/scripts/jquery.flot/jquery.canvaswrapper.js"));
            if (!currentScriptManager.Scripts.Contains(scriptRefJQueryCanvasWrapper))
            {
                currentScriptManager.Scripts.Add(scriptRefJQueryCanvasWrapper);
            }
            ScriptReference scriptRefJQueryColorHelpers = new ScriptReference(ResolveUrl("~/scripts/jquery.flot/jquery.colorhelpers.js"));
            if (!currentScriptManager.Scripts.Contains(scriptRefJQueryColorHelpers))
            {
                currentScriptManager.Scripts.Add(scriptRefJQueryColorHelpers);
            }
            ScriptReference scriptRefJQueryFlotJs = new ScriptReference(ResolveUrl("~/scripts/jquery.flot/jquery.flot.js"));
            if (!currentScriptManager.Scripts.Contains(scriptRefJQueryFlotJs))
            {
                currentScriptManager.Scripts.Add(scriptRefJQueryFlotJs);
            }
            ScriptReference scriptRefJQueryFlotJsSaturated = new ScriptReference(ResolveUrl("~/scripts/jquery.flot/jquery.flot.saturated.js"));
            if (!currentScriptManager.Scripts.Contains(scriptRefJQueryFlotJsSaturated))
            {
                currentScriptManager.Scripts.Add(scriptRefJQueryFlotJsSaturated);
            }
            ScriptReference scriptRefJQueryFlotJsBrowser = new ScriptReference(ResolveUrl("~/scripts/jquery.flot/jquery.flot.browser.js"));
            if (!currentScriptManager.Scripts.Contains(scriptRefJQueryFlotJsBrowser))
            {
                currentScriptManager.Scripts.Add(scriptRefJQueryFlotJsBrowser);
            }
            ScriptReference scriptRefJQueryFlotJsDrawSeries = new ScriptReference(ResolveUrl("~/scripts/jquery.flot/jquery.flot.drawSeries.js"));
            if (!currentScriptManager.Scripts.Contains(scriptRefJQueryFlotJsDrawSeries))
            {
                currentScriptManager.Scripts.Add(scriptRefJQueryFlotJsDrawSeries);
            }
            ScriptReference scriptRefJQueryFlotJsUIConstants = new ScriptReference(ResolveUrl("~/scripts/jquery.flot/jquery.flot.uiConstants.js"));
            if (!currentScriptManager.Scripts.Contains(scriptRefJQueryFlotJsUIConstants))
            {
                currentScriptManager.Scripts.Add(scriptRefJQueryFlotJsUIConstants);
            }
            ScriptReference scriptRefJQueryFlotJsTime = new ScriptReference(ResolveUrl("~/scripts/jquery.flot/jquery.flot.time.js"));
            if (!currentScriptManager.Scripts.Contains(scriptRefJQueryFlotJsTime))
            {
                currentScriptManager.Scripts.Add(scriptRefJQueryFlotJsTime);
            }
            ScriptReference scriptRefJQueryFlotJsLegend = new ScriptReference(ResolveUrl("~/scripts/jquery.flot/jquery.flot.legend.js"));
            if (!currentScriptManager.Scripts.Contains(scriptRefJQueryFlotJsLegend))
            {
                currentScriptManager.Scripts.Add(scriptRefJQueryFlotJsLegend);
            }
            ScriptReference scriptRefJQueryUIJs = new ScriptReference(ResolveUrl("~/scripts/jquery.ui/jquery-ui.min-1.11.4.js"));
            if (!currentScriptManager.Scripts.Contains(scriptRefJQueryUIJs))
            {
                currentScriptManager.Scripts.Add(scriptRefJQueryUIJs);
            }
            ScriptReference scriptRefJQueryUIDatepickerDE = new ScriptReference(ResolveUrl("~/scripts/jquery.ui/jquery.ui.datepicker-de.js"));
            if (!currentScriptManager.Scripts.Contains(scriptRefJQueryUIDatepickerDE))
            {
                currentScriptManager.Scripts.Add(scriptRefJQueryUIDatepickerDE);
            }
        }
    }

    /// <summary>
    /// Rebuilds the chosen dashboard from the JSON in the selected item's value; a value that fails
    /// to deserialize, such as an item whose value is still its plain name, is ignored.
    /// </summary>
    protected void ListBoxDashboard_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        HBEnergyMonitorDashboard dashboard = null;
        try
        {
            dashboard = JsonConvert.DeserializeObject<HBEnergyMonitorDashboard>(ListBoxDashboard.SelectedValue);
        }
        catch
        {
            dashboard = null;
        }
        if (dashboard != null)
        {
            ApplyDashboard(dashboard);
        }
    }

    /// <summary>
    /// Points one slot at a meter: the entry whose value equals MeteoName is selected, and the
    /// aggregation and offset fields take the meter's values. If no entry matches, for example a
    /// sensor no longer listed, the slot ends with nothing selected while aggregation and offset
    /// are still overwritten. An empty MeteoName matches the '--' entry.
    /// </summary>
    private void ApplyMeter(HBEnergyMonitorMeter energyMonitorMeter, ListBox listBoxMeteo, HiddenField hiddenFieldMeteoAggregate, HiddenField hiddenFieldOffset)
    {
        ListItem updateListItem = listBoxMeteo.SelectedItem;
        if (updateListItem != null)
        {
            updateListItem.Selected = false;
        }
        updateListItem = listBoxMeteo.Items.FindByValue(energyMonitorMeter.MeteoName);
        if (updateListItem != null)
        {
            updateListItem.Selected = true;
        }
        hiddenFieldMeteoAggregate.Value = energyMonitorMeter.Aggregation;
        hiddenFieldOffset.Value = energyMonitorMeter.Offset.ToString();
    }

    /// <summary>
    /// Meters map to slots by position: the first goes to slot 0 and the fourth to slot 3. Any
    /// beyond four are skipped, and with fewer than four the remaining slots keep their current
    /// values. A null meter list changes only the time span.
    /// </summary>
    private void ApplyDashboard(HBEnergyMonitorDashboard dashboard)
    {
        HiddenFieldCurrentTimeSpan.Value = dashboard.TimeSpan.ToString();
        if (dashboard.EnergyMonitorMeters != null)
        {
            int i = 0;
            foreach (HBEnergyMonitorMeter energyMonitorMeter in dashboard.EnergyMonitorMeters)
            {
                switch (i)
                {
                    case 0:
                        ApplyMeter(energyMonitorMeter, ListBoxMeteo0, HiddenFieldBtnGroupAggregate0, HiddenFieldOffset0);
                        break;
                    case 1:
                        ApplyMeter(energyMonitorMeter, ListBoxMeteo1, HiddenFieldBtnGroupAggregate1, HiddenFieldOffset1);
                        break;
                    case 2:
                        ApplyMeter(energyMonitorMeter, ListBoxMeteo2, HiddenFieldBtnGroupAggregate2, HiddenFieldOffset2);
                        break;
                    case 3:
                        ApplyMeter(energyMonitorMeter, ListBoxMeteo3, HiddenFieldBtnGroupAggregate3, HiddenFieldOffset3);
                        break;
                    default:
                        break;
                }
                i++;
            }
        }
    }
}
