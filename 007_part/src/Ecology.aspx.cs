/*
 * Shows and edits a building's ecology settings, held by an HBEcology object that is built from
 * the house base path on every request. On the first request the popup choices are filled and the
 * stored values are copied into text boxes and hidden fields. The master page's save event later
 * copies those controls back into the same HBEcology object. When manual editing is disabled, each
 * text box is hidden and its text is shown in a matching label; otherwise the labels are hidden.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.Ecology;
using Resources;

public partial class Panels_Computer_Assistants_Ecology_Ecology : Visi2PageBase
{
    #region Properties

    /// <summary>
    /// Recreated in every Page_Load, so it keeps no values across postbacks; the controls carry
    /// them between requests.
    /// </summary>
    private HBEcology Ecology { get; set; }

    #endregion Properties

    protected void Page_Load(object sender, EventArgs e)
    {
        // Must run first, since InitBuilding, LoadBuilding, SaveBuilding and the disabled checks
        // below all read it.
        Ecology = new HBEcology(new HBRoot(Visi2Helper.HouseBasePath));
        // Lists and values are filled only once; on postbacks the controls keep them through their
        // own state, and reloading would overwrite what the user typed.
        if (!IsPostBack)
        {
            InitBuilding();
            LoadBuilding();
        }

        ((MasterPages_Config)Master).SaveClicked += Master_SaveClicked;

        if (Ecology.IsAssistantDisabled)
        {
            Button_Assistant.IsDisabled = true;
        }
        // Runs after LoadBuilding, so on the first request the labels get the stored values; on
        // postbacks they copy whatever text the boxes currently hold.
        if (Ecology.IsManualEditDisabled)
        {
            TextBoxEnergyUssageM2.Visible = false;
            LabelEnergyUssageM2.Text = TextBoxEnergyUssageM2.Text;
            LabelCO2Ussage.Text = TextBoxCO2Ussage.Text;
            TextBoxCO2Ussage.Visible = false;
            LabeHeatingCost.Text = TextBoxHeatingCost.Text;
            TextBoxHeatingCost.Visible = false;
            LabelEnergyUssagePerDegree.Text = TextBoxEnergyUssagePerDegree.Text;
            TextBoxEnergyUssagePerDegree.Visible = false;
            LabelEnergyCost.Text = EnergyCost.Text;
            EnergyCost.Visible = false;
            LabelEnergyEmissions.Text = TextBoxEnergyEmissions.Text;
            TextBoxEnergyEmissions.Visible = false;
            LabelBuildingSize.Text = TextBoxBuildingSize.Text;
            TextBoxBuildingSize.Visible = false;
        }
        else
        {
            LabelEnergyUssageM2.Visible = false;
            LabelCO2Ussage.Visible = false;
            LabeHeatingCost.Visible = false;
            LabelEnergyUssagePerDegree.Visible = false;
            LabelEnergyCost.Visible = false;
            LabelEnergyEmissions.Visible = false;
            LabelBuildingSize.Visible = false;
        }
    }

    private void Master_SaveClicked(object sender, EventArgs e)
    {
        SaveBuilding();
    }

    /// <summary>
    /// Fills the popup choices with display texts and raw string values; nothing in this file reads
    /// those values back.
    /// </summary>
    private void InitBuilding()
    {
        #region DropDownBuilding

        PopUpDropDownBuildingYear.Items.Add(new ListItem(
            "1975",
            "220"
        ));
        PopUpDropDownBuildingYear.Items.Add(new ListItem(
            "1984",
            "160"
        ));
        PopUpDropDownBuildingYear.Items.Add(new ListItem(
            "1992",
            "120"
        ));
        PopUpDropDownBuildingYear.Items.Add(new ListItem(
            "1998 (Minergie)",
            "42"
        ));
        PopUpDropDownBuildingYear.Items.Add(new ListItem(
            "2000",
            "90"
        ));
        PopUpDropDownBuildingYear.Items.Add(new ListItem(
            "2008",
            "48"
        ));
        PopUpDropDownBuildingYear.Items.Add(new ListItem(
            "2009 (Minergie)",
            "38"
        ));
        PopUpDropDownBuildingYear.Items.Add(new ListItem(
            "2014 und neuer",
            "35"
        ));
        PopUpDropDownBuildingYear.Items.Add(new ListItem(
            "Minergie-P",
            "30"
        ));
        PopUpDropDownBuildingYear.Items.Add(new ListItem(
            "Minergie-A",
            "0"
        ));

        // Each heater value packs three fields separated by semicolons: a type key followed by two
        // decimal numbers.
        PopUpDropDownBuildingHeater.Items.Add(new ListItem(
            Resource.HEATING_TYPE_OIL,
            "Oil;0.12;0.265352"
        ));
        PopUpDropDownBuildingHeater.Items.Add(new ListItem(
            Resource.HEATING_TYPE_GAS,
            "Gas;0.20;0.20196"
        ));
        PopUpDropDownBuildingHeater.Items.Add(new ListItem(
            Resource.HEATING_TYPE_HEAT_PUMP,
            "Wp;0.30;0.154"
        ));
        PopUpDropDownBuildingHeater.Items.Add(new ListItem(
            Resource.HEATING_TYPE_WOOD,
            "Wood;0.08;0.39"
        ));
        PopUpListBoxTypeOfElectricity.Items.Add(new ListItem(
            Resource.CONFIG_ENERGY_FINGERPRINT_ELECTICITY_NORMAL,
            "0.154"
        ));
        PopUpListBoxTypeOfElectricity.Items.Add(new ListItem(
            Resource.CONFIG_ENERGY_FINGERPRINT_ELECTICITY_GREEN,
            "0.022"
        ));
        PopUpTextBoxEnergyCost.Text = "0.30";
        #endregion DropDownBuilding 
    }

    /// <summary>
    /// Copies stored values into the controls; Bio and Jaz go both into a visible label and a
    /// hidden field, and SaveBuilding reads only the hidden fields.
    /// </summary>
    private void LoadBuilding()
    {
        TextBoxBuildingSize.Text = Ecology.Size;
        LabelBioMix.Text = Ecology.Heating.BioPercentage;
        HiddenBio.Value = Ecology.Heating.BioPercentage;
        LabelHeatingJaz.Text = Ecology.Heating.Jaz;
        HiddenJaz.Value = Ecology.Heating.Jaz;
        TextBoxCO2Ussage.Text = Ecology.Heating.Emission;
        TextBoxEnergyUssageM2.Text = Ecology.Heating.EnergyUsage;
        TextBoxHeatingCost.Text = Ecology.Heating.Price;
        TextBoxEnergyUssagePerDegree.Text = Ecology.Heating.Temperaturefactor.ToString();
        EnergyCost.Text = Ecology.Energy.Price;
        TextBoxEnergyEmissions.Text = Ecology.Energy.Emission;
        PopUpBuildingSize.Text = Ecology.Size;
    }

    /// <summary>
    /// Writes the control values back into Ecology; apart from Bio, Jaz and the temperature factor,
    /// the text fields are stored exactly as typed, with no checks.
    /// </summary>
    private void SaveBuilding()
    {
        Ecology.Size = TextBoxBuildingSize.Text;
        Single tempBio;
        // Empty or unparsable input stores "0"; valid input is reformatted by Single.ToString, so
        // "12.50" becomes "12.5" under a culture that uses a dot as the decimal separator.
        if (Single.TryParse(HiddenBio.Value, out tempBio))
            Ecology.Heating.BioPercentage = tempBio.ToString();
        else
            Ecology.Heating.BioPercentage = "0";
        Single tempJaz;
        if (Single.TryParse(HiddenJaz.Value, out tempJaz))
            Ecology.Heating.Jaz = tempJaz.ToString();
        else
            Ecology.Heating.Jaz = "0";
        Ecology.Heating.Emission = TextBoxCO2Ussage.Text;
        Ecology.Heating.EnergyUsage = TextBoxEnergyUssageM2.Text;
        Ecology.Heating.Price = TextBoxHeatingCost.Text;
        int tempTemperaturefactor;
        // Unlike Bio and Jaz, a non-integer here (for example "2.5") leaves the previously stored
        // factor unchanged rather than resetting it to zero.
        if (Int32.TryParse(TextBoxEnergyUssagePerDegree.Text, out tempTemperaturefactor))
            Ecology.Heating.Temperaturefactor = tempTemperaturefactor;
        Ecology.Energy.Price = EnergyCost.Text;
        Ecology.Energy.Emission = TextBoxEnergyEmissions.Text;
    }
}
