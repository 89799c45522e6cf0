/*
 * First step of a wizard for importing or exporting CSV. The first request fills the function,
 * category and device lists, preselecting any values passed in the query string. Clicking Next
 * turns the choices, plus an optional uploaded template, into a query string and redirects to the
 * export or import page. The device list is built from the selected category, so a category must
 * be set before devices are loaded or preselected.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.IO;

public partial class Panels_Computer_Assistants_ImportExport_ImportExport : Visi2PageBase
{
    private const string CSV_EXPORT="CSVEXport";
    private const string CSV_IMPORT="CSVImport";
    private const string CATEGORY_ACTORS = "Actors";
    private const string CATEGORY_SENSORS = "Sensors";

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(this.Page, this.Session);
        // Postbacks skip this, so the user's current selections are kept.
        if (!IsPostBack)
        {
            Initialize();
        }
    }
    private void Initialize()
    {
        // Functions
        ListBoxFunctions.Items.Clear();
        ListBoxFunctions.Items.Add(new ListItem("CSV-Export", CSV_EXPORT));
        ListBoxFunctions.Items.Add(new ListItem("CSV-Import", CSV_IMPORT));
        if (!string.IsNullOrEmpty(Request.QueryString["function"]))
        {
            ListBoxFunctions.SelectedValue = Request.QueryString["function"];
        }

        // Category
        ListBoxCategory.Items.Clear();
        ListBoxCategory.Items.Add(new ListItem(CATEGORY_ACTORS, CATEGORY_ACTORS));
        ListBoxCategory.Items.Add(new ListItem(CATEGORY_SENSORS, CATEGORY_SENSORS));
        if (!string.IsNullOrEmpty(Request.QueryString["category"]))
        {
            ListBoxCategory.SelectedValue = Request.QueryString["category"];
        }
        else
        {
            // A category is always selected here because the device list built next reads its
            // value to form a directory path.
            ListBoxCategory.SelectedIndex = 0;
        }

        // Device
        ListBoxCategory_SelectedIndexChanged(null, null);
        // This has to run after the device list is rebuilt, so that the requested device is
        // already an item.
        if (!string.IsNullOrEmpty(Request.QueryString["device"]))
        {
            ListBoxDevice.SelectedValue = Request.QueryString["device"];
        }
    }
    protected void ButtonNextClicked(object sender, EventArgs e)
    {
        string url=string.Empty;

        // Function
        if (ListBoxFunctions.SelectedValue == CSV_EXPORT)
        {
            url += "CSVExport.aspx?function=CSVEXport";
        }
        else if (ListBoxFunctions.SelectedValue == CSV_IMPORT)
        {
            url += "CSVImport.aspx?function=CSVImport";
        }
        else
        {
            // No function chosen, so there is no page to go to.
            return;
        }

        // Category
        url += "&category=" + ListBoxCategory.SelectedValue;
        
        // Device
        url += "&device=" + ListBoxDevice.SelectedValue;

        // Template
        if (!string.IsNullOrEmpty(FileUpload.FileName))
        {
            // For example, a temp path ending in tmp1A2B.tmp becomes tmp1A2B.xml. The upload is
            // saved under that new name.
            string file = Path.GetTempFileName().Replace(".tmp", ".xml");
            FileUpload.SaveAs(file);
            // The file path is URL-encoded so that its separators survive as a single query value.
            url += "&template=" + Visi2Helper.UrlEncode(file);
        }

        Response.Redirect(url);
    }
    protected void ListBoxCategory_SelectedIndexChanged(object sender, EventArgs e)
    {
        // Device
        this.ListBoxDevice.Items.Clear();
        // For example, the category Sensors gives HouseBasePath\Sensors, and each subdirectory
        // name there is a candidate device.
        string dirPath = Visi2Helper.HouseBasePath + "\\" + ListBoxCategory.SelectedValue;
        foreach (string path in Directory.GetDirectories(dirPath))
        {
            string text = Path.GetFileName(path);
            if (!string.IsNullOrEmpty(text))
            {
                // A device is listed only if it has at least one template.
                if (Visi2Helper.GetTemplates(ListBoxCategory.SelectedValue, text).Count > 0)
                {
                    ListBoxDevice.Items.Add(new ListItem(text));
                }
            }
        }

    }
    
}
