/*
 * On load, chooses the stop button's icon from the shutter's height. It then tags the panel with
 * widget type and shutter name and queues a per-shutter InitShutter client call.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Dashboard_WidgetShutter : System.Web.UI.UserControl
{

    protected void Page_Load(object sender, EventArgs e)
    {
        // Examples: 5 or less gives shutter-0, 121 to 129 gives shutter-3, and anything else, such
        // as 60 or 130, gives shutter-5.
        int Height = (int)Shutter.ProcHeight;
        if (Height <= 5)
        {
            ButtonStop.Icon = "tmi-shutter-0";
        }
        else if (Height > 120 && Height < 130)
        {
            ButtonStop.Icon = "tmi-shutter-3";
        }
        else
        {
            ButtonStop.Icon = "tmi-shutter-5";
        }

        ShutterPanel.Attributes["type"] = HouseBaseData.Controls.HBDashboard.WidgetType.Shutter.ToString("G");
        ShutterPanel.Attributes["entryName"] = Shutter.EntryName;
        ScriptManager.RegisterStartupScript(Page, this.GetType(), "initShutter" + Shutter.EntryName, "InitShutter('" + ShutterPanel.ClientID + "');", true);

    }
    public HouseBaseData.Actors.HBShutter Shutter { get; set; }
}
