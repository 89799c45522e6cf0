/*
 * Page code-behind that fills the titles, subtitles, tab captions and button texts of its process
 * settings controls from the localized Resources.Resource strings. Page_Load does nothing else, so
 * the page keeps no state of its own. Each text comes from the resource set for the current UI
 * culture.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;

public partial class Panels_Computer_Assistants_SetProcess_ConfigProcess : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
        // This runs on postbacks too, so every text is assigned again on each request.
        localize();
    }

    private void localize()
    {
        ConfigRowEntry.Title = Resources.Resource.CONFIG_PROCESS_SETTINGS_ENTRY_STEP;
        ConfigRowEntry.Subtitle = Resources.Resource.CONFIG_PROCESS_SETTINGS_ENTRY_STEP_DESC;

        ConfigRowExit.Title = Resources.Resource.CONFIG_PROCESS_SETTINGS_EXIT_STEP;
        ConfigRowExit.Subtitle = Resources.Resource.CONFIG_PROCESS_SETTINGS_EXIT_STEP_DESC;

        ConfigRowDelete.Title = Resources.Resource.CONFIG_PROCESS_SETTINGS_DELETE;
        ConfigRowDelete.Subtitle = Resources.Resource.CONFIG_PROCESS_SETTINGS_DELETE_DESC;
        ButtonDelete.Text = Resources.Resource.BUTTON_DELETE;

        ConfigRowScanRate.Title = Resources.Resource.CONFIG_PROCESS_SETTINGS_SCAN_RATE;
        ConfigRowScanRate.Subtitle = Resources.Resource.CONFIG_PROCESS_SETTINGS_SCAN_RATE_DESC;

        ConfigRowDescription.Title = Resources.Resource.DESCRIPTION;
        ConfigRowDescription.Subtitle = Resources.Resource.CONFIG_PROCESS_SETTINGS_DESCRIPTION_DESC;

        // The process tab takes both a group title and a separate tab caption.
        ProcessTab.Title = Resources.Resource.CONFIG_PROCESS_SETTINGS_TITLE;
        ProcessTab.Tab = Resources.Resource.CONFIG_PROCESS_SETTINGS_PROCESS_TAB;

        // create new process step
        ConfigTabNewProcessStep.Title = Resources.Resource.CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP;
        ConfigTabNewProcessStep.Tab = Resources.Resource.NEW;

        newEntryRow.Title = Resources.Resource.CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_TITLE;
        // The new-step row gets a title but an empty subtitle.
        newEntryRow.Subtitle = "";

        NewProcessStepAtEndCheckBox.Text = Resources.Resource.CONFIG_PROCESS_SETTINGS_CREATE_NEW_STEP_ADD_END;
        // A fixed CSS class that is not localized, used to style the add-at-end check box.
        NewProcessStepAtEndCheckBox.CssClass = "CheckBoxAddAtEnd";
        ButtonNewProcessStep.Text = Resources.Resource.CONFIG_PROCESS_SETTINGS_BUTTON_CREATE_NEW_STEP;
    }
}
