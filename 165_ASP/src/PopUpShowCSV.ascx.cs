/*
 * Popup user control that shows one CSV record as rows of labels under a header row. PopUpVisible
 * shows or hides the background blocker and the popup panel together, and the close button hides
 * both. The ListOfRecords setter fills both placeholders from the first record's key/value pairs:
 * keys become header labels, and values become cells with a line break after each full row.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI.WebControls;
// ReSharper disable once CheckNamespace
public class Panels_Computer_Assistants_Statistics_PopUpShowCSV : System.Web.UI.UserControl
{
    /// <summary>
    /// Key of the column left out of both the headers and the values.
    /// </summary>
    private const string TimeStampKey = "Zeitstempel";

    protected Panel ContentBlocker;
    protected HiddenField HiddenPath;
    protected HiddenField HiddenCSV;
    protected Label PopUpTitle;
    protected Image Image;
    protected Panel ImagePanel;
    protected PlaceHolder PlaceHolderHeaders;
    protected Panel TitlePanel;
    protected PlaceHolder CSVPlaceHolder;
    protected Panel FilePanel;
    protected Label DescriptionLabel;
    protected ASP.usercontrols_button_ascx CloseButton;
    protected Panel PopUpStatistic;

    #region Properties
    protected System.Web.Profile.DefaultProfile Profile => (System.Web.Profile.DefaultProfile)Context.Profile;

    protected ASP.global_asax ApplicationInstance => (ASP.global_asax)Context.ApplicationInstance;   

    /// <summary>
    /// The getter reads only the popup panel; the setter keeps the background blocker in step with
    /// it.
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

    /// <summary>
    /// Only the first inner list is shown, and First throws on an empty outer list. Headers skip
    /// the time stamp key, repeated keys and pairs whose key and value are both empty.
    /// </summary>
    public List<List<KeyValuePair<string, string>>> ListOfRecords
    {
        set
        {
            var listOfCsvFiles = value.First();
            var uniqueHeaderList = new List<string>();

            foreach (KeyValuePair<string, string> header in listOfCsvFiles)
            {                
                if (uniqueHeaderList.Contains(header.Key) || header.Key == TimeStampKey) continue;
                if (header.Key == "" && header.Value == "") continue;
                var headerLabel = new Label { CssClass = "PopUpShowCsvheaderLabel", Text = header.Key };
                uniqueHeaderList.Add(header.Key);
                PlaceHolderHeaders.Controls.Add(headerLabel);                
            }             

            // numberOfCols is the header count, and a line break follows every numberOfCols-th
            // value: with 3 headers, breaks come after the 3rd and 6th values. If the count is 0,
            // every pair is skipped below, so the modulo never runs.
            var counter = 1;
            var numberOfCols = PlaceHolderHeaders.Controls.Count;            

            // Unlike the header loop, this loop does not skip repeated keys, so each such pair
            // adds a value cell.
            foreach (KeyValuePair<string, string> item in listOfCsvFiles)
            {
                if (item.Key == TimeStampKey) continue;
                if (item.Key == "" && item.Value == "") continue;                

                var panel = new Panel { CssClass = "PopUpShowCsvEntryDiv" };
                var label = new Label { Text = item.Value };
                panel.Controls.Add(label);
                CSVPlaceHolder.Controls.Add(panel);

                if (counter != 0 && counter % numberOfCols == 0)
                {
                    CSVPlaceHolder.Controls.Add(new System.Web.UI.LiteralControl("<br/>"));
                }
                counter++;
            }
        }
    }

    #endregion

    #region Events

    protected void CloseButton_OnClick(object sender, EventArgs e)
    {
        PopUpVisible = false;
    }

    #endregion
}
