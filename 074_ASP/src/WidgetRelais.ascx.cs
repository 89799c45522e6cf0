/*
 * Code-behind for a relay widget. Page_Load tags RelaisPanel with the RELAIS widget type and the
 * relay's entry name. It then registers a startup script calling InitRelais with the panel's
 * client ID and 'true' or 'false' taken from ProcValue. The script key contains EntryName, so each
 * relay's script is registered once per page. RelaisNode must be set before Load.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using Newtonsoft.Json;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls;

public partial class Panels_Computer_Dashboard_WidgetRelais : System.Web.UI.UserControl
{
    protected ASP.usercontrols_bootstrapbutton_ascx ButtonOff;
    protected ASP.usercontrols_bootstrapbutton_ascx ButtonOn;
    protected System.Web.UI.HtmlControls.HtmlGenericControl RelaisPanel;

    protected System.Web.Profile.DefaultProfile Profile => (System.Web.Profile.DefaultProfile)Context.Profile;
    protected ASP.global_asax ApplicationInstance => (ASP.global_asax)Context.ApplicationInstance;

    public HBRelais RelaisNode { get; set; }
        
    protected void Page_Load(object sender, EventArgs e)
    {
        RelaisPanel.Attributes["type"] = $"{HBDashboard.WidgetType.RELAIS:G}";
        RelaisPanel.Attributes["entryName"] = RelaisNode.EntryName;
        ScriptManager.RegisterStartupScript(Page, GetType(), $"initRelais{RelaisNode.EntryName}", $"InitRelais('{RelaisPanel.ClientID}','{(RelaisNode.ProcValue ? "true" : "false")}');", true);
    }
}
