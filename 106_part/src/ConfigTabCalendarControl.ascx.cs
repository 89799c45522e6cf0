    /*
     * Edits one calendar entry held by HouseBase: its description, an optional import source
     * (format, interval, path) and the calendar rows kept in the file EntriesCSV.Std in the
     * entry's folder. Page_Init hides or removes controls according to the user's rights and fills
     * the import fields. Page_Load then rebuilds one child entry control per stored CSV row,
     * followed by any blank rows the user added. Dynamic controls are recreated on every request,
     * so ViewState carries the read-only flag, the number of added rows and a comma-joined list of
     * deleted control IDs, and each rebuild skips those IDs.
     */
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Security;

    using InterfacesAndClasses;


    /// <summary>
    /// Configuration of Calendar Assistant
    /// </summary>


    public partial class Panels_Computer_Assistants_Calendar_ConfigTabCalendarControl : System.Web.UI.UserControl
    {

        /// <summary>
        /// Format value for the standard CSV import; the stored entries file name, EntriesCSV.Std,
        /// ends with the same text.
        /// </summary>
        public const string IMPORT_TYPE_CSV_STD = "CSV.Std";


        /// <summary>
        /// House Base Access for current house or device
        /// </summary>
        public HouseBaseAccess HouseBase { get; set; }


        /// <summary>
        /// Built in Page_Init from the current Request; the other helper calls here go through
        /// static Visi2Helper members.
        /// </summary>
        private Visi2Helper helper;


        #region PageEvents


        protected void Page_Init(object sender, EventArgs e)
        {
            // HouseBase must be assigned before Page_Init runs, otherwise reading EntryName throws
            // a NullReferenceException.
            ConfigTab.Tab = HouseBase.EntryName;
            ConfigTab.Title = "Calendar Entry: " + HouseBase.EntryName;

            helper = new Visi2Helper(Request);

            // Users without the owner right lose the rename button from the control tree and get
            // read-only fields; Save also returns early for them.
            if (!SecurityHelper.HasRight(SecurityHelper.RIGHT_OWN, HouseBase.EntryName))
            {
                DivButtonRenameNode.Parent.Controls.Remove(DivButtonRenameNode);
                ConfigTab.HideSaveButton = true;
                TextBoxDescription.ReadOnly = true;
                ListBoxImportFrom.Enabled = false;
                TextBoxImportInterval.ReadOnly = true;
                TextBoxImportPath.ReadOnly = true;
            }


            // The delete-calendar row and the import row are removed from the tree for non-admins,
            // so their events and values never exist for those users.
            if (!SecurityHelper.HasRight(SecurityHelper.RIGHT_ADMIN))
            {
                ConfigRowDeleteCalendar.Parent.Controls.Remove(ConfigRowDeleteCalendar);
            }


            if (!SecurityHelper.HasRight(SecurityHelper.RIGHT_ADMIN))
            {
                ConfigRowImport.Parent.Controls.Remove(ConfigRowImport);
            }
            else {
                // The stored source is selected only when it matches a list item; otherwise the
                // list keeps its default selection.
                string importFrom = HouseBase.ReadText("ImportFrom", string.Empty);
                if (ListBoxImportFrom.Items.FindByValue(importFrom) != null)
                {
                    ListBoxImportFrom.SelectedValue = importFrom;
                }
                // An interval that was never saved shows as "10", the same default Save applies.
                TextBoxImportInterval.Text = HouseBase.ReadText("ImportInterval", "10");
                TextBoxImportPath.Text = HouseBase.ReadText("ImportPath", string.Empty);

                ((UserControls_Button)ButtonShowImportSettings).OnClientClick =
                    "$('#" + DivImportSettings.ClientID + "').toggle(); return false;";

                // Calling the handler directly sets panel visibility and clears the read-only
                // flag; the silent import that follows sets it again only if the path names an
                // existing file.
                ListBoxImportFromChanged(ListBoxImportFrom, EventArgs.Empty);
                ProcessCsvFile(true);
            }

            LiteralNodeName.Text = HouseBase.EntryName;
            TextBoxDescription.Text = HouseBase.ReadText("Description", string.Empty);
        }


        protected void Page_Load(object sender, EventArgs e)
        {
            // File rows are loaded before the added blank rows, so rows from the file always come
            // first in the list.
            LoadFromFile();
            LoadAdditionalControls();
        }


        private void UpdateOnlineStates()
        {
            // The header, the "none" notice and the delete-all button depend only on whether the
            // placeholder currently has children.
            DivEntriesHeader.Attributes["style"] = PlaceHolderEntries.Controls.Count == 0 ? "display:none" : string.Empty;

            DivEntriesNone.Attributes["style"] = PlaceHolderEntries.Controls.Count == 0 ? string.Empty : "display:none";

            ButtonDeleteAllEntries.GetImageButton().Attributes["style"] = PlaceHolderEntries.Controls.Count == 0 ? "display:none" : string.Empty;
        }


        #endregion


        /// <summary>
        /// Save configuration of current entry
        /// </summary>
        public void Save()
        {
            if (!SecurityHelper.HasRight(SecurityHelper.RIGHT_OWN, HouseBase.EntryName))
            {
                return;
            }

            HouseBase.WriteText("Description", TextBoxDescription.Text);

            // Import settings are written only when an import is active and the user is an admin.
            // TryParse yields 0 on failure, so "abc" and "-5" both become 10, while "15" is kept.
            if (ViewStateReadOnly && SecurityHelper.HasRight(SecurityHelper.RIGHT_ADMIN))
            {
                HouseBase.WriteOrDeleteText("ImportFrom", ListBoxImportFrom.SelectedValue);

                int importInterval;
                int.TryParse(TextBoxImportInterval.Text, out importInterval);
                if (importInterval <= 0)
                {
                    importInterval = 10;
                }
                TextBoxImportInterval.Text = "" + importInterval;
                HouseBase.WriteText("ImportInterval", TextBoxImportInterval.Text);
                HouseBase.WriteOrDeleteText("ImportPath", TextBoxImportPath.Text);
            }
            else
            {
                // Otherwise the import settings are cleared and the visible rows are saved
                // instead. Rows with an empty CsvRow are skipped, so rows "a", "" and "b" are
                // stored as "a", NewLine, "b", NewLine.
                ListBoxImportFrom.SelectedIndex = 0;
                HouseBase.DeleteText("ImportFrom");
                TextBoxImportInterval.Text = "10";
                HouseBase.DeleteText("ImportInterval");
                TextBoxImportPath.Text = string.Empty;
                HouseBase.DeleteText("ImportPath");

                string csvRows = string.Empty;
                // The cast assumes every child of the placeholder is an entry control; any other
                // control would throw an InvalidCastException.
                foreach (Panels_Computer_Assistants_Calendar_CalendarEntryControl control in PlaceHolderEntries.Controls)
                {
                    if (!string.IsNullOrEmpty(control.CsvRow))
                    {
                        csvRows = csvRows + control.CsvRow + Environment.NewLine;
                    }
                }
                // Uses the same name that LoadFromFile reads from the entry folder on the next
                // request.
                HouseBase.WriteText("EntriesCSV.Std", csvRows);
            }
        }



        /// <summary>
        /// Delete this node
        /// </summary>
        protected void ButtonDeleteCalendarClicked(object sender, EventArgs e)
        {
            try
            {
                // Recursively removes the whole entry folder, then reloads the same URL.
                Directory.Delete(HouseBase.HauseBasePath, true);
                Response.Redirect(Request.RawUrl);
            }
            catch
            {
                // Any exception in the block above only shows a browser alert; the page itself
                // stays as it is.
                ScriptManager.RegisterStartupScript(Page, GetType(), "Scripterror", "alert('The calendar could not be deleted.');", true);
            }
        }


        protected void ListBoxImportFromChanged(object sender, EventArgs e)
        {
            // Index 0 means no import source, so the path is cleared.
            if (ListBoxImportFrom.SelectedIndex == 0)
            {
                TextBoxImportPath.Text = string.Empty;
            }

            // Changing the source unlocks the entries; the setter also resets the import info
            // text.
            ViewStateReadOnly = false;

            DivImportPath.Attributes["style"] = ListBoxImportFrom.SelectedIndex > 0 ? string.Empty : "display:none";
            // The settings panel opens automatically only on postbacks and only when a source is
            // chosen.
            DivImportSettings.Attributes["style"] = ListBoxImportFrom.SelectedIndex > 0 && IsPostBack ? string.Empty : "display:none";

            DivNewEntry.Attributes["style"] = ViewStateReadOnly ? "display:none" : "display:block";
        }


        protected void ButtonRenameNodeClicked(object sender, EventArgs e)
        {
            // The node name is URL-encoded and opened in a non-closable colorbox dialog of the
            // parent window.
            string url = "Rename.aspx?Node=" + Visi2Helper.UrlEncode(HouseBase.EntryName);
            string script = "window.parent.$.colorbox({" +
                "href:'" + url + "'," +
                "height:'420'," +
                "innerWidth:'610'," +
                "overlayClose:false,escKey:false});";
            System.Web.UI.ScriptManager.RegisterStartupScript(Page, Page.GetType(),
                "ShowRenameNodeDialog", script, true);
        }


        protected void ImportPathChanged(object sender, EventArgs e)
        {
            // Editing the path counts as leaving the imported state, so the entries become
            // editable again.
            ViewStateReadOnly = false;
        }


        protected void ImportClicked(object sender, EventArgs e)
        {
            // Resets the read-only state first, then imports with alerts enabled.
            ListBoxImportFromChanged(ListBoxImportFrom, EventArgs.Empty);
            ProcessCsvFile(false);
        }


        /// <summary>
        /// When keepEmpty is true, as on Page_Init, every alert is suppressed.
        /// </summary>
        private void ProcessCsvFile(bool keepEmpty = false)
        {
            string importPath = TextBoxImportPath.Text;
            if (string.IsNullOrEmpty(importPath.Trim()))
            {
                if (!keepEmpty)
                {
                    ScriptManager.RegisterStartupScript(Page, Page.GetType(),
                        "ShowErrorEmptyPath", "alert('Import path must not be empty.');", true);
                }
            }
            else
            {
                // A missing file returns before the list is cleared, so the rows already shown
                // stay in place.
                if (!File.Exists(importPath))
                {
                    if (!keepEmpty)
                    {
                        ScriptManager.RegisterStartupScript(Page, Page.GetType(),
                            "ShowErrorFileNotExist",
                            "alert('Calendar file does not exist.\\n" + Visi2Helper.HtmlEncode(importPath.Replace(@"\", @"\\")) + "');", true);
                    }
                    return;
                }

                HouseBase.DeleteText("EntriesCSV.Std");

                // The source file overwrites the stored entries file; later edits go to the copy,
                // not to the source.
                File.Copy(importPath, Path.Combine(HouseBase.HauseBasePath, "EntriesCSV.Std"), true);

                // Once the import succeeds, the entries are locked and LoadFromFile hides the
                // new-entry area.
                ViewStateReadOnly = true;
                DivImportInfo.InnerText = "Successfully updated calendar with the new source."
                    + " Format <" + ListBoxImportFrom.SelectedItem.Text + ">,"
                    + " Path <" + TextBoxImportPath.Text + ">";
                DivImportSettings.Attributes["style"] = "display:none";

                if (!keepEmpty)
                {
                    ScriptManager.RegisterStartupScript(Page, Page.GetType(),
                        "ShowImportSuccess",
                        "alert('Successfully updated calendar with \\n" + Visi2Helper.HtmlEncode(importPath.Replace(@"\", @"\\")) + "');", true);
                }
            }

            // Also reached with an empty path: the blank added rows are discarded and their
            // counter is reset before the list is rebuilt from the file.
            PlaceHolderEntries.Controls.Clear();
            NumberOfControls = 0;

            LoadFromFile();
        }


        private void LoadFromFile()
        {
            // Clearing first avoids duplicate IDs when this runs again on the same request after
            // ProcessCsvFile.
            PlaceHolderEntries.Controls.Clear();
            LabelErrorEntries.Text = string.Empty;

            string importPath = Path.Combine(HouseBase.HauseBasePath, "EntriesCSV.Std");
            // Without a stored file, the method returns before setting the new-entry visibility
            // and the placeholder states.
            if (!File.Exists(importPath))
            {
                return;
            }

            List<string> wrongPaths = new List<string>();

            int entryCounter = 0;
            foreach (string csvRow in File.ReadAllLines(importPath))
            {
                // IDs follow row position, and the counter advances even for skipped rows. With
                // three rows and CalendarEntry1 deleted, it builds CalendarEntry0 and
                // CalendarEntry2.
                string id = "CalendarEntry" + (entryCounter++);
                if (DeletedControlIds(id)) { continue; }

                Panels_Computer_Assistants_Calendar_CalendarEntryControl entryControl =
                    (Panels_Computer_Assistants_Calendar_CalendarEntryControl)this.LoadControl("~/app/Panels/Computer/Assistants/Calendar/CalendarEntryControl.ascx");
                entryControl.CsvRow = csvRow;
                entryControl.ReadOnly = ViewStateReadOnly;
                entryControl.ID = id;
                entryControl.DeleteClicked += OnDeleteClicked;

                PlaceHolderEntries.Controls.Add(entryControl);

                // The third field of each row is checked against the Functions folder; a missing
                // path is listed only once.
                string wrongPath = GetWrongPath(csvRow);
                if (!string.IsNullOrEmpty(wrongPath) && !PathExists(wrongPath) && !wrongPaths.Contains(wrongPath))
                {
                    wrongPaths.Add(wrongPath);
                }
            }

            if (wrongPaths.Count > 0)
            {
                string errors = "Following paths do not exist:<p class=\"vixSpace\"></p>";
                foreach (string wrongPath in wrongPaths)
                {
                    // Each path is HTML-encoded because the label renders raw markup.
                    errors = errors + "<p>" + Visi2Helper.HtmlEncode(wrongPath) + "</p>";
                }
                LabelErrorEntries.Text = errors;
            }

            DivNewEntry.Attributes["style"] = ViewStateReadOnly ? "display:none" : "display:block";
            UpdateOnlineStates();
        }


        private string GetWrongPath(string csvRow)
        {
            // Splits on commas and takes the third field: "a,b,c,d" gives "c", while "a,b" gives
            // an empty string.
            string[] args = csvRow.Split(','.ToString().ToCharArray());
            return args.Length > 2 ? args[2] : string.Empty;
        }


        private bool PathExists(string minutelyFullPath)
        {
            if (!string.IsNullOrEmpty(minutelyFullPath))
            {
                // Resolves the path under Devices/Global/Functions inside the shared house base
                // folder, not under this entry's folder.
                string fullPath = Path.Combine(Visi2Helper.HouseBasePath, "Devices", "Global", "Functions", minutelyFullPath);
                if (Directory.Exists(fullPath))
                {
                    return true;
                }
            }
            return false;
        }


        #region NewControls


        /// <summary>
        /// Recreates the blank rows added on earlier requests with the IDs CalendarNewEntry0 to
        /// N-1, so their posted values and delete events bind again.
        /// </summary>
        private void LoadAdditionalControls()
        {
            int amount = NumberOfControls;
            for (int i = 0; i < amount; ++i)
            {
                string id = "CalendarNewEntry" + i;
                if (DeletedControlIds(id)) { continue; }

                Panels_Computer_Assistants_Calendar_CalendarEntryControl entryControl =
                    (Panels_Computer_Assistants_Calendar_CalendarEntryControl)this.LoadControl("~/app/Panels/Computer/Assistants/Calendar/CalendarEntryControl.ascx");
                entryControl.CsvRow = string.Empty;
                entryControl.ReadOnly = ViewStateReadOnly;
                entryControl.ID = id;
                entryControl.DeleteClicked += OnDeleteClicked;

                PlaceHolderEntries.Controls.Add(entryControl);
            }
            UpdateReadOnlyState();
            UpdateOnlineStates();
        }


        protected void NewEntryClicked(object sender, EventArgs e)
        {
            Panels_Computer_Assistants_Calendar_CalendarEntryControl entryControl =
                   (Panels_Computer_Assistants_Calendar_CalendarEntryControl)this.LoadControl("~/app/Panels/Computer/Assistants/Calendar/CalendarEntryControl.ascx");
            entryControl.CsvRow = string.Empty;
            entryControl.ReadOnly = ViewStateReadOnly;
            // The ID uses the count before it is incremented: with two rows already added, this
            // one becomes CalendarNewEntry2, which matches what LoadAdditionalControls will
            // recreate on the next request.
            entryControl.ID = "CalendarNewEntry" + NumberOfControls;
            entryControl.DeleteClicked += OnDeleteClicked;

            PlaceHolderEntries.Controls.Add(entryControl);

            NumberOfControls += 1;
            UpdateOnlineStates();
        }


        private bool ViewStateReadOnly
        {
            // A flag that was never set reads as false, so the entries start out editable.
            get { return ViewState["ViewStateReadOnly"] != null && (bool)ViewState["ViewStateReadOnly"]; }
            set
            {
                ViewState["ViewStateReadOnly"] = value;
                // The setter pushes the new state to the child controls that already exist.
                UpdateReadOnlyState();
                if (!value)
                {
                    DivImportInfo.InnerText = "No calendar source imported.";
                }
            }
        }


        private void UpdateReadOnlyState()
        {
            foreach (Panels_Computer_Assistants_Calendar_CalendarEntryControl control in PlaceHolderEntries.Controls)
            {
                control.ReadOnly = ViewStateReadOnly;
            }
            // Path errors are cleared whenever the entries are editable.
            if (!ViewStateReadOnly) { LabelErrorEntries.Text = string.Empty; }
        }


        /// <summary>
        /// Called when Delete Button is clicked
        /// </summary>
        private void OnDeleteClicked(object sender, EventArgs e)
        {
            Panels_Computer_Assistants_Calendar_CalendarEntryControl entryControl = (Panels_Computer_Assistants_Calendar_CalendarEntryControl)sender;
            // Records the ID so that rebuilds on later requests skip it, then removes it from the
            // current tree.
            AddDeletedControlId(entryControl.ID);

            foreach (Panels_Computer_Assistants_Calendar_CalendarEntryControl control in PlaceHolderEntries.Controls)
            {
                if (control.ID == entryControl.ID)
                {
                    PlaceHolderEntries.Controls.Remove(control);
                    // The break is required, because continuing a foreach after removing from its
                    // collection would throw.
                    break;
                }
            }
            UpdateOnlineStates();
        }


        protected void DeleteAllEntriesClicked(object sender, EventArgs e)
        {
            // Every current child ID is recorded, so the file rows and the added rows both stay
            // hidden on later requests.
            foreach (Panels_Computer_Assistants_Calendar_CalendarEntryControl control in PlaceHolderEntries.Controls)
            {
                AddDeletedControlId(control.ID);
            }
            PlaceHolderEntries.Controls.Clear();
            UpdateOnlineStates();
        }


        private void AddDeletedControlId(string id)
        {
            if (ViewState["DeletedIds"] == null)
            {
                ViewState["DeletedIds"] = string.Empty;
            }
            string deletedIds = (string)ViewState["DeletedIds"];
            // IDs are appended with a leading comma, for example
            // ",CalendarEntry1,CalendarNewEntry0", and DeletedControlIds splits on that comma.
            deletedIds += "," + id;
            ViewState["DeletedIds"] = deletedIds;
        }


        private bool DeletedControlIds(string id)
        {
            if (ViewState["DeletedIds"] == null)
            {
                ViewState["DeletedIds"] = string.Empty;
            }
            // Matching is exact per element, so "CalendarEntry1" does not match a stored
            // "CalendarEntry10".
            var array = ((string)ViewState["DeletedIds"]).Split(','.ToString().ToCharArray());
            foreach (string t in array)
            {
                if (t == id) { return true; }
            }
            return false;
        }


        /// <summary>
        /// Counts the blank rows added through NewEntryClicked, including deleted ones, so IDs
        /// never shift. ProcessCsvFile resets it to 0.
        /// </summary>
        protected int NumberOfControls
        {
            get
            {
                if (ViewState["NumberOfControls"] == null)
                {
                    ViewState["NumberOfControls"] = 0;
                }
                return (int)ViewState["NumberOfControls"];
            }
            set { ViewState["NumberOfControls"] = value; }
        }

        #endregion
    }
