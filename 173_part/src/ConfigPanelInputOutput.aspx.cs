/*
 * Builds an admin configuration page for the folder named by the entryPath query string, and
 * rejects any path that resolves outside the house base folder. Page_Init loads that folder's
 * description and custom parameters, then adds one tab per subfolder. Each tab holds its own
 * custom-parameters control bound to that subfolder. The tabs are rebuilt during Init on every
 * request, so they exist again when the master page raises its save event. Save_Clicked then
 * writes the description and calls Save on the page's parameter row and on every parameter control
 * found in the tabs.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;
using Visi2Net;

public partial class Panels_Computer_Assistants_IADisplays_ConfigPanelInputOutput : Visi2PageBase
{
    #region Private members

    /// <summary>
    /// Access object for the folder being configured; set in Page_Init and used again by
    /// Save_Clicked.
    /// </summary>
    private InterfacesAndClasses.HouseBaseAccess _dataNode;

    #endregion

    #region Events

    protected void Page_Init(object sender, EventArgs e)
    {
        // Subscribing in Init on every request is what lets the master page's save button reach
        // Save_Clicked on a postback.
        Master.SaveClicked += new EventHandler(Save_Clicked);

        if (!String.IsNullOrEmpty(Request.QueryString["entryPath"]))
        {
            // Here entryPath is used as the folder path as it stands, with nothing prefixed,
            // before the containment check.
            _dataNode = new InterfacesAndClasses.HouseBaseAccess(Request.QueryString["entryPath"]);

            if (!IsInsideFolder(_dataNode.HauseBasePath, Visi2Helper.HouseBasePath))
            {
                throw new ArgumentException(@"entryPath is not valid.");
            }
        }
        else
        {
            throw new ArgumentException(@"entryPath is missed.");
        }

        DirectoryInfo di = new DirectoryInfo(_dataNode.HauseBasePath);

        // Drops the last character of the parent folder's name for the title, e.g. a parent named
        // "Screens" gives "Screen".
        string grandpaName = di.Parent.Name.Substring(0, di.Parent.Name.Length - 1);
        string grandGrandpaName = di.Parent.Parent.Name;

        ConfigTabGeneral.Title = @grandpaName + @" | " + this._dataNode.GetDescriptionOrEntryName();
        ConfigTabGeneral.Subtitle = @"IA Displays | " + grandGrandpaName;

        TextBoxDescription.Text = _dataNode.ReadText(@"Configuration/Text/Description", String.Empty);
        ConfigRowCustomParameters.HouseBaseAccess = _dataNode;
        CreateTabs(grandpaName, grandGrandpaName);
    }

    private void CreateTabs(String grandpaName, String grandGrandpaName)
    {
        int i = 0;

        foreach (String directoryPath in Directory.GetDirectories(_dataNode.HauseBasePath))
        {
            // CreateTabs runs from Page_Init, so these dynamically loaded tabs are in the control
            // tree before Save_Clicked walks PlaceHolderTabs.
            UserControls_Config_ConfigTabControl configTabControl = CreateTab(directoryPath, i++, grandpaName, grandGrandpaName);
            PlaceHolderTabs.Controls.Add(configTabControl);
        }
    }

    private UserControls_Config_ConfigTabControl CreateTab(String rootPath, int index, String grandpaName, String grandGrandpaName)
    {
        UserControls_Config_ConfigTabControl configTabControl = (UserControls_Config_ConfigTabControl)this.LoadControl(@"~/UserControls/Config/ConfigTabControl.ascx");
        configTabControl.Tab = Path.GetFileName(rootPath);
        configTabControl.Title = @grandpaName + @" | " + grandpaName;
        configTabControl.Subtitle = @"IA Displays | " + "Channel" + grandGrandpaName;

        UserControls_Config_ConfigRowCustomParametersControl customParameters = (UserControls_Config_ConfigRowCustomParametersControl)this.LoadControl(@"~/UserControls/Config/ConfigRowCustomParametersControl.ascx");
        // Each tab's parameter control is bound to the subfolder itself, so saving it writes that
        // subfolder's own settings.
        customParameters.ShowInfoIfNoCustomParamsExist = true;
        customParameters.HouseBaseAccess = new InterfacesAndClasses.HouseBaseAccess(rootPath);

        configTabControl.FindControl(@"columnRightPlaceHolder").Controls.Add(customParameters);

        return configTabControl;
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Resolves both paths with GetFullPath, trims trailing separators and appends exactly one,
    /// then compares prefixes ignoring case; e.g. base "C:\HB" becomes "C:\HB\", so
    /// "C:\HB\a\..\..\X" resolves to "C:\X\" and fails, and "C:\HBX" cannot match either; an empty
    /// base means the current directory.
    /// </summary>
    private static bool IsInsideFolder(String path, String baseFolder)
    {
        char[] separators = new char[] { Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar };
        String basePath = Path.GetFullPath(String.IsNullOrEmpty(baseFolder) ? "." : baseFolder).TrimEnd(separators) + Path.DirectorySeparatorChar;
        String fullPath = Path.GetFullPath(path).TrimEnd(separators) + Path.DirectorySeparatorChar;
        return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase);
    }

    private void Save_Clicked(object sender, EventArgs e)
    {
        _dataNode.WriteText(@"Configuration/Text/Description", TextBoxDescription.Text);
        ConfigRowCustomParameters.Save();

        // Every child of PlaceHolderTabs is cast to the tab control, which holds because
        // CreateTabs adds nothing else there.
        foreach (UserControls_Config_ConfigTabControl configTabControl in PlaceHolderTabs.Controls)
        {
            foreach (Control control in configTabControl.FindControl(@"columnRightPlaceHolder").Controls)
            {
                if (control is UserControls_Config_ConfigRowCustomParametersControl)
                {
                    ((UserControls_Config_ConfigRowCustomParametersControl)control).Save();
                }
            }
        }
    }

    #endregion


}
