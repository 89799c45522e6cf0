/*
 * Edits the description and data path of an HBLogAndRecord through two text boxes and titles the
 * config tab from its names. LogAndRec must be assigned before Page_Init, which reads it, and Save
 * copies the box contents back into that same object.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Resources;



using HouseBaseData;
using HouseBaseData.Controls;



public class Panels_Computer_Assistants_LogAndRecord_ConfigRecord : System.Web.UI.UserControl
{
    protected System.Web.UI.WebControls.TextBox DescriptionTextBox;
    protected ASP.usercontrols_config_configrowcontrol_ascx DescriptionRow;
    protected System.Web.UI.WebControls.TextBox PathTextBox;
    protected ASP.usercontrols_config_configrowcontrol_ascx DataPathRow;
    protected ASP.usercontrols_config_configtabcontrol_ascx RecTab;


    public HBLogAndRecord LogAndRec
    {
        get;
        set;
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        RecTab.Tab = LogAndRec.DisplayName;
        RecTab.Title = LogAndRec.DisplayName;
        RecTab.Subtitle = LogAndRec.DisplayName + " (" + LogAndRec.EntryName + ")  " + Resources.Resource.CONFIGURE;

        // Filling the boxes only on the first request keeps the user's posted edits from being
        // overwritten before Save reads them.
        if (!IsPostBack)
        {
            // set text boxes initial text
            DescriptionTextBox.Text = LogAndRec.Description;
            PathTextBox.Text = LogAndRec.DataPath;
        }

        // In cloud mode the path row is hidden, so PathTextBox keeps the stored path and Save
        // writes it back unchanged.
        if (CloudDataStoreHelper.IsCloud)
        {
            // Pfad einstellung kann vom cloud-benutzer nicht geändert werden
            DataPathRow.Visible = false;
        }
    }

    public void Save()
    {
        LogAndRec.Description = DescriptionTextBox.Text;
        LogAndRec.DataPath = PathTextBox.Text;
    }
}
