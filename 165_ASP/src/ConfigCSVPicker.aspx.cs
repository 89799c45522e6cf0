/*
 * Configuration page for one CSV picker. Page_Init loads the picker from the query string, adds
 * one value control per configured value, and fills the text boxes on the first load only. Saving
 * comes through the master page's save event: the edited fields are written back to Csv, and the
 * current CSV file is then renamed to a free "_old_N" name when its first line no longer matches
 * the configured columns. A two-textbox popup adds values and reloads the page. Deleting removes
 * the picker and returns to Statistics.aspx.
 */
using System;
using System.IO;
using System.Text.RegularExpressions;
using System.Web.UI;
using HouseBaseData;
using HouseBaseData.Controls.Statistics;
using Resources;

// ReSharper disable once CheckNamespace
public class Panels_Computer_Assistants_Statistics_ConfigCSVPicker : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDescription;
    protected System.Web.UI.WebControls.TextBox TextBoxLongDescription;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowLongDescription;
    protected System.Web.UI.WebControls.TextBox TextBoxInterval;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowInterval;
    protected System.Web.UI.WebControls.TextBox TextBoxFileFormat;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowFileFormat;
    protected System.Web.UI.WebControls.PlaceHolder CsvValuePlaceHolder;
    protected ASP.usercontrols_button_ascx CreateNewValue;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowCsvValues;
    protected ASP.usercontrols_button_ascx ButtonDelete;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDelete;
    protected ASP.panels_computer_popups_popuptwotextbox_ascx PopUpTwo;
    protected ASP.usercontrols_config_configtabcontrol_ascx CSVTab;
    /// <summary>
    /// The picker being edited is set in Page_Init. A "path" parameter builds it from that path;
    /// otherwise a "csv" parameter looks it up by name.
    /// </summary>
    public HBCsvPicker Csv;

    #region Properties

    protected System.Web.Profile.DefaultProfile Profile => (System.Web.Profile.DefaultProfile)Context.Profile;

    protected ASP.global_asax ApplicationInstance => (ASP.global_asax)Context.ApplicationInstance;

    public new ASP.masterpages_config_master Master => (ASP.masterpages_config_master)base.Master;
    #endregion

    #region Events

    protected void Page_Init(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("CallFunction_Statistiken");

        //Delete & Save Button 
        Master.SaveClicked += Master_SaveClicked;
        Master.SetBackAds = "Statistics.aspx";
        // The appended script ends with return false, so the button's own click does not post back
        // directly.
        ButtonDelete.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_STATISTICS_MSG_CONFIRM_DELETE_CSV_PICKER) + "'); return false;";

        if (!String.IsNullOrEmpty(Request.QueryString["path"]))
        {
            Csv = new HBCsvPicker(Visi2Helper.UrlDecode(Request.QueryString["path"]));
        }
        else if (!String.IsNullOrEmpty(Request.QueryString["csv"]))
        {
            Csv = HBCsvPicker.FindByName(Visi2Helper.UrlDecode(Request.QueryString["csv"]));
        }

        CSVTab.Tab = Csv.DisplayName;

        // The value controls are recreated on every request, postbacks included. Dynamically
        // loaded controls must be added again each time for their state and events to be restored.
        foreach (HBCsvValue csvValue in Csv.CsvValues)
        {
            Panels_Computer_Assistants_Statistics_CsvPickerValueControl csv = (Panels_Computer_Assistants_Statistics_CsvPickerValueControl)LoadControl("CsvPickerValueControl.ascx");
            csv.Value = csvValue;
            CsvValuePlaceHolder.Controls.Add(csv);
        }

        // The text boxes are filled only on the first load, so posted edits are not overwritten
        // before Master_SaveClicked reads them.
        if (! IsPostBack)
        {
            TextBoxDescription.Text = Csv.Description;
            TextBoxLongDescription.Text = Csv.LongDescription;
            TextBoxInterval.Text = Csv.PickIntervalInSec.ToString();
            TextBoxFileFormat.Text = Csv.FileNameFormat;                        
        }
    }

    void Master_SaveClicked(object sender, EventArgs e)
    {
        Csv.Description = TextBoxDescription.Text;
        Csv.LongDescription = TextBoxLongDescription.Text;
        {
            //has save only numbers
            int tryNumber;
            // A plain integer is taken as is. Otherwise the first run of digits is used, so "30
            // sec" gives 30. With no digits, or digits too large for int, the interval stays
            // unchanged.
            if (int.TryParse(TextBoxInterval.Text, out tryNumber))
            {
                Csv.PickIntervalInSec = tryNumber;
            }
            // extract first number from string and save
            else 
            {
                var match = Regex.Match(TextBoxInterval.Text, @"\d+");
                int firstNumber;
                if (match.Success && int.TryParse(match.Value, out firstNumber))
                {
                    Csv.PickIntervalInSec = firstNumber;
                }
            }
        }        

        Csv.FileNameFormat = TextBoxFileFormat.Text;
        
        // Move the current CSV file aside if its header no longer matches the configured columns

        var filenameToSave = DateTime.Now.ToString(Csv.ReadText("FileNameFormat", "60", false));
        var writeToFile = false;
        // The expected first line is the fixed prefix plus each column title and a semicolon.
        // Columns A and B give "Zeitstempel;Zeit;A;B;", and the file's line must match it exactly,
        // trailing semicolon included.
        var headerString = "Zeitstempel;Zeit;";
       
        foreach (HBCsvValue csvValue in Csv.CsvValues)
        {
            headerString = headerString + csvValue.ColumnTitle + ";";
        }
        
            // Nothing is moved when no file with that name exists yet.
            if (File.Exists(Path.Combine(Csv.FileNode.HouseBasePath, filenameToSave + ".CSV")))
            {
                using (var reader = new StreamReader(
                    Path.Combine(Csv.FileNode.HouseBasePath, filenameToSave + ".CSV")))
                {
                    var firstLine = reader.ReadLine();
                    if (headerString != firstLine)
                    {
                        writeToFile = true;
                    }
                }

                if (writeToFile)
                {
                    // search for new name of old csv file (rename old csv_."values"_count
                    const string extensionBeforeCounter = "old";
                    var counter = 0;
                    // The loop finds the first unused counter: if name_old_0.CSV and
                    // name_old_1.CSV exist, the file is moved to name_old_2.CSV.
                    while (File.Exists(Path.Combine(Csv.FileNode.HouseBasePath,
                        filenameToSave + "_" + extensionBeforeCounter + "_" + counter + ".CSV")))
                    {
                        counter++;
                    }

                    HouseBaseData.IOAccess.FileMove(
                        (Path.Combine(Csv.FileNode.HouseBasePath, filenameToSave + ".CSV")),
                        (Path.Combine(Csv.FileNode.HouseBasePath,
                            filenameToSave + "_" + extensionBeforeCounter + "_" + counter + ".CSV")));
                }
        }
    }

    /// <summary>
    /// The picker is removed, then the browser returns to the statistics list.
    /// </summary>
    protected void DeleteClicked(object sender, EventArgs e)
        {
            Csv.Delete();
            Response.Redirect("Statistics.aspx");
        }


    /// <summary>
    /// Show popup for a new value of a csv-file
    /// </summary>
    protected void CreateNewValue_OnClick(object sender, EventArgs e)
    {
        PopUpTwo.PopUpVisible = true;
    }

    /// <summary>
    /// create new csv value
    /// </summary>
    protected void PopUpTwo_OnEventSaveClicked(object sender, EventArgs e)
    {
        // The value is added with the popup's two texts. A null result is reported as a column
        // title that already exists, and the popup is hidden instead of the page reloading.
        var csv = Csv.AddCsvValue(PopUpTwo.TextBoxText, "", PopUpTwo.TextBoxText2, "");
        if (csv == null)
        {
            PopUpTwo.PopUpVisible = false;
            ScriptManager.RegisterStartupScript(
                Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_STATISTICS_MSG_ERROR_CSV_VALUE_COLUMN_TITLE_EXISTS_ALREADY) + "');", true);
            return;
        }

        // Reloading the same URL lets Page_Init rebuild the value list, so the new value appears.
        Response.Redirect(Request.RawUrl);
    }

    #endregion
}
