/*
 * Shows every wake-up call as its own tab, one loaded config control per call, sorted by display
 * name. Viewing needs the show right, saving needs the edit right and the new-call tab needs the
 * add right. Saving or creating ends in a redirect, which rebuilds the tabs from fresh data.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Controls;

public partial class Panels_Computer_Assistants_WakeUp_WakeUp : Visi2PageBase, IRequiresSessionState
{
    protected void Page_Init(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("Wakeup_Show");

        if (SecurityHelper.HasRight("Wakeup_Edit"))
        {
            // Without the edit right no handler is attached, so the master's save does nothing on
            // this page.
            Master.SaveClicked += MasterOnSaveClicked;
        }

        // Tab controls are rebuilt in Page_Init on every request, so they exist again on postback
        // when Save runs.
        foreach ( HBWakeUpCall wakeup in HBWakeUpCall.FindAll(null).OrderBy(o => o.DisplayName))
        {
            Panels_Computer_Assistants_WakeUp_WakeUpConfigTab configTab = (Panels_Computer_Assistants_WakeUp_WakeUpConfigTab)LoadControl("WakeUpConfigTab.ascx");
            configTab.WakeUp = wakeup;
            PlaceHolderWakeUpTabs.Controls.Add(configTab);
        }

        ConfigTabNew.Visible = SecurityHelper.HasRight("Wakeup_Add");
    }

    void MasterOnSaveClicked(object sender, EventArgs eventArgs)
    {
        // persist data
        foreach (Panels_Computer_Assistants_WakeUp_WakeUpConfigTab panel in PlaceHolderWakeUpTabs.Controls)
        {
            panel.Save();
        }

        Response.Redirect(Request.RawUrl);
    }

    protected void ButtonCreateWakeUp_OnClick(object sender, EventArgs e)
    {
        HBWakeUpCall wakeUp = HBWakeUpCall.Add(TextBoxName.Text, TextBoxDescription.Text, null);
        SwitchToTab(wakeUp.EntryName);
    }

    private void SwitchToTab(string tabName)
    {
        string url = string.Empty;
        // Uses the same display-name ordering as Page_Init, so the list index matches the tab
        // position: calls B, A, C give A index 0.
        List<HBWakeUpCall> lstWakeup = new List<HBWakeUpCall>(HBWakeUpCall.FindAll(null).OrderBy(o => o.DisplayName));

        int index = 0;
        foreach (HBWakeUpCall wakeup in lstWakeup)
        {
            // Matching ignores case; if several names match, the last one's index wins.
            if (wakeup.EntryName.Equals(tabName, StringComparison.CurrentCultureIgnoreCase))
            {
                url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", index.ToString());
            }
            index++;
        }
        Response.Redirect(url);
    }
}
