/*
 * Lists every identity as a loaded IdentityEntry control and lets users with the Identity_Prg
 * right create new ones. Page_Load rebuilds the entry list on every request, including postbacks,
 * and passes down whether configuration is shown. The new-identity button only opens a popup. The
 * popup's save handler creates the identity, appends its entry and refreshes the tab's update
 * panel.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData.Controls.Identity;


/// <summary>
/// Panel for managing identities.
/// </summary>
public partial class Panels_Computer_Assistants_IdentityManagement_Identities : Visi2PageBase {
    /// <summary>
    /// Initialize page.
    /// </summary>
    /// <param name="sender">event sender</param>
    /// <param name="e">event argument</param>
    protected void Page_Load(object sender, EventArgs e) {
        SecurityHelper.CheckRight("Identity_Show");
        bool showConfig = true;
        // Without Identity_Prg the new-entry row is hidden and each entry is built with ShowConfig
        // false.
        if (!SecurityHelper.HasRight("Identity_Prg")) {
            newEntryRow.Visible = false;
            showConfig = false;
        }
        MainTab.HideSaveButton = true;
        // Dynamically loaded controls do not persist between requests, so the entries are
        // recreated here on every load.
        foreach (var hbIdentity in HBIdentities.FindAllIdentities()) {
            var entry = (Panels_Computer_Assistants_IdentityManagement_IdentityEntry)LoadControl("~/Panels/Computer/Assistants/IdentityManagement/IdentityEntry.ascx");
            entry.Identity = hbIdentity;
            entry.ShowConfig = showConfig;
            PlaceHolderEntries.Controls.Add(entry);
        }
    }

    /// <summary>
    /// New identity creation and configuration.
    /// </summary>
    /// <param name="sender">event sender</param>
    /// <param name="e">event argument</param>
    protected void PopUpNewIdentity_OnEventSaveClicked(object sender, EventArgs e) {
        // The right is checked again here instead of relying on the hidden row.
        SecurityHelper.CheckRight("Identity_Prg");
        var entry = (Panels_Computer_Assistants_IdentityManagement_IdentityEntry)LoadControl("~/Panels/Computer/Assistants/IdentityManagement/IdentityEntry.ascx");
        entry.Identity = HBIdentities.AddNewIdentity(PopUpNewIdentity.TextBoxText);
        // The new identity gets these default hour and day strings before its entry is shown.
        entry.Identity.AllowedHours = "abcdefghijklmnopqrstuvwx";
        entry.Identity.AllowedDays = "0123456";
        entry.ShowConfig = true;
        // The new entry goes after those added in Page_Load, so it appears last.
        PlaceHolderEntries.Controls.Add(entry);
        PopUpNewIdentity.PopUpVisible = false;
        // Refreshing the tab's update panel makes the added entry and the closed popup visible
        // after the postback.
        MainTab.UpdatePanel.Update();
    }

    /// <summary>
    /// Create new entry.
    /// </summary>
    /// <param name="sender">event sender</param>
    /// <param name="e">event argument</param>
    protected void ButtonNewIdentity_OnClick(object sender, EventArgs e) {
        SecurityHelper.CheckRight("Identity_Prg");
        // This only opens the popup; the identity is created in
        // PopUpNewIdentity_OnEventSaveClicked.
        PopUpNewIdentity.PopUpVisible = true;
    }
} // end of class Panels_Computer_Assistants_IdentityManagement_Identities
