/*
 * Edits one HBStatus inside a configuration tab. Page_Init fills the tab header and, on first load
 * only, seeds the description and switches from Status. It then builds one list-entry row per
 * choice, sorted by Index, in one of two layouts chosen by whether the status is editable (not
 * fixed, or in pro mode). Row events and buttons write straight to Status, then either refresh the
 * tab's UpdatePanel or redirect to the current URL with selectedTab set to TabIndex so this tab
 * reopens. Status must be assigned before Init, because Page_Init reads it at once.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;
using HouseBaseData.Controls.Status;
using ASP;

public partial class Panels_Computer_Assistants_Status_ConfigTabStatusControl : UserControl
{
    protected DefaultProfile Profile
    {
        get { return (DefaultProfile) Context.Profile; }
    }

    protected global_asax ApplicationInstance
    {
        get { return (global_asax) Context.ApplicationInstance; }
    }

    /// <summary>
    /// Set by the containing page before Page_Init runs; every handler in this control reads or
    /// writes it directly.
    /// </summary>
    public HBStatus Status { get; set; }
    public UpdatePanel UpdatePanel { get; set; }

    public string Description
    {
        get
        {
            return TextBoxDescription.Text;
        }
        set
        {
            TextBoxDescription.Text = value;
        }
    }

    /// <summary>
    /// Returns the switch's current state, which Page_Init seeds from Status.DontShow (inverted) on
    /// first load; after that it holds whatever the user has set.
    /// </summary>
    public bool StatusVisibility
    {
        get
        {
            return BoolShow.BoolValue;
        }
    }
    
    public bool StatusAutomatic
    {
        get
        {
            return BoolAutoMode.BoolValue;
        }
    }

    /// <summary>
    /// Written into the selectedTab query value before each redirect, so the reloaded page opens on
    /// this tab again.
    /// </summary>
    public int TabIndex;

    protected void Page_Init(object sender, EventArgs e)
    {
        // The appended script shows a confirm dialog and returns false, which stops the button's
        // immediate postback; the message is URL-encoded so it fits inside the quoted script
        // argument.
        ButtonDeleteStatus.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_STATUS) + "'); return false;";
        ConfigTab.Tab = Status.LocalizedDisplayName;
        ConfigTab.Title = Status.LocalizedDisplayName + " " + Resources.Resource.EDIT_ITEM;
        LiteralNodeName.Text = Status.EntryName;

        // Only on first load: on postbacks these controls keep their posted values, so the user's
        // unsaved edits are not overwritten from Status.
        if (! IsPostBack)
        {
            TextBoxDescription.Text = Status.Description;
            BoolShow.BoolValue = !Status.DontShow;
            BoolAutoMode.BoolValue = Status.AutomaticMode;
        }

        // Rows appear in Index order, e.g. choices with indexes 2, 0, 1 are listed as 0, 1, 2,
        // whatever order Status.Choices returns.
        List<HBChoice> choices = Status.Choices.OrderBy(o => o.Index).ToList();
        // Editable layout: rows get delete, index arrows and the set control, and the name,
        // description, new-entry and delete rows stay visible.
        if (!Status.IsFixed || Status.ProMode)
        {
            foreach (HBChoice status in choices)
            {
                // Rows are recreated on every request, postbacks included, so their click events
                // can be raised; the ID is the choice's EntryName, which the handlers read back
                // from sender.ID.
                var newEntry = (UserControls_Config_ConfigRowListEntryControl)LoadControl("~/UserControls/Config/ConfigRowListEntryControl.ascx");
                newEntry.ID = status.EntryName;
                newEntry.EditClicked += this.ChoiceEntryOnEditClicked;
                newEntry.SetClicked += this.ChoiceEntryOnSetClicked;
                newEntry.DownClicked += ChoiceEntryOnDownClicked;
                newEntry.UpClicked += ChoiceEntryOnUpClicked;
                newEntry.ShowDelete = true;
                newEntry.HideIndex = true;
                // Marks the row of the choice currently in effect, matching ProcChoice against
                // either the entry name or the description.
                if (Status.ProcChoice == status.EntryName || Status.ProcChoice == status.Description)
                {
                    newEntry.DisplaySetAsClicked = true;
                }
                newEntry.UpdatePanel = ConfigTab.UpdatePanel;
                newEntry.HbNode = new HBNode(status.HouseBasePath);
                newEntry.ShowPreview = false;
                PlaceHolderEntries.Controls.Add(newEntry);
            }

        }
        else
        {
            // Fixed layout: the same rows, but without delete, index arrows or the set control.
            foreach (HBChoice status in choices)
            {
                var newEntry = (UserControls_Config_ConfigRowListEntryControl)LoadControl("~/UserControls/Config/ConfigRowListEntryControl.ascx");
                newEntry.ID = status.EntryName;
                newEntry.EditClicked += this.ChoiceEntryOnEditClicked;
                newEntry.SetClicked += this.ChoiceEntryOnSetClicked;
                newEntry.DownClicked += ChoiceEntryOnDownClicked;
                newEntry.UpClicked += ChoiceEntryOnUpClicked;
                newEntry.ShowDelete = false;
                newEntry.HideIndex = true;
                newEntry.HideIndexControls = true;
              
                newEntry.HideSetControl = true;
                newEntry.UpdatePanel = ConfigTab.UpdatePanel;
                newEntry.HbNode = new HBNode(status.HouseBasePath);
                newEntry.ShowPreview = false;
                PlaceHolderEntries.Controls.Add(newEntry);
            }

            // Renaming, description, new choices and deletion are hidden for a fixed status; the
            // automatic-mode switch and the pro-mode switch are shown instead.
            ConfigRowName.Visible = false;
            ConfigRowDescription.Visible = false;
            ConfigRowNewEntry.Visible = false;
            ConfigRowDeleteStatus.Visible = false;
            ConfigRowAutoMode.Visible = true;
            ConfigRowPro.Visible = true;

            // The automatic-mode row's texts depend on the kind of status; if none of the three
            // kinds match, Title and Subtitle keep their markup values.
            if (Status.IsAttendStatus)
            {
                ConfigRowAutoMode.Title = Resources.Resource.CONFIG_STATUS_AUTOMATIC_PRESENCE;
                ConfigRowAutoMode.Subtitle = Resources.Resource.CONFIG_STATUS_AUTOMATIC_PRESENCE_DESC;
            }
            else if (Status.IsDayStatus)
            {
                ConfigRowAutoMode.Title = Resources.Resource.CONFIG_STATUS_AUTOMATIC;
                ConfigRowAutoMode.Subtitle = Resources.Resource.CONFIG_STATUS_AUTOMATIC_TIMEOFDAY_DESC;
            }
            else if (Status.IsTimeOfYearStatus )
            {
                ConfigRowAutoMode.Title = Resources.Resource.CONFIG_STATUS_AUTOMATIC;
                ConfigRowAutoMode.Subtitle = Resources.Resource.CONFIG_STATUS_AUTOMATIC_TIMEOFYEAR_DESC;
            }

            SetToProfiMode.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_STATUS_SWITCH_PRO) + "'); return false;";
        }
    }

    /// <summary>
    /// Passes the row's Index and ID to Status, which swaps that choice with the previous one; the
    /// panel refresh then shows the new order.
    /// </summary>
    private void ChoiceEntryOnUpClicked(object sender, EventArgs eventArgs)
    {
        
        int index = ((UserControls_Config_ConfigRowListEntryControl) sender).Index;
        string entryName = ((UserControls_Config_ConfigRowListEntryControl) sender).ID;
        Status.SwapPreviousChoiceIndex(index, entryName);
        ConfigTab.UpdatePanel.Update();
    }

    /// <summary>
    /// Same as the up handler, but Status swaps the choice with the next one.
    /// </summary>
    private void ChoiceEntryOnDownClicked(object sender, EventArgs eventArgs)
    {
        int index = ((UserControls_Config_ConfigRowListEntryControl)sender).Index;
        string entryName = ((UserControls_Config_ConfigRowListEntryControl)sender).ID;
        Status.SwapNextChoiceIndex(index,entryName);
        ConfigTab.UpdatePanel.Update();
    }

    /// <summary>
    /// Enabling the timer makes the client post back shortly afterwards; Timer_Tick then refreshes
    /// the panel and turns the timer off, so exactly one refresh follows.
    /// </summary>
    private void ChoiceEntryOnSetClicked(object sender, EventArgs eventArgs)
    {
        Status.ProcChoice = ((UserControls_Config_ConfigRowListEntryControl)sender).ID;
        this.TimerAutoPostBack.Enabled = true;
    }

    private void ChoiceEntryOnEditClicked(object sender, EventArgs eventArgs)
    {
        // BackAds carries the current URL with selectedTab set, so the choice editing page can
        // link back to this tab.
        string script = "$(document).ready(function () {selectTab('" + ConfigTab.ClientID + "')});";
        ScriptManager.RegisterStartupScript(Page, GetType(), "selectTab", script, true);
        string backAds = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", TabIndex.ToString());
        Response.Redirect("ConfigStatusChoice.aspx?Status=" + Visi2Helper.UrlEncode(Status.HouseBasePath) + "&Choice=" + Visi2Helper.UrlEncode(((UserControls_Config_ConfigRowListEntryControl)sender).ID) + "&BackAds=" + Visi2Helper.UrlEncode(backAds));
        
    }

    /// <summary>
    /// Saves the popup's text as the status name, then reloads at this tab so the tab header shows
    /// the new name.
    /// </summary>
    protected void SaveEditedName_OnClick(object sender, EventArgs e)
    {
        Status.Name = PopUpRenameEntry.TextBoxText;
        PopUpRenameEntry.PopUpVisible = false;
        string script = "$(document).ready(function () {selectTab('" + ConfigTab.ClientID + "')});";
        ScriptManager.RegisterStartupScript(Page, GetType(), "selectTab", script, true);
        ConfigTab.UpdatePanel.Update();
        string url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", TabIndex.ToString());
        Response.Redirect(url);
    }

    protected void DiscardEditedName_OnClick(object sender, EventArgs e)
    {
        PopUpRenameEntry.PopUpVisible = false;
    }

    /// <summary>
    /// Empty text is ignored; the text is used as both the name and the description of the new
    /// choice, and the other fields are empty strings.
    /// </summary>
    protected void NewEntryClicked(object sender, EventArgs e)
    {
        if (String.IsNullOrEmpty(TextBoxNewChoice.Text))
        {
            return;
        }
        Status.CreateNewChoice(TextBoxNewChoice.Text, TextBoxNewChoice.Text, "", "", "", "" , "" , "", "");
    }

    /// <summary>
    /// Deletes the status, then reloads the same raw URL so the tabs are rebuilt without it.
    /// </summary>
    protected void ButtonDeleteStatus_OnClick(object sender, EventArgs e)
    {
        Status.Delete();
        ConfigTab.UpdatePanel.Update();
        Response.Redirect(Request.RawUrl);
    }

    /// <summary>
    /// Like NewEntryClicked, but also redirects with selectedTab so the new choice appears as a row
    /// after reload.
    /// </summary>
    protected void ButtonNewChoice_OnClick(object sender, EventArgs e)
    {
        if (String.IsNullOrEmpty(TextBoxNewChoice.Text))
        {
            return;
        }
        Status.CreateNewChoice(TextBoxNewChoice.Text, TextBoxNewChoice.Text,"" , "", "", "", "", "", "");
        string url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", TabIndex.ToString());
        Response.Redirect(url);
    }

    /// <summary>
    /// Opens the rename popup prefilled with the current name; SaveEditedName_OnClick or
    /// DiscardEditedName_OnClick closes it.
    /// </summary>
    protected void ButtonRenameNode_OnClick(object sender, EventArgs e)
    {
        PopUpRenameEntry.PopUpVisible = true;
        PopUpRenameEntry.TextBoxText = Status.Name;
    }

    protected void Timer_Tick(object sender, EventArgs e)
    {
        ConfigTab.UpdatePanel.Update();
        this.TimerAutoPostBack.Enabled = false;
    }

    protected void Show_OnClick(object sender, EventArgs e)
    {
    }

    protected void BoolAutoMode_OnClick(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Switching to pro mode also turns automatic mode off; after the redirect, Page_Init takes the
    /// editable layout because ProMode is now true.
    /// </summary>
    protected void SetToProfiMode_OnClick(object sender, EventArgs e)
    {
        Status.ProMode = true;
        Status.AutomaticMode = false;
        string url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", TabIndex.ToString());
        Response.Redirect(url);
    }
}
