/// <summary>
/// Control declarations of ~/Panels/Computer/Dashboard/DashboardTopConfig.aspx (026): the controls its
/// generated class ASP.panels_computer_dashboard_dashboardtopconfig_aspx builds, and its master page.
/// </summary>
public partial class Panels_Computer_Dashboard_DashboardTopConfig
{
    protected global::System.Web.UI.WebControls.TextBox TextBoxName;
    protected global::System.Web.UI.WebControls.Label LabelError;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowName;
    protected global::ASP.usercontrols_config_boolcontrol_ascx showSun;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRow3;
    protected global::ASP.usercontrols_config_boolcontrol_ascx showSunAngle;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRow1;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowSun;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabMainSettings;
    protected global::ASP.usercontrols_config_boolcontrol_ascx showMeteo;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubShowMeteo;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx MeteoRow;
    protected global::System.Web.UI.WebControls.DropDownList Meteo1;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRow6;
    protected global::System.Web.UI.WebControls.DropDownList Meteo2;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRow7;
    protected global::System.Web.UI.WebControls.DropDownList Meteo3;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRow8;
    protected global::System.Web.UI.WebControls.DropDownList Meteo4;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRow9;
    protected global::System.Web.UI.WebControls.DropDownList Meteo5;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRow10;
    protected global::ASP.usercontrols_config_boolcontrol_ascx MeteoShowName;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRow11;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRow2;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx WeatherPrg;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRow3;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx MeteoTab;
    protected global::System.Web.UI.WebControls.PlaceHolder SymbolsPLaceHolder;
    protected global::ASP.usercontrols_iconselecterpopup_ascx iconPopUp;
    protected global::System.Web.UI.WebControls.TextBox TextBox1;
    protected global::System.Web.UI.WebControls.Label Label1;
    protected global::ASP.usercontrols_button_ascx ButtonCreatSymbol;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRow4;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabNew;

    public new global::ASP.masterpages_config_master Master
    {
        get { return (global::ASP.masterpages_config_master)base.Master; }
    }
}
