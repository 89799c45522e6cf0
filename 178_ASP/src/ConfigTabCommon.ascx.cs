/*
 * Shows and edits the common settings of one element stored at a HouseBase path, inside a
 * configuration tab. Assigning Hba, or Page_Init, runs InitTab, which builds an HBDevice from that
 * path, fills the name, description, map and room, enabled flag, documents, status and type rows,
 * and removes rows that do not apply. Page_Load then sets up refreshing of the shown start/stop
 * panels, removes the duplicate row if flagged, adds client confirmations, and fills the firmware
 * and replacement rows from _hbDevice, so InitTab must already have run with a non-null Hba. The
 * host calls Save to write edits back, and the button handlers open popups, delete the element,
 * upload files or set firmware flags on the device.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using System.IO;
using System.Diagnostics;
using HouseBaseData.Controls.Devices;
using InterfacesAndClasses;
using HouseBaseData.Maps;
using HouseBaseData.Enum;
using HouseBaseData.Sensors;
using Resources;
using HouseBaseData.Interface;

public partial class UserControls_Config_ConfigTabCommon : System.Web.UI.UserControl
{
    /// <summary>
    /// Defaults to true while the other three start/stop flags default to false; Page_Init clears
    /// all four in the cloud before InitTab reads them.
    /// </summary>
    private bool _showHouseBaseManagerStartStop = true;

    #region Properties
    /// <summary>
    /// Null until Hba is assigned; InitTab returns at once while it is null, and most other methods
    /// dereference it without a check.
    /// </summary>
    private HouseBaseAccess _hba;
    /// <summary>
    /// Created by InitTab from the same path as _hba; InitFirmware, InitDeviceReplacement and the
    /// firmware button handlers use it without a null check, so it must be set before Page_Load.
    /// </summary>
    private HBDevice _hbDevice;
    private bool _showMediaManagerStartStop = false;
    private bool _showVideoServerStartStop = false;
    private bool _showAccAndSecStartStop = false;
    /// <summary>
    /// BackAds query value captured by InitTab and passed on by ButtonShowReferences_OnClick.
    /// </summary>
    private string _backAdds;
    /// <summary>
    /// Set to true by InitTab for elements with a device address; Page_Load then drops the
    /// duplicate row.
    /// </summary>
    private bool _hideDuplicate = false;

    /// <summary>
    /// The setter runs InitTab on every assignment, so the tab is filled as soon as the element is
    /// known.
    /// </summary>
    public HouseBaseAccess Hba
    {
        get { return _hba; }
        set
        {
            _hba = value;
            InitTab();
        }
    }

    /// <summary>
    /// Introduce the constant defining in which tab this controll is shown
    /// Only needed if there are two or more controls within one tabptage!
    /// </summary>
    public string Tab
    {
        // Tab, Title and Subtitle keep no state of their own; they read and write the inner
        // ConfigTabCommon control.
        get { return ConfigTabCommon.Tab; }
        set { ConfigTabCommon.Tab = value; }
    }

    public string Title
    {
        get { return ConfigTabCommon.Title; }
        set { ConfigTabCommon.Title = value; }
    }

    public string Subtitle
    {
        get { return ConfigTabCommon.Subtitle; }
        set { ConfigTabCommon.Subtitle = value; }
    }


    /// <summary>
    /// Each start/stop flag is read by InitTab (keep or remove its row), Page_Load (refresh its
    /// panel) and ButtonRenameNodeClicked (add a check parameter); rows are removed only when
    /// InitTab runs, so a later change affects just the refresh and the popup URL.
    /// </summary>
    public bool ShowHouseBaseManagerStartStop
    {
        get { return _showHouseBaseManagerStartStop; }
        set { _showHouseBaseManagerStartStop = value; }
    }

    public bool ShowMediaManagerStartStop
    {
        get { return _showMediaManagerStartStop; }
        set { _showMediaManagerStartStop = value; }
    }

    public bool ShowVideoServerStartStop
    {
        get { return _showVideoServerStartStop; }
        set { _showVideoServerStartStop = value; }
    }

    public bool ShowAccAndSecStartStop
    {
        get { return _showAccAndSecStartStop; }
        set { _showAccAndSecStartStop = value; }
    }

    public bool HideDuplicate
    {
        get { return _hideDuplicate; }
        set { _hideDuplicate = value; }
    }

    /// <summary>
    /// Gives the host access to the inner tab control itself.
    /// </summary>
    public UserControls_Config_ConfigTabControl ControlConfigTab
    {
        get { return ConfigTabCommon; }
    }

    #endregion

    #region Page_Init
    /// <summary>
    /// The cloud check comes before InitTab so that the start/stop rows are already removed when
    /// InitTab looks at the flags.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        if (CloudDataStoreHelper.IsCloud)
        {
            _showHouseBaseManagerStartStop = false;
            _showMediaManagerStartStop = false;
            _showVideoServerStartStop = false;
            _showAccAndSecStartStop = false;
        }
        InitTab();
    }
    #endregion

    #region Page_Load
    protected void Page_Load(object sender, System.EventArgs e)
    {
        // Multipart encoding is needed for the browser to send the content of the
        // DocsAndToolsUpload file field with the form.
        Page.Form.Enctype = "multipart/form-data";

        if (!IsPostBack)
        {
            // Only the first shown panel, in the order HouseBase manager, media, video, access and
            // security, gets the client script; for example with only video and access shown, the
            // video panel is chosen, and with none shown nothing is registered.
            UpdatePanel updatePanel = _showHouseBaseManagerStartStop ? HouseBaseManagerStartStop.UpdatePanel : _showMediaManagerStartStop ? MediaServerStartStop.UpdatePanel : _showVideoServerStartStop ? VideoServerStartStop.UpdatePanel: _showAccAndSecStartStop ? AccAndSecStartStop.UpdatePanel : null;

            if (updatePanel != null)
            {
                // Passes the chosen panel's client ID to the client function initTabAutoUpdate;
                // the script is registered under the key "autoPostBack" on the first request only.
                ScriptManager.RegisterStartupScript(Page, Page.GetType(), "autoPostBack", "initTabAutoUpdate(0, '" + updatePanel.ClientID + "', 5000);", true);
            }
        }

        // Runs on every request, postbacks included, so each shown start/stop panel is re-rendered
        // in every asynchronous postback.
        if (_showHouseBaseManagerStartStop)
        {
            HouseBaseManagerStartStop.UpdatePanel.Update();
        }

        if (_showMediaManagerStartStop)
        {
            MediaServerStartStop.UpdatePanel.Update();
        }

        if (_showVideoServerStartStop)
        {
            VideoServerStartStop.UpdatePanel.Update();
        }

        if (_showAccAndSecStartStop)
        {
            AccAndSecStartStop.UpdatePanel.Update();
        }

        if (HideDuplicate)
        {
            // Removed from the control tree rather than hidden, so the row is not rendered at all;
            // InitTab sets HideDuplicate for elements that have a device address. Its update panel stays
            // registered with the script manager, so it is made conditional: otherwise every asynchronous
            // postback names it for refresh, and the page, having no element for it, stops there.
            UpdatePanelDuplicate.UpdateMode = UpdatePanelUpdateMode.Conditional;
            ConfigRowDuplicateNode.Parent.Controls.Remove(ConfigRowDuplicateNode);
        }

        // Use own confirmation value and texthandling because of "_"-Sign
        ButtonRenameNode.OnClientClick += string.Format(@"altavioConfirm(this, '{0}'); return false;", Visi2Helper.UrlEncode(Resource.CONFIG_MSG_CONFIRM_RENAME));
        // Appends to any client handler already set; the trailing return false stops the button's
        // own postback in the browser, leaving the next step to altavioConfirm.
        ButtonDeleteNode.OnClientClick += string.Format(@"altavioConfirm(this, '{0}'); return false;", Visi2Helper.UrlEncode(Resource.CONFIG_MSG_CONFIRM_DELETE));

        // firmware and device replacement
        InitFirmware();
        InitDeviceReplacement();
    }
    #endregion

    #region Tab initialization
    /// <summary>
    /// Returns without effect while _hba is null, so a Page_Init that runs before Hba is assigned
    /// leaves the tab empty until the setter runs it.
    /// </summary>
    private void InitTab()
    {
        if (_hba == null)
            return;

        _hbDevice = new HBDevice(_hba.HauseBasePath);

        ConfigTabCommon.Title = Resource.CONFIG_SETTINGS_FOR + " " + _hbDevice.LocalizedDisplayName;

        LiteralNodeName.Text = _hbDevice.EntryName;

        // Elements that carry a device address cannot be renamed here and get no duplicate row.
        if (!String.IsNullOrEmpty(_hbDevice.DeviceAddress))
        {
            ButtonRenameNode.Visible = false;
            HideDuplicate = true;               
        }

        TextBoxDescription.Text = _hbDevice.ReadText(InterfacesAndClasses.ParameterNames.Description, String.Empty);

        InitListBoxMap();

        // The stored flag is Disabled while the control shows Enabled, hence the inversion; a
        // missing entry reads as false and so shows as enabled. Save inverts it back.
        BoolEnabled.BoolValue = !_hbDevice.ReadBooleanText(InterfacesAndClasses.ParameterNames.Disabled, false);

        InitDocsAndTools();

        InitStatus();

        // The type row is kept only when a Type entry exists, even an empty one.
        if (_hbDevice.ExistsText(InterfacesAndClasses.ParameterNames.Type))
            LabelType.Text = _hbDevice.ReadText(InterfacesAndClasses.ParameterNames.Type, String.Empty);
        else
            ConfigRowType.Visible = false;

        // Remove unavailable RowElements
        if (CloudDataStoreHelper.IsCloud || !SecurityHelper.HasRight("CallFunction_HouseBase_Browser", null))
            ConfigRowHouseBaseBrowser.Parent.Controls.Remove(ConfigRowHouseBaseBrowser);

        // These rows are removed from the control tree rather than hidden, so they are not
        // rendered at all.
        if (!_showHouseBaseManagerStartStop)
            ConfigRowHouseBaseManagerStartStop.Parent.Controls.Remove(ConfigRowHouseBaseManagerStartStop);

        if (!_showMediaManagerStartStop)
            ConfigRowMediaServerStartStop.Parent.Controls.Remove(ConfigRowMediaServerStartStop);

        if (!_showVideoServerStartStop)
            ConfigRowVideoServerStartStop.Parent.Controls.Remove(ConfigRowVideoServerStartStop);

        if (!_showAccAndSecStartStop)
            ConfigRowAccAndSecStartStop.Parent.Controls.Remove(ConfigRowAccAndSecStartStop);


        // get return adress
        _backAdds = Request.QueryString["BackAds"];
    }

    /// <summary>
    /// Without a PosP entry the map and room rows are hidden and the method stops; Save checks
    /// ConfigRowMap.Visible, so it then writes no PosP either.
    /// </summary>
    private void InitListBoxMap()
    {
        // for devices only show/hide is available now
        if (!_hba.ExistsText(InterfacesAndClasses.ParameterNames.PosP))
        {
            ConfigRowMap.Visible = false;
            ConfigRowRoom.Visible = false;
            return;
        }

        // For actors and Culster it the MoveOthers bool control not needed
        if (!_hba.ExistsText(InterfacesAndClasses.ParameterNames.DeviceAddress))
        {
            // Save also requires a DeviceAddress entry before moving other elements, so hiding the
            // option here matches that rule.
            ConfigSubRowMoveOthers.Visible = false;
        }

        // The empty-valued first item stands for "not on any map"; picking it makes Save write an
        // empty PosP.
        ListBoxMap.Items.Add(new ListItem(Resource.CONFIG_VISU_CHOICE_DONT_DISPLAY, String.Empty));

        foreach (HBMap map in HBMap.FindAll())
        {
            ListBoxMap.Items.Add(new ListItem(map.LocalizedDescription, map.EntryName));
        }

        string posP = _hba.ReadText(InterfacesAndClasses2.ParameterNames.PosP, String.Empty);
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxMap, posP);

        // The room chooser is limited to the map currently stored, not the one picked in the list
        // before saving.
        RoomSetup.LimitToMap = posP;
        RoomSetup.CurrentRoom = _hba.ReadText(InterfacesAndClasses2.ParameterNames.PosRoom, String.Empty);
        RoomSetup.Node = new HBNode(_hba.HauseBasePath);
    }

    /// <summary>
    /// Gathers files from the template's $DocsAndTools folder and then from the element's own
    /// $DocsAndTools folder, skipping exact full-path repeats; a template manual.pdf and an element
    /// manual.pdf have different paths, so both are listed. Each file becomes a link in
    /// PlaceHolderDocsAndTools.
    /// </summary>
    private void InitDocsAndTools()
    {
        List<string> files = new List<string>();

        // Templae
        string template = Hba.ReadText(ParameterNames.Template, string.Empty);
        // The path is built even for an empty template, where it would point at $DocsAndTools
        // directly under TemplatePath; the empty check below keeps that folder from being read.
        string pathTemplate = Path.Combine(Visi2Helper.TemplatePath, template, "$DocsAndTools");
        if (!string.IsNullOrEmpty(template) && Directory.Exists(pathTemplate))
        {
            foreach (string file in Directory.GetFiles(pathTemplate))
            {
                files.Add(file);
            }
        }
        
        // Manual
        string path = Path.Combine(Hba.HauseBasePath, "$DocsAndTools");
        if (Directory.Exists(path))
        {
            foreach (string file in Directory.GetFiles(path))
            {
                if (!files.Contains(file)) files.Add(file);
            }
        }

        // The row is hidden only when there are no files and the element folder is missing; an
        // existing empty folder keeps the row visible.
        if (files.Count == 0 && !Directory.Exists(path))
        {
            ConfigRowDocsAndTools.Visible = false;
            return;
        }

        // Cleared first because the method runs again after an upload, which would otherwise add
        // every link twice.
        PlaceHolderDocsAndTools.Controls.Clear();
        foreach (string file in files)
        {
            // Files without a name or an extension are left out of the list.
            if (!string.IsNullOrEmpty(Path.GetFileName(file)) && !string.IsNullOrEmpty(Path.GetExtension(file)))
            {
                string pathExtension = Path.GetExtension(file);

                // By default a file is served through File.aspx with its full path URL-encoded in
                // the query.
                string url = string.Format("/Visi2/_Library/File.aspx?File={0}", Visi2Helper.UrlEncode(file));
                string urlDisplayName = Path.GetFileName(file);

                // Internet shortcut files are read as INI files and link straight to their stored
                // URL; for example Help.url is shown as "Help". The extension check ignores case.
                if (pathExtension != null &&  pathExtension.ToLower() == ".url")
                {
                    try
                    {
                        var iniFile = new InterfacesAndClasses2.IniHelper(file);
                        url = iniFile.IniReadValue(HouseBaseData.IoNames.InternetShortcut, HouseBaseData.IoNames.URL);
                        if (string.IsNullOrEmpty(url))
                        {
                            // An empty URL is treated like a read failure, so both end in the
                            // catch block below.
                            throw new Exception("Empty URL");
                        }
                        else
                        {
                            urlDisplayName = Path.GetFileNameWithoutExtension(file);
                        }
                    }
                    catch (Exception)
                    {
                        // On any failure the shortcut file itself is linked through File.aspx,
                        // with an error text in front of its file name.
                        url = string.Format("/Visi2/_Library/File.aspx?File={0}", Visi2Helper.UrlEncode(file));
                        urlDisplayName = Resource.CONFIG_COMMON_MSG_ERROR_INTERNET_SHORTCUT + Path.GetFileName(file);
                    }
                }

                // Images link to their image URL instead of File.aspx.
                if (IsImage(file))
                {
                    url = Visi2Helper.GetImageUrl(file);
                }

                HyperLink hyperlink = new HyperLink();
                hyperlink.NavigateUrl = url;
                hyperlink.Text = urlDisplayName;
                hyperlink.Target = "_blank";

                if (IsImage(file))
                {
                    // The click script shows the image fullscreen, and the appended return false
                    // keeps the browser from following the link.
                    hyperlink.Attributes["onclick"] = Visi2Helper.GetScriptShowImageFullscreen(file) + "return false;";
                }

                PlaceHolderDocsAndTools.Controls.Add(hyperlink);
                PlaceHolderDocsAndTools.Controls.Add(new Literal{Text = "<br/>"});
            }
        }
    }

    /// <summary>
    /// Decides by extension only, ignoring case: jpg, jpeg and png count, so "Photo.JPG" is an
    /// image and "Photo.gif" is not; a path that does not exist on disk returns false.
    /// </summary>
    private bool IsImage(string file)
    {
        if (string.IsNullOrEmpty(file) || !File.Exists(file))
        {
            return false;
        }
        else
        {
            string extension = Path.GetExtension(file);
            return !string.IsNullOrEmpty(extension) && (extension.ToLower() == ".jpg" || extension.ToLower() == ".jpeg" || extension.ToLower() == ".png");
        }
    }

    /// <summary>
    /// Builds the status text from every Act*.txt file in the element folder, adds the auto-off
    /// time and last update when present, falls back to a no-information message, and refreshes the
    /// status panel.
    /// </summary>
    private void InitStatus()
    {
        LabelStatus.Text = String.Empty;

        // collect all ActX.txt files
        string[] statusFiles = Directory.GetFiles(this._hba.HauseBasePath, "Act*.txt");

        foreach (string statusFile in statusFiles)
        {
            // extract the value of X (filename is always "ActX.txt")
            string type = Path.GetFileNameWithoutExtension(statusFile).Substring(3);

            string act = Hba.ReadText("Act" + type, String.Empty);
            string proc = Hba.ReadText(InterfacesAndClasses.ParameterNames.Proc + type, String.Empty);

            // Known suffixes, compared in lowercase, are replaced by localized labels; any other
            // suffix is shown as it stands.
            switch (type.ToLower())
            {
                case "value":
                    type = Resource.CONFIG_COMMON_STATUS_CURRENT_VALUE;
                    break;
                case "time":
                    type = Resource.CONFIG_COMMON_STATUS_CURRENT_TIME;
                    break;
                case "height":
                    type = Resource.CONFIG_COMMON_STATUS_CURRENT_HEIGHT;
                    break;
                case "direction":
                    type = Resource.CONFIG_COMMON_STATUS_CURRENT_DIRECTION;
                    break;
                case "lampos":
                    type = Resource.CONFIG_COMMON_STATUS_CURRENT_BLINDS_POSITION;
                    break;
            }

            LabelStatus.Text += String.Format(@"{0}: {1}", type, act);

            // The Proc value gets its own line only when it is not blank and differs from the Act
            // value.
            if (!string.IsNullOrWhiteSpace(proc) && act != proc)
            {
                LabelStatus.Text += String.Format(@"<br/>" + Resource.CONFIG_COMMON_STATUS_PROC_VALUE, proc);
            }

            LabelStatus.Text += "<br/>";
        }

        // AutoOff?
        if (_hba.ExistsText(InterfacesAndClasses.ParameterNames.AutoOffTime) &&
            !string.IsNullOrWhiteSpace(_hba.ReadText(InterfacesAndClasses.ParameterNames.AutoOffTime, String.Empty)))
        {
            LabelStatus.Text += string.Format(Resource.CONFIG_COMMON_STATUS_AUTO_TIME_OFF + Environment.NewLine,
                _hba.ReadText(InterfacesAndClasses.ParameterNames.AutoOffTime, String.Empty));
        }

        // Last update?
        if (_hba.ExistsText(InterfacesAndClasses.ParameterNames.LastUpdate) &&
           !string.IsNullOrWhiteSpace(_hba.ReadText(InterfacesAndClasses.ParameterNames.LastUpdate, String.Empty)))
        {
            LabelStatus.Text += string.Format(Resource.CONFIG_COMMON_STATUS_LAST_UPDATE + Environment.NewLine,
                _hba.ReadText(InterfacesAndClasses.ParameterNames.LastUpdate, String.Empty));
        }

        // The no-information message is used only when no status line was produced at all.
        if (string.IsNullOrWhiteSpace(LabelStatus.Text))
        {
            LabelStatus.Text = Resource.CONFIG_COMMON_STATUS_NO_INFORMATION;
        }

        // Refreshes the status panel so the new text also appears in an asynchronous postback,
        // such as the one from ButtonUpdateStatusClicked.
        UpdatePanelStatus.Update();
    }
    #endregion

    #region Element Methods

    /// <summary>
    /// Called by the host to write edits back. The description is written only when changed,
    /// together with a DescriptionChanged flag; PosP only when the map row is visible and the
    /// choice differs; the room every time; Disabled only when its row is visible.
    /// </summary>
    public void Save()
    {
        // check if name is different
        if (_hba.ReadText(InterfacesAndClasses.ParameterNames.Description, String.Empty) != TextBoxDescription.Text)
        {
            _hba.WriteText(ParameterNames.DescriptionChanged, true.ToString());
            _hba.WriteText(InterfacesAndClasses.ParameterNames.Description, TextBoxDescription.Text);
        }

        // Map is available and has changed?
        if (ConfigRowMap.Visible && _hba.ReadText(InterfacesAndClasses.ParameterNames.PosP, String.Empty) != ListBoxMap.SelectedValue)
        {
            _hba.WriteText(InterfacesAndClasses.ParameterNames.PosP, ListBoxMap.SelectedValue);

            // Move other elements is checked and this is a device?
            if (BoolMapMoveOthers.BoolValue && _hba.ExistsText(InterfacesAndClasses.ParameterNames.DeviceAddress))
            {
                HBCloudDevice cld = new HBCloudDevice(HouseBaseData.GlobalParameters.HouseBaseRoot, _hba.ReadText(InterfacesAndClasses.ParameterNames.DeviceAddress, String.Empty));
                List<HBDevice> elements = cld.FindAllActorsAndSensors();
                foreach (HBDevice element in elements)
                {
                    element.WriteText(InterfacesAndClasses.ParameterNames.PosP, ListBoxMap.SelectedValue);
                }
            }

        }

        // Write anyway because this can be changed without changing the map
        _hba.WriteText(InterfacesAndClasses2.ParameterNames.PosRoom, RoomSetup.CurrentRoom);


        // write disabled
        if (ConfigRowDisabled.Visible)
        {
            _hba.WriteText(InterfacesAndClasses.ParameterNames.Disabled, (!BoolEnabled.BoolValue).ToString());
        }
    }

    #endregion

    #region Button Events
    /// <summary>
    /// Opens the rename popup for this element's path, passing along the BackAds value and one
    /// Check parameter per shown start/stop panel; with the defaults only
    /// CheckHouseBaseManager=true is added.
    /// </summary>
    protected void ButtonRenameNodeClicked(object sender, EventArgs e)
    {
        string url = @"../../../Computer/Assistants/Common/PopUpRename.aspx?path=" + Visi2Helper.UrlEncode(_hba.HauseBasePath);

       string backAds = Request.QueryString["BackAds"];

        if (!string.IsNullOrEmpty(backAds))
        {
            url += @"&BackAds=" + Visi2Helper.UrlEncode(backAds);
        }

        if (_showHouseBaseManagerStartStop)
        {
            url += @"&CheckHouseBaseManager=true";
        }

        if (_showMediaManagerStartStop)
        {
            url += @"&CheckMediaManager=true";
        }

        if (_showVideoServerStartStop)
        {
            url += @"&CheckVideoServer=true";
        }

        if (_showAccAndSecStartStop)
        {
            url += @"&CheckAccAndSec=true";
        }

        string showPopUp = @"showPopUp('" + url + @"', 500, 230);";
        ScriptManager.RegisterStartupScript(this.Page, Page.GetType(), "rename", showPopUp, true);
    }

    /// <summary>
    /// Looks up the element's gateway interface before deleting, deletes a switch's linked
    /// indicator first, then the element, then marks the gateway's actors and sensors as changed.
    /// Clearing the MapElements session entry makes the content tree load again, and the top window
    /// is sent to /Visi2.
    /// </summary>
    protected void ButtonDeleteNodeClicked(object sender, EventArgs e)
    {
        // delete element
        try
        {
            HBNode element = new HBNode(_hba.HauseBasePath);
            HBDevice device = new HBDevice(element);
            HBZalsazoGatewayInterface gatewayInterface = null;
            if (!string.IsNullOrEmpty(device.Interface))
            {
                // The interface name is read from the device before Delete, since it is needed
                // after the element is gone.
                gatewayInterface = HBZalsazoGatewayInterface.FindByName(new HBRoot(HouseBaseData.GlobalParameters.HouseBaseRoot).HouseBasePath, device.Interface);
            }

            // Switch -> Indicator?
            if (element.HouseBaseType == HouseBaseType.Switch)
            {
                HBSwitch switchElement = new HBSwitch(element.HouseBasePath);
                // Only a switch whose linked indicator name is not empty has an indicator to
                // remove, and it is deleted only if it exists.
                if (switchElement.Exists() && !string.IsNullOrEmpty(switchElement.LinkIndicator))
                {
                    HBNode indicatorElement = HBNode.GetNode(HouseBaseType.Indicator, HouseBaseData.GlobalParameters.HouseBaseRoot).GetSubNode(switchElement.LinkIndicator);
                    if (indicatorElement.Exists()) indicatorElement.Delete();
                }
            }

            element.Delete();

            if (gatewayInterface != null && gatewayInterface.Exists())
            {
                gatewayInterface.ActorsAndSensorsHasChanged = true;
            }

            // reload content tree
            Session[SessionNames.MapElements] = null;

            ScriptManager.RegisterStartupScript(Page, GetType(), String.Empty, @"top.location.href = '/Visi2';", true);
        }
        catch
        {
            // Any exception in the steps above ends in this alert; nothing is rethrown.
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", string.Format(@"altavioAlert('{0}');", Visi2Helper.UrlEncode(Resource.CONFIG_COMMON_MSG_DIR_CANNOT_BE_DELETED)), true);
        }
        
    }

    /// <summary>
    /// Opens the duplicate popup with just the element's encoded path, no back address or check
    /// flags.
    /// </summary>
    protected void ButtonDuplicateNodeClicked(object sender, EventArgs e)
    { 
        string url = @"../../../Computer/Assistants/Common/PopUpDuplicate.aspx?path=" + Visi2Helper.UrlEncode(_hba.HauseBasePath);
        string showPopUp = @"showPopUp('" + url + @"', 500, 230);";
        ScriptManager.RegisterStartupScript(this.Page, Page.GetType(), "duplicate", showPopUp, true);
    }

    protected void ButtonShowHouseBaseBrowserClicked(object sender, EventArgs e)
    {
        // The right is checked again on the server even though InitTab already removes the row for
        // users without it.
        if (SecurityHelper.HasRight("CallFunction_HouseBase_Browser", null))
        {
            string url = "/Visi2/Panels/computer/Assistants/HouseBaseBrowser/HBBrowser_MainFrame.aspx?ActPath=" + Visi2Helper.UrlEncode(_hba.HauseBasePath);
            Response.Redirect(url);
        }
    }

    protected void ButtonUpdateStatusClicked(object sender, EventArgs e)
    {
        InitStatus();
    }

    /// <summary>
    /// Fills the reference popup with the nodes that refer to this element, passes on the back
    /// address captured by InitTab when present, and shows the popup.
    /// </summary>
    protected void ButtonShowReferences_OnClick(object sender, EventArgs args)
    {
        HBNode node = new HBNode(_hba.HauseBasePath);

        ReferancePopUp.Title = Resource.CONFIG_COMMON_REFERENCES_FOR + " " + node.DisplayName;
        ReferancePopUp.ItemsToDisplay = node.FindNodeReferences(true);
        ReferancePopUp.CurrentNode = node;

        if (!string.IsNullOrEmpty(_backAdds))
        {
            ReferancePopUp.CurrentBackAddress = "&BackAds=" + Visi2Helper.UrlEncode(_backAdds);
        }

        ReferancePopUp.PopUpVisible = true;
    }


    /// <summary>
    /// Saves the uploaded file into the element's $DocsAndTools folder, creating the folder if
    /// needed, then lists the documents again so the new link appears; the outcome is shown in
    /// green or red in LabelUploadDocsAndTools.
    /// </summary>
    protected void ButtonUploadDocsAndToolsClicked(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(DocsAndToolsUpload.FileName))
        {
            try
            {
                string path = Path.Combine(_hba.HauseBasePath, "$DocsAndTools");
                if (!Directory.Exists(path))
                {
                    HouseBaseData.IOAccess.DirectoryCreate(path);
                } 
                // Only the file name part of the client's name is kept, so a name sent with
                // folders lands directly in the element folder.
                string fileName = Path.GetFileName(DocsAndToolsUpload.FileName);
                string fileNameFull = Path.Combine(path, fileName);
                string baseFull = Path.GetFullPath(path).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
                // Rejects an empty name, "." and "..", and any name whose resolved folder is not
                // the $DocsAndTools folder itself, compared without regard to case.
                if (string.IsNullOrEmpty(fileName) || fileName == "." || fileName == ".." ||
                    !string.Equals(Path.GetDirectoryName(Path.GetFullPath(fileNameFull)), baseFull, StringComparison.OrdinalIgnoreCase))
                {
                    throw new ArgumentException("Invalid file name: " + DocsAndToolsUpload.FileName);
                }
                // Whole kilobytes by integer division, so a 1500-byte file is reported as 1.
                int length = DocsAndToolsUpload.PostedFile.ContentLength / 1024;
                DocsAndToolsUpload.PostedFile.SaveAs(fileNameFull);
                DocsAndToolsUpload.PostedFile.InputStream.Dispose();
                DocsAndToolsUpload.Dispose();

                LabelUploadDocsAndTools.Attributes["style"] = "color:green";
                LabelUploadDocsAndTools.Text = string.Format(Resource.MSG_SUCCESS_FILE_UPLOADED + "<br />", Path.GetFileName(fileNameFull), length);

                // Update display
                InitDocsAndTools();
            }
            catch (Exception ex)
            {
                LabelUploadDocsAndTools.Attributes["style"] = "color:red";
                LabelUploadDocsAndTools.Text = string.Format(Resource.MSG_ERROR_0, ex.Message);
            }
        }
        else
        {
            LabelUploadDocsAndTools.Attributes["style"] = "color:red";
            LabelUploadDocsAndTools.Text = Resource.MSG_ERR_PLEASE_SELECT_FILE;
        }
    }


    #endregion

    #region Firmware
    /// <summary>
    /// Shows the firmware row only when a firmware version is known. With automatic update on or no
    /// newer version it shows green "up to date"; otherwise red with the update button, unless an
    /// update was already started. A started update or a progress of 0 or more overrides this with
    /// a blue progress view and a cancel button, and sets AutoPostBack's interval to 2000 instead
    /// of 20000.
    /// </summary>
    private void InitFirmware()
    {
        if (!string.IsNullOrEmpty(_hbDevice.FirmwareVersion))
        {
            if (_hbDevice.FirmwareAutomaticUpdate || !_hbDevice.HasNewerFirmwareVersion)
            {
                ButtonUpdateFirmware.Visible = false;

                LabelStatusFirmware.Text = Resource.CONFIG_DEVICE_FIRMWARE_UP_TO_DATE;
                LabelStatusFirmware.ForeColor = HouseBaseData.GlobalParameters.DefaultGreenColor;
                LabelStatusFirmware2.Text = Resource.CONFIG_DEVICE_FIRMWARE_CURRENT_VERSION.Replace("{0}", _hbDevice.FirmwareVersion);

            }
            else
            {
                if (_hbDevice.FirmwareStartUpdate)
                {
                    ButtonUpdateFirmware.Visible = false;
                }
                else
                {
                    ButtonUpdateFirmware.Visible = true;
                }

                LabelStatusFirmware.Text = Resource.CONFIG_DEVICE_FIRMWARE_NOT_UP_TO_DATE;
                LabelStatusFirmware.ForeColor = HouseBaseData.GlobalParameters.DefaultRedColor;
                LabelStatusFirmware2.Text = Resource.CONFIG_DEVICE_FIRMWARE_NEW_VERSION_AVAILABLE.Replace("{0}", _hbDevice.FirmwareVersion).Replace("{1}", _hbDevice.FirmwareVersionNewest);
            }
            
            if (_hbDevice.FirmwareStartUpdate || _hbDevice.FirmwareUpdateProgress >= 0)
            {
                DivUpdatingFirmware.Visible = true;

                LabelStatusFirmware.Text = Resource.CONFIG_DEVICE_FIRMWARE_CURRENTLY_UPDATING;
                LabelStatusFirmware.ForeColor = HouseBaseData.GlobalParameters.DefaultBlueColor;
                // Progress is formatted with one decimal, so 42.5 shows as "42.5", and a negative
                // value shows "--".
                LabelStatusFirmware2.Text = Resource.CONFIG_DEVICE_FIRMWARE_PROGRESS.Replace("{0}", _hbDevice.FirmwareVersion).Replace("{1}", _hbDevice.FirmwareVersionNewest).Replace("{2}", _hbDevice.FirmwareUpdateProgress >= 0 ? _hbDevice.FirmwareUpdateProgress.ToString("0.0") : "--");

                ButtonCancelFirmware.Visible = true;
                ButtonUpdateFirmware.Visible = false;
                AutoPostBack.Interval = 2000;
            }
            else
            {
                DivUpdatingFirmware.Visible = false;
                ButtonCancelFirmware.Visible = false;
                AutoPostBack.Interval = 20000;
            }
        }
        else
        {
            ConfigRowFirmware.Visible = false;
        }
    }

    protected void BoolAutomaticUpdate_OnClick(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Sets the start flag, clears any cancel flag, then renders again so the updating view appears
    /// in this same response.
    /// </summary>
    protected void ButtonUpdateFirmwareClicked(object sender, EventArgs e)
    {
        _hbDevice.FirmwareStartUpdate = true;
        _hbDevice.FirmwareCancelUpdate = false;

        InitFirmware();
    }

    /// <summary>
    /// Progress is set to -1 along with clearing the start flag, so that InitFirmware's updating
    /// check fails and the updating view goes away.
    /// </summary>
    protected void ButtonCancelFirmwareClicked(object sender, EventArgs e)
    {
        _hbDevice.FirmwareCancelUpdate = true;
        _hbDevice.FirmwareUpdateProgress = -1;
        _hbDevice.FirmwareStartUpdate = false;

        InitFirmware();
    }
    #endregion

    #region Device replacement

    /// <summary>
    /// The replacement row is shown only when the device has a replacement code, which is then
    /// displayed in a large font.
    /// </summary>
    public void InitDeviceReplacement()
    {
        if (!string.IsNullOrEmpty(_hbDevice.ReplacementCode))
        {
            LabelDeviceReplacementDesc.Font.Size = FontUnit.Smaller;
            LabelDeviceReplacementCode.Text = _hbDevice.ReplacementCode;
            LabelDeviceReplacementCode.Font.Size = FontUnit.Large;
        }
        else
        {
            ConfigRowDeviceReplacement.Visible = false;
        }
    }

    #endregion
}
