/*
 * Builds a configuration page with one tab control per status, ordered by Index, where the user
 * can create a new status or save edits to existing ones. Page_Init builds the tabs on every
 * request and subscribes to the master page's save event. On first load, a "Status" query value
 * naming a file under the Controls/Status folder redirects to that status's tab position. Saving
 * copies each tab's values back into its status, adjusts time-of-day entries for day statuses,
 * then navigates back.
 */
using System;
using System.Linq;
using System.IO;
using System.Web;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Controls.Status;

public partial class Panels_Computer_Assistants_Status_ConfigStatus : Visi2PageBase
{
    /// <summary>
    /// Set only when the decoded "Status" query value resolves to a path inside the status folder.
    /// </summary>
    public HBStatus HBStatus { get; set; }

    protected void Page_Init(object sender, EventArgs e)
    {
        // Tabs are rebuilt during Init so that on postback the controls exist before SaveClicked
        // reads their posted values.
        InitStatuses();
        ((MasterPages_Config)Master).SaveClicked += SaveClicked;
    }

    private void InitStatuses()
    {
        string selectedTab = string.Empty;
        if (!string.IsNullOrEmpty(HttpUtility.UrlDecode(Request.QueryString["Status"])))
        {
            string statusFolder = Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Status");
            // The decoded value may contain relative segments, so the combined path is checked
            // after full resolution below.
            string statusPath = Path.Combine(statusFolder, HttpUtility.UrlDecode(Request.QueryString["Status"]));
            if (IsInsideFolder(statusFolder, statusPath))
            {
                selectedTab = HttpUtility.UrlDecode(Request.QueryString["Status"]);
                HBStatus = new HBStatus(statusPath);
            }
        }

        int counter = 0;
        foreach (var status in new System.Collections.Generic.List<HBStatus>(HBStatus.FindAll().OrderBy(o => o.Index)))
        {
            Panels_Computer_Assistants_Status_ConfigTabStatusControl statusControl = (Panels_Computer_Assistants_Status_ConfigTabStatusControl)LoadControl("~/Panels/Computer/Assistants/Status/ConfigTabStatusControl.ascx");
            statusControl.Status = status;
            // The tab position counts in Index order, the same order SwitchToTab counts in to
            // build selectedTab.
            statusControl.TabIndex = counter++;
            PlaceHolderStatusTabs.Controls.Add(statusControl);
        }

        // Skipped on postback, so the redirect happens only on the first request.
        if (!IsPostBack && !string.IsNullOrEmpty(selectedTab))
        {
            SwitchToTab(selectedTab);
        }
    }

    private static bool IsInsideFolder(string baseFolder, string path)
    {
        // The trailing separator stops a sibling folder such as "StatusOld" from passing as inside
        // "Status".
        string root = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        return Path.GetFullPath(path).StartsWith(root, StringComparison.OrdinalIgnoreCase);
    }

    protected void ButtonCreateStatus_OnClick(object sender, EventArgs e)
    {
        var hbStatus = HBStatus.CreateNewStatus(TextBoxName.Text, TextBoxDescription.Text);
        SwitchToTab(hbStatus.EntryName);
    }

    private void SwitchToTab(string tabName)
    {
        string url = string.Empty;

        int count = 0;
        foreach (var status in new System.Collections.Generic.List<HBStatus>(HBStatus.FindAll().OrderBy(o => o.Index)))
        {
            if (status.Name.Equals(tabName, StringComparison.CurrentCultureIgnoreCase))
            {
                // The matching status's position becomes selectedTab, and Status gets an empty
                // value in the redirect URL.
                url = Visi2Helper.ReplaceQueryStringValue(Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "Status", string.Empty), "selectedTab", count.ToString());
            }
            count++;
        }

        Response.Redirect(url);
    }

    private void SaveClicked(object sender, EventArgs e)
    {
        foreach (var uc in PlaceHolderStatusTabs.Controls)
        {
            Panels_Computer_Assistants_Status_ConfigTabStatusControl ctsc = (Panels_Computer_Assistants_Status_ConfigTabStatusControl)uc;
            ctsc.Status.Description = ctsc.Description;
            ctsc.Status.DontShow = !ctsc.StatusVisibility;
            ctsc.Status.AutomaticMode = ctsc.StatusAutomatic;

            // Day statuses in automatic mode create time-of-day entries, other day statuses delete
            // them, and non-day statuses leave them alone.
            if (ctsc.Status.AutomaticMode && ctsc.Status.IsDayStatus)
            {
                HBTimeSwitch.CreateTimeOfDayEntries();
            }
            else if (ctsc.Status.IsDayStatus)
            {
                HBTimeSwitch.DeleteTimeOfDayEntries();
            }
        }

        ((MasterPages_Config)Master).Back();
    }
}
