/*
 * Shows a statistic in a modal pop-up, either as a picture or as a list of CSV files. Setting
 * IsGraphic picks the mode, stores HbPath in a hidden field and in view state, and fills the
 * matching panel; in CSV mode it loads one CSVFileControl per file name that HBCsvPicker returns.
 * Controls loaded at run time are not recreated on postback, so Page_Load rebuilds the CSV list
 * whenever the hidden CSV flag and the stored path are both set. A file control's show event opens
 * a second pop-up with that file's records.
 */
using System;
using System.IO;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Controls.Statistics;

public class Panels_Computer_Assistants_Statistics_PopUpStatisticControl : UserControl
{
    #region Controls

    protected Panel ContentBlocker;
    protected HiddenField HiddenPath;
    protected HiddenField HiddenCSV;
    protected Label PopUpTitle;
    protected Button newEditButtonClick;
    protected Image Image;
    protected Panel ImagePanel;
    protected HiddenField hidScroll;
    protected PlaceHolder FilePlaceHolder;
    protected Panel FilePanel;
    protected Label DescriptionLabel;
    protected UserControls_Button CloseButton;
    protected Panel PopUpStatistic;
    protected Panels_Computer_Assistants_Statistics_PopUpShowCSV popupShowCSV;

    #endregion

    #region Properties

    protected DefaultProfile Profile
    {
        get { return (DefaultProfile) Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax) Context.ApplicationInstance; }
    }

    /// <summary>
    /// The setter shows or hides the content blocker together with the pop-up, so the page behind
    /// is covered only while the pop-up is open; the getter reads the pop-up alone.
    /// </summary>
    public bool PopUpVisible
    {
        get { return PopUpStatistic.Visible; }
        set
        {
            ContentBlocker.Visible = value;
            PopUpStatistic.Visible = value;
        }
    }

    public string Title
    {
        get { return PopUpTitle.Text; }
        set { PopUpTitle.Text = value; }
    }

    public string Description
    {
        get { return DescriptionLabel.Text; }
        set { DescriptionLabel.Text = value; }
    }

    private bool _isGraphic;

    public bool IsGraphic
    {
        get { return _isGraphic; }
        // Both branches read HbPath, so it must be set before this setter runs.
        set
        {
            _isGraphic = value;
            if (value)
            {
                FilePanel.Visible = false;
                ImagePanel.Visible = true;
                HiddenPath.Value = HbPath;
                StatisticPath = HbPath;
                // An empty CSV flag tells Page_Load not to rebuild the file list on the next
                // postback.
                HiddenCSV.Value = "";

                Image.Width = 600;
                Image.Height = 440;
                if (File.Exists(Path.Combine(HbPath, "OutPic.jpg")))
                {
                    // The thumbnail page gets the picture's full server path in its query string;
                    // if OutPic.jpg is missing, a fixed logo is shown instead.
                    Image.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + Path.Combine(HbPath, "OutPic.jpg") + "&Width=650&Height=440";
                }
                else
                {
                    Image.ImageUrl = "/Visi2/Theme/Symbols/Logo700x424.png?new";
                }
            }
            else
            {
                hidScroll.Value = "";
                ImagePanel.Visible = false;
                FilePanel.Visible = true;
                HiddenPath.Value = HbPath;
                StatisticPath = HbPath;
                // Page_Load treats any non-empty value as CSV mode, so this flag carries the mode
                // across postbacks.
                HiddenCSV.Value = "true";

                var csvPicker = new HBCsvPicker(HbPath);
                var listOfFiles = csvPicker.CsvFiles;
                // Clearing first stops the file controls from being added twice when Page_Load has
                // already added them on the same request.
                FilePlaceHolder.Controls.Clear();
                foreach (var csvFile in listOfFiles)
                {
                    var fileCtrl = (Panels_Computer_Assistants_Statistics_CSVFileControl) LoadControl("CSVFileControl.ascx");
                    fileCtrl.FileName = csvFile;
                    // For example, file name "Sales" gives HbPath\Files\Sales.csv.
                    fileCtrl.FilePath = Path.Combine(HbPath, "Files", csvFile + ".csv");
                    fileCtrl.EventShowCSVRequested += FileCtrlOnEventShowCsvRequested;
                    FilePlaceHolder.Controls.Add(fileCtrl);
                }
            }
        }
    }

    #endregion

    #region Delegates

    /// <summary>
    /// The sender is the file control that raised the event; its records and name fill the second
    /// pop-up.
    /// </summary>
    private void FileCtrlOnEventShowCsvRequested(object sender, EventArgs eventArgs)
    {
        popupShowCSV.PopUpVisible = true;
        popupShowCSV.ListOfRecords = ((Panels_Computer_Assistants_Statistics_CSVFileControl) sender).RecordsList;
        popupShowCSV.Title = ((Panels_Computer_Assistants_Statistics_CSVFileControl) sender).FileName;
    }

    #endregion

    public string HbPath { get; set; }

    /// <summary>
    /// Kept in view state because HbPath is a plain auto-property and is lost between requests.
    /// </summary>
    private string StatisticPath
    {
        get { return ViewState["StatisticPath"] as string; }
        set { ViewState["StatisticPath"] = value; }
    }

    protected void Page_Load(object sender, EventArgs e)
        {
            var statisticPath = StatisticPath;
            if(!string.IsNullOrEmpty(HiddenCSV.Value) && !string.IsNullOrEmpty(statisticPath))
            {
                // Queues a client script that calls fScrollMove for 'FilePanel' after the page
                // loads.
                ScriptManager.RegisterStartupScript(Page, GetType(), "SetScrollPos", "fScrollMove('FilePanel');", true);

                ImagePanel.Visible = false;
                FilePanel.Visible = true;

                var csvPicker = new HBCsvPicker(statisticPath);
                var listOfFiles = csvPicker.CsvFiles;
                foreach(var csvFile in listOfFiles)
                {
                    var fileCtrl = (Panels_Computer_Assistants_Statistics_CSVFileControl)LoadControl("CSVFileControl.ascx");
                    fileCtrl.FileName = csvFile;
                    fileCtrl.FilePath = Path.Combine(statisticPath, "Files", csvFile + ".csv");
                    fileCtrl.EventShowCSVRequested += FileCtrlOnEventShowCsvRequested;
                    FilePlaceHolder.Controls.Add(fileCtrl);
                }
            }
        }

    #region Event Handlers

    protected void CloseButton_OnClick(object sender, EventArgs e)
    {
        // Going through PopUpVisible also hides the content blocker.
        PopUpVisible = false;
    }

    protected void ConfigButton_OnClick(object sender, EventArgs e)
    {
        // _isGraphic is a plain field and starts as false on each request, so on a postback the
        // panel visibility decides the target; if neither panel is visible, no redirect happens.
        if (_isGraphic || ImagePanel.Visible)
            Response.Redirect("ConfigGraphics.aspx?path=" + HiddenPath.Value + "&BackAds=Statistics.aspx");
        else if (FilePanel.Visible)
            Response.Redirect("ConfigCSVPicker.aspx?path=" + HiddenPath.Value + "&BackAds=Statistics.aspx");
    }

    #endregion
}
