/*
 * Edits one calendar reached through the Hba property: its description, optional import settings
 * and a list of entry rows kept as CSV lines. Page_Init applies the user's rights, loads stored
 * import settings and tries a silent import. Page_Load then rebuilds the rows: first one row per
 * line of CalendarData.txt, then the blank rows added in earlier postbacks. ViewState carries the
 * state between postbacks: the blank-row count, a semicolon-joined list of deleted row ids, and
 * the CsvImported flag that makes every row read-only. Save writes the settings back to Hba, and
 * Hba must be assigned before Page_Init because Init reads it at once.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;
using HouseBaseData;
using Resources;
using System.IO;
using System.Collections.Generic;

public partial class Panels_Computer_Assistants_Calendar_ConfigTabCalendarControl : System.Web.UI.UserControl
{
    #region + c o n s t +

    public const string IMPORT_TYPE_CSV_STD = "CSV.Std";

    #endregion

    #region + p r o p e r t i e s +

    protected System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return (System.Web.Profile.DefaultProfile)Context.Profile;
        }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)Context.ApplicationInstance;
        }
    }

    /// <summary>
    /// Counts the blank rows added by NewEntryClicked. Those rows are added at runtime, so
    /// CreateControls rebuilds ids ControlID_0 to ControlID_{count-1} on each postback from this
    /// number. The getter stores 0 on first read, so a fresh page starts with no blank rows.
    /// </summary>
    protected int NumberOfControls
    {
        get
        {
            if (ViewState["NumControls"] == null)
            {
                ViewState["NumControls"] = 0;
            }
            return (int)ViewState["NumControls"];
        }
        set
        {
            ViewState["NumControls"] = value;
        }
    }    

    #endregion

    #region + m e t h o d s +

    /// <summary>
    /// The order matters: import settings are loaded into the fields before
    /// ListBoxImportFromChanged and Import read them.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        ConfigTab.Tab = Hba.EntryName;
        ConfigTab.Title = string.Format(Resource.CONFIG_CALENDAR_TITLE, Hba.EntryName);

        _visi2Helper = new Visi2Helper(Request);

        // Without the Calendar_Edit right for this entry, the rename button is removed, saving is
        // hidden and every settings field is locked.
        if (!SecurityHelper.HasRight("Calendar_Edit", Hba.EntryName))
        {
            DivButtonRenameNode.Parent.Controls.Remove(DivButtonRenameNode);
            ConfigTab.HideSaveButton = true;
            TextBoxDescription.ReadOnly = true;
            ListBoxImportFrom.Enabled = false;
            TextBoxImportInterval.ReadOnly = true;
            TextBoxImportPath.ReadOnly = true;
        }
        // Deleting a calendar needs a right that is checked with no entry name.
        if (!SecurityHelper.HasRight("Calendar_Delete", null))
        {
            ConfigRowDeleteCalendar.Parent.Controls.Remove(ConfigRowDeleteCalendar);
        }

        // Cloud and Import?
        if (CloudDataStoreHelper.IsCloud || !SecurityHelper.HasRight("Calendar_Import", null))
        {
            // With no import row, no settings are loaded and no silent import runs, so the rows
            // stay editable.
            ConfigRowImport.Parent.Controls.Remove(ConfigRowImport);
        }
        else
        {            
            // Read settings from File
            string importType = Hba.ReadText("ImportType", string.Empty);
            // The stored type is selected only if the list offers it, because setting
            // SelectedValue to a missing value throws. Otherwise the default item stays selected.
            if (ListBoxImportFrom.Items.FindByValue(importType) != null)
            {
                ListBoxImportFrom.SelectedValue = importType;
            }
            // An interval that was never stored shows as 10 minutes.
            TextBoxImportInterval.Text = Hba.ReadText("ImportIntervalInMin", "10");
            TextBoxImportPath.Text = Hba.ReadText("ImportPath", string.Empty);
            
            // JavaScript
            ButtonShowImportSettings.OnClientClick = "$('#" + DivImportSettings.ClientID + "').toggle(); return false;";

            // Hide/Show Import Config
            ListBoxImportFromChanged(ListBoxImportFrom, EventArgs.Empty);

            // try to import
            Import(silent: true);
        }

        LiteralNodeName.Text = Hba.EntryName;
        TextBoxDescription.Text = Hba.ReadText("Description", string.Empty);                
    }

    /// <summary>
    /// UpdateEntries runs before CreateControls, so file rows (ControlID_Line{n}) come first and
    /// blank rows (ControlID_{i}) follow. Both skip ids in the deleted list.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        UpdateEntries();
        CreateControls();

        // Make Buttons "Confirm Dialog"-Yes-Button
        ButtonDeleteAllEntries.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.MSG_CONFIRM_DELETE_ALL) + "'); return false;";
        // The script is appended to any existing OnClientClick. The trailing return false stops
        // the button's own direct submit.
        ButtonDeleteCalendar.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_CALENDAR_MSG_CONFIRM_DELETE_CALENDAR) + "'); return false;";
        ButtonImport.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_CALENDAR_MSG_CONFIRM_IMPORT) + "'); return false;";
    }

    /// <summary>
    /// The header shows only when at least one row exists. The 'none' message and the delete-all
    /// button follow the same count the other way round.
    /// </summary>
    private void UpdateEntriesHeaderAndFooter()
    {
        // Table Header + New Entry row
        DivEntriesHeader.Attributes["style"] = PlaceHolderEntries.Controls.Count == 0 ? "display:none" : string.Empty;
        DivEntriesNone.Attributes["style"] = PlaceHolderEntries.Controls.Count == 0 ? string.Empty : "display:none";
        // Delete All Button
        ButtonDeleteAllEntries.Visible = PlaceHolderEntries.Controls.Count > 0;
    }

    public HouseBaseAccess Hba
    {
        get
        {
            return _hba;
        }
        set
        {
            _hba = value;
        }
    }
    private HouseBaseAccess _hba;

    private Visi2Helper _visi2Helper;

    /// <summary>
    /// Without the edit right nothing is written. When data is imported, only the import settings
    /// are stored. Otherwise the import settings are removed and the current rows are written as
    /// CSV text.
    /// </summary>
    public void Save()
    {
        if (!SecurityHelper.HasRight("Calendar_Edit", Hba.EntryName))
        {
            return;
        }

        // Description
        Hba.WriteText("Description", TextBoxDescription.Text);

        if (IsCsvImported && SecurityHelper.HasRight("Calendar_Import", null))
        {
            // write stuff back to HBA
            Hba.WriteOrDeleteText("ImportType", ListBoxImportFrom.SelectedValue);

            int interval;
            // A failed parse leaves 0, so "abc", "0" and "-5" all become 10, while "15" stays 15.
            // The normalised value is also shown back in the box.
            int.TryParse(TextBoxImportInterval.Text, out interval);
            if (interval <= 0)
            {
                interval = 10;
            }
            TextBoxImportInterval.Text = interval + string.Empty;
            Hba.WriteText("ImportIntervalInMin", TextBoxImportInterval.Text);
            
            Hba.WriteOrDeleteText("ImportPath", TextBoxImportPath.Text);
        }
        else
        {
            // Delete Import Settings and .csv-file import
            ListBoxImportFrom.SelectedIndex = 0;
            Hba.DeleteText("ImportType");

            TextBoxImportInterval.Text = "10";
            Hba.DeleteText("ImportIntervalInMin");

            TextBoxImportPath.Text = string.Empty;
            Hba.DeleteText("ImportPath");

            // Control Lines to .csv-File
            string csvText = string.Empty;
            // Rows with an empty CsvRow, such as untouched blank rows, are skipped. Each kept row
            // ends with a newline, so rows "a;b;c" and "d;e;f" give "a;b;c", newline, "d;e;f",
            // newline.
            foreach (Panels_Computer_Assistants_Calendar_CalendarEntryControl control in PlaceHolderEntries.Controls)
            {
                if (!string.IsNullOrEmpty(control.CsvRow))
                {
                    csvText += control.CsvRow + Environment.NewLine;
                }
            }

            // write back to HBA
            Hba.WriteText("CalendarData", csvText);
        }
    }

    /// <summary>
    /// Removes this calendar's whole HauseBasePath directory, then reloads the same URL. Any
    /// exception shows the cannot-be-deleted alert instead.
    /// </summary>
    protected void ButtonDeleteCalendarClicked(object sender, EventArgs e)
    {
        try
        {
            IOAccess.DirectoryDelete(_hba.HauseBasePath, recursive: true);
            Response.Redirect(Request.RawUrl);
        }
        catch
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_CALENDAR_MSG_ERROR_CALENDAR_CANNOT_BE_DELETED) + "');", true);
        }
    }

    /// <summary>
    /// Index 0 means no import type, so the path is cleared. Any change marks the data as not
    /// imported and unlocks the rows until an import succeeds.
    /// </summary>
    protected void ListBoxImportFromChanged(object sender, EventArgs e)
    {
        // Clear Path, when no Import-Type selected
        if (ListBoxImportFrom.SelectedIndex == 0)
        {
            TextBoxImportPath.Text = string.Empty;
        }

        // Invalid CSV
        SetImportStatus(imported: false);

        // Hide Path and Settings?
        DivImportPath.Attributes["style"] = ListBoxImportFrom.SelectedIndex > 0 ? string.Empty : "display:none";
        // The settings block opens only on a postback with a type chosen, so on the first load it
        // stays collapsed until toggled.
        DivImportSettings.Attributes["style"] = ListBoxImportFrom.SelectedIndex > 0 && IsPostBack ? string.Empty : "display:none";

        DivNewEntry.Attributes["style"] = IsCsvImported ? "display:none" : "margin-top:10px";
    }

    protected void ButtonRenameNodeClicked(object sender, EventArgs e)
    {
        // The entry name is URL-encoded before it goes into the popup's query string.
        string url = "../../../Computer/Assistants/Calendar/PopUpRenameCalendar.aspx?name=" + Visi2Helper.UrlEncode(_hba.EntryName);
        string script = "showPopUp('" + url + "', 500, 230);";
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "rename", script, true);
    }

    /// <summary>
    /// Editing the path makes any earlier import invalid.
    /// </summary>
    protected void ImportPathChanged(object sender, EventArgs e)
    {
        SetImportStatus(imported: false);
    }

    /// <summary>
    /// Stores the flag and pushes the new read-only state to every row. When not imported, the info
    /// line shows the no-import text in angle brackets.
    /// </summary>
    private void SetImportStatus(bool imported)
    {
        ViewState["CsvImported"] = imported;
        ReadOnlyUpdated();

        if (!imported)
        {
            DivImportInfo.InnerText = "<" + Resource.CONFIG_CALENDAR_CHOICE_NO_IMPORT + ">";
        }
    }

    /// <summary>
    /// The status is reset first, so a failed import leaves the data marked as not imported.
    /// </summary>
    protected void ImportClicked(object sender, EventArgs e)
    {
        ListBoxImportFromChanged(ListBoxImportFrom, EventArgs.Empty);
        Import(silent: false);
    }

    /// <summary>
    /// When silent is true, all alerts are skipped. A blank path still falls through to the row
    /// reset below, but a missing file returns before any row is touched. On success the
    /// "CalendarData" text is deleted, the file is copied over CalendarData.txt, and the imported
    /// flag is set.
    /// </summary>
    private void Import(bool silent = false)
    {
        string path = TextBoxImportPath.Text;
        if (string.IsNullOrEmpty(path.Trim()))
        {
            if (!silent)
            {
                ScriptManager.RegisterStartupScript(Page, Page.GetType(), "empty", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.MSG_ERROR_INSERT_FILE_PATH) + "');", true);
            }
        }
        else
        {
            if (!File.Exists(path))
            {
                if (!silent)
                {
                    // Backslashes are doubled before formatting, so C:\data\cal.csv appears as
                    // C:\\data\\cal.csv in the message.
                    string msg = string.Format(Resource.CONFIG_CALENDAR_MSG_ERROR_FILE_NOT_FOUND, path.Replace("\\", "\\\\"));
                    ScriptManager.RegisterStartupScript(Page, Page.GetType(), "notfound", "altavioAlert('" + Visi2Helper.UrlEncode(msg) + "');", true);
                }            
                return;
            }        

            // Copy Calendar File with right name
            Hba.DeleteText("CalendarData");
            IOAccess.FileCopy(path, Path.Combine(Hba.HauseBasePath, "CalendarData.txt"), overwrite: true);

            ViewState["CsvImported"] = true;
            DivImportInfo.InnerText = "Import " + ListBoxImportFrom.SelectedItem.Text + ": '" + TextBoxImportPath.Text + "'";
            DivImportSettings.Attributes["style"] = "display:none";

            if (!silent)
            {
                string msg = string.Format(Resource.CONFIG_CALENDAR_MSG_SUCCESS_FILE_IMPORT, path.Replace("\\", "\\\\"));
                ScriptManager.RegisterStartupScript(Page, Page.GetType(), "imported", "altavioAlert('" + Visi2Helper.UrlEncode(msg) + "');", true);
            }
        }

        // reset Calendar data
        if (!silent)
        {
            // A user-started import forgets the deleted ids so every line of the new file shows.
            // The silent import in Page_Init keeps them.
            ViewState["DeletedIds"] = null;
        }
        // Clearing the blank-row count stops CreateControls from re-adding blank rows after the
        // import.
        PlaceHolderEntries.Controls.Clear();
        NumberOfControls = 0;
        
        UpdateEntries();        
    }

    /// <summary>
    /// Returns early with no rows when the file is missing, and then the header and footer are not
    /// refreshed. Names of functions that have no folder are gathered without duplicates into an
    /// HTML warning.
    /// </summary>
    private void UpdateEntries()
    {
        PlaceHolderEntries.Controls.Clear();
        LabelErrorEntries.Text = string.Empty;
        string calendarFilePath = Path.Combine(Hba.HauseBasePath, "CalendarData.txt");
        if (!File.Exists(calendarFilePath))
        {
            return;
        }

        List<string> functionNames = new List<string>();

        int line = 0;
        foreach (string csvRow in File.ReadAllLines(calendarFilePath))
        {
            // The line index grows even for deleted lines, so each remaining id stays tied to its
            // line in the file.
            string id = "ControlID_Line" + (line++);
            if (IsIdDeleted(id))
            {
                continue;
            }

            var control = (Panels_Computer_Assistants_Calendar_CalendarEntryControl)LoadControl("~/Panels/Computer/Assistants/Calendar/CalendarEntryControl.ascx");
            control.CsvRow = csvRow;
            control.ReadOnly = IsCsvImported;
            control.ID = id;
            control.DeleteClicked += CalendarEntry_DeleteClicked;
            PlaceHolderEntries.Controls.Add(control);

            string functionName = GetFunctionNameFromCsvRow(csvRow);
            if (!string.IsNullOrEmpty(functionName))
            {
                // Function Name valid?
                if (!CheckFunction(functionName) && !functionNames.Contains(functionName))
                {
                    functionNames.Add(functionName);
                }
            }
        }

        // Function invalid?
        if (functionNames.Count > 0)
        {
            string errorText = Resource.CONFIG_CALENDAR_THE_FOLLOWING_FUNCTIONS_WHERE_NOT_FOUND + "<br/>";
            foreach (string name in functionNames)
            {
                // Names are HTML-encoded because the label text is written as markup.
                errorText += "<b>" + Server.HtmlEncode(name) + "</b><br/>";
            }
            LabelErrorEntries.Text = errorText;
        }

        DivNewEntry.Attributes["style"] = IsCsvImported ? "display:none" : "margin-top:10px";
        UpdateEntriesHeaderAndFooter();
    }

    /// <summary>
    /// Takes the third semicolon-separated field. For example, "x;y;Light;z" gives "Light", while a
    /// line with fewer than three fields gives an empty string, which counts as no function. Quoted
    /// semicolons are not handled.
    /// </summary>
    private string GetFunctionNameFromCsvRow(string csvRow)
    {
        string[] controlRowParts = csvRow.Split(";".ToCharArray());
        if (controlRowParts.Length > 2)
        {
            return controlRowParts[2];
        }
        return string.Empty;
    }

    /// <summary>
    /// A function counts as present when a folder with its name exists under
    /// Controls/Functions/Functions in Visi2Helper.HouseBasePath. An empty name gives false.
    /// </summary>
    private bool CheckFunction(string functionName)
    {
        if (!string.IsNullOrEmpty(functionName))
        {
            string pathToFunctionDirectory = Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Functions", "Functions", functionName);
            if (Directory.Exists(pathToFunctionDirectory))
            {
                return true;
            }
        }
        return false;
    }

    /// <summary>
    /// With a count of 3 and ControlID_1 deleted, this rebuilds ControlID_0 and ControlID_2.
    /// Deletes never lower the count, so new ids never repeat. ReadOnlyUpdated also clears the
    /// function warning from UpdateEntries when the data is not imported.
    /// </summary>
    private void CreateControls()
    {
        int numberOfControls = NumberOfControls;

        for (int i = 0; i < numberOfControls; i++)
        {
            string id = "ControlID_" + i;
            if (IsIdDeleted(id))
            {                
                continue;
            }
            // Load and initialize the control
            var control = (Panels_Computer_Assistants_Calendar_CalendarEntryControl)LoadControl("~/Panels/Computer/Assistants/Calendar/CalendarEntryControl.ascx");
            control.CsvRow = string.Empty;
            control.ReadOnly = IsCsvImported;
            control.ID = id;
            control.DeleteClicked += CalendarEntry_DeleteClicked;
            PlaceHolderEntries.Controls.Add(control);            
        }

        ReadOnlyUpdated();
        UpdateEntriesHeaderAndFooter();
    }

    protected void NewEntryClicked(object sender, EventArgs e)
    {
        // Create and add new control
        var control = (Panels_Computer_Assistants_Calendar_CalendarEntryControl)LoadControl("~/Panels/Computer/Assistants/Calendar/CalendarEntryControl.ascx");
        control.CsvRow = string.Empty;
        control.ReadOnly = IsCsvImported;
        // The id uses the count before the increment. With a count of 2 the new row is ControlID_2
        // and the count becomes 3.
        control.ID = "ControlID_" + NumberOfControls;
        control.DeleteClicked += CalendarEntry_DeleteClicked;
        PlaceHolderEntries.Controls.Add(control);
        NumberOfControls++;
        UpdateEntriesHeaderAndFooter();
        // The tab's panel is rendered again with its entries' panel, so the new row shows.
        ConfigTab.UpdatePanel.Update();
    }

    /// <summary>
    /// A missing flag counts as not imported.
    /// </summary>
    private bool IsCsvImported
    {
        get
        {
            return ViewState["CsvImported"] != null && (bool)ViewState["CsvImported"];
        }
    }

    private void ReadOnlyUpdated()
    {
        foreach (Panels_Computer_Assistants_Calendar_CalendarEntryControl control in PlaceHolderEntries.Controls)
        {
            control.ReadOnly = IsCsvImported;
        }

        // Function warnings are kept only for imported data.
        if (!IsCsvImported)
        {
            LabelErrorEntries.Text = string.Empty;
        }
    }

    /// <summary>
    /// The id is recorded first, so later postbacks do not rebuild the row. Then the live instance
    /// is removed from this request.
    /// </summary>
    private void CalendarEntry_DeleteClicked(object sender, EventArgs e)
    {
        // Remember Control to delete...        
        var controlToDelete = (Panels_Computer_Assistants_Calendar_CalendarEntryControl)sender;
        AddDeletedId(controlToDelete.ID);

        // Remove deleted
        foreach (Panels_Computer_Assistants_Calendar_CalendarEntryControl control in PlaceHolderEntries.Controls)
        {
            if (control.ID == controlToDelete.ID)
            {
                PlaceHolderEntries.Controls.Remove(control);
                break;
            }
        }
        UpdateEntriesHeaderAndFooter();
    }

    protected void DeleteAllEntriesClicked(object sender, EventArgs e)
    {
        // Every current id is recorded, so neither file rows nor blank rows come back on the next
        // postback.
        foreach (Panels_Computer_Assistants_Calendar_CalendarEntryControl control in PlaceHolderEntries.Controls)
        {
            AddDeletedId(control.ID);
        }

        // Delete All Entries
        PlaceHolderEntries.Controls.Clear();
        UpdateEntriesHeaderAndFooter();
    }

    /// <summary>
    /// Each id is appended with a leading semicolon, for example ";ControlID_Line0;ControlID_3". A
    /// repeated id is harmless.
    /// </summary>
    private void AddDeletedId(string id)
    {
        if (ViewState["DeletedIds"] == null)
        {
            ViewState["DeletedIds"] = string.Empty;
        }
        var deletedIdString = (string)ViewState["DeletedIds"];
        deletedIdString += ";" + id;
        ViewState["DeletedIds"] = deletedIdString;
    }

    private bool IsIdDeleted(string id)
    {
        if (ViewState["DeletedIds"] == null)
        {
            ViewState["DeletedIds"] = string.Empty;
        }

        // The leading empty piece never equals a real id. Matching is exact, so ControlID_1 does
        // not match ControlID_10.
        var deletedIds = ((string)ViewState["DeletedIds"]).Split(";".ToCharArray());
        foreach (string deletedId in deletedIds)
        {
            if (deletedId == id)
            {
                return true;
            }
        }

        return false;
    }
    #endregion
}
