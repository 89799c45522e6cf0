#pragma warning disable 1591

/// <summary>
/// Settings tab that mirrors text entries of one HouseBaseAccess into text boxes: a description
/// plus number and description of location, device and channel for the function, and the same with
/// a pin for the CDev and FDev groups. Values are read in LoadValues and written back only when
/// Save is called.
/// </summary>
public class UserControls_Config_ConfigTabFunctionDescriptionControl : global::System.Web.UI.UserControl {

    private global::InterfacesAndClasses.HouseBaseAccess houseBase;

    /// <summary>
    /// TextBoxDesc control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxDesc;

    /// <summary>
    /// ConfigRowDesc control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDesc;

    /// <summary>
    /// TextBox_PDT_Loc_Location_Num control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_Loc_Location_Num;

    /// <summary>
    /// TextBox_PDT_Loc_Location_Desc control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_Loc_Location_Desc;

    /// <summary>
    /// TextBox_PDT_Loc_Device_Num control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_Loc_Device_Num;

    /// <summary>
    /// TextBox_PDT_Loc_Device_Desc control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_Loc_Device_Desc;

    /// <summary>
    /// TextBox_PDT_Loc_Ch_Num control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_Loc_Ch_Num;

    /// <summary>
    /// TextBox_PDT_Loc_Ch_Desc control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_Loc_Ch_Desc;

    /// <summary>
    /// TextBox_PDT_CDev_Location_Num control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_CDev_Location_Num;

    /// <summary>
    /// TextBox_PDT_CDev_Location_Desc control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_CDev_Location_Desc;

    /// <summary>
    /// TextBox_PDT_CDev_Device_Num control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_CDev_Device_Num;

    /// <summary>
    /// TextBox_PDT_CDev_Device_Desc control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_CDev_Device_Desc;

    /// <summary>
    /// TextBox_PDT_CDev_Ch_Num control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_CDev_Ch_Num;

    /// <summary>
    /// TextBox_PDT_CDev_Ch_Desc control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_CDev_Ch_Desc;

    /// <summary>
    /// TextBox_PDT_CDev_Pin control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_CDev_Pin;

    /// <summary>
    /// TextBox_PDT_FDev_Location_Num control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_FDev_Location_Num;

    /// <summary>
    /// TextBox_PDT_FDev_Location_Desc control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_FDev_Location_Desc;

    /// <summary>
    /// TextBox_PDT_FDev_Device_Num control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_FDev_Device_Num;

    /// <summary>
    /// TextBox_PDT_FDev_Device_Desc control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_FDev_Device_Desc;

    /// <summary>
    /// TextBox_PDT_FDev_Ch_Num control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_FDev_Ch_Num;

    /// <summary>
    /// TextBox_PDT_FDev_Ch_Desc control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_FDev_Ch_Desc;

    /// <summary>
    /// TextBox_PDT_FDev_Pin control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBox_PDT_FDev_Pin;

    /// <summary>
    /// ConfigRowPosition control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowPosition;

    /// <summary>
    /// ConfigTabFunctionDesc control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabFunctionDesc;

    /// <summary>
    /// Loading during Init fills the boxes before view state and posted form data are applied. On a
    /// postback the user's edits therefore win over the stored values, and Save sees what was
    /// typed. If this load moved to Load or later, the stored values would overwrite the posted
    /// ones.
    /// </summary>
    protected void Page_Init(object sender, global::System.EventArgs e) {
        this.LoadValues();
    }

    protected void Page_Load(object sender, global::System.EventArgs e) {
    }

    /// <summary>
    /// Without an entry the method returns and leaves every text box and the tab title as they are,
    /// so a control with no HouseBase shows only what the markup holds.
    /// </summary>
    private void LoadValues() {
        if (this.houseBase == null) {
            return;
        }
        // The title is built from a fixed prefix and the entry's description, falling back to its
        // entry name. Any title assigned through the Title property before this runs is replaced.
        this.ConfigTabFunctionDesc.Title = StringTable.Get(35432) + HouseBaseHelper.GetDescriptionOrEntryName(this.houseBase);
        // Each ReadText call passes an empty string as the fallback, so a key missing from the
        // entry shows as an empty box. A later Save then hands that empty text to
        // WriteOrDeleteText for the same field.
        this.TextBoxDesc.Text = this.houseBase.ReadText(StringTable.Get(35472), string.Empty);
        this.TextBox_PDT_Loc_Location_Num.Text = this.houseBase.ReadText(StringTable.Get(35500), string.Empty);
        this.TextBox_PDT_Loc_Location_Desc.Text = this.houseBase.ReadText(StringTable.Get(35544), string.Empty);
        this.TextBox_PDT_Loc_Device_Num.Text = this.houseBase.ReadText(StringTable.Get(35590), string.Empty);
        this.TextBox_PDT_Loc_Device_Desc.Text = this.houseBase.ReadText(StringTable.Get(35630), string.Empty);
        this.TextBox_PDT_Loc_Ch_Num.Text = this.houseBase.ReadText(StringTable.Get(35672), string.Empty);
        this.TextBox_PDT_Loc_Ch_Desc.Text = this.houseBase.ReadText(StringTable.Get(35704), string.Empty);
        // From here on the same group of location, device and channel fields repeats for the CDev
        // set, followed by its pin.
        this.TextBox_PDT_CDev_Location_Num.Text = this.houseBase.ReadText(StringTable.Get(35738), string.Empty);
        this.TextBox_PDT_CDev_Location_Desc.Text = this.houseBase.ReadText(StringTable.Get(35784), string.Empty);
        this.TextBox_PDT_CDev_Device_Num.Text = this.houseBase.ReadText(StringTable.Get(35832), string.Empty);
        this.TextBox_PDT_CDev_Device_Desc.Text = this.houseBase.ReadText(StringTable.Get(35874), string.Empty);
        this.TextBox_PDT_CDev_Ch_Num.Text = this.houseBase.ReadText(StringTable.Get(35918), string.Empty);
        this.TextBox_PDT_CDev_Ch_Desc.Text = this.houseBase.ReadText(StringTable.Get(35952), string.Empty);
        this.TextBox_PDT_CDev_Pin.Text = this.houseBase.ReadText(StringTable.Get(35988), string.Empty);
        // The FDev group has the same layout as the CDev group, again ending with a pin, and reads
        // from its own set of keys.
        this.TextBox_PDT_FDev_Location_Num.Text = this.houseBase.ReadText(StringTable.Get(36016), string.Empty);
        this.TextBox_PDT_FDev_Location_Desc.Text = this.houseBase.ReadText(StringTable.Get(36062), string.Empty);
        this.TextBox_PDT_FDev_Device_Num.Text = this.houseBase.ReadText(StringTable.Get(36110), string.Empty);
        this.TextBox_PDT_FDev_Device_Desc.Text = this.houseBase.ReadText(StringTable.Get(36152), string.Empty);
        this.TextBox_PDT_FDev_Ch_Num.Text = this.houseBase.ReadText(StringTable.Get(36196), string.Empty);
        this.TextBox_PDT_FDev_Ch_Desc.Text = this.houseBase.ReadText(StringTable.Get(36230), string.Empty);
        this.TextBox_PDT_FDev_Pin.Text = this.houseBase.ReadText(StringTable.Get(36266), string.Empty);
    }

    public global::InterfacesAndClasses.HouseBaseAccess HouseBase {
        get {
            return this.houseBase;
        }
        set {
            this.houseBase = value;
            // Setting the entry reloads every text box at once, which overwrites anything typed
            // since the last load. Assigning the same entry again during a postback before Save
            // runs replaces the posted values with the stored ones.
            this.LoadValues();
        }
    }

    /// <summary>
    /// Tab, Title and Subtitle are pass-throughs to the inner tab control and keep no state in this
    /// class.
    /// </summary>
    public string Tab {
        get {
            return this.ConfigTabFunctionDesc.Tab;
        }
        set {
            this.ConfigTabFunctionDesc.Tab = value;
        }
    }

    public string Title {
        get {
            return this.ConfigTabFunctionDesc.Title;
        }
        set {
            this.ConfigTabFunctionDesc.Title = value;
        }
    }

    public string Subtitle {
        get {
            return this.ConfigTabFunctionDesc.Subtitle;
        }
        set {
            this.ConfigTabFunctionDesc.Subtitle = value;
        }
    }

    /// <summary>
    /// Gives callers the inner tab control itself, so they can reach its members beyond the three
    /// that are forwarded here.
    /// </summary>
    public UserControls_Config_ConfigTabControl ControlConfigTab {
        get {
            return this.ConfigTabFunctionDesc;
        }
    }

    /// <summary>
    /// Save needs HouseBase to be set first; unlike LoadValues it has no null check and throws on
    /// the first write when no entry is assigned. Each field goes through WriteOrDeleteText, so
    /// clearing a text box leads to that key being written or deleted by the entry's own rule
    /// rather than simply storing an empty string.
    /// </summary>
    public void Save() {
        // The keys used here come from different StringTable indices than the ones LoadValues
        // reads with. A field added to one list needs a matching line in the other, paired by the
        // text box it fills.
        this.houseBase.WriteOrDeleteText(StringTable.Get(36294), this.TextBoxDesc.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36322), this.TextBox_PDT_Loc_Location_Num.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36366), this.TextBox_PDT_Loc_Location_Desc.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36412), this.TextBox_PDT_Loc_Device_Num.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36452), this.TextBox_PDT_Loc_Device_Desc.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36494), this.TextBox_PDT_Loc_Ch_Num.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36526), this.TextBox_PDT_Loc_Ch_Desc.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36560), this.TextBox_PDT_CDev_Location_Num.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36606), this.TextBox_PDT_CDev_Location_Desc.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36654), this.TextBox_PDT_CDev_Device_Num.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36696), this.TextBox_PDT_CDev_Device_Desc.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36740), this.TextBox_PDT_CDev_Ch_Num.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36774), this.TextBox_PDT_CDev_Ch_Desc.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36810), this.TextBox_PDT_CDev_Pin.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36838), this.TextBox_PDT_FDev_Location_Num.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36884), this.TextBox_PDT_FDev_Location_Desc.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36932), this.TextBox_PDT_FDev_Device_Num.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(36974), this.TextBox_PDT_FDev_Device_Desc.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(37018), this.TextBox_PDT_FDev_Ch_Num.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(37052), this.TextBox_PDT_FDev_Ch_Desc.Text);
        this.houseBase.WriteOrDeleteText(StringTable.Get(37088), this.TextBox_PDT_FDev_Pin.Text);
    }
}
