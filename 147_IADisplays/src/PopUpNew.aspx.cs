/*
 * Shows the popup that creates a new IA display entry under a display folder and a subtype
 * subfolder, both named in the query string. Page_Init reads the required parameters and rejects
 * paths outside the house base folder. It then checks the edit right and fills two list boxes:
 * matching templates and existing entries that can be duplicated. CustomValidation requires a new,
 * valid name and exactly one chosen source. ButtonSaveClicked copies that source into the new
 * folder and then closes the popup by clicking a button on the parent page.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Web.Profile;
using System.IO;
using InterfacesAndClasses;
using HouseBaseData;

    public partial class Panels_Computer_Assistants_IADisplays_PopUpNew : Visi2PageBase
    {

        //----------------------------------------------------------------------
        #region Private memebers

        private HouseBaseAccess _hbaIADisplay;
        private string _displayName = string.Empty;
        private string _subtype = string.Empty;

        #endregion
        //----------------------------------------------------------------------
        #region Event handling

        protected void Page_Init(object sender, EventArgs e)
        {
            //----------
            // Make sure that IADisplay is set
            if (!String.IsNullOrEmpty(Request.QueryString["iadisplay"]))
            {
                // The display folder is always placed under "Sensors\IADisplays" in the house
                // base, using the decoded "iadisplay" parameter.
                _hbaIADisplay = new HouseBaseAccess(System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "IADisplays", Visi2Helper.UrlDecode(Request.QueryString["iadisplay"])));
            }
            else
            {
                throw new ArgumentException(Resources.Resource.POPUP_NEW_QUERY_MISSING_IADISPLAY);
            }

            //----------
            // Make sure that DisplayName is set
            if (!String.IsNullOrEmpty(Request.QueryString["displayname"]))
            {
                _displayName = Visi2Helper.UrlDecode(Request.QueryString["displayname"]);
                LiteralTitle.Text = String.Format(Resources.Resource.POPUP_NEW_CREATE, _displayName);
            }
            else
            {
                throw new ArgumentException(Resources.Resource.POPUP_NEW_QUERY_MISSING_DISPLAYNAME);
            }

            //----------
            // Make sure that SubType is set
            if (!String.IsNullOrEmpty(Request.QueryString["subtype"]))
            {
                _subtype = Visi2Helper.UrlDecode(Request.QueryString["subtype"]);
            }
            else
            {
                throw new ArgumentException(Resources.Resource.POPUP_NEW_QUERY_MISSING_SUBTYPE);
            }

            // Both the display folder and its subtype subfolder are checked, because a subtype
            // such as ".." could escape even when the display folder is inside. This runs before
            // InitTypesAndDuplicates, which may create the subtype folder.
            if (!IsInHouseBase(_hbaIADisplay.HauseBasePath) || !IsInHouseBase(Path.Combine(_hbaIADisplay.HauseBasePath, _subtype)))
            {
                throw new ArgumentException("The path is outside of the house base folder.");
            }

            // Only users with the right can do changes in the settings
            SecurityHelper.CheckRight("SensorSettings_Edit");

            InitTypesAndDuplicates();
        }

        /// <summary>
        /// Uses the same containment test as the configuration page. The resolved path and the base
        /// each end with one separator, so a sibling folder that only shares the base's name as a
        /// prefix is rejected.
        /// </summary>
        private static bool IsInHouseBase(string path)
        {
            string houseBase = Visi2Helper.HouseBasePath ?? String.Empty;
            string basePath = Path.GetFullPath(String.IsNullOrEmpty(houseBase) ? "." : houseBase)
                .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
            string fullPath = Path.GetFullPath(Path.Combine(houseBase, path))
                .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
            return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase);
        }

        /// <summary>
        /// Gets the Types and the Duplicates from directory and fills the list box
        /// </summary>
        private void InitTypesAndDuplicates()
        {
            string mypath = Path.Combine(_hbaIADisplay.HauseBasePath, _subtype);

            // Creating a missing subtype folder lets GetDirectories below list an empty folder
            // instead of throwing.
            if (!Directory.Exists(mypath))
            {
                IOAccess.DirectoryCreate(mypath);
            }

            // The empty first entry stands for "nothing chosen", which CustomValidation uses to
            // require exactly one choice between the two lists.
            ListBoxTemplates.Items.Add(String.Empty);

            // Templates are filtered by a pattern built from the subtype and by the display's
            // "Type" value, which is empty when that value is missing.
            var templates = Visi2Helper.GetTemplatesByTemplateType("Sensors.IADisplays.%." + _subtype + ".", _hbaIADisplay.ReadText("Type", String.Empty));
            foreach (ListItem item in templates)
            {
                ListBoxTemplates.Items.Add(item);
            }

            ListBoxDuplicates.Items.Add(String.Empty);
            foreach (String dir in Directory.GetDirectories(mypath))
            {
                var hba = new HouseBaseAccess(dir);
                // The label shows the description and adds the entry name in brackets when the two
                // differ, so description "Kitchen" with entry "D1" gives "Kitchen (D1)". The item
                // value is the full folder path used as the copy source.
                var s = hba.GetDescOrEntryName();
                if (s != hba.EntryName)
                {
                    s += " (" + hba.EntryName + ")";
                }
                ListBoxDuplicates.Items.Add(new ListItem(s, dir));
            }

        }

        /// <summary>
        /// custom validation for creating a display
        /// </summary>
        protected void CustomValidation(Object sender, ServerValidateEventArgs e)
        {
            if (String.IsNullOrEmpty(TextBoxName.Text))
            {
                cusCustom.ErrorMessage = Resources.Resource.CONFIG_MSG_ERROR_INSERT_NAME;
                e.IsValid = false;
                return;
            }

            // Verify name
            if (Visi2Helper.HasStringSpecialChars(TextBoxName.Text))
            {
                cusCustom.ErrorMessage = Resources.Resource.CONFIG_MSG_ERROR_SYMBOL_INVALID;
                e.IsValid = false;
                return;
            }

            // The name goes through the same MakeCompatibleFileName call as the save destination,
            // so this test checks the exact folder that would be created.
            if (System.IO.Directory.Exists(System.IO.Path.Combine(_hbaIADisplay.HauseBasePath, _subtype, HelperFunctions.MakeCompatibleFileName(TextBoxName.Text))))
            {
                cusCustom.ErrorMessage = String.Format(Resources.Resource.POPUP_NEW_MSG_ERROR_DISPLAY_ALREADY_EXISTS, _displayName);
                e.IsValid = false;
                return;
            }

            // Either one has to be selected, not both!
            if (String.IsNullOrEmpty(ListBoxTemplates.SelectedValue) && String.IsNullOrEmpty(ListBoxDuplicates.SelectedValue))
            {
                cusCustom.ErrorMessage = Resources.Resource.POPUP_NEW_MSG_ERROR_PLEASE_CHOOSE_DUPLICATE_OR_TYPE;
                e.IsValid = false;
                return;
            }
            
            if (!String.IsNullOrEmpty(ListBoxTemplates.SelectedValue) && !String.IsNullOrEmpty(ListBoxDuplicates.SelectedValue))
            {
                cusCustom.ErrorMessage = Resources.Resource.POPUP_NEW_MSG_ERROR_PLEASE_CHOOSE_DUPLICATE_OR_TYPE_NOT_BOTH;
                e.IsValid = false;
                return;
            }
        }

        protected void ButtonSaveClicked(object sender, EventArgs e)
        {
            string source;
            if (!String.IsNullOrEmpty(ListBoxTemplates.SelectedValue))
            {
                // Template values are resolved against the template folder, while duplicate values
                // are already full folder paths.
                source = Path.Combine(Visi2Helper.TemplatePath, ListBoxTemplates.SelectedValue);
            }
            else
            {
                source = ListBoxDuplicates.SelectedValue;
            }

            string destination = Path.Combine(_hbaIADisplay.HauseBasePath, _subtype, HelperFunctions.MakeCompatibleFileName(TextBoxName.Text));
            var hba = new HouseBaseAccess(destination);

            // After Validation was successful
            if (Page.IsValid)
            {
                try
                {
                    Visi2Helper.InstantiateFromTemplate(source, destination, TextBoxDescription.Text);

                    // JavaScriptStringEncode keeps the PostBackId value inside the quoted string
                    // literal. When no element with that id exists on the parent page, the click
                    // is skipped and only the popup is hidden.
                    string redirectScript = "parent.hidePopUp(); var btn = window.parent.document.getElementById('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["PostBackId"]) + "'); if (btn) btn.click();";
                    ScriptManager.RegisterStartupScript(Page, GetType(), string.Empty, redirectScript, true);
                }
                catch (Exception ex)
                {
                    // A failed copy removes the partly created folder, together with its contents.
                    // The error is then thrown again, wrapped in a localized message.
                    IOAccess.DirectoryDelete(destination, true);
                    throw new Exception(Resources.Resource.CONFIG_MSG_ERROR_ON_CREATE, ex);
                }
            }
        }
        #endregion

    }
