/*
 * Shows every log-and-record entry as its own editable control, saves all of them when the master
 * page's Save is clicked, and creates new entries from the "new" tab. Page_Init checks the right,
 * then adds the entry controls. After a successful create, the page redirects to the new entry's
 * tab.
 */
using System;
using System.Linq;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using Resources;

public partial class Panels_Computer_Assistants_LogAndRecord_ConfigRecords : Visi2PageBase
{
    #region Events

    protected void Page_Init(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("CallFunction_Aufzeichnungen", null);

        Master.SaveClicked += Master_SaveClicked;

        // Controls are added during Init so they exist again on each postback before view state
        // loads and before Save iterates them.
        foreach (var logAndRecord in HBLogAndRecord.FindAll().OrderBy(o => o.DisplayName))
        {
            var logAndRecControl = (Panels_Computer_Assistants_LogAndRecord_ConfigRecord) LoadControl("ConfigRecord.ascx");
            logAndRecControl.LogAndRec = logAndRecord;
            LogAndRecPlaceHolder.Controls.Add(logAndRecControl);
        }

        // In cloud mode the path row is hidden as well, because the create handler derives the
        // path from the description.
        if (CloudDataStoreHelper.IsCloud)
        {
            ConfigRowPath.Visible = false;
            ConfigRowName.Visible = false;
        }
        else
        {
            ConfigRowName.Visible = false;
        }
    }

    private void Master_SaveClicked(object sender, EventArgs e)
    {
        // The cast in foreach requires every child to be a ConfigRecord; Page_Init adds only
        // those.
        foreach (Panels_Computer_Assistants_LogAndRecord_ConfigRecord instalbb in LogAndRecPlaceHolder.Controls)
        {
            instalbb.Save();
        }
    }

    /// <summary>
    ///     Create new instance
    /// </summary>
    protected void ButtonCreatenewInstance_OnClick(object sender, EventArgs e)
    {
        if (CloudDataStoreHelper.IsCloud)
        {
            // Cloud branch: name and path both come from MakeCompatibleFilename of the
            // description. A false result shows the name-exists alert and skips the redirect.
            if (!HBLogAndRecord.CreateNewLogAndRecord(HBNode.MakeCompatibleFilename(TextBoxDescription.Text),
                TextBoxDescription.Text, HBNode.MakeCompatibleFilename(TextBoxDescription.Text)))
            {
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert",
                    "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_LOGANDRECORD_MSG_ERROR_NAME_EXSISTS) +
                    "');", true);
                return;
            }
            SwitchToTab(HBNode.MakeCompatibleFilename(TextBoxDescription.Text));
            return;
        }

        if (!HBLogAndRecord.CreateNewLogAndRecord(HBNode.MakeCompatibleFilename(TextBoxDescription.Text),
            TextBoxDescription.Text, TextBoxPath.Text))
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert",
                "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_LOGANDRECORD_MSG_ERROR_NAME_EXSISTS) +
                "');", true);
            return;
        }
        SwitchToTab(HBNode.MakeCompatibleFilename(TextBoxDescription.Text));
    }

    private void SwitchToTab(string tabName)
    {
        var url = string.Empty;
        var logAndRecords = HBLogAndRecord.FindAll().OrderBy(o => o.DisplayName).ToList();

        var index = 0;
        foreach (var account in logAndRecords)
        {
            if (account.EntryName.Equals(tabName, StringComparison.CurrentCultureIgnoreCase))
            {
                url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", index.ToString());
            }
            index++;
        }

        Response.Redirect(url);
    }

    #endregion
}
