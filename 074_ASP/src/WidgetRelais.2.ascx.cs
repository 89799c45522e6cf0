/*
 * Sets up a relay dashboard widget by tagging its panel with type and entry name and queuing the
 * client script that initialises it.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using static HouseBaseData.Controls.HBDashboard;

public partial class Panels_Computer_Dashboard_WidgetRelais : System.Web.UI.UserControl {
    protected void Page_Load(object sender, EventArgs e) {
        RelaisPanel.Attributes["type"] = WidgetType.Relais.ToString();
        RelaisPanel.Attributes["entryName"] = Relais.EntryName;
        // The key includes the entry name, so each relay on the page gets its own init call.
        ScriptManager.RegisterStartupScript(Page, GetType(), "initRelais" + Relais.EntryName, "InitRelais('" + RelaisPanel.ClientID + "');", true);
    }
    /// <summary>
    /// Must be assigned before Page_Load reads EntryName.
    /// </summary>
    public HBRelais Relais { get; set; }
}
