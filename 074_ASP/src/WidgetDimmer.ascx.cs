/*
 * Binds a brightness slider to one dimmer's current value and tags the wrapping panel with the
 * dimmer widget type and entry name. It then queues client script that passes the panel's client
 * id and that value to InitDimmer. Dimmer must be set before Page_Load reads it.
 */
using System;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls;

public class Panels_Computer_Dashboard_WidgetDimmer : System.Web.UI.UserControl
{
    protected ASP.usercontrols_bootstrapbutton_ascx offBtn;
    protected ASP.usercontrols_bootstrapbutton_ascx halfBtn;
    protected ASP.usercontrols_bootstrapbutton_ascx onBtn;
    protected UserControls_NewSlider dimmerSlider;
    protected HtmlGenericControl DimmerPanel;

    protected DefaultProfile Profile { get { return (DefaultProfile) Context.Profile; } }
    protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax) Context.ApplicationInstance; } }

    public HBDimmer Dimmer { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        var val = Dimmer.ProcValue;
        dimmerSlider.Value = Dimmer.ProcValue;
        // The bare entry name is also the string URL-encoded into the startup script argument
        // below.
        dimmerSlider.Identifier = Dimmer.EntryName;
        
        DimmerPanel.Attributes["type"] = HBDashboard.WidgetType.DIMMER.ToString("G");
        DimmerPanel.Attributes["entryName"] = Dimmer.EntryName;

        // The key shares the initDimmer prefix with the temperature widget but differs by control
        // type, so both register. InitDimmer runs only if defined, after 200 ms, with
        // "encodedName;value".
        ScriptManager.RegisterStartupScript(Page, GetType(), "initDimmer" + HBNode.MakeCompatibleFilename(Dimmer.EntryName),
            "if($.isFunction(window['InitDimmer'])){setTimeout(function(){InitDimmer('" + DimmerPanel.ClientID + "','" +
            Visi2Helper.UrlEncode(Dimmer.EntryName) + ";" + val + "');},200);}", true);
    }
}
