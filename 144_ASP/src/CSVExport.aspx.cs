/*
 * Lets a user pick up to fifteen attribute columns and export them as a semicolon-separated CSV
 * file, with one line for each node directory under one house data folder, or as an XML file
 * listing the chosen columns. GetPath builds the folder from query string values; each
 * subdirectory is a node, each file inside it names an attribute, and the value is read from the
 * file named after the attribute plus .txt. A hidden field holds the wizard step, and RefreshSteps
 * runs on every load and after each step button, showing one step div and rebuilding the step 2
 * preview table. GetAttrColumns turns the list box selections into the ordered column list that
 * the preview, the CSV and the XML all use.
 */
using InterfacesAndClasses;
using System;
using System.Collections;
using System.Text;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Xml;
using System.Xml.Serialization;

public partial class Panels_Computer_Assistants_ImportExport_CSVExport : Visi2PageBase
{
    /// <summary>
    /// Pseudo-attributes offered by every list box besides the file-based ones: NODE_NAME yields
    /// the node directory's name and NODE_PATH its full path, and neither reads a file.
    /// </summary>
    protected const string NODE_NAME = "[Node-Name]";
    protected const string NODE_PATH = "[Node-Pfad]";

    /// <summary>
    /// Values stored in the CurrentStep hidden field; RefreshSteps and the step buttons compare
    /// against them, so they must match exactly.
    /// </summary>
    protected const string STEP_1 = "step1";
    protected const string STEP_2 = "step2";

    protected HtmlLink AltaVioStyleSheet;
    protected ScriptManager MainScriptManager;
    protected HiddenField CurrentStep;
    protected HtmlGenericControl title;
    /// <summary>
    /// Column pickers: box n supplies column n, and InitStep1 preselects box n from position n-1 of
    /// saved settings.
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

    private Visi2Helper vsHelper = null;

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(this.Page, this.Session);
        vsHelper = new Visi2Helper(Request);

        // Only the first request sets step 1 and fills the list boxes. On postbacks they are not
        // refilled, so their items and selections carry over from the previous render; refilling
        // here would clear the user's choice.
        if (!IsPostBack)
        {
            CurrentStep.Value = STEP_1;

            this.InitStep1();
        }

        // Runs on every request so the matching step div is visible even when no button handler
        // runs.
        this.RefreshSteps();
    }

    private void InitStep1()
    {
        title.InnerText = title.InnerText + ": " + Request.QueryString["File-Name"] + " / "
			+ Request.QueryString["ID"];

        // Registers the client-side ImportExportExport_Init call only when Export-XML is present
        // and ImportExportXmlHelper.IsExportXml rejects the CSV-Save value.
        if (!string.IsNullOrEmpty(Request.QueryString["Export-XML"]) && !ImportExportXmlHelper.IsExportXml(Request.QueryString["CSV-Save"]))
        {
            ScriptManager.RegisterStartupScript(this, this.GetType(), "ScriptImportExport-Init", "ImportExportExport_Init();", true);
        }

        string sPath = GetPath();
        // Without a valid house folder the method stops here, so every list box stays empty and
        // ListBoxAttr1 is not preselected.
        if (string.IsNullOrEmpty(sPath))
        {
            return;
        }

        // Collects the distinct attribute names across all nodes. For example, Color.txt in one
        // node and Color.csv in another both give Color, listed once. Only the .txt file is read
        // later, so a name found only through another extension produces empty cells.
        ArrayList attrs = new ArrayList();
        foreach (string nodeDir in System.IO.Directory.GetDirectories(sPath))
        {
            foreach (string fileName in System.IO.Directory.GetFiles(nodeDir, "*.*"))
            {
                string attrName = System.IO.Path.GetFileNameWithoutExtension(fileName);
                if (!attrs.Contains(attrName))
                {
                    attrs.Add(attrName);
                }
            }
        }
        // Sorted so every list box shows the attributes alphabetically after the three fixed
        // entries.
        attrs.Sort();

        FillListBox(attrs, ListBoxAttr1);
        FillListBox(attrs, ListBoxAttr2);
        FillListBox(attrs, ListBoxAttr3);
        FillListBox(attrs, ListBoxAttr4);
        FillListBox(attrs, ListBoxAttr5);
        FillListBox(attrs, ListBoxAttr6);
        FillListBox(attrs, ListBoxAttr7);
        FillListBox(attrs, ListBoxAttr8);
        FillListBox(attrs, ListBoxAttr9);
        FillListBox(attrs, ListBoxAttr10);
        FillListBox(attrs, ListBoxAttr11);
        FillListBox(attrs, ListBoxAttr12);
        FillListBox(attrs, ListBoxAttr13);
        FillListBox(attrs, ListBoxAttr14);
        FillListBox(attrs, ListBoxAttr15);

        // Saved settings map to the boxes by position, from entry 0 to box 1 up to entry 14 to box
        // 15; further entries are ignored, and empty entries leave a box unselected, which
        // GetAttrColumns treats as no column. Each saved name must be among the listed items,
        // because ListBox throws when SelectedValue is set to an unknown value.
        if (!string.IsNullOrEmpty(Request.QueryString["Select-Attr"]) && ImportExportXmlHelper.IsExportXml(Request.QueryString["Select-Attr"]))
        {
            string FullSelectFilePath = Visi2Helper.UrlDecode(Request.QueryString["Select-Attr"]);
            ImportExportXmlHelper.ExportSettings settings = ImportExportXmlHelper.LoadExportXml(FullSelectFilePath);
            ArrayList attrValues = new ArrayList(settings.Attributes);

            if (attrValues.Count > 0 && !string.IsNullOrEmpty((string)attrValues[0]))
            {
                ListBoxAttr1.SelectedValue = (string)attrValues[0];
            }
            if (attrValues.Count > 1 && !string.IsNullOrEmpty((string)attrValues[1]))
            {
                ListBoxAttr2.SelectedValue = (string)attrValues[1];
            }
            if (attrValues.Count > 2 && !string.IsNullOrEmpty((string)attrValues[2]))
            {
                ListBoxAttr3.SelectedValue = (string)attrValues[2];
            }
            if (attrValues.Count > 3 && !string.IsNullOrEmpty((string)attrValues[3]))
            {
                ListBoxAttr4.SelectedValue = (string)attrValues[3];
            }
            if (attrValues.Count > 4 && !string.IsNullOrEmpty((string)attrValues[4]))
            {
                ListBoxAttr5.SelectedValue = (string)attrValues[4];
            }
            if (attrValues.Count > 5 && !string.IsNullOrEmpty((string)attrValues[5]))
            {
                ListBoxAttr6.SelectedValue = (string)attrValues[5];
            }
            if (attrValues.Count > 6 && !string.IsNullOrEmpty((string)attrValues[6]))
            {
                ListBoxAttr7.SelectedValue = (string)attrValues[6];
            }
            if (attrValues.Count > 7 && !string.IsNullOrEmpty((string)attrValues[7]))
            {
                ListBoxAttr8.SelectedValue = (string)attrValues[7];
            }
            if (attrValues.Count > 8 && !string.IsNullOrEmpty((string)attrValues[8]))
            {
                ListBoxAttr9.SelectedValue = (string)attrValues[8];
            }
            if (attrValues.Count > 9 && !string.IsNullOrEmpty((string)attrValues[9]))
            {
                ListBoxAttr10.SelectedValue = (string)attrValues[9];
            }
            if (attrValues.Count > 10 && !string.IsNullOrEmpty((string)attrValues[10]))
            {
                ListBoxAttr11.SelectedValue = (string)attrValues[10];
            }
            if (attrValues.Count > 11 && !string.IsNullOrEmpty((string)attrValues[11]))
            {
                ListBoxAttr12.SelectedValue = (string)attrValues[11];
            }
            if (attrValues.Count > 12 && !string.IsNullOrEmpty((string)attrValues[12]))
            {
                ListBoxAttr13.SelectedValue = (string)attrValues[12];
            }
            if (attrValues.Count > 13 && !string.IsNullOrEmpty((string)attrValues[13]))
            {
                ListBoxAttr14.SelectedValue = (string)attrValues[13];
            }
            if (attrValues.Count > 14 && !string.IsNullOrEmpty((string)attrValues[14]))
            {
                ListBoxAttr15.SelectedValue = (string)attrValues[14];
            }
        }
        else
        {
            // Without saved settings the export starts with a single column holding each node's
            // full path.
            ListBoxAttr1.SelectedValue = NODE_PATH;
        }
    }

    /// <summary>
    /// Rebuilds a box's items in a fixed order: the empty item first, meaning no column, then
    /// NODE_NAME, NODE_PATH and the sorted attribute names. Clearing first keeps repeated calls
    /// from duplicating items.
    /// </summary>
    private void FillListBox(ArrayList attrs, ListBox lbAttr)
    {
        lbAttr.Items.Clear();
        lbAttr.Items.Add(string.Empty);
        lbAttr.Items.Add(NODE_NAME);
        lbAttr.Items.Add(NODE_PATH);

        foreach (string attr in attrs)
        {
            lbAttr.Items.Add(attr);
        }
    }

    private string GetPath()
    {
        // Builds the house folder from the File-Sub-Path and House-Nr query values, with an
        // opening bracket before House-Nr. Returns null when the result lies outside the HouseData
        // base or does not exist, and callers treat null as nothing to list.
        string sPath = Visi2Helper.HouseBasePath + "emulation\\computerdb_documents\\HouseData\\" + Request.QueryString["File-Sub-Path"] + "\\[" + Request.QueryString["House-Nr"];
        if (!Visi2Helper.IsPathWithin(sPath, Visi2Helper.HouseBasePath + "emulation\\computerdb_documents\\HouseData\\"))
        {
            return null;
        }
        if (!System.IO.Directory.Exists(sPath))
        {
            return null;
        }
        return sPath;
    }

    /// <summary>
    /// Each immediate subdirectory of the house folder is one node, giving one table row or CSV
    /// line. With no valid folder the array is empty, so the outputs contain only the header.
    /// </summary>
    private string[] GetNodeDirectories()
    {
        string sPath = GetPath();
        return sPath == null ? new string[0] : System.IO.Directory.GetDirectories(sPath);
    }

    /// <summary>
    /// Builds the preview as a header row with the chosen column names, then one row per node with
    /// one cell per column in GetAttrColumns order. The rows are built anew from the files each
    /// time this runs.
    /// </summary>
    private void Step2Init()
    {
        HtmlTableRow attrRow = new HtmlTableRow();
        foreach (string iAttrName in GetAttrColumns())
        {
            HtmlTableCell attType = new HtmlTableCell();
            attType.InnerHtml = "<b>" + iAttrName + "<b> ";
            attrRow.Cells.Add(attType);
        }
        this.table_data.Rows.Add(attrRow);

        foreach (string nodeDir in GetNodeDirectories())
        {
            HtmlTableRow contentRow = new HtmlTableRow();
            foreach (string iAttrName in GetAttrColumns())
            {
                string fileName = nodeDir + "\\" + iAttrName + ".txt";

                HtmlTableCell contentType = new HtmlTableCell();
                if (iAttrName == NODE_NAME)
                {
                    // GetFileNameWithoutExtension drops text from the last dot on, so a node
                    // directory named Room.1 shows as Room.
                    contentType.InnerText = System.IO.Path.GetFileNameWithoutExtension(nodeDir);
                }
                else if (iAttrName == NODE_PATH)
                {
                    contentType.InnerText = System.IO.Path.GetFullPath(nodeDir);
                }
                else if (System.IO.File.Exists(fileName))
                {
                    // Files are read with the system's default code page, not as UTF-8.
                    contentType.InnerText = System.IO.File.ReadAllText(fileName, System.Text.Encoding.Default);
                }

                // A cell is added even when the attribute's .txt file is missing, which keeps each
                // row aligned with the header.
                contentRow.Cells.Add(contentType);
            }

            this.table_data.Rows.Add(contentRow);
        }
    }

    /// <summary>
    /// Returns the selected values of boxes 1 to 15 in box order and skips boxes left on the empty
    /// item. The same attribute picked in two boxes yields two columns, and with nothing selected
    /// the list is empty, so the outputs have no columns.
    /// </summary>
    private ArrayList GetAttrColumns()
    {
        ArrayList attrs = new ArrayList();

        if (!string.IsNullOrEmpty(ListBoxAttr1.SelectedValue))
            attrs.Add(ListBoxAttr1.SelectedValue);
        if (!string.IsNullOrEmpty(ListBoxAttr2.SelectedValue))
            attrs.Add(ListBoxAttr2.SelectedValue);
        if (!string.IsNullOrEmpty(ListBoxAttr3.SelectedValue))
            attrs.Add(ListBoxAttr3.SelectedValue);
        if (!string.IsNullOrEmpty(ListBoxAttr4.SelectedValue))
            attrs.Add(ListBoxAttr4.SelectedValue);
        if (!string.IsNullOrEmpty(ListBoxAttr5.SelectedValue))
            attrs.Add(ListBoxAttr5.SelectedValue);
        if (!string.IsNullOrEmpty(ListBoxAttr6.SelectedValue))
            attrs.Add(ListBoxAttr6.SelectedValue);
        if (!string.IsNullOrEmpty(ListBoxAttr7.SelectedValue))
            attrs.Add(ListBoxAttr7.SelectedValue);
        if (!string.IsNullOrEmpty(ListBoxAttr8.SelectedValue))
            attrs.Add(ListBoxAttr8.SelectedValue);
        if (!string.IsNullOrEmpty(ListBoxAttr9.SelectedValue))
            attrs.Add(ListBoxAttr9.SelectedValue);
        if (!string.IsNullOrEmpty(ListBoxAttr10.SelectedValue))
            attrs.Add(ListBoxAttr10.SelectedValue);
        if (!string.IsNullOrEmpty(ListBoxAttr11.SelectedValue))
            attrs.Add(ListBoxAttr11.SelectedValue);
        if (!string.IsNullOrEmpty(ListBoxAttr12.SelectedValue))
            attrs.Add(ListBoxAttr12.SelectedValue);
        if (!string.IsNullOrEmpty(ListBoxAttr13.SelectedValue))
            attrs.Add(ListBoxAttr13.SelectedValue);
        if (!string.IsNullOrEmpty(ListBoxAttr14.SelectedValue))
            attrs.Add(ListBoxAttr14.SelectedValue);
        if (!string.IsNullOrEmpty(ListBoxAttr15.SelectedValue))
            attrs.Add(ListBoxAttr15.SelectedValue);

        return attrs;
    }

    private void RefreshSteps()
    {
        // Exactly one step div is shown through its inline style; only step 2 fills table_data.
        this.div_step1.Attributes["style"] = CurrentStep.Value == STEP_1 ? "display: block" : "display: none";
        this.div_step2.Attributes["style"] = CurrentStep.Value == STEP_2 ? "display: block" : "display: none";

        if (CurrentStep.Value == STEP_2)
        {
            this.Step2Init();
        }
    }

    /// <summary>
    /// Streams the CSV directly. Clearing the buffers and headers keeps page markup out of the
    /// data, and Response.End stops the page from rendering afterwards. The file name is a
    /// dd-MM-yyyy-HH-mm-ss timestamp followed by the lower-cased File-Name and ID.
    /// </summary>
    protected void ButtonDownloadCSVClicked(object sender, EventArgs e)
    {
        string fileName = DateTime.Now.ToString("dd-MM-yyyy-HH-mm-ss") + "-" + this.Request.QueryString["File-Name"].ToLower() + "-" + this.Request.QueryString["ID"].ToLower() + ".csv";
        string contentDisposition = "attachment; filename=" + fileName;

        Response.Clear();
        Response.ClearHeaders();
        Response.ClearContent();
        Response.AddHeader("Content-Disposition", contentDisposition);
        Response.ContentType = "text/csv";
        Response.AddHeader("Pragma", "no-cache");

        StringBuilder sbAttrHeader = new StringBuilder();
        foreach (string attr in this.GetAttrColumns())
        {
            WriteCsvFormat(attr, sbAttrHeader);
        }
        // TrimEnd removes the trailing separator; GetAttrColumns never returns empty names, so no
        // header column is lost.
        Response.Write(sbAttrHeader.ToString().TrimEnd(";".ToCharArray()));
        Response.Write(Environment.NewLine);

        foreach (string nodeDir in GetNodeDirectories())
        {
            StringBuilder sbAttrContent = new StringBuilder();
            foreach (string iAttrName in GetAttrColumns())
            {
                string fileName2 = nodeDir + "\\" + iAttrName + ".txt";

                if (iAttrName == NODE_NAME)
                {
                    WriteCsvFormat(System.IO.Path.GetFileNameWithoutExtension(nodeDir), sbAttrContent);
                }
                else if (iAttrName == NODE_PATH)
                {
                    WriteCsvFormat(System.IO.Path.GetFullPath(nodeDir), sbAttrContent);
                }
                else if (System.IO.File.Exists(fileName2))
                {
                    WriteCsvFormat(System.IO.File.ReadAllText(fileName2, System.Text.Encoding.Default), sbAttrContent);
                }
                else
                {
                    // A missing file still writes an empty field, so later values stay under the
                    // right header.
                    WriteCsvFormat("", sbAttrContent);
                }

            }

            string attrContent = sbAttrContent.ToString();
            // Only one trailing separator is removed. For example, fields a, empty, empty are
            // built as a;;; and become a;; here, while the TrimEnd used for the header would give
            // a and drop two columns.
            if (attrContent.EndsWith(";"))
            {
                attrContent = attrContent.Substring(0, attrContent.Length - 1);
            }
            Response.Write(attrContent);
            Response.Write(Environment.NewLine);
        }

        Response.End();
    }

    /// <summary>
    /// Sends only the chosen column list, as built by ImportExportXmlHelper.CreateExportXml, as a
    /// UTF-8 XML download with a .csx extension. It uses the same timestamped naming as the CSV,
    /// and no node data is included.
    /// </summary>
    protected void DownloadXMLClicked(object sender, EventArgs e)
    {
        string fileName = DateTime.Now.ToString("dd-MM-yyyy-HH-mm-ss") + "-" + this.Request.QueryString["File-Name"].ToLower() + "-" + this.Request.QueryString["ID"].ToLower() + ".csx";
        string contentDisposition = "attachment; filename=" + fileName;

        Response.Clear();
        Response.AddHeader("Content-Disposition", contentDisposition);
        Response.ContentType = "application/xml";
        Response.ContentEncoding = System.Text.Encoding.UTF8;
        Response.Cache.SetCacheability(HttpCacheability.NoCache);
        Response.Cache.SetAllowResponseInBrowserHistory(true);

        XmlDocument xmlDocument = ImportExportXmlHelper.CreateExportXml(this.GetAttrColumns());
        xmlDocument.Save(Response.Output);

        Response.End();
    }

    /// <summary>
    /// Appends one field followed by the ; separator. Fields are not quoted, so trailing line
    /// breaks are dropped and any remaining ;, CR or LF become spaces. For example, a;b CR LF c CR
    /// LF becomes a b  c; with two spaces where the inner CR LF stood.
    /// </summary>
    private static void WriteCsvFormat(string content, StringBuilder sb)
    {
        sb.Append(content.TrimEnd('\r', '\n').Replace(';', ' ').Replace('\r', ' ').Replace('\n', ' '));
        sb.Append(";");
    }

    /// <summary>
    /// Goes from step 2 back to step 1, or from step 1 leaves the wizard for CSXExport.aspx with
    /// the same query string. Response.Redirect ends the response there, so RefreshSteps runs only
    /// after a step change.
    /// </summary>
    protected void ButtonPrevClicked(object sender, EventArgs e)
    {
        if (CurrentStep.Value == STEP_2)
        {
            CurrentStep.Value = STEP_1;
        }
        else if (CurrentStep.Value == STEP_1)
        {
            Response.Redirect("CSXExport.aspx?" + this.Request.QueryString);
        }

        this.RefreshSteps();
    }

    /// <summary>
    /// Advances only from step 1; RefreshSteps then shows step 2 and builds the preview from the
    /// current selections.
    /// </summary>
    protected void ButtonNextClicked(object sender, EventArgs e)
    {
        if (CurrentStep.Value == STEP_1)
        {
            CurrentStep.Value = STEP_2;
        }
        this.RefreshSteps();
    }
}
