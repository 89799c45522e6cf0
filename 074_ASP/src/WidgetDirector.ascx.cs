/*
 * Renders a director widget showing the director's set value in °C. It tags the panel with type
 * and entry name and registers a script that wires the panel up on the client.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using static HouseBaseData.Controls.HBDashboard;

public partial class Panels_Computer_Dashboard_WidgetDirector : System.Web.UI.UserControl
{
    /// <summary>
    /// Director must be assigned before this runs; if it is null, the first line throws.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        SetTempLabel.Text = Director.ProcValue.ToString();
        // The unit is fixed to Celsius, whatever the director reports.
        UnitLabel.Text = "°C";
        DirectorPanel.Attributes["type"] = HouseBaseData.Controls.HBDashboard.WidgetType.Director.ToString();
        DirectorPanel.Attributes["entryName"] = Director.EntryName;
        // Keying by entry name lets several director widgets on one page each register their own
        // init call.
        ScriptManager.RegisterStartupScript(Page, GetType(), "initDirector" + Director.EntryName, "InitDirector('" + DirectorPanel.ClientID + "');", true);
    }
    
    /// <summary>
    /// Supplied by whoever creates the control; it is read only in Page_Load.
    /// </summary>
    public HBDirector Director
    {
        get;
        set;
    }
}
