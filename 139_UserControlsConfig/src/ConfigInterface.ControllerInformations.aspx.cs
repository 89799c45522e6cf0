using System;
using System.ServiceProcess;
using System.Timers;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using UserControls_Config;
using OnlineHelp;

/// <summary>
/// Display the interface settings on the ConfigInterface.aspx. The webpage uses the master page Config.master.
/// </summary>
public partial class Panels_Computer_Assistants_Interface_ConfigInterface : System.Web.UI.Page
{
    /// <summary>
    /// Defines the page initialisation.
    /// 
    /// </summary>
    /// <param name="sender"ref="System.Object"></param>
    /// <param name="e"ref="System.EventArgs"></param>
    protected void Page_Init(System.Object sender, System.EventArgs e)
    {
        if (GlobalVariables.HasAccess(TypeEnum.AccessRight.Config) == false) // only admins can access this panel.
        {
            return;
        }
        if (GlobalVariables.HasConnection())
        {
            ConfigRowKnx.Visible = true;
        }
        else
        {
            ConfigRowKnx.Visible = false;
        }
        if (ConfigTabInterface.Visible)
        {
            if (ControllerInformations.SyncGoogle & ControllerInformations.SyncOutlook)
            {
                ListBoxSync.SelectedValue = GlobalVariables.SYNC_ALL;
            }
            else if (ControllerInformations.SyncGoogle)
            {
                ListBoxSync.SelectedValue = GlobalVariables.SYNC_GOOGLE;
            }
            else if (ControllerInformations.SyncOutlook)
            {
                ListBoxSync.SelectedValue = GlobalVariables.SYNC_OUTLOOK;
            }
            else
            {
                ListBoxSync.SelectedValue = GlobalVariables.SYNC_NONE;
            }
        }
        if (ConfigTabDirectGateway.Visible)
        {
            this.PlaceHolderDirectGateway.Controls.Clear();
            foreach (GatewayProperties gp in ControllerInformations.GatewayPropertiesList.Values)
            {
                GatewayControl gc = new GatewayControl() {ID = "GatewayControl_" + gp.Id};
                this.PlaceHolderDirectGateway.Controls.Add(gc);
            }
            Page.Title = ControllerInformations.FriendlyName;
        }
        ControllerInformations.RecalcControllerStatus = true;
    }

    /// <summary>
    /// Let the widget ConfigTabDirectGateway (TAB DirectGateway) listen to the event GatewayChanged.
    /// If that message is given (after ConfigurationChanged), the menu on the left is updated.
    ///
    /// If the widget ConfigTabInterface (TAB Interface) is visible, then add the lookup data for the Google and Outlook sync.
    /// </summary>
    /// <param name="sender"ref="System.Object"></param>
    /// <param name="e"ref="System.EventArgs"></param>
    protected void Page_Load(System.Object sender, System.EventArgs e)
    {
        if (GlobalVariables.HasAccess(TypeEnum.AccessRight.Config) == false) // only admins can access this panel.
        {
            return;
        }
        if (ConfigTabDirectGateway.Visible)
        {
            GlobalVariables.GatewayChanged += ConfigTabDirectGateway_GatewayChanged;
        }
        if (ConfigTabInterface.Visible)
        {
            if (!Page.IsPostBack)
            {
                ListItem item = new ListItem();
                if (ControllerInformations.SyncGoogle == ControllerInformations.SyncOutlook)
                {
                    if (ControllerInformations.GoogleLightSensor == ControllerInformations.OutlookLightSensor)
                    {
                        if (ControllerInformations.GoogleMotionSensor == ControllerInformations.OutlookMotionSensor)
                        {
                            item.Value = GlobalVariables.SYNC_ALL;
                            item.Text = System.Convert.ToString(/* TRANSLATOR Lookup table value */ GetGlobalResourceObject("Resource", "MONITOR_ALL"), System.Globalization.CultureInfo.CurrentCulture);
                            ListBoxSync.Items.Add(item);
                        }
                    }
                }
                item = new ListItem();
                if (ControllerInformations.SyncGoogle == true && ControllerInformations.SyncOutlook == true)
                {
                    item.Value = GlobalVariables.SYNC_ALL;
                    item.Text = System.Convert.ToString(/* TRANSLATOR Lookup table value */ GetGlobalResourceObject("Resource", "SYNCHRONISE_GOOGLE_AND_OUTLOOK"), System.Globalization.CultureInfo.CurrentCulture);
                }
                else if (ControllerInformations.SyncGoogle == true)
                {
                    item.Value = GlobalVariables.SYNC_GOOGLE;
                    item.Text = System.Convert.ToString(/* TRANSLATOR Lookup table value */ GetGlobalResourceObject("Resource", "SYNCHRONISE_GOOGLE_CALENDAR"), System.Globalization.CultureInfo.CurrentCulture);
                }
                else if (ControllerInformations.SyncOutlook == true)
                {
                    item.Value = GlobalVariables.SYNC_OUTLOOK;
                    item.Text = System.Convert.ToString(/* TRANSLATOR Lookup table value */ GetGlobalResourceObject("Resource", "SYNCHRONISE_OUTLOOK_CALENDAR"), System.Globalization.CultureInfo.CurrentCulture);
                }
                ListBoxSync.Items.Add(item);
                item = new ListItem();
                item.Value = GlobalVariables.SYNC_NONE;
                item.Text = System.Convert.ToString(/* TRANSLATOR Lookup table value */ GetGlobalResourceObject("Resource", "CONFIG_INTERFACE_CHOICE_NONE"), System.Globalization.CultureInfo.CurrentCulture);
                ListBoxSync.Items.Add(item);
            }
        }
    }


    /// <summary>
    /// Stop listening to the event GatewayChanged when the page is unloaded.
    /// </summary>
    /// <param name="sender"ref="System.Object"></param>
    /// <param name="e"ref="System.EventArgs"></param>
    protected void Page_Unload(System.Object sender, System.EventArgs e)
    {
        GlobalVariables.GatewayChanged -= ConfigTabDirectGateway_GatewayChanged;
    }

    /// <summary>
    /// Initialize the TAB DirectGateway. This procedure is executed when clicking the button BUTTON_CREATE in TAB DirectGateway
    /// for a new item.
    /// 
    /// All text fields are cleared to empty to setup a new item.
    /// </summary>
    /// <param name="sender"ref="System.Object"></param>
    /// <param name="e"ref="System.EventArgs"></param>
    protected void ButtonCreateDirectGateway_OnClick(Object sender, EventArgs e)
    {
        this.LoadDirectGatewayContent();
        GatewayControl gcNew = new GatewayControl();
        gcNew.GatewayProperties.IsNewForm = true;
        gcNew.GatewayProperties.IgnoreHeartbeat = false;
        gcNew.GatewayProperties.Ip = "";
        gcNew.GatewayProperties.FriendlyName = "";
        gcNew.GatewayProperties.Port = ConstantsAndDefines.DEFAULT_PORTNUMBER;
        gcNew.GatewayProperties.DiscoveryRate = 10;
        gcNew.GatewayProperties.KeepAliveRate = 60;
        switch (ControllerInformations.ProtocolType)
        {
            case TypeEnum.ControllerProtocolType.CBusProtocol:
            {
                gcNew.GatewayProperties.ExtensionsNames = "";
                gcNew.GatewayProperties.ExtensionsAddresses = "";
                break;
            }
            default:
            {
                gcNew.GatewayProperties.ExtensionsNames = "PCM";
                gcNew.GatewayProperties.ExtensionsAddresses = "";
                break;
            }
        }
        switch (ControllerInformations.ProtocolType)
        {
            case TypeEnum.ControllerProtocolType.XboxProtocol:
            {
                gcNew.GatewayProperties.IsServer = false;
                gcNew.GatewayProperties.ListenOnServer = true;
                gcNew.GatewayProperties.ExtensionsNames = "XBOX ONE";
                break;
            }
            case TypeEnum.ControllerProtocolType.HomeWizardProtocol:
            {
                gcNew.GatewayProperties.ListenOnServer = true;
                break;
            }
            case TypeEnum.ControllerProtocolType.UniversalProtocol:
            {
                gcNew.GatewayProperties.ListenOnServer = true;
                break;
            }
        }
        gcNew.Visible = true;
        this.PlaceHolderDirectGateway.Controls.Add(gcNew);
    }




    /// <summary>
    /// After a change, update the content of the DirectGateway TAB
    /// </summary>
    /// <param name="sender"ref="System.Object"></param>
    /// <param name="e"ref="System.EventArgs"></param>
    public void ConfigTabDirectGateway_GatewayChanged(Object sender, EventArgs e)
    {
        this.LoadDirectGatewayContent();
        Page.Title = ControllerInformations.FriendlyName;
        this.Page.Title = Page.Title + Resources.Resource.CONFIG_INTERFACE_TITLE;
    }
}
