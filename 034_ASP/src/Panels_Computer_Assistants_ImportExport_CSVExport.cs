/*
 * Exports attribute data for the nodes of one category and device folder as a CSV download, or
 * saves the chosen column set as an XML file. The folder is built from the category and device
 * query values under the base path. Each subfolder is one node, and each .txt file in it holds one
 * attribute value named after the file. Step one fills fifteen list boxes with every attribute
 * name found, optionally preselecting them from an XML template; step two previews the chosen
 * columns as a table. The current step is kept in a hidden field, and both download handlers
 * reread the folders and list box choices and write straight into the response.
 */
using System;
using System.IO;
using System.Text;
using System.Collections;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Xml;
using System.Xml.XPath;

using InterfacesAndClasses;

public class Panels_Computer_Assistants_ImportExport_CSVExport : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    /// <summary>
    /// Pseudo-attributes offered in every list box: instead of reading a .txt file, they yield the
    /// node folder's name or its full path.
    /// </summary>
    protected const string NODE_NAME = "[Node-Name]";
    protected const string NODE_PATH = "[Node-Pfad]";

    /// <summary>
    /// Only these two values are written to CurrentStep; ButtonPrevClicked and ButtonNextClicked
    /// compare against them to move between steps.
    /// </summary>
    protected const string STEP_1 = "step1";
    protected const string STEP_2 = "step2";

    protected HtmlLink AltaVioStyleSheet;
    protected ScriptManager MainScriptManager;
    /// <summary>
    /// Carries the active step across postbacks, so UpdateSteps knows which panel to show and
    /// whether to build the preview.
    /// </summary>
    protected HiddenField CurrentStep;
    protected Label Title;
    /// <summary>
    /// The fifteen boxes are read in numeric order by GetAttributeList, so a box's position fixes
    /// its column position in the preview and the CSV.
    /// </summary>
    protected ListBox ListBoxAttr1;
    protected ListBox ListBoxAttr2;
    protected ListBox ListBoxAttr3;
    protected ListBox ListBoxAttr4;
    protected ListBox ListBoxAttr5;
    protected ListBox ListBoxAttr6;
    protected ListBox ListBoxAttr7;
    protected ListBox ListBoxAttr8;
    protected ListBox ListBoxAttr9;
    protected ListBox ListBoxAttr10;
    protected ListBox ListBoxAttr11;
    protected ListBox ListBoxAttr12;
    protected ListBox ListBoxAttr13;
    protected ListBox ListBoxAttr14;
    protected ListBox ListBoxAttr15;
    protected ASP.usercontrols_button_ascx Button1;
    protected ASP.usercontrols_button_ascx Button2;
    protected HtmlGenericControl div_step1;
    protected HtmlGenericControl content;
    protected HtmlTable table_data;
    protected ASP.usercontrols_button_ascx ButtonDownloadCSV;
    protected ASP.usercontrols_button_ascx ButtonDownloadXML;
    protected ASP.usercontrols_button_ascx Button3;
    protected HtmlGenericControl div_step2;
    protected UpdatePanel UpdatePanel;
    protected HtmlForm form;

    private Visi2Helper visi2Helper;

    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    /// <summary>
    /// Initialize runs only on the first request; on postbacks the list box items and selections
    /// come back from view state. UpdateSteps runs here before any button event, and the step
    /// handlers call it again after changing the step.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(Page, Session);

        visi2Helper = new Visi2Helper(Request);

        if (!IsPostBack)
        {
            CurrentStep.Value = STEP_1;
            Initialize();
        }

        UpdateSteps();
    }

    private void Initialize()
    {
        // Appends the category and device, HTML-encoded, to the existing title text, for example "
        // (Light->Dimmer)".
        Title.Text += " (" + HttpUtility.HtmlEncode(Request.QueryString["category"]) + "->" + HttpUtility.HtmlEncode(Request.QueryString["device"]) + ")";

        // A template value that the helper does not recognize as export XML only raises a client
        // alert; the method continues and later falls into the else branch that preselects the
        // node name.
        if (!String.IsNullOrEmpty(Request.QueryString["template"])
            && !ImportExportXmlHelper.IsExportXml(Request.QueryString["template"]))
        {
            ScriptManager.RegisterStartupScript(this, GetType(), "export_warning",
                                                "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_CSV_MSG_ERR_NO_PARAMETER) + "');", true);
        }

        // A missing folder, or one that resolves outside the base path, stops here with all list
        // boxes left empty and nothing preselected.
        string directory = GetExportDirectory();
        if (String.IsNullOrEmpty(directory))
        {
            return;
        }

        // Collects the union of attribute names over all nodes without duplicates. For example,
        // node A with Power.txt and Room.txt and node B with Room.txt and Type.txt give Power,
        // Room, Type.
        ArrayList attributeList = new ArrayList();

        foreach (string deviceDirectory in Directory.GetDirectories(directory))
        {
            foreach (string attributeFile in Directory.GetFiles(deviceDirectory, "*.txt"))
            {
                string attributeValue = Path.GetFileNameWithoutExtension(attributeFile);
                if (!attributeList.Contains(attributeValue))
                {
                    attributeList.Add(attributeValue);
                }
            }
        }

        // Sorted so every list box offers the attributes in the same order regardless of which
        // node first contained them.
        attributeList.Sort();

        InitializeListBoxAttr(attributeList, ListBoxAttr1);
        InitializeListBoxAttr(attributeList, ListBoxAttr2);
        InitializeListBoxAttr(attributeList, ListBoxAttr3);
        InitializeListBoxAttr(attributeList, ListBoxAttr4);
        InitializeListBoxAttr(attributeList, ListBoxAttr5);
        InitializeListBoxAttr(attributeList, ListBoxAttr6);
        InitializeListBoxAttr(attributeList, ListBoxAttr7);
        InitializeListBoxAttr(attributeList, ListBoxAttr8);
        InitializeListBoxAttr(attributeList, ListBoxAttr9);
        InitializeListBoxAttr(attributeList, ListBoxAttr10);
        InitializeListBoxAttr(attributeList, ListBoxAttr11);
        InitializeListBoxAttr(attributeList, ListBoxAttr12);
        InitializeListBoxAttr(attributeList, ListBoxAttr13);
        InitializeListBoxAttr(attributeList, ListBoxAttr14);
        InitializeListBoxAttr(attributeList, ListBoxAttr15);

        // The template is URL-decoded before loading, and its attribute list is mapped by position
        // onto the list boxes.
        if (!String.IsNullOrEmpty(Request.QueryString["template"]) && ImportExportXmlHelper.IsExportXml(Request.QueryString["template"]))
        {
            string template = Visi2Helper.UrlDecode(Request.QueryString["template"]);

            ImportExportXmlHelper.ExportSettings exportSettings = ImportExportXmlHelper.LoadExportXml(template);
            ArrayList attributes = new ArrayList(exportSettings.Attributes);

            // Entry i selects box i+1 only when it is non-empty and exists among that box's items;
            // unknown names leave the box on its first (empty) item, and entries past the
            // fifteenth are ignored.
            if (attributes.Count > 0 && !String.IsNullOrEmpty((string)attributes[0]) && ListBoxAttr1.Items.FindByValue((string)attributes[0]) != null)
            {
                ListBoxAttr1.SelectedValue = (string)attributes[0];
            }

            if (attributes.Count > 1 && !String.IsNullOrEmpty((string)attributes[1]) && ListBoxAttr2.Items.FindByValue((string)attributes[1]) != null)
            {
                ListBoxAttr2.SelectedValue = (string)attributes[1];
            }

            if (attributes.Count > 2 && !String.IsNullOrEmpty((string)attributes[2]) && ListBoxAttr3.Items.FindByValue((string)attributes[2]) != null)
            {
                ListBoxAttr3.SelectedValue = (string)attributes[2];
            }

            if (attributes.Count > 3 && !String.IsNullOrEmpty((string)attributes[3]) && ListBoxAttr4.Items.FindByValue((string)attributes[3]) != null)
            {
                ListBoxAttr4.SelectedValue = (string)attributes[3];
            }

            if (attributes.Count > 4 && !String.IsNullOrEmpty((string)attributes[4]) && ListBoxAttr5.Items.FindByValue((string)attributes[4]) != null)
            {
                ListBoxAttr5.SelectedValue = (string)attributes[4];
            }

            if (attributes.Count > 5 && !String.IsNullOrEmpty((string)attributes[5]) && ListBoxAttr6.Items.FindByValue((string)attributes[5]) != null)
            {
                ListBoxAttr6.SelectedValue = (string)attributes[5];
            }

            if (attributes.Count > 6 && !String.IsNullOrEmpty((string)attributes[6]) && ListBoxAttr7.Items.FindByValue((string)attributes[6]) != null)
            {
                ListBoxAttr7.SelectedValue = (string)attributes[6];
            }

            if (attributes.Count > 7 && !String.IsNullOrEmpty((string)attributes[7]) && ListBoxAttr8.Items.FindByValue((string)attributes[7]) != null)
            {
                ListBoxAttr8.SelectedValue = (string)attributes[7];
            }

            if (attributes.Count > 8 && !String.IsNullOrEmpty((string)attributes[8]) && ListBoxAttr9.Items.FindByValue((string)attributes[8]) != null)
            {
                ListBoxAttr9.SelectedValue = (string)attributes[8];
            }

            if (attributes.Count > 9 && !String.IsNullOrEmpty((string)attributes[9]) && ListBoxAttr10.Items.FindByValue((string)attributes[9]) != null)
            {
                ListBoxAttr10.SelectedValue = (string)attributes[9];
            }

            if (attributes.Count > 10 && !String.IsNullOrEmpty((string)attributes[10]) && ListBoxAttr11.Items.FindByValue((string)attributes[10]) != null)
            {
                ListBoxAttr11.SelectedValue = (string)attributes[10];
            }

            if (attributes.Count > 11 && !String.IsNullOrEmpty((string)attributes[11]) && ListBoxAttr12.Items.FindByValue((string)attributes[11]) != null)
            {
                ListBoxAttr12.SelectedValue = (string)attributes[11];
            }

            if (attributes.Count > 12 && !String.IsNullOrEmpty((string)attributes[12]) && ListBoxAttr13.Items.FindByValue((string)attributes[12]) != null)
            {
                ListBoxAttr13.SelectedValue = (string)attributes[12];
            }

            if (attributes.Count > 13 && !String.IsNullOrEmpty((string)attributes[13]) && ListBoxAttr14.Items.FindByValue((string)attributes[13]) != null)
            {
                ListBoxAttr14.SelectedValue = (string)attributes[13];
            }

            if (attributes.Count > 14 && !String.IsNullOrEmpty((string)attributes[14]) && ListBoxAttr15.Items.FindByValue((string)attributes[14]) != null)
            {
                ListBoxAttr15.SelectedValue = (string)attributes[14];
            }
        }
        else
        {
            // Without a usable template, only the first column is preset to the node name, so step
            // two shows at least one column by default.
            ListBoxAttr1.SelectedValue = NODE_NAME;
        }
    }

    /// <summary>
    /// Rebuilds one box as an empty entry meaning "no column", then the two pseudo-attributes, then
    /// the sorted attribute names. Clearing first means repeated calls do not duplicate items.
    /// </summary>
    private void InitializeListBoxAttr(ArrayList attributeList, ListBox listbox)
    {
        listbox.Items.Clear();

        listbox.Items.Add(string.Empty);
        listbox.Items.Add(NODE_NAME);
        listbox.Items.Add(NODE_PATH);

        foreach (string attributeValue in attributeList)
        {
            listbox.Items.Add(attributeValue);
        }
    }

    /// <summary>
    /// Returns the base path joined with the category and device, or null when that folder does not
    /// exist or its resolved full path lies outside the base path.
    /// </summary>
    private string GetExportDirectory()
    {
        string directory = Visi2Helper.HouseBasePath + "\\" + Request.QueryString["category"]
                         + "\\" + Request.QueryString["device"];

        if (!Directory.Exists(directory))
        {
            return null;
        }

        string basePath = Path.GetFullPath(Visi2Helper.HouseBasePath + "\\");
        // Both paths end in a backslash before the prefix test, so a sibling such as "Base2\" does
        // not pass as inside "Base\", while an empty category and device resolve to the base
        // itself and pass.
        string fullPath = Path.GetFullPath(directory).TrimEnd('\\') + "\\";
        if (!fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase))
        {
            return null;
        }

        return directory;
    }

    /// <summary>
    /// Adds a header row of the selected attribute names, then one row per node folder, with cells
    /// in the same order as GetAttributeList.
    /// </summary>
    private void InitTableData()
    {
        HtmlTableRow headerRow = new HtmlTableRow();
        foreach (string attributeValue in GetAttributeList())
        {
            HtmlTableCell cell = new HtmlTableCell();
            cell.InnerHtml = "<b>" + attributeValue + "</b>";
            headerRow.Cells.Add(cell);
        }

        table_data.Rows.Add(headerRow);

        foreach (string deviceDirectory in Directory.GetDirectories(GetExportDirectory()))
        {
            HtmlTableRow dataRow = new HtmlTableRow();
            foreach (string attributeValue in GetAttributeList())
            {
                string attributeFile = deviceDirectory + "\\" + attributeValue + ".txt";

                HtmlTableCell cell = new HtmlTableCell();
                if (attributeValue == NODE_NAME)
                {
                    // Uses the last path segment with any extension removed, so a folder named
                    // "Kitchen.Lamp" shows "Kitchen".
                    cell.InnerText = Path.GetFileNameWithoutExtension(deviceDirectory);
                }
                else if (attributeValue == NODE_PATH)
                {
                    cell.InnerText = Path.GetFullPath(deviceDirectory);
                }
                else if (File.Exists(attributeFile))
                {
                    // The file's whole text, decoded with the system default encoding; when the
                    // file is missing, the cell is added empty so the columns stay aligned.
                    cell.InnerText = File.ReadAllText(attributeFile, Encoding.Default);
                }
                dataRow.Cells.Add(cell);
            }
            table_data.Rows.Add(dataRow);
        }
    }

    /// <summary>
    /// Returns the non-empty selections of boxes 1 to 15 in order. Empty choices are skipped rather
    /// than kept as blank columns, and the same attribute picked in two boxes appears twice.
    /// </summary>
    private ArrayList GetAttributeList()
    {
        ArrayList arrayList = new ArrayList();

        if (!String.IsNullOrEmpty(ListBoxAttr1.SelectedValue))
        {
            arrayList.Add(ListBoxAttr1.SelectedValue);
        }

        if (!String.IsNullOrEmpty(ListBoxAttr2.SelectedValue))
        {
            arrayList.Add(ListBoxAttr2.SelectedValue);
        }

        if (!String.IsNullOrEmpty(ListBoxAttr3.SelectedValue))
        {
            arrayList.Add(ListBoxAttr3.SelectedValue);
        }

        if (!String.IsNullOrEmpty(ListBoxAttr4.SelectedValue))
        {
            arrayList.Add(ListBoxAttr4.SelectedValue);
        }

        if (!String.IsNullOrEmpty(ListBoxAttr5.SelectedValue))
        {
            arrayList.Add(ListBoxAttr5.SelectedValue);
        }

        if (!String.IsNullOrEmpty(ListBoxAttr6.SelectedValue))
        {
            arrayList.Add(ListBoxAttr6.SelectedValue);
        }

        if (!String.IsNullOrEmpty(ListBoxAttr7.SelectedValue))
        {
            arrayList.Add(ListBoxAttr7.SelectedValue);
        }

        if (!String.IsNullOrEmpty(ListBoxAttr8.SelectedValue))
        {
            arrayList.Add(ListBoxAttr8.SelectedValue);
        }

        if (!String.IsNullOrEmpty(ListBoxAttr9.SelectedValue))
        {
            arrayList.Add(ListBoxAttr9.SelectedValue);
        }

        if (!String.IsNullOrEmpty(ListBoxAttr10.SelectedValue))
        {
            arrayList.Add(ListBoxAttr10.SelectedValue);
        }

        if (!String.IsNullOrEmpty(ListBoxAttr11.SelectedValue))
        {
            arrayList.Add(ListBoxAttr11.SelectedValue);
        }

        if (!String.IsNullOrEmpty(ListBoxAttr12.SelectedValue))
        {
            arrayList.Add(ListBoxAttr12.SelectedValue);
        }

        if (!String.IsNullOrEmpty(ListBoxAttr13.SelectedValue))
        {
            arrayList.Add(ListBoxAttr13.SelectedValue);
        }

        if (!String.IsNullOrEmpty(ListBoxAttr14.SelectedValue))
        {
            arrayList.Add(ListBoxAttr14.SelectedValue);
        }

        if (!String.IsNullOrEmpty(ListBoxAttr15.SelectedValue))
        {
            arrayList.Add(ListBoxAttr15.SelectedValue);
        }

        return arrayList;
    }

    /// <summary>
    /// An empty display value lets the div fall back to its default display; only the active step's
    /// div is visible.
    /// </summary>
    private void UpdateSteps()
    {
        div_step1.Attributes["style"] = CurrentStep.Value == STEP_1 ? "display:;" : "display:none;";
        div_step2.Attributes["style"] = CurrentStep.Value == STEP_2 ? "display:;" : "display:none;";

        if (CurrentStep.Value == STEP_2)
        {
            // Rows are appended on every call. On a Prev click from step two, Page_Load has
            // already built them, and the handler then hides div_step2.
            InitTableData();
        }
    }

    /// <summary>
    /// Writes a semicolon-separated file: a header line of attribute names, then one line per node
    /// folder using the same value rules as the preview.
    /// </summary>
    protected void ButtonDownloadCSVClicked(object sender, EventArgs e)
    {
        // The file name is the current date in yyyy-MM-dd form plus the lowercased category and
        // device, for example "...-export-light-dimmer.csv".
        string fileName = DateTime.Now.ToString("yyyy-MM-dd") + "-export-" + Request.QueryString["category"].ToLower()
                        + "-" + Request.QueryString["device"].ToLower() + ".csv";

        string Header = "attachment; filename=" + fileName;
        Response.Clear();
        Response.ClearHeaders();
        Response.ClearContent();
        Response.AddHeader("content-disposition", Header);
        Response.ContentType = "text/csv";
        Response.AddHeader("Pragma", "public");

        StringBuilder stringBuilder = new StringBuilder();
        foreach (string attributeValue in GetAttributeList())
        {
            AddData(attributeValue, stringBuilder);
        }

        // Strips every trailing separator from the header; header names are never empty, so this
        // removes only the final ';'.
        Response.Write(stringBuilder.ToString().TrimEnd(";".ToCharArray()));
        Response.Write(Environment.NewLine);

        // Re-enumerates the folder instead of using the preview table, so the file reflects the
        // disk at download time.
        foreach (string deviceDirectory in Directory.GetDirectories(GetExportDirectory()))
        {
            stringBuilder = new StringBuilder();
            foreach (string attributeValue in GetAttributeList())
            {
                string attributeFile = deviceDirectory + "\\" + attributeValue + ".txt";

                if (attributeValue == NODE_NAME)
                {
                    AddData(Path.GetFileNameWithoutExtension(deviceDirectory), stringBuilder);
                }
                else if (attributeValue == NODE_PATH)
                {
                    AddData(Path.GetFullPath(deviceDirectory), stringBuilder);
                }
                else if (File.Exists(attributeFile))
                {
                    AddData(File.ReadAllText(attributeFile, Encoding.Default), stringBuilder);
                }
                else
                {
                    // An empty field still adds its separator, so every line has as many fields as
                    // the header.
                    AddData("", stringBuilder);
                }
            }

            // Removes exactly one trailing separator, keeping an empty last field. For example,
            // with columns A and B and B missing, "x;;" becomes "x;", which is still two fields.
            string line = stringBuilder.ToString();
            if (line.EndsWith(";"))
            {
                line = line.Substring(0, line.Length - 1);
            }
            Response.Write(line);
            Response.Write(Environment.NewLine);
        }

        // Ends the response so the page markup is not appended to the downloaded file.
        Response.End();
    }

    /// <summary>
    /// Saves the current column choices as an XML file built by ImportExportXmlHelper, the same
    /// helper that loads a template back in Initialize.
    /// </summary>
    protected void DownloadXMLClicked(object sender, EventArgs e)
    {
        string fileName = DateTime.Now.ToString("yyyy-MM-dd") + "-export-" + Request.QueryString["category"].ToLower()
                        + "-" + Request.QueryString["device"].ToLower() + ".xml";

        string Header = "attachment; filename=" + fileName;
        Response.Clear();
        Response.AddHeader("content-disposition", Header);
        Response.ContentType = "text/xml";
        Response.ContentEncoding = Encoding.UTF8;

        // No-cache keeps each download fresh, while the page can still stay in the browser
        // history.
        Response.Cache.SetCacheability(HttpCacheability.NoCache);
        Response.Cache.SetAllowResponseInBrowserHistory(true);

        // Serializes the document straight into the response writer, whose encoding was set to
        // UTF-8 above.
        XmlDocument document = ImportExportXmlHelper.CreateExportXml(GetAttributeList());
        document.Save(Response.Output);

        Response.End();
    }

    /// <summary>
    /// Makes one CSV field plus its ';'. Trailing CR and LF are dropped and every remaining ';', CR
    /// or LF becomes a space, so "a;b\r\n" becomes "a b;" and "x\r\ny\n" becomes "x  y;".
    /// </summary>
    private static void AddData(string value, StringBuilder stringBuilder)
    {
        stringBuilder.Append(value.TrimEnd('\r', '\n').Replace(';', ' ').Replace('\r', ' ').Replace('\n', ' '));
        stringBuilder.Append(";");
    }

    /// <summary>
    /// From step two it returns to step one; from step one it leaves for ImportExport.aspx with the
    /// same query string.
    /// </summary>
    protected void ButtonPrevClicked(object sender, EventArgs e)
    {
        if (CurrentStep.Value == STEP_2)
        {
            CurrentStep.Value = STEP_1;
        }
        else if (CurrentStep.Value == STEP_1)
        {
            // Response.Redirect with only a URL ends the current response, so UpdateSteps below is
            // reached only on the step-two branch.
            Response.Redirect("ImportExport.aspx?" + Request.QueryString);
        }

        UpdateSteps();
    }

    /// <summary>
    /// Advances only from step one; the following UpdateSteps call then builds the preview table
    /// for the current list box selections.
    /// </summary>
    protected void ButtonNextClicked(object sender, EventArgs e)
    {
        if (CurrentStep.Value == STEP_1)
        {
            CurrentStep.Value = STEP_2;
        }

        UpdateSteps();
    }
}
