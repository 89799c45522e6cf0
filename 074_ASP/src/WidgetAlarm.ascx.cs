/*
 * Builds the alarm-zone widget on each load. It turns the zone's current status into a short state
 * word and tags the panel with the widget type and the zone's entry name. It then queues a
 * client-side InitAlarm call that gets the panel's client id and that word.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Dashboard_WidgetAlarm : System.Web.UI.UserControl
{

    protected void Page_Load(object sender, EventArgs e)
    {
        String Status = "";
        // ArmingImmediate shares "armed" and PostAlarm shares "alarm", so the client sees only
        // off, armed, pre or alarm.
        switch (AlarmZone.CurrentStatus)
        {
            case HouseBaseData.Controls.AlarmZones.HBAlarmZone.AlarmStatus.Off : Status = "off"; break;
            case HouseBaseData.Controls.AlarmZones.HBAlarmZone.AlarmStatus.ArmingImmediate:
            case HouseBaseData.Controls.AlarmZones.HBAlarmZone.AlarmStatus.Armed : Status = "armed"; break;
            case HouseBaseData.Controls.AlarmZones.HBAlarmZone.AlarmStatus.PreAlarm : Status = "pre"; break;
            case HouseBaseData.Controls.AlarmZones.HBAlarmZone.AlarmStatus.Alarm : 
            case HouseBaseData.Controls.AlarmZones.HBAlarmZone.AlarmStatus.PostAlarm : Status = "alarm"; break;
        }
        AlarmPanel.Attributes["type"] = HouseBaseData.Controls.HBDashboard.WidgetType.Alarm.ToString("G");
        AlarmPanel.Attributes["entryName"] = AlarmZone.EntryName;
        // The script key includes the entry name, so each zone's widget on one page registers its
        // own startup call.
        ScriptManager.RegisterStartupScript(Page, this.GetType(), "initAlarm"+AlarmZone.EntryName, "InitAlarm('" + AlarmPanel.ClientID + "','"+Status+"');", true);
    }
    public HouseBaseData.Controls.AlarmZones.HBAlarmZone AlarmZone { get; set; }
}
