/*
 * Runs a three-step wizard that imports a semicolon-separated CSV file into folder nodes under the
 * house base path. Step one saves the uploaded file into the import folder. Step two reads the
 * file's first line to fill the filter, node-name, condition, delete and twelve assignment list
 * boxes with column names, and can prefill every choice from a saved import XML named in the query
 * string. Step three reads each record, picks a target folder and template for it, backs up the
 * existing subfolder, then deletes, creates or updates it and writes the mapped column values as
 * attributes. The hidden fields CurrentStep and CSVFileName carry the wizard state between
 * postbacks, and the same settings can be downloaded as XML for reuse.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

/// <summary>
/// The category and device query-string values are the default target folder and template source
/// throughout. A conditional template setup can replace them per row.
/// </summary>
public class Panels_Computer_Assistants_ImportExport_CSVImport : Visi2PageBase {
    #region -- Class-Wide Variable Declaration ------
    /// <summary>
    /// The values of the two category list items. UpdateConditionalDevices appends the selected
    /// value to HouseBasePath, so these must match folder names there.
    /// </summary>
    protected const string CATEGORY_ACTORS = "Actors";
    protected const string CATEGORY_SENSORS = "Sensors";
    /// <summary>
    /// Values stored in the CurrentStep hidden field. UpdateSteps compares against them to decide
    /// which step div is visible.
    /// </summary>
    protected const string STEP_1 = "step1";
    protected const string STEP_2 = "step2";
    protected const string STEP_3 = "step3";
    /// <summary>
    /// Column header text that InitStep2 preselects as the node-name column when the CSV has a
    /// column whose name is exactly this bracketed resource text.
    /// </summary>
    protected string NODE_NAME = "[" + Resources.Resource.CONFIG_CSV_IMPORT_NODE_NAME + "]";
    protected string NODE_PATH = "[" + Resources.Resource.CONFIG_CSV_IMPORT_NODE_PATH + "]";
    /// <summary>
    /// Sentinel entry placed at index 1 of every attribute list by GetTemplateAttributes. Wherever
    /// an attribute name is read, this value is replaced by the matching free-text box, and
    /// selecting it shows that text box.
    /// </summary>
    protected string ATTRIBUTE_NEW = "--- " + Resources.Resource.CONFIG_CSV_IMPORT_NEW_ATTRIBUTE + " ---";
    #endregion

    #region -- Web Form Controls ------

    protected HtmlLink AltaVioStyleSheet;
    protected ScriptManager MainScriptManager;
    /// <summary>
    /// Holds STEP_1, STEP_2 or STEP_3 across postbacks. Every handler that moves between steps
    /// changes this value and then calls UpdateSteps.
    /// </summary>
    protected HiddenField CurrentStep;
    /// <summary>
    /// Holds the full path of the saved upload. Because the browser posts it back, each reader
    /// resolves it through GetCSVFilePath rather than using it directly.
    /// </summary>
    protected HiddenField CSVFileName;
    protected Label LabelTitle;
    protected HtmlGenericControl title;
    protected FileUpload FileUpload;
    protected Label LabelUpload;
    protected RegularExpressionValidator RegularExpressionValidator1;
    protected CheckBox CheckBoxHasHeaderRow;
    protected ASP.usercontrols_button_ascx ButtonStep1Prev;
    protected ASP.usercontrols_button_ascx ButtonStep1Next;
    protected HtmlGenericControl div_step1;
    protected HtmlGenericControl content;
    protected Literal LiteralData;
    protected CheckBox CheckBoxFilter;
    protected ListBox ListBoxFilterColumn;
    protected TextBox TextBoxFilterText;
    protected ListBox ListBoxNodeName;
    protected CheckBox CheckBoxCreateNodeIfNotExist;
    protected CheckBox CheckBoxIfExistOverwrite;
    protected RadioButton RadioButtonStandardTemplate;
    protected ListBox ListBoxStandardTemplate;
    protected RadioButton RadioButtonConditionalTemplate;
    protected ListBox ListBoxConditionalColumn;
    protected TextBox TextBoxCondition1;
    protected ListBox ListBoxConditionCategory1;
    protected ListBox ListBoxConditionDevice1;
    protected ListBox ListBoxCondition1;
    protected TextBox TextBoxCondition2;
    protected ListBox ListBoxConditionCategory2;
    protected ListBox ListBoxConditionDevice2;
    protected ListBox ListBoxCondition2;
    protected TextBox TextBoxCondition3;
    protected ListBox ListBoxConditionCategory3;
    protected ListBox ListBoxConditionDevice3;
    protected ListBox ListBoxCondition3;
    protected TextBox TextBoxCondition4;
    protected ListBox ListBoxConditionCategory4;
    protected ListBox ListBoxConditionDevice4;
    protected ListBox ListBoxCondition4;
    protected TextBox TextBoxCondition5;
    protected ListBox ListBoxConditionCategory5;
    protected ListBox ListBoxConditionDevice5;
    protected ListBox ListBoxCondition5;
    protected TextBox TextBoxCondition6;
    protected ListBox ListBoxConditionCategory6;
    protected ListBox ListBoxConditionDevice6;
    protected ListBox ListBoxCondition6;
    protected TextBox TextBoxCondition7;
    protected ListBox ListBoxConditionCategory7;
    protected ListBox ListBoxConditionDevice7;
    protected ListBox ListBoxCondition7;
    protected TextBox TextBoxCondition8;
    protected ListBox ListBoxConditionCategory8;
    protected ListBox ListBoxConditionDevice8;
    protected ListBox ListBoxCondition8;
    protected HtmlGenericControl DivConditionalTemplate;
    protected ListBox ListBoxAssignmentRow1;
    protected ListBox ListBoxAssignmentAttr1;
    protected TextBox TextBoxAssignmentAttr1;
    protected HtmlGenericControl div_assignment1;
    protected TextBox TextBoxAssignmentSuffix1;
    protected ListBox ListBoxAssignmentRow2;
    protected ListBox ListBoxAssignmentAttr2;
    protected TextBox TextBoxAssignmentAttr2;
    protected HtmlGenericControl div_assignment2;
    protected TextBox TextBoxAssignmentSuffix2;
    protected ListBox ListBoxAssignmentRow3;
    protected ListBox ListBoxAssignmentAttr3;
    protected TextBox TextBoxAssignmentAttr3;
    protected HtmlGenericControl div_assignment3;
    protected TextBox TextBoxAssignmentSuffix3;
    protected ListBox ListBoxAssignmentRow4;
    protected ListBox ListBoxAssignmentAttr4;
    protected TextBox TextBoxAssignmentAttr4;
    protected HtmlGenericControl div_assignment4;
    protected TextBox TextBoxAssignmentSuffix4;
    protected ListBox ListBoxAssignmentRow5;
    protected ListBox ListBoxAssignmentAttr5;
    protected TextBox TextBoxAssignmentAttr5;
    protected HtmlGenericControl div_assignment5;
    protected TextBox TextBoxAssignmentSuffix5;
    protected ListBox ListBoxAssignmentRow6;
    protected ListBox ListBoxAssignmentAttr6;
    protected TextBox TextBoxAssignmentAttr6;
    protected HtmlGenericControl div_assignment6;
    protected TextBox TextBoxAssignmentSuffix6;
    protected ListBox ListBoxAssignmentRow7;
    protected ListBox ListBoxAssignmentAttr7;
    protected TextBox TextBoxAssignmentAttr7;
    protected HtmlGenericControl div_assignment7;
    protected TextBox TextBoxAssignmentSuffix7;
    protected ListBox ListBoxAssignmentRow8;
    protected ListBox ListBoxAssignmentAttr8;
    protected TextBox TextBoxAssignmentAttr8;
    protected HtmlGenericControl div_assignment8;
    protected TextBox TextBoxAssignmentSuffix8;
    protected ListBox ListBoxAssignmentRow9;
    protected ListBox ListBoxAssignmentAttr9;
    protected TextBox TextBoxAssignmentAttr9;
    protected HtmlGenericControl div_assignment9;
    protected TextBox TextBoxAssignmentSuffix9;
    protected ListBox ListBoxAssignmentRow10;
    protected ListBox ListBoxAssignmentAttr10;
    protected TextBox TextBoxAssignmentAttr10;
    protected HtmlGenericControl div_assignment10;
    protected TextBox TextBoxAssignmentSuffix10;
    protected ListBox ListBoxAssignmentRow11;
    protected ListBox ListBoxAssignmentAttr11;
    protected TextBox TextBoxAssignmentAttr11;
    protected HtmlGenericControl div_assignment11;
    protected TextBox TextBoxAssignmentSuffix11;
    protected ListBox ListBoxAssignmentRow12;
    protected ListBox ListBoxAssignmentAttr12;
    protected TextBox TextBoxAssignmentAttr12;
    protected HtmlGenericControl div_assignment12;
    protected TextBox TextBoxAssignmentSuffix12;
    protected CheckBox CheckBoxIgnoreEmptyValue;
    protected CheckBox CheckBoxDeleteNode;
    protected ListBox ListBoxDeleteNode;
    protected TextBox TextBoxDeleteNode;
    protected Literal LiteralValidation;
    protected HtmlTableRow tr_validation;
    protected ASP.usercontrols_button_ascx Button1;
    protected ASP.usercontrols_button_ascx Button2;
    protected HtmlGenericControl div_step2;
    protected Literal LiteralSummaryError;
    protected Literal LiteralSummaryErrorMessage;
    protected Literal LiteralSummery;
    protected Literal LiteralCreated;
    protected HtmlGenericControl DivCreated;
    protected Literal LiteralUpdated;
    protected HtmlGenericControl DivUpdated;
    protected Literal LiteralDeleted;
    protected HtmlGenericControl DivDeleted;
    protected Literal LiteralIgnored;
    protected HtmlGenericControl DivIgnored;
    protected HtmlGenericControl DivSummary;
    protected ASP.usercontrols_button_ascx ButtonDownloadXML;
    protected ASP.usercontrols_button_ascx Button4;
    protected HtmlGenericControl div_step3;
    protected UpdatePanel UpdatePanel;
    protected HtmlForm form;

    #endregion
    #region -- Web Form Properties ------

    protected System.Web.Profile.DefaultProfile Profile { get { return ((System.Web.Profile.DefaultProfile)(Context.Profile)); } }
    protected ASP.global_asax ApplicationInstance { get { return ((ASP.global_asax)(Context.ApplicationInstance)); } }

    #endregion
    #region -- Web Form Event Handlers ------

    /// <summary>
    /// Handle the Page.Load event to initialize the page.
    /// </summary>
    /// <param name="sender">Event source.</param>
    /// <param name="e">Event arguments.</param>
    protected void Page_Load(object sender, EventArgs e) {
        Visi2Helper.SetLastAccessed(this.Page, this.Session);

        // Adds a client-side confirmation before Button2 acts. The trailing "return false" cancels
        // the browser's default submit for that click.
        Button2.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_CSV_MSG_CONFIRM_SETTINGS) + "'); return false;";

        // Every step reads templates from TemplatePath, so the page stops with an exception on any
        // request, postback included, when the setting is empty or the folder is absent.
        if (Visi2Helper.TemplatePath == null || Visi2Helper.TemplatePath.Length == 0) {
            throw new System.IO.DirectoryNotFoundException("TemplatePath not set. Please check entry in web.config.");
        }
        if (System.IO.Directory.Exists(Visi2Helper.TemplatePath) == false) {
            throw new System.IO.DirectoryNotFoundException("TemplatePath '" + Visi2Helper.TemplatePath + "' could not be found. Please check entry in web.config.");
        }

        // initialize page
        if (!Page.IsPostBack) {
            // Runs only on the first GET. Postbacks keep the list contents and selections that
            // view state restores.
            Initialize();
        }
        // Runs on every request, so the step divs follow CurrentStep even when no handler changed
        // it.
        UpdateSteps();
    }

    /// <summary>
    /// Starts the wizard at step one and appends "(category-&gt;device)" from the query string to
    /// the title. Both values are HTML-encoded before going into the label.
    /// </summary>
    private void Initialize() {
        CurrentStep.Value = STEP_1;
        LabelTitle.Text += " (" + HttpUtility.HtmlEncode(Request.QueryString["category"]) + "->" + HttpUtility.HtmlEncode(Request.QueryString["device"]) + ")";

        // A template parameter that ImportExportXmlHelper does not accept as an import XML only
        // raises a client alert. LoadXmlTemplate later ignores the same parameter by the same
        // test.
        if (!string.IsNullOrEmpty(Request.QueryString["template"]) && !ImportExportXmlHelper.IsImportXml(Request.QueryString["template"])) {
            ScriptManager.RegisterStartupScript(this, this.GetType(), "import_warning", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_CSV_IMPORT_MSG_ERR_TEMPLATE_HAS_NO_PARAMETER) + "');", true);
        }
    }

    protected void ButtonStep1NextClicked(object sender, EventArgs e) {
        if (CurrentStep.Value == STEP_1) {
            UploadCSV();
            // UploadCSV leaves CurrentStep at STEP_1 when no file was chosen, so InitStep2, which
            // reads the file, runs only after a successful save.
            if (CurrentStep.Value == STEP_2) {
                InitStep2();
            }
        }
        UpdateSteps();
    }

    #endregion
    #region -- Upload CSV ------

    /// <summary>
    /// Saves the posted file into the import folder under its own file name and advances the
    /// wizard. With no file selected it only shows a prompt and stays on step one.
    /// </summary>
    private void UploadCSV() {
        if (string.IsNullOrEmpty(FileUpload.FileName)) {
            LabelUpload.Text = Resources.Resource.MSG_INFO_PLEASE_SELECT_A_FILE;
            return;
        }
        CurrentStep.Value = STEP_2;

        // get path
        HouseBaseData.HBNode node = new HouseBaseData.HBNode(Visi2Helper.HouseBasePath + @"\Ressources\Imports\");
        node.MakePath();
        // Path.GetFileName keeps only the last segment of the client-supplied name, so
        // "sub\list.csv" is saved as "list.csv" directly in the import folder. A file of the same
        // name already there is replaced.
        CSVFileName.Value = Visi2Helper.HouseBasePath + @"\Ressources\Imports\" + System.IO.Path.GetFileName(FileUpload.FileName);
        // The return value is not needed here. The call is made for its check, which throws before
        // SaveAs when the stored path resolves outside the import folder.
        GetCSVFilePath();

        // upload and save csv
        FileUpload.SaveAs(CSVFileName.Value);
    }

    /// <summary>
    /// Turns CSVFileName into an absolute path and requires it to lie strictly inside the import
    /// folder. InitStep2, GetColumnNames and ImportCSV all open the file through this method.
    /// </summary>
    private string GetCSVFilePath() {
        string baseDir = System.IO.Path.GetFullPath(Visi2Helper.HouseBasePath + @"\Ressources\Imports\");
        string path = System.IO.Path.GetFullPath(CSVFileName.Value);
        // Both sides are normalised by GetFullPath, so a value such as "Imports\..\other.csv"
        // resolves to the parent folder and fails the prefix test. A value that resolves to the
        // import folder itself fails the length test, because only a file below the folder is
        // accepted.
        if (!path.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) || path.Length == baseDir.Length) {
            throw new UnauthorizedAccessException("CSV-File is not located in the import folder.");
        }
        return path;
    }

    #endregion
    #region -- Init Step 2 ------

    /// <summary>
    /// Prepares step two in a fixed order. It fills the preview, the column lists, the standard
    /// templates, the condition rows and the assignment rows, and only then runs LoadXmlTemplate,
    /// because that method can select only items the earlier calls have already added.
    /// </summary>
    private void InitStep2() {
        // show first three lines as example
        System.IO.StreamReader sr;
        sr = new System.IO.StreamReader(GetCSVFilePath());
        // ReadLine returns null past the end of the file, and concatenation renders null as empty.
        // A one-line file therefore shows that line followed by two empty breaks.
        string line0 = sr.ReadLine();
        string line1 = sr.ReadLine();
        string line2 = sr.ReadLine();
        sr.Close();
        LiteralData.Text = line0 + "<br/>" + line1 + "<br/>" + line2;

        // configure fieldnames
        ListBoxFilterColumn.Items.Clear();
        // The empty first entry keeps item positions one ahead of CSV fields. The getters read
        // row[SelectedIndex - 1], so selecting the third item (index 2) reads row[1], the second
        // field.
        ListBoxFilterColumn.Items.Add(string.Empty);
        ListBoxNodeName.Items.Clear();
        ListBoxNodeName.Items.Add(string.Empty);
        ListBoxConditionalColumn.Items.Clear();
        ListBoxConditionalColumn.Items.Add(string.Empty);
        ListBoxDeleteNode.Items.Clear();
        ListBoxDeleteNode.Items.Add(string.Empty);
        // GetColumnNames reopens the file and rereads the first line. The same names are added to
        // all four column lists, so their indexes line up.
        IEnumerable<string> items = GetColumnNames();
        foreach (string item in items) {
            ListBoxFilterColumn.Items.Add(item);
            ListBoxNodeName.Items.Add(item);
            ListBoxConditionalColumn.Items.Add(item);
            ListBoxDeleteNode.Items.Add(item);
        }
        // Defaults to the empty entry, so ValidateImportCSV reports a missing node-name column
        // unless a column named exactly NODE_NAME exists or LoadXmlTemplate selects one.
        ListBoxNodeName.SelectedIndex = 0;
        if (ListBoxNodeName.Items.FindByText(NODE_NAME) != null) {
            ListBoxNodeName.SelectedValue = NODE_NAME;
        }

        // get templates
        ListBoxStandardTemplate.Items.Clear();
        // The leading empty entry is what ValidateImportCSV detects as "no standard template
        // chosen".
        ListBoxStandardTemplate.Items.Add(string.Empty);
        foreach (ListItem item in Visi2Helper.GetTemplates(Request.QueryString["category"], Request.QueryString["device"])) {
            ListBoxStandardTemplate.Items.Add(item);
        }

        InitConditionalTemplates();

        // InitAssignments also builds the attribute lists, which need the standard template list
        // filled first because GetTemplateAttributes reads its selection.
        InitAssignments();
        LoadXmlTemplate();
    }

    /// <summary>
    /// Copies the settings from a saved import XML, named by the template query value, onto the
    /// controls that InitStep2 has just filled. Each list selection is applied only when the saved
    /// value exists in the current list. A saved column that the new CSV lacks therefore leaves the
    /// empty entry selected, and validation reports it.
    /// </summary>
    private void LoadXmlTemplate() {
        if (string.IsNullOrEmpty(Request.QueryString["template"]) || !ImportExportXmlHelper.IsImportXml(Request.QueryString["template"])) {
            return;
        }

        // The query value is URL-decoded before loading, unlike the raw value passed to
        // IsImportXml in the guard above.
        ImportExportXmlHelper.ImportSettings settings = ImportExportXmlHelper.LoadImportXml(Visi2Helper.UrlDecode(Request.QueryString["template"]));

        // filter
        if (!string.IsNullOrEmpty((string)settings.Filter.Key) && !string.IsNullOrEmpty((string)settings.Filter.Value)) {
            CheckBoxFilter.Checked = true;
            // ListControl throws ArgumentOutOfRangeException when SelectedValue names an item that
            // is not in the list, hence the lookup before each assignment of a saved value.
            if (ListBoxFilterColumn.Items.FindByText((string)settings.Filter.Key) != null) {
                ListBoxFilterColumn.SelectedValue = (string)settings.Filter.Key;
            }
            TextBoxFilterText.Text = (string)settings.Filter.Value;
        }

        // nodename
        if (ListBoxNodeName.Items.FindByText(settings.NodeName) != null) {
            ListBoxNodeName.SelectedValue = settings.NodeName;
        }

        // createifnotexist
        CheckBoxCreateNodeIfNotExist.Checked = bool.Parse(settings.CreateIfNotExist);

        // overwritewithtemplate
        CheckBoxIfExistOverwrite.Checked = bool.Parse(settings.OverwriteWithTemplate);

        // template
        if (!string.IsNullOrEmpty(settings.IgnoreEmptyValues)) {
            CheckBoxIgnoreEmptyValue.Checked = bool.Parse(settings.IgnoreEmptyValues);
        }
        // The standard template is tested first. CreateImportXmlDocument writes it only when the
        // standard radio button was checked, so at most one branch sees a value from a file this
        // page wrote.
        if (!string.IsNullOrEmpty(settings.StandardTemplate)) {
            RadioButtonStandardTemplate.Checked = true;
            RadioButtonConditionalTemplate.Checked = false;
            // The handler is called directly to rebuild the attribute lists and hide the condition
            // block for the new radio state. Server-side changes to Checked raise no events.
            RadioButtonTemplate_CheckedChanged(null, null);

            if (ListBoxStandardTemplate.Items.FindByValue(settings.StandardTemplate) != null) {
                ListBoxStandardTemplate.SelectedValue = settings.StandardTemplate;
            }
            // Selecting the template in code raises no event, so the handler is called by hand to
            // load that template's attribute names into the twelve lists.
            ListBoxStandardTemplate_SelectedIndexChanged(ListBoxStandardTemplate, null);

        } else if (!string.IsNullOrEmpty(settings.ConditionalTemplate)) {
            RadioButtonStandardTemplate.Checked = false;
            RadioButtonConditionalTemplate.Checked = true;
            RadioButtonTemplate_CheckedChanged(null, null);

            // For conditional files the saved value is the name of the column whose content
            // decides the template. It is looked up among the current CSV's column names.
            if (ListBoxConditionalColumn.Items.FindByText(settings.ConditionalTemplate) != null) {
                ListBoxConditionalColumn.SelectedValue = settings.ConditionalTemplate;
            }
            ListBoxConditionTemplate_SelectedIndexChanged(ListBoxConditionalColumn, null);

            // Saved conditions fill rows one to eight in saved order. Entries beyond the eighth
            // are not loaded.
            if (settings.Conditions.Count >= 1) {
                LoadXmlCondition((System.Collections.DictionaryEntry)settings.Conditions[0], TextBoxCondition1, ListBoxConditionCategory1, ListBoxConditionDevice1, ListBoxCondition1);
            } if (settings.Conditions.Count >= 2) {
                LoadXmlCondition((System.Collections.DictionaryEntry)settings.Conditions[1], TextBoxCondition2, ListBoxConditionCategory2, ListBoxConditionDevice2, ListBoxCondition2);
            } if (settings.Conditions.Count >= 3) {
                LoadXmlCondition((System.Collections.DictionaryEntry)settings.Conditions[2], TextBoxCondition3, ListBoxConditionCategory3, ListBoxConditionDevice3, ListBoxCondition3);
            } if (settings.Conditions.Count >= 4) {
                LoadXmlCondition((System.Collections.DictionaryEntry)settings.Conditions[3], TextBoxCondition4, ListBoxConditionCategory4, ListBoxConditionDevice4, ListBoxCondition4);
            } if (settings.Conditions.Count >= 5) {
                LoadXmlCondition((System.Collections.DictionaryEntry)settings.Conditions[4], TextBoxCondition5, ListBoxConditionCategory5, ListBoxConditionDevice5, ListBoxCondition5);
            } if (settings.Conditions.Count >= 6) {
                LoadXmlCondition((System.Collections.DictionaryEntry)settings.Conditions[5], TextBoxCondition6, ListBoxConditionCategory6, ListBoxConditionDevice6, ListBoxCondition6);
            } if (settings.Conditions.Count >= 7) {
                LoadXmlCondition((System.Collections.DictionaryEntry)settings.Conditions[6], TextBoxCondition7, ListBoxConditionCategory7, ListBoxConditionDevice7, ListBoxCondition7);
            } if (settings.Conditions.Count >= 8) {
                LoadXmlCondition((System.Collections.DictionaryEntry)settings.Conditions[7], TextBoxCondition8, ListBoxConditionCategory8, ListBoxConditionDevice8, ListBoxCondition8);
            }

            // reinit attributes after template settings are loaded
            InitAssignmentAttributes();
        }

        // assignment
        if (settings.Assignments.Count >= 1) {
            LoadXmlAssignment(settings.Assignments[0], ListBoxAssignmentRow1, ListBoxAssignmentAttr1, TextBoxAssignmentAttr1, TextBoxAssignmentSuffix1);
        }
        if (settings.Assignments.Count >= 2) {
            LoadXmlAssignment(settings.Assignments[1], ListBoxAssignmentRow2, ListBoxAssignmentAttr2, TextBoxAssignmentAttr2, TextBoxAssignmentSuffix2);
        }
        if (settings.Assignments.Count >= 3) {
            LoadXmlAssignment(settings.Assignments[2], ListBoxAssignmentRow3, ListBoxAssignmentAttr3, TextBoxAssignmentAttr3, TextBoxAssignmentSuffix3);
        }
        if (settings.Assignments.Count >= 4) {
            LoadXmlAssignment(settings.Assignments[3], ListBoxAssignmentRow4, ListBoxAssignmentAttr4, TextBoxAssignmentAttr4, TextBoxAssignmentSuffix4);
        }
        if (settings.Assignments.Count >= 5) {
            LoadXmlAssignment(settings.Assignments[4], ListBoxAssignmentRow5, ListBoxAssignmentAttr5, TextBoxAssignmentAttr5, TextBoxAssignmentSuffix5);
        }
        if (settings.Assignments.Count >= 6) {
            LoadXmlAssignment(settings.Assignments[5], ListBoxAssignmentRow6, ListBoxAssignmentAttr6, TextBoxAssignmentAttr6, TextBoxAssignmentSuffix6);
        }
        if (settings.Assignments.Count >= 7) {
            LoadXmlAssignment(settings.Assignments[6], ListBoxAssignmentRow7, ListBoxAssignmentAttr7, TextBoxAssignmentAttr7, TextBoxAssignmentSuffix7);
        }
        if (settings.Assignments.Count >= 8) {
            LoadXmlAssignment(settings.Assignments[7], ListBoxAssignmentRow8, ListBoxAssignmentAttr8, TextBoxAssignmentAttr8, TextBoxAssignmentSuffix8);
        }
        if (settings.Assignments.Count >= 9) {
            LoadXmlAssignment(settings.Assignments[8], ListBoxAssignmentRow9, ListBoxAssignmentAttr9, TextBoxAssignmentAttr9, TextBoxAssignmentSuffix9);
        }
        if (settings.Assignments.Count >= 10) {
            LoadXmlAssignment(settings.Assignments[9], ListBoxAssignmentRow10, ListBoxAssignmentAttr10, TextBoxAssignmentAttr10, TextBoxAssignmentSuffix10);
        }
        if (settings.Assignments.Count >= 11) {
            LoadXmlAssignment(settings.Assignments[10], ListBoxAssignmentRow11, ListBoxAssignmentAttr11, TextBoxAssignmentAttr11, TextBoxAssignmentSuffix11);
        }
        if (settings.Assignments.Count >= 12) {
            LoadXmlAssignment(settings.Assignments[11], ListBoxAssignmentRow12, ListBoxAssignmentAttr12, TextBoxAssignmentAttr12, TextBoxAssignmentSuffix12);
        }

        // delete node
        if (!string.IsNullOrEmpty((string)settings.DeleteNode.Key) && !string.IsNullOrEmpty((string)settings.DeleteNode.Value)) {
            CheckBoxDeleteNode.Checked = true;
            if (ListBoxDeleteNode.Items.FindByText((string)settings.DeleteNode.Key) != null) {
                ListBoxDeleteNode.SelectedValue = (string)settings.DeleteNode.Key;
            }
            TextBoxDeleteNode.Text = (string)settings.DeleteNode.Value;
        }
    }

    /// <summary>
    /// Restores one assignment row: the CSV column, the attribute and the suffix. An attribute name
    /// that the current template lists do not offer is restored as a new attribute by selecting
    /// ATTRIBUTE_NEW and putting the name in the text box. Any exception is swallowed, which leaves
    /// that row partly set.
    /// </summary>
    private void LoadXmlAssignment(ImportExportXmlHelper.ImportSettings.Assignment assignment, ListBox listBoxNode, ListBox listBoxAttribute, TextBox newAttribute, TextBox suffix) {
        try {
            // assignment.Node holds the column name taken from the row list's SelectedValue when
            // saved. It is matched against the current CSV's column names, so a file with
            // different headers leaves the row on the empty entry.
            ListItem selectedItem = listBoxNode.Items.FindByValue(assignment.Node);
            if (selectedItem != null) {
                listBoxNode.SelectedValue = assignment.Node;
            }

            selectedItem = listBoxAttribute.Items.FindByValue(assignment.Attribute);
            if (selectedItem != null) {
                listBoxAttribute.SelectedValue = assignment.Attribute;
            } else {
                listBoxAttribute.SelectedValue = ATTRIBUTE_NEW;
                // Called so that the text box for the new attribute becomes visible for this row.
                ListBoxAssignmentAttribut_SelectedIndexChanged(listBoxAttribute, null);
                newAttribute.Text = assignment.Attribute;
            } {
                suffix.Text = assignment.Suffix;
            }
        } catch (Exception) { }
    }

    /// <summary>
    /// Restores one condition row from a saved entry whose key is the condition text and whose
    /// value is the template list value. The value is split on dots, and its first two parts select
    /// the category and the device before the template list is refreshed. For example,
    /// "Actors.Dimmer.Basic" selects category "Actors" and device "Dimmer". The template is then
    /// matched by the whole value.
    /// </summary>
    private void LoadXmlCondition(System.Collections.DictionaryEntry entry, TextBox condition, ListBox listBoxCategory, ListBox listBoxDevice, ListBox listBoxTemplate) {
        try {
            condition.Text = (string)entry.Key;

            string value = (string)entry.Value;
            string[] items = value.Split(".".ToCharArray());
            // With fewer than three dot-separated parts, only the condition text is restored and
            // the row's lists keep their defaults.
            if (items.Length < 3) {
                return;
            }
            if (listBoxCategory.Items.FindByText(items[0]) != null) {
                listBoxCategory.SelectedValue = items[0];
            }
            // The handler picks the row from the last character of the list box ID and reloads its
            // device and template lists, so the device lookup below sees the devices of the
            // restored category.
            ListBoxConditionCategory_SelectedIndexChanged(listBoxCategory, null);

            if (listBoxDevice.Items.FindByText(items[1]) != null) {
                listBoxDevice.SelectedValue = items[1];
            }
            ListBoxConditionDevice_SelectedIndexChanged(listBoxDevice, null);

            ListItem selectedItem = listBoxTemplate.Items.FindByValue(value);
            if (selectedItem != null) {
                listBoxTemplate.SelectedValue = value;
                // Rebuilding the attribute lists after each restored template keeps them in step
                // with the row's selection. A final rebuild in LoadXmlTemplate follows all rows.
                ListBoxConditionTemplate_SelectedIndexChanged(listBoxTemplate, null);
            }
        } catch (Exception) { }
    }

    /// <summary>
    /// Gives all eight condition rows the same starting state: category and device from the query
    /// string, and that pair's templates. Each list is filled before its value is selected, because
    /// the device list depends on the selected category and the template list on both.
    /// </summary>
    private void InitConditionalTemplates() {
        UpdateConditionalCategories(ListBoxConditionCategory1);
        ListBoxConditionCategory1.SelectedValue = Request.QueryString["category"];
        UpdateConditionalDevices(ListBoxConditionCategory1, ListBoxConditionDevice1);
        ListBoxConditionDevice1.SelectedValue = Request.QueryString["device"];
        UpdateConditionalTemplates(ListBoxConditionCategory1, ListBoxConditionDevice1, ListBoxCondition1);

        UpdateConditionalCategories(ListBoxConditionCategory2);
        ListBoxConditionCategory2.SelectedValue = Request.QueryString["category"];
        UpdateConditionalDevices(ListBoxConditionCategory2, ListBoxConditionDevice2);
        ListBoxConditionDevice2.SelectedValue = Request.QueryString["device"];
        UpdateConditionalTemplates(ListBoxConditionCategory2, ListBoxConditionDevice2, ListBoxCondition2);

        UpdateConditionalCategories(ListBoxConditionCategory3);
        ListBoxConditionCategory3.SelectedValue = Request.QueryString["category"];
        UpdateConditionalDevices(ListBoxConditionCategory3, ListBoxConditionDevice3);
        ListBoxConditionDevice3.SelectedValue = Request.QueryString["device"];
        UpdateConditionalTemplates(ListBoxConditionCategory3, ListBoxConditionDevice3, ListBoxCondition3);

        UpdateConditionalCategories(ListBoxConditionCategory4);
        ListBoxConditionCategory4.SelectedValue = Request.QueryString["category"];
        UpdateConditionalDevices(ListBoxConditionCategory4, ListBoxConditionDevice4);
        ListBoxConditionDevice4.SelectedValue = Request.QueryString["device"];
        UpdateConditionalTemplates(ListBoxConditionCategory4, ListBoxConditionDevice4, ListBoxCondition4);

        UpdateConditionalCategories(ListBoxConditionCategory5);
        ListBoxConditionCategory5.SelectedValue = Request.QueryString["category"];
        UpdateConditionalDevices(ListBoxConditionCategory5, ListBoxConditionDevice5);
        ListBoxConditionDevice5.SelectedValue = Request.QueryString["device"];
        UpdateConditionalTemplates(ListBoxConditionCategory5, ListBoxConditionDevice5, ListBoxCondition5);

        UpdateConditionalCategories(ListBoxConditionCategory6);
        ListBoxConditionCategory6.SelectedValue = Request.QueryString["category"];
        UpdateConditionalDevices(ListBoxConditionCategory6, ListBoxConditionDevice6);
        ListBoxConditionDevice6.SelectedValue = Request.QueryString["device"];
        UpdateConditionalTemplates(ListBoxConditionCategory6, ListBoxConditionDevice6, ListBoxCondition6);

        UpdateConditionalCategories(ListBoxConditionCategory7);
        ListBoxConditionCategory7.SelectedValue = Request.QueryString["category"];
        UpdateConditionalDevices(ListBoxConditionCategory7, ListBoxConditionDevice7);
        ListBoxConditionDevice7.SelectedValue = Request.QueryString["device"];
        UpdateConditionalTemplates(ListBoxConditionCategory7, ListBoxConditionDevice7, ListBoxCondition7);

        UpdateConditionalCategories(ListBoxConditionCategory8);
        ListBoxConditionCategory8.SelectedValue = Request.QueryString["category"];
        UpdateConditionalDevices(ListBoxConditionCategory8, ListBoxConditionDevice8);
        ListBoxConditionDevice8.SelectedValue = Request.QueryString["device"];
        UpdateConditionalTemplates(ListBoxConditionCategory8, ListBoxConditionDevice8, ListBoxCondition8);
    }

    /// <summary>
    /// Offers exactly the two categories. The display text comes from resources and the value is
    /// the folder name.
    /// </summary>
    private void UpdateConditionalCategories(ListBox category) {
        category.Items.Clear();
        category.Items.Add(new ListItem(Resources.Resource.ACTORS, CATEGORY_ACTORS));
        category.Items.Add(new ListItem(Resources.Resource.SENSORS, CATEGORY_SENSORS));
    }

    /// <summary>
    /// Lists the subfolders of HouseBasePath\category that have at least one template according to
    /// Visi2Helper.GetTemplates, then selects the first one. A folder without templates is left
    /// out, so it cannot be chosen as a condition target.
    /// </summary>
    private void UpdateConditionalDevices(ListBox listBoxCategory, ListBox listBoxDevice) {
        listBoxDevice.Items.Clear();

        // The selected category value, such as "Actors", is the folder name under HouseBasePath.
        string path = Visi2Helper.HouseBasePath + System.IO.Path.DirectorySeparatorChar + listBoxCategory.SelectedValue;
        foreach (string directory in System.IO.Directory.GetDirectories(path)) {
            string fileName = System.IO.Path.GetFileName(directory);
            if (!string.IsNullOrEmpty(fileName) && Visi2Helper.GetTemplates(listBoxCategory.SelectedValue, fileName).Count > 0) {
                listBoxDevice.Items.Add(new ListItem(fileName));
            }
        }

        listBoxDevice.SelectedIndex = 0;
    }

    /// <summary>
    /// Refills a row's template list for its current category and device. The list starts with an
    /// empty entry, which CreateImportXmlDocument and ValidateImportCSV treat as "no template".
    /// </summary>
    private void UpdateConditionalTemplates(ListBox category, ListBox device, ListBox templates) {
        templates.Items.Clear();
        templates.Items.Add(string.Empty);
        foreach (ListItem item in Visi2Helper.GetTemplates(category.SelectedValue, device.SelectedValue)) {
            templates.Items.Add(item);
        }
    }

    protected void ListBoxConditionCategory_SelectedIndexChanged(object sender, EventArgs e) {
        // The row number is read from the last character of the sender's ID. Only rows 1 to 8
        // exist, so a single-digit test cannot confuse two rows. A sender whose ID ends in another
        // character changes nothing.
        if (((Control)sender).ID.EndsWith("1")) {
            UpdateConditionalDevices(ListBoxConditionCategory1, ListBoxConditionDevice1);
            UpdateConditionalTemplates(ListBoxConditionCategory1, ListBoxConditionDevice1, ListBoxCondition1);
        } else if (((Control)sender).ID.EndsWith("2")) {
            UpdateConditionalDevices(ListBoxConditionCategory2, ListBoxConditionDevice2);
            UpdateConditionalTemplates(ListBoxConditionCategory2, ListBoxConditionDevice2, ListBoxCondition2);
        } else if (((Control)sender).ID.EndsWith("3")) {
            UpdateConditionalDevices(ListBoxConditionCategory3, ListBoxConditionDevice3);
            UpdateConditionalTemplates(ListBoxConditionCategory3, ListBoxConditionDevice3, ListBoxCondition3);
        } else if (((Control)sender).ID.EndsWith("4")) {
            UpdateConditionalDevices(ListBoxConditionCategory4, ListBoxConditionDevice4);
            UpdateConditionalTemplates(ListBoxConditionCategory4, ListBoxConditionDevice4, ListBoxCondition4);
        } else if (((Control)sender).ID.EndsWith("5")) {
            UpdateConditionalDevices(ListBoxConditionCategory5, ListBoxConditionDevice5);
            UpdateConditionalTemplates(ListBoxConditionCategory5, ListBoxConditionDevice5, ListBoxCondition5);
        } else if (((Control)sender).ID.EndsWith("6")) {
            UpdateConditionalDevices(ListBoxConditionCategory6, ListBoxConditionDevice6);
            UpdateConditionalTemplates(ListBoxConditionCategory6, ListBoxConditionDevice6, ListBoxCondition6);
        } else if (((Control)sender).ID.EndsWith("7")) {
            UpdateConditionalDevices(ListBoxConditionCategory7, ListBoxConditionDevice7);
            UpdateConditionalTemplates(ListBoxConditionCategory7, ListBoxConditionDevice7, ListBoxCondition7);
        } else if (((Control)sender).ID.EndsWith("8")) {
            UpdateConditionalDevices(ListBoxConditionCategory8, ListBoxConditionDevice8);
            UpdateConditionalTemplates(ListBoxConditionCategory8, ListBoxConditionDevice8, ListBoxCondition8);
        }
    }

    /// <summary>
    /// Only the template list depends on the device, so a device change skips the device refresh
    /// that a category change needs.
    /// </summary>
    protected void ListBoxConditionDevice_SelectedIndexChanged(object sender, EventArgs e) {
        if (((Control)sender).ID.EndsWith("1")) {
            UpdateConditionalTemplates(ListBoxConditionCategory1, ListBoxConditionDevice1, ListBoxCondition1);
        } else if (((Control)sender).ID.EndsWith("2")) {
            UpdateConditionalTemplates(ListBoxConditionCategory2, ListBoxConditionDevice2, ListBoxCondition2);
        } else if (((Control)sender).ID.EndsWith("3")) {
            UpdateConditionalTemplates(ListBoxConditionCategory3, ListBoxConditionDevice3, ListBoxCondition3);
        } else if (((Control)sender).ID.EndsWith("4")) {
            UpdateConditionalTemplates(ListBoxConditionCategory4, ListBoxConditionDevice4, ListBoxCondition4);
        } else if (((Control)sender).ID.EndsWith("5")) {
            UpdateConditionalTemplates(ListBoxConditionCategory5, ListBoxConditionDevice5, ListBoxCondition5);
        } else if (((Control)sender).ID.EndsWith("6")) {
            UpdateConditionalTemplates(ListBoxConditionCategory6, ListBoxConditionDevice6, ListBoxCondition6);
        } else if (((Control)sender).ID.EndsWith("7")) {
            UpdateConditionalTemplates(ListBoxConditionCategory7, ListBoxConditionDevice7, ListBoxCondition7);
        } else if (((Control)sender).ID.EndsWith("8")) {
            UpdateConditionalTemplates(ListBoxConditionCategory8, ListBoxConditionDevice8, ListBoxCondition8);
        }
    }

    /// <summary>
    /// Any template change can change the set of attribute names, so the twelve attribute lists are
    /// rebuilt while their current choices are preserved.
    /// </summary>
    protected void ListBoxConditionTemplate_SelectedIndexChanged(object sender, EventArgs e) {
        InitAssignmentAttributes();
    }

    protected void ListBoxStandardTemplate_SelectedIndexChanged(object sender, EventArgs e) {
        InitAssignmentAttributes();
    }

    /// <summary>
    /// Refills the twelve CSV-column lists with a leading empty entry, so that row[SelectedIndex -
    /// 1] in ImportCSV addresses the chosen field. It then rebuilds the attribute lists.
    /// </summary>
    private void InitAssignments() {
        ListBoxAssignmentRow1.Items.Clear();
        ListBoxAssignmentRow1.Items.Add(string.Empty);
        ListBoxAssignmentRow2.Items.Clear();
        ListBoxAssignmentRow2.Items.Add(string.Empty);
        ListBoxAssignmentRow3.Items.Clear();
        ListBoxAssignmentRow3.Items.Add(string.Empty);
        ListBoxAssignmentRow4.Items.Clear();
        ListBoxAssignmentRow4.Items.Add(string.Empty);
        ListBoxAssignmentRow5.Items.Clear();
        ListBoxAssignmentRow5.Items.Add(string.Empty);
        ListBoxAssignmentRow6.Items.Clear();
        ListBoxAssignmentRow6.Items.Add(string.Empty);
        ListBoxAssignmentRow7.Items.Clear();
        ListBoxAssignmentRow7.Items.Add(string.Empty);
        ListBoxAssignmentRow8.Items.Clear();
        ListBoxAssignmentRow8.Items.Add(string.Empty);
        ListBoxAssignmentRow9.Items.Clear();
        ListBoxAssignmentRow9.Items.Add(string.Empty);
        ListBoxAssignmentRow10.Items.Clear();
        ListBoxAssignmentRow10.Items.Add(string.Empty);
        ListBoxAssignmentRow11.Items.Clear();
        ListBoxAssignmentRow11.Items.Add(string.Empty);
        ListBoxAssignmentRow12.Items.Clear();
        ListBoxAssignmentRow12.Items.Add(string.Empty);

        // GetColumnNames reads the file again. All twelve lists receive the same names in the same
        // order, so index N means the same field in each list.
        IEnumerable<string> items = GetColumnNames();
        foreach (string item in items) {
            ListBoxAssignmentRow1.Items.Add(item);
            ListBoxAssignmentRow2.Items.Add(item);
            ListBoxAssignmentRow3.Items.Add(item);
            ListBoxAssignmentRow4.Items.Add(item);
            ListBoxAssignmentRow5.Items.Add(item);
            ListBoxAssignmentRow6.Items.Add(item);
            ListBoxAssignmentRow7.Items.Add(item);
            ListBoxAssignmentRow8.Items.Add(item);
            ListBoxAssignmentRow9.Items.Add(item);
            ListBoxAssignmentRow10.Items.Add(item);
            ListBoxAssignmentRow11.Items.Add(item);
            ListBoxAssignmentRow12.Items.Add(item);
        }

        InitAssignmentAttributes();
    }

    /// <summary>
    /// Builds the candidate attribute names once and applies them to all twelve rows, so every row
    /// offers the same choices.
    /// </summary>
    private void InitAssignmentAttributes() {
        System.Collections.ArrayList templateAttributes = GetTemplateAttributes();

        InitAssignmentAttributes(ListBoxAssignmentAttr1, TextBoxAssignmentAttr1, templateAttributes);
        InitAssignmentAttributes(ListBoxAssignmentAttr2, TextBoxAssignmentAttr2, templateAttributes);
        InitAssignmentAttributes(ListBoxAssignmentAttr3, TextBoxAssignmentAttr3, templateAttributes);
        InitAssignmentAttributes(ListBoxAssignmentAttr4, TextBoxAssignmentAttr4, templateAttributes);
        InitAssignmentAttributes(ListBoxAssignmentAttr5, TextBoxAssignmentAttr5, templateAttributes);
        InitAssignmentAttributes(ListBoxAssignmentAttr6, TextBoxAssignmentAttr6, templateAttributes);
        InitAssignmentAttributes(ListBoxAssignmentAttr7, TextBoxAssignmentAttr7, templateAttributes);
        InitAssignmentAttributes(ListBoxAssignmentAttr8, TextBoxAssignmentAttr8, templateAttributes);
        InitAssignmentAttributes(ListBoxAssignmentAttr9, TextBoxAssignmentAttr9, templateAttributes);
        InitAssignmentAttributes(ListBoxAssignmentAttr10, TextBoxAssignmentAttr10, templateAttributes);
        InitAssignmentAttributes(ListBoxAssignmentAttr11, TextBoxAssignmentAttr11, templateAttributes);
        InitAssignmentAttributes(ListBoxAssignmentAttr12, TextBoxAssignmentAttr12, templateAttributes);
    }

    /// <summary>
    /// Rebuilds one attribute list without losing the user's choice. It remembers the selected
    /// name, or the typed name when ATTRIBUTE_NEW was selected, and reselects that name if the new
    /// list has it. Otherwise it selects ATTRIBUTE_NEW and puts the name back in the text box. For
    /// example, "Brightness" chosen under template A becomes a new attribute named "Brightness"
    /// after switching to a template B that lacks it.
    /// </summary>
    private void InitAssignmentAttributes(ListBox listBoxAttr, TextBox textBoxAttr, System.Collections.ArrayList templateAttributes) {
        // get old value
        string attribute = listBoxAttr.SelectedValue;
        if (attribute == ATTRIBUTE_NEW) {
            attribute = textBoxAttr.Text;
        }

        // update list
        listBoxAttr.Items.Clear();
        foreach (string item in templateAttributes) {
            listBoxAttr.Items.Add(item);
        }

        // reset old value
        if (!string.IsNullOrEmpty(attribute)) {
            ListItem selectedItem = listBoxAttr.Items.FindByValue(attribute);
            if (selectedItem != null) {
                listBoxAttr.SelectedValue = attribute;
                textBoxAttr.Text = string.Empty;
            } else {
                listBoxAttr.SelectedValue = ATTRIBUTE_NEW;
                textBoxAttr.Text = attribute;
            }
            // Called to show or hide the new-attribute text box to match the reselected value.
            ListBoxAssignmentAttribut_SelectedIndexChanged(listBoxAttr, null);
        }
    }

    /// <summary>
    /// Sets the visibility of all twelve new-attribute boxes from their lists, whichever list
    /// raised the event. The text box for a row is shown only while that row selects ATTRIBUTE_NEW.
    /// </summary>
    protected void ListBoxAssignmentAttribut_SelectedIndexChanged(object sender, EventArgs e) {
        div_assignment1.Attributes["style"] = ListBoxAssignmentAttr1.SelectedValue == ATTRIBUTE_NEW ? "float:left;display:block" : "float:left;display:none";
        div_assignment2.Attributes["style"] = ListBoxAssignmentAttr2.SelectedValue == ATTRIBUTE_NEW ? "float:left;display:block" : "float:left;display:none";
        div_assignment3.Attributes["style"] = ListBoxAssignmentAttr3.SelectedValue == ATTRIBUTE_NEW ? "float:left;display:block" : "float:left;display:none";
        div_assignment4.Attributes["style"] = ListBoxAssignmentAttr4.SelectedValue == ATTRIBUTE_NEW ? "float:left;display:block" : "float:left;display:none";
        div_assignment5.Attributes["style"] = ListBoxAssignmentAttr5.SelectedValue == ATTRIBUTE_NEW ? "float:left;display:block" : "float:left;display:none";
        div_assignment6.Attributes["style"] = ListBoxAssignmentAttr6.SelectedValue == ATTRIBUTE_NEW ? "float:left;display:block" : "float:left;display:none";
        div_assignment7.Attributes["style"] = ListBoxAssignmentAttr7.SelectedValue == ATTRIBUTE_NEW ? "float:left;display:block" : "float:left;display:none";
        div_assignment8.Attributes["style"] = ListBoxAssignmentAttr8.SelectedValue == ATTRIBUTE_NEW ? "float:left;display:block" : "float:left;display:none";
        div_assignment9.Attributes["style"] = ListBoxAssignmentAttr9.SelectedValue == ATTRIBUTE_NEW ? "float:left;display:block" : "float:left;display:none";
        div_assignment10.Attributes["style"] = ListBoxAssignmentAttr10.SelectedValue == ATTRIBUTE_NEW ? "float:left;display:block" : "float:left;display:none";
        div_assignment11.Attributes["style"] = ListBoxAssignmentAttr11.SelectedValue == ATTRIBUTE_NEW ? "float:left;display:block" : "float:left;display:none";
        div_assignment12.Attributes["style"] = ListBoxAssignmentAttr12.SelectedValue == ATTRIBUTE_NEW ? "float:left;display:block" : "float:left;display:none";
    }

    /// <summary>
    /// Returns the attribute choices for every assignment row. The first entry is empty, the second
    /// is ATTRIBUTE_NEW, and then come the attribute names of the standard template or of all eight
    /// condition templates. Names shared by several condition templates are added once per
    /// template, and ListBox keeps the duplicates.
    /// </summary>
    private System.Collections.ArrayList GetTemplateAttributes() {
        System.Collections.ArrayList attributes = new System.Collections.ArrayList();
        // These two fixed leading entries explain the SelectedIndex > 0 test in ImportCSV. Index 0
        // means no attribute, and index 1 means the name typed in the text box.
        attributes.Add(string.Empty);
        attributes.Add(ATTRIBUTE_NEW);

        if (RadioButtonStandardTemplate.Checked) {
            attributes.AddRange(GetTemplateAttributes(ListBoxStandardTemplate.SelectedValue));

        } else if (RadioButtonConditionalTemplate.Checked) {
            attributes.AddRange(GetTemplateAttributes(ListBoxCondition1.SelectedValue));
            attributes.AddRange(GetTemplateAttributes(ListBoxCondition2.SelectedValue));
            attributes.AddRange(GetTemplateAttributes(ListBoxCondition3.SelectedValue));
            attributes.AddRange(GetTemplateAttributes(ListBoxCondition4.SelectedValue));
            attributes.AddRange(GetTemplateAttributes(ListBoxCondition5.SelectedValue));
            attributes.AddRange(GetTemplateAttributes(ListBoxCondition6.SelectedValue));
            attributes.AddRange(GetTemplateAttributes(ListBoxCondition7.SelectedValue));
            attributes.AddRange(GetTemplateAttributes(ListBoxCondition8.SelectedValue));
        }

        return attributes;
    }

    /// <summary>
    /// Each *.txt file directly inside TemplatePath\template yields one attribute name without its
    /// extension, so "Brightness.txt" gives "Brightness". An empty template name or a folder that
    /// does not exist yields an empty list.
    /// </summary>
    private System.Collections.ArrayList GetTemplateAttributes(string template) {
        System.Collections.ArrayList attributes = new System.Collections.ArrayList();
        if (string.IsNullOrEmpty(template)) {
            return attributes;
        }
        string path = Visi2Helper.TemplatePath + System.IO.Path.DirectorySeparatorChar + template;
        if (System.IO.Directory.Exists(path)) {
            foreach (string file in System.IO.Directory.GetFiles(path, "*.txt")) {
                attributes.Add(System.IO.Path.GetFileNameWithoutExtension(file));
            }
        }

        return attributes;
    }

    /// <summary>
    /// Reads the first line of the CSV file and splits it on ';'. Without a header row, and for any
    /// empty header cell, it returns the resource word COLUMN followed by the 1-based position. For
    /// example, "Name;;Room" with a header row gives "Name", COLUMN+"2", "Room", and the same line
    /// without a header row gives COLUMN+"1" to COLUMN+"3".
    /// </summary>
    private IEnumerable<string> GetColumnNames() {
        // read header file
        System.IO.StreamReader sr = new System.IO.StreamReader(GetCSVFilePath());
        string data = sr.ReadLine();
        // An empty or absent first line stops step two with an exception, because no column list
        // could be built.
        if (string.IsNullOrEmpty(data)) {
            throw new System.IO.FileLoadException("CSV-File seems to be empty.");
        }
        // The split is a plain split on ';' with no quote handling, while ImportCSV parses records
        // with CsvReader. The two agree on field positions only as far as the header contains no
        // quoted separators.
        string[] coloms = data.Split(";".ToCharArray());
        sr.Close();

        // if header column are empty set default-name.
        for (int i = 0; i < coloms.Length; i++) {
            if (!CheckBoxHasHeaderRow.Checked || string.IsNullOrEmpty(coloms[i])) {
                coloms[i] = Resources.Resource.COLUMN + (i + 1);
            }
        }

        return coloms;
    }
    #endregion
    #region -- Update Steps ------

    /// <summary>
    /// Switches between the standard template and conditional templates. It rebuilds the attribute
    /// lists from the newly active template source and shows the condition block only for the
    /// conditional choice.
    /// </summary>
    protected void RadioButtonTemplate_CheckedChanged(object sender, EventArgs e) {
        InitAssignmentAttributes();
        DivConditionalTemplate.Attributes["style"] = RadioButtonConditionalTemplate.Checked ? "display:block" : "display:none";
    }

    /// <summary>
    /// Shows the div of the current step and hides the other two. An unknown CurrentStep value
    /// hides all three.
    /// </summary>
    private void UpdateSteps() {
        div_step1.Attributes["style"] = (CurrentStep.Value == STEP_1 ? "display:;" : "display:none;");
        div_step2.Attributes["style"] = (CurrentStep.Value == STEP_2 ? "display:;" : "display:none;");
        div_step3.Attributes["style"] = (CurrentStep.Value == STEP_3 ? "display:;" : "display:none;");
    }

    /// <summary>
    /// Moves back one step. From step one it leaves the wizard and passes the current query string
    /// on unchanged.
    /// </summary>
    protected void ButtonPrevClicked(object sender, EventArgs e) {
        if (CurrentStep.Value == STEP_3) {
            CurrentStep.Value = STEP_2;

        } else if (CurrentStep.Value == STEP_2) {
            CurrentStep.Value = STEP_1;

        } else if (CurrentStep.Value == STEP_1) {
            Response.Redirect("ImportExport.aspx?" + Request.QueryString);
        }

        UpdateSteps();
    }

    protected void ButtonImportClicked(object sender, EventArgs e) {
        // Nothing changes when validation fails. The messages appear in the validation row and the
        // wizard stays on step two.
        if (ValidateImportCSV()) {
            CurrentStep.Value = STEP_3;
            UpdateSteps();
            // import csv
            ImportCSV();
        }
    }

    #endregion
    #region -- Import CSV ------

    /// <summary>
    /// Performs the import. It copies the CSV into a new timestamped backup folder, then reads each
    /// record. For each record it applies the filter, resolves the target folder, backs up an
    /// existing subfolder, deletes it or checks the template and existence rules, then creates the
    /// subfolder from the template or keeps it, and writes the assignment values. Each record lands
    /// in exactly one of the created, updated, deleted or ignored lists, and the finally block
    /// shows those lists even when the import stops with an exception part-way through.
    /// </summary>
    private void ImportCSV() {
        System.Collections.ArrayList ignoredNodes = new System.Collections.ArrayList();
        System.Collections.ArrayList addedNodes = new System.Collections.ArrayList();
        System.Collections.ArrayList modifiedNodes = new System.Collections.ArrayList();
        System.Collections.ArrayList deletedNodes = new System.Collections.ArrayList();

        // Holds the text of the record being processed, so that the error message can name the
        // record at which an exception occurred.
        string currentNode = string.Empty;
        LumenWorks.Framework.IO.Csv.CsvReader csv = null;
        try {
            // create backupfolder, copy import file and create reader
            string csvFile = GetCSVFilePath();
            // One backup folder per import run, named from the current time in "yyyy-MM-dd-HHmmss"
            // format plus "-csvimport".
            string backupPath = Visi2Helper.BackupPath + System.IO.Path.DirectorySeparatorChar + DateTime.Now.ToString("yyyy-MM-dd-HHmmss") + "-csvimport";
            HouseBaseData.HBNode backupNode = new HouseBaseData.HBNode(backupPath);
            backupNode.MakePath();
            HouseBaseData.IOAccess.FileCopy(csvFile, backupNode.HouseBasePath + System.IO.Path.DirectorySeparatorChar + System.IO.Path.GetFileName(csvFile), false);
            // Records are read with the system's default ANSI encoding and ';' as delimiter. The
            // header flag tells the reader whether to treat the first line as field names.
            csv = new LumenWorks.Framework.IO.Csv.CsvReader(
                new System.IO.StreamReader(csvFile, System.Text.Encoding.Default), CheckBoxHasHeaderRow.Checked, ';'
            );
            // The header line is listed among the ignored lines so that the summary accounts for
            // every line of the file.
            if (CheckBoxHasHeaderRow.Checked) {
                currentNode = string.Join(" | ", csv.GetFieldHeaders());
                ignoredNodes.Add(currentNode + " (" + Resources.Resource.HEADER + ")");
            }
            while (csv.ReadNextRecord()) {
                string[] row = new string[csv.FieldCount];
                csv.CopyCurrentRecordTo(row);
                // Fields are joined with " | " for the summary, so the record "Lamp;1" is shown as
                // "Lamp | 1".
                currentNode = string.Join(" | ", row);

                // check filter OK
                if (CheckBoxFilter.Checked && GetFilterColumn(row) != TextBoxFilterText.Text) {
                    ignoredNodes.Add(currentNode + " (" + Resources.Resource.CONFIG_CSV_IMPORT_FILTER_NEGATIVE + ")");
                    continue;
                }

                // get housebase node (actors or sensors) and subnode (device)
                HouseBaseData.HBNode hbNode = GetNode(row);
                if (hbNode.Exists()) {
                    hbNode.MakePath();
                }
                // The subfolder name is the node-name column with any matching assignment suffix
                // removed, passed through MakeCompatibleFilename. Records "Lamp_on" and "Lamp_off"
                // with suffixes "_on" and "_off" therefore both target the subfolder "Lamp".
                HouseBaseData.HBNode hbSubNode = hbNode.GetSubNode(HouseBaseData.HBNode.MakeCompatibleFilename(GetNodeNameWithoutSuffix(row)));
                // The backup is taken before any delete or overwrite below. BackupFolder copies a
                // given subfolder only once per run, so when several records target the same
                // subfolder the backup holds its state from before the import.
                if (hbSubNode.Exists()) {
                    // create backup because node is overwrite or deleted
                    BackupFolder(hbSubNode.HouseBasePath, backupNode.HouseBasePath);
                }

                // delete node?
                if (CheckBoxDeleteNode.Checked && GetDeleteNodeColumn(row) == TextBoxDeleteNode.Text) {
                    if (hbSubNode.Exists()) {
                        hbSubNode.Delete();
                    }
                    deletedNodes.Add(currentNode);
                    continue;
                }

                // check template OK
                if (RadioButtonConditionalTemplate.Checked) {
                    // Records whose condition column is empty, or whose value matches no condition
                    // row that has a template, are skipped and reported.
                    if (string.IsNullOrEmpty(GetConditionalColumn(row)) || string.IsNullOrEmpty(GetTemplatePath(row))) {
                        ignoredNodes.Add(currentNode + " (" + Resources.Resource.CONFIG_CSV_IMPORT_MSG_ERR_TEMPLATE_NOT_FOUND + ")");
                        continue;
                    }
                }

                // check createifnotexists
                if (!CheckBoxCreateNodeIfNotExist.Checked && !hbSubNode.Exists()) {
                    ignoredNodes.Add(currentNode + " (" + Resources.Resource.CONFIG_CSV_IMPORT_MSG_ERR_NODE_DOES_NOT_EXISTS + ")");
                    continue;
                }

                // check overwrite
                if (hbSubNode.Exists() && CheckBoxIfExistOverwrite.Checked) {
                    hbSubNode.Delete();
                }

                // create or mofify node
                if (!hbSubNode.Exists()) {
                    // GetTemplatePath gives TemplatePath plus the selected template, and the whole
                    // template folder is copied into the new subfolder.
                    string path = GetTemplatePath(row);
                    hbSubNode = hbNode.CreateSubNode(GetNodeNameWithoutSuffix(row), false);
                    HouseBaseData.IOAccess.DirectoryCopy(path, hbSubNode.HouseBasePath, null, false);
                    addedNodes.Add(currentNode);
                } else {
                    modifiedNodes.Add(currentNode);
                }
                // The suffix found in the node name decides which assignment rows apply to this
                // record. Only rows whose own trimmed, lowercased suffix equals it are written.
                // When no suffix matched, the value is empty, so only rows with a blank suffix
                // apply.
                string suffix = GetMatchingSuffix(row);
                // Example with row 1 set to (column "Level", attribute "Brightness", suffix blank)
                // and row 2 set to (column "State", attribute "Power", suffix "_on"). The record
                // "Lamp_on" writes only Power, and the record "Lamp" writes only Brightness.
                // SelectedIndex > 0 skips unused rows, and attribute index 1 takes the name from
                // the text box.
                if (TextBoxAssignmentSuffix1.Text.Trim().ToLower() == suffix && ListBoxAssignmentRow1.SelectedIndex > 0 && ListBoxAssignmentAttr1.SelectedIndex > 0) {
                    WriteValueToHouseBase(hbSubNode, ListBoxAssignmentAttr1.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr1.SelectedValue : TextBoxAssignmentAttr1.Text, row[ListBoxAssignmentRow1.SelectedIndex - 1]);
                }
                if (TextBoxAssignmentSuffix2.Text.Trim().ToLower() == suffix && ListBoxAssignmentRow2.SelectedIndex > 0 && ListBoxAssignmentAttr2.SelectedIndex > 0) {
                    WriteValueToHouseBase(hbSubNode, ListBoxAssignmentAttr2.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr2.SelectedValue : TextBoxAssignmentAttr2.Text, row[ListBoxAssignmentRow2.SelectedIndex - 1]);
                }
                if (TextBoxAssignmentSuffix3.Text.Trim().ToLower() == suffix && ListBoxAssignmentRow3.SelectedIndex > 0 && ListBoxAssignmentAttr3.SelectedIndex > 0) {
                    WriteValueToHouseBase(hbSubNode, ListBoxAssignmentAttr3.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr3.SelectedValue : TextBoxAssignmentAttr3.Text, row[ListBoxAssignmentRow3.SelectedIndex - 1]);
                }
                if (TextBoxAssignmentSuffix4.Text.Trim().ToLower() == suffix && ListBoxAssignmentRow4.SelectedIndex > 0 && ListBoxAssignmentAttr4.SelectedIndex > 0) {
                    WriteValueToHouseBase(hbSubNode, ListBoxAssignmentAttr4.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr4.SelectedValue : TextBoxAssignmentAttr4.Text, row[ListBoxAssignmentRow4.SelectedIndex - 1]);
                }
                if (TextBoxAssignmentSuffix5.Text.Trim().ToLower() == suffix && ListBoxAssignmentRow5.SelectedIndex > 0 && ListBoxAssignmentAttr5.SelectedIndex > 0) {
                    WriteValueToHouseBase(hbSubNode, ListBoxAssignmentAttr5.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr5.SelectedValue : TextBoxAssignmentAttr5.Text, row[ListBoxAssignmentRow5.SelectedIndex - 1]);
                }
                if (TextBoxAssignmentSuffix6.Text.Trim().ToLower() == suffix && ListBoxAssignmentRow6.SelectedIndex > 0 && ListBoxAssignmentAttr6.SelectedIndex > 0) {
                    WriteValueToHouseBase(hbSubNode, ListBoxAssignmentAttr6.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr6.SelectedValue : TextBoxAssignmentAttr6.Text, row[ListBoxAssignmentRow6.SelectedIndex - 1]);
                }
                if (TextBoxAssignmentSuffix7.Text.Trim().ToLower() == suffix && ListBoxAssignmentRow7.SelectedIndex > 0 && ListBoxAssignmentAttr7.SelectedIndex > 0) {
                    WriteValueToHouseBase(hbSubNode, ListBoxAssignmentAttr7.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr7.SelectedValue : TextBoxAssignmentAttr7.Text, row[ListBoxAssignmentRow7.SelectedIndex - 1]);
                }
                if (TextBoxAssignmentSuffix8.Text.Trim().ToLower() == suffix && ListBoxAssignmentRow8.SelectedIndex > 0 && ListBoxAssignmentAttr8.SelectedIndex > 0) {
                    WriteValueToHouseBase(hbSubNode, ListBoxAssignmentAttr8.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr8.SelectedValue : TextBoxAssignmentAttr8.Text, row[ListBoxAssignmentRow8.SelectedIndex - 1]);
                }
                if (TextBoxAssignmentSuffix9.Text.Trim().ToLower() == suffix && ListBoxAssignmentRow9.SelectedIndex > 0 && ListBoxAssignmentAttr9.SelectedIndex > 0) {
                    WriteValueToHouseBase(hbSubNode, ListBoxAssignmentAttr9.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr9.SelectedValue : TextBoxAssignmentAttr9.Text, row[ListBoxAssignmentRow9.SelectedIndex - 1]);
                }
                if (TextBoxAssignmentSuffix10.Text.Trim().ToLower() == suffix && ListBoxAssignmentRow10.SelectedIndex > 0 && ListBoxAssignmentAttr10.SelectedIndex > 0) {
                    WriteValueToHouseBase(hbSubNode, ListBoxAssignmentAttr10.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr10.SelectedValue : TextBoxAssignmentAttr10.Text, row[ListBoxAssignmentRow10.SelectedIndex - 1]);
                }
                if (TextBoxAssignmentSuffix11.Text.Trim().ToLower() == suffix && ListBoxAssignmentRow11.SelectedIndex > 0 && ListBoxAssignmentAttr11.SelectedIndex > 0) {
                    WriteValueToHouseBase(hbSubNode, ListBoxAssignmentAttr11.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr11.SelectedValue : TextBoxAssignmentAttr11.Text, row[ListBoxAssignmentRow11.SelectedIndex - 1]);
                }
                if (TextBoxAssignmentSuffix12.Text.Trim().ToLower() == suffix && ListBoxAssignmentRow12.SelectedIndex > 0 && ListBoxAssignmentAttr12.SelectedIndex > 0) {
                    WriteValueToHouseBase(hbSubNode, ListBoxAssignmentAttr12.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr12.SelectedValue : TextBoxAssignmentAttr12.Text, row[ListBoxAssignmentRow12.SelectedIndex - 1]);
                }
            }
            // Reached only when every record was processed. Any earlier exception jumps to the
            // catch block, which leaves the records after the failing one untouched.
            LiteralSummaryError.Text = string.Empty;
            // The success text names the backup folder of this run, where the CSV copy and the
            // pre-import state of each touched subfolder were stored.
            LiteralSummaryErrorMessage.Text = string.Empty; LiteralSummery.Text = Resources.Resource.MSG_SUCCESS_IMPORTED_INTO_HOUSEBASE + " '" + new System.IO.DirectoryInfo(backupNode.HouseBasePath) + "'";
        } catch (Exception ex) {
            LiteralSummery.Text = string.Empty;
            // The resource text is a format string whose {0} receives the exception message.
            LiteralSummaryError.Text = string.Format(Resources.Resource.MSG_ERROR_ON_IMPORT + "<br/><br/>", ex.Message);
            // Shows the record that was being processed when the exception occurred, followed by
            // the HTML-encoded stack trace.
            LiteralSummaryErrorMessage.Text = Resources.Resource.LINE + ": <b>" + currentNode + "</b><br/>" + System.Web.HttpUtility.HtmlEncode(ex.StackTrace);
        } finally {
            if (csv != null) {
                // Disposing the reader also closes the file stream it was given.
                csv.Dispose();
            }
            // logging
            LiteralCreated.Text = string.Empty;
            // Each summary block is shown only when its list has entries, with one record per
            // line.
            DivCreated.Attributes["style"] = addedNodes.Count > 0 ? string.Empty : "display:none";
            foreach (string item in addedNodes) {
                LiteralCreated.Text += item + "<br/>";
            }

            LiteralUpdated.Text = string.Empty;
            DivUpdated.Attributes["style"] = modifiedNodes.Count > 0 ? string.Empty : "display:none";
            foreach (string item in modifiedNodes) {
                LiteralUpdated.Text += item + "<br/>";
            }

            LiteralDeleted.Text = string.Empty;
            DivDeleted.Attributes["style"] = deletedNodes.Count > 0 ? string.Empty : "display:none";
            foreach (string item in deletedNodes) {
                LiteralDeleted.Text += item + "<br/>";
            }

            LiteralIgnored.Text = string.Empty;
            DivIgnored.Attributes["style"] = ignoredNodes.Count > 0 ? string.Empty : "display:none";
            foreach (string item in ignoredNodes) {
                LiteralIgnored.Text += item + "<br/>";
            }
        }
    }

    /// <summary>
    /// Writes one attribute to a node. An empty attribute name writes nothing. An empty value is
    /// written unless "ignore empty values" is checked, so with the box unchecked an empty CSV cell
    /// clears the attribute.
    /// </summary>
    private void WriteValueToHouseBase(HouseBaseData.HBNode node, string key, string value) {
        if (node == null || string.IsNullOrEmpty(key)) {
            return;
        }

        if (!string.IsNullOrEmpty(value) || !CheckBoxIgnoreEmptyValue.Checked) {
            node.WriteText(key, value, false);
        }
    }

    /// <summary>
    /// Copies an existing subfolder into the backup folder under its last three path segments, so
    /// "...\Actors\Dimmer\Hall" is copied to dest\Actors\Dimmer\Hall. A path with fewer than three
    /// segments is not copied.
    /// </summary>
    private void BackupFolder(string src, string dest) {
        System.IO.DirectoryInfo di = new System.IO.DirectoryInfo(src);
        if (di.Parent == null || di.Parent.Parent == null) {
            return;
        }
        dest = dest + System.IO.Path.DirectorySeparatorChar + di.Parent.Parent.Name + System.IO.Path.DirectorySeparatorChar + di.Parent.Name + System.IO.Path.DirectorySeparatorChar + di.Name;
        HouseBaseData.HBNode destNode = new HouseBaseData.HBNode(dest);
        // The copy happens only when the target does not exist yet, so a later record for the same
        // subfolder does not replace the first backup, which was taken before any change.
        if (!destNode.Exists()) {
            destNode.MakePath();
            HouseBaseData.IOAccess.DirectoryCopy(src, dest, null, false);
        }
    }

    /// <summary>
    /// Passes the folder and a zip name built from its last segment, such as "x.zip" for "...\x",
    /// to ZipHelper.ZipFiles, then deletes the folder and its contents.
    /// </summary>
    private void ZipFolder(string dir) {
        System.IO.DirectoryInfo di = new System.IO.DirectoryInfo(dir);
        InterfacesAndClasses2.ZipHelper.ZipFiles(dir, di.Name + ".zip", null);
        HouseBaseData.IOAccess.DirectoryDelete(di.FullName, true);
    }

    /// <summary>
    /// Returns the field selected as node name. The length test returns an empty name when the
    /// record has fewer fields than the selected column's position, so a short record with node
    /// column 5 and only 3 fields yields "".
    /// </summary>
    private string GetNodeName(string[] fields) {
        string name = string.Empty;
        if (fields.Length >= ListBoxNodeName.SelectedIndex) {
            name = fields[ListBoxNodeName.SelectedIndex - 1];
        }
        return name;
    }

    /// <summary>
    /// Example: node field "Lamp_ON" with a matching suffix "_on" gives "Lamp". With no match, the
    /// suffix is empty and only surrounding spaces are removed.
    /// </summary>
    private string GetNodeNameWithoutSuffix(string[] fields) {
        string name = GetNodeName(fields);
        string suffix = GetMatchingSuffix(fields);
        name = GetStringWithoutSuffix(name, suffix);
        return name;
    }

    /// <summary>
    /// Returns the trimmed, lowercased suffix of the first assignment row, in order 1 to 12, that
    /// the node name ends with, or "" when none matches. Row order matters. If row 1 has "on" and
    /// row 2 has "_on", the name "Lamp_on" matches "on" and the subfolder becomes "Lamp_".
    /// </summary>
    private string GetMatchingSuffix(string[] fields) {
        string name = GetNodeName(fields);
        string output = string.Empty;
        if (IsMatchSuffix(name, TextBoxAssignmentSuffix1.Text)) {
            output = TextBoxAssignmentSuffix1.Text.Trim().ToLower();

        } else if (IsMatchSuffix(name, TextBoxAssignmentSuffix2.Text)) {
            output = TextBoxAssignmentSuffix2.Text.Trim().ToLower();

        } else if (IsMatchSuffix(name, TextBoxAssignmentSuffix3.Text)) {
            output = TextBoxAssignmentSuffix3.Text.Trim().ToLower();

        } else if (IsMatchSuffix(name, TextBoxAssignmentSuffix4.Text)) {
            output = TextBoxAssignmentSuffix4.Text.Trim().ToLower();

        } else if (IsMatchSuffix(name, TextBoxAssignmentSuffix5.Text)) {
            output = TextBoxAssignmentSuffix5.Text.Trim().ToLower();

        } else if (IsMatchSuffix(name, TextBoxAssignmentSuffix6.Text)) {
            output = TextBoxAssignmentSuffix6.Text.Trim().ToLower();

        } else if (IsMatchSuffix(name, TextBoxAssignmentSuffix7.Text)) {
            output = TextBoxAssignmentSuffix7.Text.Trim().ToLower();

        } else if (IsMatchSuffix(name, TextBoxAssignmentSuffix8.Text)) {
            output = TextBoxAssignmentSuffix8.Text.Trim().ToLower();

        } else if (IsMatchSuffix(name, TextBoxAssignmentSuffix9.Text)) {
            output = TextBoxAssignmentSuffix9.Text.Trim().ToLower();

        } else if (IsMatchSuffix(name, TextBoxAssignmentSuffix10.Text)) {
            output = TextBoxAssignmentSuffix10.Text.Trim().ToLower();

        } else if (IsMatchSuffix(name, TextBoxAssignmentSuffix11.Text)) {
            output = TextBoxAssignmentSuffix11.Text.Trim().ToLower();

        } else if (IsMatchSuffix(name, TextBoxAssignmentSuffix12.Text)) {
            output = TextBoxAssignmentSuffix12.Text.Trim().ToLower();
        }
        return output;
    }

    /// <summary>
    /// Compares without regard to case or surrounding spaces. Example: name "Lamp_ON" and suffix "
    /// _on " give "lamp_on", which ends with "_on", so the result is true. A blank suffix never
    /// matches.
    /// </summary>
    private static bool IsMatchSuffix(string nodeName, string suffix) {
        suffix = suffix.Trim().ToLower();
        nodeName = nodeName.Trim().ToLower();
        if (string.IsNullOrEmpty(suffix)) {
            return false;
        }
        if (nodeName == suffix) {
            // skip if equal because, we do not want to delete sth. completly.
            return false;
        }
        return nodeName.EndsWith(suffix);
    }

    /// <summary>
    /// Removes as many characters from the end as the trimmed suffix is long, after trimming the
    /// input. For " Lamp_L " with "_l", the trimmed "Lamp_L" has 6 characters, 2 are removed, and
    /// the result is "Lamp". It relies on the caller having checked the match with IsMatchSuffix.
    /// </summary>
    private static string GetStringWithoutSuffix(string s, string suffix) {
        return s.Trim().Substring(0, s.Trim().Length - suffix.Trim().Length).Trim();
    }

    /// <summary>
    /// Returns the field of the filter column using the same position-to-field mapping as
    /// GetNodeName. This value is compared exactly against the filter text.
    /// </summary>
    private string GetFilterColumn(string[] fields) {
        if (fields.Length >= ListBoxFilterColumn.SelectedIndex) {
            return fields[ListBoxFilterColumn.SelectedIndex - 1];
        }
        return string.Empty;
    }

    /// <summary>
    /// The value read here decides the condition row in GetNode and GetTemplatePath. Both trim it
    /// and compare it without regard to case.
    /// </summary>
    private string GetConditionalColumn(string[] fields) {
        if (fields.Length >= ListBoxConditionalColumn.SelectedIndex) {
            return fields[ListBoxConditionalColumn.SelectedIndex - 1];
        }
        return string.Empty;
    }

    /// <summary>
    /// Deletion is compared exactly, case included, against the delete text in ImportCSV.
    /// </summary>
    private string GetDeleteNodeColumn(string[] fields) {
        if (fields.Length >= ListBoxDeleteNode.SelectedIndex) {
            return fields[ListBoxDeleteNode.SelectedIndex - 1];
        }
        return string.Empty;
    }

    /// <summary>
    /// Resolves the category and device folder for a record. The defaults come from the query
    /// string. With conditional templates, the first condition row whose text equals the record's
    /// condition value, ignoring case and surrounding spaces, supplies its category and device.
    /// When no row matches, the defaults remain.
    /// </summary>
    private HouseBaseData.HBNode GetNode(string[] fields) {
        string category = Request.QueryString["category"];
        string device = Request.QueryString["device"];
        if (RadioButtonConditionalTemplate.Checked) {
            string condition = GetConditionalColumn(fields).Trim();
            if (TextBoxCondition1.Text.Trim().ToLower() == condition.ToLower()) {
                category = ListBoxConditionCategory1.SelectedValue;
                device = ListBoxConditionDevice1.SelectedValue;

            } else if (TextBoxCondition2.Text.Trim().ToLower() == condition.ToLower()) {
                category = ListBoxConditionCategory2.SelectedValue;
                device = ListBoxConditionDevice2.SelectedValue;

            } else if (TextBoxCondition3.Text.Trim().ToLower() == condition.ToLower()) {
                category = ListBoxConditionCategory3.SelectedValue;
                device = ListBoxConditionDevice3.SelectedValue;

            } else if (TextBoxCondition4.Text.Trim().ToLower() == condition.ToLower()) {
                category = ListBoxConditionCategory4.SelectedValue;
                device = ListBoxConditionDevice4.SelectedValue;

            } else if (TextBoxCondition5.Text.Trim().ToLower() == condition.ToLower()) {
                category = ListBoxConditionCategory5.SelectedValue;
                device = ListBoxConditionDevice5.SelectedValue;

            } else if (TextBoxCondition6.Text.Trim().ToLower() == condition.ToLower()) {
                category = ListBoxConditionCategory6.SelectedValue;
                device = ListBoxConditionDevice6.SelectedValue;

            } else if (TextBoxCondition7.Text.Trim().ToLower() == condition.ToLower()) {
                category = ListBoxConditionCategory7.SelectedValue;
                device = ListBoxConditionDevice7.SelectedValue;

            } else if (TextBoxCondition8.Text.Trim().ToLower() == condition.ToLower()) {
                category = ListBoxConditionCategory8.SelectedValue;
                device = ListBoxConditionDevice8.SelectedValue;
            }
        }
        // The folder is HouseBasePath\category\device. The import stops with an exception when
        // IsPathWithinHouseBasePath rejects the combined path.
        string nodePath = System.IO.Path.Combine(Visi2Helper.HouseBasePath, category, device);
        if (!Visi2Helper.IsPathWithinHouseBasePath(nodePath)) {
            throw new UnauthorizedAccessException("Node is not located in the housebase folder.");
        }
        return new HouseBaseData.HBNode(nodePath);
    }

    /// <summary>
    /// Returns the template folder for a record, or null when none applies. For a standard template
    /// every record gets the same folder. For conditional templates the row is chosen by the same
    /// matching as in GetNode, so a record always pairs its target folder with the template of the
    /// same condition row.
    /// </summary>
    private string GetTemplatePath(string[] fields) {
        string path = string.Empty;
        if (RadioButtonStandardTemplate.Checked) {
            path = ListBoxStandardTemplate.SelectedValue;

        } else if (RadioButtonConditionalTemplate.Checked) {
            string condition = GetConditionalColumn(fields).Trim().ToLower();
            if (TextBoxCondition1.Text.Trim().ToLower() == condition) {
                path = ListBoxCondition1.SelectedValue;

            } else if (TextBoxCondition2.Text.Trim().ToLower() == condition) {
                path = ListBoxCondition2.SelectedValue;

            } else if (TextBoxCondition3.Text.Trim().ToLower() == condition) {
                path = ListBoxCondition3.SelectedValue;

            } else if (TextBoxCondition4.Text.Trim().ToLower() == condition) {
                path = ListBoxCondition4.SelectedValue;

            } else if (TextBoxCondition5.Text.Trim().ToLower() == condition) {
                path = ListBoxCondition5.SelectedValue;

            } else if (TextBoxCondition6.Text.Trim().ToLower() == condition) {
                path = ListBoxCondition6.SelectedValue;

            } else if (TextBoxCondition7.Text.Trim().ToLower() == condition) {
                path = ListBoxCondition7.SelectedValue;

            } else if (TextBoxCondition8.Text.Trim().ToLower() == condition) {
                path = ListBoxCondition8.SelectedValue;
            }
        }
        // An empty selection, either the empty entry or no matching condition, gives null, which
        // ImportCSV reports as "template not found".
        if (!string.IsNullOrEmpty(path)) {
            return Visi2Helper.TemplatePath + @"\" + path;
        }
        return null;
    }

    #endregion
    #region -- Import CSV Validation ------

    /// <summary>
    /// Collects every failed rule as a line in LiteralValidation rather than stopping at the first
    /// one. It returns true only when no message was added, and shows the validation row only when
    /// there are messages.
    /// </summary>
    private bool ValidateImportCSV() {
        LiteralValidation.Text = string.Empty;

        // NodeName required
        if (string.IsNullOrEmpty(ListBoxNodeName.SelectedValue)) {
            LiteralValidation.Text += Resources.Resource.CONFIG_CSV_IMPORT_MSG_ERR_NODENAME_REQUIRED + "<br/>";
        }

        // Filter not empty
        if (CheckBoxFilter.Checked) {
            if (string.IsNullOrEmpty(ListBoxFilterColumn.SelectedValue) || string.IsNullOrEmpty(TextBoxFilterText.Text)) {
                LiteralValidation.Text += Resources.Resource.CONFIG_CSV_IMPORT_MSG_ERR_FILTER_REQUIRED + "<br/>";
            }
        }

        // Standard Template
        if (RadioButtonStandardTemplate.Checked && string.IsNullOrEmpty(ListBoxStandardTemplate.SelectedValue)) {
            LiteralValidation.Text += Resources.Resource.CONFIG_CSV_IMPORT_MSG_ERR_DEFAULT_TEMPLATE_REQUIRED + "<br/>";
        }

        // Conditional Template
        if (RadioButtonConditionalTemplate.Checked) {
            if (string.IsNullOrEmpty(ListBoxConditionalColumn.SelectedValue)) {
                LiteralValidation.Text += Resources.Resource.CONFIG_CSV_IMPORT_MSG_ERR_COLUMN_REQUIRED + "</br>";
            }
            // Only condition row one is required. Rows two to eight may stay blank.
            if (string.IsNullOrEmpty(TextBoxCondition1.Text) || string.IsNullOrEmpty(ListBoxCondition1.SelectedValue)) {
                LiteralValidation.Text += Resources.Resource.CONFIG_CSV_IMPORT_MSG_ERR_COLUMN_CONDITION_REQUIRED + ".<br/>";
            }
        }

        // Assignment
        if (string.IsNullOrEmpty(ListBoxAssignmentRow1.SelectedValue) || string.IsNullOrEmpty(ListBoxAssignmentAttr1.SelectedValue)) {
            LiteralValidation.Text += Resources.Resource.CONFIG_CSV_IMPORT_MSG_ERR_ATTRIBUTE_REQUIRED + "<br/>";
        }
        // Any of the twelve rows that selects ATTRIBUTE_NEW with a blank text box adds this single
        // message once.
        if ((ListBoxAssignmentAttr1.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr1.Text.Trim()))
            || (ListBoxAssignmentAttr2.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr2.Text.Trim()))
            || (ListBoxAssignmentAttr3.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr3.Text.Trim()))
            || (ListBoxAssignmentAttr4.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr4.Text.Trim()))
            || (ListBoxAssignmentAttr5.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr5.Text.Trim()))
            || (ListBoxAssignmentAttr6.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr6.Text.Trim()))
            || (ListBoxAssignmentAttr7.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr7.Text.Trim()))
            || (ListBoxAssignmentAttr8.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr8.Text.Trim()))
            || (ListBoxAssignmentAttr9.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr9.Text.Trim()))
            || (ListBoxAssignmentAttr10.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr10.Text.Trim()))
            || (ListBoxAssignmentAttr11.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr11.Text.Trim()))
            || (ListBoxAssignmentAttr12.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr12.Text.Trim()))
        ) {
            LiteralValidation.Text += Resources.Resource.CONFIG_CSV_IMPORT_MSG_ERR_ATTRIBUTE_NAME_REQUIRED + "<br/>";
        }

        // Delete Node
        if (CheckBoxDeleteNode.Checked) {
            if (string.IsNullOrEmpty(ListBoxDeleteNode.SelectedValue) || string.IsNullOrEmpty(TextBoxDeleteNode.Text)) {
                LiteralValidation.Text += Resources.Resource.CONFIG_CSV_IMPORT_MSG_ERR_DELETE_NODE_REQUIRED + "<br/>";
            }
        }

        tr_validation.Attributes["style"] = (!string.IsNullOrEmpty(LiteralValidation.Text) ? string.Empty : "display:none");
        return string.IsNullOrEmpty(LiteralValidation.Text);
    }

    #endregion

    #region -- Download XML ------
    /// <summary>
    /// Sends the current settings as an XML attachment instead of a page. The file name combines
    /// the current date with the lowercased category and device, for example
    /// "&lt;date&gt;-import-actors-dimmer.xml".
    /// </summary>
    protected void DownloadXMLClicked(object sender, EventArgs e) {
        string file = "attachment; filename=" + DateTime.Now.ToString("yyyy-MM-dd") + "-import-" + Request.QueryString["category"].ToLower() + "-" + Request.QueryString["device"].ToLower() + ".xml";
        // The response is cleared first so that only the XML written below reaches the browser.
        Response.Clear();
        Response.AddHeader("content-disposition", file);
        Response.ContentType = "text/xml";
        Response.ContentEncoding = System.Text.Encoding.UTF8;
        Response.Cache.SetCacheability(HttpCacheability.NoCache);
        Response.Cache.SetAllowResponseInBrowserHistory(true);

        // create export xml
        System.Xml.XmlDocument doc = CreateImportXmlDocument();

        // send xml to browser
        doc.Save(Response.Output);
        // Response.End stops the page at this point, so no page markup follows the XML.
        Response.End();
    }

    /// <summary>
    /// Gathers the wizard's current choices into ImportSettings and serialises them with
    /// ImportExportXmlHelper. The result is the format that LoadXmlTemplate reads back when the
    /// page is opened with a template parameter.
    /// </summary>
    private System.Xml.XmlDocument CreateImportXmlDocument() {
        // filter
        System.Collections.DictionaryEntry filter = new System.Collections.DictionaryEntry();
        if (CheckBoxFilter.Checked) {
            filter.Key = ListBoxFilterColumn.SelectedValue;
            filter.Value = TextBoxFilterText.Text;
        }

        // conditionals
        string conditionalColumn = string.Empty;
        System.Collections.ArrayList conditions = new System.Collections.ArrayList();
        // Conditions are saved only for the conditional choice. The conditional column is saved as
        // the selected column name, which LoadXmlTemplate matches against the next CSV's column
        // names.
        if (RadioButtonConditionalTemplate.Checked) {
            conditionalColumn = ListBoxConditionalColumn.SelectedValue;
            // Only rows with both condition text and a template are saved, as pairs of text and
            // template value. Blank rows are dropped, so rows 1 and 3 are saved as entries 1 and
            // 2.
            if (!string.IsNullOrEmpty(TextBoxCondition1.Text) && !string.IsNullOrEmpty(ListBoxCondition1.SelectedValue)) {
                conditions.Add(new System.Collections.DictionaryEntry(TextBoxCondition1.Text, ListBoxCondition1.SelectedValue));
            }
            if (!string.IsNullOrEmpty(TextBoxCondition2.Text) && !string.IsNullOrEmpty(ListBoxCondition2.SelectedValue)) {
                conditions.Add(new System.Collections.DictionaryEntry(TextBoxCondition2.Text, ListBoxCondition2.SelectedValue));
            }
            if (!string.IsNullOrEmpty(TextBoxCondition3.Text) && !string.IsNullOrEmpty(ListBoxCondition3.SelectedValue)) {
                conditions.Add(new System.Collections.DictionaryEntry(TextBoxCondition3.Text, ListBoxCondition3.SelectedValue));
            }
            if (!string.IsNullOrEmpty(TextBoxCondition4.Text) && !string.IsNullOrEmpty(ListBoxCondition4.SelectedValue)) {
                conditions.Add(new System.Collections.DictionaryEntry(TextBoxCondition4.Text, ListBoxCondition4.SelectedValue));
            }
            if (!string.IsNullOrEmpty(TextBoxCondition5.Text) && !string.IsNullOrEmpty(ListBoxCondition5.SelectedValue)) {
                conditions.Add(new System.Collections.DictionaryEntry(TextBoxCondition5.Text, ListBoxCondition5.SelectedValue));
            }
            if (!string.IsNullOrEmpty(TextBoxCondition6.Text) && !string.IsNullOrEmpty(ListBoxCondition6.SelectedValue)) {
                conditions.Add(new System.Collections.DictionaryEntry(TextBoxCondition6.Text, ListBoxCondition6.SelectedValue));
            }
            if (!string.IsNullOrEmpty(TextBoxCondition7.Text) && !string.IsNullOrEmpty(ListBoxCondition7.SelectedValue)) {
                conditions.Add(new System.Collections.DictionaryEntry(TextBoxCondition7.Text, ListBoxCondition7.SelectedValue));
            }
            if (!string.IsNullOrEmpty(TextBoxCondition8.Text) && !string.IsNullOrEmpty(ListBoxCondition8.SelectedValue)) {
                conditions.Add(new System.Collections.DictionaryEntry(TextBoxCondition8.Text, ListBoxCondition8.SelectedValue));
            }
        }

        // assignments
        List<ImportExportXmlHelper.ImportSettings.Assignment> assignments = new List<ImportExportXmlHelper.ImportSettings.Assignment>();
        // A row is saved only with both a column and an attribute selected. Suffix and
        // new-attribute text are taken as typed.
        if (!string.IsNullOrEmpty(ListBoxAssignmentRow1.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr1.SelectedValue)) {
            assignments.Add(CreateAssignment(ListBoxAssignmentRow1.SelectedValue, ListBoxAssignmentAttr1.SelectedValue, TextBoxAssignmentAttr1.Text, TextBoxAssignmentSuffix1.Text));
        }
        if (!string.IsNullOrEmpty(ListBoxAssignmentRow2.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr2.SelectedValue)) {
            assignments.Add(CreateAssignment(ListBoxAssignmentRow2.SelectedValue, ListBoxAssignmentAttr2.SelectedValue, TextBoxAssignmentAttr2.Text, TextBoxAssignmentSuffix2.Text));
        }
        if (!string.IsNullOrEmpty(ListBoxAssignmentRow3.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr3.SelectedValue)) {
            assignments.Add(CreateAssignment(ListBoxAssignmentRow3.SelectedValue, ListBoxAssignmentAttr3.SelectedValue, TextBoxAssignmentAttr3.Text, TextBoxAssignmentSuffix3.Text));
        }
        if (!string.IsNullOrEmpty(ListBoxAssignmentRow4.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr4.SelectedValue)) {
            assignments.Add(CreateAssignment(ListBoxAssignmentRow4.SelectedValue, ListBoxAssignmentAttr4.SelectedValue, TextBoxAssignmentAttr4.Text, TextBoxAssignmentSuffix4.Text));
        }
        if (!string.IsNullOrEmpty(ListBoxAssignmentRow5.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr5.SelectedValue)) {
            assignments.Add(CreateAssignment(ListBoxAssignmentRow5.SelectedValue, ListBoxAssignmentAttr5.SelectedValue, TextBoxAssignmentAttr5.Text, TextBoxAssignmentSuffix5.Text));
        }
        if (!string.IsNullOrEmpty(ListBoxAssignmentRow6.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr6.SelectedValue)) {
            assignments.Add(CreateAssignment(ListBoxAssignmentRow6.SelectedValue, ListBoxAssignmentAttr6.SelectedValue, TextBoxAssignmentAttr6.Text, TextBoxAssignmentSuffix6.Text));
        }
        if (!string.IsNullOrEmpty(ListBoxAssignmentRow7.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr7.SelectedValue)) {
            assignments.Add(CreateAssignment(ListBoxAssignmentRow7.SelectedValue, ListBoxAssignmentAttr7.SelectedValue, TextBoxAssignmentAttr7.Text, TextBoxAssignmentSuffix7.Text));
        }
        if (!string.IsNullOrEmpty(ListBoxAssignmentRow8.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr8.SelectedValue)) {
            assignments.Add(CreateAssignment(ListBoxAssignmentRow8.SelectedValue, ListBoxAssignmentAttr8.SelectedValue, TextBoxAssignmentAttr8.Text, TextBoxAssignmentSuffix8.Text));
        }
        if (!string.IsNullOrEmpty(ListBoxAssignmentRow9.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr9.SelectedValue)) {
            assignments.Add(CreateAssignment(ListBoxAssignmentRow9.SelectedValue, ListBoxAssignmentAttr9.SelectedValue, TextBoxAssignmentAttr9.Text, TextBoxAssignmentSuffix9.Text));
        }
        if (!string.IsNullOrEmpty(ListBoxAssignmentRow10.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr10.SelectedValue)) {
            assignments.Add(CreateAssignment(ListBoxAssignmentRow10.SelectedValue, ListBoxAssignmentAttr10.SelectedValue, TextBoxAssignmentAttr10.Text, TextBoxAssignmentSuffix10.Text));
        }
        if (!string.IsNullOrEmpty(ListBoxAssignmentRow11.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr11.SelectedValue)) {
            assignments.Add(CreateAssignment(ListBoxAssignmentRow11.SelectedValue, ListBoxAssignmentAttr11.SelectedValue, TextBoxAssignmentAttr11.Text, TextBoxAssignmentSuffix11.Text));
        }
        if (!string.IsNullOrEmpty(ListBoxAssignmentRow12.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr12.SelectedValue)) {
            assignments.Add(CreateAssignment(ListBoxAssignmentRow12.SelectedValue, ListBoxAssignmentAttr12.SelectedValue, TextBoxAssignmentAttr12.Text, TextBoxAssignmentSuffix12.Text));
        }

        // delete node
        System.Collections.DictionaryEntry deleteNode = new System.Collections.DictionaryEntry();
        if (CheckBoxDeleteNode.Checked) {
            deleteNode.Key = ListBoxDeleteNode.SelectedValue;
            deleteNode.Value = TextBoxDeleteNode.Text;
        }

        // template
        string standardTemplate = string.Empty;
        if (RadioButtonStandardTemplate.Checked) {
            standardTemplate = ListBoxStandardTemplate.SelectedValue;
        }

        // create settings
        ImportExportXmlHelper.ImportSettings settings = new ImportExportXmlHelper.ImportSettings(
         ListBoxNodeName.SelectedValue,
         CheckBoxCreateNodeIfNotExist.Checked.ToString(),
         CheckBoxIfExistOverwrite.Checked.ToString(),
         filter,
         standardTemplate,
         conditionalColumn,
         conditions,
         assignments,
         deleteNode,
         CheckBoxIgnoreEmptyValue.Checked.ToString()
        );

        // CreateImportXml builds the document from these settings. DownloadXMLClicked writes it
        // straight to the response.
        return ImportExportXmlHelper.CreateImportXml(settings);
    }

    /// <summary>
    /// Builds one saved assignment. When ATTRIBUTE_NEW is selected, the typed name is stored
    /// instead of the sentinel, and LoadXmlAssignment turns a name not found in the lists back into
    /// a new-attribute row.
    /// </summary>
    private ImportExportXmlHelper.ImportSettings.Assignment CreateAssignment(string row, string attr, string newAttr, string suffix) {
        ImportExportXmlHelper.ImportSettings.Assignment assignment = new ImportExportXmlHelper.ImportSettings.Assignment();
        assignment.Node = row;
        assignment.Attribute = attr;
        assignment.Suffix = suffix;
        if (attr == ATTRIBUTE_NEW) {
            assignment.Attribute = newAttr;
        }
        return assignment;
    }
    #endregion
}
