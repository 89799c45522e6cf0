/*
 * Loads one CSV value from its picker, using the CSV and CSVVALUE query parameters. On first load
 * it fills the form from that value, and it writes edits back when the master page raises its save
 * event. Page_Init resolves Value, and if Value stays null it returns before setting the back
 * link, the save handler or the form. Save copies the text boxes into Value but refuses to store a
 * rule program and a path together.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.Statistics;
using Resources;

public partial class Panels_Computer_Assistants_Statistics_ConfigCSVValue : Visi2PageBase
{
    /// <summary>
    /// Stays null unless both query parameters resolve; Save reads it without a check.
    /// </summary>
    public HBCsvValue Value;

    protected void Page_Init(object sender, EventArgs e)
    {
        // The rights check runs before any query parameter is read.
        SecurityHelper.CheckRight("CallFunction_Statistiken");
        // determine the value
        HBCsvPicker csvPicker = null;
        if (!string.IsNullOrEmpty(Request.QueryString["CSV"]))
        {
            csvPicker = HBCsvPicker.FindByName(Visi2Helper.UrlDecode(Request.QueryString["CSV"]));    
        }

        // find value via query param
        if (!string.IsNullOrEmpty(Request.QueryString["CSVVALUE"]) && csvPicker != null)
        {
            // Looked up only when the picker was found, so a CSVVALUE without a matching CSV
            // leaves Value null.
            Value = csvPicker.GetCsvValueByName(Visi2Helper.UrlDecode(Request.QueryString["CSVVALUE"]));
        }

        // Returning here also skips subscribing to SaveClicked, so a save click on this request
        // does not reach Save.
        if (Value == null)
        {
            return;
        }

        // set masterpage attributes
        Master.SetBackAds = "ConfigCSVPicker.aspx?CSV=" + csvPicker.EntryName;
        // Subscribed on every request, postbacks included, so the handler is attached when the
        // master raises the event.
        Master.SaveClicked += MasterOnSaveClicked;

        // set name
        csvValueTab.Tab = Value.DisplayName;
        csvValueTab.Title = Value.ColumnTitle;
        
        ConfigRow.Title = Value.DisplayName;
        ConfigRow.Subtitle = Resources.Resource.CONFIG_STATISTICS_CSV_VALUE_SUBTITLE;

        // Appended with +=, keeping the subtitle the control already holds.
        SubRowHBPath.Subtitle += Environment.NewLine + Resources.Resource.EXAMPLES + ":"
                                 + Environment.NewLine + "sensors\\meters\\test\\value_in_consumption_p\\actvalue " 
                                 + Resources.Resource.CONFIG_CSV_FOR_METERS
                                 + Environment.NewLine + "sensors\\meteo\\test\\energie_w\\actvalue " 
                                 + Resources.Resource.CONFIG_CSV_FOR_METEO;
       

        // Only on first load; on postback the boxes keep the user's text so Save sees the edits.
        if (!IsPostBack)
        {
            TextBoxDesc.Text = Value.Description;
            TextBoxColumnHead.Text = Value.ColumnTitle;
            RulePrg.ProgramTextBox.Text = Value.Rule;
            TextBoxPath.Text = Value.HBPath;
        }
    }

    void MasterOnSaveClicked(object sender, EventArgs eventArgs)
    {
        Save();
    }

    public void Save()
    {
        Value.Description = TextBoxDesc.Text;
        Value.ColumnTitle = TextBoxColumnHead.Text;
        // Description and column title are already assigned by this point; only Rule and HBPath
        // are held back when both are filled.
        if (!string.IsNullOrEmpty(RulePrg.ProgramTextBox.Text) && !string.IsNullOrEmpty(TextBoxPath.Text))
        {
            // Choose either Path or Program
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_CSV_MSG_ERR_CHOOSE_EITHER_PRG_OR_PATH) + "');", true);
            return;
        }
        // Either box may be empty, and an empty box clears the stored field.
        Value.Rule = RulePrg.ProgramTextBox.Text;
        Value.HBPath = TextBoxPath.Text;
    }
}
