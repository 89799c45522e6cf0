/*
 * Shows and saves the interface settings of one house base entry as a configuration tab. Assigning
 * Hba runs InitTab, which fills the tab title, the interface list, one address row per address
 * file, one row per sub-address file with a config page entry, and the emergency-off switch.
 * Page_Load and the list's change event push the selected interface to every address row. Save
 * writes back only the rows that are visible, so the Interface and EmgOff entries are created only
 * if they already existed.
 */
using InterfacesAndClasses;
using System;
using System.Collections;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.IO;
using System.Linq.Expressions;

using System.Collections;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public class UserControls_Config_ConfigTabInterface : System.Web.UI.UserControl
{
    #region Controls

    protected ListBox ListBoxInterface;
    protected UserControls_Config_ConfigRowControl ConfigRowInterface;
    protected Label LabelStatus;
    protected UserControls_Button ButtonUpdate;
    protected UpdatePanel UpdatePanelStatus;
    protected UserControls_Config_ConfigRowControl ConfigRowStatus;
    protected PlaceHolder PlaceHolderAddresses;
    protected PlaceHolder PlaceHolderSubAddresses;
    protected UserControls_Config_BoolControl BoolEmgOff;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowEmgOff;
    protected UserControls_Config_ConfigRowControl ConfigRowEmgOff;
    protected UserControls_Config_ConfigTabControl ConfigTabInterface;

    private InterfacesAndClasses.HouseBaseAccess _hba;

    #endregion

    #region Properties

    protected System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return (System.Web.Profile.DefaultProfile)this.Context.Profile;
        }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)this.Context.ApplicationInstance;
        }
    }
    #endregion
    #region Events

    protected void Page_Init(object sender, EventArgs e)
    {
        InitTab();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        UpdateAddressInterface();
        InitStatus();
    }

    #endregion

    #region Methods

    /// <summary>
    /// Returns early while no house base is assigned, so calling it from Page_Init does nothing
    /// until the Hba setter runs it again with a value.
    /// </summary>
    private void InitTab()
    {
        if (_hba == null)
        {
            return;
        }

        ConfigTabInterface.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);

        InitListBoxInterface();
        InitAddresses();
        InitSubAddresses();

        // Without an EmgOff entry the row stays hidden, which also keeps Save from writing one.
        if (!_hba.ExistsText("EmgOff"))
        {
            ConfigRowEmgOff.Visible = false;
            return;
        }

        // Any non-empty text counts as on; Save stores "Off" or an empty string to match this
        // test.
        this.BoolEmgOff.BoolValue = _hba.ReadText("EmgOff", string.Empty) != string.Empty;
    }

    /// <summary>
    /// Builds the address rows from the plain Address entry, when it exists, followed by every
    /// Address_*.txt file in the house base folder. The placeholder is cleared first so that
    /// running InitTab again does not duplicate rows.
    /// </summary>
    private void InitAddresses()
    {
        PlaceHolderAddresses.Controls.Clear();

        ArrayList FilesList = new ArrayList();

        if (Hba.ExistsText("Address"))
        {
            FilesList.Add(Path.Combine(Hba.HauseBasePath, "Address.txt"));
        }

        foreach (string Filename in Directory.GetFiles(Hba.HauseBasePath, "Address_*.txt"))
        {
            FilesList.Add(Filename);
        }

        UserControls_Config_ConfigRowAddress ConfigRowAddress;

        foreach (string Filename in FilesList)
        {
            ConfigRowAddress = (UserControls_Config_ConfigRowAddress)this.LoadControl("~/UserControls/Config/ConfigRowAddressControl.ascx");
            // The row starts with the stored interface; UpdateAddressInterface later replaces it
            // with the list's current selection.
            ConfigRowAddress.Interface = Hba.ReadText("Interface", String.Empty);
            ConfigRowAddress.Filename = Filename;
            this.PlaceHolderAddresses.Controls.Add(ConfigRowAddress);
        }
    }

    /// <summary>
    /// Only sub-address files whose description names a config page entry get an editable row. Save
    /// relies on this placeholder holding nothing but these custom parameter rows.
    /// </summary>
    private void InitSubAddresses()
    {
        PlaceHolderSubAddresses.Controls.Clear();

        foreach (string Filename in Directory.GetFiles(Hba.HauseBasePath, "SubAddress_*.txt"))
        {
            InterfacesAndClasses.HouseBaseAccess.HBPropDescription Description = Hba.ReadDescription(Path.GetFileName(Filename));

            if (Description.ConfigPageEntry != null && !string.IsNullOrEmpty(Description.ConfigPageEntry))
            {
                UserControls_Config_ConfigRowCustomParameterControl ConfigRowCustomParameter = (UserControls_Config_ConfigRowCustomParameterControl)this.LoadControl("~/UserControls/Config/ConfigRowCustomParameterControl.ascx");
                ConfigRowCustomParameter.Filename = Filename;
                this.PlaceHolderSubAddresses.Controls.Add(ConfigRowCustomParameter);
            }
        }
    }

    /// <summary>
    /// Without an Interface entry the whole interface row is hidden and the list stays empty.
    /// </summary>
    private void InitListBoxInterface()
    {
        if (!_hba.ExistsText("Interface"))
        {
            ConfigRowInterface.Visible = false;

            return;
        }

        string Interface = _hba.ReadText("Interface", string.Empty);

        // The status row and the choice list appear only when DeviceAddress is empty. Otherwise
        // the list gets just the stored interface through the selection helper below.
        ConfigRowStatus.Visible = false;

        if (string.IsNullOrEmpty(_hba.ReadText("DeviceAddress", string.Empty)))
        {
            ConfigRowStatus.Visible = true;
            ListBoxInterface.Items.Add(new ListItem(Resources.Resource.CHOICE_NONE, string.Empty));
            string InterfacePath = Path.Combine(Visi2Helper.HouseBasePath, "Interface");

            if (Directory.Exists(InterfacePath))
            {
                // Each subdirectory of the shared Interface folder is offered by its entry name,
                // after a leading "none" item whose value is empty.
                foreach (string HouseBasePath in Directory.GetDirectories(InterfacePath))
                {
                    InterfacesAndClasses.HouseBaseAccess Hba = new InterfacesAndClasses.HouseBaseAccess(HouseBasePath);
                    ListBoxInterface.Items.Add(Hba.EntryName);
                }
            }
        }

        // Selecting only on the first request keeps the user's posted choice on postbacks instead
        // of resetting it to the stored value.
        if (!IsPostBack)
        {
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxInterface, Interface);
        }
    }

    /// <summary>
    /// Shows the placeholder text unless an interface is selected and its folder has a non-empty
    /// ActStatus entry. For example, "Online" + NewLine + "Ready" is shown as
    /// Online&lt;br/&gt;Ready.
    /// </summary>
    private void InitStatus()
    {
        if (ConfigRowStatus.Visible)
        {
            LabelStatus.Text = Resources.Resource.CONFIG_INTERFACE_NO_INFORMATION_AVAILIBLE;

            if (!string.IsNullOrEmpty(ListBoxInterface.SelectedValue))
            {
                HouseBaseAccess InterfaceHba = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Interface", ListBoxInterface.SelectedValue));
                if (InterfaceHba.ExistsText("ActStatus"))
                {
                    if (!string.IsNullOrEmpty(InterfaceHba.ReadText("ActStatus", string.Empty)))
                    {
                        string ActStatus = InterfaceHba.ReadText("ActStatus", string.Empty);

                        ActStatus = ActStatus.Replace(System.Environment.NewLine, "<br/>");

                        LabelStatus.Text = ActStatus;
                    }
                }
            }
        }
    }

    #endregion

    #region TabControl

    /// <summary>
    /// Setting a new house base rebuilds the whole tab at once.
    /// </summary>
    public InterfacesAndClasses.HouseBaseAccess Hba
    {
        get
        {
            return _hba;
        }
        set
        {
            _hba = value;
            InitTab();
        }
    }

    /// <summary>
    /// Tab, Title and Subtitle read and write the same properties of the inner tab control.
    /// </summary>
    public string Tab
    {
        get { return ConfigTabInterface.Tab; }
        set { ConfigTabInterface.Tab = value; }
    }

    public string Title
    {
        get
        {
            return ConfigTabInterface.Title;
        }
        set
        {
            ConfigTabInterface.Title = value;
        }
    }

    public string Subtitle
    {
        get { return ConfigTabInterface.Subtitle; }
        set { ConfigTabInterface.Subtitle = value; }
    }

    public UserControls_Config_ConfigTabControl ControlConfigTab
    {
        get {  return ConfigTabInterface; }
    }

    /// <summary>
    /// Selecting "none" stores an empty Interface value.
    /// </summary>
    public void Save()
    {
        if (ConfigRowInterface.Visible)
        {
            _hba.WriteText("Interface", ListBoxInterface.SelectedValue);
        }
        if (ConfigRowEmgOff.Visible) {
            _hba.WriteText("EmgOff", this.BoolEmgOff.BoolValue ? "Off" : string.Empty);
        }

        // The loop casts every child, so this placeholder must only ever contain custom parameter
        // rows.
        foreach (UserControls_Config_ConfigRowCustomParameterControl ConfigRowCustomParameter in PlaceHolderSubAddresses.Controls)
        {
            ConfigRowCustomParameter.SaveCustomProperty();
        }
    }

    #endregion

    #region Controls Events

    protected void ListBoxInterfaceChanged(object sender, EventArgs e)
    {
        UpdateAddressInterface();
    }

    /// <summary>
    /// Runs on every load and on list changes, so the address rows always get the currently
    /// selected interface, not just the stored one.
    /// </summary>
    private void UpdateAddressInterface()
    {
        foreach (UserControls_Config_ConfigRowAddress ConfigRowAddress in PlaceHolderAddresses.Controls)
        {
            ConfigRowAddress.Interface = ListBoxInterface.SelectedValue;
        }
    }

    /// <summary>
    /// Reads ActStatus again on request, so the label shows the status as of this click.
    /// </summary>
    protected void ButtonUpdateStatusClicked(object sender, EventArgs e)
    {
        InitStatus();
    }
    #endregion
}
