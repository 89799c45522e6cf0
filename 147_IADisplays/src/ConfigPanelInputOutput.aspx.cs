/*
 * Serves the configuration page for one IA display entry, whose folder comes from the "Path" query
 * string and must resolve inside the house base folder. Page_Init checks that path and opens it
 * with a HouseBaseAccess kept in _hba. It derives two labels from the parent and grandparent
 * folder names, fills the general tab and builds one extra tab for each subfolder. When the master
 * page's save button is clicked, SaveClicked writes the description and then saves the custom
 * parameters of the general tab and of every built tab.
 */
using System;
using System.IO;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.Profile;
using InterfacesAndClasses;
using HouseBaseData;

    public partial class Panels_Computer_Assistants_IADisplays_ConfigPanelInputOutput : Visi2PageBase
    {
        //----------------------------------------------------------------------
        #region Private members
        HouseBaseAccess _hba;
        #endregion
        //----------------------------------------------------------------------
        #region Event handling
        protected void Page_Init(object sender, EventArgs e)
        {    
            // Subscribing during Init, before postback events are raised, lets the master page's
            // save click reach SaveClicked on the same request.
            Master.SaveClicked += new EventHandler(SaveClicked);

            //----------
            // Make sure that Path is set
            if (!String.IsNullOrEmpty(Request.QueryString["Path"]))
            {
                // A path that resolves outside the house base folder stops the page before any
                // file is read.
                if (!IsInHouseBase(Request.QueryString["Path"]))
                {
                    throw new ArgumentException("The path is outside of the house base folder.", "Path");
                }
                _hba = new HouseBaseAccess(Request.QueryString["Path"]);
            }
            else
            {
                throw new ArgumentException(Resources.Resource.MSG_ERROR_QUERY_MISSING_PATH);
            }

            //----------
            // Get information about type and display

            DirectoryInfo diPowerMeter = new DirectoryInfo(_hba.HauseBasePath);

            // The parent folder name minus its last character becomes the type label, so a parent
            // folder "Inputs" yields "Input".
            string packageFolder = diPowerMeter.Parent.Name;
            string type = packageFolder.Substring(0, packageFolder.Length - 1);
            // The grandparent folder name is shown as the display type in every tab subtitle.
            string iaDisplayType = diPowerMeter.Parent.Parent.Name;

            //----------
            // General Settings

            ConfigTabGeneral.Title = String.Format(Resources.Resource.CONFIG_PANEL_INPUT_OUTPUT_SETTINGS_FOR, type, HouseBaseHelper.GetDescriptionOrEntryName(_hba));
            ConfigTabGeneral.Subtitle = String.Format(Resources.Resource.CONFIG_PANEL_INPUT_OUTPUT_DISPLAY, iaDisplayType);

            // Description
            TextBoxDescription.Text = _hba.ReadText("Description", string.Empty);

            // Custom Parameters
            ConfigRowCustomParameters.HouseBaseAccess = _hba;

            //----------
            // Init Config Tabs

            InitTabs(type, iaDisplayType);
        }

        /// <summary>
        /// Returns true when the path, resolved against the house base folder, lies inside it.
        /// Path.Combine returns a rooted path unchanged, so absolute paths are checked as given.
        /// Both sides end with exactly one separator, so base "C:\hb" accepts "C:\hb\x" but rejects
        /// "C:\hbx" and "C:\hb\..\x", which resolves to "C:\x\".
        /// </summary>
        private static bool IsInHouseBase(string path)
        {
            string houseBase = Visi2Helper.HouseBasePath ?? String.Empty;
            // An empty house base falls back to the process's current directory as the base.
            string basePath = Path.GetFullPath(String.IsNullOrEmpty(houseBase) ? "." : houseBase)
                .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
            string fullPath = Path.GetFullPath(Path.Combine(houseBase, path))
                .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
            return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase);
        }

        /// <summary>
        /// Runs from Page_Init on every request so that the dynamic tabs exist again on postback,
        /// where SaveClicked looks for them.
        /// </summary>
        private void InitTabs(string type, string iaDisplayType)
        {
            int i = 0;
            UserControls_Config_ConfigTabControl ctrl;

            //----------
            // Only take directories (e.g. do not take scripts)
            foreach (string dir in System.IO.Directory.GetDirectories(_hba.HauseBasePath))
            {
                // The index increments once per subfolder, so tabs are numbered 0, 1, 2 in the
                // order GetDirectories returns them.
                ctrl = InitTab(dir, i++, type, iaDisplayType);
                PlaceHolderTabs.Controls.Add(ctrl);
            }
        }

        /// <summary>
        /// Initiates the tabs for the different fields. this could be outsourced to a control, too.
        /// </summary>
        /// <param name="dir"></param>
        /// <param name="index"></param>
        /// <param name="type"></param>
        /// <param name="iaDisplayType"></param>
        private UserControls_Config_ConfigTabControl InitTab(string dir, int index, string type, string iaDisplayType)
        {
            //----------
            UserControls_Config_ConfigTabControl tabctrl = (UserControls_Config_ConfigTabControl)LoadControl("~/UserControls/Config/ConfigTabControl.ascx");
            // The subfolder name identifies the tab and also appears in its title in place of the
            // entry description.
            tabctrl.Tab = Path.GetFileName(dir);
            tabctrl.Title = String.Format(Resources.Resource.CONFIG_PANEL_INPUT_OUTPUT_SETTINGS_FOR, type, Path.GetFileName(dir));
            tabctrl.Subtitle = String.Format(Resources.Resource.CONFIG_PANEL_INPUT_OUTPUT_DISPLAY, iaDisplayType);

            // Make sure to show at least information about the "custom parameters" tab
            UserControls_Config_ConfigRowCustomParametersControl ctrlCustomParameters = (UserControls_Config_ConfigRowCustomParametersControl)LoadControl("~/UserControls/Config/ConfigRowCustomParametersControl.ascx");
            ctrlCustomParameters.ShowInfoIfNoCustomParamsExist = true;
            // Each tab's custom parameter control reads and writes the subfolder's own data, not
            // the data of the page's entry.
            ctrlCustomParameters.HouseBaseAccess = new HouseBaseAccess(dir);

            //----------
            tabctrl.FindControl("placeHolderContent").Controls.Add(ctrlCustomParameters);

            return tabctrl;
        }


        protected void Page_Load(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Event raised when data is saved
        /// </summary>
        void SaveClicked(object sender, EventArgs e)
        {

            //----------
            // Description
            _hba.WriteText("Description", TextBoxDescription.Text);

            //----------
            // Save custom parameters
            ConfigRowCustomParameters.Save();


            //----------
            // Tabs

            foreach (UserControls_Config_ConfigTabControl ctrlTab in PlaceHolderTabs.Controls)
            {

                // Every child of PlaceHolderTabs is a tab control added by InitTabs, so the cast
                // in the outer loop holds for them.
                foreach (Control ctrlTabContent in ctrlTab.FindControl("placeHolderContent").Controls)
                {

                    // Only custom parameter controls are saved, and any other content in a tab is
                    // skipped.
                    if (ctrlTabContent is UserControls_Config_ConfigRowCustomParametersControl)
                    {
                        ((UserControls_Config_ConfigRowCustomParametersControl)ctrlTabContent).Save();
                        continue;
                    }

                }
            }
       }
        #endregion
    }
