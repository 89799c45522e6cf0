/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Ecology/Ecology.aspx (007) that its code-behind names, declared
/// as its markup builds them; the page has no designer file.
/// </summary>
public partial class Panels_Computer_Assistants_Ecology_Ecology
{
    protected global::UserControls_BootstrapButton Button_Assistant;

    protected global::System.Web.UI.WebControls.HiddenField HiddenBio;

    protected global::System.Web.UI.WebControls.HiddenField HiddenJaz;

    protected global::System.Web.UI.WebControls.Label LabeHeatingCost;

    protected global::System.Web.UI.WebControls.Label LabelBioMix;

    protected global::System.Web.UI.WebControls.Label LabelBuildingSize;

    protected global::System.Web.UI.WebControls.Label LabelCO2Ussage;

    protected global::System.Web.UI.WebControls.Label LabelEnergyCost;

    protected global::System.Web.UI.WebControls.Label LabelEnergyEmissions;

    protected global::System.Web.UI.WebControls.Label LabelEnergyUssageM2;

    protected global::System.Web.UI.WebControls.Label LabelEnergyUssagePerDegree;

    protected global::System.Web.UI.WebControls.Label LabelHeatingJaz;

    protected global::System.Web.UI.WebControls.ListBox PopUpDropDownBuildingHeater;

    protected global::System.Web.UI.WebControls.ListBox PopUpDropDownBuildingYear;

    protected global::System.Web.UI.WebControls.ListBox PopUpListBoxTypeOfElectricity;

    protected global::System.Web.UI.WebControls.TextBox EnergyCost;

    protected global::System.Web.UI.WebControls.TextBox PopUpBuildingSize;

    protected global::System.Web.UI.WebControls.TextBox PopUpTextBoxEnergyCost;

    protected global::System.Web.UI.WebControls.TextBox TextBoxBuildingSize;

    protected global::System.Web.UI.WebControls.TextBox TextBoxCO2Ussage;

    protected global::System.Web.UI.WebControls.TextBox TextBoxEnergyEmissions;

    protected global::System.Web.UI.WebControls.TextBox TextBoxEnergyUssageM2;

    protected global::System.Web.UI.WebControls.TextBox TextBoxEnergyUssagePerDegree;

    protected global::System.Web.UI.WebControls.TextBox TextBoxHeatingCost;
}
