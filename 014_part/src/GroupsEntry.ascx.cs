/*
 * Renders one device entry as a row of clickable group panels and records which groups the entry
 * belongs to. Page_Init fills the labels, then builds one panel per group: Groups sorted by name,
 * followed by NotDisplayedGroups in their given order. On first load, membership comes from
 * Entry.InGroups, and the matching names are written to the hidden field as a comma list. On
 * postback, the posted hidden field value decides which panels get the "checked" class. Save turns
 * the checked panels back into Entry.InGroups, and Entry and Groups must be set before Page_Init
 * runs.
 */
#region

using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.Groups;
using HouseBaseData.Enum;

#endregion

public class Panels_Computer_Assistants_Groups_GroupsEntry : UserControl
{
    protected HiddenField HiddenFieldClientSelected;
    protected Label LabelDesc;
    protected Label LabelName;
    protected Panel leftPanel;
    protected PlaceHolder CheckBoxPlaceHolder;
    protected Panel DivMain;

    /// <summary>
    /// Comma-joined names of the entry's groups, built only on first load by AddGroupEntry and
    /// copied to the hidden field at the end of Page_Init.
    /// </summary>
    private string _selected = string.Empty;

    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    public HBDevice  Entry { get; set; }

    public List<GroupEntry> Groups { get; set; }

    public Panel EntryMainPanel
    {
        get { return DivMain; }
    }

    public List<GroupEntry> NotDisplayedGroups { get; set; }

    public bool UpdateEntries { get; set; }

    protected void Page_Init(object sender, EventArgs e)
    {
        LabelDesc.Text = Entry.DisplayName;
        LabelName.Text = Entry.EntryName;
        leftPanel.ToolTip = Entry.DisplayName;

        foreach (GroupEntry @group in Groups.OrderBy(o => o.Name))
        {
            AddGroupEntry(@group);
        }

        if (NotDisplayedGroups != null)
        {
            foreach (GroupEntry @group in NotDisplayedGroups)
            {
                AddGroupEntry(@group);
            }
        }

        //update _selected
        if (!IsPostBack)
        {
            HiddenFieldClientSelected.Value = _selected;
        }
    }


    private void AddGroupEntry(GroupEntry groupEntry)
    {
        var div = new Panel { CssClass = "CheckBoxContainer" };
        CheckBoxPlaceHolder.Controls.Add(div);

        Panel cb = SetUpCostumButton(groupEntry.Name, Entry.EntryName);

        // Reapplies the posted value on every call, so the hidden field keeps the client-side
        // selection across postbacks.
        HiddenFieldClientSelected.Value = Request.Form[HiddenFieldClientSelected.UniqueID];

        if (!IsPostBack)
        {
            //get _selected groups
            if (Entry.InGroups != null && Entry.InGroups.Count > 0)
            {
                // Example: with InGroups ["A","B"] and groups A then B, _selected ends as "A,B"
                // and both panels get "tmi-ok checked".
                foreach (string group in Entry.InGroups.Where(group => groupEntry.Name == group))
                {
                    if (!String.IsNullOrEmpty(_selected))
                    {
                        _selected += "," + groupEntry.Name;
                    }
                    else
                    {
                        _selected = groupEntry.Name;
                    }

                    cb.Attributes["class"] += " tmi-ok checked";
                }
            }
        }
        else if (IsPostBack || UpdateEntries)
        {
            // Example: a posted "A,C" splits into ["A","C"], so the panel for C is checked and B
            // is not; matching is exact and case-sensitive.
            string[] clientSelected = Request.Form[HiddenFieldClientSelected.UniqueID].Split(',');

            foreach (string s in clientSelected)
            {
                if (groupEntry.Name == s)
                {
                    cb.Attributes["class"] += " tmi-ok checked";
                }
            }
        }

        div.Controls.Add(cb);
    }


    private Panel SetUpCostumButton(string groupname, string entryName)
    {
        // The group name serves as both the control ID and the Title attribute that Save reads
        // back.
        var icon = new  Panel
                        {
                            Attributes =
                                {
                                    ["style"] = "height:42px;width:40px;"
                                },
                            ID = groupname
                        };

        icon.Attributes["Title"] = groupname;
        icon.Attributes["entry"] = entryName;
        icon.Attributes["type"] = Entry.HouseBaseType.ToString("G");

        icon.Attributes["class"] = "CheckBoxButton";

        //Set up Onclick Method for changing groups
        if (SecurityHelper.HasRight(Assistants.Group,false,UserRightCategory.Edit))
        {
            icon.Attributes["onclick"] = "ToggleEntryInGroup($(this))";
        }

        return icon;
    }

    public void Save()
    {
        var groups = new List<string>(); 
        // Each child is the container div from AddGroupEntry, whose first child is the group
        // panel; a class containing "checked" marks it selected.
        foreach (Control item in CheckBoxPlaceHolder.Controls)
        {
            var cb = (Panel)item.Controls[0];
            if (cb.Attributes["class"].Contains("checked"))
            {
                groups.Add( cb.Attributes["Title"]);
            }
        }

        // Replaces the whole membership list, in panel order.
        Entry.InGroups = groups;
    }
}
