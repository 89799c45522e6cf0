using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using System.Linq;
using System.Text;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using HouseBaseData;
using System.Web.Security;
using System.Web.Services;
using System.Text.RegularExpressions;
using System.Security.Cryptography;
using System.Runtime.InteropServices;
using System.ComponentModel;
using Resources;
using UserControls;


/// <summary>
/// The panel for defining the all the alarm zones for the house
/// and their configuraitons.
/// </summary>
public partial class Panels_Computer_Assistants_Alarm_ConfigAlarmZone : ConfigStdPage
{
    /// <summary>
    /// Enum of all the supported control types
    /// </summary>
    public enum ControlType
    {
        Config = 0,
        AddNewSection,
        NormalSectionCreate,
        NormalSectionDelete,
        NormalgroupSectionCreate,
        NormalgroupSectionDelete,
        MainGroupSectionCreate,
        MainGroupSectionDelete
    }

    /// Defines the ControlType that is currently being configured.
    /// This is browser independent, because the value is saved within the
    /// The web panel itself and allows for a simpler implementation
    private ControlType CurrentlyConfiguredControlType;
    private int? NormalSectionID { get; set; } = null;
    private int? NormalGroupSectionID { get; set; } = null;
    private int? MainGroupSectionID { get; set; } = null;

    // Basic variables
    private HouseData HData;
    private ANLAGE SelectedANLAGE;
    private Anlage AnlData;
    private Alarm AlarmData;
    private AlarmZone SelectedAlarmZone;
    private Benutzer LoggedInUser;

    // Modal new variablse
    private AlarmSection TempModalAlarmSection;
    
    /// <summary>
    /// Initializer function on load of the page
    /// </summary>
    public void Page_Load(object sender, EventArgs e)
    {
        lock (this)
        {
            // Set the default ControlType to show the actual configuration
            CurrentlyConfiguredControlType = ControlType.Config;
            if (!IsPostBack || SavedSession)
            {
                // Cloning the house data so we do not edit the original one
                HData = ((HouseData)Session[SessionConstants.HouseData]).CloneHouseDataXMLSafe();
                LoggedInUser = HData.getBenutzer((int)Session[SessionConstants.CURRENTUSER]);

                // Setting the layout according the user level
                if (LoggedInUser.Level.AccessLevel != (int) AccessLevels.INSTALLER)
                {
                    _ShowError(Resources.Resource.ERROR_ONLY_FOR_INSTALLER);
                    return;
                }

                // Load the currently selected Anlage and set the header
                LoadAnlage((int)Session[SessionConstants.CURRENTANLAGE]);
                SetPageTitle(SelectedANLAGE.DisplayName);

                // In the most cases we directly want to edit the visible selected anlage
                if (Session[SessionConstants.CURRENTANLAGE] != null)
                {
                    
                    this.AnlData = HData.getAnlage((int)Session[SessionConstants.CURRENTANLAGE]);
                    this.AlarmData = this.AnlData.Alarm;

                    LoadAlarmPrgData();

                    // Load the first zone as selected
                    if(this.AlarmData.AlarmZone.Count > 0)
                    {
                        LoadAlarmZoneData(this.AlarmData.AlarmZone[0]);
                    }
                    else
                    {
                        HideSectionConfig();
                        NoELementPanel.Visible = true;
                    }
                    
                }
                _setPanelGroupsAlarm();
                _setPanelGroupsRedundancy();
                _setPanelGroupsRow();
                _setPanelGroupsPosition();
                _setPanelGroupsConfigure();
            }
        }
    }

    /// <summary>
    /// Load the currently selected Anlage
    /// </summary>
    /// <param name="curAnlagenID">Selected ID of the Anlage</param>
    protected void LoadAnlage(int? curAnlagenID)
    {
      
        ANLAGE[] anla = HData.getAllAnlagenForBenutzer(LoggedInUser);
        for (int i = 0; i < anla.Length; ++i)
        {
            if (anla[i].AnlagenID == curAnlagenID)
                this.SelectedANLAGE = anla[i];
        }
    }

    /// <summary>
    /// Load the configuraiton of the selected Alarm Zone
    /// </summary>
    protected void LoadAlarmZoneData(AlarmZone alarmZone)
    {
        // Remember the zone that is currently configured
        this.SelectedAlarmZone = alarmZone;

        // Load the basic config params
        AlarmName.ContentControl.Text = alarmZone.Description;
        PopUpEditAlarmSection.Instance.setNormalAlarmZoneID(alarmZone.AlarmZoneID);
        PopUpEditAlarmSection.Instance.setNormalGroupAlarmZoneID(alarmZone.AlarmZoneID);
        PopUpEditAlarmSection.Instance.setMainGroupAlarmZoneID(alarmZone.AlarmZoneID);
        DescriptionTextBox.Text = alarmZone.Beschreibung ?? "";
        DropBoxBuildingSection.Items.Clear();

        // Load all the possible parent port
        foreach (AlarmZone zone in this.AlarmData.AlarmZone.Where(z => z.AlarmZoneID != alarmZone.AlarmZoneID))
        {
            DropBoxBuildingSection.Items.Add(new ListItem()
            {
                Text = zone.Description,
                Value = zone.AlarmZoneID.ToString()
            });  
        }

        DropBoxBuildingSection.Items.Add(new ListItem(Resource.CONFIG_ALARM_SECTIONS_NONE, this.SelectedANLAGE.AnlagenID.ToString()));
        DropBoxBuildingSection.SelectedValue = ((alarmZone.ParentZone != null) ? alarmZone.ParentZone.ToString(): this.SelectedANLAGE.AnlagenID.ToString());

        // Load the config values for the alarm
        SelectionAlarmDelay.Items.Add(new SelectItem(Resource.CONFIG_ALARM_SETTINGS_ALARM_DELAY_INSTANTLY, "0"));
        SelectionAlarmDelay.Items.Add(new SelectItem("1 Sekunde", "" + (1*1000))); // Miliseconds
        for(int i = 5; i <= 95; i += 5)
        {
            SelectionAlarmDelay.Items.Add(new SelectItem(i + " Sekunden", "" + ( i * 1000))); // Miliseconds
        }
        
        // If it is equal to -1, we do not have a AlarmMaxDur value
        if(alarmZone.AlarmDelayMSD > -1)        
        {
            SelectionAlarmDelay.SelectedValue = "" + alarmZone.AlarmDelayMSD;            
        }
        else
        {
            SelectionAlarmDelay.SelectedValue = "0";
        }

        // same thing here
        SelectionAlarmMaxDur.Items.Add(new SelectItem(Resource.CONFIG_ALARM_SETTINGS_ALARM_DURATION_OFF, "0"));
        SelectionAlarmMaxDur.Items.Add(new SelectItem("5 Minuten", "" + (5 * 60 * 1000)));
        SelectionAlarmMaxDur.Items.Add(new SelectItem("10 Minuten", "" + (10 * 60 * 1000)));
        for (int i = 15; i <= 120; i += 15)
        {
            SelectionAlarmMaxDur.Items.Add(new SelectItem(i + " Minuten", "" + (i * 60 * 1000))); // Miliseconds
        }

        // If it is equal to -1, we do not have a AlarmMaxDur value
        if (alarmZone.AlarmMaxDur > -1)
        {
            SelectionAlarmMaxDur.SelectedValue = "" + alarmZone.AlarmMaxDur;
        }
        else
        {
            SelectionAlarmMaxDur.SelectedValue = "0";
        }
        
        // Same thing here
        SelectionAlarmArmDelay.Items.Add(new SelectItem(Resource.CONFIG_ALARM_SETTINGS_ALARM_ARM_DELAY_INSTANTLY, "0"));
        SelectionAlarmArmDelay.Items.Add(new SelectItem("1 Sekunde", "" + (1 * 1000))); // Miliseconds
        for (int i = 5; i <= 95; i += 5)
        {
            SelectionAlarmArmDelay.Items.Add(new SelectItem(i + " Sekunden", "" + (i * 1000))); // Miliseconds
        }

        // If it is equal to -1, we do not have a AlarmMaxDur value
        if (alarmZone.DisarmTime > -1)
        {
            SelectionAlarmArmDelay.SelectedValue = "" + alarmZone.DisarmTime;
        }
        else
        {
            SelectionAlarmArmDelay.SelectedValue = "0";
        }

        // Load the alarm sections
        List<AlarmSection> alarmSections = alarmZone.getAlarmSectionList();
        List<Group> mainGroups = alarmZone.getGroupList();

        // Visualize the alarm sections
        PlaceHolderSections.Controls.Clear();

        // First load all the groups that are not directly defined
        foreach (Group group in mainGroups)
        {
            LoadMainGroup(group);
        }

        // Second load all the alarm sections they are directly assigned
        foreach (AlarmSection section in alarmSections)
        {
            LoadNormalSection(section);
        }

        // Visually depict the configuration options
        ShowConfigurationOptions();

        // Aktivate the visual alarm zone
        PerformDelayedExecution((UserControls_Button button) => {
            UpdateJavaScriptAlarm(alarmZone.AlarmZoneID);
        }, DelayedExecutionOption.MoveToEnd);

    }

    /// <summary>
    /// Load the currently selected alarm data and hand them back to the 
    /// Javascript function.
    /// </summary>
    protected void UpdateJavaScriptAlarm(int alarmID)
    {

        // Send the visible alarm zone setup to the software
        StringBuilder buf = new StringBuilder();
        buf.Append(" window.currentAlarmZone=");
        setScriptData("" + alarmID, buf);
        buf.AppendLine(";");

        buf.Append(" window.currentAlarm={");

        void _emitAlarm(int nr, Alarm alarm)
        {
            setScriptData("" + nr, buf);
            buf.Append(":{ ");
            setJSONVariable("id", alarm.AlarmID, buf);
            buf.Append(", ");
            setJSONVariable("name", "" + alarm.AlarmZone[0].Description, buf);
            buf.Append(", ");
            setJSONVariable("set", alarm.AlarmSet, buf);
            // Hardcoded at the moment, but could also come from the alarm object
            buf.Append(", ");
            setJSONVariable("auto-arm", 1, buf);
            buf.Append(", ");
            setJSONVariable("arm-delay", alarm.AlarmZone[0].DisarmTime, buf);
            buf.Append(", ");
            setJSONVariable("post-alarm", true, buf);
            buf.Append(", ");
            setJSONVariable("post-user", alarm.PostQuitUserId, buf);
            buf.Append(", ");
            setJSONVariable("post-timer", alarm.PostQuitCountdown, buf);
            buf.Append(" } ");
        }

        _emitAlarm(alarmID, this.AlarmData);

        buf.Append("};");

        ScriptManager.RegisterStartupScript(this,
            this.GetType(), "Alarm", buf.ToString(), true);

    }

    #region Load Functions

    /// <summary>
    /// Hide all the config options we normally see
    /// </summary>
    protected void HideSectionConfig()
    {
        NoELementPanel.Visible = false;
        ConfigTabConfig.Visible = false;
        ConfigTabSections.Visible = false;
        ConfigTabAlarmPrg.Visible = false;  
    }

    /// <summary>
    /// Load all the config options 
    /// </summary>
    protected void ShowConfigurationOptions()
    {
        ConfigTabConfig.Visible = true;
        ConfigTabSections.Visible = true;
        ConfigTabAlarmPrg.Visible = this.SelectedANLAGE.Alarm.PrgAktiv;
    }

    /// <summary>
    /// Load the information about the program triggers Alarm/Pre 
    /// Discart/Deactivate Activate Reset 
    /// </summary>
    protected void LoadAlarmPrgData()
    {
        PrgAlarm.AinList = this.HData.COMPUTER.AINList;
        PrgAlarm.ANLAGEList = this.HData.getAllAnlagenForBenutzerXMLSafe(LoggedInUser);
        PrgAlarm.DPList = this.HData.COMPUTER.VORMERKUNGList;
        PrgAlarm.SetElements(this.SelectedANLAGE, "prg_alarm", this.AlarmData.PrgAlarmString);

        PrgPreAlarm.AinList = this.HData.COMPUTER.AINList;
        PrgPreAlarm.ANLAGEList = this.HData.getAllAnlagenForBenutzerXMLSafe(LoggedInUser);
        PrgPreAlarm.DPList = this.HData.COMPUTER.VORMERKUNGList;
        PrgPreAlarm.SetElements(this.SelectedANLAGE, "prg_pre_alarm", this.AlarmData.PrgPreAlarmString);

        PrgTechAlarm.AinList = this.HData.COMPUTER.AINList;
        PrgTechAlarm.ANLAGEList = this.HData.getAllAnlagenForBenutzerXMLSafe(LoggedInUser);
        PrgTechAlarm.DPList = this.HData.COMPUTER.VORMERKUNGList;
        PrgTechAlarm.SetElements(this.SelectedANLAGE, "prg_tech", this.AlarmData.PrgTechString);

        PrgDeaktivate.AinList = this.HData.COMPUTER.AINList;
        PrgDeaktivate.DPList = this.HData.COMPUTER.VORMERKUNGList;
        PrgDeaktivate.ANLAGEList = this.HData.getAllAnlagenForBenutzerXMLSafe(LoggedInUser);
        PrgDeaktivate.SetElements(this.SelectedANLAGE, "dp_deactivate", this.AlarmData.DpDeactivateString);

        PrgAktivate.AinList = this.HData.COMPUTER.AINList;
        PrgAktivate.ANLAGEList = this.HData.getAllAnlagenForBenutzerXMLSafe(LoggedInUser);
        PrgAktivate.DPList = this.HData.COMPUTER.VORMERKUNGList;
        PrgAktivate.SetElements(this.SelectedANLAGE, "dp_activate", this.AlarmData.DpActivateString);

        PrgAlarmOff.AinList = this.HData.COMPUTER.AINList;
        PrgAlarmOff.ANLAGEList = this.HData.getAllAnlagenForBenutzerXMLSafe(LoggedInUser);
        PrgAlarmOff.DPList = this.HData.COMPUTER.VORMERKUNGList;
        PrgAlarmOff.SetElements(this.SelectedANLAGE, "prg_alarmoff", this.AlarmData.PrgAlarmOffString);

        PrgReset.AinList = this.HData.COMPUTER.AINList;
        PrgReset.ANLAGEList = this.HData.getAllAnlagenForBenutzerXMLSafe(LoggedInUser);
        PrgReset.DPList = this.HData.COMPUTER.VORMERKUNGList;
        PrgReset.SetElements(this.SelectedANLAGE, "prg_reset", this.AlarmData.PrgResetString);
    }

    /// <summary>
    /// Load a new alarm section based on an alarmSection object that is connected to 
    /// the alarm zone
    /// </summary>
    protected void LoadNormalSection(AlarmSection alarmSection)
    {
        // Create all the properties for the row
        Panel groupPanel = CreateGroupPanel();
        Panel rowPanel = CreateRowPanel();

        Panel rowOutputWrapPanel = new Panel()
        {
            CssClass = "Row"
        };
        rowOutputWrapPanel.Controls.Add(rowPanel);

        // Create the label based on the type
        Panel abbreviationPanel = CreateAbbreviationPanel("S");
        Panel descriptionPanel = CreateDescriptionPanel(alarmSection.Description);
        Panel anlagePanel = CreateAbbreviationPanel("A");
        Panel deleteButton = CreateDeletePanel();

        // Add the label to the row view
        rowPanel.Controls.Add(new Panel()
        {
            CssClass = "Box",
            Controls = { deleteButton }
        });

        rowPanel.Controls.Add(new Panel()
        {
            CssClass = "Box",
            Controls = { abbreviationPanel }
        });

        rowPanel.Controls.Add(new Panel()
        {
            CssClass = "Box",
            Controls = { descriptionPanel }
        });

        rowPanel.Controls.Add(new Panel()
        {
            CssClass = "Box",
            Controls = { anlagePanel }
        });

        if (alarmSection.Anlage != null)
        {
            // For normal sections, we have to create quite a list of clamps to 
            // group groups that are assigned to the alarm zone directly
            List<Clamp> clampsNormal = new List<Clamp>();

            bool topClamp = true;

            // The first clamp should swap immediatley, to ensure that we have the
            // right design before rendering
            foreach (Group group in alarmSection.Anlage.Groups)
            {
                // Create a new clamp
                Clamp clamp = new Clamp(group);
                groupPanel.Controls.Add(clamp.getPanel());

                // If we are at the top clamp we directly change the panels, so we see what is
                // happening
                if (topClamp == true)
                {
                    clamp.setPanels(rowOutputWrapPanel, groupPanel);
                    topClamp = false;
                    rowOutputWrapPanel.Controls.Add(clamp.getPassThroughPanel());
                }

                // Add it t0 the clamps
                clampsNormal.Add(clamp);

            }

            // Register the alarm sections for inline configuration
            InitAlarmHtmlFuctions(rowOutputWrapPanel, descriptionPanel, anlagePanel, clampsNormal, groupPanel, deleteButton, alarmSection);
        }

        // Add the config panel to the list 
        PlaceHolderSections.Controls.Add(rowOutputWrapPanel);

        // Add the divider between the alarm cards
        AddSectionDivider(PlaceHolderSections);
    }

    /// <summary>
    /// Load a main group from the database
    /// </summary>
    protected void LoadMainGroup(Group group)
    {
        // Create all the properties for the row
        Panel groupWrapPanel = CreateGroupWrapPanel();
        Panel groupPanel = CreateGroupPanel();
        Panel rowPanel = CreateRowPanel();

        // Create first order
        Panel rowWrapPanel = new Panel()
        {
            CssClass = "Row"
        };

        rowWrapPanel.Controls.Add(rowPanel);
        rowWrapPanel.Controls.Add(groupWrapPanel);

        // Create the label based on the type
        Panel abbreviationPanel = CreateAbbreviationPanel("G");
        Panel descriptionPanel = CreateDescriptionPanel(group.Description);
        Panel anlagePanel = CreateAbbreviationPanel("A");
        Panel deleteButton = CreateDeletePanel();

        // Add the label to the row view
        rowPanel.Controls.Add(new Panel()
        {
            CssClass = "Box",
            Controls = { deleteButton }
        });

        rowPanel.Controls.Add(new Panel()
        {
            CssClass = "Box",
            Controls = { abbreviationPanel }
        });

        rowPanel.Controls.Add(new Panel()
        {
            CssClass = "Box",
            Controls = { descriptionPanel }
        });

        rowPanel.Controls.Add(new Panel()
        {
            CssClass = "Box",
            Controls = { anlagePanel }
        });

        rowPanel.Controls.Add(new Panel()
        {
            CssClass = "Box",
            Controls = { deleteButton }
        });
     
        bool topClamp = true;

        // For normal sections, we have to create quite a list of clamps to 
        // group groups based on "them"
        List<Clamp> clampssubgroups = new List<Clamp>();

        // First load all the subgroups that are not directly defined
        foreach(Group subgroup in group.SubGroups)
        {
            Clamp clamp = new Clamp(subgroup);
            groupPanel.Controls.Add(clamp.getPanel());

            // If we are at the top clamp we directly change the panels, so we see what is
            // happening
            if (topClamp == true)
            {
                clamp.setPanels(groupWrapPanel, new Panel());
                topClamp = false;      
            }

            // Add it t0 the clamps
            clampssubgroups.Add(clamp);

        }

        // For normal sections, we have to create quite a list of clamps to 
        // group groups that are assigned to the alarm zone directly
        List<Clamp> clampsNormal = new List<Clamp>();

        // Second we load all the sections that are directly setup within the group
        // and are not assigned to another group
        foreach (AlarmSection section in group.AlarmSections)
        {
            // Load the anlage
            section.Anlage = HData.getAnlage(section.AnlSecID);

            // For normal sections, we have to create quite a list of clamps to 
            // group groups that are assigned to the alarm zone directly
            foreach(Group sectionGroup in section.Anlage.Groups)
            {
                // Create a new clamp
                Clamp clamp = new Clamp(sectionGroup);
                groupPanel.Controls.Add(clamp.getPanel());

                // Add it t0 the clamps
                clampsNormal.Add(clamp);
            }
        }

        // Register the alarm sections for inline configuration
        InitAlarmHtmlFuctions(groupWrapPanel, descriptionPanel, new Panel(), clampssubgroups, groupPanel, deleteButton, group, clampsNormal);

        // Add the config panel to the list 
        PlaceHolderSections.Controls.Add(rowWrapPanel);

        // Add the divider between the alarm cards
        AddSectionDivider(PlaceHolderSections);
    }

    #endregion

    #region Base Element Panel Creation

    /// <summary>
    /// Create a standard delete button that is aligned to the right
    /// </summary>
    protected Panel CreateDeletePanel()
    {
        return new Panel()
        {
            CssClass = "RightFloat",
            Controls = {
                new Panel {
                    CssClass = "DeleteButton PointerHover",
                    Controls = {
                        new Panel() {
                            CssClass = "DeleteButton-Color"
                        },
                        new Panel() {
                            CssClass = "DeleteButton-Image"
                        }
                    }
                }
            }
        };
    }

    /// <summary>
    /// Create the wrapper for the run functionality around all the subgroups
    /// </summary>
    protected Panel CreateGroupWrapPanel()
    {
        return new Panel()
        {
            CssClass = "Group"
        };
    }

    /// <summary>
    /// Create the default group element that holds all the groups
    /// </summary>
    protected Panel CreateGroupPanel()
    {
        return new Panel()
        {
            CssClass = "Column"
        };
    }

    /// <summary>
    /// Create the default row that holds all the conifuration and order elements
    /// </summary>
    protected Panel CreateRowPanel()
    {
        return new Panel()
        {
            CssClass = "GridContainer"
        };
    }

    /// <summary>
    /// Create the default abbreviation for the section type
    /// </summary>
    protected Panel CreateAbbreviationPanel(String Input)
    {
        return new Panel()
        {
            Controls =
            {
                new Panel()
                {
                    CssClass = "overflow-ellipsis HouseElementIndicator",
                    Controls =
                    {
                        new Literal(){
                            Text = Input
                        }
                    }
                }
             }
        };
    }

    /// <summary>
    /// Create the default input box for the description input
    /// </summary>
    protected Panel CreateDescriptionPanel(String Description)
    {
        return new Panel()
        {
            Controls =
            {
                new Panel()
                {
                    CssClass = "overflow-ellipsis EndCustomerName",
                    Controls =
                    {
                        new Literal(){
                            Text = HttpUtility.HtmlEncode(Description)
                        }
                    }
                }
            }
        };
    }

    public void SetControlType(ControlType controlType)
    {
        this.CurrentlyConfiguredControlType = controlType;
    }

    /// <summary>
    /// Method used to create delete/edit files
    /// </summary>
    protected void LoadNormalSelectionConfig(
        Panel rowOutputWrapPanel,
        Panel descriptionPanel, 
        Panel anlagePanel, 
        List<Clamp> clampsNormal,
        Panel groupPanel,
        Panel deleteButton, 
        AlarmSection normalAlarmSection)
    {

        int alarmID = normalAlarmSection.AlarmSecID;

        PopUpEditAlarmSection.Instance.setHData(this.HData);
        PopUpEditAlarmSection.Instance.setMainAlarmZone(this.SelectedAlarmZone);
        PopUpEditAlarmSection.Instance.setNormalAlarmSection(normalAlarmSection);
        PopUpEditAlarmSection.Instance.setNormalAlarmZoneID(this.SelectedAlarmZone.AlarmZoneID);
        PopUpEditAlarmSection.Instance.LoadAlarmSelection(rowOutputWrapPanel, descriptionPanel, anlagePanel, clampsNormal, groupPanel, deleteButton, null);

        void _click()
        {
            this.CurrentlyConfiguredControlType = ControlType.NormalSectionDelete;
            this.NormalSectionID = alarmID;
            Save(deleteButton);
        }

        EventHandler h = (sender, e) => _click();
        deleteButton.AttachEvent("onclick", h);
        
    }

    /// <summary>
    /// Method used to create delete/edit files
    /// </summary>
    protected void LoadNormalGroupSectionConfig(
        Panel rowOutputWrapPanel,
        Panel descriptionPanel,
        Panel anlagePanel,
        List<Clamp> clampsNormal,
        Panel groupPanel,
        Panel deleteButton,
        AlarmSection normalAlarmSection,
        List<Clamp> clampsNormalGroup)
    {

        int alarmID = normalAlarmSection.AlarmSecID;

        PopUpEditAlarmSection.Instance.setHData(this.HData);
        PopUpEditAlarmSection.Instance.setMainAlarmZone(this.SelectedAlarmZone);
        PopUpEditAlarmSection.Instance.setNormalAlarmSection(normalAlarmSection);
        PopUpEditAlarmSection.Instance.setNormalGroupAlarmZoneID(this.SelectedAlarmZone.AlarmZoneID);
        PopUpEditAlarmSection.Instance.LoadAlarmSelection(rowOutputWrapPanel, descriptionPanel, anlagePanel, clampsNormal, groupPanel, deleteButton, clampsNormalGroup);

        void _click()
        {
            this.CurrentlyConfiguredControlType = ControlType.NormalgroupSectionDelete;
            this.NormalGroupSectionID = alarmID;
            Save(deleteButton);
        }

        EventHandler h = (sender, e) => _click();
        deleteButton.AttachEvent("onclick", h);

    }

    /// <summary>
    /// Method used to create delete/edit files
    /// </summary>
    protected void LoadMainGroupSectionConfig(
        Panel rowOutputWrapPanel,
        Panel descriptionPanel,
        Panel nonGroupPanel,
        List<Clamp> clampsNormal,
        Panel groupPanel,
        Panel deleteButton,
        Group mainGroup,
        List<Clamp> clampsSubGroup)
    {

        int alarmID = mainGroup.GroupID;

        PopUpEditAlarmSection.Instance.setHData(this.HData);
        PopUpEditAlarmSection.Instance.setMainAlarmZone(this.SelectedAlarmZone);
        PopUpEditAlarmSection.Instance.setMainGroup(mainGroup);

        PopUpEditAlarmSection.Instance.setMainGroupAlarmZoneID(this.SelectedAlarmZone.AlarmZoneID);

        PopUpEditAlarmSection.Instance.LoadAlarmSelection(rowOutputWrapPanel, descriptionPanel, nonGroupPanel, clampsNormal, groupPanel, deleteButton, clampsSubGroup);

        void _click()
        {
            this.CurrentlyConfiguredControlType = ControlType.MainGroupSectionDelete;
            this.MainGroupSectionID = (int)alarmID;
            Save(deleteButton);
        }

        EventHandler h = (sender, e) => _click();
        deleteButton.AttachEvent("onclick", h);

    }

    /// <summary>
    /// Method used to create delete/edit files
    /// </summary>
    protected void InitAlarmHtmlFuctions(
        Panel rowOutputWrapPanel,
        Panel descriptionPanel,
        Panel nonGroupPanel,
        List<Clamp> clampsNormal,
        Panel groupPanel,
        Panel deleteButton, 
        AlarmSection normalAlarmSection)
    {
        
        void _click()
        {
            LoadNormalSelectionConfig(rowOutputWrapPanel, descriptionPanel, nonGroupPanel, clampsNormal, groupPanel, deleteButton, normalAlarmSection);
        }

        EventHandler h = (sender, e) => _click();
        rowOutputWrapPanel.AttachEvent("onclick", h);

    }

    /// <summary>
    /// Method used to create delete/edit files
    /// </summary>
    protected void InitAlarmHtmlFuctions(
        Panel displayPanel,
        Panel descriptionPanel,
        Panel nonGroupPanel,
        List<Clamp> clampsGroup,
        Panel groupPanel,
        Panel deleteButton,
        Group mainGroup,
        List<Clamp> clampsSubGroup)
    {

        void _click()
        {
            LoadMainGroupSectionConfig(displayPanel, descriptionPanel, nonGroupPanel, clampsGroup, groupPanel, deleteButton, mainGroup, clampsSubGroup);
        }

        EventHandler h = (sender, e) => _click();
        displayPanel.AttachEvent("onclick", h);

    }
    #endregion

    /// <summary>
    /// Save function called by the save function in the config stdpage object.
    /// -> Called by the save button 
    /// </summary>
    protected override void Save(object sender)
    {
        Button senderButton = sender as Button;

        // Decide on what should be done on save response
        switch(this.CurrentlyConfiguredControlType)
        {
            case ControlType.Config:

                if (SelectedAlarmZone != null)
                {
                    SelectedAlarmZone.Description = this.AlarmName.ContentControl.Text;
                    SelectedAlarmZone.Beschreibung = this.DescriptionTextBox.Text;

                    // If the anlagenID is the searched one set the ParentZone to null
                    if (this.DropBoxBuildingSection.SelectedValue == this.SelectedANLAGE.AnlagenID.ToString())
                        SelectedAlarmZone.ParentZone = null;
                    else
                        SelectedAlarmZone.ParentZone = int.Parse(this.DropBoxBuildingSection.SelectedValue);

                    // Set the selected time for the delay before the alarm is raised 
                    SelectedAlarmZone.AlarmDelayMSD = int.Parse(this.SelectionAlarmDelay.SelectedValue);
                    SelectedAlarmZone.AlarmMaxDur = int.Parse(this.SelectionAlarmMaxDur.SelectedValue);

                    // This is the alarm arm delay
                    SelectedAlarmZone.DisarmTime = int.Parse(this.SelectionAlarmArmDelay.SelectedValue);

                    this.AlarmData.PrgAlarmString = this.PrgAlarm.RetrievePrgString();
                    this.AlarmData.PrgPreAlarmString = this.PrgPreAlarm.RetrievePrgString();
                    this.AlarmData.PrgTechString = this.PrgTechAlarm.RetrievePrgString();
                    this.AlarmData.DpDeactivateString = this.PrgDeaktivate.RetrievePrgString();
                    this.AlarmData.DpActivateString = this.PrgAktivate.RetrievePrgString();
                    this.AlarmData.PrgAlarmOffString = this.PrgAlarmOff.RetrievePrgString();
                    this.AlarmData.PrgResetString = this.PrgReset.RetrievePrgString();

                    // Save because the housedata is a temp instance that we currently edit
                    // when doing this it will write this to disk only this time because the hdata
                    // will be shut down currently which means the data will all be erased 
                    HData.WriteToDB();

                    DisplayMessage(Resource.MESSAGE_DATA_WRITTEN);

                    // Call reload after change to ensure the change are visible
                    Page_Load(null, null);
                }

                break;

            case ControlType.NormalSectionDelete:

                // Define a func for removing a normal section alarm
                void removeNormalAlarmSection(int AlarmSecID)
                {
                    // Retrieve the selected alarms section object from the database
                    AlarmSection removeSection = SelectedAlarmZone.AlarmSections.Where(
                        section => section.AlarmSecID == AlarmSecID).FirstOrDefault();

                    // Remove the AlarmZone from the list
                    if(removeSection != null)
                    {
                        SelectedAlarmZone.AlarmSections.Remove(removeSection);
                    }
                    HData.WriteToDB();
                }

                // Perform deletion
                removeNormalAlarmSection((int)this.NormalSectionID);

                // Show message and reload web panel
                DisplayMessage(Resource.MESSAGE_DATA_WRITTEN);
                // Call reload after change to ensure the change are visible
                Page_Load(null, null);

                // Enable closing 
                LoadAlarmZoneSelection(senderButton);

                break;
            case ControlType.NormalgroupSectionDelete:

                // Define a func for removing a normal section alarm
                void removeNormalAlarmSectionGroup(int AlarmSecID)
                {
                    // Retrieve the selected alarms section object from the database
                    AlarmSection removeSection = SelectedAlarmZone.AlarmSections.Where(
                        section => section.AlarmSecID == AlarmSecID).FirstOrDefault();

                    Anlage selectedAnlage = removeSection.Anlage;

                    // Save the sessions variable (Anlage)
                    removeSection.Anlage = null;

                    // Retrieve the selected alarms section object from the database
                    Group removeGroup = selectedAnlage.Groups[0];

                    // Delete the group completedly from the database
                    HData.deleteGroup(removeGroup);
                    HData.WriteToDB();

                    // Reestablish the save of the old anlage
                    removeSection.Anlage = selectedAnlage;
                }

                // Perform deletion
                removeNormalAlarmSectionGroup((int)this.NormalGroupSectionID);

                    // Show message and reload web panel
                DisplayMessage(Resource.MESSAGE_DATA_WRITTEN);
                    // Call reload after change to ensure the change are visible
                Page_Load(null, null);

                // Enable closing 
                LoadAlarmZoneSelection(senderButton);

                break;
            case ControlType.MainGroupSectionDelete:

                // Define a func for removing a normal section alarm
                void removeNormalAlarmSectionMain(int AlarmSecID)
                {
                    // Retrieve the selected alarms section object from the database
                    if (SelectedAlarmZone.Groups[0] != null)
                    {
                        Group group = SelectedAlarmZone.getGroup(AlarmSecID);
                        if (group != null)
                        {
                            HData.deleteGroup(group);
                            group.EraseFromDB(true);
                            return;
                        }    
                    }
                }
                
                // Perform the actual deletion
                removeNormalAlarmSectionMain((int)this.MainGroupSectionID);
                
                // Show message and reload web panel
                DisplayMessage(Resource.MESSAGE_DATA_WRITTEN);
                                
                // Call reload after change to ensure the change are visible
                Page_Load(null, null);

                // Enable closing 
                LoadAlarmZoneSelection(senderButton);

                break;
            case ControlType.AddNewSection:

                // Show the new created alarm
                LoadMainGroup(TempModalAlarmSection.Group);
                
                // Enable closing 
                LoadAlarmZoneSelection(senderButton);

                break;
        }
        
        // Close the subpage 
        IsClosing = true;
    
    }

    /// <summary>
    /// Cancel the entire process, because a new group is actually added
    /// </summary>
    protected void ModalAlarmSectionSelected(object sender, EventArgs e)
    {
        // Get the alarm type
        Button ModalButton = (Button)sender;

        // Define the secssion variables
        this.TempModalAlarmSection = null;

        switch (ModalButton.ID)
        {
            case "Alarm_Zone_Normal_Alarm_Section":

                // Show the dialog box
                PopUpEditAlarmSection.Instance.setHData(this.HData);
                PopUpEditAlarmSection.Instance.setMainAlarmZone(this.SelectedAlarmZone);
                
                // Make sure that placeholders are not executed when the alarm section in not 
                // executed
                PopUpEditAlarmSection.Instance.setNormalAlarmSection(null);
                PopUpEditAlarmSection.Instance.setNormalAlarmZoneID(this.SelectedAlarmZone.AlarmZoneID);
                PopUpEditAlarmSection.Instance.setNormalGroupAlarmZoneID(null);
                PopUpEditAlarmSection.Instance.setMainGroup(null);
                PopUpEditAlarmSection.Instance.setMainGroupAlarmZoneID(null);

                PopUpEditAlarmSection.Instance.LoadAlarmSelection(null, null, null, null, null, null, null);
                break;
            case "Alarm_Zone_Group_Alarm_Section":

                // Show the dialog box
                PopUpEditAlarmSection.Instance.setHData(this.HData);
                PopUpEditAlarmSection.Instance.setMainAlarmZone(this.SelectedAlarmZone);

                // Make sure that placeholders are not executed when the alarm section in not
                // executed
                PopUpEditAlarmSection.Instance.setNormalAlarmSection(null);
                PopUpEditAlarmSection.Instance.setNormalAlarmZoneID(null);
                PopUpEditAlarmSection.Instance.setNormalGroupAlarmZoneID(this.SelectedAlarmZone.AlarmZoneID);
                PopUpEditAlarmSection.Instance.setMainGroup(null);
                PopUpEditAlarmSection.Instance.setMainGroupAlarmZoneID(null);

                PopUpEditAlarmSection.Instance.LoadAlarmSelection(null, null, null, null, null, null, null);
                break;
            case "Alarm_Zone_Main_Group_Alarm_Section":

                // Show the dialog box
                PopUpEditAlarmSection.Instance.setHData(this.HData);
                PopUpEditAlarmSection.Instance.setMainAlarmZone(this.SelectedAlarmZone);

                // Make sure that placeholders are not executed when the alarm section in not
                // executed
                PopUpEditAlarmSection.Instance.setNormalAlarmSection(null);
                PopUpEditAlarmSection.Instance.setNormalAlarmZoneID(null);
                PopUpEditAlarmSection.Instance.setNormalGroupAlarmZoneID(null);
                PopUpEditAlarmSection.Instance.setMainGroup(new Group() { SubGroups = new List<Group>()});
                PopUpEditAlarmSection.Instance.setMainGroupAlarmZoneID(this.SelectedAlarmZone.AlarmZoneID);

                PopUpEditAlarmSection.Instance.LoadAlarmSelection(null, null, null, null, null, null, null);
                break;
            default:
                break;
        }
        
    }

    /// <summary>
    /// This function will be called when we leave the subpage.
    /// It always reloads the whole alarm view, to ensure that we
    /// are sure that the modal is still behaving as an entire subpage
    /// </summary>
    protected void AreYouSure()
    {
        Page_Load(null, null);
    }
    #region Event Listeners

    /// <summary>
    /// Standard delete button for deleting an old alarm
    /// </summary>
    protected void DeleteButton_OnClick(object sender, EventArgs e)
    {
        // Start DeleteOne with OK_Click or Go_Back depending on which button the user pressed
        ShowAreYouSureMessage(sender, e, DeleteButton_OK_Click, Go_Back);
    }

    /// <summary>
    /// Standard delete button for deleting an old alarm
    /// </summary>
    protected void DeleteButton_OK_Click(object sender, EventArgs e)
    {
        // Delete the selected element
        DoDeleteOne();
    }

    /// <summary>
    /// Create a new alarm section an place it on the alarm zone. 
    /// </summary>
    protected void AddNewSectionButton_OnClick(object sender, EventArgs e)
    {
        // The popup will do all the other stuff for us
        AreYouSureMessage(onOkay: AreYouSure);
    }

    #endregion

}
