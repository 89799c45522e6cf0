/*
 * Checks the group-viewing right, then on every load builds one group tab control for each stored
 * messaging group, sorted by display name and numbered from zero. Creating a group stores it and
 * then redirects to the same URL with selectedTab set to that group's position in the same sort
 * order.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;
using HouseBaseData.Controls.Messaging;

public partial class Panels_Computer_Assistants_Messageing_Messageing : Visi2PageBase
{
    protected void Page_Init(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("MessageGroup_Show");
        // The new-group tab is shown only to users who may add or remove groups.
        ConfigTabNew.Visible = SecurityHelper.HasRight("MessageGroup_Add_Remove");
    }
    
    protected void Page_Load(object sender, EventArgs e)
    {
        var entries = HBMessageingGroup.FindAll(); 
        int tabIndex = 0;
        foreach (var sortedEntry in entries.OrderBy(o => o.DisplayName))
        {
            var configTabMessageGroup = (Panels_Computer_Assistants_Messageing_ConfigTabMessageGroup)LoadControl("ConfigTabMessageGroup.ascx");
            configTabMessageGroup.MessageingGroup = sortedEntry;
            // Tab indexes follow the display-name order, which SwitchToTab repeats to find a
            // group's index.
            configTabMessageGroup.TabIndex = tabIndex;
            PlaceHolderMessageGroup.Controls.Add(configTabMessageGroup);
            tabIndex++;
        }

        // Mono writes a group's tab panel (its new recipient's box and channel buttons) into the main panel's
        // output, which an asynchronous postback sends only when the main panel is updated.
        if (ScriptManager.GetCurrent(Page).IsInAsyncPostBack)
        {
            MainUpdatePanel.Update();
        }
    }

    protected void ButtonCreateMessageGroup_OnClick(object sender, EventArgs e)
    {
        // An empty name creates nothing and stays on the page.
        if (string.IsNullOrEmpty(TextBoxName.Text))
            return;

        var configTabMessageGroup = (Panels_Computer_Assistants_Messageing_ConfigTabMessageGroup)LoadControl("ConfigTabMessageGroup.ascx");

        configTabMessageGroup.MessageingGroup = new HBMessageingGroup().Add(TextBoxName.Text);
        PlaceHolderMessageGroup.Controls.Add(configTabMessageGroup);

        SwitchToTab(HBMessageingGroup.MakeCompatibleFilename(configTabMessageGroup.MessageingGroup.EntryName));

    }
    
    private void SwitchToTab(string tabName)
    {
        string newTabUrl = string.Empty;

        var entries = new System.Collections.Generic.List<HBMessageingGroup>(HBMessageingGroup.FindAll().OrderBy(o => o.DisplayName));

        int tabIndex = 0;
        foreach (HBMessageingGroup entry in entries)
        {
            // The match ignores case, and if several names match, the last position wins. For
            // example, with groups sorted A, B, C, creating B gives selectedTab=1.
            if (entry.EntryName.Equals(tabName, StringComparison.CurrentCultureIgnoreCase))
            {
                newTabUrl = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", tabIndex.ToString());
            }
            tabIndex++;
        }
        Response.Redirect(newTabUrl);
    }

}
