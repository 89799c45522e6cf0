/*
 * Runs a three-step web wizard that uploads a semicolon-separated CSV file and processes each row
 * into a node folder under the house base directory. Each node folder is created from a template
 * folder and receives attribute values taken from chosen columns. Step 1 saves the upload to a
 * temp folder. Step 2 reads the header to fill the column, template, condition and assignment
 * lists, optionally prefilled from saved import settings named in the query string. Step 3
 * validates the choices and runs the import. The step and the uploaded file path travel between
 * postbacks in hidden fields, and the current settings can be downloaded as XML and loaded again
 * later.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Text;
using System.IO;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Xml;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using LumenWorks.Framework.IO.Csv;
using System.Web;

public partial class Panels_Computer_Assistants_ImportExport_CSVImport : Visi2PageBase 
{
    protected const string NODE_NAME = "[Node-Name]";
    /// <summary>
    /// Header caption that Step2 preselects as the node-name column when the uploaded file's header
    /// contains it.
    /// </summary>
    protected const string NODE_PATH = "[Node-Pfad]";
    /// <summary>
    /// Marker entry in every attribute list meaning "type the attribute name into this row's text
    /// box"; GetTemplateAttributes adds the same literal, and GetAssignment and StartImport swap it
    /// for the typed text.
    /// </summary>
    protected const string ATTRIBUTE_NEW = "--- Neues Attribut ---";
    /// <summary>
    /// Category values in the condition category lists; SetDevices also uses them as folder names
    /// directly under HouseBasePath.
    /// </summary>
    protected const string CATEGORY_ACTORS = "Actors";
    protected const string CATEGORY_SENSORS = "Sensors";
    /// <summary>
    /// Values kept in the CurrentStep hidden field; SwitchDiv shows exactly the div whose step
    /// matches it and hides the other two.
    /// </summary>
    protected const string STEP_1 = "step1";
    protected const string STEP_2 = "step2";
    protected const string STEP_3 = "step3";

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(this.Page, this.Session);

        // Every request, postbacks included, fails early when the template root is unset or
        // missing, because template lists, attribute lists and template copying all resolve paths
        // under it.
        if(string.IsNullOrEmpty(Visi2Helper.TemplatePath))
            throw new DirectoryNotFoundException("Der Template-Pfad in der Datei SystemConfiguration.xml " +
                "wurde nicht gesetzt.");
        if(!Directory.Exists(Visi2Helper.TemplatePath))
            throw new DirectoryNotFoundException("Der im der Datei SystemConfiguration.xml " +
                " gesetzte Template-Pfad '" + Visi2Helper.TemplatePath + "' existiert nicht.");

        // Only the first request initialises the wizard; on postbacks the hidden fields and list
        // contents come back from view state, and resetting them would throw the user back to step
        // 1.
        if(!IsPostBack)
            InitControls();

        // Runs on every request so the visible step always matches CurrentStep, including
        // postbacks whose handlers do not change the step.
        SwitchDiv();
    }

    private void InitControls()
    {
        CurrentStep.Value = STEP_1;

        // Appends to whatever title text the markup already holds, so the heading shows the
        // Language/SubLanguage pair from the query.
        title.InnerText += Request.QueryString["Language"] + "/" + Request.QueryString["SubLanguage"];

        // An import query value that ImportExportXmlHelper does not accept as import XML triggers
        // a startup script on the parent window, guarded by a check that SetExpand exists there;
        // an accepted value is applied later by LoadImportSettings instead.
        if(!string.IsNullOrEmpty(Request.QueryString["import"]) &&
            !ImportExportXmlHelper.IsImportXml(Request.QueryString["import"]))
        {
            ScriptManager.RegisterStartupScript(this, GetType(), "menuExpand",
                "if (window.parent.SetExpand) window.parent.SetExpand('SetTransferPopupHouseBase');", true);
        }
    }

    /// <summary>
    /// Only acts in step 1; Step1 moves CurrentStep to step2 only when a file was chosen, so the
    /// second check keeps Step2 from reading a CSV that was never saved. Clicks in any other step
    /// just redraw the current step.
    /// </summary>
    protected void ButtonStep1NextClicked(object sender, EventArgs e)
    {
        if(CurrentStep.Value == STEP_1)
        {
            Step1();
            if(CurrentStep.Value == STEP_2)
                Step2();
        }
        SwitchDiv();
    }

    private void Step1()
    {
        // With no file chosen the message is shown and CurrentStep stays at step1, so the wizard
        // does not advance.
        if(string.IsNullOrEmpty(FileUpload.FileName))
        {
            LabelUpload.Text = "Es wurde keine Datei ausgewählt.";
            return;
        }

        CurrentStep.Value = STEP_2;

        // The temp folder is created lazily on the first upload.
        if(!Directory.Exists(Visi2Helper.HouseBasePath + "temp"))
            Directory.CreateDirectory(Visi2Helper.HouseBasePath + "temp");

        // Path.GetFileName keeps only the name part of the uploaded file name, so the file lands
        // directly in HouseBasePath\temp; the full path is stored in a hidden field so later
        // postbacks can reopen the same file.
        CSVFileName.Value = Visi2Helper.HouseBasePath + "temp" + Path.DirectorySeparatorChar +
            Path.GetFileName(FileUpload.FileName);
        FileUpload.SaveAs(CSVFileName.Value);
    }

    private void Step2()
    {
        // Shows the first three raw lines as a preview; with fewer lines ReadLine returns null,
        // and the string concatenation treats null as empty, so short files still render.
        StreamReader csvFile = new StreamReader(GetCSVFile());

        string fieldHeaders = csvFile.ReadLine();
        string fieldLine1 = csvFile.ReadLine();
        string fieldLine2 = csvFile.ReadLine();
        
        csvFile.Close();

        LiteralData.Text = fieldHeaders + "<br/>" + fieldLine1 + "<br/>" + fieldLine2;

        // Every column list starts with an empty item at index 0, so list index i maps to CSV
        // field row[i - 1]; the Get...Column helpers and StartImport all rely on this offset.
        ListBoxFilterColumn.Items.Clear();
        ListBoxFilterColumn.Items.Add(string.Empty);
        ListBoxNodeName.Items.Clear();
        ListBoxNodeName.Items.Add(string.Empty);
        ListBoxConditionalColumn.Items.Clear();
        ListBoxConditionalColumn.Items.Add(string.Empty);
        ListBoxDeleteNode.Items.Clear();
        ListBoxDeleteNode.Items.Add(string.Empty);
        IEnumerable<string> columns = LoadColumns();
        foreach(string column in columns)
        {
            ListBoxFilterColumn.Items.Add(column);
            ListBoxNodeName.Items.Add(column);
            ListBoxConditionalColumn.Items.Add(column);
            ListBoxDeleteNode.Items.Add(column);
        }

        // Defaults to the empty item, then prefers the NODE_PATH column when the header provides
        // one; saved settings may override this below.
        ListBoxNodeName.SelectedIndex = 0;
        if(ListBoxNodeName.Items.FindByText(NODE_PATH) != null)
            ListBoxNodeName.SelectedValue = NODE_PATH;

        // The standard template choices are the templates of the Language/SubLanguage pair from
        // the query, headed by an empty item meaning "none chosen".
        ListBoxStandardTemplate.Items.Clear();
        ListBoxStandardTemplate.Items.Add(string.Empty);
        foreach(ListItem item in Visi2Helper.GetTemplates(Request.QueryString["Language"],
            Request.QueryString["SubLanguage"]))
        {
            ListBoxStandardTemplate.Items.Add(item);
        }

        // Order matters: condition rows and assignment lists must be filled before
        // LoadImportSettings tries to select saved values in them.
        LoadConditionList();
        
        LoadAssignmentList();

        LoadImportSettings();
    }

    private void LoadImportSettings()
    {
        // Runs only when the query names import settings that ImportExportXmlHelper accepts;
        // otherwise the freshly built defaults stay.
        if(string.IsNullOrEmpty(Request.QueryString["import"]) ||
            !ImportExportXmlHelper.IsImportXml(Request.QueryString["import"]))
        {
            return;
        }

        // The query value is URL-decoded before being handed to the loader.
        ImportExportXmlHelper.ImportSettings settings =
            ImportExportXmlHelper.LoadImportXml(Visi2Helper.UrlDecode(Request.QueryString["import"]));

        // A filter is restored only when both column and text were saved; the column is selected
        // only if the current file still has a column of that name, but the text and checkbox are
        // restored either way.
        if(!string.IsNullOrEmpty((string)settings.Filter.Key) && !string.IsNullOrEmpty((string)settings.Filter.Value))
        {
            CheckBoxFilter.Checked = true;
            if(ListBoxFilterColumn.Items.FindByText((string)settings.Filter.Key) != null)
                ListBoxFilterColumn.SelectedValue = (string)settings.Filter.Key;
            TextBoxFilterText.Text = (string)settings.Filter.Value;
        }

        if(ListBoxNodeName.Items.FindByText(settings.NodeName) != null)
            ListBoxNodeName.SelectedValue = settings.NodeName;

        // bool.Parse accepts "True"/"False" in any case, which is what CreateImportXml writes
        // through bool.ToString; any other stored value throws here. IgnoreEmptyValues is parsed
        // only when present, otherwise the checkbox keeps its current state.
        CheckBoxCreateNodeIfNotExist.Checked = bool.Parse(settings.CreateIfNotExist);
        CheckBoxIfExistOverwrite.Checked = bool.Parse(settings.OverwriteWithTemplate);
        if(!string.IsNullOrEmpty(settings.IgnoreEmptyValues))
            CheckBoxIgnoreEmptyValue.Checked = bool.Parse(settings.IgnoreEmptyValues);

        // A saved standard template takes priority over a conditional one. The radio handler is
        // called directly because setting Checked in code raises no event, and it refreshes the
        // attribute lists and hides the conditional block.
        if(!string.IsNullOrEmpty(settings.StandardTemplate))
        {
            RadioButtonStandardTemplate.Checked = true;
            RadioButtonConditionalTemplate.Checked = false;
            RadioButtonTemplate_CheckedChanged(null, null);

            if(ListBoxStandardTemplate.Items.FindByValue(settings.StandardTemplate) != null)
                ListBoxStandardTemplate.SelectedValue = settings.StandardTemplate;

            // Rebuilds the attribute lists from the selected template so the saved assignments
            // further down can find their attribute names.
            ListBoxStandardTemplate_SelectedIndexChanged(ListBoxStandardTemplate, null);
        }
        else if(!string.IsNullOrEmpty(settings.ConditionalTemplate))
        {
            RadioButtonStandardTemplate.Checked = false;
            RadioButtonConditionalTemplate.Checked = true;
            RadioButtonTemplate_CheckedChanged(null, null);

            // ConditionalTemplate holds the name of the condition column, written by
            // CreateImportXml from ListBoxConditionalColumn.
            if(ListBoxConditionalColumn.Items.FindByText(settings.ConditionalTemplate) != null)
                ListBoxConditionalColumn.SelectedValue = settings.ConditionalTemplate;

            ListBoxConditionTemplate_SelectedIndexChanged(ListBoxConditionalColumn, null);

            // Saved conditions map onto the eight condition rows by position; entries past the
            // eighth are not loaded.
            if(settings.Conditions.Count >= 1)
            {
                LoadCondition((DictionaryEntry)settings.Conditions[0], TextBoxCondition1,
                    ListBoxConditionCategory1, ListBoxConditionDevice1, ListBoxCondition1);
            }
            if(settings.Conditions.Count >= 2)
            {
                LoadCondition((DictionaryEntry)settings.Conditions[1], TextBoxCondition2,
                    ListBoxConditionCategory2, ListBoxConditionDevice2, ListBoxCondition2);
            }
            if(settings.Conditions.Count >= 3)
            {
                LoadCondition((DictionaryEntry)settings.Conditions[2], TextBoxCondition3,
                    ListBoxConditionCategory3, ListBoxConditionDevice3, ListBoxCondition3);
            }
            if(settings.Conditions.Count >= 4)
            {
                LoadCondition((DictionaryEntry)settings.Conditions[3], TextBoxCondition4,
                    ListBoxConditionCategory4, ListBoxConditionDevice4, ListBoxCondition4);
            }
            if(settings.Conditions.Count >= 5)
            {
                LoadCondition((DictionaryEntry)settings.Conditions[4], TextBoxCondition5,
                    ListBoxConditionCategory5, ListBoxConditionDevice5, ListBoxCondition5);
            }
            if(settings.Conditions.Count >= 6)
            {
                LoadCondition((DictionaryEntry)settings.Conditions[5], TextBoxCondition6,
                    ListBoxConditionCategory6, ListBoxConditionDevice6, ListBoxCondition6);
            }
            if(settings.Conditions.Count >= 7)
            {
                LoadCondition((DictionaryEntry)settings.Conditions[6], TextBoxCondition7,
                    ListBoxConditionCategory7, ListBoxConditionDevice7, ListBoxCondition7);
            }
            if(settings.Conditions.Count >= 8)
            {
                LoadCondition((DictionaryEntry)settings.Conditions[7], TextBoxCondition8,
                    ListBoxConditionCategory8, ListBoxConditionDevice8, ListBoxCondition8);
            }

            // Rebuilds the attribute lists once every condition row has its template, since in
            // conditional mode the lists hold the attributes of all selected templates together.
            OnListBoxConditionTemplateSelectedIndexChanged();
        }

        // Saved assignments map onto the twelve assignment rows by position; entries past the
        // twelfth are not loaded. They come after the template choices because LoadAssignment
        // needs the attribute lists already filled.
        if(settings.Assignments.Count >= 1)
        {
            LoadAssignment(settings.Assignments[0], ListBoxAssignmentRow1, ListBoxAssignmentAttr1,
                TextBoxAssignmentAttr1, TextBoxAssignmentSuffix1);
        }
        if(settings.Assignments.Count >= 2)
        {
            LoadAssignment(settings.Assignments[1], ListBoxAssignmentRow2, ListBoxAssignmentAttr2,
                TextBoxAssignmentAttr2, TextBoxAssignmentSuffix2);
        }
        if(settings.Assignments.Count >= 3)
        {
            LoadAssignment(settings.Assignments[2], ListBoxAssignmentRow3, ListBoxAssignmentAttr3,
                TextBoxAssignmentAttr3, TextBoxAssignmentSuffix3);
        }
        if(settings.Assignments.Count >= 4)
        {
            LoadAssignment(settings.Assignments[3], ListBoxAssignmentRow4, ListBoxAssignmentAttr4,
                TextBoxAssignmentAttr4, TextBoxAssignmentSuffix4);
        }
        if(settings.Assignments.Count >= 5)
        {
            LoadAssignment(settings.Assignments[4], ListBoxAssignmentRow5, ListBoxAssignmentAttr5,
                TextBoxAssignmentAttr5, TextBoxAssignmentSuffix5);
        }
        if(settings.Assignments.Count >= 6)
        {
            LoadAssignment(settings.Assignments[5], ListBoxAssignmentRow6, ListBoxAssignmentAttr6,
                TextBoxAssignmentAttr6, TextBoxAssignmentSuffix6);
        }
        if(settings.Assignments.Count >= 7)
        {
            LoadAssignment(settings.Assignments[6], ListBoxAssignmentRow7, ListBoxAssignmentAttr7,
                TextBoxAssignmentAttr7, TextBoxAssignmentSuffix7);
        }
        if(settings.Assignments.Count >= 8)
        {
            LoadAssignment(settings.Assignments[7], ListBoxAssignmentRow8, ListBoxAssignmentAttr8,
                TextBoxAssignmentAttr8, TextBoxAssignmentSuffix8);
        }
        if(settings.Assignments.Count >= 9)
        {
            LoadAssignment(settings.Assignments[8], ListBoxAssignmentRow9, ListBoxAssignmentAttr9,
                TextBoxAssignmentAttr9, TextBoxAssignmentSuffix9);
        }
        if(settings.Assignments.Count >= 10)
        {
            LoadAssignment(settings.Assignments[9], ListBoxAssignmentRow10, ListBoxAssignmentAttr10,
                TextBoxAssignmentAttr10, TextBoxAssignmentSuffix10);
        }
        if(settings.Assignments.Count >= 11)
        {
            LoadAssignment(settings.Assignments[10], ListBoxAssignmentRow11, ListBoxAssignmentAttr11,
                TextBoxAssignmentAttr11, TextBoxAssignmentSuffix11);
        }
        if(settings.Assignments.Count >= 12)
        {
            LoadAssignment(settings.Assignments[11], ListBoxAssignmentRow12, ListBoxAssignmentAttr12,
                TextBoxAssignmentAttr12, TextBoxAssignmentSuffix12);
        }

        // The delete rule is restored like the filter: both parts must be present, and the column
        // is selected only if it exists in the current file.
        if(!string.IsNullOrEmpty((string)settings.DeleteNode.Key) && !string.IsNullOrEmpty((string)settings.DeleteNode.Value))
        {
            CheckBoxDeleteNode.Checked = true;
            if(ListBoxDeleteNode.Items.FindByText((string)settings.DeleteNode.Key) != null)
                ListBoxDeleteNode.SelectedValue = (string)settings.DeleteNode.Key;
            TextBoxDeleteNode.Text = (string)settings.DeleteNode.Value;
        }
    }

    /// <summary>
    /// Selects the saved column by value, which is the column name, and the saved attribute. An
    /// attribute not offered by the current templates is shown as a new attribute with its name in
    /// the text box. Exceptions are caught and dropped, so a row whose values cannot be selected
    /// stays partly filled while loading goes on with the next row.
    /// </summary>
    private void LoadAssignment(ImportExportXmlHelper.ImportSettings.Assignment assignment,
        ListBox lbRow, ListBox lbAttr, TextBox tbAttr, TextBox tbSuffix)
    {
        try
        {
            ListItem row = lbRow.Items.FindByValue(assignment.Node);
            if(row != null)
                lbRow.SelectedValue = assignment.Node;

            ListItem attr = lbAttr.Items.FindByValue(assignment.Attribute);
            if(attr != null)
            {
                lbAttr.SelectedValue = assignment.Attribute;
            }
            else
            {
                lbAttr.SelectedValue = ATTRIBUTE_NEW;
                // Called directly so this row's text-box div becomes visible for the typed name.
                ListBoxAssignmentAttribut_SelectedIndexChanged(lbAttr, null);
                tbAttr.Text = assignment.Attribute;
            }

            tbSuffix.Text = assignment.Suffix;
        }
        catch(Exception)
        {
        }
    }

    /// <summary>
    /// A saved condition pairs the match text with a template value of the form
    /// category\device\template; fewer than three backslash-separated parts stop after setting the
    /// text. Each list is rebuilt from the one before, so the order is: select category, reload
    /// devices, select device, reload templates, then select the full template value. Example:
    /// "Sensors\Motion\PIR" selects Sensors, then Motion, then the item whose value is the whole
    /// string. Failures are swallowed like in LoadAssignment.
    /// </summary>
    private void LoadCondition(DictionaryEntry condition, TextBox tbCondition,
        ListBox lbCategory, ListBox lbDevice, ListBox lbTemplate)
    {
        try
        {
            tbCondition.Text = (string)condition.Key;

            string conditionValue = (string)condition.Value;
            string[] path = conditionValue.Split("\\".ToCharArray());
            if(path.Length < 3)
                return;

            if(lbCategory.Items.FindByText(path[0]) != null)
                lbCategory.SelectedValue = path[0];

            ListBoxConditionCategory_SelectedIndexChanged(lbCategory, null);

            if(lbDevice.Items.FindByText(path[1]) != null)
                lbDevice.SelectedValue = path[1];

            ListBoxConditionDevice_SelectedIndexChanged(lbDevice, null);

            ListItem conditionTemplate = lbTemplate.Items.FindByValue(conditionValue);
            if(conditionTemplate != null)
            {
                lbTemplate.SelectedValue = conditionValue;
                ListBoxConditionTemplate_SelectedIndexChanged(lbTemplate, null);
            }
        }
        catch(Exception)
        {
        }
    }

    /// <summary>
    /// Sets up all eight condition rows the same way: fixed categories, the category and device
    /// named by the Language and SubLanguage query values, then that device's template list.
    /// </summary>
    private void LoadConditionList()
    {
        FillConditionList(ListBoxConditionCategory1);
        ListBoxConditionCategory1.SelectedValue = Request.QueryString["Language"];
        SetDevices(ListBoxConditionCategory1, ListBoxConditionDevice1);
        ListBoxConditionDevice1.SelectedValue = Request.QueryString["SubLanguage"];
        LoadConditionLists(ListBoxConditionCategory1, ListBoxConditionDevice1, ListBoxCondition1);

        FillConditionList(ListBoxConditionCategory2);
        ListBoxConditionCategory2.SelectedValue = Request.QueryString["Language"];
        SetDevices(ListBoxConditionCategory2, ListBoxConditionDevice2);
        ListBoxConditionDevice2.SelectedValue = Request.QueryString["SubLanguage"];
        LoadConditionLists(ListBoxConditionCategory2, ListBoxConditionDevice2, ListBoxCondition2);

        FillConditionList(ListBoxConditionCategory3);
        ListBoxConditionCategory3.SelectedValue = Request.QueryString["Language"];
        SetDevices(ListBoxConditionCategory3, ListBoxConditionDevice3);
        ListBoxConditionDevice3.SelectedValue = Request.QueryString["SubLanguage"];
        LoadConditionLists(ListBoxConditionCategory3, ListBoxConditionDevice3, ListBoxCondition3);

        FillConditionList(ListBoxConditionCategory4);
        ListBoxConditionCategory4.SelectedValue = Request.QueryString["Language"];
        SetDevices(ListBoxConditionCategory4, ListBoxConditionDevice4);
        ListBoxConditionDevice4.SelectedValue = Request.QueryString["SubLanguage"];
        LoadConditionLists(ListBoxConditionCategory4, ListBoxConditionDevice4, ListBoxCondition4);

        FillConditionList(ListBoxConditionCategory5);
        ListBoxConditionCategory5.SelectedValue = Request.QueryString["Language"];
        SetDevices(ListBoxConditionCategory5, ListBoxConditionDevice5);
        ListBoxConditionDevice5.SelectedValue = Request.QueryString["SubLanguage"];
        LoadConditionLists(ListBoxConditionCategory5, ListBoxConditionDevice5, ListBoxCondition5);

        FillConditionList(ListBoxConditionCategory6);
        ListBoxConditionCategory6.SelectedValue = Request.QueryString["Language"];
        SetDevices(ListBoxConditionCategory6, ListBoxConditionDevice6);
        ListBoxConditionDevice6.SelectedValue = Request.QueryString["SubLanguage"];
        LoadConditionLists(ListBoxConditionCategory6, ListBoxConditionDevice6, ListBoxCondition6);

        FillConditionList(ListBoxConditionCategory7);
        ListBoxConditionCategory7.SelectedValue = Request.QueryString["Language"];
        SetDevices(ListBoxConditionCategory7, ListBoxConditionDevice7);
        ListBoxConditionDevice7.SelectedValue = Request.QueryString["SubLanguage"];
        LoadConditionLists(ListBoxConditionCategory7, ListBoxConditionDevice7, ListBoxCondition7);

        FillConditionList(ListBoxConditionCategory8);
        ListBoxConditionCategory8.SelectedValue = Request.QueryString["Language"];
        SetDevices(ListBoxConditionCategory8, ListBoxConditionDevice8);
        ListBoxConditionDevice8.SelectedValue = Request.QueryString["SubLanguage"];
        LoadConditionLists(ListBoxConditionCategory8, ListBoxConditionDevice8, ListBoxCondition8);
    }

    /// <summary>
    /// The Actors entry has empty display text but the value Actors, so lookups by value find it
    /// while FindByText("Actors") does not; Sensors has the same text and value.
    /// </summary>
    private void FillConditionList(ListBox lb)
    {
        lb.Items.Clear();
        lb.Items.Add(new ListItem("", CATEGORY_ACTORS));
        lb.Items.Add(new ListItem(CATEGORY_SENSORS, CATEGORY_SENSORS));
    }

    /// <summary>
    /// Offers every subfolder of HouseBasePath\category that has at least one template for that
    /// category and folder name, then selects the first entry so LoadConditionLists has a device to
    /// read.
    /// </summary>
    private void SetDevices(ListBox lbCategory, ListBox lbDevice)
    {
        lbDevice.Items.Clear();
        // The selected category value becomes a folder name under HouseBasePath, joined with a
        // literal backslash.
        string path = Visi2Helper.HouseBasePath + "\\" + lbCategory.SelectedValue;
        foreach(string major in Directory.GetDirectories(path))
        {
            string name = Path.GetFileName(major);
            if(!string.IsNullOrEmpty(name))
            {
                if(Visi2Helper.GetTemplates(lbCategory.SelectedValue, name).Count > 0)
                    lbDevice.Items.Add(new ListItem(name));
            }
        }
        lbDevice.SelectedIndex = 0;
    }

    /// <summary>
    /// Rebuilds a row's template list for its current category and device, with a leading empty
    /// item; CheckInput, CreateImportXml and GetSourceTemplatePath treat that empty value as "no
    /// template for this condition".
    /// </summary>
    private void LoadConditionLists(ListBox lbCategory, ListBox lbDevice, ListBox lbTemplate)
    {
        lbTemplate.Items.Clear();
        lbTemplate.Items.Add(string.Empty);
        foreach(ListItem item in Visi2Helper.GetTemplates(lbCategory.SelectedValue, lbDevice.SelectedValue))
        {
            lbTemplate.Items.Add(item);
        }
    }

    /// <summary>
    /// Shared handler for all eight category lists: the last character of the sender's ID picks the
    /// row, which works because the rows are numbered 1 to 8 with one digit each. A new category
    /// reloads that row's devices and then its templates.
    /// </summary>
    protected void ListBoxConditionCategory_SelectedIndexChanged(Object sender, EventArgs e)
    {
        if(((Control)sender).ID.EndsWith("1"))
        {
            SetDevices(ListBoxConditionCategory1, ListBoxConditionDevice1);
            LoadConditionLists(ListBoxConditionCategory1, ListBoxConditionDevice1, ListBoxCondition1);
        }
        else if(((Control)sender).ID.EndsWith("2"))
        {
            SetDevices(ListBoxConditionCategory2, ListBoxConditionDevice2);
            LoadConditionLists(ListBoxConditionCategory2, ListBoxConditionDevice2, ListBoxCondition2);
        }
        else if(((Control)sender).ID.EndsWith("3"))
        {
            SetDevices(ListBoxConditionCategory3, ListBoxConditionDevice3);
            LoadConditionLists(ListBoxConditionCategory3, ListBoxConditionDevice3, ListBoxCondition3);
        }
        else if(((Control)sender).ID.EndsWith("4"))
        {
            SetDevices(ListBoxConditionCategory4, ListBoxConditionDevice4);
            LoadConditionLists(ListBoxConditionCategory4, ListBoxConditionDevice4, ListBoxCondition4);
        }
        else if(((Control)sender).ID.EndsWith("5"))
        {
            SetDevices(ListBoxConditionCategory5, ListBoxConditionDevice5);
            LoadConditionLists(ListBoxConditionCategory5, ListBoxConditionDevice5, ListBoxCondition5);
        }
        else if(((Control)sender).ID.EndsWith("6"))
        {
            SetDevices(ListBoxConditionCategory6, ListBoxConditionDevice6);
            LoadConditionLists(ListBoxConditionCategory6, ListBoxConditionDevice6, ListBoxCondition6);
        }
        else if(((Control)sender).ID.EndsWith("7"))
        {
            SetDevices(ListBoxConditionCategory7, ListBoxConditionDevice7);
            LoadConditionLists(ListBoxConditionCategory7, ListBoxConditionDevice7, ListBoxCondition7);
        }
        else if(((Control)sender).ID.EndsWith("8"))
        {
            SetDevices(ListBoxConditionCategory8, ListBoxConditionDevice8);
            LoadConditionLists(ListBoxConditionCategory8, ListBoxConditionDevice8, ListBoxCondition8);
        }
    }

    /// <summary>
    /// Shared handler for the eight device lists, using the same trailing-digit dispatch; a new
    /// device only reloads that row's templates.
    /// </summary>
    protected void ListBoxConditionDevice_SelectedIndexChanged(Object sender, EventArgs e)
    {
        if(((Control)sender).ID.EndsWith("1"))
            LoadConditionLists(ListBoxConditionCategory1, ListBoxConditionDevice1, ListBoxCondition1);
        else if(((Control)sender).ID.EndsWith("2"))
            LoadConditionLists(ListBoxConditionCategory2, ListBoxConditionDevice2, ListBoxCondition2);
        else if(((Control)sender).ID.EndsWith("3"))
            LoadConditionLists(ListBoxConditionCategory3, ListBoxConditionDevice3, ListBoxCondition3);
        else if(((Control)sender).ID.EndsWith("4"))
            LoadConditionLists(ListBoxConditionCategory4, ListBoxConditionDevice4, ListBoxCondition4);
        else if(((Control)sender).ID.EndsWith("5"))
            LoadConditionLists(ListBoxConditionCategory5, ListBoxConditionDevice5, ListBoxCondition5);
        else if(((Control)sender).ID.EndsWith("6"))
            LoadConditionLists(ListBoxConditionCategory6, ListBoxConditionDevice6, ListBoxCondition6);
        else if(((Control)sender).ID.EndsWith("7"))
            LoadConditionLists(ListBoxConditionCategory7, ListBoxConditionDevice7, ListBoxCondition7);
        else if(((Control)sender).ID.EndsWith("8"))
            LoadConditionLists(ListBoxConditionCategory8, ListBoxConditionDevice8, ListBoxCondition8);
    }

    /// <summary>
    /// Any template change can alter the available attribute names, so the assignment attribute
    /// lists are rebuilt.
    /// </summary>
    protected void ListBoxConditionTemplate_SelectedIndexChanged(Object sender, EventArgs e)
    {
        OnListBoxConditionTemplateSelectedIndexChanged();
    }

    protected void ListBoxStandardTemplate_SelectedIndexChanged(Object sender, EventArgs e)
    {
        OnListBoxConditionTemplateSelectedIndexChanged();
    }

    /// <summary>
    /// Fills all twelve assignment column lists with an empty first item plus the CSV columns,
    /// reading the file header again through LoadColumns, then builds the attribute lists for the
    /// current template choice.
    /// </summary>
    private void LoadAssignmentList()
    {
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

        IEnumerable<string> columns = LoadColumns();
        foreach(string column in columns)
        {
            ListBoxAssignmentRow1.Items.Add(column);
            ListBoxAssignmentRow2.Items.Add(column);
            ListBoxAssignmentRow3.Items.Add(column);
            ListBoxAssignmentRow4.Items.Add(column);
            ListBoxAssignmentRow5.Items.Add(column);
            ListBoxAssignmentRow6.Items.Add(column);
            ListBoxAssignmentRow7.Items.Add(column);
            ListBoxAssignmentRow8.Items.Add(column);
            ListBoxAssignmentRow9.Items.Add(column);
            ListBoxAssignmentRow10.Items.Add(column);
            ListBoxAssignmentRow11.Items.Add(column);
            ListBoxAssignmentRow12.Items.Add(column);
        }

        OnListBoxConditionTemplateSelectedIndexChanged();
    }

    /// <summary>
    /// Computes the attribute names once and refills all twelve attribute lists, keeping each row's
    /// current choice where LoadAttributeList can.
    /// </summary>
    private void OnListBoxConditionTemplateSelectedIndexChanged()
    {
        ArrayList attributes = GetTemplateAttributes();
        LoadAttributeList(ListBoxAssignmentAttr1, TextBoxAssignmentAttr1, attributes);
        LoadAttributeList(ListBoxAssignmentAttr2, TextBoxAssignmentAttr2, attributes);
        LoadAttributeList(ListBoxAssignmentAttr3, TextBoxAssignmentAttr3, attributes);
        LoadAttributeList(ListBoxAssignmentAttr4, TextBoxAssignmentAttr4, attributes);
        LoadAttributeList(ListBoxAssignmentAttr5, TextBoxAssignmentAttr5, attributes);
        LoadAttributeList(ListBoxAssignmentAttr6, TextBoxAssignmentAttr6, attributes);
        LoadAttributeList(ListBoxAssignmentAttr7, TextBoxAssignmentAttr7, attributes);
        LoadAttributeList(ListBoxAssignmentAttr8, TextBoxAssignmentAttr8, attributes);
        LoadAttributeList(ListBoxAssignmentAttr9, TextBoxAssignmentAttr9, attributes);
        LoadAttributeList(ListBoxAssignmentAttr10, TextBoxAssignmentAttr10, attributes);
        LoadAttributeList(ListBoxAssignmentAttr11, TextBoxAssignmentAttr11, attributes);
        LoadAttributeList(ListBoxAssignmentAttr12, TextBoxAssignmentAttr12, attributes);
    }

    /// <summary>
    /// Keeps a row's choice across a refill, where a typed new attribute counts as its text. If the
    /// old name is among the new attributes it is selected and the text cleared; otherwise the row
    /// switches to the new-attribute entry with the name in the text box. Example: old choice
    /// "Brightness", new template lacks it → ATTRIBUTE_NEW selected, text "Brightness".
    /// </summary>
    private void LoadAttributeList(ListBox lbAttribute, TextBox txtAttribute, ArrayList attributes)
    {
        string oldValue = lbAttribute.SelectedValue;
        if(oldValue == ATTRIBUTE_NEW)
            oldValue = txtAttribute.Text;

        lbAttribute.Items.Clear();

        foreach(string attribute in attributes)
            lbAttribute.Items.Add(attribute);

        // An empty old value leaves the list at its first item, the empty entry, and skips the
        // visibility update.
        if(!string.IsNullOrEmpty(oldValue))
        {
            ListItem item = lbAttribute.Items.FindByValue(oldValue);
            if(item != null)
            {
                lbAttribute.SelectedValue = oldValue;
                txtAttribute.Text = string.Empty;
            }
            else
            {
                lbAttribute.SelectedValue = ATTRIBUTE_NEW;
                txtAttribute.Text = oldValue;
            }

            // Refreshes the text-box divs so a row switched to the new-attribute entry shows its
            // text box.
            ListBoxAssignmentAttribut_SelectedIndexChanged(lbAttribute, null);
        }
    }

    /// <summary>
    /// Recomputes the visibility of all twelve text-box divs at once regardless of sender; a div
    /// shows only while its list holds the new-attribute entry.
    /// </summary>
    protected void ListBoxAssignmentAttribut_SelectedIndexChanged(Object sender, EventArgs e)
    {
        div_assignment1.Attributes["style"] =
            (ListBoxAssignmentAttr1.SelectedValue == ATTRIBUTE_NEW) ? "" : "display:none";
        div_assignment2.Attributes["style"] =
            (ListBoxAssignmentAttr2.SelectedValue == ATTRIBUTE_NEW) ? "" : "display:none";
        div_assignment3.Attributes["style"] =
            (ListBoxAssignmentAttr3.SelectedValue == ATTRIBUTE_NEW) ? "" : "display:none";
        div_assignment4.Attributes["style"] =
            (ListBoxAssignmentAttr4.SelectedValue == ATTRIBUTE_NEW) ? "" : "display:none";
        div_assignment5.Attributes["style"] =
            (ListBoxAssignmentAttr5.SelectedValue == ATTRIBUTE_NEW) ? "" : "display:none";
        div_assignment6.Attributes["style"] =
            (ListBoxAssignmentAttr6.SelectedValue == ATTRIBUTE_NEW) ? "" : "display:none";
        div_assignment7.Attributes["style"] =
            (ListBoxAssignmentAttr7.SelectedValue == ATTRIBUTE_NEW) ? "" : "display:none";
        div_assignment8.Attributes["style"] =
            (ListBoxAssignmentAttr8.SelectedValue == ATTRIBUTE_NEW) ? "" : "display:none";
        div_assignment9.Attributes["style"] =
            (ListBoxAssignmentAttr9.SelectedValue == ATTRIBUTE_NEW) ? "" : "display:none";
        div_assignment10.Attributes["style"] =
            (ListBoxAssignmentAttr10.SelectedValue == ATTRIBUTE_NEW) ? "" : "display:none";
        div_assignment11.Attributes["style"] =
            (ListBoxAssignmentAttr11.SelectedValue == ATTRIBUTE_NEW) ? "" : "display:none";
        div_assignment12.Attributes["style"] =
            (ListBoxAssignmentAttr12.SelectedValue == ATTRIBUTE_NEW) ? "" : "display:none";
    }

    /// <summary>
    /// The first two entries are always the empty item and the new-attribute entry, so a template
    /// attribute sits at index 2 or higher and SelectedIndex &gt; 0 in StartImport means a real
    /// choice. In conditional mode the names from all eight rows' templates are appended one after
    /// another, so a name found in two templates appears twice.
    /// </summary>
    private ArrayList GetTemplateAttributes()
    {
        ArrayList result = new ArrayList();
        result.Add(string.Empty);
        // This literal must stay equal to ATTRIBUTE_NEW, because selections and comparisons
        // elsewhere use the constant.
        result.Add("--- Neues Attribut ---");

        if(RadioButtonStandardTemplate.Checked)
        {
            result.AddRange(GetTemplateAttribute(ListBoxStandardTemplate.SelectedValue));
        }
        else if(RadioButtonConditionalTemplate.Checked)
        {
            result.AddRange(GetTemplateAttribute(ListBoxCondition1.SelectedValue));
            result.AddRange(GetTemplateAttribute(ListBoxCondition2.SelectedValue));
            result.AddRange(GetTemplateAttribute(ListBoxCondition3.SelectedValue));
            result.AddRange(GetTemplateAttribute(ListBoxCondition4.SelectedValue));
            result.AddRange(GetTemplateAttribute(ListBoxCondition5.SelectedValue));
            result.AddRange(GetTemplateAttribute(ListBoxCondition6.SelectedValue));
            result.AddRange(GetTemplateAttribute(ListBoxCondition7.SelectedValue));
            result.AddRange(GetTemplateAttribute(ListBoxCondition8.SelectedValue));
        }

        return result;
    }

    /// <summary>
    /// A template's attributes are the names, without extension, of the *.txt files in
    /// TemplatePath\template; an empty template name or a missing folder yields an empty list.
    /// </summary>
    private ArrayList GetTemplateAttribute(string template)
    {
        ArrayList result = new ArrayList();
        if(string.IsNullOrEmpty(template))
            return result;

        string path = Visi2Helper.TemplatePath + "\\" + template;
        if(Directory.Exists(path))
        {
            foreach(string file in Directory.GetFiles(path, "*.txt"))
            {
                result.Add(Path.GetFileNameWithoutExtension(file));
            }
        }

        return result;
    }

    /// <summary>
    /// Column names come from splitting the first line on ';' without any quote handling. With the
    /// header box unchecked, or for an empty header cell, the name is "Spalte" plus the 1-based
    /// position. Example: "Name;;Typ" with header checked gives Name, Spalte2, Typ; unchecked gives
    /// Spalte1, Spalte2, Spalte3. An empty or missing first line throws FileLoadException.
    /// </summary>
    private IEnumerable<string> LoadColumns()
    {
        StreamReader csvFile = new StreamReader(GetCSVFile());

        string fieldHeaders = csvFile.ReadLine();
        if(string.IsNullOrEmpty(fieldHeaders))
            throw new FileLoadException("Die Datei enthält keine Text.");

        string[] columns = fieldHeaders.Split(";".ToCharArray());

        csvFile.Close();

        for(int i = 0; i < columns.Length; i++)
        {
            if(!CheckBoxHasHeaderRow.Checked || string.IsNullOrEmpty(columns[i]))
                columns[i] = "Spalte" + (i + 1);
        }

        return columns;
    }

    /// <summary>
    /// Switching between standard and conditional mode changes which templates supply attributes,
    /// so the attribute lists are refreshed before the conditional block is shown or hidden.
    /// </summary>
    protected void RadioButtonTemplate_CheckedChanged(Object sender, EventArgs e)
    {
        OnListBoxConditionTemplateSelectedIndexChanged();

        DivConditionalTemplate.Attributes["style"] =
            (RadioButtonConditionalTemplate.Checked == true) ? "" : "display:none";
    }

    private void SwitchDiv()
    {
        div_step1.Attributes["style"] = (CurrentStep.Value == STEP_1) ? "" : "display:none";
        div_step2.Attributes["style"] = (CurrentStep.Value == STEP_2) ? "" : "display:none";
        div_step3.Attributes["style"] = (CurrentStep.Value == STEP_3) ? "" : "display:none";
    }

    /// <summary>
    /// Steps back one step; from step 1 the browser is redirected to default.aspx with the current
    /// query string appended.
    /// </summary>
    protected void ButtonPrevClicked(object sender, EventArgs e)
    {
        if(CurrentStep.Value == STEP_2)
            CurrentStep.Value = STEP_1;
        else if(CurrentStep.Value == STEP_3)
            CurrentStep.Value = STEP_2;
        else if(CurrentStep.Value == STEP_1)
            Response.Redirect("default.aspx" + Request.QueryString);

        SwitchDiv();
    }

    /// <summary>
    /// When validation fails, CheckInput has already shown its messages and the wizard stays on
    /// step 2; otherwise step 3 is shown and the import runs in the same request.
    /// </summary>
    protected void ButtonImportClicked(object sender, EventArgs e)
    {
        if(CheckInput())
        {
            CurrentStep.Value = STEP_3;
            SwitchDiv();

            StartImport();
        }
    }

    /// <summary>
    /// Processes the CSV row by row against the chosen settings and sorts each row into created,
    /// updated, deleted or ignored lists. The finally block renders these lists even when an
    /// exception stops the run midway, so the page shows exactly which rows were handled before the
    /// failure. Changes already made stay in place; the backup folder holds the copies taken before
    /// them.
    /// </summary>
    private void StartImport()
    {
        ArrayList createdDirectories = new ArrayList();
        ArrayList updatedDirectories = new ArrayList();
        ArrayList deletedDirectories = new ArrayList();
        ArrayList ignoredDirectories = new ArrayList();

        // Holds the joined header and then each current row, so after a failure the error text can
        // show the last row that was read.
        string headerRow = string.Empty; 

        try
        {
            // temp Pfad zum Datum erzeugen
            string tempPath = Visi2Helper.BackupPath + "Import\\" + DateTime.Now.ToString("yyyyMMdd_hhmmss");
            // One backup folder per run under BackupPath\Import, named with the yyyyMMdd_hhmmss
            // timestamp.
            Directory.CreateDirectory(tempPath);

            // CSV kopieren
            string csvFileName = GetCSVFile();
            // The uploaded CSV is copied into the backup folder before any node folder changes,
            // keeping the input next to the backed-up nodes.
            File.Copy(csvFileName, tempPath + Path.DirectorySeparatorChar +
                Path.GetFileName(csvFileName));

            // CSV öffnen
            CsvReader csv = new CsvReader(
                new StreamReader(csvFileName, Encoding.Default),
                CheckBoxHasHeaderRow.Checked, ';');

            // With a header row the reader takes the first line as field headers; it is added to
            // the ignored list so the report shows it was not imported.
            if(CheckBoxHasHeaderRow.Checked)
            {
                headerRow = string.Join(CsvReader.DefaultDelimiter.ToString(), csv.GetFieldHeaders());
                ignoredDirectories.Add(headerRow + CsvReader.DefaultDelimiter.ToString());
            }

            // Zeilen lesen
            while(csv.ReadNextRecord())
            {
                // Zeile auslesen
                string[] row = new string[csv.FieldCount];
                // The array length follows this record's field count, so short rows give short
                // arrays; the Get...Column helpers check the length before indexing.
                csv.CopyCurrentRecordTo(row);
                // The current row is joined into headerRow here, before any step that can throw,
                // so the error text names this row.
                headerRow = string.Join(CsvReader.DefaultDelimiter.ToString(), row);

                // Filter prüfen
                if(CheckBoxFilter.Checked && GetFilterColumn(row) != TextBoxFilterText.Text)
                {
                    // ignorieren
                    ignoredDirectories.Add(headerRow + CsvReader.DefaultDelimiter.ToString());
                    // A row whose filter column is not exactly equal to the filter text, with case
                    // counting, is reported as ignored and left untouched.
                    continue;
                }

                // ins Backup verschieben
                if(Directory.Exists(GetNodePath(row)))
                    MoveFolderToBackup(GetNodePath(row), tempPath);

                // delete prüfen
                if(CheckBoxDeleteNode.Checked && GetDeleteColumn(row) == TextBoxDeleteNode.Text)
                {
                    // An existing node folder was copied into the backup by the step just above,
                    // before this delete or any overwrite. Delete takes precedence over everything
                    // after it, and the row is reported as deleted even when no folder existed.
                    if(Directory.Exists(GetNodePath(row)))
                        Directory.Delete(GetNodePath(row), true);
                    deletedDirectories.Add(headerRow);
                    continue;
                }

                // In conditional mode a row whose condition column is empty, or matches no
                // condition row that has a template, is ignored. Example: condition rows "dimmer"
                // and "switch" with value "Relay" → no match → ignored.
                if(RadioButtonConditionalTemplate.Checked)
                {
                    if(string.IsNullOrEmpty(GetConditionColumn(row)) || string.IsNullOrEmpty(GetSourceTemplatePath(row)))
                    {
                        ignoredDirectories.Add(headerRow + CsvReader.DefaultDelimiter.ToString());
                        continue;
                    }
                }

                // wenn nicht anlegen und verzeichnis nicht existiert
                if(!CheckBoxCreateNodeIfNotExist.Checked && !Directory.Exists(GetNodePath(row)))
                {
                    // With node creation turned off, a row naming a folder that does not exist is
                    // ignored.
                    ignoredDirectories.Add(headerRow + CsvReader.DefaultDelimiter.ToString());
                    continue;
                }

                // wenn vorhanden und überschreiben, verzeichnis löschen
                if(Directory.Exists(GetNodePath(row)) && CheckBoxIfExistOverwrite.Checked)
                    Directory.Delete(GetNodePath(row), true);

                // wenn nicht vorhanden, neu kopieren, sonst überspringen
                if(!Directory.Exists(GetNodePath(row)))
                {
                    // Reached with no folder either because none existed or because the overwrite
                    // step just removed it, so an overwritten node is reported as created. The
                    // template folder's contents are copied into the new, empty node folder.
                    string targetPath = GetNodePath(row);
                    string sourcePath = GetSourceTemplatePath(row);
                    Directory.CreateDirectory(targetPath);
                    Visi2Helper.CopyFolder(sourcePath, targetPath, null);
                    createdDirectories.Add(headerRow);
                }
                else
                {
                    // An existing folder that was not overwritten keeps its files; only the
                    // assignments below write into it.
                    updatedDirectories.Add(headerRow);
                }

                // Values are written into the node folder through HouseBaseAccess after creation
                // or update.
                HouseBaseAccess hb = new HouseBaseAccess(GetNodePath(row));
                // The row's suffix decides which assignment rows apply: a row applies when its
                // trimmed, lower-cased suffix text equals this suffix, so assignments with an
                // empty suffix apply to nodes that matched no suffix. Example: node column
                // "Lamp1_on" with suffix box 2 set to "_on" → only assignments with suffix "_on"
                // write, into folder Lamp1.
                string suffix = GetSuffix(row);

                // Wert ggf. zuweisen
                if(TextBoxAssignmentSuffix1.Text.Trim().ToLower() == suffix &&
                    ListBoxAssignmentRow1.SelectedIndex > 0 && ListBoxAssignmentAttr1.SelectedIndex > 0)
                {
                    // SelectedIndex > 0 on both lists means a column and an attribute were chosen;
                    // the CSV value is row[index - 1] because of the leading empty item, and a new
                    // attribute uses the typed name.
                    WriteAssignment(hb,
                        ListBoxAssignmentAttr1.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr1.SelectedValue :
                        TextBoxAssignmentAttr1.Text,
                        row[ListBoxAssignmentRow1.SelectedIndex - 1]);
                }

                // Wert ggf. zuweisen
                if(TextBoxAssignmentSuffix2.Text.Trim().ToLower() == suffix &&
                    ListBoxAssignmentRow2.SelectedIndex > 0 && ListBoxAssignmentAttr2.SelectedIndex > 0)
                {
                    WriteAssignment(hb,
                        ListBoxAssignmentAttr2.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr2.SelectedValue :
                        TextBoxAssignmentAttr2.Text,
                        row[ListBoxAssignmentRow2.SelectedIndex - 1]);
                }

                // Wert ggf. zuweisen
                if(TextBoxAssignmentSuffix3.Text.Trim().ToLower() == suffix &&
                    ListBoxAssignmentRow3.SelectedIndex > 0 && ListBoxAssignmentAttr3.SelectedIndex > 0)
                {
                    WriteAssignment(hb,
                        ListBoxAssignmentAttr3.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr3.SelectedValue :
                        TextBoxAssignmentAttr3.Text,
                        row[ListBoxAssignmentRow3.SelectedIndex - 1]);
                }

                // Wert ggf. zuweisen
                if(TextBoxAssignmentSuffix4.Text.Trim().ToLower() == suffix &&
                    ListBoxAssignmentRow4.SelectedIndex > 0 && ListBoxAssignmentAttr4.SelectedIndex > 0)
                {
                    WriteAssignment(hb,
                        ListBoxAssignmentAttr4.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr4.SelectedValue :
                        TextBoxAssignmentAttr4.Text,
                        row[ListBoxAssignmentRow4.SelectedIndex - 1]);
                }

                // Wert ggf. zuweisen
                if(TextBoxAssignmentSuffix5.Text.Trim().ToLower() == suffix &&
                    ListBoxAssignmentRow5.SelectedIndex > 0 && ListBoxAssignmentAttr5.SelectedIndex > 0)
                {
                    WriteAssignment(hb,
                        ListBoxAssignmentAttr5.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr5.SelectedValue :
                        TextBoxAssignmentAttr5.Text,
                        row[ListBoxAssignmentRow5.SelectedIndex - 1]);
                }

                // Wert ggf. zuweisen
                if(TextBoxAssignmentSuffix6.Text.Trim().ToLower() == suffix &&
                    ListBoxAssignmentRow6.SelectedIndex > 0 && ListBoxAssignmentAttr6.SelectedIndex > 0)
                {
                    WriteAssignment(hb,
                        ListBoxAssignmentAttr6.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr6.SelectedValue :
                        TextBoxAssignmentAttr6.Text,
                        row[ListBoxAssignmentRow6.SelectedIndex - 1]);
                }

                // Wert ggf. zuweisen
                if(TextBoxAssignmentSuffix7.Text.Trim().ToLower() == suffix &&
                    ListBoxAssignmentRow7.SelectedIndex > 0 && ListBoxAssignmentAttr7.SelectedIndex > 0)
                {
                    WriteAssignment(hb,
                        ListBoxAssignmentAttr7.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr7.SelectedValue :
                        TextBoxAssignmentAttr7.Text,
                        row[ListBoxAssignmentRow7.SelectedIndex - 1]);
                }

                // Wert ggf. zuweisen
                if(TextBoxAssignmentSuffix8.Text.Trim().ToLower() == suffix &&
                    ListBoxAssignmentRow8.SelectedIndex > 0 && ListBoxAssignmentAttr8.SelectedIndex > 0)
                {
                    WriteAssignment(hb,
                        ListBoxAssignmentAttr8.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr8.SelectedValue :
                        TextBoxAssignmentAttr8.Text,
                        row[ListBoxAssignmentRow8.SelectedIndex - 1]);
                }

                // Wert ggf. zuweisen
                if(TextBoxAssignmentSuffix9.Text.Trim().ToLower() == suffix &&
                    ListBoxAssignmentRow9.SelectedIndex > 0 && ListBoxAssignmentAttr9.SelectedIndex > 0)
                {
                    WriteAssignment(hb,
                        ListBoxAssignmentAttr9.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr9.SelectedValue :
                        TextBoxAssignmentAttr9.Text,
                        row[ListBoxAssignmentRow9.SelectedIndex - 1]);
                }

                // Wert ggf. zuweisen
                if(TextBoxAssignmentSuffix10.Text.Trim().ToLower() == suffix &&
                    ListBoxAssignmentRow10.SelectedIndex > 0 && ListBoxAssignmentAttr10.SelectedIndex > 0)
                {
                    WriteAssignment(hb,
                        ListBoxAssignmentAttr10.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr10.SelectedValue :
                        TextBoxAssignmentAttr10.Text,
                        row[ListBoxAssignmentRow10.SelectedIndex - 1]);
                }

                // Wert ggf. zuweisen
                if(TextBoxAssignmentSuffix11.Text.Trim().ToLower() == suffix &&
                    ListBoxAssignmentRow11.SelectedIndex > 0 && ListBoxAssignmentAttr11.SelectedIndex > 0)
                {
                    WriteAssignment(hb,
                        ListBoxAssignmentAttr11.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr11.SelectedValue :
                        TextBoxAssignmentAttr11.Text,
                        row[ListBoxAssignmentRow11.SelectedIndex - 1]);
                }

                // Wert ggf. zuweisen
                if(TextBoxAssignmentSuffix12.Text.Trim().ToLower() == suffix &&
                    ListBoxAssignmentRow12.SelectedIndex > 0 && ListBoxAssignmentAttr12.SelectedIndex > 0)
                {
                    WriteAssignment(hb,
                        ListBoxAssignmentAttr12.SelectedValue != ATTRIBUTE_NEW ? ListBoxAssignmentAttr12.SelectedValue :
                        TextBoxAssignmentAttr12.Text,
                        row[ListBoxAssignmentRow12.SelectedIndex - 1]);
                }

            }

            // Fertig !!!

            LiteralSummaryError.Text = string.Empty;
            // Success clears any earlier error text and names the backup folder so the user can
            // find the saved copies.
            LiteralSummaryErrorMessage.Text = string.Empty;
            LiteralSummery.Text = "Import erfolgreich abgeschlossen. Backup in "
                + new DirectoryInfo(tempPath) + ".";
        }
        catch(Exception exc)
        {
            // On failure the summary shows the exception message, the last row read and the
            // HTML-encoded stack trace; the result lists below still show the rows handled so far.
            LiteralSummery.Text = string.Empty;
            LiteralSummaryError.Text = "<b>Import abgebrochen !!!<br />" +exc.Message +
                "</b>";
            LiteralSummaryErrorMessage.Text =
                "<b>Bitte machen Sie Screenshot von der Fehlermeldung und der<br/>"+
                "letzten bearbeiteten Zeile aus der CSV Datei und senden donwbenanntenMail.</b>" +
                "<br /><br />" +
                "<b>Letzte bearbeitete Zeile der CSV Datei:</b>"+
                "<pre>"+headerRow+"</pre>" +
                "<br /><b>Fehlermeldung:</b>" +
                "<pre>" + HttpUtility.HtmlEncode(exc.StackTrace);
        }
        finally
        {
            // Ergebnisse anzeigen
            LiteralCreated.Text = string.Empty;
            // Each result list is hidden when empty; entries are the joined CSV rows, separated by
            // line breaks.
            DivCreated.Attributes["style"] = (createdDirectories.Count > 0) ? string.Empty : "display:none";
            foreach(string s in createdDirectories)
                LiteralCreated.Text += s + "<br />";

            LiteralUpdated.Text = string.Empty;
            DivUpdated.Attributes["style"] = (updatedDirectories.Count > 0) ? string.Empty : "display:none";
            foreach(string s in updatedDirectories)
                LiteralUpdated.Text += s + "<br />";

            LiteralDeleted.Text = string.Empty;
            DivDeleted.Attributes["style"] = (deletedDirectories.Count > 0) ? string.Empty : "display:none";
            foreach(string s in deletedDirectories)
                LiteralDeleted.Text += s + "<br />";

            LiteralIgnored.Text = string.Empty;
            DivIgnored.Attributes["style"] = (ignoredDirectories.Count > 0) ? string.Empty : "display:none";
            foreach(string s in ignoredDirectories)
                LiteralIgnored.Text += s + "<br />";
        }
    }

    /// <summary>
    /// Does nothing without an attribute name.
    /// </summary>
    private void WriteAssignment(HouseBaseAccess hb, string attribute, string value)
    {
        if(hb == null || string.IsNullOrEmpty(attribute))
            return;

        // An empty value is written only when the ignore-empty box is unchecked. Example: value ""
        // with the box checked → nothing written, leaving whatever the folder already holds for
        // that attribute; value "" unchecked → empty text written; value "5" → always written.
        if(!string.IsNullOrEmpty(value) || !CheckBoxIgnoreEmptyValue.Checked)
            hb.WriteText(attribute, value);
    }

    /// <summary>
    /// Copies the node folder, leaving the original in place, into
    /// tempPath\grandparent\parent\node, which mirrors the category\device\node layout under the
    /// house base.
    /// </summary>
    private void MoveFolderToBackup(string path, string tempPath)
    {
        DirectoryInfo di = new DirectoryInfo(path);
        // Folders with fewer than two ancestors have no grandparent to mirror and are not backed
        // up.
        if(di.Parent == null || di.Parent.Parent == null)
            return;

        string toPath = tempPath + Path.DirectorySeparatorChar + di.Parent.Parent.Name + Path.DirectorySeparatorChar
            + di.Parent.Name + Path.DirectorySeparatorChar + di.Name;
        // A target already present in this run's backup is not copied again, so when several rows
        // touch the same node, the first copy, taken before any change, is the one kept.
        if(!Directory.Exists(toPath))
        {
            Directory.CreateDirectory(toPath);
            Visi2Helper.CopyFolder(path, toPath, null);
        }
    }

    private string GetNodeColumn(string[] row)
    {
        string result = string.Empty;
        // CheckInput requires a node column, so SelectedIndex is at least 1 here; a row with fewer
        // fields than that position yields an empty string. Example: third column selected (index
        // 3) and a 2-field row → empty.
        if(row.Length >= ListBoxNodeName.SelectedIndex)
            result = row[ListBoxNodeName.SelectedIndex - 1];
        return result;
    }

    private string GetNodeName(string[] row)
    {
        // The node name is the node column with its matched suffix removed; with no matching
        // suffix the whole trimmed value is used.
        string nodeRow = GetNodeColumn(row);
        string suffix = GetSuffix(row);
        nodeRow = GetNodeName(nodeRow, suffix);
        return nodeRow;
    }

    private string GetSuffix(string[] row)
    {
        string nodeRow = GetNodeColumn(row);
        string result = string.Empty;
        // Suffix boxes are tried in order 1 to 12 and the first match wins; the result is the
        // trimmed, lower-cased suffix, or empty when none matches.
        if(IsSuffix(nodeRow, TextBoxAssignmentSuffix1.Text))
            result = TextBoxAssignmentSuffix1.Text.Trim().ToLower();
        else if(IsSuffix(nodeRow, TextBoxAssignmentSuffix2.Text))
            result = TextBoxAssignmentSuffix2.Text.Trim().ToLower();
        else if(IsSuffix(nodeRow, TextBoxAssignmentSuffix3.Text))
            result = TextBoxAssignmentSuffix3.Text.Trim().ToLower();
        else if(IsSuffix(nodeRow, TextBoxAssignmentSuffix4.Text))
            result = TextBoxAssignmentSuffix4.Text.Trim().ToLower();
        else if(IsSuffix(nodeRow, TextBoxAssignmentSuffix5.Text))
            result = TextBoxAssignmentSuffix5.Text.Trim().ToLower();
        else if(IsSuffix(nodeRow, TextBoxAssignmentSuffix6.Text))
            result = TextBoxAssignmentSuffix6.Text.Trim().ToLower();
        else if(IsSuffix(nodeRow, TextBoxAssignmentSuffix7.Text))
            result = TextBoxAssignmentSuffix7.Text.Trim().ToLower();
        else if(IsSuffix(nodeRow, TextBoxAssignmentSuffix8.Text))
            result = TextBoxAssignmentSuffix8.Text.Trim().ToLower();
        else if(IsSuffix(nodeRow, TextBoxAssignmentSuffix9.Text))
            result = TextBoxAssignmentSuffix9.Text.Trim().ToLower();
        else if(IsSuffix(nodeRow, TextBoxAssignmentSuffix10.Text))
            result = TextBoxAssignmentSuffix10.Text.Trim().ToLower();
        else if(IsSuffix(nodeRow, TextBoxAssignmentSuffix11.Text))
            result = TextBoxAssignmentSuffix11.Text.Trim().ToLower();
        else if(IsSuffix(nodeRow, TextBoxAssignmentSuffix12.Text))
            result = TextBoxAssignmentSuffix12.Text.Trim().ToLower();
        return result;
    }

    private static bool IsSuffix(string nodeName, string suffix)
    {
        // Both sides are trimmed and lower-cased, so the comparison ignores case and surrounding
        // blanks. Example: node "Lamp1_ON " and suffix " _on" → "lamp1_on" ends with "_on" → true.
        suffix = suffix.Trim().ToLower();
        nodeName = nodeName.Trim().ToLower();

        if(string.IsNullOrEmpty(suffix))
            return false;
        // A node name equal to the suffix does not count, so removing the suffix never leaves an
        // empty name.
        if(nodeName == suffix)
            return false;
        return nodeName.EndsWith(suffix);
    }

    private static string GetNodeName(string nodeName, string suffix)
    {
        // Cuts the suffix's length off the trimmed name and keeps the original case. Example:
        // "Lamp1_on" with suffix "_on" → 8 - 3 = 5 characters → "Lamp1"; with an empty suffix the
        // whole trimmed name is returned.
        return nodeName.Trim().Substring(0, nodeName.Trim().Length - suffix.Trim().Length).Trim();
    }

    private string GetFilterColumn(string[] row)
    {
        // Only called while filtering is on, and CheckInput then requires a filter column; a row
        // too short for that column yields an empty string.
        if(row.Length >= ListBoxFilterColumn.SelectedIndex)
            return row[ListBoxFilterColumn.SelectedIndex - 1];
        return string.Empty;
    }

    private string GetConditionColumn(string[] row)
    {
        // Only called in conditional mode, where CheckInput requires a condition column; a row too
        // short for it yields an empty string, which StartImport treats as ignored.
        if(row.Length >= ListBoxConditionalColumn.SelectedIndex)
            return row[ListBoxConditionalColumn.SelectedIndex - 1];
        return string.Empty;
    }

    private string GetDeleteColumn(string[] row)
    {
        // Only called while deletion is on, and CheckInput then requires a delete column; a short
        // row yields an empty string.
        if(row.Length >= ListBoxDeleteNode.SelectedIndex)
            return row[ListBoxDeleteNode.SelectedIndex - 1];
        return string.Empty;
    }

    private string GetNodePath(string[] row)
    {
        // Defaults to the SourceLanguage/SourceSubLanguage query values as category and device
        // folder.
        string path = Request.QueryString["SourceLanguage"];
        string subPath = Request.QueryString["SourceSubLanguage"];

        if(RadioButtonConditionalTemplate.Checked)
        {
            string value = GetConditionColumn(row).Trim();

            // In conditional mode the first condition row whose text equals the trimmed condition
            // column value, ignoring case, replaces category and device with that row's choices;
            // with no match the query defaults stay.
            if(TextBoxCondition1.Text.Trim().ToLower() == value.ToLower())
            {
                path = ListBoxConditionCategory1.SelectedValue;
                subPath = ListBoxConditionDevice1.SelectedValue;
            }
            else if(TextBoxCondition2.Text.Trim().ToLower() == value.ToLower())
            {
                path = ListBoxConditionCategory2.SelectedValue;
                subPath = ListBoxConditionDevice2.SelectedValue;
            }
            else if(TextBoxCondition3.Text.Trim().ToLower() == value.ToLower())
            {
                path = ListBoxConditionCategory3.SelectedValue;
                subPath = ListBoxConditionDevice3.SelectedValue;
            }
            else if(TextBoxCondition4.Text.Trim().ToLower() == value.ToLower())
            {
                path = ListBoxConditionCategory4.SelectedValue;
                subPath = ListBoxConditionDevice4.SelectedValue;
            }
            else if(TextBoxCondition5.Text.Trim().ToLower() == value.ToLower())
            {
                path = ListBoxConditionCategory5.SelectedValue;
                subPath = ListBoxConditionDevice5.SelectedValue;
            }
            else if(TextBoxCondition6.Text.Trim().ToLower() == value.ToLower())
            {
                path = ListBoxConditionCategory6.SelectedValue;
                subPath = ListBoxConditionDevice6.SelectedValue;
            }
            else if(TextBoxCondition7.Text.Trim().ToLower() == value.ToLower())
            {
                path = ListBoxConditionCategory7.SelectedValue;
                subPath = ListBoxConditionDevice7.SelectedValue;
            }
            else if(TextBoxCondition8.Text.Trim().ToLower() == value.ToLower())
            {
                path = ListBoxConditionCategory8.SelectedValue;
                subPath = ListBoxConditionDevice8.SelectedValue;
            }
        }

        // Example: category Actors, device Lights, node "Lamp1_on" with suffix "_on" →
        // HouseBasePath\Actors\Lights\Lamp1. EnsureInside throws when the combined path resolves
        // outside HouseBasePath, for instance with a node name holding "..\..", which ends the
        // import through StartImport's catch.
        return EnsureInside(Visi2Helper.HouseBasePath,
            Path.Combine(Visi2Helper.HouseBasePath, path, subPath, GetNodeName(row)));
    }

    private string GetCSVFile()
    {
        // The hidden field's value comes back with every postback, so it is checked against the
        // temp folder each time it is used.
        return EnsureInside(Visi2Helper.HouseBasePath + "temp", CSVFileName.Value);
    }

    private static string EnsureInside(string baseFolder, string path)
    {
        // Resolves the base folder to a full path ending in exactly one separator, so "C:\hb\temp"
        // does not also accept "C:\hb\temp2\x"; an empty base means the current directory.
        string root = Path.GetFullPath(string.IsNullOrEmpty(baseFolder) ? "." : baseFolder)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string full = Path.GetFullPath(path);
        // Example: base "C:\hb\temp" and path "C:\hb\temp\..\data.csv" → full path
        // "C:\hb\data.csv" does not start with "C:\hb\temp\" → throws. The comparison ignores
        // case.
        if(!full.StartsWith(root, StringComparison.OrdinalIgnoreCase))
            throw new UnauthorizedAccessException("Der Pfad liegt außerhalb des Basisverzeichnisses.");
        // Returns the path as passed in, not the resolved full path.
        return path;
    }

    private string GetSourceTemplatePath(string[] row)
    {
        string path = string.Empty;
        // Standard mode uses the single chosen template; conditional mode uses the template of the
        // first condition row whose text matches the row's condition value, ignoring case and
        // surrounding blanks.
        if(RadioButtonStandardTemplate.Checked)
        {
            path = ListBoxStandardTemplate.SelectedValue;
        }
        else if(RadioButtonConditionalTemplate.Checked)
        {
            string value = GetConditionColumn(row).Trim().ToLower();
            if(TextBoxCondition1.Text.Trim().ToLower() == value)
            {
                path = ListBoxCondition1.SelectedValue;
            }
            else if(TextBoxCondition2.Text.Trim().ToLower() == value)
            {
                path = ListBoxCondition2.SelectedValue;
            }
            else if(TextBoxCondition3.Text.Trim().ToLower() == value)
            {
                path = ListBoxCondition3.SelectedValue;
            }
            else if(TextBoxCondition4.Text.Trim().ToLower() == value)
            {
                path = ListBoxCondition4.SelectedValue;
            }
            else if(TextBoxCondition5.Text.Trim().ToLower() == value)
            {
                path = ListBoxCondition5.SelectedValue;
            }
            else if(TextBoxCondition6.Text.Trim().ToLower() == value)
            {
                path = ListBoxCondition6.SelectedValue;
            }
            else if(TextBoxCondition7.Text.Trim().ToLower() == value)
            {
                path = ListBoxCondition7.SelectedValue;
            }
            else if(TextBoxCondition8.Text.Trim().ToLower() == value)
            {
                path = ListBoxCondition8.SelectedValue;
            }
        }

        // Returns null when no template is chosen or no condition matches; StartImport treats that
        // as a row to ignore in conditional mode.
        if(!string.IsNullOrEmpty(path))
            return Visi2Helper.TemplatePath + "\\" + path;
        
        return null;
    }

    private bool CheckInput()
    {
        // Messages are appended back to back, and the input is valid only when none was added.
        LiteralValidation.Text = string.Empty;

        if(string.IsNullOrEmpty(ListBoxNodeName.SelectedValue))
        {
            LiteralValidation.Text += "Keine Spalte für Verzeichnisnamen ausgewählt.";
        }

        if(CheckBoxFilter.Checked)
        {
            if(string.IsNullOrEmpty(ListBoxFilterColumn.SelectedValue) ||
                string.IsNullOrEmpty(TextBoxFilterText.Text))
            {
                LiteralValidation.Text += "Spalte für Filter oder Suchtext nicht angegeben.";
            }
        }

        if(RadioButtonStandardTemplate.Checked && string.IsNullOrEmpty(ListBoxStandardTemplate.SelectedValue))
        {
            LiteralValidation.Text += "Es wurde kein Standard Template gewählt.";
        }

        if(RadioButtonConditionalTemplate.Checked)
        {
            if(string.IsNullOrEmpty(ListBoxConditionalColumn.SelectedValue))
            {
                LiteralValidation.Text += "Es wurde keine Spalte für das Template-Kriterium gewählt.";
            }

            // Only condition row 1 and assignment row 1 are required; other rows are optional, but
            // any row that picks the new-attribute entry needs a non-blank name.
            if(string.IsNullOrEmpty(TextBoxCondition1.Text) || string.IsNullOrEmpty(ListBoxCondition1.SelectedValue))
            {
                LiteralValidation.Text += "Mindestens ein Template-Kriterium mit Templatevorlage  muss angegeben werden.";
            }
        }

        if(string.IsNullOrEmpty(ListBoxAssignmentRow1.SelectedValue) || string.IsNullOrEmpty(ListBoxAssignmentAttr1.SelectedValue))
        {
            LiteralValidation.Text += "Mindestens eine Spaltenzuweisung muss angegeben werden.";
        }

        if((ListBoxAssignmentAttr1.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr1.Text.Trim())) ||
            (ListBoxAssignmentAttr2.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr2.Text.Trim())) ||
            (ListBoxAssignmentAttr3.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr3.Text.Trim())) ||
            (ListBoxAssignmentAttr4.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr4.Text.Trim())) ||
            (ListBoxAssignmentAttr5.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr5.Text.Trim())) ||
            (ListBoxAssignmentAttr6.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr6.Text.Trim())) ||
            (ListBoxAssignmentAttr7.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr7.Text.Trim())) ||
            (ListBoxAssignmentAttr8.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr8.Text.Trim())) ||
            (ListBoxAssignmentAttr9.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr9.Text.Trim())) ||
            (ListBoxAssignmentAttr10.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr10.Text.Trim())) ||
            (ListBoxAssignmentAttr11.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr11.Text.Trim())) ||
            (ListBoxAssignmentAttr12.SelectedValue == ATTRIBUTE_NEW && string.IsNullOrEmpty(TextBoxAssignmentAttr12.Text.Trim())))
        {
            LiteralValidation.Text += "Nicht alle Spaltenzuweisungen für neue Attribute besitzen einen Wert.";
        }

        if(CheckBoxDeleteNode.Checked)
        {
            if(string.IsNullOrEmpty(ListBoxDeleteNode.SelectedValue) || string.IsNullOrEmpty(TextBoxDeleteNode.Text))
            {
                LiteralValidation.Text += "Spalte für Löschen oder Suchtext nicht angegeben.";
            }
        }

        // The validation row is shown only while there are messages.
        tr_validation.Attributes["style"] = (!string.IsNullOrEmpty(LiteralValidation.Text)) ? string.Empty : "display:none";

        return string.IsNullOrEmpty(LiteralValidation.Text);
    }

    protected void DownloadXMLClicked(object sender, EventArgs e)
    {
        string date = DateTime.Now.ToString("yyyyMMdd_hhmmss");
        // The file name is the yyyyMMdd_hhmmss timestamp followed by the lower-cased
        // SourceLanguage and SourceSubLanguage query values and ".xml".
        string filename = date + "_" + Request.QueryString["SourceLanguage"].ToLower() + "_" +
            Request.QueryString["SourceSubLanguage"].ToLower() + ".xml";

        string att = "attachment;filename=" + filename;

        Response.Clear();
        Response.AddHeader("Content-Disposition", att);
        Response.ContentType = "application/xml";
        Response.ContentEncoding = Encoding.UTF8;
        Response.Cache.SetCacheability(HttpCacheability.NoCache);
        Response.Cache.SetAllowResponseInBrowserHistory(true);

        XmlDocument doc = CreateImportXml();
        doc.Save(Response.Output);
        // Response.End ends the response right after the XML, so no page markup is appended to the
        // download.
        Response.End();
    }

    /// <summary>
    /// Counterpart of LoadImportSettings: captures the current choices in an ImportSettings object
    /// and lets ImportExportXmlHelper turn it into XML.
    /// </summary>
    private XmlDocument CreateImportXml()
    {
        // Filterspalte
        DictionaryEntry filter = new DictionaryEntry();
        // When filtering is off the entry stays default with null key and value, which
        // LoadImportSettings reads as "no filter"; the delete entry below follows the same rule.
        if(CheckBoxFilter.Checked)
        {
            filter.Key = ListBoxFilterColumn.SelectedValue;
            filter.Value = TextBoxFilterText.Text;
        }
        
        // Bedingungen
        string conditionColumn = string.Empty;
        ArrayList conditions = new ArrayList();
        // Only rows with both match text and template are saved, and the list closes up any gaps;
        // on reload they fill rows 1, 2, … in order, so a gap before row 3 moves it to row 2.
        if(RadioButtonConditionalTemplate.Checked)
        {
            conditionColumn = ListBoxConditionalColumn.SelectedValue;
            if(!string.IsNullOrEmpty(TextBoxCondition1.Text) && !string.IsNullOrEmpty(ListBoxCondition1.SelectedValue))
                conditions.Add(new DictionaryEntry(TextBoxCondition1.Text, ListBoxCondition1.SelectedValue));
            if(!string.IsNullOrEmpty(TextBoxCondition2.Text) && !string.IsNullOrEmpty(ListBoxCondition2.SelectedValue))
                conditions.Add(new DictionaryEntry(TextBoxCondition2.Text, ListBoxCondition2.SelectedValue));
            if(!string.IsNullOrEmpty(TextBoxCondition3.Text) && !string.IsNullOrEmpty(ListBoxCondition3.SelectedValue))
                conditions.Add(new DictionaryEntry(TextBoxCondition3.Text, ListBoxCondition3.SelectedValue));
            if(!string.IsNullOrEmpty(TextBoxCondition4.Text) && !string.IsNullOrEmpty(ListBoxCondition4.SelectedValue))
                conditions.Add(new DictionaryEntry(TextBoxCondition4.Text, ListBoxCondition4.SelectedValue));
            if(!string.IsNullOrEmpty(TextBoxCondition5.Text) && !string.IsNullOrEmpty(ListBoxCondition5.SelectedValue))
                conditions.Add(new DictionaryEntry(TextBoxCondition5.Text, ListBoxCondition5.SelectedValue));
            if(!string.IsNullOrEmpty(TextBoxCondition6.Text) && !string.IsNullOrEmpty(ListBoxCondition6.SelectedValue))
                conditions.Add(new DictionaryEntry(TextBoxCondition6.Text, ListBoxCondition6.SelectedValue));
            if(!string.IsNullOrEmpty(TextBoxCondition7.Text) && !string.IsNullOrEmpty(ListBoxCondition7.SelectedValue))
                conditions.Add(new DictionaryEntry(TextBoxCondition7.Text, ListBoxCondition7.SelectedValue));
            if(!string.IsNullOrEmpty(TextBoxCondition8.Text) && !string.IsNullOrEmpty(ListBoxCondition8.SelectedValue))
                conditions.Add(new DictionaryEntry(TextBoxCondition8.Text, ListBoxCondition8.SelectedValue));
        }

        // Zuweisungen
        List<ImportExportXmlHelper.ImportSettings.Assignment> assignments = new List<ImportExportXmlHelper.ImportSettings.Assignment>();
        // Assignments are saved by column name and attribute, so on reload a column is only
        // selected again when the new file has a column of the same name.
        if(!string.IsNullOrEmpty(ListBoxAssignmentRow1.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr1.SelectedValue))
            assignments.Add(GetAssignment(ListBoxAssignmentRow1.SelectedValue, ListBoxAssignmentAttr1.SelectedValue,
                TextBoxAssignmentAttr1.Text, TextBoxAssignmentSuffix1.Text));
        if(!string.IsNullOrEmpty(ListBoxAssignmentRow2.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr2.SelectedValue))
            assignments.Add(GetAssignment(ListBoxAssignmentRow2.SelectedValue, ListBoxAssignmentAttr2.SelectedValue,
                TextBoxAssignmentAttr2.Text, TextBoxAssignmentSuffix2.Text));
        if(!string.IsNullOrEmpty(ListBoxAssignmentRow3.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr3.SelectedValue))
            assignments.Add(GetAssignment(ListBoxAssignmentRow3.SelectedValue, ListBoxAssignmentAttr3.SelectedValue,
                TextBoxAssignmentAttr3.Text, TextBoxAssignmentSuffix3.Text));
        if(!string.IsNullOrEmpty(ListBoxAssignmentRow4.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr4.SelectedValue))
            assignments.Add(GetAssignment(ListBoxAssignmentRow4.SelectedValue, ListBoxAssignmentAttr4.SelectedValue,
                TextBoxAssignmentAttr4.Text, TextBoxAssignmentSuffix4.Text));
        if(!string.IsNullOrEmpty(ListBoxAssignmentRow5.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr5.SelectedValue))
            assignments.Add(GetAssignment(ListBoxAssignmentRow5.SelectedValue, ListBoxAssignmentAttr5.SelectedValue,
                TextBoxAssignmentAttr5.Text, TextBoxAssignmentSuffix5.Text));
        if(!string.IsNullOrEmpty(ListBoxAssignmentRow6.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr6.SelectedValue))
            assignments.Add(GetAssignment(ListBoxAssignmentRow6.SelectedValue, ListBoxAssignmentAttr6.SelectedValue,
                TextBoxAssignmentAttr6.Text, TextBoxAssignmentSuffix6.Text));
        if(!string.IsNullOrEmpty(ListBoxAssignmentRow7.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr7.SelectedValue))
            assignments.Add(GetAssignment(ListBoxAssignmentRow7.SelectedValue, ListBoxAssignmentAttr7.SelectedValue,
                TextBoxAssignmentAttr7.Text, TextBoxAssignmentSuffix7.Text));
        if(!string.IsNullOrEmpty(ListBoxAssignmentRow8.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr8.SelectedValue))
            assignments.Add(GetAssignment(ListBoxAssignmentRow8.SelectedValue, ListBoxAssignmentAttr8.SelectedValue,
                TextBoxAssignmentAttr8.Text, TextBoxAssignmentSuffix8.Text));
        if(!string.IsNullOrEmpty(ListBoxAssignmentRow9.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr9.SelectedValue))
            assignments.Add(GetAssignment(ListBoxAssignmentRow9.SelectedValue, ListBoxAssignmentAttr9.SelectedValue,
                TextBoxAssignmentAttr9.Text, TextBoxAssignmentSuffix9.Text));
        if(!string.IsNullOrEmpty(ListBoxAssignmentRow10.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr10.SelectedValue))
            assignments.Add(GetAssignment(ListBoxAssignmentRow10.SelectedValue, ListBoxAssignmentAttr10.SelectedValue,
                TextBoxAssignmentAttr10.Text, TextBoxAssignmentSuffix10.Text));
        if(!string.IsNullOrEmpty(ListBoxAssignmentRow11.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr11.SelectedValue))
            assignments.Add(GetAssignment(ListBoxAssignmentRow11.SelectedValue, ListBoxAssignmentAttr11.SelectedValue,
                TextBoxAssignmentAttr11.Text, TextBoxAssignmentSuffix11.Text));
        if(!string.IsNullOrEmpty(ListBoxAssignmentRow12.SelectedValue) && !string.IsNullOrEmpty(ListBoxAssignmentAttr12.SelectedValue))
            assignments.Add(GetAssignment(ListBoxAssignmentRow12.SelectedValue, ListBoxAssignmentAttr12.SelectedValue,
                TextBoxAssignmentAttr12.Text, TextBoxAssignmentSuffix12.Text));

        // Löschspalte
        DictionaryEntry deleteNode = new DictionaryEntry();
        if(CheckBoxDeleteNode.Checked)
        {
            deleteNode.Key = ListBoxDeleteNode.SelectedValue;
            deleteNode.Value = TextBoxDeleteNode.Text;
        }

        // Template Vorlage
        string template = string.Empty;
        // The template stays empty in conditional mode, which makes LoadImportSettings take its
        // conditional branch.
        if(RadioButtonStandardTemplate.Checked)
            template = ListBoxStandardTemplate.SelectedValue;

        ImportExportXmlHelper.ImportSettings settings = new ImportExportXmlHelper.ImportSettings(
            ListBoxNodeName.SelectedValue, CheckBoxCreateNodeIfNotExist.Checked.ToString(),
            CheckBoxIfExistOverwrite.Checked.ToString(), filter, template,
            conditionColumn, conditions, assignments, deleteNode, CheckBoxIgnoreEmptyValue.Checked.ToString());

        return ImportExportXmlHelper.CreateImportXml(settings);
    }

    private static ImportExportXmlHelper.ImportSettings.Assignment GetAssignment(string row, string attr, string attrValue, string suffix)
    {
        ImportExportXmlHelper.ImportSettings.Assignment result = new ImportExportXmlHelper.ImportSettings.Assignment();
        result.Node = row;
        result.Attribute = attr;
        result.Suffix = suffix;
        // The new-attribute marker is replaced by the typed name, so saved assignments hold the
        // real attribute name that LoadAssignment can look up.
        if(attr == ATTRIBUTE_NEW)
            result.Attribute = attrValue;
        return result;
    }
}
