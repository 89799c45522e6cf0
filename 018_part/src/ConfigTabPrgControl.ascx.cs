/*
 * Builds a settings tab for a house base access object's programs. Assigning Hba runs InitTab,
 * which titles the tab with the object's description or entry name. For ERP_Ecu and Cluster types
 * it also adds a custom row bound to Prg.txt in the object's folder. It then passes the object and
 * an ignore list to the ConfigRowPrgs row container. Page_Init also runs InitTab, and Save
 * delegates to the container.
 */
using System;
using System.Collections.Generic;
using System.Web.Profile;
using InterfacesAndClasses;
using System.IO;

public partial class UserControls_Config_ConfigTabPrg : System.Web.UI.UserControl
{
    protected DefaultProfile Profile
    {
        get
        {
            return (DefaultProfile)Context.Profile;
        }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)Context.ApplicationInstance;
        }
    }
    protected void Page_Init(object sender, EventArgs e)
    {
        InitTab();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }
    public UserControls_Config_ConfigRowCustomPrgsControl ConfigRowCustomPrgs
    {
        get { return ConfigRowPrgs; }
    }

    private void InitTab()
    {
        // With no access object yet, Page_Init leaves the tab untouched; the Hba setter runs
        // InitTab again once a value arrives.
        if (_hba == null)
            return;
        ConfigTabPrg.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);

        if ( HouseBaseHelper.GetHouseBaseType(_hba) == HouseBaseType.ERP_Ecu ||
             HouseBaseHelper.GetHouseBaseType(_hba) == HouseBaseType.Cluster )
        {
            // Each call appends a freshly loaded row, and nothing here clears AdditionalPrgs
            // first.
            UserControls_Config_ConfigRowCustomPrgControl fileControl = (UserControls_Config_ConfigRowCustomPrgControl)LoadControl("~/UserControls/Config/ConfigRowCustomPrgControl.ascx");
            fileControl.Filename = Path.Combine(_hba.HauseBasePath, "Prg.txt");
            fileControl.Title = Resources.Resource.CONFIG_PROGRAM_ACTION_ON_CHANGE;
            fileControl.Subtitle = Resources.Resource.CONFIG_PROGRAM_ACTION_ON_CHANGE_DESC;
            ConfigRowPrgs.AdditionalPrgs.Add(fileControl);
        }

        ConfigRowPrgs.HouseBaseAccess = Hba;
        // The "Prg_SingleClick" entry is passed as ignored, leaving it out of the generic program
        // rows.
        ConfigRowPrgs.IgnoreList = new List<string>() { "Prg_SingleClick" };
    }

    InterfacesAndClasses.HouseBaseAccess _hba;
    public InterfacesAndClasses.HouseBaseAccess Hba
    {
        get { return _hba; }
        set
        {
            _hba = value;
            InitTab();
        }
    }

    public string Tab { get { return ConfigTabPrg.Tab; } set { ConfigTabPrg.Tab = value; } }
    public string Title { get { return ConfigTabPrg.Title; } set { ConfigTabPrg.Title = value; } }
    public string Subtitle { get { return ConfigTabPrg.Subtitle; } set { ConfigTabPrg.Subtitle = value; } }

    public UserControls_Config_ConfigTabControl ControlConfigTab
    {
        get { return ConfigTabPrg; }
    }
    public void Save()
    {
        ConfigRowPrgs.Save();
    }
}
