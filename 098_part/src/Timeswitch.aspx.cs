/*
 * Lists all time switch entries on a mobile page. During Init it fetches every entry and adds one
 * loaded TimeswitchEntry control per entry to a placeholder. A button sends the user to the
 * configuration page.
 */
using System;
using System.Web.Profile;
using HouseBaseData.Controls;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;

public partial class mobile_Assistants_Timeswitch_Timeswitch : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected DefaultProfile Profile
    {
        get { return (DefaultProfile)Context.Profile; }
    }

    protected new global::ASP.global_asax ApplicationInstance
    {
        get { return (global::ASP.global_asax) Context.ApplicationInstance; }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        // Dynamic controls are re-added on every request, including postbacks, so their state and
        // events can be restored.
        InitTimeswitches();
    }

    private void InitTimeswitches()
    {
        foreach (var alarm in HBTimeSwitch.GetAllEntries(null))
        {
            // Each entry gets its own control instance.
            var alarmEntry = (mobile_Assistants_Timeswitch_TimeswitchEntry)LoadControl("~/mobile/Assistants/Timeswitch/TimeswitchEntry.ascx");
            alarmEntry.Timeswitch = alarm;
            timeswitchPlaceholder.Controls.Add(alarmEntry);
        }
    }

    protected void ButtonNewTimeSwitch_OnClick(object sender, EventArgs e)
    {
        Response.Redirect("TimeswitchConfig.aspx");
    }
}
