/*
 * Edits the common settings of one HouseBase entry: description, active flag or program, position,
 * z-index and optional size. Assigning Hba runs InitTab, which fills the tab title, type row and
 * initial values. On the first load, Page_Load reads the stored values into the editors, taking
 * z-index and size from the entry's "Style" subfolder. The hosting page calls Save to write them
 * back. The buttons delete the entry's directory, open a duplicate popup, or redirect to the
 * HouseBase browser.
 */
using System;
using System.Web;
using System.IO;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;
using System.Web.UI.HtmlControls;
using ScriptRunner;
using System.Collections.Generic;
using InterfacesAndClasses;
using HouseBaseData;

public partial class Panels_Computer_Panel_EditPanelTabCommonControl : System.Web.UI.UserControl
{
    #region Controls
    protected UserControls_Config_PrgEditControl PrgDesc;
    protected UserControls_Config_ConfigRowControl ConfigRowDesc;

    protected System.Web.UI.WebControls.Label LabelType;
    protected UserControls_Config_ConfigRowControl ConfigRowType;

    protected UserControls_Config_PrgEditControl PrgEditActive;

    protected UserControls_Config_BoolControl BoolEnabled;

    protected UserControls_Config_ConfigRowControl ConfigRowDisabled;

    protected PlaceHolder PlaceHolderDocsAndTools;

    protected UserControls_Config_ConfigRowControl ConfigRowDocsAndTools;

    protected UserControls_Button ButtonShowHouseBaseBrowser;
    protected UpdatePanel UpdatePanelHouseBaseBrowser;
    protected UserControls_Config_ConfigRowControl ConfigRowHouseBaseBrowser;

    protected TextBox TextBoxPosX;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowPosX;

    protected TextBox TextBoxPosY;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowPosY;

    protected TextBox zIndexTextBox;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowZIndex;

    protected UserControls_Config_ConfigRowControl ConfigRowPosition;

    protected TextBox WidthTextbox;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowWidth;

    protected TextBox HeightTextbox;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowHeight;

    protected UserControls_Config_ConfigRowControl ConfigSize;

    protected UserControls_Button ButtonDuplicateNode;
    protected UpdatePanel UpdatePanelDuplicate;
    protected UserControls_Config_ConfigRowControl ConfigRowDuplicateNode;
    protected UserControls_Button ButtonDeleteNode;
    protected UpdatePanel UpdatePanelDelete;

    protected UserControls_Config_ConfigRowControl ConfigRowDeleteNode;

    protected UserControls_Config_ConfigTabControl ConfigTabCommon;  

    #endregion

    #region Members
    /// <summary>
    /// Entry being edited; stays null until Hba is set, and then InitTab does nothing. Page_Load
    /// and Save dereference it directly, so Hba must be assigned before they run.
    /// </summary>
    private InterfacesAndClasses.HouseBaseAccess _hba = null;
    /// <summary>
    /// When true, Page_Load removes the duplicate row from its parent on every request, because the
    /// control tree is rebuilt each time.
    /// </summary>
    private bool _hideDuplicate = false;
    #endregion

    #region Events
    protected void Page_Init(object sender, EventArgs e)
    {
        // InitTab runs again whenever Hba is assigned; if _hba is still null at this point it
        // returns without touching any controls.
        InitTab();
    }
    protected void Page_Load(object sender, EventArgs e)
    {
        // Show the type. This is done on page level
        LabelType.Text = EntryType;

        if (!IsPostBack)
        {
            // Try to get value of the active field. If it is a true/false and not try without "getting"
            bool active;
            // Probes with a default of "true". A stored "False" parses, so the program keeps that
            // text and the box is unchecked. A missing value parses as true, giving an empty
            // program and a checked box. A stored script fails to parse and falls to the else
            // branch.
            if (Boolean.TryParse(_hba.ReadText("Active", "true").ToLower(), out active))
            {
                PrgEditActive.Program = _hba.ReadText("Active", string.Empty);
                BoolEnabled.BoolValue = active;
            }
            else
            {
                // The stored value is a script here, so EvalBool computes the state shown in
                // BoolEnabled; an empty or whitespace program shows as false.
                PrgEditActive.Program = _hba.ReadText("Active", "true");
                if (!string.IsNullOrWhiteSpace(PrgEditActive.Program))
                {
                    BoolEnabled.BoolValue = ScriptRunnerWrapper.EvalBool(PrgEditActive.Program);
                }
                else BoolEnabled.BoolValue = false;
            }
            ConfigSize.Visible = ShowSize;

            // Description
            PrgDesc.Program = _hba.ReadText("Description", string.Empty);

            // zIndex
            var hbaStyle = new HouseBaseAccess(System.IO.Path.Combine(Visi2Helper.HouseBasePath, _hba.HauseBasePath, "Style"));
            // Z-index and size live under the entry's path plus "Style", joined to the HouseBase
            // root.
            zIndexTextBox.Text = hbaStyle.ReadText("ZIndex", string.Empty);

            // Pos X and Y
            TextBoxPosX.Text = _hba.ReadText("PosX", string.Empty).Replace("px", "");
            // Positions are stored with a "px" suffix, so "120px" is shown as "120"; Save adds the
            // suffix back.
            TextBoxPosY.Text = _hba.ReadText("PosY", string.Empty).Replace("px", "");

            // dimensions properties
            if (ShowSize)
            {
                // "videopic" and "Picture" use the bare keys "Width" and "Height"; any other Type
                // is used as a prefix, so Type "Button" reads "ButtonWidth". A missing value shows
                // "50". Save writes under the same keys.
                WidthTextbox.Text = hbaStyle.ReadText((Type == "videopic" || Type == "Picture" ? "" : Type) + "Width", "50");
                HeightTextbox.Text = hbaStyle.ReadText((Type == "videopic" || Type == "Picture" ? "" : Type) + "Height", "50");
            }
        }

        // Init button for sensitive fields
        BoolEnabled.SetClientClick = string.Format(@"altavioConfirm(this, '{0}'); return false;",
            Visi2Helper.UrlEncode(Resources.Resource.CONFIG_PANEL_MSG_WARNING_OVERWRITE));
        if (_hideDuplicate)
        {
            ConfigRowDuplicateNode.Parent.Controls.Remove(ConfigRowDuplicateNode);
        }
        // Appends to any existing client script; returning false stops the button's own postback
        // from firing directly.
        ButtonDeleteNode.OnClientClick += string.Format(@"altavioConfirm(this, '{0}'); return false;",
            Visi2Helper.UrlEncode(Resources.Resource.CONFIG_MSG_CONFIRM_DELETE));
    }
    public void BoolEnabled_Click(object sender, EventArgs e)
    {
        // Replaces any active script with the literal "True" or "False", which is what the
        // overwrite warning set in Page_Load refers to.
        PrgEditActive.Program = BoolEnabled.BoolValue.ToString();
    }
    #endregion

    #region Metodi

    private void InitTab()
    {
        // If we are timing out then there is no reason to go ahead
        if (_hba == null)
        {
            return;
        }

        // Set the tab
        ConfigTabCommon.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);

        // Set data
        PrgDesc.Program = _hba.ReadText("Description", string.Empty);

        // On the first load, Page_Load overrides this with its parse-or-evaluate logic.
        BoolEnabled.BoolValue = _hba.ReadBooleanText("Active", "true");

        // Show type
        if (!_hba.ExistsText("Type"))
        {
            ConfigRowType.Visible = false;
        }
        else
        {
            // Page_Load later sets LabelType.Text to EntryType on every load, replacing this
            // value.
            LabelType.Text = Hba.ReadText("Type", string.Empty);
        }

        // Enable only for local config and admins
        if (CloudDataStoreHelper.IsCloud || !SecurityHelper.HasRight("CallFunction_HouseBase_Browser"))
        {
            // Removed in cloud mode or without the browser right;
            // ButtonShowHouseBaseBrowserClicked checks the right again before redirecting.
            ConfigRowHouseBaseBrowser.Parent.Controls.Remove(ConfigRowHouseBaseBrowser);
        }
    }
    #endregion

    #region Properties

    public InterfacesAndClasses.HouseBaseAccess Hba
    {
        get { return _hba; }
        set 
        { 
            _hba = value;
            // Re-running InitTab at once makes the title and editors reflect the newly assigned
            // entry.
            InitTab();
        }
    }
    public string Tab 
    {
        get { return ConfigTabCommon.Tab; }
        set { ConfigTabCommon.Tab = value; }
    }

    public string EntryName { get; set; }

    public string EntryType { get; set; }
    public string Title
    {
        get { return ConfigTabCommon.Title; }
        set { ConfigTabCommon.Title = value; }
    }

    public bool ShowSize { get; set; }

    public string Type { get; set; }

    public string Subtitle
    {
        get { return ConfigTabCommon.Subtitle; }
        set { ConfigTabCommon.Subtitle = value; }
    }

    public bool HideDuplicate
    {
        get { return _hideDuplicate; }
        set { _hideDuplicate = value; }
    }

    #endregion

    #region public functions
    public UserControls_Config_ConfigTabControl ControlConfigTab
    {
        get { return ConfigTabCommon; }
    }

    /// <summary>
    /// Writes the z-index into the Style folder, the positions with "px" appended, the description,
    /// the active program when its row is visible, and the size when ShowSize is set.
    /// </summary>
    public void Save(string type)
    {
        var hbaStyle = new HouseBaseAccess(System.IO.Path.Combine(Visi2Helper.HouseBasePath, _hba.HauseBasePath, "Style"));
        // zIndexTextBox.Text
        hbaStyle.WriteText("ZIndex", zIndexTextBox.Text);

        // Pos X and Y
        _hba.WriteText("PosX", TextBoxPosX.Text + "px");
        _hba.WriteText("PosY", TextBoxPosY.Text + "px");

        // Description
        _hba.WriteText("Description", PrgDesc.Program);

        // While this row is hidden, the stored Active value is left unchanged.
        if (ConfigRowDisabled.Visible)
        {
            // Bool
            _hba.WriteText("Active", PrgEditActive.Program);
        }

        //Set dimensions
        if (ShowSize)
        {
            hbaStyle.WriteText((Type == "videopic" || Type == "Picture" ? "" : Type) + "Width", WidthTextbox.Text);
            hbaStyle.WriteText((Type == "videopic" || Type == "Picture" ? "" : Type) + "Height", HeightTextbox.Text);
        }
    }

    #endregion

    #region Protected
    protected void ButtonDeleteNodeClicked(object sender, EventArgs e)
    {
        // Deletes the entry's directory recursively, clears the cached map elements and reloads
        // the top window at /Visi2. Any exception shows an alert instead, so the page stays open.
        try
        {
            // Delete the directory that refers to the element being configured
            IOAccess.DirectoryDelete(_hba.HauseBasePath, true);

            // Clear session
            Session["MapElements"] = null;
            
			// Reload Visi
            ScriptManager.RegisterStartupScript(this.Page, GetType(), string.Empty, "top.location.href = '/Visi2';", true);
        }
        catch
        {
            ScriptManager.RegisterStartupScript(this.Page, GetType(), "alert",
                string.Format("altavioAlert('{0}');", Visi2Helper.UrlEncode(Resources.Resource.CONFIG_COMMON_MSG_DIR_CANNOT_BE_DELETED)), true);
        }
    }

    protected void ButtonDuplicateNodeClicked(object sender, EventArgs e)
    {
        // The entry path is URL-encoded into the query string, and the popup opens at 500 by 230.
        var url = "../../../Computer/Assistants/Common/PopUpDuplicate.aspx?path=" + Visi2Helper.UrlEncode(_hba.HauseBasePath);
        var script = "showPopUp('" + url + "', 500, 230);";
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "duplicate", script, true);
    }

    protected void ButtonShowHouseBaseBrowserClicked(object sender, EventArgs e)
    {
        // The right is checked on the server as well, because the row is only hidden on the client
        // side of the page.
        if (SecurityHelper.HasRight("CallFunction_HouseBase_Browser"))
        {
            var url = "/Visi2/Panels/computer/Assistants/HouseBaseBrowser/HBBrowser_MainFrame.aspx?ActPath=" + Visi2Helper.UrlEncode(_hba.HauseBasePath);
            Response.Redirect(url);
        }
    }
    #endregion
}
