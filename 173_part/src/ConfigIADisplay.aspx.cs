/*
 * Serves a configuration page for one display entry. At init it resolves the entry folder from the
 * query string under a fixed base folder and rejects any path outside that base with HTTP 400. It
 * then shares one HouseBaseAccess over that folder with every tab control and rebuilds the panel,
 * input and output lists on every request. Create buttons open companion pages in a new window,
 * edit clicks redirect with a return URL, and the master page's save event makes each tab persist
 * its settings.
 */
using System;
using System.IO;
using System.Linq;
using System.Web;
using System.Web.UI;

using InterfacesAndClasses;
using Visi2;

public partial class Panels_Computer_Assistants_IADisplays_ConfigIADisplay : Visi2PageBase
{
    #region Private properties

    /// <summary>
    /// Entry path relative to the display base folder, URL-decoded from the query string; it stays
    /// null when the parameter is missing or empty, so the base folder itself is used.
    /// </summary>
    private string m_buildingRelativePath;
    /// <summary>
    /// Built once per request in Page_Init and shared by the tabs, the list builders and the save
    /// and set handlers.
    /// </summary>
    private HouseBaseAccess m_hba;

    #endregion

    #region Protected methods

    /// <summary>
    /// Runs on postbacks too, so the dynamically loaded rows exist again before their edit and set
    /// click events are raised; the save handler is hooked here for the same reason.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        (Master as MasterPages_Config).SaveClicked += new EventHandler(OnSaveClicked);

        if (false == String.IsNullOrEmpty(Request.QueryString[QueryStringID.HouseBaseRelativePath]))
        {
            m_buildingRelativePath = Visi2Helper.UrlDecode(Request.QueryString[QueryStringID.HouseBaseRelativePath]);
        }
        // The base folder is the house base path joined with two folder names read from the string
        // resources.
        string displayBasePath = System.IO.Path.Combine(Visi2Helper.HouseBasePath,
            Strings.Resources.xmp0Z5mZSY(2186), Strings.Resources.xmp0Z5mZSY(2204));
        string displayPath = System.IO.Path.Combine(displayBasePath, m_buildingRelativePath ?? String.Empty);
        // With base C:\hb\d, the value ..\x resolves to C:\hb\x and is rejected; a rooted value
        // replaces the base in Path.Combine and passes only if it lies inside the base.
        if (false == IsInsideFolder(displayBasePath, displayPath))
        {
            throw new HttpException(400, "Bad Request");
        }
        m_hba = new HouseBaseAccess(displayPath);
        ConfigTabCommon.Hba = m_hba;
        ConfigTabDisplay.Title = Resources.ConfigResources.FormDisplayXTitle + " - "
            + HouseBaseHelper.GetDescriptionOrEntryName(m_hba);
        ConfigRowCustomParameters.HouseBaseAccess = m_hba;

        ConfigTabPanels.Title = Resources.ConfigResources.FormPanelsTitle + " - "
            + HouseBaseHelper.GetDescriptionOrEntryName(m_hba);
        ConfigRowAddInput.Visible = false;
        ConfigTabInputs.Title = Resources.ConfigResources.FormInputsTitle + " - "
            + HouseBaseHelper.GetDescriptionOrEntryName(m_hba);
        ConfigRowAddOutput.Visible = false;
        ConfigTabOutputs.Title = Resources.ConfigResources.FormOutputsTitle + " - "
            + HouseBaseHelper.GetDescriptionOrEntryName(m_hba);
        // Screen saver parameters use their own subfolder and access object, and the folder is
        // created on first visit; the tab title still uses the display entry's description.
        string screenSaverPath = Path.Combine(m_hba.HauseBasePath, Visi2.ConceptView.ConfigConstants.DirName_IADisplay_ScreenSaver);
        if (false == System.IO.Directory.Exists(screenSaverPath))
        {
            System.IO.Directory.CreateDirectory(screenSaverPath);
        }
        ConfigRowCustomParametersScreenSaver.HouseBaseAccess = new HouseBaseAccess(screenSaverPath);
        ConfigTabScreenSaver.Title = Resources.ConfigResources.FormScreenSaverTitle + " - "
            + HouseBaseHelper.GetDescriptionOrEntryName(m_hba);
        ConfigTabVisu.Hba = m_hba;
        ConfigTabPrg.Hba = m_hba;
        ConfigTabInterface.Hba = m_hba;
        ConfigTabFunctionDesc.Hba = m_hba;

        this.CreatePanelList();
        this.CreateInputList();
        this.CreateOutputList();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Compares fully resolved paths case-insensitively after trimming trailing separators, so
    /// C:\hb\d\ equals C:\hb\d. The separator appended before StartsWith stops a sibling such as
    /// C:\hb\dx from counting as inside C:\hb\d. Empty input resolves as the current directory.
    /// </summary>
    private static bool IsInsideFolder(string basePath, string path)
    {
        char[] separators = new char[] { Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar };
        string fullBase = Path.GetFullPath(String.IsNullOrEmpty(basePath) ? "." : basePath).TrimEnd(separators);
        string fullPath = Path.GetFullPath(String.IsNullOrEmpty(path) ? "." : path).TrimEnd(separators);
        return fullPath.Equals(fullBase, StringComparison.OrdinalIgnoreCase)
            || fullPath.StartsWith(fullBase + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase);
    }

    #region Panels

    /// <summary>
    /// Adds one row per panel subfolder, in the order GetSortedDirectories returns them. Only panel
    /// rows get a set handler, a preview and a delete button.
    /// </summary>
    private void CreatePanelList()
    {
        string basePath = Path.Combine(m_hba.HauseBasePath, Visi2.ConceptView.ConfigConstants.DirName_IADisplay_Panel);
        if (!Directory.Exists(basePath))
        {
            Directory.CreateDirectory(basePath);
        }
        foreach (InterfacesAndClasses.HouseBaseAccess hba in Visi2Helper.GetSortedDirectories(basePath))
        {
            UserControls_Config_ConfigRowListEntryControl listEntryControl = this.LoadListEntryControl(
                hba.HauseBasePath, ConfigTabPanels.UpdatePanel, "ConfigRowPanel");
            listEntryControl.SetClicked += new EventHandler(OnListPanelSetClicked);
            listEntryControl.ShowPreview = true;
            listEntryControl.ShowDelete = true;
            this.PlaceHolderPanels.Controls.Add(listEntryControl);
        }
    }

    /// <summary>
    /// A startup script opens the panel page in a new window, passing this entry's name and the
    /// client ID of ButtonRefreshPanels in the query string.
    /// </summary>
    protected void ButtonCreateNewPanelClicked(object sender, EventArgs e)
    {
        string uncodedQuery, script;
        uncodedQuery = "ConfigIAPanel.aspx?" + QueryStringID.HouseBaseRelativePath + "=" + Visi2Helper.UrlEncode(m_hba.EntryName)
            + "&" + QueryStringID.UpdatePanelControlID + "=" + ButtonRefreshPanels.ClientID + "";
        script = "window.open('" + uncodedQuery + "');";
        ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "OpenNewWindow", script, true);
    }

    protected void ButtonRefreshPanelsClicked(object sender, EventArgs e)
    {
        // do nothing
        // refreshing will recreate the control list 
    }

    #endregion

    #region Inputs

    /// <summary>
    /// Builds the list the same way as the panels, but for input subfolders, with no set handler
    /// and no delete button.
    /// </summary>
    private void CreateInputList()
    {
        string basePath = Path.Combine(m_hba.HauseBasePath, Visi2.ConceptView.ConfigConstants.DirName_IADisplay_Input);
        if (!Directory.Exists(basePath))
        {
            Directory.CreateDirectory(basePath);
        }
        foreach (InterfacesAndClasses.HouseBaseAccess hba in Visi2Helper.GetSortedDirectories(basePath))
        {
            UserControls_Config_ConfigRowListEntryControl listEntryControl = this.LoadListEntryControl(
                hba.HauseBasePath, ConfigTabInputs.UpdatePanel, "ConfigRowInput");
            listEntryControl.ShowDelete = false;
            this.PlaceHolderInputs.Controls.Add(listEntryControl);
        }
    }

    protected void ButtonCreateNewInputClicked(object sender, EventArgs e)
    {
        string uncodedQuery, script;
        uncodedQuery = "ConfigIAInput.aspx?" + QueryStringID.HouseBaseRelativePath + "=" + Visi2Helper.UrlEncode(m_hba.EntryName)
            + "&" + QueryStringID.UpdatePanelControlID + "=" + ButtonRefreshInputs.ClientID + "";
        script = "window.open('" + uncodedQuery + "');";
        ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "OpenNewWindow", script, true);
    }

    protected void ButtonRefreshInputsClicked(object sender, EventArgs e)
    {
        // do nothing
        // refreshing will recreate the control list 
    }

    #endregion

    #region Outputs

    /// <summary>
    /// Builds the list the same way as the inputs, but for output subfolders.
    /// </summary>
    private void CreateOutputList()
    {
        string basePath = Path.Combine(m_hba.HauseBasePath, Visi2.ConceptView.ConfigConstants.DirName_IADisplay_Output);
        if (!Directory.Exists(basePath))
        {
            Directory.CreateDirectory(basePath);
        }
        foreach (InterfacesAndClasses.HouseBaseAccess hba in Visi2Helper.GetSortedDirectories(basePath))
        {
            UserControls_Config_ConfigRowListEntryControl listEntryControl = this.LoadListEntryControl(
                hba.HauseBasePath, ConfigTabOutputs.UpdatePanel, "ConfigRowOutput");
            listEntryControl.ShowDelete = false;
            this.PlaceHolderOutputs.Controls.Add(listEntryControl);
        }
    }

    protected void ButtonCreateNewOutputClicked(object sender, EventArgs e)
    {
        string uncodedQuery, script;
        uncodedQuery = "ConfigIAOutput.aspx?" + QueryStringID.HouseBaseRelativePath + "=" + Visi2Helper.UrlEncode(m_hba.EntryName)
            + "&" + QueryStringID.UpdatePanelControlID + "=" + ButtonRefreshOutputs.ClientID + "";
        script = "window.open('" + uncodedQuery + "');";
        // This button has its own script key, while the panel and input buttons share one;
        // ScriptManager registers a given type and key only once per request.
        ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "OpenNewWindowOutput", script, true);
    }

    protected void ButtonRefreshOutputsClicked(object sender, EventArgs e)
    {
        // do nothing
        // refreshing will recreate the control list 
    }

    #endregion

    /// <summary>
    /// The ID is the prefix plus the folder name stripped of special characters.
    /// OnListEntryEditClicked tells panel, input and output rows apart only by that prefix.
    /// </summary>
    private UserControls_Config_ConfigRowListEntryControl LoadListEntryControl(string hbaPath, UpdatePanel parentUpdatePanel, string IdString)
    {
        UserControls_Config_ConfigRowListEntryControl c = (UserControls_Config_ConfigRowListEntryControl)this.LoadControl("../../../UserControls/Config/ConfigRowListEntryControl.ascx");
        c.ID = IdString + Visi2Helper.GetStringWithoutSpecialChars(Path.GetFileNameWithoutExtension(hbaPath));
        c.Hba = new InterfacesAndClasses.HouseBaseAccess(hbaPath);
        c.UpdatePanel = parentUpdatePanel;
        c.EditClicked += new EventHandler(OnListEntryEditClicked);
        return c;
    }

    /// <summary>
    /// Records the chosen panel by writing its entry name to the fiPanel entry of this display's
    /// folder.
    /// </summary>
    private void OnListPanelSetClicked(object sender, EventArgs e)
    {
        m_hba.WriteText(Visi2.ConceptView.ConfigConstants.fiPanel, ((UserControls_Config_ConfigRowListEntryControl)sender).Hba.EntryName);
    }

    /// <summary>
    /// Picks the page name from the sender ID, testing the panel, input and output prefixes in that
    /// order; an unmatched ID leaves the name empty.
    /// </summary>
    private void OnListEntryEditClicked(object sender, EventArgs e)
    {
        string htmlFile = "";
        if (((Control)sender).ID.Contains("ConfigRowPanel"))
        {
            htmlFile = "ConfigIAPanel.aspx";
        }
        else if (((Control)sender).ID.Contains("ConfigRowInput"))
        {
            htmlFile = "ConfigIAInput.aspx";
        }
        else if (((Control)sender).ID.Contains("ConfigRowOutput"))
        {
            htmlFile = "ConfigIAOutput.aspx";
        }
        // The current URL, with its UpdatePanelControlID value replaced by the page name, is
        // passed URL-encoded as ReturnURL after the resource string and the encoded row folder
        // path.
        string modifiedUrl = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl,
            QueryStringID.UpdatePanelControlID, htmlFile);
        Response.Redirect(Strings.Resources.xmp0Z5mZSY(3662) + Visi2Helper.UrlEncode(((UserControls_Config_ConfigRowListEntryControl)sender).Hba.HauseBasePath) + @"&ReturnURL=" + Visi2Helper.UrlEncode(modifiedUrl));
    }

    /// <summary>
    /// Raised by the config master page. Each control saves through the access object it received
    /// in Page_Init, and the screen saver parameters save through their subfolder's access object.
    /// </summary>
    private void OnSaveClicked(object sender, EventArgs e)
    {
        ConfigTabCommon.Save();
        ConfigRowCustomParameters.Save();
        ConfigRowCustomParametersScreenSaver.Save();
        ConfigTabVisu.Save();
        ConfigTabPrg.Save();
        ConfigTabInterface.Save();
        ConfigTabFunctionDesc.Save();
    }

    #endregion
}
