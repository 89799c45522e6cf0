/*
 * An ASP.NET configuration page, tied to its master page's Save button, that edits two settings:
 * phone-home (on/off and network interface) and cloud sync (pairing key, on/off, status text,
 * reset and remove). Page_Init creates the phone-home and cloud-sync objects on every request,
 * fills the interface list and wires Save, so each later handler works on these two fields.
 * Page_Load refreshes the status on first load or when the status update panel posted back.
 * Cloud-sync handlers change the sync object and then call UpdateCloudSync, which reloads the
 * whole page when the visible rows no longer fit the state.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using HouseBaseData.Network;
using HouseBaseData.Controls.CloudSync;

public partial class Panels_Computer_Assistants_Cloud_ConfigCloud : Visi2PageBase
{
    private string _entryname;
    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return Context.Profile as System.Web.Profile.DefaultProfile; }
    }
    protected ASP.global_asax ApplicationInstance
    {
        get { return this.Context.ApplicationInstance as ASP.global_asax; }
    }
    public new ASP.masterpages_config_master Master
    {
        get { return base.Master as ASP.masterpages_config_master; }
    }
    private HouseBaseData.Controls.HBPhoneHome _hbaPhoneHome;
    private HouseBaseData.Controls.CloudSync.HBCloudSync _hbaCloudSync;

    protected void Page_Init(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(HouseBaseData.Enum.Configuration.Cloud);

        // Setup Event Handlers
        Master.SaveClicked += new EventHandler(SaveClicked);
        // Suppressed because SaveCloudSync registers its own alert.
        Master.DontShowMessageOnSave = true;

        // Phone Home
        _hbaPhoneHome = new HouseBaseData.Controls.HBPhoneHome();

        // Set during Init, before posted values are applied, so on a postback the user's choice
        // replaces this stored value.
        BoolPhoneHomeEnabled.BoolValue = !_hbaPhoneHome.Disabled;

        // Items are added with text only, so each item's value is the description string, which
        // SaveClicked stores as NIC.
        foreach (HBNic hba in HBNic.FindAllActive())
        {
            ListBoxNic.Items.Add(hba.Description);
        }

        if (_hbaPhoneHome.GetNetworkInterface() != null)
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxNic, _hbaPhoneHome.GetNetworkInterface().Description);
        // Called directly so the address fields show the initially selected interface; on an empty
        // list the handler returns early.
        ListBoxNic_OnSelectedIndexChanged(ListBoxNic, EventArgs.Empty);

        // Cloud Sync
        InitCloudSync();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // The startup script in InitCloudSync posts back with the status panel as event target, so
        // only that periodic refresh, or the first load, rebuilds the status.
        if ( !IsPostBack
            || Page.Request.Params.Get("__EVENTTARGET") == UpdatePanelStatus.ClientID )
        {
            UpdateCloudSync();
        }
    }

    private void SaveClicked(object sender, EventArgs e)
    {
        // Under Phone Home
        _hbaPhoneHome.Disabled = !BoolPhoneHomeEnabled.BoolValue;
        _hbaPhoneHome.NIC = ListBoxNic.SelectedValue;

        // We still might have a pairing key depending on what web chooses
        SaveCloudSync();
    }

    protected void ListBoxNic_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        if (string.IsNullOrEmpty(ListBoxNic.SelectedValue)) // No or tempty nic available
            return;
        // Looks the interface up by its description on each of the three lines.
        TextBoxIpAddress.Text = _hbaPhoneHome.GetNetworkInterface(ListBoxNic.SelectedValue).LocalIpAddress;
        TextBoxSubnet.Text = _hbaPhoneHome.GetNetworkInterface(ListBoxNic.SelectedValue).NetmaskAddress;
        TextBoxGateway.Text = _hbaPhoneHome.GetNetworkInterface(ListBoxNic.SelectedValue).GatewayIpAddress;
    }

    protected void ButtonUpdateStatusClicked(object sender, EventArgs e)
    {
        UpdateCloudSync();
    }

    private void InitCloudSync()
    {
        _hbaCloudSync = new HouseBaseData.Controls.CloudSync.HBCloudSync();
        TextBoxPairingKey.Attributes["style"] = "min-height:40px;height:40px;width:330px;font-family:Courier New;word-wrap: break-word";

        // Update status tab automatically
        if(!IsPostBack)
            ScriptManager.RegisterStartupScript(Page, Page.GetType(),
                "autoPostBack",
                "initTabAutoUpdate(0, '" + UpdatePanelStatus.ClientID + "', 5000);", true);

        // The trailing return false cancels the button's direct submit, leaving any further action
        // to altavioConfirm.
        ButtonResetSync.OnClientClick = "altavioConfirm(this, '"
            + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_CLOUD_SYNC_RESET_CONFIRM)
            + "');return false;";
        ButtonRemoveSync.OnClientClick = "altavioConfirm(this, '"
            + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_CLOUD_SYNC_REMOVE_CONFIRM)
            + "');return false;";
    }

    private void UpdateCloudSync()
    {
        bool isSyncEnabled = !_hbaCloudSync.SyncDisabled;
        // Example: sync enabled with an empty GUID shows the pairing-key row and hides the pro
        // row; once a GUID exists the two swap.
        bool showPairingKey = isSyncEnabled && String.IsNullOrEmpty(_hbaCloudSync.HouseBaseGuid);
        bool showProHint = isSyncEnabled && !String.IsNullOrEmpty(_hbaCloudSync.HouseBaseGuid);

        // The update panel refreshes only the status, so if any of the three derived values
        // differs from what the page shows, a redirect reloads everything, and Response.Redirect
        // ends the response so the lines below do not run.
        if (Page.IsPostBack && (ConfigRowPairingKey.Visible != showPairingKey
            || BoolCloudSyncEnabled.BoolValue != isSyncEnabled
            || ConfigRowPro.Visible != showProHint))
            Response.Redirect(Request.RawUrl); // Refresh and reload tab

        BoolCloudSyncEnabled.BoolValue = isSyncEnabled;
        ConfigRowPairingKey.Visible = showPairingKey;
        ConfigRowPro.Visible = showProHint;

        if (!ConfigRowStatus.Visible)
            return;

        // Reset on each call because the error cases append color:red, which would otherwise pile
        // up across refreshes.
        DivLabel.Attributes["style"] = "float:left;";

        // Status
        String status = "";

        // There is no default case, so an unlisted status leaves only the detail line.
        switch(_hbaCloudSync.ActStatus)
        {
            case SyncingStatus.Disabled:
                status = Resources.Resource.CONFIG_CLOUD_SYNC_STATUS_DISABLED;
                break;
            case SyncingStatus.ActivatedButNotAssigned:
                status = Resources.Resource.CONFIG_CLOUD_SYNC_STATUS_ACTIVATED_BUT_NOT_ASSIGNED;
                break;
            case SyncingStatus.ConnectetAndProcessingData:
                status = _hbaCloudSync.InitialSyncCompleted
                    ? Resources.Resource.CONFIG_CLOUD_SYNC_STATUS_CONNECTED_AND_SYNCING
                    :Resources.Resource.CONFIG_CLOUD_SYNC_STATUS_INITIAL_SYNCING;
                break;
            case SyncingStatus.NotConnected:
                status = Resources.Resource.CONFIG_CLOUD_SYNC_STATUS_NOT_CONNECTED;
                DivLabel.Attributes["style"] += "color:red";
                break;
            case SyncingStatus.Error:
                status = Resources.Resource.CONFIG_CLOUD_SYNC_STATUS_ERROR;
                DivLabel.Attributes["style"] += "color:red";
                break;
            case SyncingStatus.Unknown:
                status = Resources.Resource.CONFIG_CLOUD_SYNC_STATUS_UNKNOWN;
                break;
        }

        // The detail is HTML-encoded because Text is rendered as markup with a br tag, and the
        // detail can hold the user-typed key formatted in below.
        status += "<br/>" + HttpUtility.HtmlEncode(_hbaCloudSync.ActStatusDetail);

        LabelStatus.Text = status;
    }

    private void SaveCloudSync()
    {
        string message = Resources.Resource.CONFIG_MSG_DATA_SUCCESSFULLY_SAVED;
        if (!String.IsNullOrEmpty(TextBoxPairingKey.Text))
        {
            var pairingKey = TextBoxPairingKey.Text;
            // Cleared before validation so the entered key is not shown back in the box.
            TextBoxPairingKey.Text = String.Empty;
            if(HBCloudSync.IsValidPairingKey(pairingKey))
            {
                _hbaCloudSync.PairingKey = pairingKey;
                BoolCloudSyncEnabled.BoolValue = true;
                _hbaCloudSync.ActStatus = SyncingStatus.ActivatedButNotAssigned;
                _hbaCloudSync.ActStatusDetail = Resources.Resource.CONFIG_CLOUD_SYNC_PAIRINGKEY_VALID;
            }
            else
            {
                _hbaCloudSync.ActStatus = SyncingStatus.Error;
                _hbaCloudSync.ActStatusDetail = String.Format(Resources.Resource.CONFIG_CLOUD_SYNC_PAIRINGKEY_INVALID, pairingKey);

            }
        }

        new HouseBaseData.Interface.HBCloudInterface().UpdateDisabled();

        // If this refresh redirects, the alert below is never registered.
        UpdateCloudSync();

        ScriptManager.RegisterStartupScript(Page, GetType(), "alert",
                                            "altavioAlert('" +
                                            Visi2Helper.UrlEncode(message) + "');",
                                            true);
    }

    protected void BoolCloudSyncEnabled_OnClick(object sender, EventArgs e)
    {
        // The toggle is stored inverted, as SyncDisabled.
        _hbaCloudSync.SyncDisabled = !BoolCloudSyncEnabled.BoolValue;

        new HouseBaseData.Interface.HBCloudInterface().UpdateDisabled();

        UpdateCloudSync();
    }

    protected void ButtonResetSync_Clicked(object sender, EventArgs e)
    {
        _hbaCloudSync.Command = "reset";
        UpdateCloudSync();
    }

    protected void ButtonRemoveSync_Clicked(object sender, EventArgs e)
    {
        // Clearing the GUID makes UpdateCloudSync show the pairing-key row again while sync stays
        // enabled.
        _hbaCloudSync.HouseBaseGuid = String.Empty;
        _hbaCloudSync.CloudHost = String.Empty;
        _hbaCloudSync.Command = "reset";
        UpdateCloudSync();
    }
}
