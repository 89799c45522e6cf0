/*
 * Shows and saves the configuration of one IA display folder below
 * HouseBasePath/Sensors/IADisplays, chosen by the "entryname" query value. Page_Init resolves that
 * folder and shares one HouseBaseAccess with the tab and row controls. It makes sure the
 * ScreenSaver, Panels, Inputs and Outputs subfolders exist and adds one list-entry control per
 * subfolder node. Because these controls are rebuilt with the same IDs on every request, their
 * click events still fire on postback. Edit clicks redirect to ConfigPanelInputOutput.aspx with a
 * back address, create buttons open a popup, and the master page's Save calls each tab's Save.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using System.IO;
using HouseBaseData;
using System.Web.SessionState;

public partial class Panels_Computer_Assistants_IADisplays_ConfigIADisplay : Visi2PageBase, IRequiresSessionState
{
    /// <summary>
    /// Stays null when the query string has no entryname; CombineInside then returns the IADisplays
    /// folder itself.
    /// </summary>
    private string _entryname;
    private HouseBaseAccess _hba;

    protected void Page_Init(object sender, EventArgs e)
    {
        // Subscribed during Init, so the handler is attached before the master raises its postback
        // events.
        Master.SaveClicked += SaveClicked;
        if (!String.IsNullOrEmpty(Request.QueryString["entryname"]))
        {
            _entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);
        }
        // CombineInside throws HTTP 400 for an entry name that would leave the IADisplays folder,
        // so _hba can only point inside it.
        _hba = new HouseBaseAccess(CombineInside(Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "IADisplays"), _entryname));

        //Common
        ConfigTabCommon.Hba = _hba;
        //CustomParameters
        ConfigTabDisplay.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        // The custom parameters row reads and writes through the same access object as the common
        // tab.
        ConfigRowCustomParameters.HouseBaseAccess = _hba;

        //Panels
        ConfigTabPanels.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);

        //Inputs
        ConfigRowAddInput.Visible = false;
        ConfigTabInputs.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);

        //Outputs
        ConfigRowAddOutput.Visible = false;
        ConfigTabOutputs.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);


        //ScreenSaver
        string pathToScreenSaver = Path.Combine(_hba.HauseBasePath, "ScreenSaver");
        // The ScreenSaver folder is created on first visit, and a separate access object keeps its
        // parameters apart from the display's own.
        if (!Directory.Exists(pathToScreenSaver))
        {
            IOAccess.DirectoryCreate(pathToScreenSaver);
        }
        ConfigRowCustomParametersScreenSaver.HouseBaseAccess = new HouseBaseAccess(pathToScreenSaver);
        ConfigTabScreenSaver.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);

        //Visualisierung
        ConfigTabVisu.Hba = _hba;
        //Programmierung
        ConfigTabPrg.Hba = _hba;
        //Interface
        ConfigTabInterface.Hba = _hba;
        //FunctionDescription
        ConfigTabFunctionDesc.Hba = _hba;

        // These need _hba, so they must run after it is built; running in Init recreates the
        // dynamic rows in time for event handling.
        InitPanels();
        InitInputs();
        InitOutputs();
    }
    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Combines basePath and name and returns the result only if its full path lies below basePath.
    /// With basePath C:\hb\Sensors\IADisplays, "Kitchen" passes, but "..\Other" resolves to
    /// C:\hb\Sensors\Other and throws. A rooted name is also caught, because Path.Combine returns
    /// it unchanged. The check ignores case.
    /// </summary>
    private static string CombineInside(string basePath, string name)
    {
        if (String.IsNullOrEmpty(name))
        {
            return basePath;
        }
        string combined = Path.Combine(basePath, name);
        // The trailing separator stops a sibling such as IADisplaysX from matching by prefix; it
        // also means "." (which resolves to the base itself) is rejected.
        string baseFull = Path.GetFullPath(basePath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string full = Path.GetFullPath(combined);
        if (!full.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase))
        {
            throw new HttpException(400, "Invalid entry name.");
        }
        // Returns the combined path, not the normalized full path.
        return combined;
    }

    #region Panels
    private void InitPanels()
    {
        string pathToPanels = System.IO.Path.Combine(_hba.HauseBasePath, "Panels");
        if (!Directory.Exists(pathToPanels))
        {
            IOAccess.DirectoryCreate(pathToPanels);
        }

        // Each sub node of Panels becomes one row, in SubNodesSorted order.
        HBNode nodeToPanels = new HouseBaseData.HBNode(pathToPanels);
        foreach (HBNode node in nodeToPanels.SubNodesSorted)
        {
            // The "ListEntryControlPanel" prefix is what PanelInputOutputEditClicked checks to
            // choose the tab.
            var menuEntry = CreateConfigRowEntry(node.HouseBasePath, ConfigTabPanels.UpdatePanel, "ListEntryControlPanel");
            // Only panel rows get a Set action, a preview and a delete button; input and output
            // rows hide delete.
            menuEntry.SetClicked += PanelSetClicked;
            menuEntry.ShowPreview = true;
            menuEntry.ShowDelete = true;
            
            PlaceHolderPanels.Controls.Add(menuEntry);
        }
    }
    private void PanelSetClicked(object sender, EventArgs e)
    {
        // Stores the clicked panel's entry name under "ForceShowPanel" in the display's data.
        _hba.WriteText("ForceShowPanel", ((UserControls_Config_ConfigRowListEntryControl)sender).HbNode.EntryName);
    }

    protected void ButtonCreateNewPanelClicked(object sender, EventArgs e)
    {
        // The popup gets the refresh button's client ID so it can post back through it; that
        // postback reruns Page_Init, which rereads the folders and lists the new entry.
        string postbackID = ButtonRefreshPanels.ClientID;
        string url = "PopUpNew.aspx?iadisplay=" + Visi2Helper.UrlEncode(_hba.EntryName) + "&postbackid=" + postbackID + "&displayname=Panel&subtype=Panels";
        // All three create buttons register under the same key "createNew", with a 500 by 335
        // popup.
        var script = "showPopUp('" + url + "', 500, 335);";
        ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "createNew", script, true);
    }

    /// <summary>
    /// Needs no code: the lists are rebuilt in Page_Init on this postback.
    /// </summary>
    protected void ButtonRefreshPanelsClicked(object sender, EventArgs e)
    {
    }
    #endregion

    #region Inputs

    private void InitInputs()
    {
        var pathToInputs = System.IO.Path.Combine(_hba.HauseBasePath, "Inputs");
        if (!Directory.Exists(pathToInputs))
        {
            IOAccess.DirectoryCreate(pathToInputs);
        }

        HBNode nodeToInputs = new HouseBaseData.HBNode(pathToInputs);
        foreach (HBNode node in nodeToInputs.SubNodesSorted)
        {
            var menuEntry = CreateConfigRowEntry(node.HouseBasePath, ConfigTabInputs.UpdatePanel, "ListEntryControlInput");
            menuEntry.ShowDelete = false;
            PlaceHolderInputs.Controls.Add(menuEntry);
        }
    }
    protected void ButtonCreateNewInputClicked(object sender, EventArgs e)
    {
        string postbackID = ButtonRefreshInputs.ClientID;
        string url = "PopUpNew.aspx?iadisplay=" + Visi2Helper.UrlEncode(_hba.EntryName) + "&postbackid=" + postbackID + "&displayname=Input&subtype=Inputs";
        var script = "showPopUp('" + url + "', 500, 335);";
        ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "createNew", script, true);
    }

    protected void ButtonRefreshInputsClicked(object sender, EventArgs e)
    {
    }
    #endregion

    #region Outputs

    private void InitOutputs()
    {
        var pathToOutputs = System.IO.Path.Combine(_hba.HauseBasePath, "Outputs");
        if (!Directory.Exists(pathToOutputs))
        {
            IOAccess.DirectoryCreate(pathToOutputs);
        }

        HBNode nodeToOutputs = new HouseBaseData.HBNode(pathToOutputs);
        foreach (HBNode node in nodeToOutputs.SubNodesSorted)
        {
            var menuEntry = CreateConfigRowEntry(node.HouseBasePath, ConfigTabOutputs.UpdatePanel, "ListEntryControlOutput");
            menuEntry.ShowDelete = false;
            PlaceHolderOutputs.Controls.Add(menuEntry);
        }
    }
    protected void ButtonCreateNewOutputClicked(object sender, EventArgs e)
    {
        string postbackID = ButtonRefreshOutputs.ClientID;
        string url = "PopUpNew.aspx?iadisplay=" + Visi2Helper.UrlEncode(_hba.EntryName) + "&postbackid=" + postbackID + "&displayname=Output&subtype=Outputs";
        var script = "showPopUp('" + url + "', 500, 335);";
        ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "createNew", script, true);
    }

    protected void ButtonRefreshOutputsClicked(object sender, EventArgs e)
    {
    }
    #endregion

    #region shared Panel/Input/Output
    private UserControls_Config_ConfigRowListEntryControl CreateConfigRowEntry(string path, UpdatePanel updatePanel, string idPrefix)
    {
        var configRowListEntryControl = (UserControls_Config_ConfigRowListEntryControl)LoadControl("~/UserControls/Config/ConfigRowListEntryControl.ascx");
        // The ID is the prefix plus the node's file name without extension after
        // GetStringWithoutSpecialChars, so it stays the same across requests for the same folder.
        configRowListEntryControl.ID = idPrefix + Visi2Helper.GetStringWithoutSpecialChars(Path.GetFileNameWithoutExtension(path));
        configRowListEntryControl.HbNode = new HouseBaseData.HBNode(path);
        configRowListEntryControl.UpdatePanel = updatePanel;
        configRowListEntryControl.EditClicked += PanelInputOutputEditClicked;
        return configRowListEntryControl;
    }
    private void PanelInputOutputEditClicked(object sender, EventArgs e)
    {
        //switches to the tab and redirects to input/output with back address
        string selectedTab="0";
        // The tab is chosen by ID prefix: panels 2, inputs 3, outputs 4, otherwise 0.
        if (((UserControls_Config_ConfigRowListEntryControl)sender).ID.Contains("ListEntryControlPanel"))
        {
            selectedTab = "2";
        }
        else if (((UserControls_Config_ConfigRowListEntryControl)sender).ID.Contains("ListEntryControlInput"))
        {
            selectedTab = "3";
        }
        else if (((UserControls_Config_ConfigRowListEntryControl)sender).ID.Contains("ListEntryControlOutput"))
        {
            selectedTab = "4";
        }

        // The back address is the current URL with selectedTab replaced, so returning from the
        // editor reopens the same tab.
        var selectedTabRedirect = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", selectedTab);
        Response.Redirect(
            "/Visi2/Panels/Computer/Assistants/IADisplays/ConfigPanelInputOutput.aspx?Path=" + Visi2Helper.UrlEncode(((UserControls_Config_ConfigRowListEntryControl)sender).HbNode.HouseBasePath) + "&BackAds=" + Visi2Helper.UrlEncode(selectedTabRedirect));
    }
    #endregion

    /// <summary>
    /// Saves each tab and row in turn through their own access objects.
    /// </summary>
    private void SaveClicked(object sender, EventArgs e)
    {
        ConfigTabCommon.Save();
        ConfigRowCustomParameters.Save();
        ConfigRowCustomParametersScreenSaver.Save();
        
        ConfigTabVisu.Save();
        ConfigTabPrg.Save();
        ConfigTabInterface.Save();
        ConfigTabFunctionDesc.Save();
    }
}
