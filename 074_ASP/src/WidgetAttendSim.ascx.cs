/*
 * Prepares the attendance-simulation dashboard widget. It tags its panel with the widget type and
 * entry name, then queues a client script that initialises the panel with the current procedure
 * choice.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using static HouseBaseData.Controls.HBDashboard;
using HouseBaseData.Controls.Status;

public partial class Panels_Computer_Dashboard_WidgetAttendSim : System.Web.UI.UserControl
{
    protected void Page_Load(object sender, EventArgs e)
    {
        // A new status object is created on each load; its attend entry supplies both the entry
        // name and the procedure choice used below.
        var Attend = new HBStatus().StatusAttend;
        AttendSimPanel.Attributes["type"] = WidgetType.AttendSim.ToString();
        AttendSimPanel.Attributes["entryName"] = Attend.EntryName;
        // The script key includes the entry name, so a repeated registration for the same entry
        // emits the script only once.
        ScriptManager.RegisterStartupScript(Page, GetType(), "initAttendSim" + Attend.EntryName, "InitAttendSim('" + AttendSimPanel.ClientID + "','" + Attend.ProcChoice.ToLower() + "');", true);
    }
}
