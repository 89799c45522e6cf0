/*
 * Shows one tab of configuration groups, limited to those whose type equals GroupType and paged
 * through a window that starts at HiddenFieldIndex. init rebuilds the rows from scratch: it clears
 * the old row controls, checks the ID's validity date and then loads a row control for each
 * matching type inside the window. The click handlers change mGroupContainer.Groups, record the
 * change in hidden fields (HiddenFieldNew, HiddenFieldShouldSave, HiddenFieldShouldUpdate) and
 * then call init again. MySettings, mGroupContainer and GroupType must be set before init runs,
 * and IsNotNull and IsValid keep their values between init calls on the same instance.
 */
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;
using Housebase.DataLayer;
using Housebase.DataLayer.Entities;
using Housebase.Utils.Helpers;
using HouseBaseData;
using Lantadex.Helpers;

public partial class Panels_Computer_Assistants_Groups_ConfigTabGroupControl : System.Web.UI.UserControl
{
    /// <summary>
    /// Read by init for the ID check and the tab's link, and passed on to every row control, so it
    /// must be set before init.
    /// </summary>
    public settings MySettings;
    public Entity_Group mGroupContainer;
    /// <summary>
    /// Filters which types init shows and is stamped on new groups; the empty default matches only
    /// empty types.
    /// </summary>
    public string GroupType = "";

    protected void Page_PreRender(object sender, EventArgs e)
    {
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    public void init()
    {
        // HiddenFieldIndex must hold an integer. It is the position of the first shown entry
        // within mGroupContainer.GetTypes(), not within the matching groups only.
        int startIndex = Convert.ToInt32(HiddenFieldIndex.Value);
        // Worked example: with startIndex 2 and 10 groups, endIndex becomes 6, then 7, so
        // positions 2 to 6 are shown. With 5 groups, 6 is greater than 4, so endIndex is capped at
        // 5.
        int endIndex = startIndex + 4;

        if (endIndex > mGroupContainer.Groups.Count() - 1)
        {
            endIndex = mGroupContainer.Groups.Count();
        }
        else
        {
            endIndex = endIndex + 1;
        }

        if (startIndex >= 1)
        {
            Navigation.Visible = true;
        }


        // The helper fills this by ref. If the helper leaves it untouched it equals new
        // DateTime(1, 1, 1), which the check below exempts.
        DateTime date = new DateTime();

        if (!(new CConfigDataHelper().IsHouseBaseIDValid(MySettings.HousebaseID, ref date)))
        {
            IsValid = false;
            EntriesPlaceholder.Visible = false;
        }


        // A date of today or earlier clears IsValid, unless it is one of the two listed dates.
        if (DateTime.Compare(date, DateTime.Today) <= 0 && date.Date != new DateTime(1999, 1, 1) && date.Date != new DateTime(1, 1, 1))
        {
            IsValid = false;
        }

        if(mGroupContainer.GetTypes().Count(t => t == GroupType) == 0)
        {
            EntriesPlaceholder.Visible = false;
            ConfigTabGroup.Title = "";
        }

        // ToList copies the rows first, so removing them does not change the collection being
        // looped over. Clearing them lets init run again without showing rows twice.
        foreach (Panels_Computer_Assistants_Groups_ConfigRowGroupControl row in
            EntriesPlaceholder.Controls.OfType<Panels_Computer_Assistants_Groups_ConfigRowGroupControl>().ToList())
        {
            EntriesPlaceholder.Controls.Remove(row);
        }

        int i = 0;
        foreach (string type in mGroupContainer.GetTypes())
        {

            if (type == GroupType)
            {
                if(i < endIndex && i >= startIndex)
                {

                    Entity_Group group = mGroupContainer.GetGroupsByType(type);
                    this.AddGroupControl(group);

                    // Only the first group added sets the title and link. IsNotNull is never
                    // reset, so later init calls on this instance leave both as they are.
                    if (!IsNotNull)
                    {
                        ConfigTabGroup.Title = group.Type;
                        IsNotNull = true;
                        if (IsValid)
                        {
                            // Spaces in the industry, sector and type names become hyphens in the
                            // link.
                            ConfigTabGroup.BaseURL = "/control/industries_config/" + MySettings.IndustryName.Replace(" ", "-") + "/" + MySettings.SectorName.Replace(" ", "-") + "/" + group.Type.Replace(" ", "-") + "/referances.html";
                        }
                    }
                }
            }
            i++;
        }
    }

    public void AddGroup(string entryName = "", string description = "", string type = "", string priority = "")
    {
    }

    public void AddGroupControl(Entity_Group group)
    {

        Panels_Computer_Assistants_Groups_ConfigRowGroupControl AddedControl =
                (Panels_Computer_Assistants_Groups_ConfigRowGroupControl)
                LoadControl("/panels/computer/assistants/groups/ConfigRowGroupControl.ascx");

        AddedControl.Group = group;
        AddedControl.MySettings = MySettings;

        // The ID is numbered from the controls already in the placeholder, so rows added one after
        // another get entry0, entry1 and so on when nothing else is in it.
        AddedControl.ID = "entry" + EntriesPlaceholder.Controls.Count.ToString();

        EntriesPlaceholder.Controls.Add(AddedControl);
        // Once a row is added, the "no entries" block stays hidden; init does not show it again.
        DivEntriesNone.Visible = false;
        AddedControl.init();
    }

    /// <summary>
    /// Deleting is refused when the references control reports that the group at EditId is
    /// referenced. Otherwise the group is removed by that index and "..-Deleted-" plus the index is
    /// appended to HiddenFieldNew.
    /// </summary>
    protected void Delete_OnClick(object sender, EventArgs e)
    {
        if (ReferancePopUp.FindControl("DisplayReferencesControl") != null)
        {
            if (((Panels_Computer_Assistants_Config_DisplayReferencesControl)ReferancePopUp.FindControl("DisplayReferencesControl")).IsGroupBeingReferenced(mGroupContainer.Groups[EditId].Id))
            {
                PopUp.ShowMessage(Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ERROR_NO_DELETE_UNIT")));
                return;
            }
        }
        mGroupContainer.Groups.Remove(mGroupContainer.Groups[EditId]);

        HiddenFieldNew.Value += "..-Deleted-" + EditId;
        HiddenFieldShouldSave.Value = "1";

        HiddenFieldEditing.Value = "0";
        init();

    }

    /// <summary>
    /// Adding is blocked while the references control has HasGroup set, which ShowPopUp_OnClick
    /// does.
    /// </summary>
    protected void AddNewGroup_OnClickAdd(object sender, EventArgs e)
    {
        if (ReferancePopUp.FindControl("DisplayReferencesControl") != null)
        {
            if (((Panels_Computer_Assistants_Config_DisplayReferencesControl)ReferancePopUp.FindControl("DisplayReferencesControl")).HasGroup)
            {
                PopUp.ShowMessage(Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ERROR_NO_ADD_UNIT")));
                return;
            }
        }
        HiddenFieldShouldSave.Value = "1";
        PopUpNewGroupEntry.NewEntry();
    }

    protected void MoveIndexLeft_OnClick(object sender, EventArgs e)
    {
        // The index stops at 0.
        if (Convert.ToInt32(HiddenFieldIndex.Value) != 0)
        {
            HiddenFieldIndex.Value = Convert.ToString(Convert.ToInt32(HiddenFieldIndex.Value) - 1);
            HiddenFieldShouldUpdate.Value = "1";
            init();
        }
    }

    protected void MoveIndexRight_OnClick(object sender, EventArgs e)
    {
        // Example: with 10 groups, index 5 gives 9 < 10 and moves to 6; index 6 gives 10, so it
        // stays.
        int endIndex = Convert.ToInt32(HiddenFieldIndex.Value) + 4;

        if (endIndex < mGroupContainer.Groups.Count())
        {
            HiddenFieldIndex.Value = Convert.ToString(Convert.ToInt32(HiddenFieldIndex.Value) + 1);
            HiddenFieldShouldUpdate.Value = "1";
            init();
        }
    }

    protected void SaveNewGroup_OnClick(object sender, EventArgs e)
    {
        // Both a selected entry and a description are required, or nothing happens.
        if (!string.IsNullOrEmpty(PopUpNewGroupEntry.SelectedEntry) && !string.IsNullOrEmpty(PopUpNewGroupEntry.Description))
        {
            HiddenFieldShouldUpdate.Value = "0";
            HiddenFieldShouldSave.Value = "1";
            // Boolean.Parse throws if the TimeLag app setting is missing or is not "true" or
            // "false".
            mGroupContainer.Groups.Add(new Entity_Group()
            {
                Title = PopUpNewGroupEntry.SelectedEntry,
                Description = PopUpNewGroupEntry.Description,
                AnalEnergyCalc = "false",
                DistEnergyCalc = "false",
                TimeLag = Boolean.Parse(ConfigurationManager.AppSettings["TimeLag"]),
                Profile = false,
                Type = GroupType
            });
            // The count is read after the add, so with 3 groups before, this appends "..4-" plus
            // the entry name.
            HiddenFieldNew.Value += ".." + mGroupContainer.Groups.Count + "-" + PopUpNewGroupEntry.SelectedEntry;
            init();
        }
    }

    /// <summary>
    /// The position in Groups that Delete_OnClick removes.
    /// </summary>
    public int EditId = 0;

    protected void ShowPopUp_OnClick(object sender, EventArgs e)
    {
        ((Panels_Computer_Assistants_Config_DisplayReferencesControl)ReferancePopUp.FindControl("DisplayReferencesControl"))
            .HasGroup = true;

        // AddNewGroup stays disabled in both branches below.
        AddNewGroup.Enabled = false;

        if ((((Panels_Computer_Assistants_Config_DisplayReferencesControl)ReferancePopUp.FindControl("DisplayReferencesControl")).ReloadDisplayLinks(Convert.ToInt32((sender as Control).Parent.FindControl("Id").ID.Replace("groupId", "")), GroupType)))
        {
            // The popup opens only when ReloadDisplayLinks returns true. Otherwise a message is
            // shown and HasGroup is cleared.
            ReferancePopUp.PopUpVisible = true;
        }
        else
        {
            PopUp.ShowMessage("" + Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ERROR_NO_REFERENCES_UNIT")));
            ((Panels_Computer_Assistants_Config_DisplayReferencesControl)ReferancePopUp.FindControl("DisplayReferencesControl"))
                .HasGroup = false;
        }
    }

    protected void btnSave_OnClick(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// saves the settings of all shown groups
    /// </summary>
    public void FinalizeNewEntry()
    {
        HiddenFieldEditing.Value = "0";
        // Only the rows currently in the placeholder, that is the visible page, are saved.
        foreach (Panels_Computer_Assistants_Groups_ConfigRowGroupControl c in
            EntriesPlaceholder.Controls.OfType<Panels_Computer_Assistants_Groups_ConfigRowGroupControl>())
        {
            c.SaveGroup(c.Group);
        }
    }


    public int pageIndex
    {
        set;
        get;
    }

    public bool IsNotNull
    {
        set;
        get;
    }

    /// <summary>
    /// Cleared by init when the ID check or the date check fails, and this class never sets it to
    /// true. It must be true for init to set the tab's link.
    /// </summary>
    public bool IsValid
    {
        set;
        get;
    }
}
