using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Controls.Groups;
using HouseBaseData.Enum;

/// <summary>
/// UserControl which is used in the device lists
/// </summary>
public partial class Panels_Computer_Assistants_Groups_ConfigTabGroupControl : UserControl
{
    /// <summary>
    /// This property points to a parent update panel.
    /// It is required, so that within this user control the update panel can be updated.
    /// </summary>
    public UpdatePanel ParentUpdatePanel { get; set; }

    /// <summary>
    /// Gets or sets the title of the control.
    /// </summary>
    public string Title { get; set; }

    /// <summary>
    /// Gets or sets the sub title.
    /// </summary>
    public string SubTitle { get; set; }

    /// <summary>
    /// Gets or sets a value indicating whether to hide save/apply buttons for this control.
    /// </summary>
    /// <value><c>true</c> if to hide the save button; otherwise, <c>false</c>.</value>
    public bool HideSave
    {
        // Hiding save also hides adding groups, so the control becomes read-only for that use.
        set
        {
            ConfigTabGroup.HideSaveButton = value;
            AddControl.Visible = !value;
        }
    }

    /// <summary>
    /// Current devices index list
    /// </summary>
    private int Index
    {
        get
        {
            // The index is the offset of the first shown group within Groups and survives
            // postbacks in the hidden field.
            int index;
            // TryParse because when we get back from postback, the hidden field is set
            // There is a possibility that this control is used within other controls as well, 
            // where the hidden field might not be set
            if (!int.TryParse(HiddenFieldIndex.Value, out index))
            {
                index = 0;
                HiddenFieldIndex.Value = index.ToString();
            }
            return index;
        }
        set { HiddenFieldIndex.Value = value.ToString(); }
    }

    /// <summary>
    /// Index of newly added device if there is one
    /// </summary>
    private int NewlyAddedIndex
    {
        get
        {
            int index;
            if (!int.TryParse(HiddenFieldNew.Value, out index))
            {
                // int.MinValue marks that no group has been added yet.
                index = int.MinValue;
                HiddenFieldNew.Value = index.ToString();
            }
            return index;
        }
        set { HiddenFieldNew.Value = value.ToString(); }
    }

    const int DISPLAY_ITEMS = 9;

    /// <summary>
    /// Groups which are displayed
    /// </summary>
    public List<GroupEntry> Groups { get; set; }

    /// <summary>
    /// All available House Base Devices
    /// </summary>
    public List<HBDevice> HouseBaseDevices { get; set; }

    /// <summary>
    /// Handles the Init event of the Page control.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        ConfigTabGroup.Tab = Title;
        ConfigTabGroup.Title = Title;
        ConfigTabGroup.Subtitle = SubTitle;
        ConfigTabGroup.HideSaveButton = true;

        // Only users with the device settings right get the confirm prompt; returning false stops
        // the direct postback so the confirm script decides.
        if (SecurityHelper.HasRight(Assistants.Group, false, UserRightCategory.Delete))
        {
            Delete1.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_GROUP) + "'); return false;";
            Delete2.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_GROUP) + "'); return false;";
            Delete3.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_GROUP) + "'); return false;";
            Delete4.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_GROUP) + "'); return false;";
            Delete5.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_GROUP) + "'); return false;";
            Delete6.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_GROUP) + "'); return false;";
            Delete7.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_GROUP) + "'); return false;";
            Delete8.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_GROUP) + "'); return false;";
            Delete9.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_GROUP) + "'); return false;";
        }
        else
        {
            Delete1.Visible = false;
            Delete2.Visible = false;
            Delete3.Visible = false;
            Delete4.Visible = false;
            Delete5.Visible = false;
            Delete6.Visible = false;
            Delete7.Visible = false;
            Delete8.Visible = false;
            Delete9.Visible = false;
        }

        // The save request is reset only on the first load; on postbacks it keeps the value set by
        // RequestSave.
        if (!IsPostBack)
        {
            HiddenFieldShouldSave.Value = false.ToString();
        }
        // Restores the scroll position of the entries panel after each partial update.
        ScriptManager.RegisterStartupScript(Page, GetType(), "SetScrollPos", "fScrollMove('EntriesPanel');", true);
    }

    /// <summary>
    /// Handles the PreRender event of the Page control.
    /// </summary>
    protected void Page_PreRender(object sender, EventArgs e)
    {
        // With no devices there is nothing to show and no device type to give a new group, so the
        // empty hint is shown and adding is hidden.
        if (!HouseBaseDevices.Any())
        {
            DivEntriesNone.Visible = true;
            AddControl.Visible = false;
            return;
        }


        bool updateEntries;
        if (!bool.TryParse(HiddenFieldShouldUpdate.Value, out updateEntries))
        {
            updateEntries = false;
        }

        if (Groups.Count > DISPLAY_ITEMS)
        {
            Navigation.Visible = true;
            // The right arrow shows only while groups remain beyond the current page; with 20
            // groups and Index 9, 11 remain, so it is visible.
            ButtonRight.Visible = (Groups.Count - Index > DISPLAY_ITEMS);
            ButtonLeft.Visible = (Index > 0);
        }

        int displayIndex = 1;

        foreach (GroupEntry group in MovedGroupsByIndex(Index))
        {
            // Stops after nine columns, or earlier when the last page holds fewer groups than
            // slots.
            if (displayIndex > DISPLAY_ITEMS || displayIndex > Groups.Count)
            {
                break;
            }

            var ctr = new Panel();
            switch (displayIndex)
            {
                case 1:
                    ctr = LabelContainer1;
                    break;
                case 2:
                    ctr = LabelContainer2;
                    break;
                case 3:
                    ctr = LabelContainer3;
                    break;
                case 4:
                    ctr = LabelContainer4;
                    break;
                case 5:
                    ctr = LabelContainer5;
                    break;
                case 6:
                    ctr = LabelContainer6;
                    break;
                case 7:
                    ctr = LabelContainer7;
                    break;
                case 8:
                    ctr = LabelContainer8;
                    break;
                case 9:
                    ctr = LabelContainer9;
                    break;
            }

            displayIndex++;
            ctr.Visible = true;

            var label = new Label()
            {
                CssClass = "groups-VerticalText",
                Text = Server.HtmlEncode(group.Description),
                ToolTip = group.Description
            };

            ctr.Controls.Add(label);
        }

        // Now create and add the actual rows
        foreach (HBDevice device in HouseBaseDevices)
        {
            var groupsEntry = (Panels_Computer_Assistants_Groups_GroupsEntry)LoadControl("~/Panels/Computer/Assistants/Groups/GroupsEntry.ascx");
            groupsEntry.Entry = device;
            groupsEntry.UpdateEntries = updateEntries;
            // Each row receives the groups from the current offset on, matching the column
            // headers, plus those before it separately so membership in off-page groups is kept
            // when saving.
            groupsEntry.Groups = MovedGroupsByIndex(Index);
            groupsEntry.NotDisplayedGroups = GetGroupsTillIndex(Index);
            EntriesPlaceholder.Controls.Add(groupsEntry);
            // With more than nine groups the rows get a minimum width so the paged columns and
            // arrows do not collapse.
            if (Groups.Count > DISPLAY_ITEMS)
            {
                System.Web.UI.AttributeCollection a = groupsEntry.EntryMainPanel.Attributes;
                System.Web.UI.AttributeCollection b = a;
                a["style"] = b["style"] + ";min-width:718px ! important;";
            }
        }

        // The refresh flag is consumed once the rows have been built with it, so later postbacks
        // reuse the rows' own state.
        HiddenFieldShouldUpdate.Value = "false";

        // Save if requested
        if (HiddenFieldShouldSave.Value == "true")
        {
            HiddenFieldShouldSave.Value = "false";
            SaveNow();
        }
        ScriptManager.RegisterStartupScript(Page, GetType(), "SetScrollPos", "fScrollMove('EntriesPanel');", true);
    }

    private void SaveNow()
    {
        // Every child of the placeholder is cast to a group entry row, so nothing else may be
        // added to it.
        foreach (Panels_Computer_Assistants_Groups_GroupsEntry entry in EntriesPlaceholder.Controls)
        {
            entry.Save();
        }

        ConfigTabGroup.UpdatePanel.Update();
    }

    /// <summary>
    /// Requests save for the next OnPreRender call
    /// Used to call from eg. ConfigPage OnClick save
    /// </summary>
    public void RequestSave()
    {
        HiddenFieldShouldSave.Value = "true";
    }

    /// <summary>
    /// Moves the index left and right by given value
    /// </summary>
    private List<GroupEntry> MovedGroupsByIndex(int index)
    {
        List<GroupEntry> returnList = new List<GroupEntry>();
        for (int i = index; i < Groups.Count; i++)
        {
            returnList.Add(Groups[i]);
        }
        return returnList;
    }

    /// <summary>
    /// Gets the group entries till given index
    /// Used to add all group IDs before the selected one
    /// </summary>
    private List<GroupEntry> GetGroupsTillIndex(int index)
    {
        List<GroupEntry> returnList = new List<GroupEntry>();
        for (int i = 0; i < index; i++)
        {
            returnList.Add(Groups[i]);
        }
        return returnList;
    }

    /// <summary>
    /// Handles the delete event of each label three dots control
    /// Each control has ID, and it is parsed into an int which is used to
    /// remove the entry from the list
    /// </summary>
    protected void Delete_OnClick(object sender, EventArgs eventArgs)
    {
        // The sender is a control nested inside the column button, so the button itself is its
        // parent, and its ID identifies the column.
        UserControls_Button databaseBtnRemove = (UserControls_Button)((Control)sender).Parent;
        HBGroup group = new HBGroup();
        // The button ID's digits give its 1-based column slot; subtracting one turns it into a
        // position within the page that starts at Index, so "Delete3" with Index 9 picks
        // Groups[11].
        int newlyAddedIndex = int.Parse(Regex.Replace(databaseBtnRemove.ID, @"[^\d]", "")) - 1;
        string groupName = MovedGroupsByIndex(Index)[newlyAddedIndex].Name;
        GroupEntry oldEntry = new GroupEntry();
        // Groups are identified by name together with the device type, and all listed devices are
        // taken to share the type of the first one.
        oldEntry.HouseBaseType = HouseBaseDevices.First().HouseBaseType;
        oldEntry.Name = groupName;
        group.RemoveGroup(oldEntry);
        HiddenFieldShouldUpdate.Value = "true";
        Groups.Remove(oldEntry);
        Groups = new List<GroupEntry>(Groups.OrderBy(o => o.Name));
        ConfigTabGroup.UpdatePanel.Update();
        // Redirecting to the same URL reloads the page, so the following assignments last only
        // until then.
        Response.Redirect(Request.RawUrl);
    }

    /// <summary>
    /// Gets all references to the entry of this row and then displays the result in the popup.
    /// </summary>
    protected void ShowPopUp_OnClick(object sender, EventArgs eventArgs)
    {
        UserControls_Button databaseBtnRemove = (UserControls_Button)((Control)sender).Parent;
        int newlyAddedIndex = int.Parse(Regex.Replace(databaseBtnRemove.ID, @"[^\d]", "")) - 1;
        string groupName = MovedGroupsByIndex(Index)[newlyAddedIndex].Name;
        GroupEntry entry = new GroupEntry();
        entry.HouseBaseType = HouseBaseDevices.First().HouseBaseType;
        entry.Name = groupName;
        ReferancePopUp.Title = Resources.Resource.CONFIG_GROUPS_REFERENCE_FOR_GROUP + ": " + entry.Name;
        ReferancePopUp.ItemsToDisplay = HBNode.FindEntryReferences(entry.Name, entry.HouseBaseType, false);
        ReferancePopUp.PopUpVisible = true;
    }

    /// <summary>
    /// Shows the popup for adding a new group.
    /// </summary>
    protected void AddNewGroup_OnClickAdd(object sender, EventArgs e)
    {
        PopUpNewGroupEntry.PopUpVisible = true;
    }

    /// <summary>
    /// Handles the Click event of the ButtonLeft control. Move index left to load previous page.
    /// </summary>
    protected void MoveIndexLeft_OnClick(object sender, EventArgs e)
    {
        // Steps back one at a time up to nine, stopping at zero, so the offset never goes
        // negative.
        for (int i = 0; i < DISPLAY_ITEMS; i++)
        {
            if (Index > 0)
            {
                Index = Index = Index - 1;
            }
        }

        HiddenFieldShouldUpdate.Value = "true";
    }

    /// <summary>
    /// Handles the Click event of the ButtonRight control. Move the index right to load the next page.
    /// </summary>
    protected void MoveIndexRight_OnClick(object sender, EventArgs e)
    {
        for (int i = 0; i < DISPLAY_ITEMS; i++)
        {
            // Steps forward at most nine but never past Groups.Count minus nine, so the last page
            // is always a full nine columns.
            if (Index < Groups.Count - DISPLAY_ITEMS)
            {
                Index = Index = Index + 1;
            }
        }

        HiddenFieldShouldUpdate.Value = "true";
    }

    /// <summary>
    /// Handles the Click event of the adding a new group to list.
    /// If the device is not unique, then displays an error to the user
    /// </summary>
    protected void SaveNewGroup_OnClick(object sender, EventArgs e)
    {

        // An empty name just closes the popup without adding anything.
        if (string.IsNullOrEmpty(PopUpNewGroupEntry.TextBoxText))
        {
            PopUpNewGroupEntry.PopUpVisible = false;
        }
        else if (Groups.Any(o => o.Name.Equals(PopUpNewGroupEntry.TextBoxText, StringComparison.CurrentCultureIgnoreCase)))
        {
            PopUpNewGroupEntry.PopUpVisible = false;
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_GROUPS_MSG_ERROR_GROUP_ALREADY_EXISTS) + "');", true);
        }
        else if (HouseBaseDevices.Any())
        {
            HBGroup hbGroup = new HBGroup();
            GroupEntry newEntry = new GroupEntry
            {
                HouseBaseType = HouseBaseDevices.First().HouseBaseType,
                Name = PopUpNewGroupEntry.TextBoxText,
            };
            Groups.Add(newEntry);
            Groups = new List<GroupEntry>(Groups.OrderBy(o => o.Name));

            // The position is taken after sorting by name, since the new group's place depends on
            // the order.
            NewlyAddedIndex = Groups.IndexOf(newEntry);
            int newIndex;
            try
            {
                // Places the new group in the last column of its page; e.g. if it sorts to
                // position 14, the offset becomes 14 + 1 - 9 = 6, showing groups 6 to 14.
                newIndex = (Groups.IndexOf(newEntry) + 1) - (DISPLAY_ITEMS);
                // Groups sorting within the first nine give a negative result, which is clamped to
                // the first page.
                if (newIndex < 0)
                {
                    newIndex = 0;
                }
                if (newIndex > 0)
                {
                    Index = newIndex;
                }
                if (newIndex < DISPLAY_ITEMS)
                {
                    Index = 0;
                }
                Index = newIndex;

            }
            catch (Exception)
            {
            }

            hbGroup.AddGroup(newEntry);
            ConfigTabGroup.UpdatePanel.Update();
            PopUpNewGroupEntry.PopUpVisible = false;
        }
        // The text box is cleared on every path, so the popup opens empty next time.
        PopUpNewGroupEntry.TextBoxText = "";
    }
}
