/*
 * Runs a page that imports an uploaded CSV file and shows how many records were created or
 * updated. When the import button is clicked, the handler reads the chosen settings from hidden
 * fields and a text box into a DataLoadSettings object, clears those hidden fields, and saves the
 * upload under a timestamped name in ~/ImportExport. It then passes the saved path and settings to
 * ParseCSV, whose result is handed to the component. The component's insert and update counts
 * decide which result panels are shown. Page_Load and ClearLiterals reset the same summary
 * literals and panels so that each request starts with no old results.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Data.SqlClient;
using System.Collections.Generic;
using System.IO;
using LumenWorks.Framework.IO.Csv;

public partial class Panels_Computer_Assistants_ImportExport_CSVImport : System.Web.UI.Page
{
    #region Components,Entities and Variables
    /// <summary>
    /// A new component is made with each page instance, so its counts only reflect the import run
    /// in the current request.
    /// </summary>
    CSVImportExportManageComponent objCSVManageComponent = new CSVImportExportManageComponent();  
    /// <summary>
    /// Summary text that the import handler builds by appending pieces; it starts empty on each
    /// request.
    /// </summary>
    string ReturnMessage = "";
    #endregion

    #region "Form Events"
    /// <summary>
    /// Event :Page Load
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void Page_Load(object sender, EventArgs e)
    {
        // Runs on every request, postbacks included, so old results and errors never carry over,
        // and the upload section starts visible.
        LiteralSummaryError.Text = "";
        LiteralSummaryErrorMessage.Text = "";
        LiteralSummery.Text = "";
        DivCreated.Visible = false;
        DivUpdated.Visible = false;
        DivDeleted.Visible = false;
        div_step2.Visible = true;        
    }
    #endregion

    #region "Control Events"
    /// <summary>
    /// Event:Button Import clicked
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void ButtonImportClicked(object sender, EventArgs e)
    {
        ClearLiterals();  
        DataLoadSettings objDataLoadSettings = new DataLoadSettings();
        // With no file posted, the handler does nothing beyond clearing the literals.
        if (FileuploadSPToStore.HasFile )
        {
           
            // Every hidden-field value must be read before ClearSessions runs below, because that
            // call empties these same fields.
            objDataLoadSettings.Owner = KeyValueDataConvertor.KeyValueDataToObject<string>(hdnOwnerKeyValue.Value, Constants.Owner, Constants.Name, Constants.Value);
            objDataLoadSettings.Category = KeyValueDataConvertor.KeyValueDataToObject<string>(hdnCategoryKeyValue.Value, Constants.Category, Constants.Name, Constants.Value);
            objDataLoadSettings.CategoryGroup = KeyValueDataConvertor.KeyValueDataToObject<string>(hdnCategoryGroupKeyValue.Value, Constants.CategoryGroup, Constants.Name, Constants.Value);
            objDataLoadSettings.Country = KeyValueDataConvertor.KeyValueDataToObject<string>(hdnCountryKeyValue.Value, Constants.Country, Constants.Name, Constants.Value);
            objDataLoadSettings.RateCard = KeyValueDataConvertor.KeyValueDataToObject<string>(hdnRateCardKeyValue.Value, Constants.RateCard, Constants.Name, Constants.Value); ;
            objDataLoadSettings.LoadKey = TextBoxLoadKey.Text.Trim();

            objDataLoadSettings.pagerNamespace = "Creates.Controls.ComputerAssistants.ImportExport";
            objDataLoadSettings.pagerSubNamespace = "CSV";
            // Keeps only the text after the last backslash, so a client path such as
            // "C:\data\items.csv" becomes "items.csv".
            objDataLoadSettings.ParentName = FileuploadSPToStore.PostedFile.FileName.Split('\\')[FileuploadSPToStore.PostedFile.FileName.Split('\\').Length - 1];
            
            // The culture-formatted current time is made safe for a file name: slashes become
            // underscores and colons are dropped, so a time "10:05:07" becomes "100507".
            string sigoutputfilename = ("output_" + DateTime.Now.ToString() + ".csv").Replace("/", "_").Replace(":", "");
            System.IO.FileInfo fi = new System.IO.FileInfo(sigoutputfilename);
            objDataLoadSettings.ParentNickName = fi.Name;
            
            // An empty hidden field still yields a one-element array holding "", not an empty
            // array.
            objDataLoadSettings.SupplierPartNumberKeys = hdnSupplierPartNumber.Value.Split('|');
            objDataLoadSettings.StandardDescription = hdnShortDescription .Value;            

            // Clearing here comes after the settings have been copied, so the next postback starts
            // with blank selections.
            ClearSessions();

            string uploadedFilePath = uploadFile(FileuploadSPToStore);
            // An empty path means the upload was not saved because it was not a .csv file, and the
            // import is skipped.
            if (uploadedFilePath != "")
            {
                // The log file is named after the client's original file name, not the timestamped
                // copy that was saved.
                string logFilePath = Server.MapPath("~/ImportExport/" + FileuploadSPToStore.FileName);
                try
                {
                    string filePath = uploadedFilePath;

                    WriteLogMessage.WriteToFile(logFilePath, "File Upload with the File Name:" + filePath);

                    // The insert and update counts checked below are read from the component after
                    // this assignment.
                    objCSVManageComponent.CSVDataToBeImported = ParseCSV(filePath, objDataLoadSettings);
                    div_step2.Visible = false;

                    // When only one count is positive, only that count's panel is shown.
                    if (objCSVManageComponent.UpdateResult > 0)
                    {
                        ReturnMessage = " Updated:  " + objCSVManageComponent.UpdateResult;
                        LiteralUpdated.Text = objCSVManageComponent.UpdateResult.ToString();
                        DivUpdated.Visible = true;
                    }

                    if (objCSVManageComponent.InsertResult > 0)
                    {
                        ReturnMessage += " Created: " + objCSVManageComponent.InsertResult;
                        LiteralCreated.Text = objCSVManageComponent.InsertResult.ToString();
                        DivCreated.Visible = true;
                    }

                    // To Show the Created and Updated if both lists are Zero
                    if (((objCSVManageComponent.UpdateResult == 0 && objCSVManageComponent.InsertResult == 0)))
                    {
                        // When both counts are zero, both panels are shown with 0, so the user
                        // still sees a result.
                        ReturnMessage += " Created: " + objCSVManageComponent.InsertResult;
                        ReturnMessage += " Updated: " + objCSVManageComponent.UpdateResult;

                        LiteralCreated.Text = objCSVManageComponent.InsertResult.ToString();
                        LiteralUpdated.Text = objCSVManageComponent.UpdateResult.ToString();
                        DivUpdated.Visible = true;
                        DivCreated.Visible = true;
                    }

                }
                catch (Exception ex)
                {
                    // Only the exception type and message are logged; the user sees generic text
                    // instead.
                    WriteLogMessage.WriteToFile(logFilePath, "Exception Type : " + ex.GetType());
                    WriteLogMessage.WriteToFile(logFilePath, "Exception Message : " + ex.Message);

                    LiteralSummaryError.Text = "An error occured during import.";
                    LiteralSummaryErrorMessage.Text = "Contact your IXVEVO administrator.";
                }
            }
        }
    }

    protected void ButtonBackClicked(object sender, EventArgs e)
    {
    }

    protected void ButtonCreateClicked(object sender, EventArgs e)
    {

    }
    #endregion

    #region "Methods"
    /// <summary>
    /// Contains the Errors
    /// </summary>
    /// <returns></returns>
    protected List<string> MessageCheck()
    {
        // Adds one bold-tagged message for each dropdown still at its first entry, which is
        // treated as no selection. The Logistic Return and Amendment status lists are only checked
        // while they are enabled. An empty list means every required choice was made.
        List<string> msg = new List<string>();

        if (ddlRetailerContact.SelectedIndex == 0)
        {
            msg.Add("No <b>Contact</b> found for the selected Retailer");
        }

        if (ddlLRStatus.SelectedIndex == 0 && ddlLRStatus.Enabled)
        {
            msg.Add("No <b>Logistic Return Status </b> selected");
        }

        if (ddlAmendmentStatus.SelectedIndex == 0 && ddlAmendmentStatus.Enabled)
        {
            msg.Add("No <b>Amendment Status </b> selected");
        }

        if (ddlSalesChannelHP.SelectedIndex == 0)
        {
            msg.Add("No <b>Sales Channel IXVEVO </b> selected");
        }

        if (ddlSalesRegion.SelectedIndex == 0)
        {
            msg.Add("No <b>Sales Region</b> selected");
        }

        if (ddlCreditDebit.SelectedIndex == 0)
        {
            msg.Add("No <b>Credit/Debit</b> selected");
        }

        return msg;
    }


    /// <summary>
    /// To clear the sessiosn before import
    /// </summary>
    private void ClearSessions()
    {
        // Empties the hidden fields that carry the owner, category, country, rate card,
        // part-number and description selections.
        hdnOwnerKeyValue.Value = "";
        hdnCategoryKeyValue.Value = "";
        hdnCategoryGroupKeyValue.Value = "";
        hdnCountryKeyValue.Value = "";
        hdnRateCardKeyValue.Value = "";
        hdnSupplierPartNumber.Value = "";
        hdnShortDescription.Value = "";
    }

    /// <summary>
    /// Clears the Literals 
    /// </summary>
    private void ClearLiterals()
    {
        // Matches the reset in Page_Load, except that the upload section's visibility is left
        // unchanged.
        LiteralSummaryError.Text = "";
        LiteralSummaryErrorMessage.Text = "";
        LiteralSummery.Text = "";
        DivCreated.Visible = false;
        DivUpdated.Visible = false;
        DivDeleted.Visible = false;
    }

    /// <summary>
    /// uploadFile: to upload the selected file
    /// </summary>
    /// <param name="FileUplod"></param>
    /// <returns></returns>
    public string uploadFile(FileUpload FileUplod)
    {
        // Returns the full server path of the saved file, or "" when no file was posted or the
        // extension is not accepted.
        string CompleteFilePath = "";
        if (FileUplod.HasFile)
        {
            string FileName,FilePath;
            System.IO.FileInfo fi;
            // Removes any client directory part before taking the extension.
            fi = new System.IO.FileInfo(FileUplod.PostedFile.FileName.Split('\\')[FileUplod.PostedFile.FileName.Split('\\').Length - 1]);
            // The saved name is built from the current time, not from the uploaded file's name.
            // Only the extension is kept.
            FileName = "output_" + DateTime.Now.ToString() + fi.Extension;
            FileName = FileName.Replace("/", "_");
            FileName = FileName.Replace(":", "");
            FilePath = Server.MapPath("~/ImportExport/") + FileName;

            // The comparison is case-sensitive, so only ".csv" and ".CSV" pass. An extension such
            // as ".Csv" is rejected.
            if (fi.Extension.Equals(".csv") || fi.Extension.Equals(".CSV"))
            {
                FileUplod.SaveAs(FilePath);
                CompleteFilePath = FilePath;
            }
            else
            {
                // On rejection the message goes only into Session, and the caller just sees the
                // empty return value.
                Session[Constants.ExceptionMessage] = "Only CSV file is to be uploaded";

            }
        }

        return CompleteFilePath;
    }
    #endregion

}
