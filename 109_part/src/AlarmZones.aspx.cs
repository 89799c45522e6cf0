/*
 * Lists every alarm zone as a large button after checking that the user has the edit right for
 * this assistant. Clicking a button redirects to AlarmZone.aspx, passing the zone's entry name in
 * the query string. The buttons are rebuilt on every request, so their Click handlers can run on
 * postbacks.
 */
using System;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.AlarmZones;
using HouseBaseData.Enum;

// ReSharper disable once CheckNamespace
public partial class mobile_Assistants_AlarmZones_AlarmZones : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected new System.Web.Profile.DefaultProfile Profile => (System.Web.Profile.DefaultProfile) Context.Profile;
    protected new ASP.global_asax ApplicationInstance => (ASP.global_asax) Context.ApplicationInstance;
    
    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(Assistants.Alarmzone, true, UserRightCategory.Edit);
        // Runs on postbacks too: the dynamically loaded buttons must exist again for their Click
        // events to be raised.
        InitAlarmZones();
    }

    private void InitAlarmZones()
    {
        foreach (var zone in HBAlarmZone.FindAll(false))
        {
            UserControls_Button btn = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
            btn.Width = 280;
            btn.Height = 50;
            btn.Text = Visi2Helper.UrlEncode(zone.LocalizedDisplayName);
            // The entry name is kept on the button so the click handler can find the zone without
            // other state.
            btn.Attributes["data-entryname"] = zone.EntryName;
            btn.Click += NewButtonOnClick;
            btn.GetImageButton().Attributes["style"] = "padding:2px;";
            content.Controls.Add(btn);
            var lit = new Literal{Text = "<br/>\n"};
            content.Controls.Add(lit);
        }
    }

    private void NewButtonOnClick(object sender, EventArgs eventArgs)
    {
        // The sender is a control inside the button, so its Parent is the button carrying the
        // entry name.
        UserControls_Button btn = (UserControls_Button) ((Control) sender).Parent;
        var entryName = btn.Attributes["data-entryname"];
        // The entry name is URL-encoded so that it stays intact as a query-string value.
        Response.Redirect("AlarmZone.aspx?id=" + Visi2Helper.UrlEncode(entryName));
    }
}
