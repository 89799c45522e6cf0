/*
 * Builds a configuration page for an energy flow display. On first load it fills four list boxes
 * with meteo sensors whose history version is 10: kW sensors go into the solar, net and battery
 * lists, and % sensors go into the battery level list. It then selects the stored choices and
 * shows the stored scale and simulation values. Each request re-creates the HBEnergyFlow object
 * from the house base path, and the master page's save event copies the control values back into
 * it.
 */
using System;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Enum;
using HouseBaseData.Sensors;
using HouseBaseData.Sensors.Meteo;

public partial class Panels_Computer_Assistants_Energy_ConfigEnergyFlow : Visi2PageBase
{
    /// <summary>
    /// These fields are bound to the markup controls whose IDs match their names.
    /// </summary>
    protected ListBox ListBoxSol;
    protected ListBox ListBoxNet;
    protected ListBox ListBoxBat;
    protected TextBox TextBoxMaxForScale;
    protected ListBox ListBoxBatLevel;
    protected CheckBox CheckBoxSimulation;
    protected TextBox TextBoxSol;
    protected TextBox TextBoxBat;
    protected TextBox TextBoxNet;
    protected TextBox TextBoxBatLevel;    
    private HBEnergyFlow EnergyFlow { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        // This runs on postbacks too, so SaveEnergyFlow works on a freshly created object rather
        // than one kept from the first request.
        EnergyFlow = HBEnergyFlow.Create(Visi2Helper.HouseBasePath);
        // View state keeps list items and selections across postbacks, so filling them again would
        // add duplicate items and reset the user's choices.
        if (!IsPostBack)
        {
            InitEnergyFlow();
            LoadEnergyFlow();
        }

        ((MasterPages_Config)Master).SaveClicked += Master_SaveClicked;
    }

    private void Master_SaveClicked(object sender, EventArgs e)
    {
        SaveEnergyFlow();
    }

    private void InitEnergyFlow()
    {
        // The "--" entries have an empty value, so choosing one saves an empty string, which
        // LoadEnergyFlow treats as nothing selected.
        ListBoxSol.Items.Add(new ListItem("--", string.Empty));
        ListBoxNet.Items.Add(new ListItem("--", string.Empty));
        ListBoxBat.Items.Add(new ListItem("--", string.Empty));
        ListBoxBatLevel.Items.Add(new ListItem("--", string.Empty));

        var devices = HBDevice.FindByHouseBaseType(HouseBaseType.Meteo);
        foreach (HBDevice device in devices)
        {
            var meteo = new HBMeteo(device.HouseBasePath);
            if (meteo.Exists() && meteo.HistoryVersion == 10)
            {
                // Sensors whose unit is neither kW nor % are left out of every list.
                if (meteo.Unit.Equals("kW", StringComparison.InvariantCultureIgnoreCase))
                {
                    ListBoxSol.Items.Add(new ListItem(meteo.DisplayName, meteo.EntryName));
                    ListBoxNet.Items.Add(new ListItem(meteo.DisplayName, meteo.EntryName));
                    ListBoxBat.Items.Add(new ListItem(meteo.DisplayName, meteo.EntryName));
                }
                else if (meteo.Unit.Equals("%", StringComparison.InvariantCultureIgnoreCase))
                {
                    ListBoxBatLevel.Items.Add(new ListItem(meteo.DisplayName, meteo.EntryName));
                }
            }
        }
    }

    private void LoadEnergyFlow()
    {
        // Reads the object Page_Load created from Visi2Helper.HouseBasePath, the node that
        // SaveEnergyFlow writes to.
        if (!string.IsNullOrEmpty(EnergyFlow.MeteoSol))
        {
            // FindByValue returns null when the stored entry is not listed, for instance after its
            // unit or history version changed; nothing is selected then.
            ListItem itemSol = ListBoxSol.Items.FindByValue(EnergyFlow.MeteoSol);
            if (itemSol != null)
                itemSol.Selected = true;
        }

        if (!string.IsNullOrEmpty(EnergyFlow.MeteoNet))
        {
            ListItem itemNet = ListBoxNet.Items.FindByValue(EnergyFlow.MeteoNet);
            if (itemNet != null)
                itemNet.Selected = true;
        }

        if (!string.IsNullOrEmpty(EnergyFlow.MeteoBat))
        {
            ListItem itemBat = ListBoxBat.Items.FindByValue(EnergyFlow.MeteoBat);
            if (itemBat != null)
                itemBat.Selected = true;
        }

        // F2 shows two decimals, so 5 appears as "5.00".
        TextBoxMaxForScale.Text = EnergyFlow.MaxForScale.ToString("F2");

        if (!string.IsNullOrEmpty(EnergyFlow.MeteoBatLevel))
        {
            ListItem itemLevel = ListBoxBatLevel.Items.FindByValue(EnergyFlow.MeteoBatLevel);
            if (itemLevel != null)
                itemLevel.Selected = true;
        }

        CheckBoxSimulation.Checked = EnergyFlow.UseMeteoSimMode;
        if (CheckBoxSimulation.Checked)
        {
            TextBoxSol.Text = EnergyFlow.MeteoSolSimValue.ToString("F2");
            TextBoxNet.Text = EnergyFlow.MeteoNetSimValue.ToString("F2");
            TextBoxBat.Text = EnergyFlow.MeteoBatSimValue.ToString("F2");
            // The "N" format adds group separators for the current culture, so 1234.5 shows as
            // "1,234.50" under en-US.
            TextBoxBatLevel.Text = EnergyFlow.MeteoBatLevelSimValue.ToString("N");
        }
    }

    private void SaveEnergyFlow()
    {
        EnergyFlow.MeteoSol = ListBoxSol.SelectedValue;
        EnergyFlow.MeteoNet = ListBoxNet.SelectedValue;
        EnergyFlow.MeteoBat = ListBoxBat.SelectedValue;
        float val;
        // float.TryParse uses the current culture; text that does not parse sets the scale to 0.
        if (float.TryParse(TextBoxMaxForScale.Text, out val))
            EnergyFlow.MaxForScale = val;
        else
            EnergyFlow.MaxForScale = 0;

        EnergyFlow.MeteoBatLevel = ListBoxBatLevel.SelectedValue;

        EnergyFlow.UseMeteoSimMode = CheckBoxSimulation.Checked;
        // With simulation off, the stored simulation values are left unchanged and show again once
        // simulation is switched back on.
        if (CheckBoxSimulation.Checked)
        {
            // Unparsable simulation inputs store NaN rather than 0, unlike the scale above.
            if (float.TryParse(TextBoxSol.Text, out val))
                EnergyFlow.MeteoSolSimValue = val;
            else
                EnergyFlow.MeteoSolSimValue = float.NaN;

            if (float.TryParse(TextBoxNet.Text, out val))
                EnergyFlow.MeteoNetSimValue = val;
            else
                EnergyFlow.MeteoNetSimValue = float.NaN;

            if (float.TryParse(TextBoxBat.Text, out val))
                EnergyFlow.MeteoBatSimValue = val;
            else
                EnergyFlow.MeteoBatSimValue = float.NaN;

            if (float.TryParse(TextBoxBatLevel.Text, out val))
                EnergyFlow.MeteoBatLevelSimValue = val;
            else
                EnergyFlow.MeteoBatLevelSimValue = float.NaN;
        }
    }
}
